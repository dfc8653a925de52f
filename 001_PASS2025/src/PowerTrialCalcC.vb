''' <summary>
''' Computes a trial power value from a MixMeanC4Type plan and fills such a plan from one dimPlan
''' column. ComputePowerTrial builds the count ratios and, within the same ratio sequence, etaSq
''' from M1. After the count check it totals C, forms designEffect and then rhs, PowerTrial and
''' BetaTrial, or else sets C to ConstantKeyValue(9) and returns. LoadPlanColumn reads header and
''' design rows for column col, computes N only when six checks pass, and writes counts, N and reset
''' outputs back. Blocks are selected by state integers XORed with table values, so line order is
''' not execution order.
''' </summary>
Friend Module PowerTrialCalcC
    Private Sub ComputePowerTrial(ByRef meanPlan As PowerTypes.MixMeanC4Type, ByRef panel As PASS_2025.PanelFrm)
        Dim ratio10 As Double = 0
        Dim ratio01 As Double = 0
        Dim ratioSum As Double = 0
        ' etaSq starts at 0 and is assigned only in the ComputeEtaSq block of the ratio sequence.
        Dim etaSq As Double = 0
        Dim rhs As Double = 0
        ' Computed on entry before the counts are checked: CC11 = 6 over C00 = 12 gives 0.5, and
        ' C00 = 0 yields Infinity or NaN rather than an exception.
        Dim ratio11 As Double = meanPlan.CC11 / meanPlan.C00
        Dim designEffect As Double
        Dim zAlpha As Double
        Dim tail As Double
        Dim ratioState As Integer
        Dim powerState As Integer
        Dim dispatchState As Integer
        Dim useFixed As Integer
        GoTo Begin
NextRatio:
        ' Each ratio block jumps here with a code. The XOR with ConstantHashValue(52) gives the
        ' value the inner Select compares, after ResetDispatch reseeds dispatchState from
        ' ConstantHashValue(121).
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(52)
        GoTo ResetDispatch
Dispatch:
        ' A dispatchState matching no Case leaves the Select and falls into ResetDispatch.
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchState
            Case 171
                Select Case ratioState
                    Case 173
                        GoTo ComputeEtaSq
                    Case 174
                        GoTo RatioCC01
                    Case 175
                        GoTo CheckCounts
                    Case 176
                        GoTo SumRatios
                    Case 177
                        GoTo RatioCC10
                    Case 178
                        GoTo UseCounts
                End Select
                ' An unmatched ratioState reaches RetryDispatch, which sets dispatchState to 20
                ' and dispatches again.
                GoTo RetryDispatch
            Case 172
                GoTo Begin
            Case 173
                GoTo NextRatio
        End Select
ResetDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(121)
        GoTo Dispatch
Begin:
        ratioState = ConstantTable2.ConstantHashValue(30)
        dispatchState = 21
        GoTo Dispatch
ComputeEtaSq:
        ' With k = ConstantKeyValue(0), etaSq = (M1 * M1 - k * k) / ConstantKeyValue(138), so it
        ' depends only on M1.
        etaSq = (meanPlan.M1 - ConstantTable2.ConstantKeyValue(0)) * (meanPlan.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        ratioState = 2
        GoTo NextRatio
RatioCC01:
        ratio01 = meanPlan.CC01 / meanPlan.C00
        ratioState = ConstantTable2.ConstantHashValue(102)
        GoTo NextRatio
CheckCounts:
        ' Each of C00, CC01, CC10 and CC11 becomes 1 when below ConstantKeyValue(5) or NaN, else
        ' 0, and all four flags are compared with ConstantHashValue(0). The non-short-circuit And
        ' evaluates every one, and any mismatch sends control to UseFixed.
        If Not (If(Not (meanPlan.C00 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC01 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC10 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC11 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo UseFixed
        End If
        ratioState = 31
        GoTo NextRatio
SumRatios:
        ' Uses ratio10 and ratio01, which stay 0 unless their blocks ran first. With k =
        ' ConstantKeyValue(0), ratios 0.5, 0.25 and 0.25 give k + 1.
        ratioSum = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        ratioState = 0
        GoTo NextRatio
RatioCC10:
        ratio10 = meanPlan.CC10 / meanPlan.C00
        ratioState = 3
        GoTo NextRatio
UseCounts:
        useFixed = 0
        GoTo SetCluster
UseFixed:
        useFixed = 1
SetCluster:
        ' With useFixed = 0, C is the count total (10 + 5 + 5 + 5 = 25) and designEffect and the
        ' power steps follow. With useFixed = 1, C is ConstantKeyValue(9) and the method returns
        ' without touching PowerTrial or BetaTrial.
        If useFixed = 0 Then
            meanPlan.C = meanPlan.C00 + meanPlan.CC01 + meanPlan.CC10 + meanPlan.CC11
        Else
            meanPlan.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' This needs etaSq from the ratio sequence.
        designEffect = ConstantTable2.ConstantKeyValue(0) - meanPlan.Rho1 + meanPlan.Rho2 * meanPlan.M1 * etaSq
        GoTo BeginPower
PowerLoop:
        ' Power routing. An unmatched powerState falls into BeginPower, which reseeds it from
        ' SampleSizeCalculator2.SelectConstant(81).
        powerState = powerState Xor ConstantTable2.ConstantHashValue(218)
        Select Case powerState
            Case -184
                meanPlan.BetaTrial = ConstantTable2.ConstantKeyValue(0) - meanPlan.PowerTrial
                powerState = -31
                GoTo PowerLoop
            Case -183
                ' BetaTrial is derived from PowerTrial, so this step has to precede the BetaTrial
                ' step.
                meanPlan.PowerTrial = ApproximationMath.StandardNormalCdf(rhs)
                powerState = -30
                GoTo PowerLoop
            Case -182
                ' The absolute value drops the sign of Delta: Delta = -1.5 or 1.5 with Sigma = 3
                ' both give 0.5.
                Dim effect As Double = Math.Abs(meanPlan.Delta / meanPlan.Sigma)
                ' Alpha is divided by ConstantKeyValue(8) before StandardNormalQuantile converts the tail
                ' value to zAlpha.
                tail = ConstantTable2.ConstantKeyValue(0) - meanPlan.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(tail)
                ' rhs = effect * sqrt(|K1 * M1 * C00 * etaSq / (designEffect * ratioSum)|) -
                ' zAlpha. designEffect is assigned before BeginPower is reached, so it is in place
                ' whenever this runs, and Math.Abs keeps Sqrt from returning NaN on a negative
                ' quotient.
                rhs = effect * Math.Sqrt(Math.Abs(meanPlan.K1 * meanPlan.M1 * meanPlan.C00 * etaSq / (designEffect * ratioSum))) - zAlpha
                GoTo AfterRhs
            Case -181
                Return
        End Select
BeginPower:
        powerState = SampleSizeCalculator2.SelectConstant(81)
        GoTo PowerLoop
RetryDispatch:
        dispatchState = 20
        GoTo Dispatch
' After rhs, the next power state comes from PASS_2025.ShapeFrm2.ComputeSelectorCode(117) rather
' than a literal.
AfterRhs:
        powerState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo PowerLoop
    End Sub

    ''' <summary>
    ''' Loads column col of dimPlan into meanplantimecurve and then writes CC01, CC10, CC11 and N
    ''' back to their rows. It also resets plan.PowerTrial, plan.ActAlpha, plan.Active, Ratio and
    ''' PE. An out-of-range row index or col throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub LoadPlanColumn(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef col As Integer, ByRef Ratio As Double, ByRef PE As Double, ByRef meanplantimecurve As PowerTypes.MixMeanC4Type, ByRef dimPlan As Double(,), ByRef plan As PowerTypes.MixC4Type)
        Dim sumProduct As Double = 0
        Dim headerState As Integer
        Dim valueState As Integer
        Dim storeState As Integer
        errorCode = ConstantTable2.ConstantHashValue(0)
        GoTo HeaderStart
HeaderLoop:
        ' Header routing. Unmatched values fall into HeaderStart, seeded from
        ' TrialBoundsThree.GetCaseValue(97), and the RandLevel case continues through
        ' AfterRandLevel with headerState = -1.
        headerState = headerState Xor ConstantTable2.ConstantHashValue(53)
        Select Case headerState
            Case -178
                ' RandLevel is copied from plan instead of dimPlan, as AltHypo is in the store
                ' phase.
                meanplantimecurve.RandLevel = plan.RandomLevel
                GoTo AfterRandLevel
            Case -177
                ' A Power equal to ConstantKeyValue(9) sets Beta to that value and falls into
                ' ReadDelta, skipping pending header steps.
                If meanplantimecurve.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo SetDefaultBeta
                End If
                headerState = -4
                GoTo HeaderLoop
            Case -176
                meanplantimecurve.Power = dimPlan(ConstantTable2.ConstantHashValue(7), col)
                headerState = -31
                GoTo HeaderLoop
            Case -175
                meanplantimecurve.Alpha = dimPlan(ConstantTable2.ConstantHashValue(12), col)
                headerState = -2
                GoTo HeaderLoop
            Case -174
                ' Relies on the Power read from dimPlan in this call: Beta = ConstantKeyValue(0) -
                ' Power.
                meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(0) - meanplantimecurve.Power
                headerState = -6
                GoTo HeaderLoop
            Case -173
                warningCode = ConstantTable2.ConstantHashValue(0)
                headerState = SampleSizeCalculator2.SelectConstant(81)
                GoTo HeaderLoop
            Case -172
                GoTo ReadDelta
        End Select
HeaderStart:
        headerState = TrialBoundsThree.GetCaseValue(97)
        GoTo HeaderLoop
SetDefaultBeta:
        meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(9)
ReadDelta:
        ' Reached from SetDefaultBeta by fall-through and from the last header case by a jump, so
        ' Delta is read on both header exits.
        meanplantimecurve.Delta = dimPlan(ConstantTable2.ConstantHashValue(1), col)
        GoTo ValueStart
ValueLoop:
        ' Design-value routing. An unmatched valueState drops into ValueStart, which reseeds it
        ' from TrialBoundsThree.GetCaseValue(86).
        valueState = valueState Xor ConstantTable2.ConstantHashValue(62)
        Select Case valueState
            Case -171
                ' Three ComputeSumAndProduct calls pair C00 with C01/CC01, C10/CC10 and C11/CC11,
                ' sharing sumProduct. No CC field is read from dimPlan in this method.
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C01, meanplantimecurve.CC01, sumProduct)
                valueState = -27
                GoTo ValueLoop
            Case -170
                meanplantimecurve.M1 = dimPlan(ConstantTable2.ConstantHashValue(4), col)
                valueState = -25
                GoTo ValueLoop
            Case -169
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C10, meanplantimecurve.CC10, sumProduct)
                valueState = -20
                GoTo ValueLoop
            Case -168
                meanplantimecurve.Sigma = dimPlan(ConstantTable2.ConstantHashValue(2), col)
                valueState = -46
                GoTo ValueLoop
            Case -167
                ' This guard and the five others (C00, CC01, CC11, K1, M1) jump to StoreCounts
                ' when the value is not greater than ConstantKeyValue(5), NaN included, skipping
                ' SetTotalN.
                If Not (meanplantimecurve.CC10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -45
                GoTo ValueLoop
            Case -166
                meanplantimecurve.C11 = dimPlan(ConstantTable2.ConstantHashValue(24), col)
                valueState = -28
                GoTo ValueLoop
            Case -165
                meanplantimecurve.C10 = dimPlan(ConstantTable2.ConstantHashValue(6), col)
                valueState = -24
                GoTo ValueLoop
            Case -164
                meanplantimecurve.K1 = dimPlan(ConstantTable2.ConstantHashValue(25), col)
                valueState = -47
                GoTo ValueLoop
            Case -163
                If Not (meanplantimecurve.C00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -41
                GoTo ValueLoop
            Case -162
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C11, meanplantimecurve.CC11, sumProduct)
                valueState = -48
                GoTo ValueLoop
            Case -161
                meanplantimecurve.C01 = dimPlan(ConstantTable2.ConstantHashValue(8), col)
                valueState = -23
                GoTo ValueLoop
            Case -160
                meanplantimecurve.Rho1 = dimPlan(ConstantTable2.ConstantHashValue(3), col)
                valueState = -42
                GoTo ValueLoop
            Case -159
                If Not (meanplantimecurve.CC11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -38
                GoTo ValueLoop
            Case -158
                ' N is preset to ConstantKeyValue(9), and only SetTotalN replaces it, so a later
                ' failing guard leaves this value for the write-back.
                meanplantimecurve.N = ConstantTable2.ConstantKeyValue(9)
                valueState = -44
                GoTo ValueLoop
            Case -157
                meanplantimecurve.C00 = dimPlan(ConstantTable2.ConstantHashValue(15), col)
                valueState = -19
                GoTo ValueLoop
            Case -156
                meanplantimecurve.Rho2 = dimPlan(ConstantTable2.ConstantHashValue(31), col)
                valueState = Support.ValueSource.SeedKey(76)
                GoTo ValueLoop
            Case -155
                If Not (meanplantimecurve.CC01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -21
                GoTo ValueLoop
            Case -154
                If Not (meanplantimecurve.K1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -43
                GoTo ValueLoop
            Case -153
                If Not (meanplantimecurve.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = -17
                GoTo ValueLoop
            Case -152
                GoTo SetTotalN
        End Select
ValueStart:
        valueState = TrialBoundsThree.GetCaseValue(86)
        GoTo ValueLoop
SetTotalN:
        ' Example: K1 = 3, M1 = 4 and counts 6, 2, 2, 2 give N = 3 * 4 * 12 = 144. Execution falls
        ' into StoreCounts.
        meanplantimecurve.N = meanplantimecurve.K1 * meanplantimecurve.M1 * (meanplantimecurve.C00 + meanplantimecurve.CC01 + meanplantimecurve.CC10 + meanplantimecurve.CC11)
StoreCounts:
        ' Every guard exit and SetTotalN lead here, so the count rows and the N row are written
        ' back on either path.
        dimPlan(ConstantTable2.ConstantHashValue(18), col) = meanplantimecurve.CC01
        GoTo StoreStart
StoreLoop:
        ' Store routing. StoreStart seeds storeState from HypothesisSolverA.MapCodeToValue(113),
        ' and the N write continues through AfterTotalN, seeded by
        ' Support.ValueSource.SeedKey(74).
        storeState = storeState Xor ConstantTable2.ConstantHashValue(637)
        Select Case storeState
            Case -177
                meanplantimecurve.AltHypo = plan.AltHypo
                storeState = -18
                GoTo StoreLoop
            Case -176
                Ratio = ConstantTable2.ConstantKeyValue(9)
                storeState = -20
                GoTo StoreLoop
            Case -175
                ' plan.PowerTrial and plan.ActAlpha are reset to ConstantKeyValue(5), and the
                ' ByRef Ratio and PE get ConstantKeyValue(9).
                plan.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                storeState = -24
                GoTo StoreLoop
            Case -174
                plan.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                storeState = -23
                GoTo StoreLoop
            Case -173
                dimPlan(ConstantTable2.ConstantHashValue(26), col) = meanplantimecurve.CC11
                storeState = -17
                GoTo StoreLoop
            Case -172
                PE = ConstantTable2.ConstantKeyValue(9)
                storeState = -32
                GoTo StoreLoop
            Case -171
                dimPlan(ConstantTable2.ConstantHashValue(67), col) = meanplantimecurve.CC10
                storeState = -21
                GoTo StoreLoop
            Case -170
                plan.Active = ConstantTable2.ConstantHashValue(1)
                storeState = -22
                GoTo StoreLoop
            Case -169
                dimPlan(ConstantTable2.ConstantHashValue(120), col) = meanplantimecurve.N
                GoTo AfterTotalN
            Case -168
                Return
        End Select
StoreStart:
        storeState = HypothesisSolverA.MapCodeToValue(113)
        GoTo StoreLoop
AfterRandLevel:
        headerState = -1
        GoTo HeaderLoop
AfterTotalN:
        storeState = Support.ValueSource.SeedKey(74)
        GoTo StoreLoop
    End Sub

    ''' <summary>
    ''' Ordinals skip 12, so from C11 onward the values differ from ParamKeysA and ParamKeysB. C
    ''' follows N1 here, and there is no BetaTrial member.
    ''' </summary>
    Private Enum ParamKeysC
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
        M2 = 13
        C11 = 14
        CC01 = 15
        CC10 = 16
        CC11 = 17
        N1 = 18
        C = 19
        Active = 20
        RandLevel = 21
        N = 22
        AltHypo = 23
        PowerTrial = 24
    End Enum
End Module
