''' <summary>
''' Computes trial power for paired AUC and Cmax endpoints tested against lower and upper log
''' limits, and moves one case's inputs and results in and out of a results grid.
''' ComputeAucCmaxPower turns each endpoint's mean ratio, LogRL, LogRU, Sw and N into four shifted
''' statistics and joins them through BivariateNormalUpperOrthant with Rho. SetDetail fills one
''' AUCCMaxDetailType from plain arguments, ComputeDetailPower derives its split sizes and limits
''' and hands them to PowerCalculations3, and StoreResults writes an AUCCMaxType into column data.j.
''' Each method moves between labelled blocks by XORing a step variable with ConstantTable2 values,
''' and ConstantKeyValue(9) marks a value as unavailable so later steps can skip it.
''' </summary>
Friend Module AucPowerCalc
    ''' <summary>
    ''' Reads data.AUC, data.CMax, Alpha and Rho and writes only data.PowerTrial. A z term is formed
    ''' only when its log ratio exists, its scaled distance is not the ConstantKeyValue(9) marker
    ''' and its Sw exceeds ConstantKeyValue(5). Any term left at the marker keeps PowerTrial at the
    ''' marker too.
    ''' </summary>
    Private Sub ComputeAucCmaxPower(ByRef data As AdjustmentModels.AUCCMaxType)
        Dim logAucRatio As Double, criticalValue As Double, scaleRoot As Double, aucUpperDist As Double
        Dim logCmaxRatio As Double, zAucUpper As Double, zAucLower As Double, zCmaxUpper As Double, zCmaxLower As Double
        Dim aucLowerDist As Double, cmaxUpperDist As Double, cmaxLowerDist As Double
        Dim stepA As Integer, dispatch As Integer, stepB As Integer
        Dim skipAucUpper As Integer, skipAucLower As Integer, skipCmaxUpper As Integer, skipCmaxLower As Integer, skipTrial As Integer
        ' StartA seeds stepA from SurvivalSolver.ResolveStatusCode. Each AUC block then sets stepA
        ' and returns to AdvanceA, where the XOR with ConstantHashValue(523) and the nested Select
        ' in DispatchA choose the next block to run.
        GoTo StartA
AdvanceA:
        stepA = stepA Xor ConstantTable2.ConstantHashValue(523)
        GoTo ResetDispatch
DispatchA:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(523)
        Select Case dispatch
            Case 136
                GoTo StartA
            Case 137
                Select Case stepA
                    Case -130
                        GoTo TakeLogAuc
                    Case -129
                        GoTo CheckAuc
                    Case -128
                        GoTo FindCritical
                    Case -127
                        GoTo AucDone
                End Select
                ' An unmatched stepA resets dispatch and goes around the outer Select again
                ' instead of falling through to ResetDispatch.
                dispatch = 3
                GoTo DispatchA
            Case 138
                GoTo AdvanceA
        End Select
ResetDispatch:
        dispatch = ConstantTable2.ConstantHashValue(2)
        GoTo DispatchA
StartA:
        stepA = SurvivalSolver.ResolveStatusCode(140)
        dispatch = 1
        GoTo DispatchA
TakeLogAuc:
        logAucRatio = Math.Log(data.AUC.MeanRatio)
        stepA = -246
        GoTo AdvanceA
CheckAuc:
        ' A MeanRatio at or below ConstantKeyValue(5) fails this test, and so does NaN. Control
        ' then goes to AucMissing, which stores the marker instead of a log, so both AUC z terms
        ' are skipped.
        If Not (data.AUC.MeanRatio > ConstantTable2.ConstantKeyValue(5)) Then GoTo AucMissing
        stepA = HypothesisSolverA.MapCodeToValue(95)
        GoTo AdvanceA
FindCritical:
        ' The critical value is a Student t quantile taken with the AUC degrees of freedom. The
        ' same value is subtracted in all four z terms, so the Cmax terms also use data.AUC.DF.
        criticalValue = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - data.Alpha, data.AUC.DF)
        stepA = -12
        GoTo AdvanceA
AucDone:
        GoTo CmaxStart
AucMissing:
        logAucRatio = ConstantTable2.ConstantKeyValue(9)
CmaxStart:
        ' Cmax uses the same guard as AUC. A ratio that is not above ConstantKeyValue(5), or is
        ' NaN, leaves the marker, and both Cmax z terms are then skipped.
        If data.CMax.MeanRatio > ConstantTable2.ConstantKeyValue(5) Then
            logCmaxRatio = Math.Log(data.CMax.MeanRatio)
        Else
            logCmaxRatio = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Each of the four z terms starts at the marker and keeps it unless its checks pass. One
        ' term that keeps the marker blocks PowerTrial at the end.
        zAucUpper = ConstantTable2.ConstantKeyValue(9)
        GoTo StartB
AdvanceB:
        stepB = stepB Xor ConstantTable2.ConstantHashValue(105)
        Select Case stepB
            Case -132
                ' Without an AUC log ratio, the upper AUC term is skipped and control jumps to
                ' AucLowerTerm. That block runs its own marker test.
                If logAucRatio = ConstantTable2.ConstantKeyValue(9) Then GoTo AucLowerTerm
                stepB = -16
                GoTo AdvanceB
            Case -131
                ' scaleRoot is computed only inside this AUC block and is reused as the divisor
                ' for the Cmax terms below.
                scaleRoot = Math.Sqrt(ConstantTable2.ConstantKeyValue(8))
                stepB = -13
                GoTo AdvanceB
            Case -130
                ' Multiplying by sqrt(N) keeps the sign, so a ratio above LogRU gives a negative
                ' distance. For example, a distance of -0.2 with N 25 gives -0.2 * sqrt(25) =
                ' -1.
                aucUpperDist = aucUpperDist * Math.Sqrt(data.AUC.N)
                stepB = SurvivalSolver.ResolveStatusCode(132)
                GoTo AdvanceB
            Case -129
                ' This is the distance from the log ratio up to the upper log limit, and it is
                ' positive while the ratio lies below RU. Example: LogRU 0.2231 and logAucRatio
                ' 0.0953 give 0.1278.
                aucUpperDist = data.AUC.LogRU - logAucRatio
                stepB = -15
                GoTo AdvanceB
            Case -128
                ' The block continues only when comparing the scaled distance with the marker
                ' yields ConstantHashValue(0) and Sw exceeds ConstantKeyValue(5). Otherwise
                ' AucUpperRejected sets skipAucUpper, and zAucUpper keeps the marker. VB's And
                ' does not short-circuit, so both tests are always evaluated.
                If Not (If(aucUpperDist = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And data.AUC.Sw > ConstantTable2.ConstantKeyValue(5)) Then GoTo AucUpperRejected
                stepB = -242
                GoTo AdvanceB
            Case -127
                skipAucUpper = 0
                GoTo AucUpperTerm
        End Select
StartB:
        stepB = SampleSizeCalculator2.SelectConstant(82)
        GoTo AdvanceB
AucUpperRejected:
        skipAucUpper = 1
AucUpperTerm:
        If skipAucUpper = 0 Then
            ' The scaled distance is divided by scaleRoot * Sw, and the t critical value is then
            ' subtracted. Example: 0.1278 * sqrt(24) = 0.626; dividing by a scaleRoot * Sw of 0.3
            ' gives 2.087; subtracting a critical value of 1.717 leaves 0.370.
            zAucUpper = aucUpperDist / (scaleRoot * data.AUC.Sw) - criticalValue
        End If
AucLowerTerm:
        zAucLower = ConstantTable2.ConstantKeyValue(9)
        If logAucRatio <> ConstantTable2.ConstantKeyValue(9) Then
            ' The lower distance is measured the other way round (ratio minus LogRL), so both AUC
            ' distances are positive when the ratio lies between the limits. Example: 0.0953 -
            ' (-0.2231) = 0.3184.
            aucLowerDist = logAucRatio - data.AUC.LogRL
            aucLowerDist = aucLowerDist * Math.Sqrt(data.AUC.N)
            ' This is the same acceptance test as for the upper term. An Sw at or below
            ' ConstantKeyValue(5) leaves zAucLower at the marker rather than dividing by it.
            If If(aucLowerDist = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And data.AUC.Sw > ConstantTable2.ConstantKeyValue(5) Then
                skipAucLower = 0
            Else
                skipAucLower = 1
            End If
            If skipAucLower = 0 Then
                zAucLower = aucLowerDist / (scaleRoot * data.AUC.Sw) - criticalValue
            End If
        End If
        ' Both Cmax terms mirror the AUC ones using the Cmax N, Sw and limits. They still share
        ' scaleRoot and criticalValue with AUC.
        zCmaxUpper = ConstantTable2.ConstantKeyValue(9)
        If logCmaxRatio <> ConstantTable2.ConstantKeyValue(9) Then
            cmaxUpperDist = data.CMax.LogRU - logCmaxRatio
            cmaxUpperDist = cmaxUpperDist * Math.Sqrt(data.CMax.N)
            If If(cmaxUpperDist = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And data.CMax.Sw > ConstantTable2.ConstantKeyValue(5) Then
                skipCmaxUpper = 0
            Else
                skipCmaxUpper = 1
            End If
            If skipCmaxUpper = 0 Then
                zCmaxUpper = cmaxUpperDist / (scaleRoot * data.CMax.Sw) - criticalValue
            End If
        End If
        zCmaxLower = ConstantTable2.ConstantKeyValue(9)
        If logCmaxRatio <> ConstantTable2.ConstantKeyValue(9) Then
            cmaxLowerDist = logCmaxRatio - data.CMax.LogRL
            cmaxLowerDist = cmaxLowerDist * Math.Sqrt(data.CMax.N)
            If If(cmaxLowerDist = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And data.CMax.Sw > ConstantTable2.ConstantKeyValue(5) Then
                skipCmaxLower = 0
            Else
                skipCmaxLower = 1
            End If
            If skipCmaxLower = 0 Then
                zCmaxLower = cmaxLowerDist / (scaleRoot * data.CMax.Sw) - criticalValue
            End If
        End If
        ' PowerTrial is reset to the marker first, so a case with any missing z term reports no
        ' power rather than a stale one.
        data.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        ' Each of the four marker comparisons must yield ConstantHashValue(0), meaning no z term
        ' still holds the marker.
        If If(zAucUpper = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(zAucLower = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(zCmaxUpper = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(zCmaxLower = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            skipTrial = 0
        Else
            skipTrial = 1
        End If
        ' The z values are negated before the orthant call. A larger z, meaning the ratio sits
        ' farther inside its limit, therefore raises the probability.
        If skipTrial = 0 Then
            ' Each BivariateNormalUpperOrthant pairs one AUC bound with the matching Cmax bound, linked
            ' through Rho. Subtracting ConstantKeyValue(0) combines the upper-bound pair and the
            ' lower-bound pair into one value.
            data.PowerTrial = ApproximationMath.BivariateNormalUpperOrthant(-zAucUpper, -zCmaxUpper, data.Rho) + ApproximationMath.BivariateNormalUpperOrthant(-zAucLower, -zCmaxLower, data.Rho) - ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Fills one detail record from plain arguments. It copies the means, Sw, limits, alpha, power
    ''' and sample size, then derives MeanRatio = MeanT / MeanR and the logs of MeanRatio, RL and
    ''' RU. Each log falls back to the ConstantKeyValue(9) marker when its input is not above
    ''' ConstantKeyValue(5). Three step machines (stepA, stepB, stepC) handle the means, the limits
    ''' and the remaining scalars, and ComputeDetailPower later relies on the fields set here.
    ''' </summary>
    Private Sub SetDetail(ByRef detail As AdjustmentModels.AUCCMaxDetailType, index As Integer, meanTest As Double, meanReference As Double, withinSd As Double, lowerLimit As Double, upperLimit As Double, alpha As Double, power As Double, sampleSize As Double)
        Dim stepA As Integer, skipRatio As Integer, stepB As Integer, stepC As Integer
        detail.j = index
        GoTo StartA
AdvanceA:
        stepA = stepA Xor ConstantTable2.ConstantHashValue(39)
        Select Case stepA
            Case -137
                detail.MeanR = meanReference
                GoTo ContinueA
            Case -136
                detail.MeanT = meanTest
                stepA = -1
                GoTo AdvanceA
            Case -135
                ' This check reads detail.MeanR and detail.MeanT, so the cases that copy them in
                ' have to run first. The ratio is formed only when MeanR is neither
                ' ConstantKeyValue(5) nor the marker and MeanT is not the marker. Example: MeanT
                ' 110 and MeanR 100 give 1.1.
                If Not (If(detail.MeanR = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(detail.MeanR = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(detail.MeanT = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then GoTo RatioUnusable
                stepA = -14
                GoTo AdvanceA
            Case -134
                skipRatio = 0
                GoTo SetRatio
        End Select
StartA:
        stepA = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        GoTo AdvanceA
RatioUnusable:
        skipRatio = 1
SetRatio:
        If skipRatio = 0 Then
            detail.MeanRatio = detail.MeanT / detail.MeanR
        Else
            detail.MeanRatio = ConstantTable2.ConstantKeyValue(9)
        End If
        ' A marker ratio or a non-positive ratio gives a marker log. Example: a ratio of 1.1 gives
        ' 0.0953.
        If detail.MeanRatio > ConstantTable2.ConstantKeyValue(5) Then
            detail.LogMeanRatio = Math.Log(detail.MeanRatio)
        Else
            detail.LogMeanRatio = ConstantTable2.ConstantKeyValue(9)
        End If
        detail.Sw = withinSd
        GoTo StartB
AdvanceB:
        stepB = stepB Xor ConstantTable2.ConstantHashValue(505)
        Select Case stepB
            Case -141
                ' RL is tested here, so the case that copies lowerLimit must already have run. A
                ' limit not above ConstantKeyValue(5) gets the marker in NoLowerLog instead of a
                ' log.
                If Not (detail.RL > ConstantTable2.ConstantKeyValue(5)) Then GoTo NoLowerLog
                stepB = -7
                GoTo AdvanceB
            Case -140
                detail.LogRL = Math.Log(detail.RL)
                stepB = Support.ValueSource.SeedKey(90)
                GoTo AdvanceB
            Case -139
                detail.RU = upperLimit
                stepB = -2
                GoTo AdvanceB
            Case -138
                detail.RL = lowerLimit
                stepB = -8
                GoTo AdvanceB
            Case -137
                GoTo UpperLog
        End Select
StartB:
        stepB = Support.ValueSource.SeedKey(88)
        GoTo AdvanceB
NoLowerLog:
        detail.LogRL = ConstantTable2.ConstantKeyValue(9)
UpperLog:
        ' RU gets the same guard as RL. Example: RU 1.25 gives LogRU 0.2231.
        If detail.RU > ConstantTable2.ConstantKeyValue(5) Then
            detail.LogRU = Math.Log(detail.RU)
        Else
            detail.LogRU = ConstantTable2.ConstantKeyValue(9)
        End If
        detail.Alpha = alpha
        GoTo StartC
AdvanceC:
        stepC = stepC Xor ConstantTable2.ConstantHashValue(339)
        Select Case stepC
            Case -132
                detail.Power = power
                stepC = -1
                GoTo AdvanceC
            Case -131
                detail.N = sampleSize
                GoTo FinishC
            Case -130
                ' This Return is the method's only exit, so every field copy has to be reached
                ' through stepC before it.
                Return
        End Select
StartC:
        stepC = SampleSizeCalculator2.SelectConstant(70)
        GoTo AdvanceC
ContinueA:
        stepA = Support.ValueSource.SeedKey(83)
        GoTo AdvanceA
FinishC:
        stepC = -4
        GoTo AdvanceC
    End Sub

    ''' <summary>
    ''' Prepares one detail record for its trial power. It splits N into N1 and N2, sets DF from the
    ''' total N, zeroes RMean, sets tailCode, has PowerCalculations3.ComputeDifferenceLimits fill TL
    ''' and TU, and passes everything, along with BetaTrial and PowerTrial, to DeriveTailBound. It
    ''' relies on the Alpha, LogMeanRatio, LogRL, LogRU and Sw that SetDetail stores.
    ''' </summary>
    Private Sub ComputeDetailPower(ByRef detail As AdjustmentModels.AUCCMaxDetailType)
        Dim tailCode As Integer
        Dim stepA As Integer, stepB As Integer, dispatch As Integer
        ' N is split before any step runs, so both PowerCalculations3 calls see N1 and N2 from the
        ' current N.
        NumericHelpers.SplitHalf(detail.N, detail.N1, detail.N2)
        GoTo StartSteps
AdvanceA:
        stepA = stepA Xor ConstantTable2.ConstantHashValue(34)
        GoTo ResetB
AdvanceB:
        stepB = stepB Xor ConstantTable2.ConstantHashValue(35)
        GoTo ResetDispatch
DispatchAll:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(28)
        Select Case dispatch
            Case -131
                GoTo ResetB
            Case -130
                Select Case stepB
                    Case -141
                        GoTo StartSteps
                    Case -140
                        GoTo RunStep
                    Case -139
                        GoTo RunDone
                End Select
                dispatch = -19
                GoTo DispatchAll
            Case -129
                GoTo AdvanceB
        End Select
ResetDispatch:
        dispatch = Support.ValueSource.SeedKey(76)
        GoTo DispatchAll
ResetB:
        stepB = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        dispatch = -17
        GoTo DispatchAll
StartSteps:
        stepA = ConstantTable2.ConstantHashValue(4)
        stepB = -15
        GoTo AdvanceB
RunStep:
        ' stepA selects the work step here. Any value outside 133 to 138 sets stepB and goes back
        ' through the dispatch loop.
        Select Case stepA
            Case 133
                ' DeriveTailBound consumes the results of the other steps: tailCode, TL, TU, DF
                ' and RMean. Those cases therefore have to run before this one.
                PowerCalculations3.DeriveTailBound(tailCode, detail.Alpha, detail.TL, detail.TU, detail.DF, detail.LogMeanRatio, detail.RMean, detail.LogRL, detail.LogRU, detail.Sw, detail.N1, detail.N2, detail.BetaTrial, detail.PowerTrial)
                stepA = 9
                GoTo AdvanceA
            Case 134
                detail.RMean = ConstantTable2.ConstantKeyValue(5)
                stepA = 4
                GoTo AdvanceA
            Case 135
                ' ComputeDifferenceLimits reads DF, which case 137 sets from the total N rather
                ' than from N1 and N2.
                PowerCalculations3.ComputeDifferenceLimits(detail.Alpha, detail.N1, detail.N2, detail.DF, detail.TL, detail.TU)
                stepA = 11
                GoTo AdvanceA
            Case 136
                tailCode = ConstantTable2.ConstantHashValue(0)
                stepA = ConstantTable2.ConstantHashValue(8)
                GoTo AdvanceA
            Case 137
                detail.DF = detail.N - ConstantTable2.ConstantKeyValue(8)
                stepA = 5
                GoTo AdvanceA
            Case 138
                Return
            Case Else
                stepB = -9
                GoTo AdvanceB
        End Select
RunDone:
        GoTo AdvanceA
    End Sub

    ''' <summary>
    ''' Clears run state (Finish, Old1, Old2, iter) and replaces an Alpha at or below
    ''' ConstantKeyValue(5) with ConstantKeyValue(55). It then copies the AUC and Cmax means,
    ''' limits, Sw and N, along with Alpha, Rho and Power, into column data.j of results. Each
    ''' field's row comes from ConstantHashValue.
    ''' </summary>
    Private Sub StoreResults(ByRef data As AdjustmentModels.AUCCMaxType, ByRef results(,) As Double)
        Dim storeStep As Integer, setupStep As Integer, dispatch As Integer
        data.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo StartSetup
AdvanceSetup:
        setupStep = setupStep Xor ConstantTable2.ConstantHashValue(28)
        GoTo ResetDispatch
DispatchSetup:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(505)
        Select Case dispatch
            Case -130
                Select Case setupStep
                    Case 144
                        GoTo ClearOld1
                    Case 145
                        GoTo CheckAlpha
                    Case 146
                        GoTo ClearOld2
                    Case 147
                        GoTo ResetIteration
                    Case 148
                        GoTo DefaultAlpha
                End Select
                GoTo RetryDispatch
            Case -129
                GoTo StartSetup
            Case -128
                GoTo AdvanceSetup
        End Select
ResetDispatch:
        dispatch = Support.ValueSource.SeedKey(93)
        GoTo DispatchSetup
StartSetup:
        setupStep = ConstantTable2.ConstantHashValue(12)
        dispatch = -243
        GoTo DispatchSetup
ClearOld1:
        data.Old1 = ConstantTable2.ConstantKeyValue(9)
        setupStep = ConstantTable2.ConstantHashValue(2)
        GoTo AdvanceSetup
CheckAlpha:
        ' An Alpha above ConstantKeyValue(5) jumps straight to StoreValues, and any setup step not
        ' yet run is skipped. DefaultAlpha falls through into StoreValues, so a replaced Alpha is
        ' the value that gets written.
        If Not (data.Alpha <= ConstantTable2.ConstantKeyValue(5)) Then GoTo StoreValues
        setupStep = 4
        GoTo AdvanceSetup
ClearOld2:
        data.Old2 = ConstantTable2.ConstantKeyValue(9)
        setupStep = 1
        GoTo AdvanceSetup
ResetIteration:
        data.iter = ConstantTable2.ConstantHashValue(0)
        setupStep = 0
        GoTo AdvanceSetup
DefaultAlpha:
        data.Alpha = ConstantTable2.ConstantKeyValue(55)
StoreValues:
        ' results is indexed as (row, column). The caller's array must therefore have a column
        ' data.j and every row used below.
        results(ConstantTable2.ConstantHashValue(1), data.j) = data.AUC.MeanR
        GoTo StartStore
AdvanceStore:
        storeStep = storeStep Xor ConstantTable2.ConstantHashValue(28)
        Select Case storeStep
            Case -143
                results(ConstantTable2.ConstantHashValue(67), data.j) = data.AUC.RL
                storeStep = -23
                GoTo AdvanceStore
            Case -142
                results(ConstantTable2.ConstantHashValue(4), data.j) = data.AUC.N
                storeStep = -29
                GoTo AdvanceStore
            Case -141
                results(ConstantTable2.ConstantHashValue(15), data.j) = data.CMax.MeanR
                storeStep = -21
                GoTo AdvanceStore
            Case -140
                ' This write comes after the DefaultAlpha check, so it records the replacement
                ' value when one was applied.
                results(ConstantTable2.ConstantHashValue(3), data.j) = data.Alpha
                storeStep = -24
                GoTo AdvanceStore
            Case -139
                results(ConstantTable2.ConstantHashValue(25), data.j) = data.Rho
                storeStep = -18
                GoTo AdvanceStore
            Case -138
                results(ConstantTable2.ConstantHashValue(6), data.j) = data.CMax.Sw
                storeStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                GoTo AdvanceStore
            Case -137
                results(ConstantTable2.ConstantHashValue(26), data.j) = data.CMax.RL
                storeStep = -19
                GoTo AdvanceStore
            Case -136
                results(ConstantTable2.ConstantHashValue(31), data.j) = data.Power
                storeStep = -27
                GoTo AdvanceStore
            Case -135
                results(ConstantTable2.ConstantHashValue(7), data.j) = data.AUC.RU
                storeStep = -30
                GoTo AdvanceStore
            Case -134
                results(ConstantTable2.ConstantHashValue(2), data.j) = data.AUC.MeanT
                storeStep = -20
                GoTo AdvanceStore
            Case -133
                results(ConstantTable2.ConstantHashValue(8), data.j) = data.CMax.MeanT
                storeStep = -26
                GoTo AdvanceStore
            Case -132
                results(ConstantTable2.ConstantHashValue(12), data.j) = data.AUC.Sw
                storeStep = -31
                GoTo AdvanceStore
            Case -131
                results(ConstantTable2.ConstantHashValue(24), data.j) = data.CMax.RU
                GoTo FinishStore
            Case -130
                Return
        End Select
StartStore:
        storeStep = TrialBoundsThree.GetCaseValue(86)
        GoTo AdvanceStore
RetryDispatch:
        dispatch = -14
        GoTo DispatchSetup
FinishStore:
        storeStep = -28
        GoTo AdvanceStore
    End Sub

    ''' <summary>
    ''' The values run from 0 to 12 and then jump to 15 and 16, so their count does not match the
    ''' highest value.
    ''' </summary>
    Private Enum AucMaxKey As Integer
        Test = 0
        MeanRatio = 1
        LogMeanRatio = 2
        MeanR = 3
        MeanT = 4
        RMean = 5
        RL = 6
        RU = 7
        LogRL = 8
        LogRU = 9
        N = 10
        Alpha = 11
        Power = 12
        Sw = 15
        Rho = 16
    End Enum
End Module
