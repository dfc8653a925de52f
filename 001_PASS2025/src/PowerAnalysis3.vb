''' <summary>
''' Searches for a common per-group sample size in a one-way multi-group design by repeatedly
''' evaluating a numerically integrated power. SolveSampleSize proposes each trial size and writes
''' it into the detail record's group counts. It then calls ComputeActualPower, which builds
''' standardized null and alternative means and weighted grids over a normal variable and a
''' chi-square variable. ComputeActualPower finds a critical value by bisection in
''' SolveCriticalValue and integrates power with IntegratePower. Each trial is reported through
''' LogWriter.WriteBinLog together with the panel. The loop exit reads the bin record's bounds and
''' stop code after that call.
''' </summary>
Module PowerAnalysis3

    Private Enum LevelCode
        Tiny = 1
        Small = 2
        Medium = 5
        Large = 6
        Delta1 = 7
        Huge = 8
        Massive = 9
        Delta0 = 10
        Wide = 11
        Broad = 12
        Vast = 13
        Maximum = 15
        Range1 = 16
    End Enum

    Private Enum Sign2
        Positive = 0
        Negative = 1
    End Enum

    Private Enum EffectKind
        Delta = 0
        Mean = 1
        Kappa = 2
        Count = 3
    End Enum

    Private Enum ContrastKind
        Deviation = 0
        Median = 1
        Kurtosis = 2
        Coefficient = 3
    End Enum


    ''' <summary>
    ''' Proposes trial sizes between a low bound and GlobalState.SampleSizeLimit and evaluates each
    ''' one. Within this method the bounds are only changed when the gap has closed. The exit test
    ''' reads the bin record after it has gone through the logging call.
    ''' </summary>
    Private Sub SolveSampleSize(ByRef a As SampleSizeCalc.OneWayDetailType, ByRef b As PASS_2025.PanelFrm)
        Dim d As StatModels.BinInfo
        Dim stepSize As Double
        Dim sampleSize As Double
        Dim groupIndex As Integer
        Dim logMode As Integer

        ' The tolerance field is whatever FormNavigator.ClampToRange leaves in it, so this call
        ' must run before the search starts.
        FormNavigator.ClampToRange(d.Tolerance)
        d.BinCount = ConstantTable2.ConstantHashValue(2)
        d.LowSize = ConstantTable2.ConstantKeyValue(0)
        d.HighSize = GlobalState.SampleSizeLimit
        d.Iteration = ConstantTable2.ConstantHashValue(0)

        Do
            d.Iteration += ConstantTable2.ConstantHashValue(1)

            stepSize = d.HighSize - d.LowSize
            ' When the gap is zero or inverted, the low bound collapses onto the high bound. That
            ' size is still evaluated once, and then the Loop Until test ends the loop.
            If stepSize <= ConstantTable2.ConstantKeyValue(0) Then
                d.LowSize = d.HighSize
                stepSize = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Choose the next trial sample size
            If d.Iteration = ConstantTable2.ConstantHashValue(1) Then
                ' The first trial ignores the bounds and takes the smaller of a table constant and
                ' a scaled SampleSizeLimit.
                sampleSize = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(19), GlobalState.SampleSizeLimit / ConstantTable2.ConstantKeyValue(8))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(42) Then
                sampleSize = Fix(d.LowSize + stepSize * ConstantTable2.ConstantKeyValue(43))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(44) Then
                sampleSize = Fix(d.LowSize + stepSize * ConstantTable2.ConstantKeyValue(45))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(46) Then
                sampleSize = Fix(d.LowSize + stepSize * ConstantTable2.ConstantKeyValue(47))
            Else
                ' Used once the gap is no wider than any threshold. It scales the sum of both
                ' bounds instead of stepping from the low bound.
                sampleSize = Fix((d.LowSize + d.HighSize) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' Same sample size for all groups; index 0 holds the total
            a.Ni = New Double(a.G) {}
            ' The array is rebuilt on each pass, so the total slot is reset before the loop adds
            ' every group's count into it and no earlier trial leaks in.
            a.Ni(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            For groupIndex = ConstantTable2.ConstantHashValue(1) To a.G
                a.Ni(groupIndex) = sampleSize
                a.Ni(ConstantTable2.ConstantHashValue(0)) = a.Ni(ConstantTable2.ConstantHashValue(0)) + a.Ni(groupIndex)
            Next
            a.NBase = sampleSize

            ' Must follow the fill above, because ComputeActualPower takes the group size from Ni
            ' at the first group index.
            ComputeActualPower(a)

            ' Copies the record's Power field and the newly computed ActualPower into the bin
            ' record that the logger receives.
            d.Power = a.Power
            d.Weight = a.ActualPower
            d.SampleSize = sampleSize
            logMode = ConstantTable2.ConstantHashValue(0)
            LogWriter.WriteBinLog(logMode, d, b)

        Loop Until d.LowSize = d.HighSize Or d.StopCode <> ConstantTable2.ConstantHashValue(0)
    End Sub

    ''' <summary>
    ''' Fills b with a new weight array for a + 1 nodes. It writes an end weight, then alternating
    ''' pairs of interior weights, then one more interior weight and a closing end weight. CInt
    ''' rounds halves to even, which can change the pair count when a is odd.
    ''' </summary>
    Private Sub BuildIntegrationWeights(ByRef a As Integer, ByRef b As Double())
        'Weights for the numerical integration over a + 1 points
        Dim pairs As Integer = CInt(a / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        Dim d As Integer = a + ConstantTable2.ConstantHashValue(1)
        b = New Double(d) {}
        Dim e As Integer = ConstantTable2.ConstantHashValue(1)

        b(e) = ConstantTable2.ConstantKeyValue(0)

        For h As Integer = ConstantTable2.ConstantHashValue(1) To pairs
            e += ConstantTable2.ConstantHashValue(1)
            b(e) = ConstantTable2.ConstantKeyValue(50)
            e += ConstantTable2.ConstantHashValue(1)
            b(e) = ConstantTable2.ConstantKeyValue(8)
        Next

        e += ConstantTable2.ConstantHashValue(1)
        b(e) = ConstantTable2.ConstantKeyValue(50)

        ' If the write index has reached the array's upper bound, the array grows by one slot and
        ' keeps its values. Without this, the closing end weight would raise
        ' IndexOutOfRangeException.
        If Not e < d Then
            ReDim Preserve b(d + ConstantTable2.ConstantHashValue(1))
        End If

        e += ConstantTable2.ConstantHashValue(1)
        b(e) = ConstantTable2.ConstantKeyValue(0)
    End Sub

    ''' <summary>
    ''' Builds the two sets of means, standardizes them by sigma, and sets up both integration
    ''' grids. It then solves for the critical value under the null means and stores the integrated
    ''' power under the alternative means in ActualPower.
    ''' </summary>
    Private Sub ComputeActualPower(ByRef a As SampleSizeCalc.OneWayDetailType)
        Dim alpha As Double = a.Alpha
        Dim groups As Integer = a.G
        ' Only the first group's count is read, which relies on the equal group sizes that
        ' SolveSampleSize fills in.
        Dim groupSize As Double = a.Ni(ConstantTable2.ConstantHashValue(1))
        Dim variance As Double = a.Sigma * a.Sigma
        Dim normalPoints As Integer = a.NumIntNormal
        Dim normalCount As Integer = normalPoints + ConstantTable2.ConstantHashValue(1)
        Dim chiPoints As Integer = a.NumIntChi2
        Dim chiCount As Integer = chiPoints + ConstantTable2.ConstantHashValue(1)
        Dim muValues As Double() = New Double(groups) {}
        Dim muInType As Integer = a.MuInType

        'Means of the alternative
        If muInType = 0 Then
            ' In range mode only the first and last groups get nonzero values, the same magnitude
            ' with opposite signs. When G is 1 both assignments hit the same slot and the positive
            ' one wins.
            For g As Integer = ConstantTable2.ConstantHashValue(1) To a.G
                muValues(g) = ConstantTable2.ConstantKeyValue(5)
            Next
            muValues(ConstantTable2.ConstantHashValue(1)) = -Math.Abs(a.Range1Max) / ConstantTable2.ConstantKeyValue(8)
            muValues(groups) = Math.Abs(a.Range1Max) / ConstantTable2.ConstantKeyValue(8)
            a.Range1 = a.Range1Max
        Else
            ' Explicit means are scanned for their extremes; for means 3, 7 and 5 the stored range
            ' is 7 − 3 = 4.
            Dim muLow As Double = a.Mu(ConstantTable2.ConstantHashValue(1))
            Dim muHigh As Double = a.Mu(ConstantTable2.ConstantHashValue(1))
            For g As Integer = ConstantTable2.ConstantHashValue(1) To a.G
                muValues(g) = a.Mu(g)
                If muHigh < muValues(g) Then
                    muHigh = muValues(g)
                End If
                If muLow > muValues(g) Then
                    muLow = muValues(g)
                End If
            Next
            a.Range1 = muHigh - muLow
            a.Range1Max = muHigh - muLow
        End If

        'Means of the null hypothesis
        Dim effects As Double() = New Double(groups) {}
        ' Range mode also overwrites the caller's Ei values with the table constant, not only the
        ' local copy.
        If a.EInType = 0 Then
            For g As Integer = ConstantTable2.ConstantHashValue(1) To a.G
                effects(g) = ConstantTable2.ConstantKeyValue(5)
                a.Ei(g) = ConstantTable2.ConstantKeyValue(5)
            Next
            effects(ConstantTable2.ConstantHashValue(1)) = -Math.Abs(a.Range0Max) / ConstantTable2.ConstantKeyValue(8)
            effects(groups) = Math.Abs(a.Range0Max) / ConstantTable2.ConstantKeyValue(8)
            a.Range0 = a.Range0Max
        Else
            Dim effectLow As Double = a.Ei(ConstantTable2.ConstantHashValue(1))
            Dim effectHigh As Double = a.Ei(ConstantTable2.ConstantHashValue(1))
            For g As Integer = ConstantTable2.ConstantHashValue(1) To a.G
                effects(g) = a.Ei(g)
                If effectHigh < effects(g) Then
                    effectHigh = effects(g)
                End If
                If effectLow > effects(g) Then
                    effectLow = effects(g)
                End If
            Next
            a.Range0 = effectHigh - effectLow
            a.Range0Max = effectHigh - effectLow
        End If

        ' Squaring and then taking the root makes sigma equal to the absolute value of a.Sigma, so
        ' a negative input still scales positively.
        Dim sigma As Double = Math.Sqrt(variance)

        'Nodes and densities for the normal integration
        Dim probability As Double = ConstantTable2.ConstantKeyValue(25)
        Dim normalWeights As Double() = New Double(0) {}
        BuildIntegrationWeights(normalPoints, normalWeights)
        ' The normal grid runs from zLow to −zLow; with zLow of −4 and 40 points the step is 8 /
        ' 40 = 0.2.
        Dim zLow As Double = ApproximationMath.StandardNormalQuantile(probability)
        Dim zStep As Double = (-zLow - zLow) / normalPoints
        Dim normalScale As Double = zStep / ConstantTable2.ConstantKeyValue(51)
        Dim zNodes As Double() = New Double(normalCount) {}
        Dim normalDensity As Double() = New Double(normalCount) {}
        For v As Integer = ConstantTable2.ConstantHashValue(1) To normalCount
            zNodes(v) = zLow + zStep * (v - ConstantTable2.ConstantHashValue(1))
            ' Each density already includes its rule weight and step scale, so IntegratePower only
            ' needs to sum density times integrand.
            normalDensity(v) = normalWeights(v) * normalScale * ApproximationMath.ScaledGaussianKernel(zNodes(v), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(0))
        Next

        'Nodes and densities for the chi-square integration
        Dim degreesOfFreedom As Double = groups * (groupSize - ConstantTable2.ConstantKeyValue(0))
        Dim tailProbability As Double = ConstantTable2.ConstantKeyValue(206)
        Dim chiWeights As Double() = New Double(0) {}
        BuildIntegrationWeights(chiPoints, chiWeights)
        Dim chiLow As Double = probability
        ' The chi-square grid starts at the same table value as the normal tail probability. It
        ' ends at the inverse CDF of a tail cutoff for the given degrees of freedom.
        Dim chiStep As Double = (ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - tailProbability, degreesOfFreedom) - chiLow) / chiPoints
        Dim chiScale As Double = chiStep / ConstantTable2.ConstantKeyValue(51)
        Dim chiValues As Double() = New Double(chiCount) {}
        Dim chiDensity As Double() = New Double(chiCount) {}
        For c As Integer = ConstantTable2.ConstantHashValue(1) To chiCount
            chiValues(c) = chiLow + chiStep * (c - ConstantTable2.ConstantHashValue(1))
            chiDensity(c) = chiWeights(c) * chiScale * ApproximationMath.GammaDensity(chiValues(c), degreesOfFreedom)
        Next

        'Critical value under the null hypothesis
        Dim nullEffects As Double() = New Double(groups) {}
        For g As Integer = ConstantTable2.ConstantHashValue(1) To groups
            ' Double division by a zero sigma yields infinities or NaN rather than an exception.
            nullEffects(g) = effects(g) / sigma
        Next
        ' The record's Alpha is the bisection target, and AlphaLimit is the tolerance that stops
        ' the search.
        Dim criticalValue As Double = SolveCriticalValue(alpha, a.AlphaLimit, groups, groupSize, degreesOfFreedom, nullEffects, normalCount, chiCount, zNodes, chiValues, normalDensity, chiDensity)

        'Power under the alternative
        Dim altEffects As Double() = New Double(groups) {}
        For g As Integer = ConstantTable2.ConstantHashValue(1) To groups
            altEffects(g) = muValues(g) / sigma
        Next
        ' Reuses the null-hypothesis critical value and the same grids, so only the effects differ
        ' between the two integrations.
        Dim power As Double = IntegratePower(criticalValue, groups, groupSize, degreesOfFreedom, altEffects, normalCount, chiCount, zNodes, chiValues, normalDensity, chiDensity)

        a.ActualPower = power
    End Sub


    ''' <summary>
    ''' Each bisection step reruns the full IntegratePower integral. When the value exceeds the
    ''' target the upper bound moves down, which treats the integrated value as rising with the
    ''' critical value.
    ''' </summary>
    Private Function SolveCriticalValue(ByVal targetValue As Double, ByVal tolerance As Double, ByVal groups As Integer, ByVal groupSize As Double, ByVal degreesOfFreedom As Double, ByVal effects() As Double, ByVal normalCount As Integer, ByVal chiCount As Integer, ByVal zNodes() As Double, ByVal chiValues() As Double, ByVal normalDensity() As Double, ByVal chiDensity() As Double) As Double
        'Bisection on the critical value until the integrated probability meets the target
        Dim lower As Double
        Dim upper As Double
        Dim difference As Double
        Dim middle As Double
        Dim iteration As Integer
        Dim target As Double = targetValue

        lower = ConstantTable2.ConstantKeyValue(5)
        upper = ConstantTable2.ConstantKeyValue(80)
        difference = ConstantTable2.ConstantKeyValue(0)

        For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(107)
            If difference < tolerance Then
                ' Moving the For counter to another table value ends the loop once it passes the
                ' upper limit. The current pass still bisects once more, and the check uses the
                ' previous pass's difference.
                iteration = ConstantTable2.ConstantHashValue(147)
            End If

            middle = (lower + upper) / ConstantTable2.ConstantKeyValue(8)

            Dim value As Double = IntegratePower(middle, groups, groupSize, degreesOfFreedom, effects, normalCount, chiCount, zNodes, chiValues, normalDensity, chiDensity)

            If value > target Then
                upper = middle
            Else
                lower = middle
            End If

            difference = Math.Abs(value - target)
        Next

        ' Returns the last midpoint tried, not either bracket end.
        Return middle
    End Function

    ''' <summary>
    ''' For each chi node and each group, integrates over z the product of the other groups'
    ''' interval probabilities. It sums these over groups and then integrates over the chi-square
    ''' densities. The cost grows with chiCount × groups² × normalCount normal CDF calls.
    ''' </summary>
    Private Function IntegratePower(ByVal criticalValue As Double, ByVal groups As Integer, ByVal groupSize As Double, ByVal degreesOfFreedom As Double, ByVal effects() As Double, ByVal normalCount As Integer, ByVal chiCount As Integer, ByVal zNodes() As Double, ByVal chiValues() As Double, ByVal normalDensity() As Double, ByVal chiDensity() As Double) As Double
        Dim upperTail() As Double
        Dim lowerTail() As Double
        Dim products() As Double
        Dim difference As Double
        ' Converts standardized effect differences to z offsets; effects of 0.5 and 0 with a group
        ' size of 16 give an offset of 0.5 × 4 = 2.
        Dim scale As Double = Math.Sqrt(groupSize)

        Dim conditional() As Double = New Double(chiCount) {}
        Dim total As Double

        For c As Integer = ConstantTable2.ConstantHashValue(1) To chiCount
            conditional(c) = ConstantTable2.ConstantKeyValue(5)
        Next

        For c As Integer = ConstantTable2.ConstantHashValue(1) To chiCount
            Dim chiValue As Double = chiValues(c)
            ' Turns the critical value into an interval width on the z scale for this chi node.
            Dim shift As Double = criticalValue * Math.Sqrt(chiValue / degreesOfFreedom)

            For g As Integer = ConstantTable2.ConstantHashValue(1) To groups
                Dim effect As Double = effects(g)

                upperTail = New Double(normalCount) {}
                lowerTail = New Double(normalCount) {}
                products = New Double(normalCount) {}

                For z As Integer = ConstantTable2.ConstantHashValue(1) To normalCount
                    upperTail(z) = ApproximationMath.StandardNormalCdf(zNodes(z))
                    lowerTail(z) = ApproximationMath.StandardNormalCdf(zNodes(z) - shift)
                    difference = upperTail(z) - lowerTail(z)
                    ' A skipped node keeps the array default of 0, so the later multiplications
                    ' leave it at 0 and it adds nothing to the sum.
                    If difference = ConstantTable2.ConstantKeyValue(5) Then
                        Continue For
                    End If
                    products(z) = ConstantTable2.ConstantKeyValue(0) / difference
                Next

                ' When other equals g the offset is zero, so the factor equals the divisor above
                ' and cancels. That leaves the table constant times the product over the remaining
                ' groups.
                For other As Integer = ConstantTable2.ConstantHashValue(1) To groups
                    Dim otherEffect As Double = effects(other)
                    Dim offset As Double = (effect - otherEffect) * scale
                    Dim upperShifted() As Double = New Double(normalCount) {}
                    Dim lowerShifted() As Double = New Double(normalCount) {}

                    For z As Integer = ConstantTable2.ConstantHashValue(1) To normalCount
                        upperShifted(z) = ApproximationMath.StandardNormalCdf(zNodes(z) + offset)
                        lowerShifted(z) = ApproximationMath.StandardNormalCdf(zNodes(z) + offset - shift)
                        products(z) = products(z) * (upperShifted(z) - lowerShifted(z))
                    Next
                Next

                Dim sum As Double = ConstantTable2.ConstantKeyValue(5)
                For z As Integer = ConstantTable2.ConstantHashValue(1) To normalCount
                    sum += normalDensity(z) * products(z)
                Next

                ' Accumulates across groups, which is why conditional is reset before the loops
                ' start.
                conditional(c) = conditional(c) + sum
            Next
        Next

        'Integrate over the chi-square distribution
        total = ConstantTable2.ConstantKeyValue(5)
        For c As Integer = ConstantTable2.ConstantHashValue(1) To chiCount
            total += chiDensity(c) * conditional(c)
        Next

        Return total
    End Function

End Module
