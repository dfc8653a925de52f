' Loads one column of a two-dimensional parameter grid into a Cox regression record and turns the
' loaded inputs into a trial power figure, in two parallel variants: one works from odds ratios,
' the other from relative risks. Each Load routine copies rows of the chosen column into fields of
' the CoxRegType record, takes HeteroInputType, AltHypo and SolveFor from the log-rank record, and
' calls SurvivalPowerCalc.SumOfAbsProducts with several of those fields. It writes KK2, MM2, N1,
' N2 and N back into the grid, then derives group probabilities P10 and P11 from the control-group
' P2. Each Calc routine reads those loaded fields, scales the group sizes by design effects and
' builds a variance from cell counts and heterogeneity. It then sets PowerTrial and BetaTrial
' through normal quantile and CDF calls chosen by the test type. Calc depends entirely on fields
' the matching Load fills, and it overwrites N1 and N2 in the record it is given.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module CoxParameterLoader
    ''' <summary>
    ''' Fills the record from column col of values, where each field comes from a fixed row index
    ''' taken from ConstantTable2. The record's fields, the grid column and the two status integers
    ''' are all ByRef, so every assignment here is seen by the caller. Control moves through three
    ''' nested dispatch loops before the odds-based probabilities are computed. The method ends with
    ''' a SolveFor check that can overwrite Power, Beta or K1.
    ''' </summary>
    Private Sub LoadOddsRatioInputs(ByRef stepState As Integer, ByRef resultCode As Integer, ByRef col As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef values(,) As Double, ByRef logRank As PowerTypes.PASSLogRankType)
        ' Holds the control-group odds built from P2. It is used only to turn OR0 and OR1 into
        ' probabilities P10 and P11.
        Dim oddsBase As Double
        Dim solveFor As Integer
        Dim loadState As Integer
        Dim jumpState As Integer
        Dim outerState As Integer

        ' stepState is set at entry and never read afterwards in this routine, so the caller sees
        ' only this value.
        stepState = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' Each pass XORs jumpState with a table value and then hands control back to the outer
        ' dispatch through L2.
        jumpState = jumpState Xor ConstantTable2.ConstantHashValue(329)
        GoTo L2
L1:
        ' The outer dispatch XORs outerState with a table value. When it matches the inner case,
        ' jumpState selects which single assignment block runs next. A state with no matching case
        ' falls through End Select into L2, which resets outerState and re-enters the dispatch.
        outerState = outerState Xor ConstantTable2.ConstantHashValue(173)
        Select Case outerState
            Case 116
                Select Case jumpState
                    Case -111
                        GoTo L4
                    Case -110
                        GoTo L5
                    Case -109
                        GoTo L6
                    Case -108
                        GoTo L7
                    Case -107
                        GoTo L8
                    Case -106
                        GoTo L9
                    Case -105
                        GoTo L10
                End Select
                GoTo L17
            Case 117
                GoTo L3
            Case 118
                GoTo L0
        End Select
L2:
        outerState = ConstantTable2.ConstantHashValue(6)
        GoTo L1
L3:
        ' The starting jumpState comes from TrialBoundsThree, so the order of the first
        ' assignments depends on that call's result.
        jumpState = TrialBoundsThree.GetCaseValue(86)
        outerState = 5
        GoTo L1
L4:
        ' resultCode is set here and never set anywhere else in this method.
        resultCode = ConstantTable2.ConstantHashValue(0)
        jumpState = Support.ValueSource.SeedKey(85)
        GoTo L0
L5:
        ' Power is read from the grid before Beta is derived from it, so this block has to run
        ' before the block at L8.
        cox.Power = values(ConstantTable2.ConstantHashValue(1), col)
        jumpState = -18
        GoTo L0
L6:
        ' The heterogeneity mode is copied from the log-rank record. CalcOddsRatioPower later
        ' branches on it to choose how VB and I2 are formed.
        cox.HeteroInputType = logRank.HeteroInputType
        jumpState = -23
        GoTo L0
L7:
        cox.AltHypo = logRank.AltHypo
        jumpState = -24
        GoTo L0
L8:
        ' If Power equals ConstantKeyValue(9), Beta is set to that same constant. Any other Power
        ' jumps to L11, where Beta is ConstantKeyValue(0) minus Power.
        If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then GoTo L11
        jumpState = -19
        GoTo L0
L9:
        cox.Beta = ConstantTable2.ConstantKeyValue(9)
        jumpState = -20
        GoTo L0
L10:
        GoTo L12
L11:
        cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
L12:
        ' Alpha is read on both Beta paths, and then the second dispatch loop, driven by
        ' loadState, reads the remaining inputs.
        cox.Alpha = values(ConstantTable2.ConstantHashValue(2), col)
        GoTo L14
L13:
        ' Same pattern as the outer loop: each case reads or writes one field and sets the next
        ' loadState, which is XORed again on re-entry. Case 138 leaves the loop to compute the
        ' odds.
        loadState = loadState Xor ConstantTable2.ConstantHashValue(135)
        Select Case loadState
            Case 117
                cox.K1 = values(ConstantTable2.ConstantHashValue(7), col)
                loadState = 240
                GoTo L13
            Case 118
                cox.K2 = values(ConstantTable2.ConstantHashValue(8), col)
                loadState = 14
                GoTo L13
            Case 119
                ' If P2 fails this check, control skips the odds computation at L15 and goes
                ' straight to L16. oddsBase then keeps whatever value it already held, and the
                ' guards below decide whether P10 and P11 are set at all.
                If Not (cox.P2 > ConstantTable2.ConstantKeyValue(5)) Then GoTo L16
                loadState = 253
                GoTo L13
            Case 120
                cox.P2 = values(ConstantTable2.ConstantHashValue(31), col)
                loadState = 12
                GoTo L13
            Case 121
                cox.M2 = values(ConstantTable2.ConstantHashValue(6), col)
                loadState = 10
                GoTo L13
            Case 122
                ' Writes the record's current N back into the grid column so that the caller's
                ' table reflects it.
                values(ConstantTable2.ConstantHashValue(121), col) = cox.N
                loadState = 242
                GoTo L13
            Case 123
                oddsBase = ConstantTable2.ConstantKeyValue(9)
                loadState = 0
                GoTo L13
            Case 124
                values(ConstantTable2.ConstantHashValue(18), col) = cox.KK2
                loadState = 8
                GoTo L13
            Case 125
                ' All ten arguments are record fields passed together. KK2, MM2, N1, N2 and N are
                ' the fields this method later copies back into the grid.
                Call SurvivalPowerCalc.SumOfAbsProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
                loadState = 11
                GoTo L13
            Case 126
                cox.Ks = values(ConstantTable2.ConstantHashValue(12), col)
                loadState = 2
                GoTo L13
            Case 127
                values(ConstantTable2.ConstantHashValue(67), col) = cox.MM2
                loadState = 244
                GoTo L13
            Case 128
                cox.Rho = values(ConstantTable2.ConstantHashValue(3), col)
                loadState = ConstantTable2.ConstantHashValue(169)
                GoTo L13
            Case 129
                ' The same grid row feeds both OR1 and Deviation1. Likewise, a single row feeds
                ' both OR0 and Deviation0 in another case, so those pairs always start out equal.
                cox.OR1 = values(ConstantTable2.ConstantHashValue(4), col)
                loadState = 15
                GoTo L13
            Case 130
                cox.HI = values(ConstantTable2.ConstantHashValue(48), col)
                loadState = 255
                GoTo L13
            Case 131
                values(ConstantTable2.ConstantHashValue(68), col) = cox.N1
                loadState = 243
                GoTo L13
            Case 132
                values(ConstantTable2.ConstantHashValue(64), col) = cox.N2
                loadState = 13
                GoTo L13
            Case 133
                cox.COV = values(ConstantTable2.ConstantHashValue(24), col)
                loadState = 254
                GoTo L13
            Case 134
                cox.Deviation1 = values(ConstantTable2.ConstantHashValue(4), col)
                loadState = 247
                GoTo L13
            Case 135
                cox.M1 = values(ConstantTable2.ConstantHashValue(15), col)
                loadState = 1
                GoTo L13
            Case 136
                cox.OR0 = values(ConstantTable2.ConstantHashValue(25), col)
                loadState = 246
                GoTo L13
            Case 137
                cox.Deviation0 = values(ConstantTable2.ConstantHashValue(25), col)
                loadState = 241
                GoTo L13
            Case 138
                GoTo L15
        End Select
L14:
        ' A loadState with no case lands here and restarts the loop from a fixed table value.
        loadState = ConstantTable2.ConstantHashValue(25)
        GoTo L13
L15:
        ' Converts the control probability to odds: P2 divided by ConstantKeyValue(0) minus P2.
        oddsBase = cox.P2 / (ConstantTable2.ConstantKeyValue(0) - cox.P2)
L16:
        ' Maps odds back to a probability under OR0: OR0 times odds, divided by
        ' ConstantKeyValue(0) plus that product. P10 is left untouched unless both the odds and
        ' OR0 pass the threshold.
        If oddsBase > ConstantTable2.ConstantKeyValue(5) And cox.OR0 > ConstantTable2.ConstantKeyValue(5) Then
            cox.P10 = cox.OR0 * oddsBase / (ConstantTable2.ConstantKeyValue(0) + cox.OR0 * oddsBase)
        End If
        ' Same conversion with OR1 gives the treatment-group probability P11. This is the value
        ' CalcOddsRatioPower uses for the events in group 1.
        If oddsBase > ConstantTable2.ConstantKeyValue(5) And cox.OR1 > ConstantTable2.ConstantKeyValue(5) Then
            cox.P11 = cox.OR1 * oddsBase / (ConstantTable2.ConstantKeyValue(0) + cox.OR1 * oddsBase)
        End If
        ' SolveFor picks one of three exits. A match on ConstantHashValue(1) resets Power and
        ' Beta, a match on ConstantHashValue(7) resets K1, and any other value returns with the
        ' loaded values kept.
        solveFor = logRank.SolveFor
        If solveFor <> ConstantTable2.ConstantHashValue(1) Then
            If solveFor = ConstantTable2.ConstantHashValue(7) Then GoTo L18
            Return
        End If
        ' When power is the quantity being solved, the loaded Power and Beta are replaced by a
        ' single marker constant. Because of this, the grid's Power row has no effect in that
        ' mode.
        cox.Power = ConstantTable2.ConstantKeyValue(11)
        cox.Beta = ConstantTable2.ConstantKeyValue(11)
        Return
L17:
        outerState = 6
        GoTo L1
L18:
        ' When the mode matches ConstantHashValue(7), K1 is overwritten after it was loaded from
        ' the grid, so the grid's K1 row is discarded.
        cox.K1 = ConstantTable2.ConstantKeyValue(80)
    End Sub

    ''' <summary>
    ''' Computes PowerTrial and BetaTrial from the fields filled by LoadOddsRatioInputs. First a
    ''' dispatch loop forms design effects, adjusted group sizes and sums. Then cell counts give the
    ''' within variance VW, and the heterogeneity mode adds VB. Finally, the log odds-ratio
    ''' difference over the standard error is fed to a normal power formula chosen by testType.
    ''' </summary>
    Private Sub CalcOddsRatioPower(ByRef cox As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim events1, events2, nonEvents1, nonEvents2 As Double
        Dim logRatio0, logRatio1, stdErr, effect As Double
        Dim heteroType, altType As Integer
        Dim state As Integer
        Dim subState As Integer

        ' K is recomputed from K1 and KK2 on every call and does not reuse any earlier value.
        cox.K = cox.K1 + cox.KK2
        GoTo L1
L0:
        ' Each case does one computation and sets the next state. Case 143 leaves for L2, and case
        ' 121 totals NO1 and NO2 before L12 re-enters with state zero.
        state = state Xor ConstantTable2.ConstantHashValue(40)
        Select Case state
            Case 121
                cox.NOTot = cox.NO1 + cox.NO2
                GoTo L12
            Case 122
                ' N2 is divided in place by its design effect DE2, so the record's N2 changes. The
                ' divisions also assume DE1 and DE2 are non-zero.
                cox.N2 = cox.N2 / cox.DE2
                state = 2
                GoTo L0
            Case 123
                cox.SNO2 = cox.NO2 * cox.Ks
                state = 8
                GoTo L0
            Case 124
                ' The design effect for group 2 is ConstantKeyValue(0) plus Rho times the quantity
                ' ((COV squared plus ConstantKeyValue(0)) times MM2, minus ConstantKeyValue(0)).
                ' The same form with M1 gives DE1.
                cox.DE2 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.MM2 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                state = 249
                GoTo L0
            Case 125
                cox.NO2 = cox.N2
                state = 255
                GoTo L0
            Case 126
                cox.C1 = cox.Ks * cox.K1
                state = 1
                GoTo L0
            Case 127
                cox.NO1 = cox.N1
                state = 251
                GoTo L0
            Case 128
                cox.SN1 = cox.N1 * cox.Ks
                state = 4
                GoTo L0
            Case 129
                cox.SN = cox.SN1 + cox.SN2
                state = 12
                GoTo L0
            Case 130
                cox.SN2 = cox.N2 * cox.Ks
                state = 7
                GoTo L0
            Case 131
                events1 = ConstantTable2.ConstantKeyValue(9)
                state = 10
                GoTo L0
            Case 132
                cox.N = cox.N1 + cox.N2
                state = 6
                GoTo L0
            Case 133
                If Not (cox.N1 > ConstantTable2.ConstantKeyValue(5)) Then GoTo L3
                state = 9
                GoTo L0
            Case 134
                ' N1 is divided by DE1 in place. NO1, SN1 and N computed in other cases therefore
                ' depend on whether they run before or after this division.
                cox.N1 = cox.N1 / cox.DE1
                state = 252
                GoTo L0
            Case 135
                cox.C2 = cox.Ks * cox.KK2
                state = 14
                GoTo L0
            Case 136
                cox.SC = cox.C1 + cox.C2
                state = 5
                GoTo L0
            Case 137
                nonEvents2 = ConstantTable2.ConstantKeyValue(9)
                state = 3
                GoTo L0
            Case 138
                cox.SNO1 = cox.NO1 * cox.Ks
                state = 253
                GoTo L0
            Case 139
                nonEvents1 = ConstantTable2.ConstantKeyValue(9)
                state = 15
                GoTo L0
            Case 140
                events2 = ConstantTable2.ConstantKeyValue(9)
                state = 13
                GoTo L0
            Case 141
                cox.DE1 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.M1 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                state = ConstantTable2.ConstantHashValue(353)
                GoTo L0
            Case 142
                cox.SNO = cox.SNO1 + cox.SNO2
                state = 248
                GoTo L0
            Case 143
                GoTo L2
        End Select
L1:
        state = ConstantTable2.ConstantHashValue(3)
        GoTo L0
L2:
        ' Expected events in group 1 are the adjusted N1 times P11. If N1 failed the check in case
        ' 133, this step is skipped and events1 keeps its reset value.
        events1 = cox.N1 * cox.P11
L3:
        ' Expected events in group 2 use the control probability P2. The two non-event counts
        ' below use the complement of P11 or P2 against ConstantKeyValue(0).
        If cox.N2 > ConstantTable2.ConstantKeyValue(5) Then
            events2 = cox.N2 * cox.P2
        End If
        If cox.N1 > ConstantTable2.ConstantKeyValue(5) Then
            nonEvents1 = cox.N1 * (ConstantTable2.ConstantKeyValue(0) - cox.P11)
        End If
        If cox.N2 > ConstantTable2.ConstantKeyValue(5) Then
            nonEvents2 = cox.N2 * (ConstantTable2.ConstantKeyValue(0) - cox.P2)
        End If
        ' VW starts at ConstantKeyValue(9) and is replaced only when all four cell counts pass the
        ' threshold. This keeps the reciprocals below from dividing by a non-positive count.
        cox.VW = ConstantTable2.ConstantKeyValue(9)
        If events1 > ConstantTable2.ConstantKeyValue(5) And events2 > ConstantTable2.ConstantKeyValue(5) And nonEvents1 > ConstantTable2.ConstantKeyValue(5) And nonEvents2 > ConstantTable2.ConstantKeyValue(5) Then
            ' The within variance is the sum of the reciprocals of the four cell counts. For
            ' example, counts 20, 40, 80 and 60 give 0.05 + 0.025 + 0.0125 + 0.0167, which is
            ' about 0.104.
            cox.VW = ConstantTable2.ConstantKeyValue(0) / events1 + ConstantTable2.ConstantKeyValue(0) / events2 + ConstantTable2.ConstantKeyValue(0) / nonEvents1 + ConstantTable2.ConstantKeyValue(0) / nonEvents2
        End If
        ' HeteroInputType zero takes HI as the ratio of between to within variance. The value
        ' ConstantHashValue(1) treats HI as a proportion and converts it. Any other value skips
        ' both, leaving VB unchanged from its earlier value.
        heteroType = cox.HeteroInputType
        If heteroType <> 0 Then
            If heteroType = ConstantTable2.ConstantHashValue(1) Then GoTo L7
            GoTo L8
        End If
        ' In mode zero, the between variance is VW scaled by HI. The sub-dispatch that follows
        ' then sets R from HI and derives I2 from R.
        cox.VB = cox.VW * cox.HI
        GoTo L5
L4:
        subState = subState Xor ConstantTable2.ConstantHashValue(335)
        Select Case subState
            Case 131
                cox.I2 = ConstantTable2.ConstantKeyValue(5)
                subState = 248
                GoTo L4
            Case 132
                ' A zero-valued R, judged against ConstantKeyValue(5), leaves I2 at that constant.
                ' This avoids the division by R at L6.
                If cox.R <> ConstantTable2.ConstantKeyValue(5) Then GoTo L6
                subState = 253
                GoTo L4
            Case 133
                cox.R = cox.HI
                subState = ConstantTable2.ConstantHashValue(353)
                GoTo L4
            Case 134
                GoTo L8
        End Select
L5:
        subState = ConstantTable2.ConstantHashValue(2610)
        GoTo L4
L6:
        ' I2 is the reciprocal of ConstantKeyValue(0) plus one over R, which turns the variance
        ' ratio R back into a proportion-style value.
        cox.I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / cox.R
        cox.I2 = ConstantTable2.ConstantKeyValue(0) / cox.I2
        GoTo L8
L7:
        ' In the proportion mode, HI is turned into a ratio by HI divided by ConstantKeyValue(0)
        ' minus HI. That ratio scales VW into VB, and HI itself is kept as I2.
        cox.R = cox.HI / (ConstantTable2.ConstantKeyValue(0) - cox.HI)
        cox.VB = cox.VW * cox.R
        cox.I2 = cox.HI
L8:
        ' Both log ratios default to ConstantKeyValue(9). A ratio that fails the positivity
        ' threshold never reaches Math.Log.
        logRatio0 = ConstantTable2.ConstantKeyValue(9)
        logRatio1 = ConstantTable2.ConstantKeyValue(9)
        If cox.OR0 > ConstantTable2.ConstantKeyValue(5) Then
            logRatio0 = Math.Log(cox.OR0)
        End If
        If cox.OR1 > ConstantTable2.ConstantKeyValue(5) Then
            logRatio1 = Math.Log(cox.OR1)
        End If
        If cox.Ks > ConstantTable2.ConstantKeyValue(5) Then
            ' The standard error is the root of the absolute value of (VW plus VB) over Ks. For
            ' example, VW 0.1, VB 0.02 and Ks 1 give sqrt(0.12), which is about 0.346.
            stdErr = Math.Sqrt(Math.Abs((cox.VW + cox.VB) / cox.Ks))
        Else
            stdErr = ConstantTable2.ConstantKeyValue(9)
        End If
        ' An effect is computed only when the standard error is positive and neither ratio equals
        ' ConstantKeyValue(9). For example, OR1 2, OR0 1 and stdErr 0.346 give ln 2 / 0.346, which
        ' is about 2.0.
        If stdErr > ConstantTable2.ConstantKeyValue(5) And If(cox.OR1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(cox.OR0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            effect = (logRatio1 - logRatio0) / stdErr
        Else
            effect = ConstantTable2.ConstantKeyValue(9)
        End If
        ' A zero-like effect skips the power formulas and goes to the fallback at the end. There,
        ' BetaTrial is set to ConstantKeyValue(0) and PowerTrial to ConstantKeyValue(5).
        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            altType = testType
            If altType <> ConstantTable2.ConstantHashValue(1) Then
                If altType = ConstantTable2.ConstantHashValue(2) Then GoTo L9
                GoTo L10
            End If
            ' For testType ConstantHashValue(1), the critical value uses the whole of Alpha in one
            ' tail, and power is the upper-tail mass beyond ZAlpha minus effect.
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect)
            GoTo L11
L9:
            ' For testType ConstantHashValue(2), the same critical value is used, but power is
            ' taken from the lower tail at minus ZAlpha minus effect.
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            cox.PowerTrial = ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
            GoTo L11
L10:
            ' Any other testType splits Alpha by ConstantKeyValue(8) and sums the power from both
            ' tails.
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect) + ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
L11:
            ' PowerTrial is clamped to the range from ConstantKeyValue(5) to ConstantKeyValue(0),
            ' so BetaTrial below stays within the same range.
            If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
            Return
        End If
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Return
L12:
        state = 0
        GoTo L0
    End Sub

    ''' <summary>
    ''' Members run from 0 to 35 in steps of one, and a few carry short names in place of the step
    ''' number.
    ''' </summary>
    Private Enum CoxLoadStepSet As Integer
        Step0 = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step4 = 4
        M1 = 5
        Step6 = 6
        M2 = 7
        Step8 = 8
        D0 = 9
        D1 = 10
        Step11 = 11
        Step12 = 12
        Step13 = 13
        Step14 = 14
        Step15 = 15
        Step16 = 16
        N1 = 17
        Step18 = 18
        N = 19
        K = 20
        R = 21
        Step22 = 22
        Step23 = 23
        S1 = 24
        S2 = 25
        M = 26
        Step27 = 27
        Step28 = 28
        CS = 29
        Step30 = 30
        Step31 = 31
        Step32 = 32
        Step33 = 33
        Step34 = 34
        Step35 = 35
    End Enum

End Module

Module CoxParameterLoaderAlt
    ''' <summary>
    ''' This is the relative-risk counterpart of LoadOddsRatioInputs. It reads the same grid rows,
    ''' except that RR0 and RR1 take the place of OR0 and OR1. P10 and P11 are then derived as RR
    ''' times P2, with no conversion to odds, and P1 is set as well.
    ''' </summary>
    Private Sub LoadRelativeRiskInputs(ByRef stepState As Integer, ByRef resultCode As Integer, ByRef col As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef values(,) As Double, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim solveFor As Integer
        Dim loadState As Integer
        Dim jumpState As Integer
        Dim riskFlag As Integer
        Dim finalState As Integer

        stepState = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' A single dispatch loop here performs the setup steps of the odds loader: resultCode,
        ' Power, Beta, HeteroInputType and AltHypo. Case 121 reads Power and re-enters through
        ' L11.
        jumpState = jumpState Xor ConstantTable2.ConstantHashValue(810)
        Select Case jumpState
            Case 121
                cox.Power = values(ConstantTable2.ConstantHashValue(1), col)
                GoTo L11
            Case 122
                cox.AltHypo = logRank.AltHypo
                jumpState = 10
                GoTo L0
            Case 123
                resultCode = ConstantTable2.ConstantHashValue(0)
                jumpState = ConstantTable2.ConstantHashValue(18)
                GoTo L0
            Case 124
                ' As in the odds loader, Beta becomes ConstantKeyValue(9) when Power equals that
                ' constant, and otherwise becomes ConstantKeyValue(0) minus Power.
                If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then GoTo L2
                jumpState = 9
                GoTo L0
            Case 125
                cox.Beta = ConstantTable2.ConstantKeyValue(9)
                jumpState = 11
                GoTo L0
            Case 126
                cox.HeteroInputType = logRank.HeteroInputType
                jumpState = 13
                GoTo L0
            Case 127
                GoTo L3
        End Select
L1:
        jumpState = ConstantTable2.ConstantHashValue(67)
        GoTo L0
L2:
        cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
L3:
        cox.Alpha = values(ConstantTable2.ConstantHashValue(2), col)
        GoTo L5
L4:
        loadState = loadState Xor ConstantTable2.ConstantHashValue(104)
        Select Case loadState
            Case 118
                ' P11 and P10 are reset here, so a failed guard below leaves them at
                ' ConstantKeyValue(9) and not at a value from an earlier load.
                cox.P11 = ConstantTable2.ConstantKeyValue(9)
                loadState = 14
                GoTo L4
            Case 119
                values(ConstantTable2.ConstantHashValue(67), col) = cox.MM2
                loadState = 9
                GoTo L4
            Case 120
                cox.HI = values(ConstantTable2.ConstantHashValue(48), col)
                loadState = 8
                GoTo L4
            Case 121
                cox.Rho = values(ConstantTable2.ConstantHashValue(3), col)
                loadState = 10
                GoTo L4
            Case 122
                cox.RR0 = values(ConstantTable2.ConstantHashValue(25), col)
                loadState = 250
                GoTo L4
            Case 123
                values(ConstantTable2.ConstantHashValue(68), col) = cox.N1
                loadState = 243
                GoTo L4
            Case 124
                cox.P10 = ConstantTable2.ConstantKeyValue(9)
                loadState = 244
                GoTo L4
            Case 125
                cox.M1 = values(ConstantTable2.ConstantHashValue(15), col)
                loadState = ConstantTable2.ConstantHashValue(2610)
                GoTo L4
            Case 126
                cox.Deviation1 = values(ConstantTable2.ConstantHashValue(4), col)
                loadState = 11
                GoTo L4
            Case 127
                Call SurvivalPowerCalc.SumOfAbsProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
                loadState = 242
                GoTo L4
            Case 128
                values(ConstantTable2.ConstantHashValue(18), col) = cox.KK2
                loadState = 5
                GoTo L4
            Case 129
                values(ConstantTable2.ConstantHashValue(64), col) = cox.N2
                loadState = 248
                GoTo L4
            Case 130
                cox.M2 = values(ConstantTable2.ConstantHashValue(6), col)
                loadState = 13
                GoTo L4
            Case 131
                cox.K1 = values(ConstantTable2.ConstantHashValue(7), col)
                loadState = 15
                GoTo L4
            Case 132
                cox.Ks = values(ConstantTable2.ConstantHashValue(12), col)
                loadState = 241
                GoTo L4
            Case 133
                cox.P2 = values(ConstantTable2.ConstantHashValue(31), col)
                loadState = 4
                GoTo L4
            Case 134
                ' Only when both P2 and RR0 pass the threshold does the loop reach case 140. That
                ' case clears riskFlag so P10 gets computed, while failure sets riskFlag to 1 and
                ' skips it.
                If Not (cox.P2 > ConstantTable2.ConstantKeyValue(5) And cox.RR0 > ConstantTable2.ConstantKeyValue(5)) Then GoTo L6
                loadState = 254
                GoTo L4
            Case 135
                cox.Deviation0 = values(ConstantTable2.ConstantHashValue(25), col)
                loadState = 12
                GoTo L4
            Case 136
                ' RR1 and Deviation1 share a grid row, as do RR0 and Deviation0 in another case.
                cox.RR1 = values(ConstantTable2.ConstantHashValue(4), col)
                loadState = 247
                GoTo L4
            Case 137
                cox.K2 = values(ConstantTable2.ConstantHashValue(8), col)
                loadState = 240
                GoTo L4
            Case 138
                values(ConstantTable2.ConstantHashValue(121), col) = cox.N
                loadState = 249
                GoTo L4
            Case 139
                cox.COV = values(ConstantTable2.ConstantHashValue(24), col)
                loadState = 245
                GoTo L4
            Case 140
                riskFlag = 0
                GoTo L7
        End Select
L5:
        loadState = ConstantTable2.ConstantHashValue(503)
        GoTo L4
L6:
        riskFlag = 1
L7:
        If riskFlag = 0 Then
            ' For example, P2 0.2 and RR0 1.5 give P10 0.3. Nothing caps the product, so large
            ' ratios can produce values above ConstantKeyValue(0).
            cox.P10 = cox.RR0 * cox.P2
        End If
        If cox.P2 > ConstantTable2.ConstantKeyValue(5) And cox.RR1 > ConstantTable2.ConstantKeyValue(5) Then
            ' P11 is RR1 times P2 under the same threshold rule, and P1 is then given that same
            ' value.
            cox.P11 = cox.RR1 * cox.P2
        End If
        cox.P1 = cox.P11
        GoTo L9
L8:
        ' This small dispatch loop reads SolveFor and tests it against the two reset modes. Case
        ' 125 returns when neither mode matches.
        finalState = finalState Xor ConstantTable2.ConstantHashValue(631)
        Select Case finalState
            Case 122
                If solveFor = ConstantTable2.ConstantHashValue(1) Then GoTo L10
                finalState = 20
                GoTo L8
            Case 123
                If solveFor = ConstantTable2.ConstantHashValue(7) Then GoTo L12
                finalState = 18
                GoTo L8
            Case 124
                solveFor = logRank.SolveFor
                finalState = 21
                GoTo L8
            Case 125
                Return
        End Select
L9:
        finalState = ConstantTable2.ConstantHashValue(121)
        GoTo L8
L10:
        ' When solving for power, the loaded Power and Beta are replaced by the marker constant,
        ' just as in the odds loader.
        cox.Power = ConstantTable2.ConstantKeyValue(11)
        cox.Beta = ConstantTable2.ConstantKeyValue(11)
        Return
L11:
        jumpState = 8
        GoTo L0
L12:
        ' In the ConstantHashValue(7) mode, the grid's K1 is discarded and replaced by a table
        ' constant.
        cox.K1 = ConstantTable2.ConstantKeyValue(80)
    End Sub

    ''' <summary>
    ''' Mirrors CalcOddsRatioPower step for step: the same design effects, adjusted sizes,
    ''' heterogeneity handling, effect and test-type branches. It differs in two places: the within
    ''' variance uses the relative-risk cell formula, and the effect is built from the logs of RR1
    ''' and RR0.
    ''' </summary>
    Private Sub CalcRelativeRiskPower(ByRef cox As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim events1, events2, nonEvents1, nonEvents2 As Double
        Dim logRatio0, logRatio1, stdErr, effect As Double
        Dim heteroType, altType As Integer
        Dim state As Integer
        Dim subState As Integer

        cox.K = cox.K1 + cox.KK2
        GoTo L1
L0:
        ' Each case does one computation and sets the next state. Case 143 leaves for L2, and case
        ' 121 sums SNO1 and SNO2 before L12 re-enters with state 255.
        state = state Xor ConstantTable2.ConstantHashValue(329)
        Select Case state
            Case 121
                cox.SNO = cox.SNO1 + cox.SNO2
                GoTo L12
            Case 122
                cox.SN2 = cox.N2 * cox.Ks
                state = 251
                GoTo L0
            Case 123
                ' N2 is divided by DE2 in place. Like N1 in case 135, this changes the caller's
                ' record.
                cox.N2 = cox.N2 / cox.DE2
                state = 248
                GoTo L0
            Case 124
                cox.SN1 = cox.N1 * cox.Ks
                state = 1
                GoTo L0
            Case 125
                cox.SC = cox.C1 + cox.C2
                state = 243
                GoTo L0
            Case 126
                cox.DE2 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.MM2 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                state = 245
                GoTo L0
            Case 127
                cox.NO2 = cox.N2
                state = 247
                GoTo L0
            Case 128
                cox.SN = cox.SN1 + cox.SN2
                state = 250
                GoTo L0
            Case 129
                cox.SNO1 = cox.NO1 * cox.Ks
                state = 249
                GoTo L0
            Case 130
                cox.SNO2 = cox.NO2 * cox.Ks
                state = 2
                GoTo L0
            Case 131
                cox.N = cox.N1 + cox.N2
                state = 7
                GoTo L0
            Case 132
                cox.C1 = cox.Ks * cox.K1
                state = 240
                GoTo L0
            Case 133
                If Not (cox.N1 > ConstantTable2.ConstantKeyValue(5)) Then GoTo L3
                state = 244
                GoTo L0
            Case 134
                events2 = ConstantTable2.ConstantKeyValue(9)
                state = 241
                GoTo L0
            Case 135
                cox.N1 = cox.N1 / cox.DE1
                state = ConstantTable2.ConstantHashValue(0)
                GoTo L0
            Case 136
                events1 = ConstantTable2.ConstantKeyValue(9)
                state = 253
                GoTo L0
            Case 137
                nonEvents2 = ConstantTable2.ConstantKeyValue(9)
                state = 254
                GoTo L0
            Case 138
                nonEvents1 = ConstantTable2.ConstantKeyValue(9)
                state = 242
                GoTo L0
            Case 139
                cox.C2 = cox.Ks * cox.KK2
                state = 6
                GoTo L0
            Case 140
                cox.NOTot = cox.NO1 + cox.NO2
                state = 252
                GoTo L0
            Case 141
                cox.DE1 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.M1 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                state = 5
                GoTo L0
            Case 142
                cox.NO1 = cox.N1
                state = 4
                GoTo L0
            Case 143
                GoTo L2
        End Select
L1:
        state = ConstantTable2.ConstantHashValue(503)
        GoTo L0
L2:
        ' Group 1 events use the adjusted N1 and P11. If N1 fails the check in case 133, this step
        ' is skipped and events1 keeps its reset value.
        events1 = cox.N1 * cox.P11
L3:
        If cox.N2 > ConstantTable2.ConstantKeyValue(5) Then
            events2 = cox.N2 * cox.P2
        End If
        If cox.N1 > ConstantTable2.ConstantKeyValue(5) Then
            nonEvents1 = cox.N1 * (ConstantTable2.ConstantKeyValue(0) - cox.P11)
        End If
        If cox.N2 > ConstantTable2.ConstantKeyValue(5) Then
            nonEvents2 = cox.N2 * (ConstantTable2.ConstantKeyValue(0) - cox.P2)
        End If
        cox.VW = ConstantTable2.ConstantKeyValue(9)
        If events1 > ConstantTable2.ConstantKeyValue(5) And events2 > ConstantTable2.ConstantKeyValue(5) And nonEvents1 > ConstantTable2.ConstantKeyValue(5) And nonEvents2 > ConstantTable2.ConstantKeyValue(5) Then
            ' The variance is one over events1 plus one over nonEvents1, minus one over total
            ' events, minus one over total non-events. For example, counts 20, 40, 80 and 60 give
            ' 0.05 + 0.0125 - 0.01 - 0.00714, which is about 0.045.
            cox.VW = ConstantTable2.ConstantKeyValue(0) / events1 + ConstantTable2.ConstantKeyValue(0) / nonEvents1 - ConstantTable2.ConstantKeyValue(0) / (events1 + events2) - ConstantTable2.ConstantKeyValue(0) / (nonEvents1 + nonEvents2)
        End If
        heteroType = cox.HeteroInputType
        ' The heterogeneity modes match those in the odds version. Zero scales VW by HI,
        ' ConstantHashValue(1) converts HI into a ratio, and other values leave VB as it was.
        If heteroType <> 0 Then
            If heteroType = ConstantTable2.ConstantHashValue(1) Then GoTo L7
            GoTo L8
        End If
        cox.VB = cox.VW * cox.HI
        GoTo L5
L4:
        subState = subState Xor ConstantTable2.ConstantHashValue(135)
        Select Case subState
            Case -120
                cox.R = cox.HI
                subState = -2
                GoTo L4
            Case -119
                If cox.R <> ConstantTable2.ConstantKeyValue(5) Then GoTo L6
                subState = -3
                GoTo L4
            Case -118
                cox.I2 = ConstantTable2.ConstantKeyValue(5)
                subState = -4
                GoTo L4
            Case -117
                GoTo L8
        End Select
L5:
        ' The start value of the sub-dispatch comes from Support.ValueSource.SeedKey, so the steps
        ' that set R and I2 follow from that result.
        subState = Support.ValueSource.SeedKey(80)
        GoTo L4
L6:
        cox.I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / cox.R
        cox.I2 = ConstantTable2.ConstantKeyValue(0) / cox.I2
        GoTo L8
L7:
        ' HI is treated as a proportion: the ratio HI over ConstantKeyValue(0) minus HI scales VW
        ' into VB, and I2 keeps HI.
        cox.R = cox.HI / (ConstantTable2.ConstantKeyValue(0) - cox.HI)
        cox.VB = cox.VW * cox.R
        cox.I2 = cox.HI
L8:
        logRatio0 = ConstantTable2.ConstantKeyValue(9)
        logRatio1 = ConstantTable2.ConstantKeyValue(9)
        ' The logs are taken only for ratios above the threshold, so zero or negative risk ratios
        ' never reach Math.Log.
        If cox.RR0 > ConstantTable2.ConstantKeyValue(5) Then
            logRatio0 = Math.Log(cox.RR0)
        End If
        If cox.RR1 > ConstantTable2.ConstantKeyValue(5) Then
            logRatio1 = Math.Log(cox.RR1)
        End If
        If cox.Ks > ConstantTable2.ConstantKeyValue(5) Then
            stdErr = Math.Sqrt(Math.Abs((cox.VW + cox.VB) / cox.Ks))
        Else
            stdErr = ConstantTable2.ConstantKeyValue(9)
        End If
        ' The effect is the log risk-ratio difference over the standard error. It is computed only
        ' when the standard error is positive and neither ratio equals ConstantKeyValue(9).
        If stdErr > ConstantTable2.ConstantKeyValue(5) And If(cox.RR1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(cox.RR0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            effect = (logRatio1 - logRatio0) / stdErr
        Else
            effect = ConstantTable2.ConstantKeyValue(9)
        End If
        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            altType = testType
            If altType <> ConstantTable2.ConstantHashValue(1) Then
                If altType = ConstantTable2.ConstantHashValue(2) Then GoTo L9
                GoTo L10
            End If
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect)
            GoTo L11
L9:
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            cox.PowerTrial = ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
            GoTo L11
L10:
            ' For the two-sided case, Alpha is divided by ConstantKeyValue(8) and the power from
            ' both tails is added together.
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect) + ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
L11:
            ' PowerTrial is clamped between ConstantKeyValue(5) and ConstantKeyValue(0) before
            ' BetaTrial is taken as its complement.
            If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
            Return
        End If
        ' When no effect could be formed, the fallback gives BetaTrial ConstantKeyValue(0) and
        ' PowerTrial ConstantKeyValue(5).
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Return
L12:
        state = 255
        GoTo L0
    End Sub

    ''' <summary>
    ''' Same numbering as CoxLoadStepSet: values 0 to 35, with some members named in place of their
    ''' phase number.
    ''' </summary>
    Private Enum CoxLoadPhaseSet As Integer
        Phase0 = 0
        Phase1 = 1
        Phase2 = 2
        Phase3 = 3
        Phase4 = 4
        M1 = 5
        Phase6 = 6
        M2 = 7
        Phase8 = 8
        D0 = 9
        D1 = 10
        Phase11 = 11
        Phase12 = 12
        Phase13 = 13
        Phase14 = 14
        Phase15 = 15
        Phase16 = 16
        N1 = 17
        Phase18 = 18
        N = 19
        K = 20
        R = 21
        Phase22 = 22
        Phase23 = 23
        S1 = 24
        S2 = 25
        M = 26
        Phase27 = 27
        Phase28 = 28
        CS = 29
        Phase30 = 30
        Phase31 = 31
        Phase32 = 32
        Phase33 = 33
        Phase34 = 34
        Phase35 = 35
    End Enum

End Module
