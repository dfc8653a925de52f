' Solves a two-sample Poisson rate comparison for one missing quantity: the first group size, the
' second group size or the rate ratio. Each solver repeatedly calls CalculatePower, which gives a
' normal-approximation power from the rates, the sizes and Alpha. Each solver works on a copy of
' the caller's structure, whose Power field holds the target. It grows a bound until the computed
' power reaches that target, narrows the answer by bisection, then writes the result and a
' recomputed power back. If no bound is found, the solved fields get the ConstantKeyValue(9)
' marker. LoadScenario fills the structure from one column of a scenario table.
Imports PASS_2025.Enums

Module PoissonDiffSolver

	''' <summary>
	''' Finds an N1 whose power reaches LSide.Power in two phases: an expanding search, then
	''' bisection between a failing size and a passing one. NominalAlpha is whatever UseR builds N2
	''' from: a fixed N2, a multiplier of N1, or the share in the PercN1 formula.
	''' </summary>
	Private Sub SolveForN1(
		ByVal NominalAlpha As Double,
		ByRef LSide As PassStructures.PoisDif2Structure
	)
		Dim HighPower, LowPower As Double
		'HighPower holds the power at HighSampleSize.
		'LowPower holds the power at LowSampleSize.
		Dim LowSampleSize As Double = ConstantTable2.ConstantKeyValue(26)
		Dim HighSampleSize As Double = ConstantTable2.ConstantKeyValue(19)
		' The probes run on a copy because CalculatePower overwrites Power, and LSide.Power must
		' keep the target that every probe is compared against.
		Dim TempPowerNData As PassStructures.PoisDif2Structure
		'TempPowerNData is used to store the structure passed to the
		' power calculation.
		Dim FoundSignificance As Integer
		'FoundSignificance indicates whether or not a significant power (i.e.,
		' power >= LSide.Power) has been found.

		TempPowerNData = WindowHelpers.DeepCopy(LSide)

		FoundSignificance = ConstantTable2.ConstantHashValue(0)

		' >>>Begin search for finding maximum power.<<<
		For Counter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

			TempPowerNData.N1 = HighSampleSize

			Select Case TempPowerNData.UseR
				Case Is = _UseRType.N2
					TempPowerNData.N2 = NominalAlpha
				Case Is = _UseRType.R
					' Example: N1 = 40 with NominalAlpha 0.5 gives N2 = 20, so N2 follows N1 on
					' every probe.
					TempPowerNData.N2 = TempPowerNData.N1 * NominalAlpha
				Case Is = _UseRType.PercN1
					TempPowerNData.N2 = TempPowerNData.N1 * (ConstantTable2.ConstantKeyValue(10) - NominalAlpha) / NominalAlpha
			End Select

			Call CalculatePower(TempPowerNData)

			' A passing probe closes the bracket. LowSampleSize still holds the previous failing
			' size, or its ConstantKeyValue(26) seed if the first probe passes.
			If TempPowerNData.Power >= LSide.Power Then
				HighSampleSize = TempPowerNData.N1
				FoundSignificance = ConstantTable2.ConstantHashValue(1)
				Exit For
			End If

			' On a failing probe, that size becomes the lower bound and the upper bound is
			' multiplied by ConstantKeyValue(20).
			HighSampleSize *= ConstantTable2.ConstantKeyValue(20)
			LowSampleSize = TempPowerNData.N1
			' Growth stops once the failing size passes GlobalState.SampleSizeCeiling. FoundSignificance then
			' stays unset and the failure markers are written.
			If LowSampleSize > GlobalState.SampleSizeCeiling Then Exit For
		Next Counter

		'>>>Search for maximum power ends.<<<

		If FoundSignificance = ConstantTable2.ConstantHashValue(1) Then

			'>>>Begin the main search for sample size given power.<<<

			HighPower = ConstantTable2.ConstantKeyValue(20)
			LowPower = ConstantTable2.ConstantKeyValue(27)

			For Counter1 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
				' The bracket midpoint comes from ConstantKeyValue(8). N1 may be fractional during
				' the search; only the final answer is rounded.
				TempPowerNData.N1 = (LowSampleSize + HighSampleSize) / ConstantTable2.ConstantKeyValue(8)

				Select Case TempPowerNData.UseR
					Case Is = _UseRType.N2
						TempPowerNData.N2 = NominalAlpha
					Case Is = _UseRType.R
						TempPowerNData.N2 = TempPowerNData.N1 * NominalAlpha
					Case Is = _UseRType.PercN1
						TempPowerNData.N2 = TempPowerNData.N1 * (ConstantTable2.ConstantKeyValue(10) - NominalAlpha) / NominalAlpha
				End Select

				Call CalculatePower(TempPowerNData)

				' A passing midpoint moves the upper end down and a failing one moves the lower
				' end up, so HighSampleSize keeps a size that met the target.
				If TempPowerNData.Power >= LSide.Power Then
					HighSampleSize = TempPowerNData.N1
					HighPower = TempPowerNData.Power
				Else
					LowSampleSize = TempPowerNData.N1
					LowPower = TempPowerNData.Power
				End If

				If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
			Next Counter1

			' Takes the passing bound rounded up and rebuilds N2 from it. The final CalculatePower
			' then replaces the target in LSide.Power with the power actually reached.
			LSide.N1 = System.Math.Ceiling(HighSampleSize)

			Select Case LSide.UseR
				Case Is = _UseRType.N2
					LSide.N2 = NominalAlpha
				Case Is = _UseRType.R
					LSide.N2 = LSide.N1 * NominalAlpha
				Case Is = _UseRType.PercN1
					LSide.N2 = LSide.N1 * (ConstantTable2.ConstantKeyValue(10) - NominalAlpha) / NominalAlpha
			End Select

			Call CalculatePower(LSide)
			'Calculate the final power test, and quit.
			Exit Sub

			'End of search for sample size given power.
		End If

		'This code is only executed if a significant N1 was never found.

		LSide.N1 = ConstantTable2.ConstantKeyValue(9)
		' Failure path: N1, Alpha and Power get the ConstantKeyValue(9) marker, and N2 is left as
		' it was.
		LSide.Alpha = ConstantTable2.ConstantKeyValue(9)
		LSide.Power = ConstantTable2.ConstantKeyValue(9)

	End Sub

	''' <summary>
	''' Uses the same expand-then-bisect search as SolveForN1, but on N2 alone with N1 fixed. UseR
	''' is first set on LSide itself, so the copy and the caller both carry the ConstantHashValue(0)
	''' mode.
	''' </summary>
	Private Sub SolveForN2(
		ByRef LSide As PassStructures.PoisDif2Structure
	)

		Dim LowSampleSize As Double = ConstantTable2.ConstantKeyValue(26)
		Dim HighSampleSize As Double
		Dim HighPower As Double
		Dim LowPower As Double
		Dim FoundSign As Integer
		Dim TempPowerNData As PassStructures.PoisDif2Structure

		HighSampleSize = ConstantTable2.ConstantKeyValue(19)
		LSide.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)

		'Create a copy of LSide to be used in calculating power
		TempPowerNData = WindowHelpers.DeepCopy(LSide)

		FoundSign = ConstantTable2.ConstantHashValue(0)

		For i11 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

			TempPowerNData.N2 = HighSampleSize

			Call CalculatePower(TempPowerNData)

			If TempPowerNData.Power >= LSide.Power Then
				HighSampleSize = TempPowerNData.N2
				FoundSign = ConstantTable2.ConstantHashValue(1)
				Exit For
			End If

			HighSampleSize *= ConstantTable2.ConstantKeyValue(20)
			LowSampleSize = TempPowerNData.N2
			If LowSampleSize > GlobalState.SampleSizeCeiling Then Exit For
		Next i11

		If FoundSign = ConstantTable2.ConstantHashValue(1) Then
			'We have found a significant sample size.
			HighPower = ConstantTable2.ConstantKeyValue(20)
			LowPower = ConstantTable2.ConstantKeyValue(27)

			For Counter11 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
				TempPowerNData.N2 = (LowSampleSize + HighSampleSize) / ConstantTable2.ConstantKeyValue(8)

				Call CalculatePower(TempPowerNData)

				If TempPowerNData.Power >= LSide.Power Then
					HighSampleSize = TempPowerNData.N2
					HighPower = TempPowerNData.Power
				Else
					LowSampleSize = TempPowerNData.N2
					LowPower = TempPowerNData.Power
				End If

				If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For

			Next Counter11

			' Rounds the passing N2 up and recomputes, so LSide.Power ends up as the power reached
			' at that whole size.
			LSide.N2 = System.Math.Ceiling(HighSampleSize)

			Call CalculatePower(LSide)
			Exit Sub

		End If

		LSide.N2 = ConstantTable2.ConstantKeyValue(9)
		LSide.Alpha = ConstantTable2.ConstantKeyValue(9)
		LSide.Power = ConstantTable2.ConstantKeyValue(9)

	End Sub

	''' <summary>
	''' Writes only ls.Power. It takes the standardized rate difference, subtracts the critical
	''' value from StandardNormalQuantile, and passes the result through StandardNormalCdf.
	''' </summary>
	Private Sub CalculatePower(
		ByRef ls As PassStructures.PoisDif2Structure
	)

		Dim TempAlpha As Double
		Dim TempPower As Double
		Dim CurrentVariance As Double
		Dim CurrentX As Double
		Dim ZValue As Double

		If ls.AltHypo = ConstantTable2.ConstantHashValue(2) Then
			TempAlpha = ls.Alpha / ConstantTable2.ConstantKeyValue(8)
		Else
			TempAlpha = ls.Alpha
		End If

		' The critical value is the negated quantile at TempAlpha, so a larger alpha lowers the
		' threshold.
		TempPower = -ApproximationMath.StandardNormalQuantile(TempAlpha)

		' TestType 0 uses the raw rate difference and ConstantHashValue(1) uses the square-root
		' form below. Any other value returns with ls.Power unchanged.
		Select Case ls.TestType
			Case Is = 0
				CurrentX = System.Math.Abs(ls.L2 - ls.L1)
			Case Is = ConstantTable2.ConstantHashValue(1)
				GoTo PoisDiffSqrtTest
			Case Else
				Exit Sub
		End Select

		' Abs keeps Sqrt from returning NaN if the sum is negative. Example: L1 = 4, L2 = 9 and N1
		' = N2 = 10 give sqrt(1.3) ≈ 1.140 and CurrentX = 5, so ZValue ≈ 4.385 minus the critical
		' value.
		CurrentVariance = ls.L1 / ls.N1 + ls.L2 / ls.N2
		CurrentVariance = System.Math.Sqrt(System.Math.Abs(CurrentVariance))

		' Guards the division below: if the spread equals ConstantKeyValue(5), Power takes that
		' same value and the method returns.
		If CurrentVariance = ConstantTable2.ConstantKeyValue(5) Then
			ls.Power = ConstantTable2.ConstantKeyValue(5)
			Exit Sub
		End If

		ZValue = CurrentX / CurrentVariance - TempPower
		ls.Power = ApproximationMath.StandardNormalCdf(ZValue)

		Exit Sub

PoisDiffSqrtTest:

		' Square-root form: the spread depends only on N1 and N2, scaled by ConstantKeyValue(11),
		' and not on the rates.
		CurrentX = System.Math.Abs(System.Math.Sqrt(ls.L2) - System.Math.Sqrt(ls.L1))

		CurrentVariance = ConstantTable2.ConstantKeyValue(0) / ls.N1 + ConstantTable2.ConstantKeyValue(0) / ls.N2
		CurrentVariance = System.Math.Sqrt(System.Math.Abs(CurrentVariance)) * ConstantTable2.ConstantKeyValue(11)

		If CurrentVariance = ConstantTable2.ConstantKeyValue(5) Then
			ls.Power = ConstantTable2.ConstantKeyValue(5)
			Exit Sub
		End If

		ZValue = CurrentX / CurrentVariance - TempPower
		ls.Power = ApproximationMath.StandardNormalCdf(ZValue)

	End Sub


	''' <summary>
	''' Finds the rate ratio at which power reaches LSide.Power, keeping L1 fixed and rebuilding L2
	''' as Ratio times L1 on each trial. Direction 0 scans upward toward LimitR.
	''' ConstantHashValue(1) grows an upper bound as the sample-size solvers do. Any other direction
	''' leaves LSide untouched.
	''' </summary>
	Private Sub SolveForRatio(
		ByRef LSide As PassStructures.PoisDif2Structure
	)

		Dim LowR As Double
		Dim HighR As Double
		Dim CurrentR As Double
		Dim LimitR As Double
		Dim StepR As Double
		Dim LastPower As Double
		Dim LowPower As Double
		Dim HighPower As Double
		Dim FoundSignificance As Integer
		Dim TempPowerNData As PassStructures.PoisDif2Structure

		Select Case LSide.RatioSearchDirection
			Case Is = 0
				' The starting ratio is derived from LimitR, not from LSide.Ratio.
				LimitR = ConstantTable2.ConstantKeyValue(2)
				CurrentR = LimitR / ConstantTable2.ConstantKeyValue(19)

				'Create a copy of LSide to be used in calculating power.
				TempPowerNData = WindowHelpers.DeepCopy(LSide)

' The step scan jumps back here with CurrentR at the first ratio that met the target, so that
' ratio becomes the lower end of a new interval ending at LimitR.
NewInterval:
				TempPowerNData.Ratio = CurrentR
				TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
				Call CalculatePower(TempPowerNData)

				If TempPowerNData.Power > LSide.Power Then
					' Repeated bisections of the interval
					LowPower = ConstantTable2.ConstantKeyValue(27)
					HighPower = ConstantTable2.ConstantKeyValue(20)
					' CurrentR is the passing end and LimitR the failing end. Each midpoint
					' replaces one of them, converging on the boundary from the passing side.
					For Counter1 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
						TempPowerNData.Ratio = (CurrentR + LimitR) / ConstantTable2.ConstantKeyValue(8)
						TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
						Call CalculatePower(TempPowerNData)

						If TempPowerNData.Power >= LSide.Power Then
							CurrentR = TempPowerNData.Ratio
							HighPower = TempPowerNData.Power
						Else
							LimitR = TempPowerNData.Ratio
							LowPower = TempPowerNData.Power
						End If
						If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
					Next Counter1

					' Recomputes at the passing end so the returned Power matches the returned
					' Ratio and L2, not the last midpoint.
					TempPowerNData.Ratio = CurrentR
					TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
					Call CalculatePower(TempPowerNData)
					LSide.Power = TempPowerNData.Power
					LSide.Ratio = TempPowerNData.Ratio
					LSide.L2 = TempPowerNData.L2

					Exit Sub
				End If

				' The step equals the starting ratio, so the trials are 2, 3, 4… times it until
				' LimitR is reached.
				StepR = CurrentR
				LastPower = TempPowerNData.Power

				For Counter2 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(2449)
					CurrentR += StepR
					If Not (CurrentR < LimitR) Then Exit For

					TempPowerNData.Ratio = CurrentR
					TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
					Call CalculatePower(TempPowerNData)

					If TempPowerNData.Power >= LSide.Power Then
						CurrentR = TempPowerNData.Ratio
						GoTo NewInterval
					End If
					' A drop in power means the scan has passed its peak without reaching the
					' target, so the scan stops and the markers are written.
					If TempPowerNData.Power < LastPower Then Exit For
					LastPower = TempPowerNData.Power
				Next Counter2

				LSide.Alpha = ConstantTable2.ConstantKeyValue(9)
				LSide.Power = ConstantTable2.ConstantKeyValue(9)
				LSide.Ratio = ConstantTable2.ConstantKeyValue(9)
				LSide.L2 = ConstantTable2.ConstantKeyValue(9)

			Case Is = ConstantTable2.ConstantHashValue(1)
				' LowR starts at ConstantKeyValue(91) and HighR at ConstantKeyValue(20). Each
				' failing probe becomes LowR and multiplies HighR by ConstantKeyValue(20).
				LowR = ConstantTable2.ConstantKeyValue(91)
				HighR = ConstantTable2.ConstantKeyValue(20)
				'Create a copy of LSide to be used in calculating power
				TempPowerNData = WindowHelpers.DeepCopy(LSide)
				'Set FoundSignificance to 0.
				FoundSignificance = ConstantTable2.ConstantHashValue(0)
				' Only the iteration count limits this expansion, since there is no SampleSizeCeiling check.
				For i11 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
					TempPowerNData.Ratio = HighR
					TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
					Call CalculatePower(TempPowerNData)

					If TempPowerNData.Power >= LSide.Power Then
						HighR = TempPowerNData.Ratio
						FoundSignificance = ConstantTable2.ConstantHashValue(1)
						Exit For
					End If

					HighR *= ConstantTable2.ConstantKeyValue(20)
					LowR = TempPowerNData.Ratio
				Next i11

				If FoundSignificance = ConstantTable2.ConstantHashValue(1) Then

					' Repeated bisections of the interval
					HighPower = ConstantTable2.ConstantKeyValue(20)
					LowPower = ConstantTable2.ConstantKeyValue(27)
					For Counter1 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
						' HighR stays on the passing side. Diff is refreshed on the copy, but only
						' Power, L2 and Ratio are copied back.
						TempPowerNData.Ratio = (LowR + HighR) / ConstantTable2.ConstantKeyValue(8)
						TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1
						TempPowerNData.Diff = TempPowerNData.L2 - TempPowerNData.L1
						Call CalculatePower(TempPowerNData)

						If TempPowerNData.Power >= LSide.Power Then
							HighR = TempPowerNData.Ratio
							HighPower = TempPowerNData.Power
						Else
							LowR = TempPowerNData.Ratio
							LowPower = TempPowerNData.Power
						End If
						If HighPower - LowPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
					Next Counter1

					TempPowerNData.Ratio = HighR
					TempPowerNData.L2 = TempPowerNData.Ratio * TempPowerNData.L1

					Call CalculatePower(TempPowerNData)
					LSide.Power = TempPowerNData.Power
					LSide.L2 = TempPowerNData.L2
					LSide.Ratio = TempPowerNData.Ratio

					Exit Sub
				End If

				LSide.Alpha = ConstantTable2.ConstantKeyValue(9)
				LSide.Power = ConstantTable2.ConstantKeyValue(9)
				LSide.Ratio = ConstantTable2.ConstantKeyValue(9)
				LSide.L2 = ConstantTable2.ConstantKeyValue(9)

		End Select

	End Sub

	''' <summary>
	''' Loads column SimNum of LeftSide into LSide: the sizes according to UseR, then L1, then the
	''' L2, Diff and Ratio fields according to L2EntryType, then Alpha and the target Power.
	''' </summary>
	Private Sub LoadScenario(
		ByRef SimNum As Integer,
		ByRef LSide As PassStructures.PoisDif2Structure,
		ByRef LeftSide As Double(,)
	)

		' For UseR N2, N1 and a fixed N2 are read via NoR. For R, N2 is N1 times the second row.
		' For PercN1, the first row's total is split: a share scaled by ConstantKeyValue(10) goes
		' to N1, and N2 gets the absolute remainder, so a total of 50 with N1 = 20 gives N2 = 30.
		Select Case LSide.UseR
			Case Is = _UseRType.N2 'N1
				LSide.N1 = LeftSide(ConstantTable2.ConstantHashValue(2), SimNum)
				GoTo NoR
			Case Is = _UseRType.R
				LSide.N1 = LeftSide(ConstantTable2.ConstantHashValue(2), SimNum)
				' N1 is clamped to at least ConstantKeyValue(0) before N2 is derived, so N2 uses
				' the clamped value.
				If LSide.N1 < ConstantTable2.ConstantKeyValue(0) Then LSide.N1 = ConstantTable2.ConstantKeyValue(0)
				LSide.N2 = LSide.N1 * LeftSide(ConstantTable2.ConstantHashValue(12), SimNum)
			Case Is = _UseRType.PercN1
				LSide.N1 = LeftSide(ConstantTable2.ConstantHashValue(2), SimNum) * LeftSide(ConstantTable2.ConstantHashValue(12), SimNum) / ConstantTable2.ConstantKeyValue(10)
				If LSide.N1 < ConstantTable2.ConstantKeyValue(0) Then LSide.N1 = ConstantTable2.ConstantKeyValue(0)
				LSide.N2 = System.Math.Abs(LeftSide(ConstantTable2.ConstantHashValue(2), SimNum) - LSide.N1)

		End Select
		GoTo MainBody

NoR:

		If LSide.N1 < ConstantTable2.ConstantKeyValue(0) Then LSide.N1 = ConstantTable2.ConstantKeyValue(0)
		LSide.N2 = LeftSide(ConstantTable2.ConstantHashValue(12), SimNum)  'N2.

MainBody:


		LSide.L1 = LeftSide(ConstantTable2.ConstantHashValue(7), SimNum)
		' Rates are derived only when L1 exceeds ConstantKeyValue(5), which guards the division by
		' L1. Otherwise Diff, Ratio and L2 get the ConstantKeyValue(9) marker.
		If LSide.L1 > ConstantTable2.ConstantKeyValue(5) Then

			' Offset by ConstantHashValue(31), the code says what the row holds: 0 for L2, 1 for
			' Diff, 2 for Ratio. Example for 1: L1 = 4 and Diff 5 give L2 = 9 and Ratio 2.25.
			' Other codes change none of the three.
			Select Case LSide.L2EntryType - ConstantTable2.ConstantHashValue(31)
				Case Is = 0

					LSide.L2 = LeftSide(ConstantTable2.ConstantHashValue(15), SimNum)

					LSide.Diff = LSide.L2 - LSide.L1

					LSide.Ratio = LSide.L2 / LSide.L1


				Case Is = 1
					LSide.Diff = LeftSide(ConstantTable2.ConstantHashValue(15), SimNum)
					LSide.L2 = LSide.L1 + LSide.Diff

					LSide.Ratio = LSide.L2 / LSide.L1



				Case Is = 2
					LSide.Ratio = LeftSide(ConstantTable2.ConstantHashValue(15), SimNum)
					LSide.L2 = LSide.Ratio * LSide.L1

					LSide.Diff = LSide.L2 - LSide.L1

				Case Else
			End Select
		Else
			LSide.Diff = ConstantTable2.ConstantKeyValue(9)
			LSide.Ratio = ConstantTable2.ConstantKeyValue(9)
			LSide.L2 = ConstantTable2.ConstantKeyValue(9)
		End If

		' Alpha and the target Power are read on every path, including when L1 fails the
		' threshold.
		LSide.Alpha = LeftSide(ConstantTable2.ConstantHashValue(8), SimNum)  'Alpha
		LSide.Power = LeftSide(ConstantTable2.ConstantHashValue(1), SimNum)  'Power

	End Sub

	Private Enum SolverField As Integer
		Origin = 0
		Power = 1
		Slope = 2
		Intercept = 3
		Variance = 4
		Deviation = 5
		Alpha = 6
		N = 7
		N1 = 8
		Mean = 9
		R = 10
		Count = 11
		Offset = 12
		Length = 13
		Ratio = 14
	End Enum

End Module
