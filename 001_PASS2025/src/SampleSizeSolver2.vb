''' <summary>
''' Finds two-group sample sizes for comparing probabilities over ordered categories. ComputePower
''' evaluates a design: from N1, N2, P1, P2, Alpha and AltHypo it derives an effect and a variance
''' term, then gives power from the standard normal CDF. SearchN1 and SearchN2 call it repeatedly on
''' a deep copy so that the caller's Power stays the target. Each first grows an upper size bound by
''' a factor until the target is met, then narrows the bracket with whole-number sizes. UseR decides
''' how N2 follows N1. LoadResultRow fills a design from one column of a values grid, and failed
''' searches write a sentinel into sizes, Alpha, Power and Beta.
''' </summary>
Friend Module SampleSizeSolver2

    ''' <summary>
    ''' On entry result.Power is the target. On return result holds N1, N2, the achieved Power and
    ''' Beta. n2Factor is used as a fixed N2, a multiplier of N1, or a fraction, depending on UseR.
    ''' </summary>
    Private Sub SearchN1(ByVal n2Factor As Double, ByRef result As PassStructures.OrderCategoryStructure)
        Dim lowerN1 As Double = ConstantTable2.ConstantKeyValue(0)
        Dim upperN1 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim trial As PassStructures.OrderCategoryStructure
        Dim found As Integer
        Dim attempt As Integer
        Dim stage As Integer
        Dim refineStage As Integer
        Dim failStage As Integer
        Dim useRule As Integer
        Dim upperPower As Double
        Dim lowerPower As Double
        Dim lastN1 As Double
        Dim lastN2 As Double
        Dim iteration As Integer

        ' ComputePower overwrites Power, so trial evaluations must not touch result. result.Power
        ' has to stay the target for the comparisons in both loops.
        trial = CType(WindowHelpers.DeepCopy(result), PassStructures.OrderCategoryStructure)
        found = ConstantTable2.ConstantHashValue(0)
        With trial
            For attempt = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                ' Each growth attempt evaluates the current upper bound. If it falls short, that
                ' N1 becomes the new lower bound and the upper bound is multiplied by a table
                ' factor.
                .N1 = upperN1
                Select Case .UseR
                    Case 0
                        .N2 = n2Factor
                    Case 1
                        .N2 = .N1 * n2Factor
                    Case 2
                        .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - n2Factor) / n2Factor
                End Select
                ' In this growth phase N2 is truncated. The refinement below rounds N2 up with
                ' Math.Ceiling instead.
                .N2 = NumericHelpers.TruncateToDecimals(.N2, ConstantTable2.ConstantHashValue(0))
                GoTo SelectSearchStage
DispatchSearchStage:
                stage = stage Xor ConstantTable2.ConstantHashValue(49)
                ' The stage chain chooses whether to run ComputePower, copy MeansEqual to result,
                ' or go to the power check. Case -174 reaches StopSearch.
                Select Case stage
                    Case -177
                        Call ComputePower(trial)
                        stage = -6
                        GoTo DispatchSearchStage
                    Case -176
                        If .MeansEqual <> ConstantTable2.ConstantHashValue(1) Then
                            GoTo CheckPower
                        End If
                        stage = -7
                        GoTo DispatchSearchStage
                    Case -175
                        result.MeansEqual = .MeansEqual
                        stage = Support.ValueSource.SeedKey(88)
                        GoTo DispatchSearchStage
                    Case -174
                        GoTo StopSearch
                End Select
SelectSearchStage:
                stage = SampleSizeCalculator2.SelectConstant(73)
                GoTo DispatchSearchStage
StopSearch:
                ' This overwrites the For counter, so the Next test at the loop's end uses this
                ' value to decide whether growth continues.
                attempt = ConstantTable2.ConstantHashValue(1641)
CheckPower:
                ' The comparison is against the caller's target. When the target is met, upperN1
                ' becomes a size known to reach it and growth stops.
                If .Power >= result.Power Then
                    upperN1 = .N1
                    found = ConstantTable2.ConstantHashValue(1)
                    Exit For
                End If

                upperN1 = upperN1 * ConstantTable2.ConstantKeyValue(20)
                lowerN1 = .N1
                ' GlobalState.EpsilonDistant caps the search. Once the last failing size exceeds
                ' it, growth ends with found unset and the failure branch runs.
                If lowerN1 > GlobalState.EpsilonDistant Then Exit For
            Next attempt

            If found = ConstantTable2.ConstantHashValue(1) Then
                ' Power ends and the last-evaluated pair start from table values. This lets the
                ' first refinement pass compare against seeds rather than against the bracket
                ' itself.
                upperPower = ConstantTable2.ConstantKeyValue(20)
                lowerPower = ConstantTable2.ConstantKeyValue(27)
                lastN1 = ConstantTable2.ConstantKeyValue(27)
                lastN2 = ConstantTable2.ConstantKeyValue(28)
                For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    ' The candidate N1 comes from the sum of the bracket ends scaled by a table
                    ' constant, and is rounded up in the stage chain below.
                    .N1 = (lowerN1 + upperN1) / ConstantTable2.ConstantKeyValue(8)
                    GoTo SelectRefineStage
DispatchRefineStage:
                    refineStage = refineStage Xor ConstantTable2.ConstantHashValue(271)
                    ' This chain rounds N1 up and copies UseR into useRule. It then branches to
                    ' the matching N2 rule, and every branch reaches RoundN2.
                    Select Case refineStage
                        Case 180
                            Select Case useRule
                                Case 0
                                    GoTo SetFixedN2
                                Case 1
                                    GoTo SetScaledN2
                                Case 2
                                    GoTo SetComplementN2
                            End Select
                            refineStage = ConstantTable2.ConstantHashValue(87)
                            GoTo DispatchRefineStage
                        Case 181
                            .N1 = Math.Ceiling(.N1)
                            refineStage = 25
                            GoTo DispatchRefineStage
                        Case 182
                            useRule = .UseR
                            refineStage = 27
                            GoTo DispatchRefineStage
                        Case 183
                            GoTo RoundN2
                    End Select
SelectRefineStage:
                    refineStage = ConstantTable2.ConstantHashValue(66)
                    GoTo DispatchRefineStage
SetFixedN2:
                    .N2 = n2Factor
                    GoTo RoundN2
SetScaledN2:
                    .N2 = .N1 * n2Factor
                    GoTo RoundN2
SetComplementN2:
                    .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - n2Factor) / n2Factor
RoundN2:
                    ' If rounding gives the same whole-number pair as the previous pass, another
                    ' evaluation could not change the power, so the loop ends.
                    .N2 = Math.Ceiling(.N2)
                    If .N1 = lastN1 And .N2 = lastN2 Then Exit For
                    Call ComputePower(trial)
                    result.MeansEqual = .MeansEqual
                    ' ComputePower sets this flag when the effect is negligible. Power then cannot
                    ' grow with size, so the search stops and the flag is passed on through
                    ' result.
                    If .MeansEqual = ConstantTable2.ConstantHashValue(1) Then Exit For
                    ' Meeting the target pulls the upper end down and falling short pushes the
                    ' lower end up. upperN1 therefore always holds a size that met the target.
                    If .Power >= result.Power Then
                        upperN1 = .N1
                        upperPower = .Power
                    Else
                        lowerN1 = .N1
                        lowerPower = .Power
                    End If
                    ' Refinement also stops once the power at the two ends differs by less than a
                    ' table tolerance.
                    If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    lastN1 = .N1
                    lastN2 = .N2
                Next iteration
                ' The answer is the smallest size known to meet the target. N2 is rebuilt from it
                ' by the same rule, and ComputePower replaces the target in result.Power with the
                ' achieved power.
                result.N1 = upperN1
                Select Case result.UseR
                    Case 0
                        result.N2 = n2Factor
                    Case 1
                        result.N2 = result.N1 * n2Factor
                    Case 2
                        result.N2 = result.N1 * (ConstantTable2.ConstantKeyValue(10) - n2Factor) / n2Factor
                End Select
                result.N2 = Math.Ceiling(result.N2)
                Call ComputePower(result)
            Else
                ' When no bound met the target, the fail stages write a sentinel into N1, Alpha,
                ' Power and Beta.
                result.N1 = ConstantTable2.ConstantKeyValue(9)
                GoTo SelectFailStage
DispatchFailStage:
                failStage = failStage Xor ConstantTable2.ConstantHashValue(208)
                Select Case failStage
                    Case -171
                        result.Alpha = ConstantTable2.ConstantKeyValue(9)
                        failStage = -27
                        GoTo DispatchFailStage
                    Case -170
                        result.Power = ConstantTable2.ConstantKeyValue(9)
                        failStage = -28
                        GoTo DispatchFailStage
                    Case -169
                        GoTo ClearBeta
                End Select
SelectFailStage:
                failStage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                GoTo DispatchFailStage
ClearBeta:
                result.Beta = ConstantTable2.ConstantKeyValue(9)
            End If

        End With

        ' Beta is kept as the sentinel when Power is the sentinel; otherwise it is the complement
        ' of the achieved Power.
        If result.Power = ConstantTable2.ConstantKeyValue(9) Then
            result.Beta = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        result.Beta = ConstantTable2.ConstantKeyValue(0) - result.Power

    End Sub

    ''' <summary>
    ''' Holds N1 at its given value and searches N2 only, using the same grow-then-narrow scheme as
    ''' SearchN1. One stage branch overwrites result.UseR with a table value.
    ''' </summary>
    Private Sub SearchN2(ByRef result As PassStructures.OrderCategoryStructure)
        Dim upperN2 As Double = 0
        Dim boxedResult As Object = Nothing
        Dim lowerPower As Double = 0
        Dim lastN1 As Double = 0
        Dim lastN2 As Double = 0
        Dim lowerN2 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim trial As PassStructures.OrderCategoryStructure
        Dim copied As Object
        Dim found As Integer
        Dim attempt As Integer
        Dim upperPower As Double
        Dim iteration As Integer
        Dim stage As Integer
        Dim boundStage As Integer
        Dim failStage As Integer

        GoTo SelectStage
DispatchStage:
        stage = stage Xor ConstantTable2.ConstantHashValue(50)
        Select Case stage
            Case 183
                upperN2 = ConstantTable2.ConstantKeyValue(19)
                GoTo ResumeStage
            Case 184
                ' The structure is boxed so that DeepCopy receives an Object. result is then
                ' re-read from the same box before trial is unboxed from the copy.
                boxedResult = result
                stage = 22
                GoTo DispatchStage
            Case 185
                result.UseR = ConstantTable2.ConstantHashValue(0)
                stage = ConstantTable2.ConstantHashValue(65)
                GoTo DispatchStage
            Case 186
                copied = WindowHelpers.DeepCopy(boxedResult)
                result = CType(boxedResult, PassStructures.OrderCategoryStructure)
                trial = CType(copied, PassStructures.OrderCategoryStructure)
                found = ConstantTable2.ConstantHashValue(0)
                For attempt = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                    ' Each growth attempt evaluates N2 at the current upper bound, while N1 stays
                    ' as loaded.
                    trial.N2 = upperN2
                    Call ComputePower(trial)
                    'Now, get N2UperBd
                    result.MeansEqual = trial.MeansEqual
                    If trial.Power >= result.Power Then
                        upperN2 = trial.N2
                        found = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    upperN2 = upperN2 * ConstantTable2.ConstantKeyValue(20)
                    lowerN2 = trial.N2
                    If lowerN2 > GlobalState.EpsilonDistant Then Exit For
                Next attempt

                If found = ConstantTable2.ConstantHashValue(1) Then
                    upperPower = ConstantTable2.ConstantKeyValue(20)
                    GoTo SelectBoundStage
DispatchBoundStage:
                    boundStage = boundStage Xor ConstantTable2.ConstantHashValue(218)
                    Select Case boundStage
                        Case 172
                            lastN2 = ConstantTable2.ConstantKeyValue(28)
                            boundStage = 5
                            GoTo DispatchBoundStage
                        Case 173
                            lastN1 = ConstantTable2.ConstantKeyValue(27)
                            boundStage = ConstantTable2.ConstantHashValue(8)
                            GoTo DispatchBoundStage
                        Case 174
                            lowerPower = ConstantTable2.ConstantKeyValue(27)
                            boundStage = 7
                            GoTo DispatchBoundStage
                        Case 175
                            For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                                ' N2 is rounded up each pass. N1 never changes in this loop, so
                                ' the repeat test is effectively asking whether N2 repeated.
                                trial.N2 = (lowerN2 + upperN2) / ConstantTable2.ConstantKeyValue(8)
                                trial.N2 = Math.Ceiling(trial.N2)
                                If trial.N1 = lastN1 And trial.N2 = lastN2 Then Exit For
                                Call ComputePower(trial)
                                result.MeansEqual = trial.MeansEqual
                                If trial.MeansEqual = ConstantTable2.ConstantHashValue(1) Then Exit For
                                ' As in SearchN1, upperN2 only ever moves to sizes that met the
                                ' target, so the value reported below always met it during the
                                ' search.
                                If trial.Power >= result.Power Then
                                    upperN2 = trial.N2
                                    upperPower = trial.Power
                                Else
                                    lowerN2 = trial.N2
                                    lowerPower = trial.Power
                                End If
                                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
                                lastN1 = trial.N1
                                lastN2 = trial.N2
                            Next iteration
                            ' The reported N2 is the upper bound, and re-evaluating result
                            ' replaces the target power with the achieved power.
                            result.N2 = upperN2
                            Call ComputePower(result)
                            GoTo CheckBeta
                    End Select
SelectBoundStage:
                    boundStage = ConstantTable2.ConstantHashValue(7)
                    GoTo DispatchBoundStage
                End If

                ' This is reached only when growth never met the target. N2, Alpha, Power and Beta
                ' receive the sentinel through the fail stages.
                result.N2 = ConstantTable2.ConstantKeyValue(9)
                GoTo SelectFailStage
DispatchFailStage:
                failStage = failStage Xor ConstantTable2.ConstantHashValue(681)
                Select Case failStage
                    Case 173
                        result.Alpha = ConstantTable2.ConstantKeyValue(9)
                        failStage = 24
                        GoTo DispatchFailStage
                    Case 174
                        result.Power = ConstantTable2.ConstantKeyValue(9)
                        failStage = 25
                        GoTo DispatchFailStage
                    Case 175
                        GoTo ClearFailBeta
                End Select
SelectFailStage:
                failStage = ConstantTable2.ConstantHashValue(458)
                GoTo DispatchFailStage
ClearFailBeta:
                result.Beta = ConstantTable2.ConstantKeyValue(9)
CheckBeta:
                ' From here, Beta becomes the complement of Power unless Power holds the sentinel;
                ' the found branch reaches this point through CheckBeta.
                If result.Power <> ConstantTable2.ConstantKeyValue(9) Then
                    GoTo SetBeta
                End If
                GoTo ClearBeta
        End Select
SelectStage:
        stage = ConstantTable2.ConstantHashValue(458)
        GoTo DispatchStage
ResumeStage:
        stage = 21
        GoTo DispatchStage
ClearBeta:
        result.Beta = ConstantTable2.ConstantKeyValue(9)
        Exit Sub
SetBeta:
        result.Beta = ConstantTable2.ConstantKeyValue(0) - result.Power

    End Sub

    ''' <summary>
    ''' Evaluates one design in place. It reads N1, N2, NumCats, P1, P2, Alpha and AltHypo, and
    ''' writes MeansEqual, Mu1, Power and, on some paths, Beta. Both searches rely on Power and
    ''' MeansEqual being current after each call.
    ''' </summary>
    Private Sub ComputePower(ByRef design As PassStructures.OrderCategoryStructure)
        Dim alphaSide As Double = 0
        Dim criticalValue As Double = 0
        Dim zValue As Double = 0
        Dim varianceTerm As Double
        Dim thetaTerm As Double
        Dim tieTerm As Double
        Dim sizeRatio As Double
        Dim sumSquares As Double
        Dim totalN As Double
        Dim probProduct As Double
        Dim probSum As Double
        Dim effectSquared As Double
        Dim weightedProb As Double
        Dim cumulativeP2 As Double
        Dim varianceFactor As Double
        Dim upperTail As Double
        Dim cat As Integer
        Dim pairCat As Integer
        Dim upperCat As Integer
        Dim prior As Integer
        Dim hasSize As Integer
        Dim stage As Integer
        Dim tailStage As Integer
        Dim powerStage As Integer

        ' The flag is cleared first so that a value left by an earlier evaluation of the same
        ' structure cannot stop a search.
        design.MeansEqual = ConstantTable2.ConstantHashValue(0)
        GoTo SelectStage
DispatchStage:
        stage = stage Xor ConstantTable2.ConstantHashValue(208)
        Select Case stage
            Case 172
                ' hasSize keeps its default of 0 unless MarkSize runs. A size equal to the
                ' compared value therefore leads CheckSize to write a table value into Power and
                ' return before any division by N1.
                If Not (design.N1 = ConstantTable2.ConstantKeyValue(5) Or design.N2 = ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo MarkSize
                End If
                GoTo RetryStage
            Case 173
                thetaTerm = ConstantTable2.ConstantKeyValue(5)
                stage = 28
                GoTo DispatchStage
            Case 174
                varianceTerm = ConstantTable2.ConstantKeyValue(5)
                stage = 30
                GoTo DispatchStage
            Case 175
                tieTerm = ConstantTable2.ConstantKeyValue(5)
                stage = 31
                GoTo DispatchStage
            Case 176
                hasSize = 0
                GoTo CheckSize
        End Select
SelectStage:
        stage = ConstantTable2.ConstantHashValue(102)
        GoTo DispatchStage
MarkSize:
        hasSize = 1
CheckSize:
        If hasSize = 0 Then
            design.Power = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' The allocation ratio is taken from group 2 over group 1. For example, N1 = 50 and N2 =
        ' 100 give sizeRatio = 2 and totalN = 150.
        sizeRatio = design.N2 / design.N1
        sumSquares = ConstantTable2.ConstantKeyValue(5)
        totalN = design.N1 + design.N2

        For cat = ConstantTable2.ConstantHashValue(1) To design.NumCats
            ' Each category probability is pooled, with group 2 weighted by the allocation ratio.
            weightedProb = design.P1(cat) + sizeRatio * design.P2(cat)
            sumSquares = sumSquares + weightedProb ^ ConstantTable2.ConstantKeyValue(51)
        Next cat
        ' The variance term compares the pooled squares with a power of (constant plus ratio), so
        ' it depends on the allocation as well as on the probabilities.
        varianceTerm = ConstantTable2.ConstantKeyValue(0) - sumSquares / (ConstantTable2.ConstantKeyValue(0) + sizeRatio) ^ ConstantTable2.ConstantKeyValue(51)

        probProduct = ConstantTable2.ConstantKeyValue(5)
        For pairCat = ConstantTable2.ConstantHashValue(1) To design.NumCats
            probProduct = probProduct + design.P1(pairCat) * design.P2(pairCat)
        Next pairCat

        ' The tie term uses the summed products P1·P2 over all categories, scaled and offset by
        ' the same table value.
        tieTerm = ConstantTable2.ConstantKeyValue(11) * probProduct - ConstantTable2.ConstantKeyValue(11)

        probSum = ConstantTable2.ConstantKeyValue(5)
        ' For each category, probSum adds P1 times the running P2 total over the lower category
        ' indices. When P1 and P2 are distributions, this measures how often group 1 lands above
        ' group 2.
        For upperCat = ConstantTable2.ConstantHashValue(2) To design.NumCats
            cumulativeP2 = ConstantTable2.ConstantKeyValue(5)
            For prior = ConstantTable2.ConstantHashValue(1) To upperCat - ConstantTable2.ConstantHashValue(1)
                cumulativeP2 = cumulativeP2 + design.P2(prior)
            Next prior
            probSum = probSum + design.P1(upperCat) * cumulativeP2
        Next upperCat

        thetaTerm = probSum
        design.Mu1 = thetaTerm + tieTerm + ConstantTable2.ConstantKeyValue(11)
        effectSquared = (thetaTerm + tieTerm) ^ ConstantTable2.ConstantKeyValue(8)
        ' When the effect is below a table threshold, the design is treated as having equal means.
        ' Power and Beta get fixed values and the flag tells both searches to stop.
        If Math.Abs(effectSquared) < ConstantTable2.ConstantKeyValue(62) Then
            design.Power = ConstantTable2.ConstantKeyValue(5)
            design.Beta = ConstantTable2.ConstantKeyValue(0)
            design.MeansEqual = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If
        ' The ratio of total size to this factor acts as a squared standardized effect. It grows
        ' with totalN, so power rises with sample size.
        varianceFactor = (ConstantTable2.ConstantKeyValue(0) + sizeRatio) ^ ConstantTable2.ConstantKeyValue(8) / (ConstantTable2.ConstantKeyValue(138) * sizeRatio) * varianceTerm / effectSquared

        GoTo SelectTailStage
DispatchTailStage:
        tailStage = tailStage Xor ConstantTable2.ConstantHashValue(61)
        Select Case tailStage
            Case -172
                ' Whether alpha is split across two tails depends on AltHypo matching a table
                ' value. The split path runs through SplitAlpha before the upper-tail probability
                ' is formed.
                If design.AltHypo <> ConstantTable2.ConstantHashValue(12) Then
                    GoTo SetUpperTail
                End If
                tailStage = -25
                GoTo DispatchTailStage
            Case -171
                alphaSide = design.Alpha
                tailStage = -27
                GoTo DispatchTailStage
            Case -170
                GoTo SplitAlpha
        End Select
SelectTailStage:
        tailStage = SampleSizeCalculator2.SelectConstant(73)
        GoTo DispatchTailStage
SplitAlpha:
        alphaSide = alphaSide / ConstantTable2.ConstantKeyValue(8)
SetUpperTail:
        upperTail = ConstantTable2.ConstantKeyValue(0) - alphaSide
        GoTo SelectPowerStage
DispatchPowerStage:
        powerStage = powerStage Xor ConstantTable2.ConstantHashValue(62)
        Select Case powerStage
            Case 181
                ' Math.Abs keeps the Sqrt argument non-negative, because Math.Sqrt returns NaN for
                ' negative input. The critical value is then subtracted to give the normal
                ' deviate.
                zValue = Math.Sqrt(Math.Abs(totalN / varianceFactor)) - criticalValue
                powerStage = 10
                GoTo DispatchPowerStage
            Case 182
                design.Beta = ConstantTable2.ConstantKeyValue(0) - design.Power
                powerStage = 11
                GoTo DispatchPowerStage
            Case 183
                criticalValue = ApproximationMath.StandardNormalQuantileCappedTolerance(upperTail)
                powerStage = 7
                GoTo DispatchPowerStage
            Case 184
                ' Power is the standard normal CDF at the deviate. A later stage sets Beta as its
                ' complement before the routine exits through case 185.
                design.Power = ApproximationMath.StandardNormalCdf(zValue)
                GoTo NextPowerStage
            Case 185
                Exit Sub
        End Select
SelectPowerStage:
        powerStage = ConstantTable2.ConstantHashValue(15)
        GoTo DispatchPowerStage
RetryStage:
        stage = 3
        GoTo DispatchStage
NextPowerStage:
        powerStage = 4
        GoTo DispatchPowerStage

    End Sub

    Private Sub LoadResultRow(ByRef row As Integer, ByRef result As PassStructures.OrderCategoryStructure, ByRef values(,) As Double)
        Dim betaStage As Integer
        Dim innerStage As Integer
        Dim outerStage As Integer

        ' UseR picks how the sizes are read. With 0, both are read directly. With 1, N2 is N1
        ' times the second field; for example, 20 and 1.5 give N2 = 30. With 2, a total is split
        ' by a fraction. Any other value leaves the sizes untouched.
        Select Case result.UseR
            Case 0
                result.N1 = values(ConstantTable2.ConstantHashValue(1), row)
                GoTo ClampFixedN1
            Case 1
                result.N1 = values(ConstantTable2.ConstantHashValue(1), row)
                If result.N1 < ConstantTable2.ConstantKeyValue(0) Then result.N1 = ConstantTable2.ConstantKeyValue(0)
                result.N2 = result.N1 * values(ConstantTable2.ConstantHashValue(2), row)
                GoTo LoadAlpha
            Case 2
                GoTo SplitTotal
            Case Else
                GoTo LoadAlpha
        End Select
ClampFixedN1:
        ' N1 is raised to a table floor before N2 is derived, so N2 always follows the clamped N1.
        If result.N1 < ConstantTable2.ConstantKeyValue(0) Then result.N1 = ConstantTable2.ConstantKeyValue(0)
        result.N2 = values(ConstantTable2.ConstantHashValue(2), row)
        GoTo LoadAlpha
SplitTotal:
        ' N2 is the rest of the total after N1. Abs keeps it non-negative when the floor pushed N1
        ' above the total.
        result.N1 = values(ConstantTable2.ConstantHashValue(1), row) * values(ConstantTable2.ConstantHashValue(2), row) / ConstantTable2.ConstantKeyValue(10)
        If result.N1 < ConstantTable2.ConstantKeyValue(0) Then result.N1 = ConstantTable2.ConstantKeyValue(0)
        result.N2 = Math.Abs(values(ConstantTable2.ConstantHashValue(1), row) - result.N1)
LoadAlpha:

        result.Alpha = values(ConstantTable2.ConstantHashValue(7), row)
        GoTo StartBetaStage

DispatchBetaStage:
        betaStage = betaStage Xor ConstantTable2.ConstantHashValue(681)
        GoTo ResetInnerStage
DispatchInnerStage:
        innerStage = innerStage Xor ConstantTable2.ConstantHashValue(62)
        GoTo SelectOuterStage
DispatchOuterStage:
        outerStage = outerStage Xor ConstantTable2.ConstantHashValue(53)
        Select Case outerStage
            Case 182
                Select Case innerStage
                    Case 174
                        GoTo StartBetaStage
                    Case 175
                        GoTo ApplyBetaStage
                    Case 176
                        GoTo DispatchBetaStage
                End Select
                outerStage = 25
                GoTo DispatchOuterStage
            Case 183
                GoTo ResetInnerStage
            Case 184
                GoTo DispatchInnerStage
        End Select
SelectOuterStage:
        outerStage = ConstantTable2.ConstantHashValue(87)
        GoTo DispatchOuterStage
ResetInnerStage:
        innerStage = ConstantTable2.ConstantHashValue(102)
        outerStage = 22
        GoTo DispatchOuterStage
StartBetaStage:
        betaStage = ConstantTable2.ConstantHashValue(15)
        innerStage = 2
        GoTo DispatchInnerStage
ApplyBetaStage:
        ' Beta is loaded first and Power is derived from it. Reversing these steps would compute
        ' Power from the Beta that was in the structure before the call.
        Select Case betaStage
            Case 179
                result.Beta = values(ConstantTable2.ConstantHashValue(15), row)
                betaStage = 2
                GoTo DispatchBetaStage
            Case 180
                result.Power = ConstantTable2.ConstantKeyValue(0) - result.Beta
                betaStage = 3
                GoTo DispatchBetaStage
            Case 181
                Exit Sub
            Case Else
                innerStage = 28
                GoTo DispatchInnerStage
        End Select
    End Sub

    Private Enum ProcessStage
        Idle = 0
        N1 = 1
        Searching = 2
        Refining = 3
        Computing = 4
        Finish = 5
        Reporting = 6
        Abort = 7
    End Enum

    ''' <summary>
    ''' ComputePower compares AltHypo against a table value rather than against these members.
    ''' </summary>
    Private Enum TailMode
        TwoSided = 0
        OneSided = 1
    End Enum

    ''' <summary>
    ''' The members run from 1 to 13. The values grid in LoadResultRow is indexed by table lookups,
    ''' not by these members.
    ''' </summary>
    Private Enum ParameterSlot
        Alpha = 1
        N1 = 2
        N2 = 3
        M1 = 4
        Power = 5
        MeansEqual = 6
        UseRule = 7
        Beta = 8
        NumCats = 9
        SecondN = 10
        Mu1 = 11
        Tolerance = 12
        AltHypo = 13
    End Enum
End Module
