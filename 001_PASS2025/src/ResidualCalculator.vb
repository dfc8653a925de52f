' Rounds a record's sample sizes and computes an exact trial power for it. The first BA2P2BA
' resets Parm's iteration fields, keeps the given N1 and N2 in column J of X, and replaces them
' with whole sizes chosen by UseR. The second overload fills a new X column 1 from Parm and its
' two Double arguments, passes it to SetupSinglePower, and stores the power in Parm.PowerTrial
' when the current test is active.
Option Strict Off
Option Explicit On
Module ResidualCalculator

	Private Enum ResidualState
		Begin = 0
		Advance = 1
		Measure = 3
		Bound = 4
		Limit = 5
		NotApplicable = 6
		FirstNormal = 7
		Scale = 8
		Clamp = 9
		Reset = 10
		Record = 11
		Verify = 13
		Evaluate = 14
		Complete = 19
		Flush = 20
		Release = 21
	End Enum

	Private Sub BA2P2BA(ByRef Parm As AdjustmentModels.BADetailType, ByRef X As Double(,))
		Dim M As Double
		Dim D As Double
		Dim UseR As Integer
		Parm.Finish = ConstantTable2.ConstantHashValue(0)
		Parm.iter = ConstantTable2.ConstantHashValue(0)
		Parm.Beta = ConstantTable2.ConstantKeyValue(0) - Parm.Power
		Parm.Old1 = ConstantTable2.ConstantKeyValue(9)
		Parm.Old2 = ConstantTable2.ConstantKeyValue(9)
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = Parm.N1
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = Parm.N2
		UseR = Parm.UseR

		' With UseR 1, N1 = 12 and N2 = 1.5, M is 12 (if 12 is not below ConstantKeyValue(0)) and
		' D is 18.
		Select Case UseR
			Case 0
				M = NumericHelpers.RoundHalfAway(Parm.N1)
				If M < ConstantTable2.ConstantKeyValue(0) Then
					M = ConstantTable2.ConstantKeyValue(0)
				End If
				D = NumericHelpers.RoundHalfAway(Parm.N2)

			Case 1
				M = NumericHelpers.RoundHalfAway(Parm.N1)
				If M < ConstantTable2.ConstantKeyValue(0) Then
					M = ConstantTable2.ConstantKeyValue(0)
				End If
				Dim TMP As Double = M * Parm.N2
				D = Math.Abs(NumericHelpers.RoundHalfAway(TMP))

			Case 2
				' The rounded N1 is scaled by N2 and divided by ConstantKeyValue(10). D is then
				' taken from the rounded N1, so it is whole.
				Dim TMP As Double = NumericHelpers.RoundHalfAway(Parm.N1) * Parm.N2 / ConstantTable2.ConstantKeyValue(10)
				M = Math.Abs(NumericHelpers.RoundHalfAway(TMP))
				If M < ConstantTable2.ConstantKeyValue(0) Then
					M = ConstantTable2.ConstantKeyValue(0)
				End If
				D = Math.Abs(NumericHelpers.RoundHalfAway(Parm.N1) - M)
		End Select

		Parm.N1 = M
		Parm.N2 = D
		' Any other UseR leaves M and D at 0. N2 is then raised to this floor, while N1 stays 0.
		If Parm.N2 < ConstantTable2.ConstantKeyValue(0) Then
			Parm.N2 = ConstantTable2.ConstantKeyValue(0)
		End If
		X(ConstantTable2.ConstantHashValue(7), Parm.J) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(12), Parm.J) = Parm.Beta
	End Sub

	Private Sub BA2P2BA(ByRef P1 As Double, ByRef P2 As Double, ByRef Parm As AdjustmentModels.BADetailType, ByRef P2P2 As PowerTypes.P2Type, ByRef PassP2 As PowerTypes.PassP2Type, ByRef DForm As PASS_2025.PanelFrm)
		Dim X(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1) As Double
		' Every row, including Delta in row 6, is filled before SetupSinglePower runs. Column 1 is
		' used whatever Parm.J holds.
		X(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = Parm.P1
		X(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = Parm.P2
		X(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = Parm.Power
		X(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = P1
		X(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = P2
		X(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = Parm.Delta
		PowerCalculator13.SetupSinglePower(Parm.Finish, Parm.iter, ConstantTable2.ConstantHashValue(1), Parm.Old1, Parm.Old2, P2P2, X, PassP2)

		' ComputeExactPower runs only for an active test. Otherwise no power is computed and
		' PowerTrial is set to ConstantKeyValue(5).
		If PassP2.T(PassP2.WhichTest).Active <> ConstantTable2.ConstantHashValue(0) Then
			PowerCalculator13.ComputeExactPower(P2P2, PassP2, DForm)
			Parm.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PassP2.T(PassP2.WhichTest).BetaTrial
		Else
			Parm.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		End If
	End Sub

End Module
