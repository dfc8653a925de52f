''' <summary>
''' Computes power for a kappa agreement test and searches for the null kappa at which that power
''' meets a target. InitializeState loads one row of marginal proportions, the target, alpha and two
''' bounds from parameter tables, and it derives the critical z value. ComputeKappa copies the
''' proportions and calls ComputeResidual twice, once for the alternative kappa and once for the
''' null kappa, then turns the two deviations into power according to settings.AltHyp.
''' IterateSolution calls ComputeKappa in a loop. The power value ConstantKeyValue(9) is a shared
''' marker for an undefined result, and the search falls back to the last kappaNull that avoided it.
''' </summary>
Module KappaSolver
    ''' <summary>
    ''' Returns the kappa deviation term for one kappa and a set of marginal proportions. It
    ''' overwrites agreement and sumSquares, and it calls SortValues on proportions before reading it.
    ''' Positions ConstantHashValue(1) through count are read, and the last two indexes count and
    ''' count - 1 must both exist.
    ''' </summary>
    Public Function ComputeResidual(ByRef kappa As Double, ByRef proportions() As Double, ByRef count As Integer, ByRef agreement As Double, ByRef sumSquares As Double) As Double
        Dim row, col As Integer
        Dim crossSum, weightedSum, complementSum, complementAgreement, variance As Double
        Dim copies() As Double
        ' Each side of weights has count + ConstantHashValue(1) entries, so indexes
        ' ConstantHashValue(1) through count are valid. Only its diagonal and the cells of the
        ' last two categories are ever assigned.
        Dim weights(count + ConstantTable2.ConstantHashValue(1) - 1, count + ConstantTable2.ConstantHashValue(1) - 1) As Double

        ReDim copies(count + ConstantTable2.ConstantHashValue(1) - 1)
        agreement = ConstantTable2.ConstantKeyValue(5)
        sumSquares = ConstantTable2.ConstantKeyValue(5)
        ' Sorting is done in place on the array that was passed in, so the order SortValues leaves
        ' decides which two proportions become the special last two below.
        Call GradientSorter.SortValues(count, proportions)
        ' copies mirrors the sorted proportions, so each term adds a proportion squared, and
        ' sumSquares ends as the sum of squares.
        For row = ConstantTable2.ConstantHashValue(1) To count
            copies(row) = proportions(row)
            sumSquares = sumSquares + proportions(row) * copies(row)
        Next
        ' agreement depends only on kappa and sumSquares, so the two calls from ComputeKappa on
        ' the same array differ only through kappa.
        agreement = kappa + sumSquares * (ConstantTable2.ConstantKeyValue(0) - kappa)
        For row = ConstantTable2.ConstantHashValue(1) To count - ConstantTable2.ConstantHashValue(2)
            weights(row, row) = proportions(row)
        Next
        ' The last two categories share one off-diagonal cell, built from ConstantKeyValue(0)
        ' minus agreement and mirrored so weights stays symmetric. Each of their diagonals is its
        ' proportion less that cell, so each of those two rows still sums to its own proportion.
        weights(count, count - ConstantTable2.ConstantHashValue(1)) = (ConstantTable2.ConstantKeyValue(0) - agreement) / ConstantTable2.ConstantKeyValue(8)
        weights(count - ConstantTable2.ConstantHashValue(1), count) = weights(count, count - ConstantTable2.ConstantHashValue(1))
        weights(count - ConstantTable2.ConstantHashValue(1), count - ConstantTable2.ConstantHashValue(1)) = proportions(count - ConstantTable2.ConstantHashValue(1)) - weights(count - ConstantTable2.ConstantHashValue(1), count)
        weights(count, count) = proportions(count) - weights(count, count - ConstantTable2.ConstantHashValue(1))
        complementAgreement = ConstantTable2.ConstantKeyValue(0) - agreement
        complementSum = ConstantTable2.ConstantKeyValue(0) - sumSquares
        weightedSum = ConstantTable2.ConstantKeyValue(5)
        crossSum = ConstantTable2.ConstantKeyValue(5)
        For row = ConstantTable2.ConstantHashValue(1) To count
            ' copies equals proportions, so each term is the diagonal weight times twice that
            ' proportion.
            crossSum = crossSum + weights(row, row) * (proportions(row) + copies(row))
            For col = ConstantTable2.ConstantHashValue(1) To count
                ' Only cells that differ from ConstantKeyValue(5) are added, and among
                ' off-diagonal cells only the mirrored pair of the last two categories is ever
                ' assigned.
                If weights(row, col) <> ConstantTable2.ConstantKeyValue(5) Then
                    weightedSum = weightedSum + weights(row, col) * (proportions(row) + copies(col)) ^ ConstantTable2.ConstantKeyValue(8)
                End If
            Next
        Next
        ' These three steps combine agreement, complementSum, weightedSum and crossSum into one
        ' quantity before the root is taken.
        variance = agreement * complementSum ^ ConstantTable2.ConstantKeyValue(8) + complementAgreement ^ ConstantTable2.ConstantKeyValue(8) * weightedSum
        variance = variance - ConstantTable2.ConstantKeyValue(8) * complementAgreement * complementSum * crossSum
        variance = variance - (agreement * sumSquares - ConstantTable2.ConstantKeyValue(8) * sumSquares + agreement) ^ ConstantTable2.ConstantKeyValue(8)
        ' The root is taken only above ConstantKeyValue(5). Any other value is passed on unrooted,
        ' and ComputeKappa checks the null result of this against the same constant.
        If variance > ConstantTable2.ConstantKeyValue(5) Then
            variance = System.Math.Sqrt(variance)
        End If
        ' The division is guarded, so when complementSum is not above ConstantKeyValue(5) the
        ' undivided value is returned.
        If complementSum > ConstantTable2.ConstantKeyValue(5) Then
            variance = variance / complementSum ^ ConstantTable2.ConstantKeyValue(8)
        End If
        ComputeResidual = variance
    End Function


    ''' <summary>
    ''' Computes power and beta for testing kappaAlt against kappaNull at sampleSize. The
    ''' proportions are copied so that SortValues never touches the caller's array.
    ''' </summary>
    Public Sub ComputeKappa(ByRef proportions() As Double, ByRef sampleSize As Double, ByRef count As Integer, ByRef kappaAlt As Double, ByRef kappaNull As Double, ByRef zValue As Double, ByRef extra As Double, ByRef beta As Double, ByRef power As Double,
    ByRef settings As PowerTypes.KappaType)
        Dim agreement, sumSquares, statistic, altDeviation, nullDeviation As Double
        Dim index As Integer
        Dim copies(count + ConstantTable2.ConstantHashValue(1) - 1) As Double

        For index = ConstantTable2.ConstantHashValue(1) To count
            copies(index) = proportions(index)
        Next

        altDeviation = ComputeResidual(kappaAlt, copies, count, agreement, sumSquares)
        ' This call reuses the array the first call already passed through SortValues. Its agreement and
        ' sumSquares replace those from the first call.
        nullDeviation = ComputeResidual(kappaNull, copies, count, agreement, sumSquares)
        ' Only nullDeviation is tested because it is the divisor in every branch. Failing the test
        ' sets power and beta to the ConstantKeyValue(9) marker, which IterateSolution checks for.
        If (nullDeviation > ConstantTable2.ConstantKeyValue(5)) Then
            ' AltHyp 0 takes the upper tail with zValue added, 1 takes the lower tail with zValue
            ' subtracted, and 2 adds both tails. Any other value leaves power as the caller passed
            ' it, and beta is still derived from it.
            Select Case settings.AltHyp
                Case 0
                    ' Example: with sampleSize 100, a kappa gap of 0.2, zValue 1.645, altDeviation
                    ' 0.5 and nullDeviation 0.8, the statistic is (2 + 0.8225) / 0.8 = 3.528.
                    ' Power is then ConstantKeyValue(0) minus the normal CDF at 3.528.
                    statistic = System.Math.Sqrt(sampleSize) * (kappaAlt - kappaNull) + zValue * altDeviation
                    statistic = statistic / nullDeviation
                    power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
                Case 1
                    statistic = System.Math.Sqrt(sampleSize) * (kappaAlt - kappaNull) - zValue * altDeviation
                    statistic = statistic / nullDeviation
                    power = ApproximationMath.StandardNormalCdf(statistic)
                Case 2
                    statistic = System.Math.Sqrt(sampleSize) * (kappaAlt - kappaNull) + zValue * altDeviation
                    statistic = statistic / nullDeviation
                    power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
                    statistic = System.Math.Sqrt(sampleSize) * (kappaAlt - kappaNull) - zValue * altDeviation
                    statistic = statistic / nullDeviation
                    power = power + ApproximationMath.StandardNormalCdf(statistic)
            End Select
            beta = ConstantTable2.ConstantKeyValue(0) - power
        Else
            power = ConstantTable2.ConstantKeyValue(9)
            beta = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub
    ''' <summary>
    ''' Prepares solver inputs for one groupTable row and one parameters column. It resets iteration
    ''' and counter and builds a new proportions array indexed from ConstantHashValue(1). It also
    ''' reads the target, alpha, rate and two bounds from fixed rows of the column.
    ''' </summary>
    Public Sub InitializeState(ByRef iteration As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef beta As Double, ByRef power As Double, ByRef groupTable(,) As Double, ByRef proportions() As Double, ByRef lowerValue As Double,
    ByRef upperValue As Double, ByRef groupCount As Double, ByRef targetValue As Double, ByRef parameters(,) As Double, ByRef complement As Double, ByRef alpha As Double, ByRef rate As Double, ByRef zValue As Double, ByRef settings As PowerTypes.KappaType,
    ByRef row As Integer)
        Dim groupIndex As Integer

        iteration = ConstantTable2.ConstantHashValue(0)
        counter = ConstantTable2.ConstantHashValue(0)
        ' CInt rounds groupCount half to even, and that rounded count both sizes proportions and
        ' limits the copy loop.
        settings.numgroups = CInt(groupCount)
        ' ReDim without Preserve discards earlier contents, so proportions holds only this row's
        ' groups.
        ReDim proportions(settings.numgroups + ConstantTable2.ConstantHashValue(1) - 1)
        For groupIndex = ConstantTable2.ConstantHashValue(1) To settings.numgroups
            proportions(groupIndex) = groupTable(row, groupIndex)
        Next
        targetValue = parameters(ConstantTable2.ConstantHashValue(2), column)
        alpha = parameters(ConstantTable2.ConstantHashValue(12), column)
        rate = parameters(ConstantTable2.ConstantHashValue(7), column)
        ' Only for the AltHyp value ConstantHashValue(2) is alpha divided by ConstantKeyValue(8)
        ' before the quantile is taken.
        If settings.AltHyp = ConstantTable2.ConstantHashValue(2) Then
            ' The absolute value makes zValue independent of which tail StandardNormalQuantileCappedTolerance returns.
            zValue = System.Math.Abs(ApproximationMath.StandardNormalQuantileCappedTolerance(alpha / ConstantTable2.ConstantKeyValue(8)))
        Else
            zValue = System.Math.Abs(ApproximationMath.StandardNormalQuantileCappedTolerance(alpha))
        End If
        lowerValue = parameters(ConstantTable2.ConstantHashValue(15), column)
        upperValue = parameters(ConstantTable2.ConstantHashValue(8), column)
        complement = ConstantTable2.ConstantKeyValue(0) - rate
        ' targetValue is capped at ConstantKeyValue(0), and smaller values pass through unchanged.
        If targetValue < ConstantTable2.ConstantKeyValue(0) Then
            targetValue = ConstantTable2.ConstantKeyValue(0)
        End If
        ' beta and power start at the ConstantKeyValue(9) marker that ComputeKappa also uses for
        ' an undefined result.
        beta = ConstantTable2.ConstantKeyValue(9)
        power = ConstantTable2.ConstantKeyValue(9)
    End Sub
    ''' <summary>
    ''' Steps kappaNull away from kappaAlt until the recorded gap to the target falls below NumericTolerance or
    ''' iterations passes maxIterations. iterations is added to, never reset, so it continues from
    ''' the caller's count.
    ''' </summary>
    Public Sub IterateSolution(ByRef mode As Integer, ByRef iterations As Integer, ByRef maxIterations As Double, ByRef index As Integer, ByRef proportions() As Double, ByRef kappaAlt As Double, ByRef kappaNull As Double, ByRef count As Integer,
    ByRef sampleSize As Double, ByRef table(,) As Double, ByRef target As Double, ByRef extra As Double, ByRef spare As Double, ByRef zValue As Double, ByRef settings As PowerTypes.KappaType)
        Dim difference, lastValue, power, beta As Double
        Dim stepSize As Double
        Dim previous As Double = ConstantTable2.ConstantKeyValue(0)
        ' The search starts with the null kappa equal to the alternative. stepSize starts at
        ' ConstantKeyValue(47), and every correction multiplies it by that same constant.
        kappaNull = kappaAlt

        stepSize = ConstantTable2.ConstantKeyValue(47)

        Do
            ' The count grows before each evaluation, so the limit test in the loop condition
            ' counts the evaluation just made.
            iterations = iterations + ConstantTable2.ConstantHashValue(1)
            Call ComputeKappa(proportions, sampleSize, count, kappaAlt, kappaNull, zValue, extra, beta, power, settings)
            ' On the marker, kappaNull goes back to the last value that gave a defined power, and
            ' difference becomes ConstantKeyValue(8) for the branches below. On a first pass,
            ' lastValue still holds the Double default.
            If (power = ConstantTable2.ConstantKeyValue(9)) Then
                kappaNull = lastValue
                difference = ConstantTable2.ConstantKeyValue(8)
            Else
                lastValue = kappaNull
                difference = power - target
            End If
            ' Search 0 moves kappaNull upward while difference is below ConstantKeyValue(5).
            ' Search ConstantHashValue(1) mirrors it, moving downward and checking SumOfTwo
            ' against the opposite bound.
            Select Case settings.Search
                Case 0
                    If difference < ConstantTable2.ConstantKeyValue(5) Then
                        kappaNull = kappaNull + stepSize
                        ' A step that reaches the SumOfTwo bound is undone and retried with a rescaled
                        ' step, so kappaNull stays on the near side of the bound.
                        If NumericHelpers.SumOfTwo(kappaNull, ConstantTable2.ConstantKeyValue(49)) >= ConstantTable2.ConstantKeyValue(5) Then
                            kappaNull = kappaNull - stepSize
                            stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                            kappaNull = kappaNull + stepSize
                        End If
                    Else
                        ' previous starts at ConstantKeyValue(0) and changes only here, so the
                        ' stop test on NumericTolerance depends on this branch running.
                        If System.Math.Abs(difference) < previous Then
                            ' A difference smaller in magnitude than previous undoes the last step
                            ' and retakes it with a rescaled stepSize, then records that magnitude
                            ' as the new previous.
                            kappaNull = kappaNull - stepSize
                            stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                            kappaNull = kappaNull + stepSize
                            previous = System.Math.Abs(difference)
                        Else
                            ' A difference above ConstantKeyValue(5) that did not beat previous is
                            ' also stepped back and retaken with a rescaled step, but previous
                            ' stays as it was.
                            If difference > ConstantTable2.ConstantKeyValue(5) Then
                                kappaNull = kappaNull - stepSize
                                stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                                kappaNull = kappaNull + stepSize
                            End If
                        End If
                    End If
                Case ConstantTable2.ConstantHashValue(1)
                    If difference < ConstantTable2.ConstantKeyValue(5) Then
                        kappaNull = kappaNull - stepSize
                        If NumericHelpers.SumOfTwo(kappaNull, ConstantTable2.ConstantKeyValue(0)) <= ConstantTable2.ConstantKeyValue(5) Then
                            kappaNull = kappaNull + stepSize
                            stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                            kappaNull = kappaNull - stepSize
                        End If
                    Else
                        If System.Math.Abs(difference) < previous Then
                            kappaNull = kappaNull + stepSize
                            stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                            kappaNull = kappaNull - stepSize
                            previous = System.Math.Abs(difference)
                        Else
                            If difference > ConstantTable2.ConstantKeyValue(5) Then
                                kappaNull = kappaNull + stepSize
                                stepSize = stepSize * ConstantTable2.ConstantKeyValue(47)
                                kappaNull = kappaNull - stepSize
                            End If
                        End If
                    End If
            End Select
        Loop Until System.Math.Abs(previous) < GlobalState.NumericTolerance Or iterations > maxIterations


        ' The result is lastValue, the last kappaNull that gave a defined power, not the position
        ' after the final step.
        kappaNull = lastValue
    End Sub

End Module
