' Computes a score-weighted statistic for grouped binomial data stored in a
' PowerTypes.CochArmitageType record, and derives its power both approximately and exactly.
' InitializeExactInputs loads the group scores D, the proportions Prop, the critical value ZAlpha
' and settings into the record. ComputeGroupSummaries then fills the pooled totals, the variances
' and the pattern count ArrayN. ComputeExactPValue reads all of these, either in a normal
' approximation or by enumerating outcome patterns and scoring each one with
' ComputePatternStatistic, so the three routines must run in that order. Group arrays are read
' from index ConstantHashValue(1) up to numgroups, and every routine steps through its cases with
' XOR-keyed state words.
Imports System.Math

Friend Module ExactTrendTest

    ''' <summary>
    ''' Fills the pooled fields of data from Ni, D and Prop. Delta is computed only when TestType
    ''' equals ConstantHashValue(1); otherwise it stays ConstantKeyValue(5), which removes its shift
    ''' from the later statistics.
    ''' </summary>
    Public Sub ComputeGroupSummaries(ByRef data As PowerTypes.CochArmitageType)

        Dim maxGroupSize As Integer
        Dim combinations As Double
        Dim index As Integer, lastGroup As Integer
        Dim deviation As Double
        ' weighted holds Ni*Prop for each group. The totals loop fills it and the deviation loop
        ' reads it, so the second loop depends on the first.
        Dim weighted(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim upperGroup As Integer, groupCount As Integer
        Dim outerState As Integer, loopState As Integer, sumState As Integer

        data.N1 = data.numgroups - ConstantTable2.ConstantHashValue(1)
        data.Delta = ConstantTable2.ConstantKeyValue(5)
        If data.TestType = ConstantTable2.ConstantHashValue(1) Then
            data.SumD = ConstantTable2.ConstantKeyValue(5)
            upperGroup = data.numgroups
            ' Sums the gap between each score and the one before it, then divides by N1. For
            ' example, if the loop covers scores 0, 2 and 6, SumD = (2 - 0) + (6 - 2) = 6 and
            ' Delta = 6/N1.
            For index = ConstantTable2.ConstantHashValue(2) To upperGroup Step ConstantTable2.ConstantHashValue(1)
                data.SumD = data.SumD + data.D(index) - data.D(index - ConstantTable2.ConstantHashValue(1))
            Next
            data.Delta = data.SumD / data.N1
            ' DeltaStr shows Delta divided by ConstantKeyValue(8), the same
            ' Delta/ConstantKeyValue(8) shift that ComputePatternStatistic and ComputeExactPValue
            ' apply.
            data.DeltaStr = StringTable.GetString(3180504) & CStr(data.Delta / ConstantTable2.ConstantKeyValue(8))
        End If
        data.SumN = ConstantTable2.ConstantHashValue(0)
        GoTo Start
Dispatch:
        ' Setup dispatch: the cases zero the accumulators and set the loop bounds. Case -169 then
        ' runs both passes over the groups and returns.
        outerState = outerState Xor ConstantTable2.ConstantHashValue(191)
        Select Case outerState
            Case -181
                data.ArrayN = ConstantTable2.ConstantHashValue(1)
                outerState = -8
                GoTo Dispatch
            Case -180
                combinations = ConstantTable2.ConstantKeyValue(0)
                outerState = -28
                GoTo Dispatch
            Case -179
                data.AveProp = ConstantTable2.ConstantKeyValue(5)
                outerState = -31
                GoTo Dispatch
            Case -178
                index = ConstantTable2.ConstantHashValue(1)
                outerState = -29
                GoTo Dispatch
            Case -177
                data.VarU = ConstantTable2.ConstantKeyValue(5)
                outerState = -26
                GoTo Dispatch
            Case -176
                maxGroupSize = ConstantTable2.ConstantHashValue(0)
                outerState = -7
                GoTo Dispatch
            Case -175
                data.SumDN = ConstantTable2.ConstantKeyValue(5)
                outerState = -32
                GoTo Dispatch
            Case -174
                data.VarU0 = ConstantTable2.ConstantKeyValue(5)
                outerState = -1
                GoTo Dispatch
            Case -173
                data.SumNP = ConstantTable2.ConstantKeyValue(5)
                outerState = -5
                GoTo Dispatch
            Case -172
                data.SumNDD = ConstantTable2.ConstantKeyValue(5)
                outerState = -30
                GoTo Dispatch
            Case -171
                lastGroup = data.numgroups
                outerState = Support.ValueSource.SeedKey(90)
                GoTo Dispatch
            Case -170
                data.SumNPDD = ConstantTable2.ConstantKeyValue(5)
                outerState = -25
                GoTo Dispatch
            Case -169
                For index = index To lastGroup Step ConstantTable2.ConstantHashValue(1)
                    ' maxGroupSize tracks the largest Ni, and combinations multiplies (Ni +
                    ' ConstantKeyValue(0)) over all groups. combinations is kept as a Double so a
                    ' large product can be tested against MaxMultNExact before it is converted to
                    ' Integer.
                    If data.Ni(index) > maxGroupSize Then
                        maxGroupSize = CInt(data.Ni(index))
                    End If
                    combinations *= data.Ni(index) + ConstantTable2.ConstantKeyValue(0)
                    GoTo LoopStart
LoopStep:
                    ' Per-group state machine: case 183 has to set weighted(index) before cases
                    ' 182 and 184 add it to SumNP and AveProp. Case 187 moves on to the next
                    ' group.
                    loopState = loopState Xor ConstantTable2.ConstantHashValue(636)
                    Select Case loopState
                        Case 187
                            Continue For
                        Case 182
                            data.SumNP = data.SumNP + weighted(index)
                            loopState = 8
                            GoTo LoopStep
                        Case 183
                            weighted(index) = data.Ni(index) * data.Prop(index)
                            loopState = 10
                            GoTo LoopStep
                        Case 184
                            data.AveProp = data.AveProp + weighted(index)
                            loopState = 11
                            GoTo LoopStep
                        Case 185
                            data.SumDN = data.SumDN + data.Ni(index) * data.D(index)
                            loopState = ConstantTable2.ConstantHashValue(8)
                            GoTo LoopStep
                        Case 186
                            data.SumN = CInt(data.SumN + data.Ni(index))
                            loopState = 9
                            GoTo LoopStep
                    End Select
LoopStart:
                    loopState = ConstantTable2.ConstantHashValue(6)
                    GoTo LoopStep
                Next
                ' AveProp and SumNP both accumulate weighted(index) from ConstantKeyValue(5), so
                ' AveProp comes out equal to Pprob below. If SumN is zero, these Double divisions
                ' give NaN or infinity.
                data.AveProp = data.AveProp / data.SumN
                ' ArrayN keeps the product of group options only while combinations is within
                ' MaxMultNExact and no group exceeds MaxGroupNExact, both judged through
                ' comparison with ConstantHashValue(0). Otherwise ArrayN is -1. ComputeExactPValue
                ' uses ArrayN as the number of patterns to enumerate.
                If (If(combinations <= data.MaxMultNExact, 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(maxGroupSize > data.MaxGroupNExact, 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    data.ArrayN = CInt(combinations)
                Else
                    data.ArrayN = -1
                End If
                data.Pprob = data.SumNP / data.SumN
                data.Qprob = ConstantTable2.ConstantKeyValue(0) - data.Pprob
                data.Dbar = data.SumDN / data.SumN
                groupCount = data.numgroups
                For index = ConstantTable2.ConstantHashValue(1) To groupCount Step ConstantTable2.ConstantHashValue(1)
                    ' The second pass works on deviations from Dbar, so Dbar has to be final
                    ' before it starts. For example, Ni = 10, Prop = 0.2 and deviation 1.5 add
                    ' 2*1.5 to SumNPDD, 2*(ConstantKeyValue(0) - 0.2)*1.5^ConstantKeyValue(8) to
                    ' VarU, and 10*1.5^ConstantKeyValue(8) to SumNDD.
                    deviation = data.D(index) - data.Dbar
                    GoTo SumStart
SumStep:
                    sumState = sumState Xor ConstantTable2.ConstantHashValue(53)
                    Select Case sumState
                        Case 182
                            Continue For
                        Case 179
                            data.SumNPDD = data.SumNPDD + weighted(index) * deviation
                            sumState = 26
                            GoTo SumStep
                        Case 180
                            data.VarU = data.VarU + weighted(index) * (ConstantTable2.ConstantKeyValue(0) - data.Prop(index)) * deviation ^ ConstantTable2.ConstantKeyValue(8)
                            sumState = 24
                            GoTo SumStep
                        Case 181
                            data.SumNDD = data.SumNDD + data.Ni(index) * deviation ^ ConstantTable2.ConstantKeyValue(8)
                            sumState = ConstantTable2.ConstantHashValue(102)
                            GoTo SumStep
                    End Select
SumStart:
                    sumState = ConstantTable2.ConstantHashValue(458)
                    GoTo SumStep
                Next
                ' VarU0 applies the pooled Pprob*Qprob to every group, whereas VarU used each
                ' group's own Prop.
                data.VarU0 = data.Pprob * data.Qprob * data.SumNDD
                Return
        End Select
Start:
        outerState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo Dispatch

    End Sub

    ''' <summary>
    ''' Scores one outcome pattern, where counts(k) is the count observed in group k. The sum of
    ''' counts times (D - Dbar) is shifted by Delta/ConstantKeyValue(8) and then divided by
    ''' Sqrt(proportion*(ConstantKeyValue(0) - proportion)*SumNDD). proportion is the pattern's
    ''' total count over SumN, so the statistic depends on the fields set by ComputeGroupSummaries.
    ''' </summary>
    Public Function ComputePatternStatistic(ByRef direction As Integer, ByRef counts As Integer(), ByRef data As PowerTypes.CochArmitageType) As Double

        Dim result As Double, variance As Double, shift As Double, score As Double, complement As Double
        Dim index As Integer
        Dim weightedSum As Double
        Dim firstLast As Integer, secondLast As Integer
        Dim proportion As Double
        Dim totalCount As Integer
        Dim outerState As Integer, middleState As Integer, innerState As Integer

        totalCount = ConstantTable2.ConstantHashValue(0)
        GoTo Start
Dispatch:
        outerState = outerState Xor ConstantTable2.ConstantHashValue(636)
        Select Case outerState
            Case 183
                firstLast = data.numgroups
                GoTo Advance
            Case 184
                index = ConstantTable2.ConstantHashValue(1)
                outerState = 10
                GoTo Dispatch
            Case 185
                weightedSum = ConstantTable2.ConstantKeyValue(5)
                outerState = ConstantTable2.ConstantHashValue(6)
                GoTo Dispatch
            Case 186
                ' The first loop totals counts across all groups. For example, counts 1, 2 and 3
                ' with SumN = 30 give proportion 0.2.
                While index <= firstLast
                    totalCount = totalCount + counts(index)
                    weightedSum += counts(index) * data.D(index)
                    index = index + ConstantTable2.ConstantHashValue(1)
                End While
                proportion = CDbl(totalCount) / CDbl(data.SumN)
                GoTo MiddleStart
MiddleStep:
                middleState = middleState Xor ConstantTable2.ConstantHashValue(191)
                Select Case middleState
                    Case 173
                        index = ConstantTable2.ConstantHashValue(1)
                        middleState = 5
                        GoTo MiddleStep
                    Case 174
                        secondLast = data.numgroups
                        middleState = ConstantTable2.ConstantHashValue(88)
                        GoTo MiddleStep
                    Case 175
                        score = ConstantTable2.ConstantKeyValue(5)
                        middleState = 26
                        GoTo MiddleStep
                    Case 176
                        complement = ConstantTable2.ConstantKeyValue(0) - proportion
                        middleState = 27
                        GoTo MiddleStep
                    Case 177
                        ' This loop reuses index, which is why case 173 has to reset it before the
                        ' loop starts.
                        While index <= secondLast
                            score += counts(index) * (data.D(index) - data.Dbar)
                            index = index + ConstantTable2.ConstantHashValue(1)
                        End While
                        ' direction 0 subtracts the Delta shift and ConstantHashValue(1) adds it.
                        ' Any other direction leaves shift at its initial 0, so no shift is
                        ' applied.
                        If direction = 0 Then
                            shift = -data.Delta
                        ElseIf direction = ConstantTable2.ConstantHashValue(1) Then
                            shift = data.Delta
                        End If
                        score += shift / ConstantTable2.ConstantKeyValue(8)
                        GoTo InnerStart
InnerStep:
                        innerState = innerState Xor ConstantTable2.ConstantHashValue(52)
                        Select Case innerState
                            Case 183
                                result = score / Sqrt(variance)
                                innerState = 23
                                GoTo InnerStep
                            Case 184
                                variance = proportion * complement * data.SumNDD
                                innerState = ConstantTable2.ConstantHashValue(65)
                                GoTo InnerStep
                            Case 185
                                ' A variance that is not above ConstantKeyValue(5), including NaN,
                                ' skips the division and returns ConstantKeyValue(5) as the
                                ' statistic.
                                If Not (variance > ConstantTable2.ConstantKeyValue(5)) Then
                                    GoTo ZeroResult
                                End If
                                innerState = 26
                                GoTo InnerStep
                            Case 186
                                GoTo Finish
                        End Select
InnerStart:
                        innerState = ConstantTable2.ConstantHashValue(41)
                        GoTo InnerStep
ZeroResult:
                        result = ConstantTable2.ConstantKeyValue(5)
                        GoTo Finish
                End Select
MiddleStart:
                middleState = ConstantTable2.ConstantHashValue(7)
                GoTo MiddleStep
        End Select
Start:
        outerState = ConstantTable2.ConstantHashValue(25)
        GoTo Dispatch
Advance:
        outerState = 8
        GoTo Dispatch
Finish:
        Return result

    End Function

    ''' <summary>
    ''' Loads one scenario into data: numgroups comes from groupCount, D and Prop are rebuilt from
    ''' scores and from the given row of proportions, and ratio, alpha and target are read from the
    ''' given column of settings. ZAlpha comes from alpha, which is first divided by
    ''' ConstantKeyValue(8) when AltHyp equals ConstantHashValue(2). complement receives
    ''' ConstantKeyValue(0) minus target, status and errorCode receive ConstantHashValue(0), and
    ''' resultA and resultB both receive ConstantKeyValue(9).
    ''' </summary>
    Public Sub InitializeExactInputs(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef proportions As Double(,), ByRef scores As Double(), ByRef groupCount As Double, ByRef ratio As Double, ByRef settings As Double(,), ByRef complement As Double, ByRef alpha As Double, ByRef target As Double, ByRef data As PowerTypes.CochArmitageType, ByRef row As Integer)

        Dim index As Integer, lastGroup As Integer
        Dim halfAlpha As Double
        Dim outerState As Integer, middleState As Integer, innerState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo Start
Dispatch:
        outerState = outerState Xor ConstantTable2.ConstantHashValue(633)
        Select Case outerState
            Case -171
                index = ConstantTable2.ConstantHashValue(1)
                GoTo Advance
            Case -170
                ' D and Prop are replaced by new arrays sized from numgroups, so case -168 has to
                ' set numgroups before these cases run. Any earlier contents are discarded.
                data.Prop = New Double(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                outerState = -32
                GoTo Dispatch
            Case -169
                lastGroup = data.numgroups
                outerState = SampleSizeCalculator2.SelectConstant(71)
                GoTo Dispatch
            Case -168
                data.numgroups = CInt(groupCount)
                outerState = -20
                GoTo Dispatch
            Case -167
                errorCode = ConstantTable2.ConstantHashValue(0)
                outerState = -17
                GoTo Dispatch
            Case -166
                data.D = New Double(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                outerState = -31
                GoTo Dispatch
            Case -165
                data.N1 = data.numgroups - ConstantTable2.ConstantHashValue(1)
                outerState = -19
                GoTo Dispatch
            Case -164
                ' Copies one score and one proportion for each group, for indices
                ' ConstantHashValue(1) to numgroups.
                While index <= lastGroup
                    data.D(index) = scores(index)
                    data.Prop(index) = proportions(row, index)
                    index = index + ConstantTable2.ConstantHashValue(1)
                End While
                ratio = settings(ConstantTable2.ConstantHashValue(2), column)
                GoTo MiddleStart
MiddleStep:
                middleState = middleState Xor ConstantTable2.ConstantHashValue(61)
                Select Case middleState
                    Case 176
                        ' Only AltHyp equal to ConstantHashValue(2) uses the divided alpha. Every
                        ' other value goes to OneSided, which uses alpha unchanged.
                        If data.AltHyp <> ConstantTable2.ConstantHashValue(2) Then
                            GoTo OneSided
                        End If
                        middleState = 0
                        GoTo MiddleStep
                    Case 177
                        halfAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
                        ' Abs makes ZAlpha non-negative whichever sign StandardNormalQuantileCappedTolerance returns.
                        ' Callers test against both ZAlpha and -ZAlpha.
                        data.ZAlpha = Abs(ApproximationMath.StandardNormalQuantileCappedTolerance(halfAlpha))
                        middleState = ConstantTable2.ConstantHashValue(2)
                        GoTo MiddleStep
                    Case 178
                        alpha = settings(ConstantTable2.ConstantHashValue(12), column)
                        middleState = 1
                        GoTo MiddleStep
                    Case 179
                        GoTo ReadTarget
                End Select
MiddleStart:
                middleState = ConstantTable2.ConstantHashValue(12)
                GoTo MiddleStep
OneSided:
                data.ZAlpha = Abs(ApproximationMath.StandardNormalQuantileCappedTolerance(alpha))
ReadTarget:
                ' target is read from the settings row at ConstantHashValue(7), and complement is
                ' then derived from it.
                target = settings(ConstantTable2.ConstantHashValue(7), column)
                GoTo InnerStart
InnerStep:
                innerState = innerState Xor ConstantTable2.ConstantHashValue(636)
                Select Case innerState
                    Case -173
                        ' A ratio at or above ConstantKeyValue(0) is kept. A smaller ratio
                        ' continues through case -171 to ResetRatio and is replaced by
                        ' ConstantKeyValue(0) before resultA is set.
                        If Not (ratio < ConstantTable2.ConstantKeyValue(0)) Then
                            GoTo SetResult
                        End If
                        innerState = -27
                        GoTo InnerStep
                    Case -172
                        complement = ConstantTable2.ConstantKeyValue(0) - target
                        innerState = -29
                        GoTo InnerStep
                    Case -171
                        GoTo ResetRatio
                End Select
InnerStart:
                innerState = SampleSizeCalculator2.SelectConstant(73)
                GoTo InnerStep
ResetRatio:
                ratio = ConstantTable2.ConstantKeyValue(0)
SetResult:
                resultA = ConstantTable2.ConstantKeyValue(9)
                GoTo Finish
        End Select
Start:
        outerState = Support.ValueSource.SeedKey(76)
        GoTo Dispatch
Advance:
        outerState = -21
        GoTo Dispatch
Finish:
        resultB = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Accumulates power, the probability that the statistic crosses the ZAlpha cutoff, and sets
    ''' pValue to ConstantKeyValue(0) minus that power. mode 0 uses a normal approximation built
    ''' from SumNPDD, VarU, VarU0 and Delta. mode ConstantHashValue(1) adds exact pattern
    ''' probabilities over ArrayN enumerated patterns. Any other mode leaves power as it was passed
    ''' in.
    ''' </summary>
    Public Sub ComputeExactPValue(ByRef mode As Integer, ByRef data As PowerTypes.CochArmitageType, ByRef level As Double, ByRef pValue As Double, ByRef power As Double)

        Dim lowerTail As Double, upperTail As Double
        Dim k As Object
        Dim product As Double
        Dim m As Integer, maxN As Integer
        Dim z As Double
        Dim pattern As Integer(), current As Integer(), strides As Integer(), steps As Integer()
        Dim probabilities As Double(,)
        Dim twoSidedState As Integer, cellState As Integer
        Dim order As Integer, limit As Integer, selector As Integer
        Dim position As Double

        If mode = 0 Then
            Select Case data.AltHyp
                Case 0
                    ' Upper alternative: the cutoff ZAlpha*Sqrt(VarU0) is offset by
                    ' Delta/ConstantKeyValue(8) and by -SumNPDD, then divided by Sqrt(VarU), and
                    ' the upper normal tail gives the power.
                    z = -data.SumNPDD + data.Delta / ConstantTable2.ConstantKeyValue(8) + data.ZAlpha * Sqrt(data.VarU0)
                    z /= Sqrt(data.VarU)
                    power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(z)
                Case 1
                    ' Lower alternative: the same terms with the signs mirrored, and the lower
                    ' normal tail gives the power.
                    z = -data.SumNPDD - data.Delta / ConstantTable2.ConstantKeyValue(8) - data.ZAlpha * Sqrt(data.VarU0)
                    z /= Sqrt(data.VarU)
                    power = ApproximationMath.StandardNormalCdf(z)
                Case 2
                    ' Two-sided: z starts as the upper-tail value. Case 187 has to take its upper
                    ' tail before case 186 overwrites z with the lower-tail value, and case 183
                    ' adds the lower tail on top. Cases 184 and 185 each divide one of the two z
                    ' values by Sqrt(VarU).
                    z = -data.SumNPDD + data.Delta / ConstantTable2.ConstantKeyValue(8) + data.ZAlpha * Sqrt(data.VarU0)
                    GoTo TwoSidedStart
TwoSidedStep:
                    twoSidedState = twoSidedState Xor ConstantTable2.ConstantHashValue(52)
                    Select Case twoSidedState
                        Case 183
                            power = power + ApproximationMath.StandardNormalCdf(z)
                            twoSidedState = ConstantTable2.ConstantHashValue(68)
                            GoTo TwoSidedStep
                        Case 184
                            z /= Sqrt(data.VarU)
                            twoSidedState = 26
                            GoTo TwoSidedStep
                        Case 185
                            z /= Sqrt(data.VarU)
                            twoSidedState = 22
                            GoTo TwoSidedStep
                        Case 186
                            z = -data.SumNPDD - data.Delta / ConstantTable2.ConstantKeyValue(8) - data.ZAlpha * Sqrt(data.VarU0)
                            twoSidedState = 21
                            GoTo TwoSidedStep
                        Case 187
                            power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(z)
                            twoSidedState = 23
                            GoTo TwoSidedStep
                        Case 188
                            GoTo Finish
                    End Select
TwoSidedStart:
                    twoSidedState = ConstantTable2.ConstantHashValue(65)
                    GoTo TwoSidedStep
            End Select
        ElseIf mode = ConstantTable2.ConstantHashValue(1) Then
            ' Four per-group Integer arrays act as a mixed-radix counter. strides(m) is how many
            ' patterns pass before group m's count changes, steps(m) counts the patterns since its
            ' last change, current(m) holds its next count, and pattern holds the counts being
            ' scored.
            strides = New Integer(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
            steps = New Integer(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
            pattern = New Integer(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
            current = New Integer(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1) {}
            maxN = ConstantTable2.ConstantHashValue(0)
            For m = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                strides(m) = ConstantTable2.ConstantHashValue(1)
                steps(m) = ConstantTable2.ConstantHashValue(0)
                current(m) = ConstantTable2.ConstantHashValue(0)
                If data.Ni(m) > maxN Then
                    maxN = CInt(data.Ni(m))
                End If
            Next
            ' Each stride is the previous stride times (Ni of the previous group +
            ' ConstantKeyValue(0)). For example, Ni = 2 for the first group makes the second
            ' group's stride strides(1)*(2 + ConstantKeyValue(0)).
            For m = ConstantTable2.ConstantHashValue(2) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                strides(m) = CInt(strides(m - ConstantTable2.ConstantHashValue(1)) * (data.Ni(m - ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0)))
            Next
            ' probabilities is sized to the largest Ni so every group's counts fit in one
            ' rectangular array. Cells beyond a smaller group's Ni stay 0.
            probabilities = New Double(data.numgroups + ConstantTable2.ConstantHashValue(1) - 1, maxN + ConstantTable2.ConstantHashValue(1) - 1) {}
            For m = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                ' k is declared as an Object, so it is converted with CInt wherever it indexes an
                ' array.
                For k = ConstantTable2.ConstantHashValue(0) To data.Ni(m) Step ConstantTable2.ConstantHashValue(1)
CellStart:
                    order = ConstantTable2.ConstantHashValue(0)
                    GoTo CellInit
CellStep:
                    cellState = cellState Xor ConstantTable2.ConstantHashValue(681)
                    Select Case cellState
                        Case 180
                            ' The cell probability is the difference of two BinomialTailProbability results, at
                            ' k and at k minus ConstantKeyValue(0), for that group's size and
                            ' proportion.
                            probabilities(m, CInt(k)) = upperTail - lowerTail
                            cellState = 14
                            GoTo CellStep
                        Case 181
                            position = CDbl(k)
                            upperTail = Interpolation.BinomialTailProbability(order, position, data.Ni(m), data.Prop(m))
                            cellState = 0
                            GoTo CellStep
                        Case 182
                            order = ConstantTable2.ConstantHashValue(0)
                            cellState = 1
                            GoTo CellStep
                        Case 183
                            position = CDbl(k) - ConstantTable2.ConstantKeyValue(0)
                            lowerTail = Interpolation.BinomialTailProbability(order, position, data.Ni(m), data.Prop(m))
                            cellState = 2
                            GoTo CellStep
                        Case 184
                            Continue For
                        Case 185
                            GoTo CellStart
                    End Select
CellInit:
                    cellState = ConstantTable2.ConstantHashValue(12)
                    GoTo CellStep
                Next
            Next
            power = ConstantTable2.ConstantKeyValue(5)
            limit = data.ArrayN
            ' Each pass copies current into pattern before advancing, so the first pattern scored
            ' has ConstantHashValue(0) in every group. A group's count wraps back to
            ' ConstantHashValue(0) after it passes Ni, and a group whose stride is
            ' ConstantHashValue(1) changes on every pass.
            For m = ConstantTable2.ConstantHashValue(1) To limit Step ConstantTable2.ConstantHashValue(1)
                For k = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                    pattern(CInt(k)) = current(CInt(k))
                    steps(CInt(k)) = steps(CInt(k)) + ConstantTable2.ConstantHashValue(1)
                    If steps(CInt(k)) >= strides(CInt(k)) Then
                        current(CInt(k)) = current(CInt(k)) + ConstantTable2.ConstantHashValue(1)
                        If current(CInt(k)) > data.Ni(CInt(k)) Then
                            current(CInt(k)) = ConstantTable2.ConstantHashValue(0)
                        End If
                        steps(CInt(k)) = ConstantTable2.ConstantHashValue(0)
                    End If
                Next
                ' AltHyp 0 counts the patterns whose upward statistic reaches ZAlpha, and AltHyp 1
                ' counts those whose downward statistic is at most -ZAlpha. Each qualifying
                ' pattern adds the product of its per-group cell probabilities, so groups are
                ' treated as independent.
                Select Case data.AltHyp
                    Case 0
                        selector = ConstantTable2.ConstantHashValue(0)
                        If Not (ComputePatternStatistic(selector, pattern, data) >= data.ZAlpha) Then
                            Continue For
                        End If
                        product = ConstantTable2.ConstantKeyValue(0)
                        For k = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                            product *= probabilities(CInt(k), pattern(CInt(k)))
                        Next
                        power = power + product
                        Continue For
                    Case 1
                        selector = ConstantTable2.ConstantHashValue(1)
                        If Not (ComputePatternStatistic(selector, pattern, data) <= -data.ZAlpha) Then
                            Continue For
                        End If
                        product = ConstantTable2.ConstantKeyValue(0)
                        For k = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                            product *= probabilities(CInt(k), pattern(CInt(k)))
                        Next
                        power = power + product
                        Continue For
                    ' Case 2 has no body, so it falls out of the Select into both tail tests
                    ' below. Any other AltHyp skips the pattern.
                    Case 2
                    Case Else
                        Continue For
                End Select
                ' In the two-sided case, a pattern's probability is added once for each tail it
                ' reaches, and each tail is scored with its own Delta shift direction.
                selector = ConstantTable2.ConstantHashValue(0)
                If ComputePatternStatistic(selector, pattern, data) >= data.ZAlpha Then
                    product = ConstantTable2.ConstantKeyValue(0)
                    For k = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                        product *= probabilities(CInt(k), pattern(CInt(k)))
                    Next
                    power = power + product
                End If
                selector = ConstantTable2.ConstantHashValue(1)
                If ComputePatternStatistic(selector, pattern, data) <= -data.ZAlpha Then
                    product = ConstantTable2.ConstantKeyValue(0)
                    For k = ConstantTable2.ConstantHashValue(1) To data.numgroups Step ConstantTable2.ConstantHashValue(1)
                        product *= probabilities(CInt(k), pattern(CInt(k)))
                    Next
                    power = power + product
                End If
            Next
        End If
Finish:
        ' pValue is ConstantKeyValue(0) minus power in every mode, including the two-sided
        ' approximate path that jumps here directly.
        pValue = ConstantTable2.ConstantKeyValue(0) - power

    End Sub

End Module
