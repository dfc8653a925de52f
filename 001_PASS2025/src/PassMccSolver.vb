''' <summary>
''' Solves for one of four unknowns (ratio, sample size, power or alpha) from the others. The
''' formula is built on log(ratio)², the factor proportion·(ConstantKeyValue(0) −
''' proportion)·(ConstantKeyValue(0) − rSquared), and the group term groupA·groupB/(groupA +
''' groupB). LoadInput copies the inputs from fixed rows of one grid column into ByRef variables;
''' each solver takes them ByRef and overwrites only its own target. Each solver first requires
''' groupA and groupB above ConstantKeyValue(5), and otherwise sets its target to
''' ConstantKeyValue(9). The calculations run as dispatch loops of Xor-combined state integers, each
''' case doing one step.
''' </summary>
Module PassMccSolver
	''' <summary>
	''' Reads sampleSize, alpha, rSquared, proportion, ratio, power, beta and sides from grid rows
	''' into the ByRef outputs, and sets status and warning to ConstantHashValue(0) and resultA and
	''' resultB to ConstantKeyValue(9). beta comes from its own row instead of being derived from
	''' power, and the grid is only read here.
	''' </summary>
	Private Sub LoadInput(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef beta As Double, ByRef sides As Double, ByRef proportion As Double, ByRef rSquared As Double, ByRef ratio As Double, ByRef power As Double, ByRef grid As Double(,), ByRef spareA As Double, ByRef spareB As Double, ByRef settings As PowerTypes.PASSMCCType)
		Dim state3 As Integer, state1 As Integer
		Dim state2 As Integer
		status = ConstantTable2.ConstantHashValue(0)
		GoTo Step3
Step0:
		state1 = state1 Xor ConstantTable2.ConstantHashValue(681)
		GoTo Step2
Step1:
		state2 = state2 Xor ConstantTable2.ConstantHashValue(681)
		Select Case state2
			Case -182
				Select Case state1
					Case 184
						GoTo Step4
					Case 185
						GoTo Step5
					Case 186
						GoTo Step6
					Case 187
						GoTo Step7
				End Select
				GoTo Step11
			Case -181
				GoTo Step3
			Case -180
				GoTo Step0
		End Select
Step2:
		state2 = TrialBoundsThree.GetCaseValue(87)
		GoTo Step1
Step3:
		state1 = ConstantTable2.ConstantHashValue(31)
		state2 = -6
		GoTo Step1
Step4:
		sampleSize = grid(ConstantTable2.ConstantHashValue(15), column)
		state1 = ConstantTable2.ConstantHashValue(67)
		GoTo Step0
Step5:
		' A sampleSize above ConstantKeyValue(5) jumps straight to reading alpha; any other value
		' returns to the dispatcher. Step7, which replaces sampleSize with ConstantKeyValue(47),
		' falls through into that same read.
		If Not (sampleSize <= ConstantTable2.ConstantKeyValue(5)) Then
			GoTo Step8
		End If
		state1 = 13
		GoTo Step0
Step6:
		warning = ConstantTable2.ConstantHashValue(0)
		state1 = 14
		GoTo Step0
Step7:
		sampleSize = ConstantTable2.ConstantKeyValue(47)
Step8:
		alpha = grid(ConstantTable2.ConstantHashValue(6), column)
		GoTo Step10
Step9:
		state3 = state3 Xor ConstantTable2.ConstantHashValue(681)
		Select Case state3
			Case -177
				rSquared = grid(ConstantTable2.ConstantHashValue(7), column)
				state3 = -27
				GoTo Step9
			Case -176
				proportion = grid(ConstantTable2.ConstantHashValue(12), column)
				state3 = -7
				GoTo Step9
			Case -175
				resultB = ConstantTable2.ConstantKeyValue(9)
				state3 = -31
				GoTo Step9
			Case -174
				ratio = grid(ConstantTable2.ConstantHashValue(1), column)
				state3 = -29
				GoTo Step9
			Case -173
				power = grid(ConstantTable2.ConstantHashValue(8), column)
				state3 = -28
				GoTo Step9
			Case -172
				beta = grid(ConstantTable2.ConstantHashValue(24), column)
				state3 = -32
				GoTo Step9
			Case -171
				resultA = ConstantTable2.ConstantKeyValue(9)
				state3 = -25
				GoTo Step9
			Case -170
				sides = grid(ConstantTable2.ConstantHashValue(2), column)
				GoTo Step12
			Case -169
				Exit Sub
		End Select
Step10:
		state3 = SampleSizeCalculator2.SelectConstant(71)
		GoTo Step9
Step11:
		state2 = -3
		GoTo Step1
Step12:
		state3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
		GoTo Step9
	End Sub

	''' <summary>
	''' Computes logRatio = √|(zAlpha + zBeta)² / information| and ratio = Exp(logRatio). For finite
	''' inputs logRatio is not negative, so the ratio is at least 1; if the quotient is 0.25,
	''' logRatio is 0.5 and ratio is about 1.649. An information value not above ConstantKeyValue(5)
	''' gives ConstantKeyValue(9).
	''' </summary>
	Private Sub SolveRatio(ByRef ratio As Double, ByRef proportion As Double, ByRef rSquared As Double, ByRef groupA As Double, ByRef groupB As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef beta As Double, ByRef sides As Double)
		Dim zAlpha As Double, zBeta As Double, share As Double, information As Double, logRatio As Double
		Dim runFlag As Integer
		' And evaluates both comparisons. A NaN in either group fails its comparison and leads to
		' the ConstantKeyValue(9) result at the end.
		If groupA > ConstantTable2.ConstantKeyValue(5) And groupB > ConstantTable2.ConstantKeyValue(5) Then
			runFlag = 0
		Else
			runFlag = 1
		End If
		If runFlag = 0 Then
			Dim alphaWork As Double = ConstantTable2.ConstantKeyValue(0) - alpha / sides
			Dim state1 As Integer, state2 As Integer, state3 As Integer
			GoTo Step5
Step0:
			' Step1 and Step2 Xor state2 and state3 with table values, and Step2 reaches Step6
			' only when state2 matches the case that selects it. Step6 runs the state1 case; its
			' Case Else resets state2 and returns to Step1.
			state1 = state1 Xor ConstantTable2.ConstantHashValue(681)
			GoTo Step4
Step1:
			state2 = state2 Xor ConstantTable2.ConstantHashValue(61)
			GoTo Step3
Step2:
			state3 = state3 Xor ConstantTable2.ConstantHashValue(633)
			Select Case state3
				Case -171
					GoTo Step4
				Case -170
					Select Case state2
						Case 176
							GoTo Step5
						Case 177
							GoTo Step6
						Case 178
							GoTo Step7
					End Select
					state3 = -30
					GoTo Step2
				Case -169
					GoTo Step1
			End Select
Step3:
			state3 = TrialBoundsThree.GetCaseValue(103)
			GoTo Step2
Step4:
			state2 = ConstantTable2.ConstantHashValue(0)
			state3 = -32
			GoTo Step2
Step5:
			state1 = ConstantTable2.ConstantHashValue(15)
			state2 = 3
			GoTo Step1
Step6:
			Select Case state1
				Case 174
					If Not (information > ConstantTable2.ConstantKeyValue(5)) Then
						GoTo Step8
					End If
					state1 = ConstantTable2.ConstantHashValue(2)
					GoTo Step0
				Case 175
					zBeta = ApproximationMath.StandardNormalQuantile(beta)
					state1 = 6
					GoTo Step0
				Case 176
					' share is groupB's part of the total, and information multiplies sampleSize,
					' the proportion and rSquared factor, groupA and share. With groupA 1 and
					' groupB 3, share is 0.75 and groupA·share is 0.75.
					share = groupB / (groupA + groupB)
					state1 = 7
					GoTo Step0
				Case 177
					information = sampleSize * (proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) * (ConstantTable2.ConstantKeyValue(0) - rSquared) * groupA * share)
					state1 = 24
					GoTo Step0
				Case 178
					ratio = Math.Exp(logRatio)
					state1 = 3
					GoTo Step0
				Case 179
					zAlpha = ApproximationMath.StandardNormalQuantile(alphaWork)
					state1 = 25
					GoTo Step0
				Case 180
					logRatio = Math.Sqrt(Math.Abs((zAlpha + zBeta) * (zAlpha + zBeta) / information))
					state1 = 4
					GoTo Step0
				Case 181
					Exit Sub
				Case Else
					state2 = 1
					GoTo Step1
			End Select
Step7:
			GoTo Step0
Step8:
			ratio = ConstantTable2.ConstantKeyValue(9)
			Exit Sub
		End If
		ratio = ConstantTable2.ConstantKeyValue(9)
	End Sub

	''' <summary>
	''' Uses information = log(ratio)²·factor·groupA·share and size = (zAlpha + zBeta)² /
	''' information, and Math.Ceiling rounds the size up, so 57.2 gives 58. Because
	''' Math.Abs(Math.Log(ratio)) is used, a ratio and its reciprocal give the same size.
	''' </summary>
	Private Sub SolveSampleSize(ByRef ratio As Double, ByRef proportion As Double, ByRef rSquared As Double, ByRef groupA As Double, ByRef groupB As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef beta As Double, ByRef sides As Double)
		Dim zAlpha As Double, zBeta As Double, information As Double, size As Double
		Dim runFlag As Integer
		If groupA > ConstantTable2.ConstantKeyValue(5) And groupB > ConstantTable2.ConstantKeyValue(5) Then
			runFlag = 0
		Else
			runFlag = 1
		End If
		If runFlag = 0 Then
			Dim share As Double
			Dim alphaWork As Double = ConstantTable2.ConstantKeyValue(0) - alpha / sides
			Dim state1 As Integer, state2 As Integer, state3 As Integer
			GoTo Step6
Step0:
			state1 = state1 Xor ConstantTable2.ConstantHashValue(218)
			GoTo Step4
Step1:
			state2 = state2 Xor ConstantTable2.ConstantHashValue(49)
			GoTo Step3
Step2:
			state3 = state3 Xor ConstantTable2.ConstantHashValue(191)
			Select Case state3
				Case -173
					GoTo Step4
				Case -172
					Select Case state2
						Case 170
							GoTo Step5
						Case 171
							GoTo Step6
						Case 172
							GoTo Step7
					End Select
					state3 = -25
					GoTo Step2
				Case -171
					GoTo Step1
			End Select
Step3:
			state3 = SampleSizeCalculator2.SelectConstant(81)
			GoTo Step2
Step4:
			state2 = ConstantTable2.ConstantHashValue(1)
			state3 = -31
			GoTo Step2
Step5:
			Select Case state1
				Case -170
					zBeta = ApproximationMath.StandardNormalQuantile(beta)
					state1 = -3
					GoTo Step0
				Case -169
					Dim logRatio As Double = Math.Abs(Math.Log(ratio))
					share = groupB / (groupA + groupB)
					information = logRatio * logRatio * (proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) * (ConstantTable2.ConstantKeyValue(0) - rSquared) * groupA * share)
					state1 = -14
					GoTo Step0
				Case -168
					If Not (information > ConstantTable2.ConstantKeyValue(5)) Then
						GoTo Step8
					End If
					state1 = -13
					GoTo Step0
				Case -167
					size = (zAlpha + zBeta) * (zAlpha + zBeta) / information
					state1 = Support.ValueSource.SeedKey(83)
					GoTo Step0
				Case -166
					zAlpha = ApproximationMath.StandardNormalQuantile(alphaWork)
					state1 = -4
					GoTo Step0
				Case -165
					GoTo Step9
				Case Else
					state2 = 0
					GoTo Step1
			End Select
Step6:
			state1 = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
			state2 = 7
			GoTo Step1
Step7:
			GoTo Step0
Step8:
			' A failed information check gives the fallback value used by the other solvers.
			sampleSize = ConstantTable2.ConstantKeyValue(9)
			Exit Sub
Step9:
			sampleSize = Math.Ceiling(size)
			Exit Sub
		End If
		sampleSize = ConstantTable2.ConstantKeyValue(9)
	End Sub

	''' <summary>
	''' power = StandardNormalCdf(logRatio·spread − zAlpha), where spread =
	''' √|factor·sampleSize·groupA·share|. When that factor is positive, logRatio·spread equals
	''' √(sampleSize·information) for SolveSampleSize's information. With an unrounded size and a
	''' non-negative zAlpha + zBeta, zStat therefore equals the zBeta used there. This method has no
	''' information guard.
	''' </summary>
	Private Sub SolvePower(ByRef ratio As Double, ByRef proportion As Double, ByRef rSquared As Double, ByRef groupA As Double, ByRef groupB As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef power As Double, ByRef sides As Double)
		Dim zAlpha As Double, zStat As Double
		Dim runFlag As Integer
		If groupA > ConstantTable2.ConstantKeyValue(5) And groupB > ConstantTable2.ConstantKeyValue(5) Then
			runFlag = 0
		Else
			runFlag = 1
		End If
		If runFlag = 0 Then
			Dim share As Double, spread As Double
			Dim alphaWork As Double = ConstantTable2.ConstantKeyValue(0) - alpha / sides
			Dim state1 As Integer, state2 As Integer, state3 As Integer
			GoTo Step5
Step0:
			state1 = state1 Xor ConstantTable2.ConstantHashValue(191)
			GoTo Step4
Step1:
			state2 = state2 Xor ConstantTable2.ConstantHashValue(61)
			GoTo Step3
Step2:
			state3 = state3 Xor ConstantTable2.ConstantHashValue(637)
			Select Case state3
				Case -181
					Select Case state2
						Case 170
							GoTo Step5
						Case 171
							GoTo Step6
						Case 172
							GoTo Step7
					End Select
					state3 = -12
					GoTo Step2
				Case -180
					GoTo Step4
				Case -179
					GoTo Step1
			End Select
Step3:
			state3 = Support.ValueSource.SeedKey(93)
			GoTo Step2
Step4:
			state2 = ConstantTable2.ConstantHashValue(66)
			state3 = -11
			GoTo Step2
Step5:
			state1 = Support.ValueSource.SeedKey(88)
			state2 = 29
			GoTo Step1
Step6:
			Select Case state1
				Case -179
					power = ApproximationMath.StandardNormalCdf(zStat)
					state1 = -28
					GoTo Step0
				Case -178
					Dim logRatio As Double = Math.Abs(Math.Log(ratio))
					share = groupB / (groupA + groupB)
					spread = Math.Sqrt(Math.Abs(proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) * (ConstantTable2.ConstantKeyValue(0) - rSquared) * sampleSize * groupA * share))
					zStat = logRatio * spread - zAlpha
					state1 = -7
					GoTo Step0
				Case -177
					zAlpha = ApproximationMath.StandardNormalQuantile(alphaWork)
					state1 = Support.ValueSource.SeedKey(90)
					GoTo Step0
				Case -176
					Exit Sub
				Case Else
					state2 = 27
					GoTo Step1
			End Select
Step7:
			GoTo Step0
		End If
		power = ConstantTable2.ConstantKeyValue(9)
	End Sub

	''' <summary>
	''' zStat = logRatio·spread − zBeta and alpha = ConstantKeyValue(0) − StandardNormalCdf(zStat).
	''' Alpha is multiplied by sides only when sides equals ConstantKeyValue(8), the reverse of the
	''' alpha / sides the other solvers use.
	''' </summary>
	Private Sub SolveAlpha(ByRef ratio As Double, ByRef proportion As Double, ByRef rSquared As Double, ByRef groupA As Double, ByRef groupB As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef beta As Double, ByRef sides As Double)
		Dim zStat As Double
		Dim runFlag As Integer
		If groupA > ConstantTable2.ConstantKeyValue(5) And groupB > ConstantTable2.ConstantKeyValue(5) Then
			runFlag = 0
		Else
			runFlag = 1
		End If
		If runFlag = 0 Then
			Dim zBeta As Double = ApproximationMath.StandardNormalQuantile(beta)
			Dim share As Double, spread As Double
			Dim state1 As Integer, state2 As Integer, state3 As Integer
			GoTo Step5
Step0:
			state1 = state1 Xor ConstantTable2.ConstantHashValue(681)
			GoTo Step4
Step1:
			state2 = state2 Xor ConstantTable2.ConstantHashValue(191)
			GoTo Step3
Step2:
			state3 = state3 Xor ConstantTable2.ConstantHashValue(53)
			Select Case state3
				Case 176
					GoTo Step4
				Case 177
					Select Case state2
						Case -178
							GoTo Step5
						Case -177
							GoTo Step6
						Case -176
							GoTo Step7
					End Select
					state3 = 30
					GoTo Step2
				Case 178
					GoTo Step1
			End Select
Step3:
			state3 = ConstantTable2.ConstantHashValue(9)
			GoTo Step2
Step4:
			state2 = Support.ValueSource.SeedKey(88)
			state3 = 28
			GoTo Step2
Step5:
			state1 = ConstantTable2.ConstantHashValue(7)
			state2 = -28
			GoTo Step1
Step6:
			Select Case state1
				Case 176
					' A sides value other than ConstantKeyValue(8) jumps to Step8 at the end of
					' the method, so no step runs after it, including the alpha·sides scaling.
					If sides <> ConstantTable2.ConstantKeyValue(8) Then
						GoTo Step8
					End If
					state1 = 7
					GoTo Step0
				Case 177
					alpha = alpha * sides
					state1 = ConstantTable2.ConstantHashValue(2)
					GoTo Step0
				Case 178
					Dim logRatio As Double = Math.Abs(Math.Log(ratio))
					share = groupB / (groupA + groupB)
					spread = Math.Sqrt(Math.Abs(proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) * (ConstantTable2.ConstantKeyValue(0) - rSquared) * sampleSize * groupA * share))
					zStat = logRatio * spread - zBeta
					state1 = 5
					GoTo Step0
				Case 179
					alpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zStat)
					state1 = 6
					GoTo Step0
				Case 180
					Exit Sub
				Case Else
					state2 = -6
					GoTo Step1
			End Select
Step7:
			GoTo Step0
		End If
		' Reached only when the group check fails. Step8 below is the empty end label that the
		' sides test jumps to.
		alpha = ConstantTable2.ConstantKeyValue(9)
Step8:
	End Sub
End Module
