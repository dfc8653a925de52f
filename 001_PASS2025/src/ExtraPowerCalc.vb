''' <summary>
''' Fills a TrialSimulator.SimResult from one column of Q and the report settings, computes a bound
''' by one of three rules chosen by settings.Sequence, and turns the loaded values into a
''' normal-approximation power. LoadSimResult reads BetaValue, D0, D1, N, Alpha and Power from Q
''' rows and forms ConfidenceLow and ConfidenceHigh as BetaValue plus D0 and D1. It sets GroupIndex
''' from a range check on ConfidenceHigh, then passes BetaValue, ConfidenceHigh, D0 and D1 ByRef to
''' ComputeBoundMidpoint, ComputeWeightedBound or ComputeProportionBounds. Those helpers write into
''' Statistic, PValue and Bound. ComputeSimPower reads the finished record and sets PowerResult,
''' which is computed when GroupIndex is 0 and marked with ConstantKeyValue(9) otherwise.
''' </summary>
Module ExtraPowerCalc


    Private Enum PowerSlot
        Test = 0
        Slot1 = 1
        D0 = 2
        D1 = 3
        N = 4
        Slot5 = 5
        Slot6 = 6
        Power = 7
    End Enum

    Private Enum RangeMode
        Unset = 0
        Range = 1
        Limited = 2
    End Enum

    ''' <summary>
    ''' Loads one column into result and dispatches the bound rule. ConfidenceHigh must already be
    ''' set when the bound helper runs, because every helper takes it as its p2 argument.
    ''' </summary>
    Private Sub LoadSimResult(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, _
    ByRef result As TrialSimulator.SimResult, ByRef Q As Double(,), ByRef settings As TrialSimulator.ReportSettings)

        Dim sequence As Integer
        Dim loadState As Integer
        Dim rangeFlag As Integer
        Dim boundState As Integer
        Dim finishState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' Load dispatcher, keyed by ConstantHashValue(1000). It reads BetaValue, D0 and D1 from Q
        ' and copies Border, Width, PageNumber and Sequence from settings. It also sets GroupIndex
        ' to ConstantHashValue(0). The sums in cases 119 and 120 need BetaValue, D0 and D1 read
        ' first.
        loadState = loadState Xor ConstantTable2.ConstantHashValue(1000)
        Select Case loadState
            Case 114
                result.BetaValue = Q(ConstantTable2.ConstantHashValue(1), column)
                GoTo L9
            Case 115
                result.CountA = settings.Border
                loadState = 24
                GoTo L0
            Case 116
                result.D1 = Q(ConstantTable2.ConstantHashValue(12), column)
                loadState = 21
                GoTo L0
            Case 117
                result.GroupIndex = ConstantTable2.ConstantHashValue(0)
                loadState = 23
                GoTo L0
            Case 118
                result.D0 = Q(ConstantTable2.ConstantHashValue(2), column)
                loadState = 25
                GoTo L0
            Case 119
                result.ConfidenceLow = result.BetaValue + result.D0
                loadState = 17
                GoTo L0
            Case 120
                result.ConfidenceHigh = result.BetaValue + result.D1
                loadState = 26
                GoTo L0
            Case 121
                errorCode = ConstantTable2.ConstantHashValue(0)
                loadState = 22
                GoTo L0
            Case 122
                result.Width = settings.Width
                loadState = ConstantTable2.ConstantHashValue(9)
                GoTo L0
            Case 123
                result.Rank = settings.PageNumber
                loadState = 16
                GoTo L0
            Case 124
                ' If either comparison of ConstantHashValue(0) with the range flags for
                ' ConfidenceHigh against ConstantKeyValue(0) and ConstantKeyValue(5) holds, the
                ' loop continues. Otherwise control goes to L2, rangeFlag becomes 1, and
                ' GroupIndex keeps ConstantHashValue(0). When case 126 is reached, rangeFlag is 0
                ' and GroupIndex is replaced by ConstantHashValue(7).
                If Not ((If(Not (result.ConfidenceHigh >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or _
                        (If(Not (result.ConfidenceHigh <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0))) Then GoTo L2
                loadState = 19
                GoTo L0
            Case 125
                result.Status = settings.Sequence
                loadState = 30
                GoTo L0
            Case 126
                rangeFlag = 0
                GoTo L3
        End Select
L1:
        loadState = ConstantTable2.ConstantHashValue(65)
        GoTo L0
L2:
        rangeFlag = 1
L3:
        If rangeFlag = 0 Then
            result.GroupIndex = ConstantTable2.ConstantHashValue(7)
        End If
        result.N = Q(ConstantTable2.ConstantHashValue(7), column)
        sequence = settings.Sequence
        ' Sequence 0 takes the larger of two midpoint values as the bound. Sequence 1 reads Margin
        ' from row ConstantHashValue(15) and places the bound that fraction of the way between the
        ' computed limits. Sequence 2 takes the bound directly from that same row and computes
        ' only the limits. Any other value computes no bound.
        Select Case sequence
            Case 0
                ' The helpers receive fields ByRef, so Statistic receives the lower limit, PValue
                ' the upper limit and Bound the result. ReportedBound copies Bound afterwards.
                ComputeBoundMidpoint(result.BetaValue, result.ConfidenceHigh, result.D0, result.D1, result.Statistic, result.PValue, result.Bound)
                result.ReportedBound = result.Bound
            Case 1
                result.Margin = Q(ConstantTable2.ConstantHashValue(15), column)
                GoTo L5
L4:
                boundState = boundState Xor ConstantTable2.ConstantHashValue(499)
                Select Case boundState
                    Case -112
                        ComputeWeightedBound(result.BetaValue, result.ConfidenceHigh, result.D0, result.D1, result.Margin, result.Statistic, result.PValue, result.Bound)
                        boundState = -5
                        GoTo L4
                    Case -111
                        result.ReportedBound = result.Bound
                        boundState = -8
                        GoTo L4
                    Case -110
                        GoTo L6
                End Select
L5:
                boundState = Support.ValueSource.SeedKey(90)
                GoTo L4
            Case 2
                result.Bound = Q(ConstantTable2.ConstantHashValue(15), column)
                result.ReportedBound = result.Bound
                ComputeProportionBounds(result.BetaValue, result.ConfidenceHigh, result.D0, result.D1, result.Statistic, result.PValue)
        End Select
L6:
        ' Alpha is read from row ConstantHashValue(8). The finish loop then reads Power and sets
        ' ZAlpha as the normal quantile of ConstantKeyValue(0) minus Alpha.
        result.Alpha = Q(ConstantTable2.ConstantHashValue(8), column)
        GoTo L8
L7:
        finishState = finishState Xor ConstantTable2.ConstantHashValue(338)
        Select Case finishState
            Case 106
                result.Power = Q(ConstantTable2.ConstantHashValue(6), column)
                finishState = 2
                GoTo L7
            Case 107
                result.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - result.Alpha)
                GoTo L10
            Case 108
                Exit Sub
        End Select
L8:
        finishState = ConstantTable2.ConstantHashValue(15)
        GoTo L7
L9:
        loadState = 27
        GoTo L0
L10:
        finishState = 4
        GoTo L7

    End Sub


    ''' <summary>
    ''' Both limits start at the ConstantKeyValue(9) marker. They are replaced only when p1 and p2
    ''' each lie strictly between ConstantKeyValue(5) and ConstantKeyValue(0). The lower limit is
    ''' min(minPart, maxPart) and the upper is their max, where minPart = min(p1 + offset, p2) and
    ''' maxPart = max(ConstantKeyValue(5), p1 + offset + p2 − ConstantKeyValue(0)).
    ''' </summary>
    Private Sub ComputeProportionBounds(ByRef p1 As Double, ByRef p2 As Double, ByRef offset As Double, _
    ByRef spare As Double, ByRef lowerBound As Double, ByRef upperBound As Double)

        Dim minPart As Double, maxPart As Double
        Dim firstFlag As Integer, secondFlag As Integer
        Dim shifted As Double
        Dim stepState As Integer, routeState As Integer, jumpState As Integer

        lowerBound = ConstantTable2.ConstantKeyValue(9)
        upperBound = ConstantTable2.ConstantKeyValue(9)

        If (p1 > ConstantTable2.ConstantKeyValue(5)) And (p1 < ConstantTable2.ConstantKeyValue(0)) Then
            firstFlag = 0
        Else
            firstFlag = 1
        End If
        If firstFlag = 0 Then
            If (p2 > ConstantTable2.ConstantKeyValue(5)) And (p2 < ConstantTable2.ConstantKeyValue(0)) Then
                secondFlag = 0
            Else
                secondFlag = 1
            End If
            If secondFlag = 0 Then
                ' shifted is fixed before the loops, so every step works from the same p1 +
                ' offset; for example, p1 = 0.4 and offset = 0.2 give shifted = 0.6, and with p2 =
                ' 0.7, minPart = 0.6.
                shifted = p1 + offset
                GoTo L6
L0:
                ' Three state variables route control: jumpState picks among the routing cases,
                ' routeState picks L5, L6 or L7, and stepState picks the arithmetic step in L5.
                ' Each is XORed with its own table value on every pass.
                stepState = stepState Xor ConstantTable2.ConstantHashValue(634)
                GoTo L4
L1:
                routeState = routeState Xor ConstantTable2.ConstantHashValue(338)
                GoTo L3
L2:
                jumpState = jumpState Xor ConstantTable2.ConstantHashValue(631)
                Select Case jumpState
                    Case 102
                        Select Case routeState
                            Case 107 : GoTo L5
                            Case 108 : GoTo L6
                            Case 109 : GoTo L7
                        End Select
                        jumpState = 8
                        GoTo L2
                    Case 103
                        GoTo L4
                    Case 104
                        GoTo L1
                End Select
L3:
                jumpState = ConstantTable2.ConstantHashValue(25)
                GoTo L2
L4:
                routeState = ConstantTable2.ConstantHashValue(15)
                jumpState = 7
                GoTo L2
L5:
                ' The minPart and maxPart steps must both have run before the lowerBound step and
                ' before L8 computes upperBound. A stepState outside the four cases sends control
                ' back through the router.
                Select Case stepState
                    Case -111
                        maxPart = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), shifted + p2 - ConstantTable2.ConstantKeyValue(0))
                        stepState = -29
                        GoTo L0
                    Case -110
                        lowerBound = NumericHelpers.MinDouble(minPart, maxPart)
                        stepState = -27
                        GoTo L0
                    Case -109
                        minPart = NumericHelpers.MinDouble(shifted, p2)
                        stepState = SampleSizeCalculator2.SelectConstant(81)
                        GoTo L0
                    Case -108
                        GoTo L8
                    Case Else
                        routeState = 2
                        GoTo L1
                End Select
L6:
                stepState = SampleSizeCalculator2.SelectConstant(71)
                routeState = 3
                GoTo L1
L7:
                GoTo L0
L8:
                upperBound = NumericHelpers.MaxDouble(minPart, maxPart)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sets lowerBound and upperBound the same way as ComputeProportionBounds. It then returns in
    ''' result the larger of two values: midA, which is p1 + offset minus the complement of p1
    ''' divided by ConstantKeyValue(8), and midB, which is p1 + offset divided by
    ''' ConstantKeyValue(8). result stays at the ConstantKeyValue(9) marker when the p1 range check
    ''' or the p2/p1 check fails.
    ''' </summary>
    Private Sub ComputeBoundMidpoint(ByRef p1 As Double, ByRef p2 As Double, ByRef offset As Double, _
    ByRef spare As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef result As Double)

        Dim shifted As Double, minPart As Double, maxPart As Double, midA As Double, midB As Double
        Dim offsetCopy As Double
        Dim calcState As Integer, routeState As Integer, jumpState As Integer
        Dim firstFlag As Integer, secondFlag As Integer

        result = ConstantTable2.ConstantKeyValue(9)
        GoTo L3
L0:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(816)
        GoTo L2
L1:
        jumpState = jumpState Xor ConstantTable2.ConstantHashValue(420)
        Select Case jumpState
            Case -101
                Select Case routeState
                    Case -100 : GoTo L4
                    Case -99 : GoTo L5
                    Case -98 : GoTo L6
                    Case -97 : GoTo L7
                End Select
                GoTo L12
            Case -100
                GoTo L3
            Case -99
                GoTo L0
        End Select
L2:
        jumpState = SampleSizeCalculator2.SelectConstant(82)
        GoTo L1
L3:
        routeState = HypothesisSolverA.MapCodeToValue(95)
        jumpState = -12
        GoTo L1
L4:
        ' The routing reaches this check and the two resets at L5 and L6 before the flags are set
        ' at L7. The two limits are reset to the marker only when routing passes through L5 and
        ' L6.
        If Not ((p1 > ConstantTable2.ConstantKeyValue(5)) And (p1 < ConstantTable2.ConstantKeyValue(0))) Then GoTo L8
        routeState = -12
        GoTo L0
L5:
        upperBound = ConstantTable2.ConstantKeyValue(9)
        routeState = -9
        GoTo L0
L6:
        lowerBound = ConstantTable2.ConstantKeyValue(9)
        routeState = -10
        GoTo L0
L7:
        firstFlag = 0
        GoTo L9
L8:
        firstFlag = 1
L9:
        If firstFlag <> 0 Then GoTo L15
        ' Passing the check requires p2 above ConstantKeyValue(5) and p1 below
        ' ConstantKeyValue(0).
        If (p2 > ConstantTable2.ConstantKeyValue(5)) And (p1 < ConstantTable2.ConstantKeyValue(0)) Then
            secondFlag = 0
        Else
            secondFlag = 1
        End If
        If secondFlag <> 0 Then GoTo L15
        offsetCopy = offset
        GoTo L11
L10:
        ' Calc dispatcher keyed by ConstantHashValue(631): shifted (case 106) must exist before
        ' minPart and maxPart, and both parts before the two limits. midA and midB are independent
        ' of the limits and use only p1 and offsetCopy.
        calcState = calcState Xor ConstantTable2.ConstantHashValue(631)
        Select Case calcState
            Case 100
                midA = p1 + offsetCopy - (ConstantTable2.ConstantKeyValue(0) - p1) / ConstantTable2.ConstantKeyValue(8)
                calcState = 9
                GoTo L10
            Case 101
                minPart = NumericHelpers.MinDouble(shifted, p2)
                calcState = 7
                GoTo L10
            Case 102
                midB = (p1 + offsetCopy) / ConstantTable2.ConstantKeyValue(8)
                calcState = ConstantTable2.ConstantHashValue(7)
                GoTo L10
            Case 103
                lowerBound = NumericHelpers.MinDouble(minPart, maxPart)
                calcState = 6
                GoTo L10
            Case 104
                maxPart = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), shifted + p2 - ConstantTable2.ConstantKeyValue(0))
                calcState = 8
                GoTo L10
            Case 105
                upperBound = NumericHelpers.MaxDouble(minPart, maxPart)
                calcState = 11
                GoTo L10
            Case 106
                shifted = p1 + offset
                GoTo L13
            Case 107
                GoTo L14
        End Select
L11:
        calcState = ConstantTable2.ConstantHashValue(15)
        GoTo L10
L12:
        jumpState = -11
        GoTo L1
L13:
        calcState = 10
        GoTo L10
L14:
        result = System.Math.Max(midA, midB)
L15:
    End Sub

    ''' <summary>
    ''' Computes the same lower and upper limits and then interpolates between them. result =
    ''' lowerBound + (weight / ConstantKeyValue(10)) · span. For example, limits 0.2 and 0.6 give
    ''' span 0.4, and a weight ratio of 0.25 yields 0.3. result keeps the ConstantKeyValue(9) marker
    ''' when either range check fails.
    ''' </summary>
    Private Sub ComputeWeightedBound(ByRef p1 As Double, ByRef p2 As Double, ByRef offset As Double, _
    ByRef spare As Double, ByRef weight As Double, ByRef lowerBound As Double, ByRef upperBound As Double, _
    ByRef result As Double)

        Dim minPart As Double, maxPart As Double, span As Double
        Dim shifted As Double
        Dim calcState As Integer, routeState As Integer, jumpState As Integer
        Dim firstFlag As Integer, secondFlag As Integer

        result = ConstantTable2.ConstantKeyValue(9)
        GoTo L3
L0:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(149)
        GoTo L2
L1:
        jumpState = jumpState Xor ConstantTable2.ConstantHashValue(1000)
        Select Case jumpState
            Case -103
                GoTo L3
            Case -102
                Select Case routeState
                    Case 103 : GoTo L4
                    Case 104 : GoTo L5
                    Case 105 : GoTo L6
                    Case 106 : GoTo L7
                End Select
                jumpState = -12
                GoTo L1
            Case -101
                GoTo L0
        End Select
L2:
        jumpState = Support.ValueSource.SeedKey(74)
        GoTo L1
L3:
        routeState = ConstantTable2.ConstantHashValue(31)
        jumpState = -10
        GoTo L1
L4:
        ' As in ComputeBoundMidpoint, routing runs through this p1 check and the two limit resets
        ' before the flags settle at L7 or L8.
        If Not ((p1 > ConstantTable2.ConstantKeyValue(5)) And (p1 < ConstantTable2.ConstantKeyValue(0))) Then GoTo L8
        routeState = 14
        GoTo L0
L5:
        lowerBound = ConstantTable2.ConstantKeyValue(9)
        routeState = ConstantTable2.ConstantHashValue(48)
        GoTo L0
L6:
        upperBound = ConstantTable2.ConstantKeyValue(9)
        routeState = 3
        GoTo L0
L7:
        firstFlag = 0
        GoTo L9
L8:
        firstFlag = 1
L9:
        If firstFlag = 0 Then
            If (p2 > ConstantTable2.ConstantKeyValue(5)) And (p1 < ConstantTable2.ConstantKeyValue(0)) Then
                secondFlag = 0
            Else
                secondFlag = 1
            End If
            If secondFlag = 0 Then
                shifted = p1 + offset
                GoTo L11
L10:
                ' Calc dispatcher keyed by ConstantHashValue(499): span (case 116) reads both
                ' limits, so the lowerBound and upperBound steps must precede it, and case 117
                ' then leaves for the final interpolation.
                calcState = calcState Xor ConstantTable2.ConstantHashValue(499)
                Select Case calcState
                    Case 112
                        lowerBound = NumericHelpers.MinDouble(minPart, maxPart)
                        calcState = 25
                        GoTo L10
                    Case 113
                        maxPart = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), shifted + p2 - ConstantTable2.ConstantKeyValue(0))
                        calcState = 26
                        GoTo L10
                    Case 114
                        minPart = NumericHelpers.MinDouble(shifted, p2)
                        calcState = 27
                        GoTo L10
                    Case 115
                        upperBound = NumericHelpers.MaxDouble(minPart, maxPart)
                        calcState = ConstantTable2.ConstantHashValue(107)
                        GoTo L10
                    Case 116
                        span = upperBound - lowerBound
                        calcState = 31
                        GoTo L10
                    Case 117
                        GoTo L12
                End Select
L11:
                calcState = ConstantTable2.ConstantHashValue(87)
                GoTo L10
L12:
                result = lowerBound + weight / ConstantTable2.ConstantKeyValue(10) * span
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a z-score from the loaded record. Let diff = BetaValue − Bound, var1 = 2·diff + D0,
    ''' sum1 = diff + D1, var2 = diff + D0, var3 = 2·diff + D1 and gap = D0 − D1. Then zScore =
    ''' (Sqrt|N·diff·var1·gap²| − zValue·var1·Sqrt|sum1|) / (var3·Sqrt|var2|), and PowerResult =
    ''' Φ(zScore).
    ''' </summary>
    Private Sub ComputeSimPower(ByRef result As TrialSimulator.SimResult, ByRef panel As PASS_2025.PanelFrm)

        Dim var1 As Double, var2 As Double, var3 As Double, zValue As Double, zScore As Double
        Dim beta As Double, d1 As Double, d0 As Double, bound As Double, diff As Double
        Dim sum1 As Double, gap As Double, sampleN As Double, zArg As Double
        Dim powerState As Integer, checkState1 As Integer, checkState2 As Integer

        ' The formula runs only when LoadSimResult left GroupIndex at 0; any other value yields
        ' the ConstantKeyValue(9) marker at the end.
        If result.GroupIndex = 0 Then
            beta = result.BetaValue
            d1 = result.D1
            d0 = result.D0
            bound = result.Bound
            diff = beta - bound
            GoTo L1
L0:
            checkState1 = checkState1 Xor ConstantTable2.ConstantHashValue(338)
            Select Case checkState1
                Case 114
                    var1 = diff + diff + d0
                    checkState1 = 29
                    GoTo L0
                Case 115
                    If Not (System.Math.Abs(var1) < ConstantTable2.ConstantKeyValue(15)) Then GoTo L3
                    checkState1 = 26
                    GoTo L0
                Case 116
                    GoTo L2
            End Select
L1:
            checkState1 = ConstantTable2.ConstantHashValue(30)
            GoTo L0
L2:
            var1 = ConstantTable2.ConstantKeyValue(5)
L3:
            sum1 = diff + d1
            GoTo L5
L4:
            checkState2 = checkState2 Xor ConstantTable2.ConstantHashValue(16)
            Select Case checkState2
                Case -112
                    var3 = diff + diff + d1
                    checkState2 = -31
                    GoTo L4
                Case -111
                    If Not (System.Math.Abs(var3) < ConstantTable2.ConstantKeyValue(15)) Then GoTo L7
                    checkState2 = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                    GoTo L4
                Case -110
                    var2 = diff + d0
                    checkState2 = -32
                    GoTo L4
                Case -109
                    GoTo L6
            End Select
L5:
            checkState2 = SampleSizeCalculator2.SelectConstant(71)
            GoTo L4
L6:
            var3 = ConstantTable2.ConstantKeyValue(5)
L7:
            gap = d0 - d1
            sampleN = result.N
            ' zScore is built only when Width equals ConstantHashValue(1). For example, N = 100,
            ' diff = 0.1, D0 = 0.2, D1 = 0.1 and zValue = 1.645 give var1 = 0.4, sum1 = 0.2, var3
            ' = 0.3, var2 = 0.3 and gap = 0.1, assuming neither var1 nor var3 falls under the
            ' ConstantKeyValue(15) threshold. The result is zScore ≈ (0.2 − 0.294)/0.164 ≈ −0.57,
            ' so PowerResult ≈ 0.28.
            If result.Width = ConstantTable2.ConstantHashValue(1) Then
                zArg = ConstantTable2.ConstantKeyValue(0) - result.Alpha
                GoTo L9
L8:
                ' Power dispatcher, keyed by ConstantHashValue(104): zValue must be set before the
                ' numerator step uses it, and the division in case -100 comes last before L10.
                powerState = powerState Xor ConstantTable2.ConstantHashValue(104)
                Select Case powerState
                    Case -102
                        zScore = System.Math.Sqrt(System.Math.Abs(sampleN * diff * var1 * gap * gap)) - zValue * var1 * System.Math.Sqrt(System.Math.Abs(sum1))
                        powerState = -18
                        GoTo L8
                    Case -101
                        zValue = ApproximationMath.StandardNormalQuantile(zArg)
                        powerState = -24
                        GoTo L8
                    Case -100
                        zScore /= var3 * System.Math.Sqrt(System.Math.Abs(var2))
                        GoTo L10
                End Select
L9:
                powerState = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
                GoTo L8
            End If
L10:
            result.PowerResult = ApproximationMath.StandardNormalCdf(zScore)
            Exit Sub
        End If
        result.PowerResult = ConstantTable2.ConstantKeyValue(9)

    End Sub

End Module
