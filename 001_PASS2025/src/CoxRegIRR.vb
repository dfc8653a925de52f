''' <summary>
''' Loads one column of a numeric grid into a Cox regression record, derives group sizes, writes
''' some of them back into the grid, and then turns the record's hazard ratios, group fractions and
''' design effect into a normal-approximation power and its complement. LoadCoxInputs and
''' ComputeCoxPower share the cox record. The second reads K1, KK2, M1, MM2, N1, N2, N, COV, Rho,
''' Pev1, Pev2, HR0, HR1 and Alpha, which the first reads from the grid or passes to
''' SurvivalPowerCalc.SumOfCeilingProducts. Both subs move between steps through integer state
''' variables that are XORed with table values and matched in Select Case blocks, so the step order
''' follows those values rather than the text.
''' </summary>
Module CoxPowerCalculator2
''' <summary>
''' Each row index into column col of grid comes from ConstantTable2.ConstantHashValue, and result
''' and flag are both set to ConstantHashValue(0). Two early exits depend on options.SolveFor. A
''' value matching ConstantHashValue(1) sets Power and Beta to ConstantKeyValue(11) and returns. A
''' value matching ConstantHashValue(12) sets K1 to ConstantKeyValue(80) and ends the sub. Either
''' exit skips every state not yet run.
''' </summary>
Private Sub LoadCoxInputs(ByRef result As Integer, ByRef flag As Integer, ByRef col As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef grid As Double(,), ByRef options As PowerTypes.PASSLogRankType)
Dim solveFor As Integer = 0
Dim state As Integer
Dim stage As Integer
Dim dispatch As Integer
result = ConstantTable2.ConstantHashValue(0)
' Seeds stage and dispatch. Both are XORed with table entries before each Select, so the literal
' case labels match the XORed value, not the assigned one.
GoTo L3
L0:
stage = stage Xor ConstantTable2.ConstantHashValue(339)
GoTo L2
L1:
dispatch = dispatch Xor ConstantTable2.ConstantHashValue(34)
Select Case dispatch
Case -133
Select Case stage
Case 131
GoTo L4
Case 132
GoTo L5
Case 133
GoTo L6
Case 134
GoTo L7
Case 135
GoTo L8
Case 136
GoTo L9
End Select
' A stage value with no matching label resets dispatch at L15 and re-enters the outer Select.
GoTo L15
Case -132
GoTo L3
Case -131
GoTo L0
End Select
L2:
dispatch = SampleSizeCalculator2.SelectConstant(84)
GoTo L1
L3:
stage = ConstantTable2.ConstantHashValue(1)
dispatch = -2
GoTo L1
L4:
flag = ConstantTable2.ConstantHashValue(0)
stage = 4
GoTo L0
L5:
' When Power equals ConstantKeyValue(9), Beta is set to that same value. Any other Power goes to
' L10, which derives Beta as ConstantKeyValue(0) minus Power.
If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then
GoTo L10
End If
stage = 7
GoTo L0
L6:
cox.Beta = ConstantTable2.ConstantKeyValue(9)
stage = 10
GoTo L0
L7:
cox.AltHypo = options.AltHypo
stage = 5
GoTo L0
L8:
cox.Power = grid(ConstantTable2.ConstantHashValue(1), col)
stage = ConstantTable2.ConstantHashValue(8)
GoTo L0
L9:
GoTo L11
L10:
cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
L11:
' Alpha is read on both routes out of the first loop, after L10 and via L9, before the second loop
' begins.
cox.Alpha = grid(ConstantTable2.ConstantHashValue(2), col)
GoTo L13
L12:
' This loop reads the remaining inputs, calls SumOfCeilingProducts, writes KK2, MM2, N1, N2 and N
' back into the column, and leaves at the returning case or at either solveFor exit.
state = state Xor ConstantTable2.ConstantHashValue(36)
Select Case state
Case -141
grid(ConstantTable2.ConstantHashValue(48), col) = cox.KK2
state = -6
GoTo L12
Case -140
' The fields later written to the grid (KK2, MM2, N1, N2, N) are among this call's arguments, so
' the grid receives whatever values the record holds after it.
SurvivalPowerCalc.SumOfCeilingProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
state = -10
GoTo L12
Case -139
cox.K1 = grid(ConstantTable2.ConstantHashValue(12), col)
state = -1
GoTo L12
Case -138
' A match jumps to L16, which sets K1 and falls through to End Sub, leaving any pending reads and
' write-backs undone.
If solveFor = ConstantTable2.ConstantHashValue(12) Then
GoTo L16
End If
state = -253
GoTo L12
Case -137
grid(ConstantTable2.ConstantHashValue(68), col) = cox.N2
state = -8
GoTo L12
Case -136
cox.Pev1 = grid(ConstantTable2.ConstantHashValue(24), col)
state = -249
GoTo L12
Case -135
cox.M2 = grid(ConstantTable2.ConstantHashValue(8), col)
state = -15
GoTo L12
Case -134
cox.M1 = grid(ConstantTable2.ConstantHashValue(7), col)
state = -252
GoTo L12
Case -133
grid(ConstantTable2.ConstantHashValue(26), col) = cox.N1
state = -14
GoTo L12
Case -132
cox.HR0 = grid(ConstantTable2.ConstantHashValue(4), col)
state = -251
GoTo L12
Case -131
grid(ConstantTable2.ConstantHashValue(64), col) = cox.N
state = -250
GoTo L12
Case -130
solveFor = options.SolveFor
state = -255
GoTo L12
Case -129
grid(ConstantTable2.ConstantHashValue(18), col) = cox.MM2
state = -2
GoTo L12
Case -128
cox.HR1 = grid(ConstantTable2.ConstantHashValue(3), col)
state = -256
GoTo L12
Case -127
cox.K2 = grid(ConstantTable2.ConstantHashValue(15), col)
state = -4
GoTo L12
Case -126
cox.Pev2 = grid(ConstantTable2.ConstantHashValue(25), col)
state = -7
GoTo L12
Case -125
cox.COV = grid(ConstantTable2.ConstantHashValue(6), col)
state = TrialBoundsThree.GetCaseValue(97)
GoTo L12
Case -124
' A match jumps to L14, which overwrites Power and Beta with ConstantKeyValue(11) and returns at
' once.
If solveFor = ConstantTable2.ConstantHashValue(1) Then
GoTo L14
End If
state = -13
GoTo L12
Case -123
cox.Rho = grid(ConstantTable2.ConstantHashValue(31), col)
state = -5
GoTo L12
Case -122
Return
End Select
L13:
state = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
GoTo L12
L14:
cox.Power = ConstantTable2.ConstantKeyValue(11)
cox.Beta = ConstantTable2.ConstantKeyValue(11)
Return
L15:
dispatch = -1
GoTo L1
L16:
cox.K1 = ConstantTable2.ConstantKeyValue(80)
End Sub
''' <summary>
''' Fills Deviation1, Deviation2, Deviation, DE, Events1, Events2, Events, K, ZAlpha, PowerTrial and
''' BetaTrial on the record. The effect is logHR0 minus logHR1, multiplied by scale, then compared
''' with a normal quantile of Alpha chosen by options.AltHypo.
''' </summary>
Private Sub ComputeCoxPower(ByRef cox As PowerTypes.CoxRegType, ByRef options As PowerTypes.PASSLogRankType)
Dim p2 As Double = 0
Dim logHR1 As Double = 0
Dim pooledRate As Double = 0
Dim logHR0 As Double = 0
Dim scale As Double = 0
Dim zValue As Double = 0
Dim altHypo As Integer = 0
' p1 is computed at declaration, before any step, so it uses N1 and N exactly as they stand on
' entry.
Dim p1 As Double = cox.N1 / cox.N
Dim varianceTerm As Double
Dim hypo As Integer
Dim state As Integer
Dim phase As Integer
Dim stage As Integer
Dim outsideRange As Integer
GoTo L1
L0:
phase = phase Xor ConstantTable2.ConstantHashValue(215)
Select Case phase
Case 130
cox.Deviation2 = cox.Pev2
GoTo L15
Case 131
logHR1 = ConstantTable2.ConstantKeyValue(5)
phase = 8
GoTo L0
Case 132
cox.Deviation1 = cox.Pev1
phase = 12
GoTo L0
Case 133
logHR1 = Math.Log(cox.HR1)
phase = 4
GoTo L0
Case 134
' pooledRate and Deviation are the same weighted sum. pooledRate feeds scale, while Deviation is
' only stored on the record.
pooledRate = p1 * cox.Deviation1 + p2 * cox.Deviation2
phase = 6
GoTo L0
Case 135
cox.Deviation = p1 * cox.Deviation1 + p2 * cox.Deviation2
phase = ConstantTable2.ConstantHashValue(48)
GoTo L0
Case 136
' When HR1 is not greater than ConstantKeyValue(5), L2 sets logHR1 to ConstantKeyValue(0) and
' jumps to L3, so Math.Log is never applied to that HR1.
If Not (cox.HR1 > ConstantTable2.ConstantKeyValue(5)) Then
GoTo L2
End If
phase = 11
GoTo L0
Case 137
p2 = ConstantTable2.ConstantKeyValue(0) - p1
phase = 10
GoTo L0
Case 138
GoTo L3
End Select
L1:
phase = ConstantTable2.ConstantHashValue(6)
GoTo L0
L2:
logHR1 = ConstantTable2.ConstantKeyValue(0)
L3:
' logHR0 starts at 0, so an AltHypo matching neither ConstantHashValue(1) nor ConstantHashValue(2)
' leaves it at 0 and goes straight to L5.
hypo = options.AltHypo
If hypo <> ConstantTable2.ConstantHashValue(1) Then
If hypo = ConstantTable2.ConstantHashValue(2) Then
GoTo L4
End If
GoTo L5
End If
' Under hypothesis ConstantHashValue(1), an HR0 above ConstantKeyValue(0) uses its own log.
' Otherwise outsideRange picks either the log of ConstantKeyValue(82) or the negated log of HR0.
If cox.HR0 > ConstantTable2.ConstantKeyValue(0) Then
logHR0 = Math.Log(cox.HR0)
GoTo L5
End If
' VB's Or evaluates both sides. outsideRange is 0 when HR0 equals ConstantKeyValue(0) or when the
' flag from the HR0 <= ConstantKeyValue(5) test equals ConstantHashValue(0).
If cox.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (cox.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
outsideRange = 0
Else
outsideRange = 1
End If
If outsideRange = 0 Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(82))
GoTo L5
End If
logHR0 = -Math.Log(cox.HR0)
GoTo L5
L4:
' Under hypothesis ConstantHashValue(2), outsideRange 0 picks the log of ConstantKeyValue(83).
' Otherwise an HR0 above ConstantKeyValue(0) picks the log of ConstantKeyValue(82), and only after
' that is HR0's own log used.
If cox.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (cox.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
outsideRange = 0
Else
outsideRange = 1
End If
If outsideRange = 0 Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(83))
ElseIf cox.HR0 > ConstantTable2.ConstantKeyValue(0) Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(82))
Else
logHR0 = Math.Log(cox.HR0)
End If
L5:
' varianceTerm is the mean of M1 and MM2 weighted by K1 and KK2. For example, K1 = 10, M1 = 4, KK2
' = 30 and MM2 = 8 give (40 + 240) / 40 = 7.
varianceTerm = (cox.K1 * cox.M1 + cox.KK2 * cox.MM2) / (cox.K1 + cox.KK2)
GoTo L7
L6:
' Computes K, DE, the event counts and scale, reads AltHypo, and leaves by the scale check or by
' one of the three hypothesis branches.
state = state Xor ConstantTable2.ConstantHashValue(28)
Select Case state
Case -136
' Events1, Events2 and scale all divide or multiply by DE, so it has to be set before them.
cox.DE = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * varianceTerm - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
state = -21
GoTo L6
Case -135
cox.K = cox.K1 + cox.KK2
state = -24
GoTo L6
Case -134
cox.Events = cox.Events1 + cox.Events2
state = -17
GoTo L6
Case -133
cox.Events1 = cox.Deviation1 * cox.N1 * cox.DE
state = -18
GoTo L6
Case -132
altHypo = options.AltHypo
state = -240
GoTo L6
Case -131
If altHypo = ConstantTable2.ConstantHashValue(2) Then
GoTo L11
End If
state = -238
GoTo L6
Case -130
cox.Events2 = cox.Deviation2 * cox.N2 * cox.DE
state = -22
GoTo L6
Case -129
' Math.Abs keeps Math.Sqrt from returning NaN when the product is negative, for instance when DE
' is negative.
scale = Math.Sqrt(Math.Abs(p1 * p2 * pooledRate * cox.N / cox.DE))
state = -239
GoTo L6
Case -128
If altHypo = ConstantTable2.ConstantHashValue(1) Then
GoTo L8
End If
state = HypothesisSolverA.MapCodeToValue(113)
GoTo L6
Case -127
' A scale below ConstantKeyValue(5) skips the z step. L14 sets BetaTrial to ConstantKeyValue(0)
' and PowerTrial to ConstantKeyValue(5), then returns without clamping.
If Not (scale >= ConstantTable2.ConstantKeyValue(5)) Then
GoTo L14
End If
state = -20
GoTo L6
Case -126
GoTo L12
End Select
L7:
state = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
GoTo L6
L8:
' Under hypothesis ConstantHashValue(1), the critical value is the quantile at ConstantKeyValue(0)
' minus Alpha, and power grows as logHR0 exceeds logHR1.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
GoTo L10
L9:
stage = stage Xor ConstantTable2.ConstantHashValue(36)
Select Case stage
Case -136
' Example: a difference of 0.3 with scale 10 and ZAlpha 1.2 gives z = 3.0 - 1.2 = 1.8, and
' StandardNormalCdf(1.8) is about 0.964.
zValue = (logHR0 - logHR1) * scale - cox.ZAlpha
stage = -4
GoTo L9
Case -135
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
stage = -1
GoTo L9
Case -134
GoTo L13
End Select
L10:
stage = TrialBoundsThree.GetCaseValue(97)
GoTo L9
L11:
' The quantile is taken at Alpha itself and the effect's sign is reversed, so power grows as
' logHR1 exceeds logHR0.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(cox.Alpha)
zValue = -(logHR0 - logHR1) * scale + cox.ZAlpha
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
GoTo L13
L12:
' Alpha is divided by ConstantKeyValue(8) here. The z value uses the size of the effect term,
' ignoring its sign.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
zValue = Math.Abs(logHR0 - logHR1) * scale - cox.ZAlpha
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
L13:
' PowerTrial is clamped between ConstantKeyValue(5) and ConstantKeyValue(0) before BetaTrial is
' derived from it, so the stored pair stays complementary.
If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
End If
If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
End If
cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
Return
L14:
cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
Return
L15:
phase = 9
GoTo L0
End Sub
''' <summary>
''' Numbering jumps from 14 to 16, so no member has the value 15. N1, N, K and E are each one lower
''' here than in CoxSecondSlots.
''' </summary>
Private Enum CoxFirstSlots As Integer
FirstSlot0 = 0
FirstSlot1 = 1
FirstSlot2 = 2
FirstSlot3 = 3
M1 = 4
FirstSlot5 = 5
M2 = 6
FirstSlot7 = 7
FirstSlot8 = 8
FirstSlot9 = 9
H0 = 10
H1 = 11
FirstSlot12 = 12
FirstSlot13 = 13
FirstSlot14 = 14
N1 = 16
FirstSlot17 = 17
N = 18
K = 19
FirstSlot20 = 20
FirstSlot21 = 21
E = 22
FirstSlot23 = 23
FirstSlot24 = 24
End Enum
''' <summary>
''' Values run without gaps from 0 to 25, and M (24) has no counterpart in CoxFirstSlots.
''' </summary>
Private Enum CoxSecondSlots As Integer
SecondSlot0 = 0
SecondSlot1 = 1
SecondSlot2 = 2
SecondSlot3 = 3
M1 = 4
SecondSlot5 = 5
M2 = 6
SecondSlot7 = 7
SecondSlot8 = 8
SecondSlot9 = 9
H0 = 10
H1 = 11
SecondSlot12 = 12
SecondSlot13 = 13
SecondSlot14 = 14
SecondSlot15 = 15
SecondSlot16 = 16
N1 = 17
SecondSlot18 = 18
N = 19
K = 20
SecondSlot21 = 21
SecondSlot22 = 22
E = 23
M = 24
SecondSlot25 = 25
End Enum
End Module
