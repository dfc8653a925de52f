''' <summary>
''' Estimates power for the gap between two values, L1 and L2, from one column of a numeric grid,
''' with the CREvRtType record as the shared state. LoadInput copies alpha, power, L1, the rate-type
''' input, Ki, M and CVM from fixed grid rows into calc and criteria. It derives Beta, L2, Diff,
''' Ratio, K, N1 and N, and writes the corrected and derived values back into that column.
''' ComputePower reads L1, L2, Ki, M, CVM, Alpha and AltHypo from calc and sets PowerTrial and
''' BetaTrial. Both methods run as dispatch loops: a state integer is Xor-combined with a table
''' value, and the matching case does one step and picks the next state.
''' </summary>
Module CrEventPanelSolver
	''' <summary>
	''' Builds zStat = √|numerator / variance|, subtracts a StandardNormalQuantile at an Alpha-based
	''' level, and stores StandardNormalCdf of the result as PowerTrial, with BetaTrial =
	''' ConstantKeyValue(0) − PowerTrial. AltHypo picks the level, and a variance that fails the
	''' ConstantKeyValue(5) check skips both normal functions.
	''' </summary>
	Private Sub ComputePower(ByRef calc As PowerTypes.CREvRtType, ByRef panel As PASS_2025.PanelFrm)
		Dim variance As Double, zStat As Double
		Dim altHypo As Integer
		Dim numerator As Double = (calc.Ki - ConstantTable2.ConstantKeyValue(8)) * (calc.L1 - calc.L2) * (calc.L1 - calc.L2)
		Dim zTwoSided As Double, alphaWork As Double, zOneSided As Double
		Dim state1 As Integer, state2 As Integer, state3 As Integer
		GoTo Step1
Step0:
		' Each pass Xor-combines state1 with a table value and runs the matching case, whose
		' literal assignment fixes the next step. An unmatched value falls out of the Select into
		' Step1, which reloads state1 and restarts the loop, so editing any literal or table index
		' reroutes the calculation.
		state1 = state1 Xor ConstantTable2.ConstantHashValue(53)
		Select Case state1
			Case -179
				' altHypo − ConstantHashValue(1) lying in 0 To ConstantHashValue(1) means AltHypo
				' lies between ConstantHashValue(1) and twice that value. Those values use the
				' full Alpha in Step2; the rest continue through Step9 back into the loop.
				Select Case altHypo - ConstantTable2.ConstantHashValue(1)
					Case 0 To ConstantTable2.ConstantHashValue(1)
						GoTo Step2
				End Select
				GoTo Step9
			Case -178
				' Written as Not (variance > …) so that a NaN variance, which fails every
				' comparison, also reaches the Step8 fallback instead of being divided into the
				' numerator.
				If Not (variance > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step8
				End If
				state1 = -3
				GoTo Step0
			Case -177
				altHypo = calc.AltHypo
				state1 = -29
				GoTo Step0
			Case -176
				' Two L·(ConstantKeyValue(0) − L)/M terms, one per value, plus CVM²·(L1² + L2²). A
				' CVM of 0 leaves only the M-scaled terms, and an M of 0 makes those terms
				' infinite or NaN.
				variance = calc.L1 * (ConstantTable2.ConstantKeyValue(0) - calc.L1) / calc.M + calc.L2 * (ConstantTable2.ConstantKeyValue(0) - calc.L2) / calc.M + calc.CVM * calc.CVM * (calc.L1 * calc.L1 + calc.L2 * calc.L2)
				state1 = -32
				GoTo Step0
			Case -175
				zStat = Math.Sqrt(Math.Abs(zStat))
				state1 = -31
				GoTo Step0
			Case -174
				If altHypo = ConstantTable2.ConstantHashValue(12) Then
					GoTo Step5
				End If
				state1 = -6
				GoTo Step0
			Case -173
				zStat = numerator / variance
				state1 = -1
				GoTo Step0
			Case -172
				Exit Sub
		End Select
Step1:
		state1 = SampleSizeCalculator2.SelectConstant(70)
		GoTo Step0
Step2:
		alphaWork = ConstantTable2.ConstantKeyValue(0) - calc.Alpha
		zTwoSided = zStat - ApproximationMath.StandardNormalQuantile(alphaWork)
		GoTo Step4
Step3:
		state2 = state2 Xor ConstantTable2.ConstantHashValue(636)
		Select Case state2
			Case -174
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial
				state2 = -28
				GoTo Step3
			Case -173
				calc.PowerTrial = ApproximationMath.StandardNormalCdf(zTwoSided)
				state2 = -30
				GoTo Step3
			Case -172
				Exit Sub
		End Select
Step4:
		state2 = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
		GoTo Step3
Step5:
		alphaWork = ConstantTable2.ConstantKeyValue(0) - calc.Alpha / ConstantTable2.ConstantKeyValue(8)
		zOneSided = zStat - ApproximationMath.StandardNormalQuantile(alphaWork)
		GoTo Step7
Step6:
		state3 = state3 Xor ConstantTable2.ConstantHashValue(49)
		Select Case state3
			Case -173
				calc.PowerTrial = ApproximationMath.StandardNormalCdf(zOneSided)
				state3 = -1
				GoTo Step6
			Case -172
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial
				state3 = -2
				GoTo Step6
			Case -171
				Exit Sub
		End Select
Step7:
		state3 = SampleSizeCalculator2.SelectConstant(84)
		GoTo Step6
Step8:
		calc.BetaTrial = ConstantTable2.ConstantKeyValue(0)
		calc.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		Exit Sub
Step9:
		state1 = -4
		GoTo Step0
	End Sub

	''' <summary>
	''' Fills calc and criteria from one grid column and writes corrected and derived values back to
	''' it; grid is an array passed ByRef, so every write lands in the caller's array. status and
	''' warning get ConstantHashValue(0), and resultA and resultB get ConstantKeyValue(9).
	''' </summary>
	Private Sub LoadInput(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef calc As PowerTypes.CREvRtType, ByRef grid As Double(,), ByRef criteria As PowerTypes.CRERType)
		Dim work1 As Double, work2 As Double, work3 As Double
		Dim rateType As Integer
		Dim state2 As Integer, state1 As Integer
		Dim state3 As Integer
		status = ConstantTable2.ConstantHashValue(0)
		GoTo Step1
Step0:
		state1 = state1 Xor ConstantTable2.ConstantHashValue(61)
		Select Case state1
			Case -175
				calc.Alpha = grid(ConstantTable2.ConstantHashValue(15), column)
				GoTo Step9
			Case -174
				calc.RateType = criteria.RateType
				state1 = SampleSizeCalculator2.SelectConstant(81)
				GoTo Step0
			Case -173
				grid(ConstantTable2.ConstantHashValue(4), column) = calc.Beta
				state1 = -23
				GoTo Step0
			Case -172
				calc.Power = grid(ConstantTable2.ConstantHashValue(8), column)
				state1 = -26
				GoTo Step0
			Case -171
				warning = ConstantTable2.ConstantHashValue(0)
				state1 = -29
				GoTo Step0
			Case -170
				calc.Beta = ConstantTable2.ConstantKeyValue(0) - calc.Power
				state1 = -30
				GoTo Step0
			Case -169
				' Normally Beta = ConstantKeyValue(0) − Power, also written to row
				' ConstantHashValue(4). A Power equal to ConstantKeyValue(9) goes to Step2
				' instead, which stores ConstantKeyValue(9) as Beta in both places and falls
				' through into Step3.
				If calc.Power = ConstantTable2.ConstantKeyValue(9) Then
					GoTo Step2
				End If
				state1 = -25
				GoTo Step0
			Case -168
				GoTo Step3
		End Select
Step1:
		state1 = SampleSizeCalculator2.SelectConstant(73)
		GoTo Step0
Step2:
		calc.Beta = ConstantTable2.ConstantKeyValue(9)
		grid(ConstantTable2.ConstantHashValue(4), column) = ConstantTable2.ConstantKeyValue(9)
Step3:
		calc.L1 = grid(ConstantTable2.ConstantHashValue(1), column)
		' L1 below ConstantKeyValue(5) becomes its absolute value, and L1 equal to
		' ConstantKeyValue(5) becomes ConstantKeyValue(53). Each correction is written back, so
		' the grid holds the L1 actually used.
		If calc.L1 < ConstantTable2.ConstantKeyValue(5) Then
			calc.L1 = Math.Abs(calc.L1)
			grid(ConstantTable2.ConstantHashValue(1), column) = calc.L1
		ElseIf calc.L1 = ConstantTable2.ConstantKeyValue(5) Then
			calc.L1 = ConstantTable2.ConstantKeyValue(53)
			grid(ConstantTable2.ConstantHashValue(1), column) = calc.L1
		End If
		rateType = calc.RateType
		' The offset selects which of L2 (0), Diff (1) or Ratio (2) is the input; the other two
		' follow from it and L1. With L1 0.2, an L2 of 0.3 or a Diff of 0.1 gives Ratio 1.5, and a
		' Ratio of 1.5 gives L2 of about 0.3 and Diff of 0.1. Any other offset matches no case and
		' leaves the L2, Diff and Ratio already in calc, which Step6 still writes to the grid.
		Select Case rateType - ConstantTable2.ConstantHashValue(2)
			Case 0
				calc.L2 = grid(ConstantTable2.ConstantHashValue(2), column)
				GoTo Step5
Step4:
				state3 = state3 Xor ConstantTable2.ConstantHashValue(208)
				Select Case state3
					Case 179
						calc.Ratio = calc.L2 / calc.L1
						state3 = 6
						GoTo Step4
					Case 180
						calc.Diff = calc.L2 - calc.L1
						state3 = 0
						GoTo Step4
					Case 181
						GoTo Step6
				End Select
Step5:
				state3 = ConstantTable2.ConstantHashValue(6)
				GoTo Step4
			Case 1
				calc.Diff = grid(ConstantTable2.ConstantHashValue(12), column)
				If calc.Diff = ConstantTable2.ConstantKeyValue(5) Then
					calc.Diff = ConstantTable2.ConstantKeyValue(53)
				End If
				calc.L2 = calc.L1 + calc.Diff
				calc.Ratio = calc.L2 / calc.L1
			Case 2
				calc.Ratio = grid(ConstantTable2.ConstantHashValue(7), column)
				If calc.Ratio = ConstantTable2.ConstantKeyValue(0) Then
					calc.Ratio = ConstantTable2.ConstantKeyValue(297)
				ElseIf calc.Ratio < ConstantTable2.ConstantKeyValue(5) Then
					calc.Ratio = Math.Abs(calc.Ratio)
				ElseIf calc.Ratio = ConstantTable2.ConstantKeyValue(5) Then
					calc.Ratio = ConstantTable2.ConstantKeyValue(53)
				End If
				calc.L2 = calc.L1 * calc.Ratio
				calc.Diff = calc.L2 - calc.L1
		End Select
Step6:
		grid(ConstantTable2.ConstantHashValue(2), column) = calc.L2
		GoTo Step8
Step7:
		state2 = state2 Xor ConstantTable2.ConstantHashValue(49)
		Select Case state2
			Case 179
				calc.AltHypo = criteria.AltHypo
				state2 = 31
				GoTo Step7
			Case 180
				criteria.Active = ConstantTable2.ConstantHashValue(1)
				state2 = ConstantTable2.ConstantHashValue(816)
				GoTo Step7
			Case 181
				grid(ConstantTable2.ConstantHashValue(12), column) = calc.Diff
				state2 = 20
				GoTo Step7
			Case 182
				criteria.PowerTrial = ConstantTable2.ConstantKeyValue(5)
				state2 = 23
				GoTo Step7
			Case 183
				calc.K = calc.Ki + calc.Ki
				state2 = 21
				GoTo Step7
			Case 184
				' Receives Ki, K = Ki + Ki and M. The N1 and N fields passed here are the ones
				' cases 187 and 194 store in rows ConstantHashValue(3) and ConstantHashValue(31).
				SurvivalPowerCalc.SumOfCeilingProducts(calc.Ki, ConstantTable2.ConstantKeyValue(49), work1, calc.K, calc.M, ConstantTable2.ConstantKeyValue(49), work2, calc.N1, work3, calc.N)
				state2 = 28
				GoTo Step7
			Case 185
				calc.CVM = grid(ConstantTable2.ConstantHashValue(25), column)
				state2 = 17
				GoTo Step7
			Case 186
				calc.Ki = grid(ConstantTable2.ConstantHashValue(6), column)
				state2 = 22
				GoTo Step7
			Case 187
				grid(ConstantTable2.ConstantHashValue(3), column) = calc.N1
				state2 = 105
				GoTo Step7
			Case 188
				resultA = ConstantTable2.ConstantKeyValue(9)
				state2 = 106
				GoTo Step7
			Case 189
				calc.M = grid(ConstantTable2.ConstantHashValue(24), column)
				state2 = 19
				GoTo Step7
			Case 190
				grid(ConstantTable2.ConstantHashValue(48), column) = calc.K
				state2 = 16
				GoTo Step7
			Case 191
				grid(ConstantTable2.ConstantHashValue(7), column) = calc.Ratio
				state2 = 18
				GoTo Step7
			Case 192
				criteria.ActAlpha = ConstantTable2.ConstantKeyValue(5)
				state2 = 29
				GoTo Step7
			Case 193
				resultB = ConstantTable2.ConstantKeyValue(9)
				state2 = 104
				GoTo Step7
			Case 194
				grid(ConstantTable2.ConstantHashValue(31), column) = calc.N
				GoTo Step10
			Case 195
				Exit Sub
		End Select
Step8:
		state2 = ConstantTable2.ConstantHashValue(107)
		GoTo Step7
Step9:
		state1 = -27
		GoTo Step0
Step10:
		state2 = 24
		GoTo Step7
	End Sub
End Module
