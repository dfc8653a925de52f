' Sets up one column of an X work array and a parameter record for a power run, then computes a
' trial power. BA2BA2BA resets Parm's iteration fields, keeps the given N1 and N2 in column J, and
' replaces them with whole sizes chosen by UseR. BA2BA2P2 builds its own X, calls SetupSinglePower
' with column 1, and stores an exact trial power in Parm.PowerTrial, or ConstantKeyValue(5) when
' the current test is inactive.
Option Strict Off
Option Explicit On
Module NormalEstimator

	Private Enum EstimatorState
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
		FirstRatio = 15
		Complete = 19
		Flush = 20
		Release = 21
	End Enum

	Private Sub BA2BA2BA(ByRef Parm As AdjustmentModels.BADetailType, ByRef X As Double(,))
		Dim M As Double
		Dim D As Double
		Dim UseR As Integer
		Parm.Finish = ConstantTable2.ConstantHashValue(0)
		Parm.iter = ConstantTable2.ConstantHashValue(0)
		' Beta is ConstantKeyValue(0) minus Power, and it is written to row 12 of column J at the
		' end, beside Alpha.
		Parm.Beta = ConstantTable2.ConstantKeyValue(0) - Parm.Power
		Parm.Old1 = ConstantTable2.ConstantKeyValue(9)
		Parm.Old2 = ConstantTable2.ConstantKeyValue(9)
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = Parm.N1
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = Parm.N2
		UseR = Parm.UseR

		Select Case UseR
			Case 0
				M = NumericHelpers.RoundHalfAway(Parm.N1)
				If M < ConstantTable2.ConstantKeyValue(0) Then M = ConstantTable2.ConstantKeyValue(0)
				D = NumericHelpers.RoundHalfAway(Parm.N2)

			' D becomes the first size times N2. With N1 = 20 and N2 = 0.5, M is 20 (if 20 is not
			' below ConstantKeyValue(0)), TMP is 10 and D is 10.
			Case 1
				M = NumericHelpers.RoundHalfAway(Parm.N1)
				If M < ConstantTable2.ConstantKeyValue(0) Then M = ConstantTable2.ConstantKeyValue(0)
				Dim TMP As Double = M * Parm.N2
				D = Math.Abs(NumericHelpers.RoundHalfAway(TMP))

			Case 2
				Dim TMP As Double = NumericHelpers.RoundHalfAway(Parm.N1) * Parm.N2 / ConstantTable2.ConstantKeyValue(10)
				M = Math.Abs(NumericHelpers.RoundHalfAway(TMP))
				If M < ConstantTable2.ConstantKeyValue(0) Then M = ConstantTable2.ConstantKeyValue(0)
				' D uses the rounded N1, so it is whole. Math.Abs keeps it
				' non-negative.
				D = Math.Abs(NumericHelpers.RoundHalfAway(Parm.N1) - M)
		End Select

		Parm.N1 = M
		Parm.N2 = D
		' An UseR outside 0 to 2 leaves M and D at their default 0. N2 is then raised to this
		' floor, but N1 stays 0.
		If Parm.N2 < ConstantTable2.ConstantKeyValue(0) Then Parm.N2 = ConstantTable2.ConstantKeyValue(0)
		X(ConstantTable2.ConstantHashValue(7), Parm.J) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(12), Parm.J) = Parm.Beta
	End Sub

	Private Sub BA2BA2P2(ByRef P1 As Double, ByRef P2 As Double, ByRef Parm As AdjustmentModels.BADetailType, ByRef P2P2 As PowerTypes.P2Type, ByRef PassP2 As PowerTypes.PassP2Type, ByRef DForm As PASS_2025.PanelFrm)
		Dim X As Double(,)
		Parm.PowerTrial = ConstantTable2.ConstantKeyValue(5)

		ReDim X(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1)
		' P1/P2 is formed only when P2 exceeds ConstantKeyValue(5). Otherwise Parm.P1 is replaced
		' and row 1 keeps the 0 from the ReDim.
		If Parm.P2 > ConstantTable2.ConstantKeyValue(5) Then
			X(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = Parm.P1 / Parm.P2
		Else
			Parm.P1 = ConstantTable2.ConstantKeyValue(52)
		End If
		X(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = Parm.P2

		PowerCalculator13.SetupSinglePower(Parm.Finish, Parm.iter, ConstantTable2.ConstantHashValue(1), Parm.Old1, Parm.Old2, P2P2, X, PassP2)
		Parm.R1 = P2P2.P1H1.Ratio
		' These rows are written after SetupSinglePower returns, so that call sees rows 1 and 2 of
		' column 1 but not Alpha, Power, the P1 and P2 arguments or R0.
		X(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = Parm.Power
		X(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = P1
		X(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = P2
		X(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = Parm.R0

		If PassP2.T(PassP2.WhichTest).Active <> ConstantTable2.ConstantHashValue(0) Then
			PowerCalculator13.ComputeExactPower(P2P2, PassP2, DForm)
			Parm.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PassP2.T(PassP2.WhichTest).BetaTrial
		Else
			Parm.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		End If
	End Sub

End Module
