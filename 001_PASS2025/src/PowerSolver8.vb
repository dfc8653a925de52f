' Loads a parameter record into the P2 structures and the P work array for an upper-lower power
' setup, then computes a trial power from it by the approximate method. BADesign runs BAP2BA,
' resets BetaTrial, calls ComputeApproxPower and stores the power in Parm.PowerTrial. It leaves
' PassP2.UseR as it found it. BAS2BA resets Parm's iteration fields and copies Alpha, ParmType and
' the given N1 and N2 into P2 and column J of X.
Option Strict Off
Option Explicit On
Module PowerSolver8

	Private Enum SolverState
		Start = 0
		[Step] = 1
		Compute = 3
		Apply = 4
		Commit = 5
		NotApplicable = 6
		FirstNormal = 7
		Scale = 8
		Clamp = 9
		Reset = 10
		Record = 11
		Verify = 13
		Evaluate = 14
		Refresh = 15
		FirstRatio = 16
		Complete = 19
		Flush = 20
		Release = 21
	End Enum

	Private Sub BAS2BA(ByRef Parm As AdjustmentModels.BADetailType, ByRef PassP2 As PowerTypes.PassP2Type, ByRef TestType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef X As Double(,), ByRef P As Double(,))
		Parm.Finish = ConstantTable2.ConstantHashValue(0)
		' Beta is ConstantKeyValue(0) minus Power, and BAP2BA later writes it to row 12 of column
		' J. Here iter, N1 and N2 are left unchanged.
		Parm.Beta = ConstantTable2.ConstantKeyValue(0) - Parm.Power
		Parm.Old1 = ConstantTable2.ConstantKeyValue(9)
		Parm.Old2 = ConstantTable2.ConstantKeyValue(9)
		P2.Alpha = Parm.Alpha
		P2.ParmType = Parm.ParmType
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = Parm.N1
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = Parm.N2
	End Sub

	Private Sub BAP2BA(ByRef Parm As AdjustmentModels.BADetailType, ByRef PassP2 As PowerTypes.PassP2Type, ByRef TestType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef X As Double(,), ByRef P As Double(,))
		Dim i As Integer
		Dim j As Integer

		P2.P2 = Parm.P2
		P2.P1H1.Value = Parm.P1
		PassP2.Alpha = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(7), Parm.J) = Parm.Alpha
		X(ConstantTable2.ConstantHashValue(12), Parm.J) = Parm.Beta
		P(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = Parm.P2
		' Row 1 of P gets the ratio P1/P2 only when P2 is above ConstantKeyValue(5) and below
		' ConstantKeyValue(0), and P1 is below ConstantKeyValue(0). Any other input, including P2
		' at either bound, gets ConstantKeyValue(20).
		If Parm.P2 > ConstantTable2.ConstantKeyValue(5) And Parm.P2 < ConstantTable2.ConstantKeyValue(0) And Parm.P1 < ConstantTable2.ConstantKeyValue(0) Then
			P(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = Parm.P1 / Parm.P2
		Else
			P(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(20)
		End If
		P(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = Parm.EU
		P(ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantHashValue(1)) = Parm.EL
		i = TestType
		' A TestType equal to ConstantHashValue(12) makes SolveFor ConstantHashValue(7). Any other
		' value gives ConstantHashValue(15).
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
		' All three branches store Parm.TargetR, so UseR does not change row 8.
		If j = 0 Then
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		ElseIf j = ConstantTable2.ConstantHashValue(1) Then
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		Else
			P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Parm.TargetR
		End If

		PowerCalculator13.SetupUpperLowerPower(Parm.Finish, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Parm.Old1, Parm.Old2, P2, P, PassP2)
		' Column J is refreshed from P rows 15 and 8 after the setup call. Before that call, those
		' rows held N1 and TargetR.
		X(ConstantTable2.ConstantHashValue(1), Parm.J) = P(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1))
		X(ConstantTable2.ConstantHashValue(2), Parm.J) = P(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1))
	End Sub

	Private Sub BADesign(ByRef TestType As Integer, ByRef Parm As AdjustmentModels.BADetailType, ByRef TType As Integer, ByRef P2 As PowerTypes.P2Type, ByRef PassP2 As PowerTypes.PassP2Type, ByRef P As Double(,), ByRef X As Double(,), ByRef DForm As PASS_2025.PanelFrm)
		' UseR is kept in a Double and restored with CInt, which returns the same whole number, so
		' PassP2.UseR leaves this method as it entered.
		Dim R2 As Double = PassP2.UseR

		Call BAP2BA(Parm, PassP2, TType, P2, X, P)
		PassP2.T(PassP2.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(5)
		PowerCalculator13.ComputeApproxPower(P2, PassP2, DForm)
		Parm.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PassP2.T(PassP2.WhichTest).BetaTrial
		PassP2.UseR = CInt(R2)
	End Sub

End Module
