' Estimates sample size and power for a two-group survival comparison in which each group's event
' rate is exponential. ReadRow loads one column of the parameter matrix into a LogRank2GdType
' record, derives both groups' sizes and hazard quantities, and writes the derived hazard values
' back into the matrix. ComputePower turns a filled record into a power value. SearchGroup1Size
' and SearchGroup2Size call ComputePower repeatedly to find the smallest group size that reaches
' the requested power. Numeric codes and defaults all come from the ConstantTable2 lookups, so the
' same table must back every routine.
Option Strict Off
Option Explicit On
Imports System.Math

Module SampleSizeCalculator5

	''' <summary>
	''' Parameter codes are not assigned in declaration order (Weight, M1/M2, S1/S2 and Scale break
	''' the sequence), so read a member's value from its initializer, never from its position.
	''' </summary>
	Private Enum ParameterKind
		NoneValue = 0
		Power = 1
		Alpha = 2
		Ratio = 3
		Accrual = 4
		Duration = 5
		FollowUp = 6
		Dropout = 7
		Sided = 8
		W = 9
		Total = 10
		Weight = 22
		Median = 11
		M1 = 13
		M2 = 12
		S1 = 15
		S2 = 14
		Lambda0 = 16
		Lambda1 = 17
		HazardRatio = 18
		Shape = 19
		Scale = 31
		Tail = 23
		Ratio2 = 20
		Stage = 21
		H0 = 24
		H1 = 25
		Events = 26
		N1 = 27
		Bound = 28
		R = 29
		Margin = 30
	End Enum

	''' <summary>
	''' X is indexed (parameter, column), and IRow selects the column to read. Pr is filled in
	''' place, and when SolveFor matches, the derived hazard fields are also written back into X for
	''' that column.
	''' </summary>
	Private Sub ReadRow(ByVal IRow As Integer, ByRef Pr As PowerTypes.LogRank2GdType, ByRef X(,) As Double)
		Dim useR As Integer

		Pr.Finish = ConstantTable2.ConstantHashValue(0)
		Pr.iter = ConstantTable2.ConstantHashValue(0)
		Pr.Alpha = X(ConstantTable2.ConstantHashValue(2), IRow)
		Pr.Power = X(ConstantTable2.ConstantHashValue(1), IRow)
		Pr.Ta = X(ConstantTable2.ConstantHashValue(15), IRow)
		Pr.Tf = X(ConstantTable2.ConstantHashValue(8), IRow)
		' Total study time is accrual plus follow-up. ComputePower uses Ta and Tf separately, so
		' both must be read before any power call.
		Pr.T = Pr.Ta + Pr.Tf
		Pr.W = X(ConstantTable2.ConstantHashValue(25), IRow)
		useR = Pr.UseR
		' UseR picks how the two group sizes come from X. Mode 0 reads both sizes. Mode 1
		' multiplies N1 by a ratio and rounds up, so N1 = 40 with ratio 1.5 gives N2 = 60. Mode 2
		' treats the first value as a total and the second as a share.
		Select Case useR
			Case 0
				Pr.N1 = X(ConstantTable2.ConstantHashValue(12), IRow)
				If Pr.N1 < ConstantTable2.ConstantKeyValue(0) Then
					Pr.N1 = ConstantTable2.ConstantKeyValue(0)
				End If
				Pr.N2 = X(ConstantTable2.ConstantHashValue(7), IRow)
			Case 1
				Pr.N1 = X(ConstantTable2.ConstantHashValue(12), IRow)
				If Pr.N1 < ConstantTable2.ConstantKeyValue(0) Then
					Pr.N1 = ConstantTable2.ConstantKeyValue(0)
				End If
				Pr.N2 = Ceiling(Pr.N1 * X(ConstantTable2.ConstantHashValue(7), IRow))
			Case 2
				' N2 is the remainder of the total after N1, taken as an absolute value so a share
				' larger than the whole still gives a non-negative size.
				Pr.N1 = Ceiling(X(ConstantTable2.ConstantHashValue(12), IRow) * X(ConstantTable2.ConstantHashValue(7), IRow) / ConstantTable2.ConstantKeyValue(10))
				If Pr.N1 < ConstantTable2.ConstantKeyValue(0) Then
					Pr.N1 = ConstantTable2.ConstantKeyValue(0)
				End If
				Pr.N2 = Abs(X(ConstantTable2.ConstantHashValue(12), IRow) - Pr.N1)
		End Select
		Pr.N = Pr.N1 + Pr.N2

		' Hazard inputs are only derived when SolveFor is one of the listed codes; for any other
		' target, the hazard fields keep whatever values Pr already held.
		Select Case Pr.SolveFor
			Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(1)
				' Hazard ratio
				Pr.HR = ConstantTable2.ConstantKeyValue(9)
				Pr.L0 = ConstantTable2.ConstantKeyValue(9)
				Pr.L1 = ConstantTable2.ConstantKeyValue(9)
				Pr.M0 = ConstantTable2.ConstantKeyValue(9)
				Pr.M1 = ConstantTable2.ConstantKeyValue(9)
				Pr.S0 = ConstantTable2.ConstantKeyValue(9)
				Pr.S1 = ConstantTable2.ConstantKeyValue(9)
				' LinType says which pair of inputs the user supplied. The pairs are two rates, a
				' rate with HR, two medians, a median with HR, two survival proportions, or a
				' survival proportion with HR. The missing quantities are derived from whichever
				' pair was given.
				Select Case Pr.LinType
					Case 0
						Pr.L0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.L1 = X(ConstantTable2.ConstantHashValue(6), IRow)
						' Each derivation runs only when its inputs exceed key entry 5, which
						' keeps Log and division away from inputs that don't qualify.
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.HR = Pr.L1 / Pr.L0
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							' The median-like value is a fixed log constant divided by the rate,
							' so doubling L0 halves M0.
							Pr.M0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L0
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L1
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							' S0 and S1 here are exp(-rate) with no time factor, i.e. survival at
							' one time unit. The survival-input cases instead use T0.
							Pr.S0 = Exp(-Pr.L0)
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S1 = Exp(-Pr.L1)
						End If
					Case 1
						Pr.L0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.HR = X(ConstantTable2.ConstantHashValue(6), IRow)
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.HR > ConstantTable2.ConstantKeyValue(5) Then
							Pr.L1 = Pr.L0 * Pr.HR
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L0
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L1
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S0 = Exp(-Pr.L0)
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S1 = Exp(-Pr.L1)
						End If
					Case 2
						' Use median time
						Pr.M0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.M1 = X(ConstantTable2.ConstantHashValue(6), IRow)
						If Pr.M0 > ConstantTable2.ConstantKeyValue(5) Then
							Select Case Pr.M0
								Case Is > ConstantTable2.ConstantKeyValue(5)
									' The inner Case repeats the outer If test, so L0 is set
									' exactly when M0 passes the guard.
									Pr.L0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.M0
							End Select
						End If
						If Pr.M1 > ConstantTable2.ConstantKeyValue(5) Then
							Select Case Pr.M1
								Case Is > ConstantTable2.ConstantKeyValue(5)
									Pr.L1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.M1
							End Select
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.HR = Pr.L1 / Pr.L0
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S0 = Exp(-Pr.L0)
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S1 = Exp(-Pr.L1)
						End If
					Case 3
						Pr.M0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.HR = X(ConstantTable2.ConstantHashValue(6), IRow)
						If Pr.M0 > ConstantTable2.ConstantKeyValue(5) Then
							Select Case Pr.M0
								Case Is > ConstantTable2.ConstantKeyValue(5)
									Pr.L0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.M0
							End Select
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.HR > ConstantTable2.ConstantKeyValue(5) Then
							Pr.L1 = Pr.L0 * Pr.HR
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L1
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S0 = Exp(-Pr.L0)
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.S1 = Exp(-Pr.L1)
						End If
					Case 4
						Pr.S0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.S1 = X(ConstantTable2.ConstantHashValue(6), IRow)
						Dim T As Double
						' Survival proportions are measured at Pr.T0, which must already be set on
						' the record; without a positive T0, no rate is derived and HR stays at
						' its default.
						If Pr.S0 > ConstantTable2.ConstantKeyValue(5) And Pr.S1 > ConstantTable2.ConstantKeyValue(5) And Pr.T0 > ConstantTable2.ConstantKeyValue(5) Then
							T = ConstantTable2.ConstantKeyValue(5)
							If Pr.T0 > ConstantTable2.ConstantKeyValue(5) Then
								T = Pr.T0
							End If
							If T > ConstantTable2.ConstantKeyValue(5) Then
								' This inverts S = exp(-L*T). For example, S0 = exp(-1) at T0 = 2
								' gives L0 = 0.5.
								Pr.L0 = -Log(Pr.S0) / T
								Pr.L1 = -Log(Pr.S1) / T
								If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
									Pr.HR = Pr.L1 / Pr.L0
								Else
									Pr.HR = ConstantTable2.ConstantKeyValue(9)
								End If
							End If
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.HR = Pr.L1 / Pr.L0
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L0
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L1
						End If
					Case 5
						Pr.S0 = X(ConstantTable2.ConstantHashValue(24), IRow)
						Pr.HR = X(ConstantTable2.ConstantHashValue(6), IRow)
						Dim T As Double
						If Pr.S0 > ConstantTable2.ConstantKeyValue(5) And Pr.HR > ConstantTable2.ConstantKeyValue(5) And Pr.T0 > ConstantTable2.ConstantKeyValue(5) Then
							T = ConstantTable2.ConstantKeyValue(5)
							If Pr.T0 > ConstantTable2.ConstantKeyValue(5) Then
								T = Pr.T0
							End If
							If T > ConstantTable2.ConstantKeyValue(5) Then
								Pr.L0 = -Log(Pr.S0) / T
							End If
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) And Pr.HR > ConstantTable2.ConstantKeyValue(5) Then
							Pr.L1 = Pr.L0 * Pr.HR
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) And Pr.T0 > ConstantTable2.ConstantKeyValue(5) Then
							' With an HR input, group 1's survival is projected to the same time
							' T0 from the derived rate L1.
							Pr.S1 = Exp(-Pr.L1 * Pr.T0)
						End If
						If Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M0 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L0
						End If
						If Pr.L1 > ConstantTable2.ConstantKeyValue(5) Then
							Pr.M1 = Log(ConstantTable2.ConstantKeyValue(8)) / Pr.L1
						End If
				End Select
				' Derived values go back into fixed rows of X so the matrix shows the full hazard
				' set for this column. ET is written as it stands on the record, before any power
				' call for this row.
				X(ConstantTable2.ConstantHashValue(3), IRow) = Pr.HR
				X(ConstantTable2.ConstantHashValue(120), IRow) = Pr.L0
				X(ConstantTable2.ConstantHashValue(31), IRow) = Pr.M0
				X(ConstantTable2.ConstantHashValue(18), IRow) = Pr.S0
				X(ConstantTable2.ConstantHashValue(4), IRow) = Pr.L1
				X(ConstantTable2.ConstantHashValue(48), IRow) = Pr.M1
				X(ConstantTable2.ConstantHashValue(67), IRow) = Pr.S1
				X(ConstantTable2.ConstantHashValue(121), IRow) = Pr.ET
		End Select
		' Old1 and Old2 are cleared so that no comparison value carries over from a previous row.
		Pr.Old1 = ConstantTable2.ConstantKeyValue(9)
		Pr.Old2 = ConstantTable2.ConstantKeyValue(9)
	End Sub

	''' <summary>
	''' Power is the normal CDF of an expected log-rank z statistic minus the critical z. It depends
	''' on the rates L0/L1, accrual Ta, follow-up Tf, sizes N1/N2, loss fraction W, Alpha and
	''' AltHypo. As side effects it also sets P0/P1, E1/E2/ET and N.
	''' </summary>
	Private Sub ComputePower(ByRef Pr As PowerTypes.LogRank2GdType)
		Dim zAlpha As Double
		Dim loss1 As Double
		Dim loss2 As Double
		Dim eff1 As Double
		Dim eff2 As Double
		Dim events2 As Double
		Dim zValue As Double
		If Pr.L1 > ConstantTable2.ConstantKeyValue(5) And Pr.L0 > ConstantTable2.ConstantKeyValue(5) Then
			' AltHypo equal to hash code 12 selects the alternative divisor for Alpha, which
			' splits alpha across sides.
			Dim sides As Double = ConstantTable2.ConstantKeyValue(0)
			If Pr.AltHypo = ConstantTable2.ConstantHashValue(12) Then
				sides = ConstantTable2.ConstantKeyValue(8)
			End If
			Dim events1 As Double
			Dim hazardRatio As Double
			Dim allocation As Double
			Dim quantile As Double = ConstantTable2.ConstantKeyValue(0) - Pr.Alpha / sides
			zAlpha = ApproximationMath.StandardNormalQuantile(quantile)
			' The difference of exponentials over L*Ta is the average of exp(-L*t) for t from Tf
			' to Ta+Tf. P1 and P0 are the table constant minus that average, under uniform entry
			' over the accrual period.
			Pr.P1 = Exp(-Pr.L1 * Pr.Tf) - Exp(-Pr.L1 * (Pr.Ta + Pr.Tf))
			Pr.P1 = ConstantTable2.ConstantKeyValue(0) - Pr.P1 / (Pr.L1 * Pr.Ta)
			Pr.P0 = Exp(-Pr.L0 * Pr.Tf) - Exp(-Pr.L0 * (Pr.Ta + Pr.Tf))
			Pr.P0 = ConstantTable2.ConstantKeyValue(0) - Pr.P0 / (Pr.L0 * Pr.Ta)
			' W is applied as a proportion of each group lost. The effective size is floored at
			' key entry 0, and a group of size key entry 5 is forced to key entry 5.
			loss1 = Pr.N1 * Pr.W
			loss2 = Pr.N2 * Pr.W
			eff1 = Pr.N1 - loss1
			eff2 = Pr.N2 - loss2
			If eff1 < ConstantTable2.ConstantKeyValue(0) Then
				eff1 = ConstantTable2.ConstantKeyValue(0)
			End If
			If Pr.N1 = ConstantTable2.ConstantKeyValue(5) Then
				eff1 = ConstantTable2.ConstantKeyValue(5)
			End If
			If eff2 < ConstantTable2.ConstantKeyValue(0) Then
				eff2 = ConstantTable2.ConstantKeyValue(0)
			End If
			If Pr.N2 = ConstantTable2.ConstantKeyValue(5) Then
				eff2 = ConstantTable2.ConstantKeyValue(5)
			End If
			' Group 1 events use P1, which comes from L1, and group 2 events use P0. The names
			' events1/events2 follow the groups, not the hazard suffixes.
			events1 = eff1 * Pr.P1
			events2 = eff2 * Pr.P0
			Dim totalEvents As Double = events1 + events2
			' The ratio here is L0/L1, the reciprocal of the HR stored by ReadRow. Allocation is
			' the effective group-2 to group-1 size ratio.
			hazardRatio = Pr.L0 / Pr.L1
			allocation = eff2 / eff1
			' The z statistic grows with the square root of expected events times allocation and
			' changes sign as hazardRatio crosses key entry 0.
			Dim zStat As Double = Sqrt(Abs(totalEvents * allocation)) * (hazardRatio - ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(0) + allocation * hazardRatio)
			Pr.N = Pr.N1 + Pr.N2
			Pr.E1 = events1
			Pr.E2 = events2
			Pr.ET = events1 + events2
			zValue = zStat - zAlpha
			Pr.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
		Else
			' Without two rates above the threshold, power is pinned to key entry 5. The searches
			' below treat a repeated power as a plateau and stop.
			Pr.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		End If
	End Sub

	''' <summary>
	''' Finds the smallest N1 whose power meets Pr.Power, with N2 following N1 through uy under
	''' Pr.UseR. The search has an expansion phase and then a bisection phase, and only the final
	''' answer is written to Pr.
	''' </summary>
	Private Sub SearchGroup1Size(ByVal uy As Double, ByRef Pr As PowerTypes.LogRank2GdType)
		Dim powerLow As Double
		Dim prevN1 As Double
		Dim prevN2 As Double
		Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
		Dim highN As Double = ConstantTable2.ConstantKeyValue(19)

		Dim trial As PowerTypes.LogRank2GdType
		Dim found As Integer
		Dim lastPower As Double

		' All trials run on a deep copy, so Pr keeps its input values until the result is
		' committed.
		trial = CType(WindowHelpers.DeepCopy(Pr), PowerTypes.LogRank2GdType)

		found = ConstantTable2.ConstantHashValue(0)
		' The starting lastPower comes from key entry 27, so the first trial can't match it. If
		' later power stops changing between expansions, the target is treated as unreachable.
		lastPower = ConstantTable2.ConstantKeyValue(27)

		Dim iteration As Integer = ConstantTable2.ConstantHashValue(1)
		Do
			trial.N1 = highN

			Select Case trial.UseR
				Case 0
					trial.N2 = uy
				Case 1
					' In ratio mode N2 is N1 times uy rounded up, so N1 = 41 and uy = 1.5 give N2
					' = 62.
					trial.N2 = trial.N1 * uy
				Case 2
					trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - uy) / uy
			End Select

			trial.N2 = Ceiling(trial.N2)
			ComputePower(trial)

			If lastPower = trial.PowerTrial Then
				found = ConstantTable2.ConstantHashValue(0)
				Exit Do
			Else
				lastPower = trial.PowerTrial
			End If

			' The first N1 that meets the target becomes the upper bracket. Until then, highN
			' grows geometrically and lowN records the last failing size.
			If trial.PowerTrial >= Pr.Power Then
				highN = trial.N1
				found = ConstantTable2.ConstantHashValue(1)
				Exit Do
			Else
				highN = highN * ConstantTable2.ConstantKeyValue(20)
				lowN = trial.N1
				' The expansion gives up once a failing size exceeds GlobalState.MaxN, leaving
				' found unset.
				If lowN > GlobalState.MaxN Then
					Exit Do
				End If
			End If

			iteration = iteration + ConstantTable2.ConstantHashValue(1)
		Loop While iteration <= ConstantTable2.ConstantHashValue(541)

		Dim powerHigh As Double
		Dim bisection As Integer
		If found = ConstantTable2.ConstantHashValue(1) Then
			powerHigh = ConstantTable2.ConstantKeyValue(20)
			powerLow = ConstantTable2.ConstantKeyValue(27)
			prevN1 = ConstantTable2.ConstantKeyValue(27)
			prevN2 = ConstantTable2.ConstantKeyValue(28)
			bisection = ConstantTable2.ConstantHashValue(1)
			Do
				' The rounded-up midpoint moves highN down on success and lowN up on failure, so
				' highN always holds a size known to meet the target.
				trial.N1 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
				trial.N1 = Ceiling(trial.N1)
				Select Case trial.UseR
					Case 0
						trial.N2 = uy
					Case 1
						trial.N2 = trial.N1 * uy
					Case 2
						trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - uy) / uy
				End Select
				trial.N2 = Ceiling(trial.N2)
				trial.N = trial.N1 + trial.N2
				' When the rounded pair repeats, the bracket can no longer narrow, so the loop
				' stops.
				If trial.N1 = prevN1 And trial.N2 = prevN2 Then
					Exit Do
				End If

				ComputePower(trial)

				If trial.PowerTrial >= Pr.Power Then
					highN = trial.N1
					powerHigh = trial.PowerTrial
				Else
					lowN = trial.N1
					powerLow = trial.PowerTrial
				End If

				' The loop also stops when the bracketing powers are within key entry 29 of each
				' other, or after the hash-32 round limit.
				If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then
					Exit Do
				End If

				prevN1 = trial.N1
				prevN2 = trial.N2

				bisection = bisection + ConstantTable2.ConstantHashValue(1)
			Loop While bisection <= ConstantTable2.ConstantHashValue(32)
			' The result is recomputed on Pr itself so that its events, N and PowerTrial match the
			' committed highN.
			Pr.N1 = highN
			Select Case Pr.UseR
				Case 0
					Pr.N2 = uy
				Case 1
					Pr.N2 = Pr.N1 * uy
				Case 2
					Pr.N2 = Pr.N1 * (ConstantTable2.ConstantKeyValue(10) - uy) / uy
			End Select
			Pr.N2 = Ceiling(Pr.N2)
			ComputePower(Pr)
		Else
			' When no size reaches the target, the result fields are set to the key-entry-9
			' default. In mode 0, N2 is left as it was because it doesn't depend on N1.
			Pr.N1 = ConstantTable2.ConstantKeyValue(9)
			Pr.N = ConstantTable2.ConstantKeyValue(9)
			Pr.Alpha = ConstantTable2.ConstantKeyValue(9)
			Pr.PowerTrial = ConstantTable2.ConstantKeyValue(9)
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(9)
			Select Case Pr.UseR
				Case 0
				Case 1
					Pr.N2 = ConstantTable2.ConstantKeyValue(9)
				Case 2
					Pr.N2 = ConstantTable2.ConstantKeyValue(9)
			End Select
		End If

		' BetaTrial is one table constant minus the achieved power, unless the requested power is
		' the default marker.
		If Pr.Power = ConstantTable2.ConstantKeyValue(9) Then
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(9)
		Else
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Pr.PowerTrial
		End If
	End Sub

	''' <summary>
	''' Same expand-then-bisect search as SearchGroup1Size, except N1 stays fixed and only N2
	''' varies.
	''' </summary>
	Private Sub SearchGroup2Size(ByRef Pr As PowerTypes.LogRank2GdType)
		Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)

		Dim highN As Double
		Dim trial As PowerTypes.LogRank2GdType
		Dim found As Integer
		Dim lastPower As Double
		Dim powerLow As Double
		Dim prevN1 As Double
		Dim prevN2 As Double

		highN = ConstantTable2.ConstantKeyValue(19)
		' UseR is forced to the hash-0 mode on Pr itself before copying. The caller sees this
		' change, and ComputePower uses trial.N2 directly.
		Pr.UseR = ConstantTable2.ConstantHashValue(0)
		trial = CType(WindowHelpers.DeepCopy(Pr), PowerTypes.LogRank2GdType)

		found = ConstantTable2.ConstantHashValue(0)
		lastPower = ConstantTable2.ConstantKeyValue(27)
		Dim iteration As Integer = ConstantTable2.ConstantHashValue(1)
		Do
			trial.N2 = highN

			ComputePower(trial)

			If lastPower = trial.PowerTrial Then
				found = ConstantTable2.ConstantHashValue(0)
				Exit Do
			Else
				lastPower = trial.PowerTrial
			End If

			If trial.PowerTrial >= Pr.Power Then
				highN = trial.N2
				found = ConstantTable2.ConstantHashValue(1)
				Exit Do
			Else
				highN = highN * ConstantTable2.ConstantKeyValue(20)
				lowN = trial.N2
				If lowN > GlobalState.MaxN Then
					Exit Do
				End If
			End If

			iteration = iteration + ConstantTable2.ConstantHashValue(1)
		Loop While iteration <= ConstantTable2.ConstantHashValue(541)

		Dim powerHigh As Double
		Dim bisection As Integer
		If found = ConstantTable2.ConstantHashValue(1) Then
			powerHigh = ConstantTable2.ConstantKeyValue(20)
			powerLow = ConstantTable2.ConstantKeyValue(27)
			prevN1 = ConstantTable2.ConstantKeyValue(27)
			prevN2 = ConstantTable2.ConstantKeyValue(28)
			bisection = ConstantTable2.ConstantHashValue(1)
			Do
				trial.N2 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
				trial.N2 = Ceiling(trial.N2)
				' N1 never changes here, so the repeat test effectively stops when the rounded N2
				' midpoint repeats.
				If trial.N1 = prevN1 And trial.N2 = prevN2 Then
					Exit Do
				End If

				ComputePower(trial)

				If trial.PowerTrial >= Pr.Power Then
					highN = trial.N2
					powerHigh = trial.PowerTrial
				Else
					lowN = trial.N2
					powerLow = trial.PowerTrial
				End If

				If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then
					Exit Do
				End If

				prevN1 = trial.N1
				prevN2 = trial.N2

				bisection = bisection + ConstantTable2.ConstantHashValue(1)
			Loop While bisection <= ConstantTable2.ConstantHashValue(32)
			' Only N2 is committed. ComputePower then refreshes N, the event counts and PowerTrial
			' on Pr.
			Pr.N2 = highN
			ComputePower(Pr)
		Else
			' On failure N1 keeps its input value, while N2, N, Alpha and the power fields take
			' the default.
			Pr.N2 = ConstantTable2.ConstantKeyValue(9)
			Pr.N = ConstantTable2.ConstantKeyValue(9)
			Pr.Alpha = ConstantTable2.ConstantKeyValue(9)
			Pr.PowerTrial = ConstantTable2.ConstantKeyValue(9)
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(9)
		End If

		If Pr.Power = ConstantTable2.ConstantKeyValue(9) Then
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(9)
		Else
			Pr.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Pr.PowerTrial
		End If
	End Sub

End Module
