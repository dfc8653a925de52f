''' <summary>
''' Turns a MixMeanC4Type plan into a trial power value, and fills such a plan from one column of a
''' parameter matrix. ComputePowerTrial divides CC11, CC10 and CC01 by C00 and checks the four
''' counts against ConstantKeyValue(5). If the check fails, it sets C to ConstantKeyValue(9) and
''' stops; otherwise it totals the counts into C and derives etaSq, zAlpha, PowerTrial and
''' BetaTrial. LoadPlanColumn reads column col of dimPlan, computes N only when six size checks
''' pass, and writes counts and N back. Both methods hop between labelled blocks through integer
''' states XORed with ConstantTable2 values before each Select Case, so line order is not execution
''' order.
''' </summary>
Friend Module PowerTrialCalcA
    Private Sub ComputePowerTrial(ByRef meanPlan As PowerTypes.MixMeanC4Type, ByRef panel As PASS_2025.PanelFrm)
        Dim ratio10 As Double = 0
        Dim ratio01 As Double = 0
        Dim ratioSum As Double = 0
        Dim rhs As Double = 0
        ' Set at declaration, before the count check, so a zero C00 already gives Infinity or NaN
        ' here, since Double division does not throw. ratio10 and ratio01 follow the same pattern
        ' in their own blocks.
        Dim ratio11 As Double = meanPlan.CC11 / meanPlan.C00
        Dim etaSq As Double
        Dim zAlpha As Double
        Dim tail As Double
        Dim powerState As Integer
        Dim ratioState As Integer
        Dim dispatchState As Integer
        Dim useFixed As Integer
        GoTo Begin
' Each ratio block stores a code in ratioState and jumps here. The XOR with ConstantHashValue(191)
' produces the value the inner Select compares, and ResetDispatch reseeds dispatchState before
' Dispatch runs again.
NextRatio:
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(191)
        GoTo ResetDispatch
Dispatch:
        ' The literal stored before each GoTo Dispatch is XORed here first, so it is not itself a
        ' Case value. A result matching no outer Case leaves the Select and falls into
        ' ResetDispatch.
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchState
            Case -180
                GoTo Begin
            Case -179
                ' Picks the next ratio, check or count block from ratioState. An unmatched
                ' ratioState sets dispatchState to -12 and dispatches again.
                Select Case ratioState
                    Case 173
                        GoTo RatioCC10
                    Case 174
                        GoTo CheckCounts
                    Case 175
                        GoTo SumRatios
                    Case 176
                        GoTo RatioCC01
                    Case 177
                        GoTo UseCounts
                End Select
                dispatchState = -12
                GoTo Dispatch
            Case -178
                GoTo NextRatio
        End Select
ResetDispatch:
        dispatchState = HypothesisSolverA.MapCodeToValue(95)
        GoTo Dispatch
Begin:
        ratioState = ConstantTable2.ConstantHashValue(88)
        dispatchState = -10
        GoTo Dispatch
RatioCC10:
        ratio10 = meanPlan.CC10 / meanPlan.C00
        ratioState = 4
        GoTo NextRatio
CheckCounts:
        ' Each count becomes a flag that is 1 when the count is not at least ConstantKeyValue(5),
        ' NaN included, and each flag is compared with ConstantHashValue(0). VB's And does not
        ' short-circuit, so all four comparisons run. Unless every one holds, control goes to
        ' UseFixed.
        If Not (If(Not (meanPlan.C00 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC01 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC10 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (meanPlan.CC11 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo UseFixed
        End If
        ratioState = 5
        GoTo NextRatio
SumRatios:
        ' Reads ratio10 and ratio01, which stay 0 until their blocks run. With k =
        ' ConstantKeyValue(0) and all three ratios at 0.5, ratioSum = k + 1.5.
        ratioSum = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        ratioState = ConstantTable2.ConstantHashValue(66)
        GoTo NextRatio
RatioCC01:
        ratio01 = meanPlan.CC01 / meanPlan.C00
        ratioState = 27
        GoTo NextRatio
UseCounts:
        ' useFixed records which exit SetCluster takes. This path jumps over UseFixed, while a
        ' failed count check enters UseFixed and falls through.
        useFixed = 0
        GoTo SetCluster
UseFixed:
        useFixed = 1
SetCluster:
        ' With useFixed = 0, C is the count total (e.g. 10 + 5 + 5 + 5 = 25) and the power steps
        ' follow. Otherwise C becomes ConstantKeyValue(9) and the method returns, leaving
        ' PowerTrial and BetaTrial as meanPlan already held them.
        If useFixed = 0 Then
            meanPlan.C = meanPlan.C00 + meanPlan.CC01 + meanPlan.CC10 + meanPlan.CC11
        Else
            meanPlan.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' etaSq mixes M1, K1, Rho1 and Rho2 and becomes a factor of the divisor under rhs's square
        ' root. It is fixed once, before the power sequence is seeded.
        etaSq = ConstantTable2.ConstantKeyValue(0) + meanPlan.M1 * (meanPlan.K1 - ConstantTable2.ConstantKeyValue(0)) * meanPlan.Rho2 + (meanPlan.M1 - ConstantTable2.ConstantKeyValue(0)) * meanPlan.Rho1
        GoTo BeginPower
PowerLoop:
        ' Same XOR routing for the power steps. A powerState matching no Case drops into
        ' BeginPower, which reseeds it from Support.ValueSource.SeedKey(80).
        powerState = powerState Xor ConstantTable2.ConstantHashValue(208)
        Select Case powerState
            Case -180
                ' The absolute value ignores the sign of Delta: Delta = -2 or 2 with Sigma = 4
                ' both give 0.5. A zero Sigma gives Infinity or NaN.
                Dim effect As Double = Math.Abs(meanPlan.Delta / meanPlan.Sigma)
                ' Alpha is divided by ConstantKeyValue(8) before StandardNormalQuantile turns the tail
                ' value into zAlpha.
                tail = ConstantTable2.ConstantKeyValue(0) - meanPlan.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(tail)
                ' rhs = effect * sqrt(|K1 * M1 * C00 / (etaSq * ratioSum)|) - zAlpha. Math.Abs
                ' keeps Sqrt from returning NaN when etaSq or ratioSum is negative.
                rhs = effect * Math.Sqrt(Math.Abs(meanPlan.K1 * meanPlan.M1 * meanPlan.C00 / (etaSq * ratioSum))) - zAlpha
                powerState = -2
                GoTo PowerLoop
            Case -179
                ' BetaTrial is computed from PowerTrial, so this step has to precede the BetaTrial
                ' step.
                meanPlan.PowerTrial = ApproximationMath.StandardNormalCdf(rhs)
                powerState = TrialBoundsThree.GetCaseValue(97)
                GoTo PowerLoop
            Case -178
                meanPlan.BetaTrial = ConstantTable2.ConstantKeyValue(0) - meanPlan.PowerTrial
                powerState = -4
                GoTo PowerLoop
            Case -177
                Return
        End Select
BeginPower:
        powerState = Support.ValueSource.SeedKey(80)
        GoTo PowerLoop
    End Sub

    ''' <summary>
    ''' Fills meanplantimecurve from column col of dimPlan in three phases: header values, design
    ''' values with a guarded N, and write-back. Row indexes come from ConstantHashValue, so an
    ''' out-of-range row or col throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub LoadPlanColumn(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef col As Integer, ByRef Ratio As Double, ByRef PE As Double, ByRef meanplantimecurve As PowerTypes.MixMeanC4Type, ByRef dimPlan As Double(,), ByRef plan As PowerTypes.MixC4Type)
        Dim sumProduct As Double = 0
        Dim headerState As Integer
        Dim valueState As Integer
        Dim storeState As Integer
        errorCode = ConstantTable2.ConstantHashValue(0)
        GoTo HeaderStart
HeaderLoop:
        ' Header routing. A headerState matching no Case falls into HeaderStart, which reseeds the
        ' header sequence from ConstantHashValue(12).
        headerState = headerState Xor ConstantTable2.ConstantHashValue(52)
        Select Case headerState
            Case 173
                meanplantimecurve.Alpha = dimPlan(ConstantTable2.ConstantHashValue(12), col)
                GoTo AfterAlpha
            Case 174
                warningCode = ConstantTable2.ConstantHashValue(0)
                headerState = 2
                GoTo HeaderLoop
            Case 175
                meanplantimecurve.RandLevel = plan.RandomLevel
                headerState = 0
                GoTo HeaderLoop
            Case 176
                meanplantimecurve.Power = dimPlan(ConstantTable2.ConstantHashValue(7), col)
                headerState = 28
                GoTo HeaderLoop
            Case 177
                ' If Power equals ConstantKeyValue(9), Beta is set to ConstantKeyValue(9)
                ' and control falls straight into ReadDelta. Any header step not yet run is then
                ' skipped.
                If meanplantimecurve.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo SetDefaultBeta
                End If
                headerState = 31
                GoTo HeaderLoop
            Case 178
                ' Needs Power already read from dimPlan in this call, giving Beta =
                ' ConstantKeyValue(0) - Power.
                meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(0) - meanplantimecurve.Power
                headerState = ConstantTable2.ConstantHashValue(107)
                GoTo HeaderLoop
            Case 179
                GoTo ReadDelta
        End Select
HeaderStart:
        headerState = ConstantTable2.ConstantHashValue(12)
        GoTo HeaderLoop
SetDefaultBeta:
        meanplantimecurve.Beta = ConstantTable2.ConstantKeyValue(9)
ReadDelta:
        ' Both header exits end here: SetDefaultBeta falls through and the last header case jumps
        ' directly, so Delta is read on either path.
        meanplantimecurve.Delta = dimPlan(ConstantTable2.ConstantHashValue(1), col)
        GoTo ValueStart
ValueLoop:
        valueState = valueState Xor ConstantTable2.ConstantHashValue(62)
        Select Case valueState
            Case 175
                meanplantimecurve.C10 = dimPlan(ConstantTable2.ConstantHashValue(6), col)
                valueState = ConstantTable2.ConstantHashValue(7)
                GoTo ValueLoop
            Case 176
                ' Each of the six guards (C00, CC01, CC10, CC11, K1, M1) jumps to StoreCounts when
                ' its value is not greater than ConstantKeyValue(5), NaN included, and so skips
                ' SetTotalN.
                If Not (meanplantimecurve.CC10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 3
                GoTo ValueLoop
            Case 177
                If Not (meanplantimecurve.CC11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 112
                GoTo ValueLoop
            Case 178
                meanplantimecurve.Sigma = dimPlan(ConstantTable2.ConstantHashValue(2), col)
                valueState = 15
                GoTo ValueLoop
            Case 179
                meanplantimecurve.Rho2 = dimPlan(ConstantTable2.ConstantHashValue(31), col)
                valueState = 14
                GoTo ValueLoop
            Case 180
                meanplantimecurve.C01 = dimPlan(ConstantTable2.ConstantHashValue(8), col)
                valueState = 29
                GoTo ValueLoop
            Case 181
                meanplantimecurve.M1 = dimPlan(ConstantTable2.ConstantHashValue(4), col)
                valueState = 13
                GoTo ValueLoop
            Case 182
                meanplantimecurve.C11 = dimPlan(ConstantTable2.ConstantHashValue(24), col)
                valueState = 7
                GoTo ValueLoop
            Case 183
                If Not (meanplantimecurve.K1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 11
                GoTo ValueLoop
            Case 184
                ' Three calls pair C00 with C11/CC11, C10/CC10 and C01/CC01, all sharing
                ' sumProduct. No CC field is read from dimPlan here.
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C11, meanplantimecurve.CC11, sumProduct)
                valueState = 114
                GoTo ValueLoop
            Case 185
                If Not (meanplantimecurve.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 9
                GoTo ValueLoop
            Case 186
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C10, meanplantimecurve.CC10, sumProduct)
                valueState = 10
                GoTo ValueLoop
            Case 187
                If Not (meanplantimecurve.C00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 115
                GoTo ValueLoop
            Case 188
                meanplantimecurve.K1 = dimPlan(ConstantTable2.ConstantHashValue(25), col)
                valueState = 12
                GoTo ValueLoop
            Case 189
                meanplantimecurve.Rho1 = dimPlan(ConstantTable2.ConstantHashValue(3), col)
                valueState = 1
                GoTo ValueLoop
            Case 190
                meanplantimecurve.C00 = dimPlan(ConstantTable2.ConstantHashValue(15), col)
                valueState = 6
                GoTo ValueLoop
            Case 191
                SurvivalPowerCalc.ComputeSumAndProduct(meanplantimecurve.C00, meanplantimecurve.C01, meanplantimecurve.CC01, sumProduct)
                valueState = 8
                GoTo ValueLoop
            Case 192
                ' N is preset to ConstantKeyValue(9). If a guard fails after this step, that value
                ' is what gets written to dimPlan.
                meanplantimecurve.N = ConstantTable2.ConstantKeyValue(9)
                valueState = 5
                GoTo ValueLoop
            Case 193
                If Not (meanplantimecurve.CC01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo StoreCounts
                End If
                valueState = 2
                GoTo ValueLoop
            Case 194
                GoTo SetTotalN
        End Select
ValueStart:
        valueState = ConstantTable2.ConstantHashValue(0)
        GoTo ValueLoop
SetTotalN:
        ' Example: K1 = 4, M1 = 3 and counts 10, 5, 5, 5 give N = 4 * 3 * 25 = 300. Execution then
        ' falls into StoreCounts.
        meanplantimecurve.N = meanplantimecurve.K1 * meanplantimecurve.M1 * (meanplantimecurve.C00 + meanplantimecurve.CC01 + meanplantimecurve.CC10 + meanplantimecurve.CC11)
StoreCounts:
        ' Reached from every guard exit and from SetTotalN, so CC01, CC10, CC11 and N are written
        ' back whether or not N was recomputed.
        dimPlan(ConstantTable2.ConstantHashValue(18), col) = meanplantimecurve.CC01
        GoTo StoreStart
StoreLoop:
        storeState = storeState Xor ConstantTable2.ConstantHashValue(637)
        Select Case storeState
            Case 179
                ' plan.PowerTrial and plan.ActAlpha are reset to ConstantKeyValue(5), and the
                ' ByRef Ratio and PE get ConstantKeyValue(9) for the caller.
                plan.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                storeState = 2
                GoTo StoreLoop
            Case 180
                ' AltHypo, like RandLevel in the header phase, is taken from plan rather than from
                ' dimPlan.
                meanplantimecurve.AltHypo = plan.AltHypo
                storeState = 14
                GoTo StoreLoop
            Case 181
                dimPlan(ConstantTable2.ConstantHashValue(120), col) = meanplantimecurve.N
                storeState = 12
                GoTo StoreLoop
            Case 182
                plan.Active = ConstantTable2.ConstantHashValue(1)
                storeState = 3
                GoTo StoreLoop
            Case 183
                PE = ConstantTable2.ConstantKeyValue(9)
                storeState = 4
                GoTo StoreLoop
            Case 184
                dimPlan(ConstantTable2.ConstantHashValue(67), col) = meanplantimecurve.CC10
                storeState = ConstantTable2.ConstantHashValue(1)
                GoTo StoreLoop
            Case 185
                dimPlan(ConstantTable2.ConstantHashValue(26), col) = meanplantimecurve.CC11
                storeState = 13
                GoTo StoreLoop
            Case 186
                Ratio = ConstantTable2.ConstantKeyValue(9)
                storeState = 15
                GoTo StoreLoop
            Case 187
                plan.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                GoTo AfterActAlpha
            Case 188
                Return
        End Select
StoreStart:
        storeState = ConstantTable2.ConstantHashValue(0)
        GoTo StoreLoop
AfterAlpha:
        headerState = 29
        GoTo HeaderLoop
AfterActAlpha:
        storeState = 11
        GoTo StoreLoop
    End Sub

    ''' <summary>
    ''' Fixed ordinals 0 to 24 named after plan fields. ParamKeysB uses the same numbering, while
    ''' ParamKeysC differs from C11 onward.
    ''' </summary>
    Private Enum ParamKeysA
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
