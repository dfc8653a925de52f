''' <summary>
''' Reads a grid column into a Cox regression record and computes a normal-approximation power for
''' it, using a loader and a calculator that share the cox record. LoadCoxInputsAlt fills HR0, HR1,
''' COV, M1, M2, K1, K2, Rho, Pev1, Pev2, Alpha and Power, calls
''' SurvivalPowerCalc.SumOfCeilingProducts, and writes KK2, MM2, N1, N2 and N back into the column.
''' ComputeCoxPowerAlt then reads those fields, so it depends on the loader having run on the same
''' record. In both subs, steps are chosen by integer state values XORed with table entries inside
''' Select Case loops, not by text order.
''' </summary>
Module CoxPowerAltCalculator
''' <summary>
''' result and flag are both set to ConstantHashValue(0). A SolveFor equal to ConstantHashValue(1)
''' ends the load with Power and Beta at ConstantKeyValue(11). One equal to ConstantHashValue(12)
''' ends it with K1 at ConstantKeyValue(80). Either exit stops any remaining reads or write-backs.
''' </summary>
Private Sub LoadCoxInputsAlt(ByRef result As Integer, ByRef flag As Integer, ByRef col As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef grid As Double(,), ByRef options As PowerTypes.PASSLogRankType)
Dim solveFor As Integer = 0
Dim state As Integer
Dim stage As Integer
Dim dispatch As Integer
result = ConstantTable2.ConstantHashValue(0)
GoTo L3
L0:
stage = stage Xor ConstantTable2.ConstantHashValue(34)
GoTo L2
L1:
' The outer labels are matched after XOR with ConstantHashValue(34). stage is XORed with the same
' entry at L0 before the inner Select.
dispatch = dispatch Xor ConstantTable2.ConstantHashValue(34)
Select Case dispatch
Case -139
Select Case stage
Case -137
GoTo L4
Case -136
GoTo L5
Case -135
GoTo L6
Case -134
GoTo L7
Case -133
GoTo L8
Case -132
GoTo L9
End Select
' An unmatched stage sets dispatch to -11 at L15 and loops back.
GoTo L15
Case -138
GoTo L3
Case -137
GoTo L0
End Select
L2:
dispatch = SampleSizeCalculator2.SelectConstant(77)
GoTo L1
L3:
stage = Support.ValueSource.SeedKey(90)
dispatch = -12
GoTo L1
L4:
cox.Beta = ConstantTable2.ConstantKeyValue(9)
stage = -1
GoTo L0
L5:
' A Power equal to ConstantKeyValue(9) leaves Beta to be set at L4. Any other Power gives Beta as
' ConstantKeyValue(0) minus Power at L10.
If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then
GoTo L10
End If
stage = -12
GoTo L0
L6:
flag = ConstantTable2.ConstantHashValue(0)
stage = -7
GoTo L0
L7:
cox.AltHypo = options.AltHypo
stage = -8
GoTo L0
L8:
cox.Power = grid(ConstantTable2.ConstantHashValue(1), col)
stage = -5
GoTo L0
L9:
GoTo L11
L10:
cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
L11:
' Both exits of the first loop, via L9 and via L10, pass here, so Alpha is always read before the
' second loop starts.
cox.Alpha = grid(ConstantTable2.ConstantHashValue(2), col)
GoTo L13
L12:
' Each pass XORs state with ConstantHashValue(80), and Case -109 is the normal return.
state = state Xor ConstantTable2.ConstantHashValue(80)
Select Case state
Case -128
grid(ConstantTable2.ConstantHashValue(64), col) = cox.N
state = -244
GoTo L12
Case -127
' A match jumps to L16, which sets K1 and falls through to End Sub, leaving any pending steps
' undone.
If solveFor = ConstantTable2.ConstantHashValue(12) Then
GoTo L16
End If
state = -237
GoTo L12
Case -126
grid(ConstantTable2.ConstantHashValue(68), col) = cox.N2
state = SurvivalSolver.ResolveStatusCode(121)
GoTo L12
Case -125
grid(ConstantTable2.ConstantHashValue(26), col) = cox.N1
state = -254
GoTo L12
Case -124
' KK2, MM2, N1, N2 and N are passed here and later copied into the grid, so the column receives
' their values as they stand after this call.
SurvivalPowerCalc.SumOfCeilingProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
state = -243
GoTo L12
Case -123
cox.Pev1 = grid(ConstantTable2.ConstantHashValue(24), col)
state = -238
GoTo L12
Case -122
cox.M2 = grid(ConstantTable2.ConstantHashValue(8), col)
state = -252
GoTo L12
Case -121
' A match jumps to L14, which overwrites Power and Beta and returns immediately.
If solveFor = ConstantTable2.ConstantHashValue(1) Then
GoTo L14
End If
state = -255
GoTo L12
Case -120
cox.HR1 = grid(ConstantTable2.ConstantHashValue(3), col)
state = -242
GoTo L12
Case -119
cox.K2 = grid(ConstantTable2.ConstantHashValue(15), col)
state = -250
GoTo L12
Case -118
solveFor = options.SolveFor
state = -249
GoTo L12
Case -117
cox.HR0 = grid(ConstantTable2.ConstantHashValue(4), col)
state = -248
GoTo L12
Case -116
cox.COV = grid(ConstantTable2.ConstantHashValue(6), col)
state = -251
GoTo L12
Case -115
grid(ConstantTable2.ConstantHashValue(48), col) = cox.KK2
state = -239
GoTo L12
Case -114
cox.Rho = grid(ConstantTable2.ConstantHashValue(31), col)
state = -246
GoTo L12
Case -113
cox.K1 = grid(ConstantTable2.ConstantHashValue(12), col)
state = -240
GoTo L12
Case -112
cox.M1 = grid(ConstantTable2.ConstantHashValue(7), col)
state = -247
GoTo L12
Case -111
grid(ConstantTable2.ConstantHashValue(18), col) = cox.MM2
state = -253
GoTo L12
Case -110
cox.Pev2 = grid(ConstantTable2.ConstantHashValue(25), col)
state = -245
GoTo L12
Case -109
Return
End Select
L13:
state = SurvivalSolver.ResolveStatusCode(132)
GoTo L12
L14:
cox.Power = ConstantTable2.ConstantKeyValue(11)
cox.Beta = ConstantTable2.ConstantKeyValue(11)
Return
L15:
dispatch = -11
GoTo L1
L16:
cox.K1 = ConstantTable2.ConstantKeyValue(80)
End Sub
''' <summary>
''' Produces PowerTrial and BetaTrial and also stores Deviation1, Deviation2, Deviation, DE, event
''' counts, K and ZAlpha. p1 is N1 over N, and p2 is ConstantKeyValue(0) minus p1. These fractions
''' weight the two deviations, and the hypothesis code picks both logHR0 and the z formula.
''' </summary>
Private Sub ComputeCoxPowerAlt(ByRef cox As PowerTypes.CoxRegType, ByRef options As PowerTypes.PASSLogRankType)
Dim p2 As Double = 0
Dim logHR1 As Double = 0
Dim pooledRate As Double = 0
Dim logHR0 As Double = 0
Dim scale As Double = 0
Dim zValue As Double = 0
Dim altHypo As Integer = 0
' Evaluated at declaration, so N1 and N must already be set on entry.
Dim p1 As Double = cox.N1 / cox.N
Dim varianceTerm As Double
Dim hypo As Integer
Dim state As Integer
Dim phase As Integer
Dim stage As Integer
Dim outsideRange As Integer
GoTo L1
L0:
phase = phase Xor ConstantTable2.ConstantHashValue(39)
Select Case phase
Case -134
' An HR1 not above ConstantKeyValue(5) gets logHR1 = ConstantKeyValue(0) at L2 and bypasses
' Math.Log entirely.
If Not (cox.HR1 > ConstantTable2.ConstantKeyValue(5)) Then
GoTo L2
End If
GoTo L15
Case -133
logHR1 = Math.Log(cox.HR1)
phase = -246
GoTo L0
Case -132
cox.Deviation = p1 * cox.Deviation1 + p2 * cox.Deviation2
phase = -9
GoTo L0
Case -131
pooledRate = p1 * cox.Deviation1 + p2 * cox.Deviation2
phase = -14
GoTo L0
Case -130
p2 = ConstantTable2.ConstantKeyValue(0) - p1
phase = -247
GoTo L0
Case -129
logHR1 = ConstantTable2.ConstantKeyValue(5)
phase = -11
GoTo L0
Case -128
cox.Deviation2 = cox.Pev2
phase = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
GoTo L0
Case -127
cox.Deviation1 = cox.Pev1
phase = -248
GoTo L0
Case -126
GoTo L3
End Select
L1:
phase = SampleSizeCalculator2.SelectConstant(77)
GoTo L0
L2:
logHR1 = ConstantTable2.ConstantKeyValue(0)
L3:
' logHR0 is initialised to 0 and stays 0 for an AltHypo that is neither ConstantHashValue(1) nor
' ConstantHashValue(2).
hypo = options.AltHypo
If hypo <> ConstantTable2.ConstantHashValue(1) Then
If hypo = ConstantTable2.ConstantHashValue(2) Then
GoTo L4
End If
GoTo L5
End If
' Under hypothesis ConstantHashValue(1), outsideRange 0 picks the log of ConstantKeyValue(83).
' Otherwise an HR0 above ConstantKeyValue(0) picks the log of ConstantKeyValue(82), and any
' remaining HR0 uses its own log.
If cox.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (cox.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
outsideRange = 0
Else
outsideRange = 1
End If
If outsideRange = 0 Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(83))
GoTo L5
End If
If cox.HR0 > ConstantTable2.ConstantKeyValue(0) Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(82))
GoTo L5
End If
logHR0 = Math.Log(cox.HR0)
GoTo L5
L4:
' Under hypothesis ConstantHashValue(2), an HR0 above ConstantKeyValue(0) uses its own log.
' Otherwise outsideRange picks the log of ConstantKeyValue(82) or the negated log of HR0.
If cox.HR0 > ConstantTable2.ConstantKeyValue(0) Then
logHR0 = Math.Log(cox.HR0)
Else
If cox.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (cox.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
outsideRange = 0
Else
outsideRange = 1
End If
If outsideRange = 0 Then
logHR0 = Math.Log(ConstantTable2.ConstantKeyValue(82))
Else
logHR0 = -Math.Log(cox.HR0)
End If
End If
L5:
' varianceTerm is the K-weighted mean of M1 and MM2. For example, K1 = 20, M1 = 5, KK2 = 20 and
' MM2 = 9 give (100 + 180) / 40 = 7.
varianceTerm = (cox.K1 * cox.M1 + cox.KK2 * cox.MM2) / (cox.K1 + cox.KK2)
GoTo L7
L6:
state = state Xor ConstantTable2.ConstantHashValue(190)
Select Case state
Case 144
' The absolute value stops Math.Sqrt from yielding NaN when the product is negative, such as when
' DE is negative.
scale = Math.Sqrt(Math.Abs(p1 * p2 * pooledRate * cox.N / cox.DE))
state = ConstantTable2.ConstantHashValue(68)
GoTo L6
Case 145
If altHypo = ConstantTable2.ConstantHashValue(1) Then
GoTo L8
End If
state = 28
GoTo L6
Case 146
cox.Events = cox.Events1 + cox.Events2
state = 25
GoTo L6
Case 147
cox.Events1 = cox.Deviation1 * cox.N1 * cox.DE
state = 31
GoTo L6
Case 148
altHypo = options.AltHypo
state = 24
GoTo L6
Case 149
If altHypo = ConstantTable2.ConstantHashValue(2) Then
GoTo L11
End If
state = 19
GoTo L6
Case 150
cox.Events2 = cox.Deviation2 * cox.N2 * cox.DE
state = 27
GoTo L6
Case 151
' DE scales both event counts and divides inside scale, so those steps rely on it being computed
' first.
cox.DE = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * varianceTerm - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
state = 26
GoTo L6
Case 152
' Too small a scale sets BetaTrial to ConstantKeyValue(0) and PowerTrial to ConstantKeyValue(5) at
' L14, then returns before clamping.
If Not (scale >= ConstantTable2.ConstantKeyValue(5)) Then
GoTo L14
End If
state = 29
GoTo L6
Case 153
cox.K = cox.K1 + cox.KK2
state = 30
GoTo L6
Case 154
GoTo L12
End Select
L7:
state = ConstantTable2.ConstantHashValue(26)
GoTo L6
L8:
' For hypothesis ConstantHashValue(1), the quantile is taken at ConstantKeyValue(0) minus Alpha.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
GoTo L10
L9:
stage = stage Xor ConstantTable2.ConstantHashValue(28)
Select Case stage
Case 144
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
stage = 2
GoTo L9
Case 145
' Example: a difference of 0.2 with scale 15 and ZAlpha 1.6 gives z = 3.0 - 1.6 = 1.4, and
' StandardNormalCdf(1.4) is about 0.919.
zValue = (logHR0 - logHR1) * scale - cox.ZAlpha
stage = 0
GoTo L9
Case 146
GoTo L13
End Select
L10:
stage = ConstantTable2.ConstantHashValue(1)
GoTo L9
L11:
' For hypothesis ConstantHashValue(2), the quantile is at Alpha and the effect's sign is flipped
' before adding ZAlpha.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(cox.Alpha)
zValue = -(logHR0 - logHR1) * scale + cox.ZAlpha
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
GoTo L13
L12:
' The two-sided z value uses the absolute difference of logHR0 and logHR1.
cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
zValue = Math.Abs(logHR0 - logHR1) * scale - cox.ZAlpha
cox.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
L13:
' Clamping keeps PowerTrial between ConstantKeyValue(5) and ConstantKeyValue(0), and BetaTrial is
' derived afterwards so the two agree.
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
phase = -13
GoTo L0
End Sub
''' <summary>
''' No member has the value 15, since numbering goes from 14 straight to 16.
''' </summary>
Private Enum CoxThirdSlots As Integer
ThirdSlot0 = 0
ThirdSlot1 = 1
ThirdSlot2 = 2
ThirdSlot3 = 3
M1 = 4
ThirdSlot5 = 5
M2 = 6
ThirdSlot7 = 7
ThirdSlot8 = 8
ThirdSlot9 = 9
H0 = 10
H1 = 11
ThirdSlot12 = 12
ThirdSlot13 = 13
ThirdSlot14 = 14
N1 = 16
ThirdSlot17 = 17
N = 18
K = 19
ThirdSlot20 = 20
ThirdSlot21 = 21
E = 22
ThirdSlot23 = 23
ThirdSlot24 = 24
End Enum
''' <summary>
''' Values run from 0 to 25 without gaps, and M takes 24.
''' </summary>
Private Enum CoxFourthSlots As Integer
FourthSlot0 = 0
FourthSlot1 = 1
FourthSlot2 = 2
FourthSlot3 = 3
M1 = 4
FourthSlot5 = 5
M2 = 6
FourthSlot7 = 7
FourthSlot8 = 8
FourthSlot9 = 9
H0 = 10
H1 = 11
FourthSlot12 = 12
FourthSlot13 = 13
FourthSlot14 = 14
FourthSlot15 = 15
FourthSlot16 = 16
N1 = 17
FourthSlot18 = 18
N = 19
K = 20
FourthSlot21 = 21
FourthSlot22 = 22
E = 23
M = 24
FourthSlot25 = 25
End Enum
End Module
