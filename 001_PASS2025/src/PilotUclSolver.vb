''' <summary>
''' Sizes a main sample from a pilot: SdPilot is scaled by Mult, taken from ChiSquareInverseCdf at a
''' CL-based level and DF, to give SdMain. A size formula then uses Delta/SdMain, Ra, and
''' StandardNormalQuantile values for Alpha and Power. The results Mult, SdMain, Nm and Nt stay in
''' the PilotUCLType record, and every failed guard jumps to the end label.
''' </summary>
Module PilotUclSolver

	Private Sub SolveSampleSize(ByRef calc As PowerTypes.PilotUCLType)
		Dim logTerm As Double, zPower As Double, zAlpha As Double, numerator As Double, work As Double, effect As Double
		Dim level As Double
		Dim places As Integer, state3 As Integer, state1 As Integer
		Dim stopFlag As Integer
		Dim state2 As Integer

		' DF comes from the pilot size Np. DF and CL are checked together before ChiSquareInverseCdf is
		' ever called.
		calc.DF = calc.Np - ConstantTable2.ConstantKeyValue(8)
		GoTo Step1
Step0:
		state1 = state1 Xor ConstantTable2.ConstantHashValue(271)
		Select Case state1
			Case 177
				calc.Mult = ConstantTable2.ConstantKeyValue(9)
				GoTo Step9
			Case 178
				calc.Nm = ConstantTable2.ConstantKeyValue(9)
				state1 = 27
				GoTo Step0
			Case 179
				' The inner If maps DF to 1 when it is below ConstantKeyValue(0) or NaN, and to 0
				' otherwise, and that flag is compared with ConstantHashValue(0). When the
				' combined test fails, Step2 sets stopFlag and Step3 ends the method.
				If Not (If(Not (calc.DF >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) And calc.CL > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step2
				End If
				state1 = 26
				GoTo Step0
			Case 180
				calc.Nt = ConstantTable2.ConstantKeyValue(9)
				state1 = 30
				GoTo Step0
			Case 181
				stopFlag = 0
				GoTo Step3
		End Select
Step1:
		state1 = ConstantTable2.ConstantHashValue(102)
		GoTo Step0
Step2:
		stopFlag = 1
Step3:
		If stopFlag <> 0 Then
			GoTo Step12
		End If
		' Turns CL into the tail level that ChiSquareInverseCdf takes together with DF.
		level = (ConstantTable2.ConstantKeyValue(10) - calc.CL) / ConstantTable2.ConstantKeyValue(10)
		GoTo Step5
Step4:
		state2 = state2 Xor ConstantTable2.ConstantHashValue(50)
		Select Case state2
			Case -175
				If Not (logTerm > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step12
				End If
				state2 = -1
				GoTo Step4
			Case -174
				logTerm = ApproximationMath.ChiSquareInverseCdf(level, calc.DF)
				state2 = TrialBoundsThree.GetCaseValue(97)
				GoTo Step4
			Case -173
				' With DF 9 and logTerm 4, Mult is √(9/4) = 1.5, and SdPilot 2 then gives SdMain
				' 3.
				calc.Mult = Math.Sqrt(Math.Abs(calc.DF / logTerm))
				state2 = -8
				GoTo Step4
			Case -172
				GoTo Step6
		End Select
Step5:
		state2 = SampleSizeCalculator2.SelectConstant(70)
		GoTo Step4
Step6:
		GoTo Step8
Step7:
		state3 = state3 Xor ConstantTable2.ConstantHashValue(208)
		Select Case state3
			Case 176
				work = ConstantTable2.ConstantKeyValue(0) - calc.Alpha / ConstantTable2.ConstantKeyValue(8)
				state3 = 1
				GoTo Step7
			Case 177
				numerator = (calc.Ra + ConstantTable2.ConstantKeyValue(0)) ^ ConstantTable2.ConstantKeyValue(8) / calc.Ra * (zAlpha + zPower) * (zAlpha + zPower)
				state3 = 0
				GoTo Step7
			Case 178
				zAlpha = ApproximationMath.StandardNormalQuantile(work)
				state3 = 2
				GoTo Step7
			Case 179
				If Not (calc.SdMain > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step12
				End If
				state3 = 6
				GoTo Step7
			Case 180
				If Not (effect > ConstantTable2.ConstantKeyValue(5)) Then
					GoTo Step12
				End If
				state3 = 5
				GoTo Step7
			Case 181
				' effect is (Delta/SdMain) raised to ConstantKeyValue(8). It and SdMain each have
				' a guard against ConstantKeyValue(5), so Nm is computed only when both pass.
				effect = (calc.Delta / calc.SdMain) ^ ConstantTable2.ConstantKeyValue(8)
				state3 = 7
				GoTo Step7
			Case 182
				work = numerator / effect
				places = ConstantTable2.ConstantHashValue(12)
				' work is reused: it first holds the Alpha level for zAlpha and here holds
				' numerator / effect, which goes to TruncateToDecimals with ConstantHashValue(12)
				' places.
				calc.Nm = NumericHelpers.TruncateToDecimals(work, places)
				state3 = ConstantTable2.ConstantHashValue(4)
				GoTo Step7
			Case 183
				calc.SdMain = calc.SdPilot * calc.Mult
				state3 = 11
				GoTo Step7
			Case 184
				zPower = ApproximationMath.StandardNormalQuantile(calc.Power)
				GoTo Step10
			Case 185
				GoTo Step11
		End Select
Step8:
		state3 = ConstantTable2.ConstantHashValue(7)
		GoTo Step7
Step9:
		state1 = 28
		GoTo Step0
Step10:
		state3 = 3
		GoTo Step7
Step11:
		' Adds the pilot size back, so Nm 40 with Np 10 gives Nt 50. This line is reached only
		' through case 185; every failed guard jumps past it to Step12.
		calc.Nt = calc.Nm + calc.Np
Step12:
	End Sub
End Module
