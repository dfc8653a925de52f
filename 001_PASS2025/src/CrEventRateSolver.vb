''' <summary>
''' Computes a power value for the difference between L1 and L2, using a variance of (L1 + L2)/M
''' plus CVM²·(L1² + L2²), with the CREvRtType record shared by both methods. LoadInput fills calc
''' from one grid column, corrects L1, and derives L2, Diff and Ratio according to RateType. It also
''' computes K, N1 and N and writes these values back to the column. ComputePower reads the filled
''' fields and writes PowerTrial and BetaTrial. In both methods control moves through Xor-driven
''' state dispatch, with each case doing one step.
''' </summary>
Module CrEventRateSolver
	''' <summary>
	''' zStat = √|(Ki − ConstantKeyValue(8))·(L1 − L2)² / variance|. PowerTrial is StandardNormalCdf
	''' of zStat minus a StandardNormalQuantile, and BetaTrial is ConstantKeyValue(0) − PowerTrial.
	''' With L1 0.2 and L2 0.3, the M part of the variance is 0.5/M.
	''' </summary>
	Private Sub ComputePower(ByRef calc As PowerTypes.CREvRtType, ByRef panel As PASS_2025.PanelFrm)
		Dim variance As Double, zStat As Double
		Dim altHypo As Integer
		Dim numerator As Double = (calc.Ki - ConstantTable2.ConstantKeyValue(8)) * (calc.L1 - calc.L2) * (calc.L1 - calc.L2)
		Dim zTwoSided As Double, alphaWork As Double, zOneSided As Double
		Dim state1 As Integer, state2 As Integer, state3 As Integer
		GoTo Step1
Step0:
		' When the Xor result matches no case, the Select ends and Step1 reloads state1 from
		' SelectConstant(81), restarting the loop. Otherwise each case's literal state chooses the
		' next step.
		state1 = state1 Xor ConstantTable2.ConstantHashValue(633)
		Select Case state1
			Case -172
				zStat = Math.Sqrt(Math.Abs(zStat))
				GoTo Step9
			Case -171
				If altHypo = ConstantTable2.ConstantHashValue(12) Then
					GoTo Step5
				End If
				state1 = -20
				GoTo Step0
			Case -170
				altHypo = calc.AltHypo
				state1 = -17
				GoTo Step0
			Case -169
				variance = (calc.L1 + calc.L2) / calc.M + calc.CVM * calc.CVM * (calc.L1 * calc.L1 + calc.L2 * calc.L2)
				state1 = -19
				GoTo Step0
			Case -168
				' AltHypo between ConstantHashValue(1) and twice that value uses the full Alpha in
				' Step2. AltHypo equal to ConstantHashValue(12) uses Alpha / ConstantKeyValue(8)
				' in Step5.
				Select Case altHypo - ConstantTable2.ConstantHashValue(1)
					Case 0 To ConstantTable2.ConstantHashValue(1)
						GoTo Step2
				End Select
				state1 = -30
				GoTo Step0
			Case -167
				zStat = numerator / variance
				state1 = -29
				GoTo Step0
			Case -166
				' Sends a variance not above ConstantKeyValue(5), NaN included, to Step8, which
				' ends the method with table values in both trial fields.
				If Not (variance > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step8
				End If
				state1 = -18
				GoTo Step0
			Case -165
				Exit Sub
		End Select
Step1:
		state1 = SampleSizeCalculator2.SelectConstant(81)
		GoTo Step0
Step2:
		alphaWork = ConstantTable2.ConstantKeyValue(0) - calc.Alpha
		zTwoSided = zStat - ApproximationMath.StandardNormalQuantile(alphaWork)
		GoTo Step4
Step3:
		state2 = state2 Xor ConstantTable2.ConstantHashValue(636)
		Select Case state2
			Case -179
				calc.PowerTrial = ApproximationMath.StandardNormalCdf(zTwoSided)
				state2 = -2
				GoTo Step3
			Case -178
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial
				state2 = -1
				GoTo Step3
			Case -177
				Exit Sub
		End Select
Step4:
		state2 = TrialBoundsThree.GetCaseValue(97)
		GoTo Step3
Step5:
		alphaWork = ConstantTable2.ConstantKeyValue(0) - calc.Alpha / ConstantTable2.ConstantKeyValue(8)
		zOneSided = zStat - ApproximationMath.StandardNormalQuantile(alphaWork)
		GoTo Step7
Step6:
		state3 = state3 Xor ConstantTable2.ConstantHashValue(191)
		Select Case state3
			Case 171
				calc.PowerTrial = ApproximationMath.StandardNormalCdf(zOneSided)
				state3 = 24
				GoTo Step6
			Case 172
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial
				state3 = 25
				GoTo Step6
			Case 173
				Exit Sub
		End Select
Step7:
		state3 = ConstantTable2.ConstantHashValue(9)
		GoTo Step6
Step8:
		calc.BetaTrial = ConstantTable2.ConstantKeyValue(0)
		calc.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		Exit Sub
Step9:
		state1 = -31
		GoTo Step0
	End Sub

	''' <summary>
	''' Loads one grid column into calc and criteria and writes the L1 corrections, L2, Diff, Ratio,
	''' K, N1, N and Beta back into it. Because grid is an array passed ByRef, the caller's array
	''' changes.
	''' </summary>
	Private Sub LoadInput(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef calc As PowerTypes.CREvRtType, ByRef grid As Double(,), ByRef criteria As PowerTypes.CRERType)
		Dim work1 As Double, work2 As Double, work3 As Double
		Dim rateType As Integer
		Dim state2 As Integer, state1 As Integer
		Dim state3 As Integer
		status = ConstantTable2.ConstantHashValue(0)
		GoTo Step1
Step0:
		state1 = state1 Xor ConstantTable2.ConstantHashValue(208)
		Select Case state1
			Case 181
				warning = ConstantTable2.ConstantHashValue(0)
				GoTo Step9
			Case 182
				calc.Alpha = grid(ConstantTable2.ConstantHashValue(15), column)
				state1 = 11
				GoTo Step0
			Case 183
				' A Power equal to ConstantKeyValue(9) skips Beta = ConstantKeyValue(0) − Power.
				' Step2 instead stores ConstantKeyValue(9) as Beta and falls into Step3.
				If calc.Power = ConstantTable2.ConstantKeyValue(9) Then
					GoTo Step2
				End If
				state1 = 9
				GoTo Step0
			Case 184
				calc.Power = grid(ConstantTable2.ConstantHashValue(8), column)
				state1 = 4
				GoTo Step0
			Case 185
				grid(ConstantTable2.ConstantHashValue(4), column) = calc.Beta
				state1 = 15
				GoTo Step0
			Case 186
				calc.Beta = ConstantTable2.ConstantKeyValue(0) - calc.Power
				state1 = ConstantTable2.ConstantHashValue(4)
				GoTo Step0
			Case 187
				calc.RateType = criteria.RateType
				state1 = 5
				GoTo Step0
			Case 188
				GoTo Step3
		End Select
Step1:
		state1 = ConstantTable2.ConstantHashValue(8)
		GoTo Step0
Step2:
		calc.Beta = ConstantTable2.ConstantKeyValue(9)
		grid(ConstantTable2.ConstantHashValue(4), column) = ConstantTable2.ConstantKeyValue(9)
Step3:
		calc.L1 = grid(ConstantTable2.ConstantHashValue(1), column)
		If calc.L1 < ConstantTable2.ConstantKeyValue(5) Then
			calc.L1 = Math.Abs(calc.L1)
			grid(ConstantTable2.ConstantHashValue(1), column) = calc.L1
		ElseIf calc.L1 = ConstantTable2.ConstantKeyValue(5) Then
			calc.L1 = ConstantTable2.ConstantKeyValue(53)
			grid(ConstantTable2.ConstantHashValue(1), column) = calc.L1
		End If
		rateType = calc.RateType
		' The offset picks the input: 0 reads L2, 1 reads Diff and 2 reads Ratio. For example, L1
		' 0.4 with Diff 0.2 gives L2 of about 0.6 and Ratio of about 1.5. An offset outside 0 to 2
		' leaves L2, Diff and Ratio as calc already had them.
		Select Case rateType - ConstantTable2.ConstantHashValue(2)
			Case 0
				calc.L2 = grid(ConstantTable2.ConstantHashValue(2), column)
				GoTo Step5
Step4:
				state3 = state3 Xor ConstantTable2.ConstantHashValue(637)
				Select Case state3
					Case 182
						calc.Ratio = calc.L2 / calc.L1
						state3 = 0
						GoTo Step4
					Case 183
						calc.Diff = calc.L2 - calc.L1
						state3 = 14
						GoTo Step4
					Case 184
						GoTo Step6
				End Select
Step5:
				state3 = ConstantTable2.ConstantHashValue(67)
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
				' Checked in order, and only the first match applies: ConstantKeyValue(0) becomes
				' ConstantKeyValue(297), a Ratio below ConstantKeyValue(5) becomes its absolute
				' value, and a Ratio equal to ConstantKeyValue(5) becomes ConstantKeyValue(53).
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
		state2 = state2 Xor ConstantTable2.ConstantHashValue(61)
		Select Case state2
			Case 175
				criteria.Active = ConstantTable2.ConstantHashValue(1)
				state2 = 13
				GoTo Step7
			Case 176
				grid(ConstantTable2.ConstantHashValue(3), column) = calc.N1
				state2 = 5
				GoTo Step7
			Case 177
				grid(ConstantTable2.ConstantHashValue(7), column) = calc.Ratio
				state2 = 8
				GoTo Step7
			Case 178
				resultA = ConstantTable2.ConstantKeyValue(9)
				state2 = ConstantTable2.ConstantHashValue(4)
				GoTo Step7
			Case 179
				grid(ConstantTable2.ConstantHashValue(12), column) = calc.Diff
				state2 = 0
				GoTo Step7
			Case 180
				grid(ConstantTable2.ConstantHashValue(31), column) = calc.N
				state2 = 6
				GoTo Step7
			Case 181
				grid(ConstantTable2.ConstantHashValue(48), column) = calc.K
				state2 = 1
				GoTo Step7
			Case 182
				' K is twice Ki, so Ki 12 gives K 24. K, Ki and M go to SumOfCeilingProducts,
				' whose N1 and N fields end up in rows ConstantHashValue(3) and
				' ConstantHashValue(31).
				calc.K = calc.Ki + calc.Ki
				state2 = 4
				GoTo Step7
			Case 183
				calc.AltHypo = criteria.AltHypo
				state2 = 30
				GoTo Step7
			Case 184
				criteria.PowerTrial = ConstantTable2.ConstantKeyValue(5)
				state2 = 3
				GoTo Step7
			Case 185
				calc.CVM = grid(ConstantTable2.ConstantHashValue(25), column)
				state2 = 12
				GoTo Step7
			Case 186
				calc.M = grid(ConstantTable2.ConstantHashValue(24), column)
				state2 = 15
				GoTo Step7
			Case 187
				resultB = ConstantTable2.ConstantKeyValue(9)
				state2 = 14
				GoTo Step7
			Case 188
				criteria.ActAlpha = ConstantTable2.ConstantKeyValue(5)
				state2 = 9
				GoTo Step7
			Case 189
				calc.Ki = grid(ConstantTable2.ConstantHashValue(6), column)
				state2 = 11
				GoTo Step7
			Case 190
				SurvivalPowerCalc.SumOfCeilingProducts(calc.Ki, ConstantTable2.ConstantKeyValue(49), work1, calc.K, calc.M, ConstantTable2.ConstantKeyValue(49), work2, calc.N1, work3, calc.N)
				GoTo Step10
			Case 191
				Exit Sub
		End Select
Step8:
		state2 = ConstantTable2.ConstantHashValue(2)
		GoTo Step7
Step9:
		state1 = 8
		GoTo Step0
Step10:
		state2 = 7
		GoTo Step7
	End Sub
End Module
