''' <summary>
''' Computes a multiplier √|DF / logTerm|, with logTerm from ChiSquareInverseCdf at a CL-based
''' level, and stores the multiplier's square in criteria.Mn. Both outputs start at
''' ConstantKeyValue(9) and keep that value when the DF/CL test or the logTerm check fails.
''' </summary>
Module UclSdSolver
	Private Sub ComputeMultiplier(ByRef multiplier As Double, ByRef criteria As PowerTypes.UCLSDType)
		Dim logTerm As Double
		Dim runFlag As Integer

		criteria.Mn = ConstantTable2.ConstantKeyValue(9)
		multiplier = ConstantTable2.ConstantKeyValue(9)
		' DF below ConstantKeyValue(0), or NaN, maps to 1 and is compared with
		' ConstantHashValue(0); CL must also exceed ConstantKeyValue(5).
		If If(Not (criteria.DF >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) And criteria.CL > ConstantTable2.ConstantKeyValue(5) Then
			runFlag = 0
		Else
			runFlag = 1
		End If
		If runFlag = 0 Then
			Dim level As Double = (ConstantTable2.ConstantKeyValue(10) - criteria.CL) / ConstantTable2.ConstantKeyValue(10)
			Dim state1 As Integer, state2 As Integer, state3 As Integer
			GoTo Step6
Step0:
			state1 = state1 Xor ConstantTable2.ConstantHashValue(50)
			GoTo Step4
Step1:
			state2 = state2 Xor ConstantTable2.ConstantHashValue(218)
			GoTo Step3
Step2:
			state3 = state3 Xor ConstantTable2.ConstantHashValue(681)
			Select Case state3
				Case -180
					GoTo Step4
				Case -179
					Select Case state2
						Case -176
							GoTo Step5
						Case -175
							GoTo Step6
						Case -174
							GoTo Step7
					End Select
					state3 = -6
					GoTo Step2
				Case -178
					GoTo Step1
			End Select
Step3:
			state3 = Support.ValueSource.SeedKey(88)
			GoTo Step2
Step4:
			state2 = Support.ValueSource.SeedKey(90)
			state3 = -8
			GoTo Step2
Step5:
			Select Case state1
				Case 184
					logTerm = ApproximationMath.ChiSquareInverseCdf(level, criteria.DF)
					state1 = 22
					GoTo Step0
				Case 185
					multiplier = Math.Sqrt(Math.Abs(criteria.DF / logTerm))
					state1 = ConstantTable2.ConstantHashValue(86)
					GoTo Step0
				Case 186
					If Not (logTerm > ConstantTable2.ConstantKeyValue(5)) Then
						GoTo Step9
					End If
					state1 = 21
					GoTo Step0
				Case 187
					GoTo Step8
				Case Else
					state2 = -5
					GoTo Step1
			End Select
Step6:
			state1 = ConstantTable2.ConstantHashValue(65)
			state2 = -8
			GoTo Step1
Step7:
			GoTo Step0
Step8:
			' Mn is the multiplier squared, which equals |DF / logTerm|: DF 9 and logTerm 4 give a
			' multiplier of 1.5 and an Mn of 2.25.
			criteria.Mn = multiplier * multiplier
		End If
Step9:
	End Sub
End Module
