' Loads a parameter record into the P2 structures and the P work array for an upper-lower power
' setup, then derives a trial power by the approximate method. BADesign calls BA2BA2P2, resets the
' test's BetaTrial, runs ComputeApproxPower and stores the result in Parm.PowerTrial. It keeps
' PassP2.UseR as it was on entry. BA2BA2BA resets Parm's iteration fields, copies Alpha and
' ParmType into P2, and records the given N1 and N2 in column J of X.
Option Strict Off
Option Explicit On
Module PassOneSolver

	Private Enum PassOneState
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

	Private Sub BA2BA2BA(ByRef Parm As AdjustmentModels.BADetailType, ByRef PassP2 As PowerTypes.PassP2Type, ByRef TestType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef X As Double(,), ByRef P As Double(,))
		Parm.Finish = ConstantTable2.ConstantHashValue(0)
		Parm.Beta = ConstantTable2.ConstantKeyValue(0) - Parm.Power
		Parm.Old1 = ConstantTable2.ConstantKeyValue(9)
		Parm.Old2 = ConstantTable2.ConstantKeyValue(9)
		P2.Alpha = Parm.Alpha
		P2.ParmType = Parm.ParmType
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = Parm.N1
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = Parm.N2
	End Sub

	Private Sub BA2BA2P2(ByRef Parm As AdjustmentModels.BADetailType, ByRef PassP2 As PowerTypes.PassP2Type, ByRef TestType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef X As Double(,), ByRef P As Double(,))
		Dim i As Integer
		Dim j As Integer

		P2.P2 = Parm.P2
		P2.P1H1.Value = Parm.P1
		PassP2.Alpha = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(7), Parm.J) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(12), Parm.J) = Parm.Beta
		P(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = Parm.P2
		P(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = Parm.P1
		P(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = Parm.EU
		P(ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantHashValue(1)) = Parm.EL
		' A TestType equal to ConstantHashValue(12) gives SolveFor ConstantHashValue(7). Any other
		' value gives ConstantHashValue(15).
		i = TestType
		If i = ConstantTable2.ConstantHashValue(12) Then
			PassP2.SolveFor = ConstantTable2.ConstantHashValue(7)
		Else
			PassP2.SolveFor = ConstantTable2.ConstantHashValue(15)
		End If
		P(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = PassP2.Alpha

		P(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(47)
		P(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = Parm.N1
		P2.M = Parm.N1
		j = PassP2.UseR
		' Every branch stores Parm.TargetR, so row 8 of P holds TargetR whatever UseR is.
		If j = 0 Then
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		ElseIf j = ConstantTable2.ConstantHashValue(1) Then
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		Else
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		End If

		PowerCalculator13.SetupUpperLowerPower(Parm.Finish, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Parm.Old1, Parm.Old2, P2, P, PassP2)
		' Column J takes back P rows 15 and 8 as they stand after SetupUpperLowerPower. Before the
		' call they held N1 and TargetR.
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = P(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1))
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1))
	End Sub

	Private Sub BADesign(ByRef TestType As Integer, ByRef Parm As AdjustmentModels.BADetailType, ByRef TType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef PassP2 As PowerTypes.PassP2Type, ByRef P As Double(,), ByRef X As Double(,), ByRef DForm As PASS_2025.PanelFrm)
		' UseR is saved here and put back at the end, so whatever the calls below leave in
		' PassP2.UseR is replaced by the entry value.
		Dim R2 As Double = PassP2.UseR

		' TType, not TestType, is passed on, and TType decides SolveFor.
		Call BA2BA2P2(Parm, PassP2, TType, P2, X, P)
		' BetaTrial is reset to ConstantKeyValue(5) before ComputeApproxPower, so the value read
		' afterward is never one left from an earlier run unless that call writes nothing new.
		PassP2.T(PassP2.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(5)
		PowerCalculator13.ComputeApproxPower(P2, PassP2, DForm)
		Parm.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PassP2.T(PassP2.WhichTest).BetaTrial
		PassP2.UseR = CInt(R2)
	End Sub

End Module
