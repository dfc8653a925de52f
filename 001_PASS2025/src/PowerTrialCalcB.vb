''' <summary>
''' Computes a trial power value from a MixMeanC4Type plan and loads such a plan from one column of
''' dimPlan. ComputePowerTrial forms count ratios to C00 and checks the counts against
''' ConstantKeyValue(5). On success it totals them into C, derives etaSq from M1 alone, then
''' designEffect, rhs, PowerTrial and BetaTrial; on failure it sets C to ConstantKeyValue(9) and
''' returns. LoadPlanColumn reads header and design rows for column col, computes N only when six
''' checks pass, and writes counts, N and reset outputs back. Control moves through state integers
''' XORed with table values before each Select Case.
''' </summary>
Friend Module PowerTrialCalcB
    Private Sub ComputePowerTrial(ByRef meanPlan As PowerTypes.MixMeanC4Type, ByRef panel As PASS_2025.PanelFrm)
        Dim ratio10 As Double = 0
        Dim ratio01 As Double = 0
        Dim ratioSum As Double = 0
        Dim designEffect As Double = 0
        Dim rhs As Double = 0
        ' Computed on entry, ahead of the count check: CC11 = 5 and C00 = 10 give 0.5, while C00 =
        ' 0 gives Infinity or NaN rather than an exception.
        Dim ratio11 As Double = meanPlan.CC11 / meanPlan.C00
        Dim etaSq As Double
        Dim zAlpha As Double
        Dim tail As Double
        Dim powerState As Integer
        Dim ratioState As Integer
        Dim dispatchState As Integer
        Dim useFixed As Integer
        GoTo Begin
NextRatio:
        ' Ratio blocks jump here with a new code. The XOR with ConstantHashValue(218) yields the
        ' value the inner Select compares, once ResetDispatch has reseeded dispatchState.
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(218)
        GoTo ResetDispatch
Dispatch:
        ' Literals assigned before GoTo Dispatch are XORed here, so they are not Case values
        ' themselves. A result matching no Case falls out of the Select into ResetDispatch.
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(191)
        Select Case dispatchState
            Case 183
                Select Case ratioState
                    Case 182
                        GoTo SumRatios
                    Case 183
                        GoTo RatioCC01
                    Case 184
                        GoTo CheckCounts
                    Case 185
                        GoTo RatioCC10
                    Case 186
                        GoTo UseCounts
                End Select
                ' An unmatched ratioState reaches RetryDispatch, which sets dispatchState to 12
                ' and dispatches again.
                GoTo RetryDispatch
            Case 184
                GoTo Begin
            Case 185
                GoTo NextRatio
        End Select
ResetDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(12)
        GoTo Dispatch
Begin:
        ratioState = ConstantTable2.ConstantHashValue(121)
        dispatchState = 13
        GoTo Dispatch
SumRatios:
        ' Adds k = ConstantKeyValue(0) to all three ratios, so ratio10 and ratio01 count as 0
        ' unless their blocks ran first. Ratios 0.5, 0.25 and 0.25 give k + 1.
        ratioSum = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        ratioState = 18
        GoTo NextRatio
RatioCC01:
        ratio01 = meanPlan.CC01 / meanPlan.C00
        ratioState = 28
        GoTo NextRatio
CheckCounts:
        ' Each of C00, CC01, CC10 and CC11 maps to 1 when below ConstantKeyValue(5) or NaN, else
        ' 0, and every flag must equal ConstantHashValue(0). The non-short-circuit And evaluates
        ' all four, and any mismatch sends control to UseFixed.
        If Not (If(Not (meanPlan.C00 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC01 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC10 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC11 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo UseFixed
        End If
        ratioState = 16
        GoTo NextRatio
RatioCC10:
        ratio10 = meanPlan.CC10 / meanPlan.C00
        ratioState = ConstantTable2.ConstantHashValue(102)
        GoTo NextRatio
UseCounts:
        useFixed = 0
        GoTo SetCluster
UseFixed:
        useFixed = 1
SetCluster:
        ' Only useFixed = 0 reaches the power steps; for example, counts 10, 5, 5, 5 give C = 25.
        ' useFixed = 1 sets C to ConstantKeyValue(9) and returns before PowerTrial or BetaTrial is
        ' touched.
        If useFixed = 0 Then
            meanPlan.C = meanPlan.C00 + meanPlan.CC01 + meanPlan.CC10 + meanPlan.CC11
        Else
            meanPlan.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' With k = ConstantKeyValue(0), etaSq equals (M1 * M1 - k * k) / ConstantKeyValue(138). It
        ' depends on M1 only, unlike designEffect, which also uses Rho1 and Rho2.
        etaSq = (meanPlan.M1 - ConstantTable2.ConstantKeyValue(0)) * (meanPlan.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        GoTo BeginPower
PowerLoop:
        ' Power routing. A powerState matching no Case falls into BeginPower and is reseeded from
        ' Support.ValueSource.SeedKey(80).
        powerState = powerState Xor ConstantTable2.ConstantHashValue(636)
        Select Case powerState
            Case -180
                ' BetaTrial is derived from PowerTrial, so this step must come before the
                ' BetaTrial step.
                meanPlan.PowerTrial = ApproximationMath.StandardNormalCdf(rhs)
                powerState = -3
                GoTo PowerLoop
            Case -179
                meanPlan.BetaTrial = ConstantTable2.ConstantKeyValue(0) - meanPlan.PowerTrial
                powerState = -32
                GoTo PowerLoop
            Case -178
                ' Math.Abs drops the sign of Delta, so Delta = 3 or -3 with Sigma = 6 both give
                ' 0.5.
                Dim effect As Double = Math.Abs(meanPlan.Delta / meanPlan.Sigma)
                ' tail is ConstantKeyValue(0) less Alpha divided by ConstantKeyValue(8). zAlpha is
                ' the quantile of that tail, and rhs subtracts it.
                tail = ConstantTable2.ConstantKeyValue(0) - meanPlan.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(tail)
                ' rhs = effect * sqrt(|K1 * M1 * C00 * etaSq / (designEffect * ratioSum)|) -
                ' zAlpha, so here etaSq multiplies the radicand. designEffect starts at 0, so its
                ' step has to run earlier in the power sequence or the quotient becomes Infinity
                ' or NaN.
                rhs = effect * Math.Sqrt(Math.Abs(meanPlan.K1 * meanPlan.M1 * meanPlan.C00 * etaSq / (designEffect * ratioSum))) - zAlpha
                powerState = TrialBoundsThree.GetCaseValue(87)
                GoTo PowerLoop
            Case -177
                ' designEffect = k - Rho1 + Rho2 * M1 * etaSq with k = ConstantKeyValue(0), so it
                ' needs etaSq from SetCluster. This case leaves through AfterDesignEffect, which
                ' sets powerState = -2.
                designEffect = ConstantTable2.ConstantKeyValue(0) - meanPlan.Rho1 + meanPlan.Rho2 * meanPlan.M1 * etaSq
                GoTo AfterDesignEffect
            Case -176
                Return
        End Select
BeginPower:
        powerState = Support.ValueSource.SeedKey(80)
        GoTo PowerLoop
RetryDispatch:
        dispatchState = 12
        GoTo Dispatch
AfterDesignEffect:
        powerState = -2
        GoTo PowerLoop
    End Sub

    ''' <summary>
    ''' Loads column col of dimPlan into meanplantimecurve. It then writes CC01, CC10, CC11 and N
    ''' back to their own rows and resets plan.PowerTrial, plan.ActAlpha, plan.Active, Ratio and PE.
    ''' An out-of-range row index or col throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub LoadPlanColumn(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef col As Integer, ByRef Ratio As Double, ByRef PE As Double, ByRef meanplantimecurve As PowerTypes.MixMeanC4Type, ByRef dimPlan As Double(,), ByRef plan As PowerTypes.MixC4Type)
        Dim sumProduct As Double = 0
        Dim headerState As Integer
        Dim valueState As Integer
        Dim storeState As Integer
        errorCode = ConstantTable2.ConstantHashValue(0)
        GoTo HeaderStart
HeaderLoop:
        ' Header routing. Unmatched values fall into HeaderStart, which reseeds headerState from
        ' ConstantHashValue(67). When Power differs from ConstantKeyValue(9), AfterPowerCheck sets
        ' headerState to ConstantHashValue(0) and continues.
        headerState = headerState Xor ConstantTable2.ConstantHashValue(681)
        Select Case headerState
            Case 181
                ' A Power equal to ConstantKeyValue(9) sets Beta to that value and falls into
                ' ReadDelta, skipping any header steps still pending.
                If meanplantimecurve.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo SetDefaultBeta
                End If
                GoTo AfterPowerCheck
            Case 182
                ' Uses the Power read from dimPlan in this call.
                meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(0) - meanplantimecurve.Power
                headerState = 13
                GoTo HeaderLoop
            Case 183
                meanplantimecurve.Alpha = dimPlan(ConstantTable2.ConstantHashValue(12), col)
                headerState = 14
                GoTo HeaderLoop
            Case 184
                meanplantimecurve.Power = dimPlan(ConstantTable2.ConstantHashValue(7), col)
                headerState = 3
                GoTo HeaderLoop
            Case 185
                warningCode = ConstantTable2.ConstantHashValue(0)
                headerState = 12
                GoTo HeaderLoop
            Case 186
                ' RandLevel is copied from plan, not dimPlan, and AltHypo is copied the same way
                ' in the store phase.
                meanplantimecurve.RandLevel = plan.RandomLevel
                headerState = 1
                GoTo HeaderLoop
            Case 187
                GoTo ReadDelta
        End Select
HeaderStart:
        headerState = ConstantTable2.ConstantHashValue(67)
        GoTo HeaderLoop
SetDefaultBeta:
        meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(9)
ReadDelta:
        meanplantimecurve.Delta = dimPlan(ConstantTable2.ConstantHashValue(1), col)
        GoTo ValueStart
ValueLoop:
        ' Design-value routing. An unmatched valueState drops into ValueStart, which reseeds it
        ' from TrialBoundsThree.GetCaseValue(97).
        valueState = valueState Xor ConstantTable2.ConstantHashValue(53)
        Select Case valueState
            Case -179
                meanplantimecurve.C00 = dimPlan(ConstantTable2.ConstantHashValue(15), col)
                valueState = -6
                GoTo ValueLoop
            Case -178
                meanplantimecurve.C10 = dimPlan(ConstantTable2.ConstantHashValue(6), col)
                valueState = -12
                GoTo ValueLoop
            Case -177
                ' This guard and the five others (C00, CC10, CC11, K1, M1) jump to StoreCounts
                ' when the value is not greater than ConstantKeyValue(5), NaN included. That
                ' bypasses SetTotalN, so N is not rebuilt from the counts.
                If Not (meanplantimecurve.CC01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -15
                GoTo ValueLoop
            Case -176
                If Not (meanplantimecurve.CC11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -50
                GoTo ValueLoop
            Case -175
                If Not (meanplantimecurve.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -13
                GoTo ValueLoop
            Case -174
                meanplantimecurve.K1 = dimPlan(ConstantTable2.ConstantHashValue(25), col)
                valueState = -29
                GoTo ValueLoop
            Case -173
                meanplantimecurve.Sigma = dimPlan(ConstantTable2.ConstantHashValue(2), col)
                valueState = -11
                GoTo ValueLoop
            Case -172
                meanplantimecurve.C01 = dimPlan(ConstantTable2.ConstantHashValue(8), col)
                valueState = -32
                GoTo ValueLoop
            Case -171
                ' ComputeSumAndProduct runs for the C11/CC11, C10/CC10 and C01/CC01 pairs, each
                ' with C00 and the shared sumProduct. No CC field is read from dimPlan here.
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C11, meanplantimecurve.CC11, sumProduct)
                valueState = -8
                GoTo ValueLoop
            Case -170
                ' N is preset to ConstantKeyValue(9). A guard failing after this step leaves that
                ' value for the write-back.
                meanplantimecurve.N = ConstantTable2.ConstantKeyValue(9)
                valueState = -14
                GoTo ValueLoop
            Case -169
                meanplantimecurve.Rho2 = dimPlan(ConstantTable2.ConstantHashValue(31), col)
                valueState = -4
                GoTo ValueLoop
            Case -168
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C01, meanplantimecurve.CC01, sumProduct)
                valueState = -16
                GoTo ValueLoop
            Case -167
                meanplantimecurve.M1 = dimPlan(ConstantTable2.ConstantHashValue(4), col)
                valueState = -10
                GoTo ValueLoop
            Case -166
                meanplantimecurve.C11 = dimPlan(ConstantTable2.ConstantHashValue(24), col)
                valueState = -9
                GoTo ValueLoop
            Case -165
                meanplantimecurve.Rho1 = dimPlan(ConstantTable2.ConstantHashValue(3), col)
                valueState = -7
                GoTo ValueLoop
            Case -164
                If Not (meanplantimecurve.K1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -1
                GoTo ValueLoop
            Case -163
                If Not (meanplantimecurve.C00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -31
                GoTo ValueLoop
            Case -162
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C10, meanplantimecurve.CC10, sumProduct)
                valueState = -5
                GoTo ValueLoop
            Case -161
                If Not (meanplantimecurve.CC10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -2
                GoTo ValueLoop
            Case -160
                GoTo SetTotalN
        End Select
ValueStart:
        valueState = TrialBoundsThree.GetCaseValue(97)
        GoTo ValueLoop
SetTotalN:
        ' Example: K1 = 2, M1 = 5 and counts 8, 4, 4, 4 give N = 2 * 5 * 20 = 200. Execution
        ' continues into StoreCounts.
        meanplantimecurve.N = meanplantimecurve.K1 * meanplantimecurve.M1 * (meanplantimecurve.C00 + meanplantimecurve.CC01 + meanplantimecurve.CC10 + meanplantimecurve.CC11)
StoreCounts:
        ' Both SetTotalN and every guard exit arrive here, so the count rows and the N row are
        ' written back on either path.
        dimPlan(ConstantTable2.ConstantHashValue(18), col) = meanplantimecurve.CC01
        GoTo StoreStart
StoreLoop:
        storeState = storeState Xor ConstantTable2.ConstantHashValue(218)
        Select Case storeState
            Case -173
                ' plan.ActAlpha and plan.PowerTrial are reset to ConstantKeyValue(5), while the
                ' ByRef Ratio and PE get ConstantKeyValue(9).
                plan.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                storeState = TrialBoundsThree.GetCaseValue(87)
                GoTo StoreLoop
            Case -172
                meanplantimecurve.AltHypo = plan.AltHypo
                storeState = -3
                GoTo StoreLoop
            Case -171
                dimPlan(ConstantTable2.ConstantHashValue(26), col) = meanplantimecurve.CC11
                storeState = -13
                GoTo StoreLoop
            Case -170
                plan.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                storeState = -14
                GoTo StoreLoop
            Case -169
                plan.Active = ConstantTable2.ConstantHashValue(1)
                storeState = -7
                GoTo StoreLoop
            Case -168
                Ratio = ConstantTable2.ConstantKeyValue(9)
                storeState = -16
                GoTo StoreLoop
            Case -167
                dimPlan(ConstantTable2.ConstantHashValue(120), col) = meanplantimecurve.N
                storeState = -2
                GoTo StoreLoop
            Case -166
                PE = ConstantTable2.ConstantKeyValue(9)
                storeState = -10
                GoTo StoreLoop
            Case -165
                dimPlan(ConstantTable2.ConstantHashValue(67), col) = meanplantimecurve.CC10
                GoTo AfterCC10
            Case -164
                Return
        End Select
StoreStart:
        ' The store sequence starts from Support.ValueSource.SeedKey(83), and an unmatched
        ' storeState falls back here.
        storeState = Support.ValueSource.SeedKey(83)
        GoTo StoreLoop
AfterPowerCheck:
        headerState = ConstantTable2.ConstantHashValue(0)
        GoTo HeaderLoop
' The CC10 write leaves through this label, which sets storeState = -1 before returning to
' StoreLoop.
AfterCC10:
        storeState = -1
        GoTo StoreLoop
    End Sub

    ''' <summary>
    ''' Same ordinals as ParamKeysA, 0 to 24, each named after a plan field.
    ''' </summary>
    Private Enum ParamKeysB
        Delta = 0
        Sigma = 1
        Beta = 2
        Alpha = 3
        Power = 4
        Rho1 = 5
        Rho2 = 6
        C00 = 7
        C01 = 8
        K = 9
        M = 10
        C10 = 11
        C11 = 12
        M2 = 13
        CC01 = 14
        CC10 = 15
        CC11 = 16
        C = 17
        N1 = 18
        Active = 19
        RandLevel = 20
        AltHypo = 21
        N = 22
        PowerTrial = 23
        BetaTrial = 24
    End Enum
End Module
