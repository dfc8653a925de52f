' Computes the power of a two-group proportion comparison and moves the inputs and results between
' a detail record and the numeric grid Distpr, in which the first index picks a table-defined row
' and the second picks a column. RunTrial copies the record fields into one column of Distpr.
' PrepareDistribution then reads that column back into a P2Type hypothesis, derives the bounded
' null and alternative values and per-group sizes, and writes them back. ComputeTrialPower turns
' the hypothesis into power and beta with a normal approximation, and RunTrial copies those
' results back to the record. Each routine runs its steps in an order set by state integers that
' are combined by XOR with table constants.
Option Strict Off
Imports System.Math

Module PowerCalculator28
	Private Enum ParameterIndex As Integer
		IndexZero = 0
		IndexOne = 1
		IndexThree = 3
		IndexFive = 5
		IndexN1 = 7
		IndexEight = 8
		IndexNine = 9
		IndexM1 = 10
		IndexM2 = 11
		IndexSixteen = 16
		IndexSeventeen = 17
		IndexDZero = 18
		IndexFifteen = 15
		IndexTwelve = 12
		IndexThirteen = 13
		IndexTwentyOne = 21
		IndexTwentyTwo = 22
		IndexTwentyThree = 23
		IndexTwentyFour = 24
	End Enum
	Private Enum ResultColumn As Integer
		ColumnZero = 0
		ColumnOne = 1
		ColumnTwo = 2
		ColumnThree = 3
		ColumnFour = 4
		DZeroColumn = 5
		ColumnSix = 6
		Group = 7
		ColumnEight = 8
	End Enum
	''' <summary>
	''' Loads alpha, beta, proportions and ICC from column Z3 of Distpr into Hypo, derives the
	''' bounded values and group sizes, and writes the derived values back into the same column. Z1
	''' and Z2 only receive table constants. GVAL and EPSIL are only set to a table key value before
	''' the routine exits.
	''' </summary>
	Private Sub PrepareDistribution(ByRef Z1 As Integer, ByRef Z2 As Integer, ByRef Z3 As Integer, ByRef GVAL As Double, ByRef EPSIL As Double, ByRef Hypo As PowerTypes.P2Type, ByRef Distpr As Double(,))
		Dim MM2 As Integer
		Dim N1 As Double, M1 As Double
		Dim Mode As Integer
		Dim Kind As Integer, Step1 As Integer, Step2 As Integer, Step3 As Integer

		Z1 = ConstantTable2.ConstantHashValue(0)
		GoTo L1
L0:
		' Each pass XORs Step1 with a table constant and dispatches on the result, and each case
		' stores the literal for its next state. Changing one of these literals or table entries
		' reorders or cuts the sequence, so edit cases only together with their successors.
		Step1 = Step1 Xor ConstantTable2.ConstantHashValue(505)
		Select Case Step1
			Case -151
				' When the stored delta row equals the table key value, control takes the path
				' that copies the P2 row into the delta row at L2. Any other value skips that copy
				' and keeps the stored delta.
				If Distpr(ConstantTable2.ConstantHashValue(6), Z3) <> ConstantTable2.ConstantKeyValue(9) Then
					GoTo L3
				End If
				GoTo L10
			Case -150
				Z2 = ConstantTable2.ConstantHashValue(0)
				Step1 = -26
				GoTo L0
			Case -149
				Hypo.P2 = Distpr(ConstantTable2.ConstantHashValue(2), Z3)
				Step1 = -28
				GoTo L0
			Case -148
				GoTo L2
		End Select
L1:
		Step1 = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
		GoTo L0
L2:
		Distpr(ConstantTable2.ConstantHashValue(6), Z3) = Hypo.P2
L3:
		Kind = ConstantTable2.ConstantHashValue(0)
		GoTo L5
L4:
		' Second stage: reads Alpha, Beta and ICC, then runs DeriveBoundedValue several times with
		' different Kind and Mode selectors, so that P1H0 and P1H1 get Value, Difference and
		' Ratio. Several rows of column Z3 are overwritten with those results, and the later steps
		' depend on them.
		Step2 = Step2 Xor ConstantTable2.ConstantHashValue(85)
		Select Case Step2
			Case -140
				Hypo.Alpha = Distpr(ConstantTable2.ConstantHashValue(12), Z3)
				Step2 = -24
				GoTo L4
			Case -139
				' The selectors Kind and Mode are reassigned between calls, so each
				' DeriveBoundedValue call sees whatever values the preceding cases left in them.
				PowerCalculator10.DeriveBoundedValue(Kind, Hypo.ParmType, Distpr(ConstantTable2.ConstantHashValue(6), Z3), Hypo.P2, Hypo.P1H0.Value, MM2)
				Step2 = -239
				GoTo L4
			Case -138
				Distpr(ConstantTable2.ConstantHashValue(48), Z3) = Hypo.P1H0.Difference
				Step2 = -237
				GoTo L4
			Case -137
				Mode = ConstantTable2.ConstantHashValue(2)
				Step2 = -21
				GoTo L4
			Case -136
				Distpr(ConstantTable2.ConstantHashValue(4), Z3) = Hypo.P1H1.Ratio
				Step2 = -238
				GoTo L4
			Case -135
				Mode = ConstantTable2.ConstantHashValue(2)
				Step2 = -226
				GoTo L4
			Case -134
				Kind = ConstantTable2.ConstantHashValue(0)
				Step2 = -29
				GoTo L4
			Case -133
				' ICC is taken as an absolute value, so a negative entry in the grid is treated
				' like its positive counterpart.
				Hypo.ICC = Abs(Distpr(ConstantTable2.ConstantHashValue(26), Z3))
				Step2 = -233
				GoTo L4
			Case -132
				Distpr(ConstantTable2.ConstantHashValue(25), Z3) = Hypo.P1H1.Difference
				Step2 = -18
				GoTo L4
			Case -131
				Kind = ConstantTable2.ConstantHashValue(2)
				PowerCalculator10.DeriveBoundedValue(Mode, Kind, Hypo.P1H0.Ratio, Hypo.P2, Hypo.P1H0.Value, MM2)
				Step2 = -23
				GoTo L4
			Case -130
				Hypo.Beta = Distpr(ConstantTable2.ConstantHashValue(7), Z3)
				Step2 = -19
				GoTo L4
			Case -129
				Distpr(ConstantTable2.ConstantHashValue(31), Z3) = Hypo.P1H0.Value
				Step2 = -32
				GoTo L4
			Case -128
				Mode = ConstantTable2.ConstantHashValue(1)
				PowerCalculator10.DeriveBoundedValue(Kind, Mode, Hypo.P1H1.Difference, Hypo.P2, Hypo.P1H1.Value, MM2)
				Step2 = -17
				GoTo L4
			Case -127
				' An ICC below the table key value is kept as it is. Otherwise the dispatch goes
				' on, and case -119 replaces it with a fixed table value at L6.
				If Not (Hypo.ICC >= ConstantTable2.ConstantKeyValue(0)) Then
					GoTo L7
				End If
				Step2 = -225
				GoTo L4
			Case -126
				PowerCalculator10.DeriveBoundedValue(Kind, Hypo.ParmType, Distpr(ConstantTable2.ConstantHashValue(1), Z3), Hypo.P2, Hypo.P1H1.Value, MM2)
				Step2 = -20
				GoTo L4
			Case -125
				Mode = -1
				PowerCalculator10.DeriveBoundedValue(Kind, Mode, Hypo.P1H0.Difference, Hypo.P2, Hypo.P1H0.Value, MM2)
				Step2 = -31
				GoTo L4
			Case -124
				Kind = ConstantTable2.ConstantHashValue(2)
				Step2 = -235
				GoTo L4
			Case -123
				Distpr(ConstantTable2.ConstantHashValue(18), Z3) = Hypo.P1H0.Ratio
				Step2 = -30
				GoTo L4
			Case -122
				Distpr(ConstantTable2.ConstantHashValue(24), Z3) = Hypo.P1H1.Value
				Step2 = -22
				GoTo L4
			Case -121
				Kind = ConstantTable2.ConstantHashValue(2)
				Step2 = VarianceMath.ResolveSelector(145)
				GoTo L4
			Case -120
				Kind = ConstantTable2.ConstantHashValue(2)
				PowerCalculator10.DeriveBoundedValue(Mode, Kind, Hypo.P1H1.Ratio, Hypo.P2, Hypo.P1H1.Value, MM2)
				Step2 = -240
				GoTo L4
			Case -119
				GoTo L6
		End Select
L5:
		Step2 = SurvivalSolver.ResolveStatusCode(144)
		GoTo L4
L6:
		Hypo.ICC = ConstantTable2.ConstantKeyValue(98)
L7:
		' The final ICC, either kept or replaced, is written back so that the grid and Hypo agree
		' before the group sizes are computed.
		Distpr(ConstantTable2.ConstantHashValue(26), Z3) = Hypo.ICC
		GoTo L9
L8:
		' Third stage: picks N1 and M1 either from grid rows or from a table key value, and runs
		' ComputeBoundedRatio once for each group. It then computes the critical value and sets
		' Power from Beta before the routine exits through case 152.
		Step3 = Step3 Xor ConstantTable2.ConstantHashValue(1009)
		Select Case Step3
			Case 142
				' The first group's results go into K1, MM1, N1 and M1, and the second group's
				' results go into K2, MM2, N2 and M2. Both calls share the same ICC and the same
				' local N1 and M1 working values.
				TrialPowerCalculator.ComputeBoundedRatio(Distpr(ConstantTable2.ConstantHashValue(15), Z3), N1, Distpr(ConstantTable2.ConstantHashValue(8), Z3), M1, Hypo.ICC, Hypo.K1, Hypo.MM1, Hypo.N1, Hypo.M1)
				Step3 = 28
				GoTo L8
			Case 143
				N1 = Distpr(ConstantTable2.ConstantHashValue(41), Z3)
				Step3 = 3
				GoTo L8
			Case 144
				M1 = Distpr(ConstantTable2.ConstantHashValue(120), Z3)
				Step3 = 0
				GoTo L8
			Case 145
				M1 = ConstantTable2.ConstantKeyValue(49)
				Step3 = ConstantTable2.ConstantHashValue(102)
				GoTo L8
			Case 146
				PowerCalculator13.ComputeZCrit(Hypo)
				Step3 = 6
				GoTo L8
			Case 147
				TrialPowerCalculator.ComputeBoundedRatio(Distpr(ConstantTable2.ConstantHashValue(68), Z3), N1, Distpr(ConstantTable2.ConstantHashValue(64), Z3), M1, Hypo.ICC, Hypo.K2, Hypo.MM2, Hypo.N2, Hypo.M2)
				Step3 = 5
				GoTo L8
			Case 148
				N1 = ConstantTable2.ConstantKeyValue(49)
				Step3 = 2
				GoTo L8
			Case 149
				GVAL = ConstantTable2.ConstantKeyValue(9)
				Step3 = 4
				GoTo L8
			Case 150
				' Power is derived as a table constant minus Beta, so Beta must already have been
				' loaded from the grid in the second stage.
				Hypo.Power = ConstantTable2.ConstantKeyValue(0) - Hypo.Beta
				Step3 = 1
				GoTo L8
			Case 151
				EPSIL = ConstantTable2.ConstantKeyValue(9)
				GoTo L11
			Case 152
				Exit Sub
		End Select
L9:
		Step3 = ConstantTable2.ConstantHashValue(6)
		GoTo L8
L10:
		Step1 = TrialBoundsThree.GetCaseValue(103)
		GoTo L0
L11:
		Step3 = 11
		GoTo L8
	End Sub

	''' <summary>
	''' Resets the record's bookkeeping fields and copies K1, Alpha, Delta, Beta and KK2 into column
	''' Grpc.J of Distpr. The Distpr array must already be allocated, and Grpc.J must be a valid
	''' column for it.
	''' </summary>
	Private Sub StoreDetailValues(ByRef Grpc As AdjustmentModels.BADetailType, ByRef Distpr As Double(,))
		Dim Step1 As Integer, Step2 As Integer, Step3 As Integer

		Grpc.Finish = ConstantTable2.ConstantHashValue(0)
		GoTo L5
L0:
		' Three state variables drive the flow: Step3 picks the routing, Step2 picks the label,
		' and Step1 picks which field assignment runs next. Any unmatched Step1 sends control back
		' through L1 with Step2 set to -3.
		Step1 = Step1 Xor ConstantTable2.ConstantHashValue(309)
		GoTo L4
L1:
		Step2 = Step2 Xor ConstantTable2.ConstantHashValue(525)
		GoTo L3
L2:
		Step3 = Step3 Xor ConstantTable2.ConstantHashValue(525)
		Select Case Step3
			Case -150
				GoTo L4
			Case -149
				Select Case Step2
					Case -152
						GoTo L5
					Case -151
						GoTo L6
					Case -150
						GoTo L7
				End Select
				Step3 = -1
				GoTo L2
			Case -148
				GoTo L1
		End Select
L3:
		Step3 = SampleSizeCalculator2.SelectConstant(70)
		GoTo L2
L4:
		Step2 = TrialBoundsThree.GetCaseValue(87)
		Step3 = -7
		GoTo L2
L5:
		Step1 = SampleSizeCalculator2.SelectConstant(71)
		Step2 = -1
		GoTo L1
L6:
		Select Case Step1
			Case -153
				Distpr(ConstantTable2.ConstantHashValue(1), Grpc.J) = Grpc.K1
				Step1 = -29
				GoTo L0
			Case -152
				Grpc.Old2 = ConstantTable2.ConstantKeyValue(9)
				Step1 = -21
				GoTo L0
			Case -151
				Distpr(ConstantTable2.ConstantHashValue(7), Grpc.J) = Grpc.Alpha
				Step1 = -31
				GoTo L0
			Case -150
				Grpc.Old1 = ConstantTable2.ConstantKeyValue(9)
				Step1 = -28
				GoTo L0
			Case -149
				Distpr(ConstantTable2.ConstantHashValue(15), Grpc.J) = Grpc.Delta
				Step1 = -4
				GoTo L0
			Case -148
				' Beta is computed from Power before case -147 stores it, so the grid receives the
				' recomputed value and not the one the record held on entry.
				Grpc.Beta = ConstantTable2.ConstantKeyValue(0) - Grpc.Power
				Step1 = -26
				GoTo L0
			Case -147
				Distpr(ConstantTable2.ConstantHashValue(12), Grpc.J) = Grpc.Beta
				Step1 = -25
				GoTo L0
			Case -146
				' The iteration counter goes back to a table constant, and the next state comes
				' from an external selector rather than a literal.
				Grpc.iter = ConstantTable2.ConstantHashValue(0)
				Step1 = SampleSizeCalculator2.SelectConstant(81)
				GoTo L0
			Case -145
				Distpr(ConstantTable2.ConstantHashValue(2), Grpc.J) = Grpc.KK2
				Step1 = -27
				GoTo L0
			Case -144
				Exit Sub
			Case Else
				Step2 = -3
				GoTo L1
		End Select
L7:
		GoTo L0
	End Sub

	''' <summary>
	''' Runs one power evaluation for the record. It allocates a fresh Distpr, fills column RR from
	''' the record, maps the alternative-hypothesis code, prepares the hypothesis, computes trial
	''' power, and copies the sizes and results back into Grpc.
	''' </summary>
	Private Sub RunTrial(ByRef Grpc As AdjustmentModels.BADetailType)
		Dim Hypo As PowerTypes.P2Type
		Dim Distpr As Double(,)
		Dim RR As Integer, R1 As Integer, j As Integer
		Dim GVal As Double, Epsil As Double
		Dim AltCode As Integer
		' WhichTest is captured once, before anything else runs, and is later passed to
		' ComputeTrialPower to choose how the standard errors are formed.
		Dim VV As Integer = Grpc.WhichTest
		Dim Step1 As Integer, Step2 As Integer, Step3 As Integer

		GoTo L3
L0:
		Step1 = Step1 Xor ConstantTable2.ConstantHashValue(59)
		GoTo L2
L1:
		Step2 = Step2 Xor ConstantTable2.ConstantHashValue(1009)
		Select Case Step2
			Case 141
				Select Case Step1
					Case -142
						GoTo L4
					Case -141
						GoTo L5
					Case -140
						GoTo L6
					Case -139
						GoTo L7
					Case -138
						GoTo L8
					Case -137
						GoTo L9
					Case -136
						GoTo L10
					Case -135
						GoTo L11
					Case -134
						GoTo L12
					Case -133
						GoTo L13
					Case -132
						GoTo L14
					Case -131
						GoTo L15
					Case -130
						GoTo L16
					Case -129
						GoTo L17
					Case -128
						GoTo L18
					Case -127
						GoTo L19
					Case -126
						GoTo L20
					Case -125
						GoTo L21
				End Select
				GoTo L25
			Case 142
				GoTo L3
			Case 143
				GoTo L0
		End Select
L2:
		Step2 = ConstantTable2.ConstantHashValue(107)
		GoTo L1
L3:
		Step1 = Support.ValueSource.SeedKey(85)
		Step2 = 28
		GoTo L1
L4:
		Distpr(ConstantTable2.ConstantHashValue(12), RR) = Grpc.Alpha
		Step1 = -30
		GoTo L0
L5:
		Distpr(ConstantTable2.ConstantHashValue(15), RR) = Grpc.K1
		Step1 = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
		GoTo L0
L6:
		Distpr(ConstantTable2.ConstantHashValue(6), RR) = Grpc.Delta
		Step1 = -29
		GoTo L0
L7:
		' Distpr is Nothing until this allocation, so the dispatch must reach this step before any
		' of the row writes that use RR.
		Distpr = New Double(ConstantTable2.ConstantHashValue(86) - 1, ConstantTable2.ConstantHashValue(2) - 1) {}
		Step1 = -27
		GoTo L0
L8:
		AltCode = Grpc.AltHypo
		Step1 = -32
		GoTo L0
L9:
		Distpr(ConstantTable2.ConstantHashValue(120), RR) = Grpc.M2
		Step1 = -18
		GoTo L0
L10:
		Distpr(ConstantTable2.ConstantHashValue(7), RR) = Grpc.Beta
		Step1 = -23
		GoTo L0
L11:
		Distpr(ConstantTable2.ConstantHashValue(26), RR) = Grpc.Ro
		Step1 = -31
		GoTo L0
L12:
		' Alternative codes 0, 1 and 2 past the base table value map to three table-defined
		' hypothesis codes and jump straight to PrepareDistribution. Any other code continues the
		' dispatch loop.
		Select Case AltCode - ConstantTable2.ConstantHashValue(1)
			Case 0
				Hypo.AltHypo = ConstantTable2.ConstantHashValue(1)
				GoTo L22
			Case 1
				Hypo.AltHypo = ConstantTable2.ConstantHashValue(2)
				GoTo L22
			Case 2
				Hypo.AltHypo = ConstantTable2.ConstantHashValue(12)
				GoTo L22
			Case Else
				Step1 = -231
				GoTo L0
		End Select
L13:
		Hypo.ParmType = ConstantTable2.ConstantHashValue(0)
		Step1 = -20
		GoTo L0
L14:
		Distpr(ConstantTable2.ConstantHashValue(41), RR) = Grpc.K2
		Step1 = -28
		GoTo L0
L15:
		Distpr(ConstantTable2.ConstantHashValue(68), RR) = Grpc.K1
		Step1 = -26
		GoTo L0
L16:
		Distpr(ConstantTable2.ConstantHashValue(8), RR) = Grpc.M1
		Step1 = -229
		GoTo L0
L17:
		' RR is the single grid column used for this run. It must be set before the row writes,
		' because otherwise they would all land in column 0.
		RR = ConstantTable2.ConstantHashValue(1)
		Step1 = -230
		GoTo L0
L18:
		Distpr(ConstantTable2.ConstantHashValue(1), RR) = Grpc.P1
		Step1 = -232
		GoTo L0
L19:
		Distpr(ConstantTable2.ConstantHashValue(64), RR) = Grpc.M1
		Step1 = -19
		GoTo L0
L20:
		Distpr(ConstantTable2.ConstantHashValue(2), RR) = Grpc.P2
		Step1 = -24
		GoTo L0
L21:
		' This path copies the record's code unchanged and then falls through into
		' PrepareDistribution.
		Hypo.AltHypo = Grpc.AltHypo
L22:
		' R1 and j only receive constants here. GVal and Epsil are set but not read again in this
		' routine.
		PrepareDistribution(R1, j, RR, GVal, Epsil, Hypo, Distpr)
		GoTo L24
L23:
		Step3 = Step3 Xor ConstantTable2.ConstantHashValue(309)
		Select Case Step3
			Case -148
				Grpc.K1 = Hypo.K1
				Step3 = TrialBoundsThree.GetCaseValue(103)
				GoTo L23
			Case -147
				Grpc.KK2 = Hypo.KK2
				Step3 = -30
				GoTo L23
			Case -146
				Grpc.K2 = Hypo.K2
				Step3 = -1
				GoTo L23
			Case -145
				' Runs after PrepareDistribution has filled the sizes and the bounded values that
				' the power formula reads from Hypo.
				ComputeTrialPower(Hypo, VV)
				Step3 = -32
				GoTo L23
			Case -144
				Grpc.PowerTrial = Hypo.PowerTrial
				Step3 = -2
				GoTo L23
			Case -143
				Grpc.N2 = Hypo.N2
				Step3 = -4
				GoTo L23
			Case -142
				Grpc.BetaTrial = Hypo.BetaTrial
				Step3 = -8
				GoTo L23
			Case -141
				Grpc.N1 = Hypo.N1
				GoTo L26
			Case -140
				Exit Sub
		End Select
L24:
		Step3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
		GoTo L23
L25:
		Step2 = 29
		GoTo L1
L26:
		Step3 = -3
		GoTo L23
	End Sub

	''' <summary>
	''' Computes the trial power and beta with a normal approximation: power comes from the standard
	''' normal CDF of (Shat ∓ z·NPRIME) / PPRIME. NPRIME is the standard error used under the null
	''' boundary, and PPRIME is the one used under the alternative. WhichTest and ParmType choose
	''' how these two errors and the effect Shat are formed.
	''' </summary>
	Private Sub ComputeTrialPower(ByRef Hypo As PowerTypes.P2Type, ByRef WhichTest As Integer)
		Dim NNWW As Double, p2pr As Double, PPRIME As Double, NPRIME As Double, Shat As Double
		Dim BETAP As Double, POWER As Double, nn1 As Double, pp1 As Double
		Dim m1 As Double = Hypo.M1
		Dim NN2 As Double
		Dim MMw As Double
		Dim AltA As PASS_2025.Enums._AltHypo
		Dim AltB As PASS_2025.Enums._AltHypo
		Dim Arg As Double
		Dim ParmKind As Integer, RootMode As Integer
		Dim Which As Integer, Flag As Integer
		Dim Lower As Double
		Dim Step1 As Integer, Step2 As Integer, Step3 As Integer

		NN2 = Hypo.M2
		AltA = Hypo.AltHypo
		' The alternative code decides which tail probability feeds the quantile. One code uses
		' Alpha, the next uses a table constant minus Alpha, and any other code divides Alpha by a
		' table constant.
		If AltA <> ConstantTable2.ConstantHashValue(1) Then
			If AltA = ConstantTable2.ConstantHashValue(2) Then
				GoTo L0
			End If
			GoTo L1
		End If
		pp1 = Hypo.Alpha
		GoTo L2
L0:
		pp1 = ConstantTable2.ConstantKeyValue(0) - Hypo.Alpha
		GoTo L2
L1:
		pp1 = Hypo.Alpha / ConstantTable2.ConstantKeyValue(8)
L2:
		' Only the magnitude of the quantile is kept, so the sidedness of the test is handled
		' later by the sign used in Arg.
		MMw = ApproximationMath.StandardNormalQuantile(pp1)
		MMw = Abs(MMw)
		Which = WhichTest
		' A WhichTest of 0 takes the pooled branch. The value ConstantHashValue(1) takes the
		' unpooled branch at L5, and any other value goes to the ParmType-based branch at L6.
		If Which <> 0 Then
			Flag = 0
		Else
			Flag = 1
		End If
		If Flag = 0 Then
			If Which = ConstantTable2.ConstantHashValue(1) Then
				GoTo L5
			End If
			GoTo L6
		End If
		' Pooled proportion weighted by the group sizes. For example, with m1=100, NN2=50,
		' P1H1.Value=0.4 and P2=0.2 it gives (50·0.2 + 100·0.4) / 150 = 0.333.
		nn1 = (NN2 * Hypo.P2 + m1 * Hypo.P1H1.Value) / (m1 + NN2)
		GoTo L4
L3:
		Step1 = Step1 Xor ConstantTable2.ConstantHashValue(58)
		Select Case Step1
			Case 150
				Arg = ConstantTable2.ConstantKeyValue(49)
				' The null error uses the pooled proportion for both groups, while PPRIME uses the
				' separate alternative proportions.
				NPRIME = TrialPowerCalculator.ComputeStandardError(nn1, nn1, m1, NN2, Arg)
				Step1 = 14
				GoTo L3
			Case 151
				Arg = ConstantTable2.ConstantKeyValue(49)
				PPRIME = TrialPowerCalculator.ComputeStandardError(Hypo.P1H1.Value, Hypo.P2, m1, NN2, Arg)
				Step1 = 1
				GoTo L3
			Case 152
				' Shat is the observed difference minus the null difference margin.
				Shat = Hypo.P1H1.Value - Hypo.P2 - Hypo.P1H0.Difference
				Step1 = ConstantTable2.ConstantHashValue(0)
				GoTo L3
			Case 153
				GoTo L13
		End Select
L4:
		Step1 = ConstantTable2.ConstantHashValue(67)
		GoTo L3
L5:
		Arg = ConstantTable2.ConstantKeyValue(49)
		NPRIME = TrialPowerCalculator.ComputeStandardError(Hypo.P1H1.Value, Hypo.P2, m1, NN2, Arg)
		Arg = ConstantTable2.ConstantKeyValue(49)
		PPRIME = TrialPowerCalculator.ComputeStandardError(Hypo.P1H1.Value, Hypo.P2, m1, NN2, Arg)
		Shat = Hypo.P1H1.Value - Hypo.P2 - Hypo.P1H0.Difference
		GoTo L13
L6:
		ParmKind = Hypo.ParmType
		' The comparison treats both sides as unsigned 32-bit values, so a negative ParmType
		' counts as larger than the base code. It then reaches the ratio branch only if it equals
		' ConstantHashValue(2).
		If (CLng(ParmKind) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) Then
			If ParmKind = ConstantTable2.ConstantHashValue(2) Then
				GoTo L9
			End If
			GoTo L13
		End If
		RootMode = ConstantTable2.ConstantHashValue(0)
		GoTo L8
L7:
		Step2 = Step2 Xor ConstantTable2.ConstantHashValue(309)
		Select Case Step2
			Case 150
				Arg = ConstantTable2.ConstantKeyValue(49)
				PPRIME = TrialPowerCalculator.ComputeStandardError(Hypo.P1H1.Value, Hypo.P2, m1, NN2, Arg)
				Step2 = 21
				GoTo L7
			Case 151
				' SolveBoundaryRoots returns the pair of proportions p2pr and NNWW that sit on the
				' null difference boundary. NPRIME is then evaluated at that pair rather than at
				' the alternative.
				TrialPowerCalculator.SolveBoundaryRoots(RootMode, m1, NN2, Hypo.P1H1.Value, Hypo.P2, Hypo.P1H0.Difference, p2pr, NNWW)
				Step2 = 20
				GoTo L7
			Case 152
				Arg = ConstantTable2.ConstantKeyValue(49)
				NPRIME = TrialPowerCalculator.ComputeStandardError(p2pr, NNWW, m1, NN2, Arg)
				Step2 = ConstantTable2.ConstantHashValue(66)
				GoTo L7
			Case 153
				Shat = Hypo.P1H1.Value - Hypo.P2 - Hypo.P1H0.Difference
				Step2 = 22
				GoTo L7
			Case 154
				GoTo L13
		End Select
L8:
		Step2 = ConstantTable2.ConstantHashValue(458)
		GoTo L7
L9:
		RootMode = ConstantTable2.ConstantHashValue(1)
		GoTo L11
L10:
		Step3 = Step3 Xor ConstantTable2.ConstantHashValue(59)
		Select Case Step3
			Case -151
				' Ratio branch: the boundary roots are solved for the null ratio, and both errors
				' are passed P1H0.Ratio in place of the table argument.
				TrialPowerCalculator.SolveBoundaryRoots(RootMode, m1, NN2, Hypo.P1H1.Value, Hypo.P2, Hypo.P1H0.Ratio, p2pr, NNWW)
				Step3 = -15
				GoTo L10
			Case -150
				PPRIME = TrialPowerCalculator.ComputeStandardError(Hypo.P1H1.Value, Hypo.P2, m1, NN2, Hypo.P1H0.Ratio)
				Step3 = -10
				GoTo L10
			Case -149
				NPRIME = TrialPowerCalculator.ComputeStandardError(p2pr, NNWW, m1, NN2, Hypo.P1H0.Ratio)
				Step3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
				GoTo L10
			Case -148
				GoTo L12
		End Select
L11:
		Step3 = Support.ValueSource.SeedKey(93)
		GoTo L10
L12:
		' For a ratio hypothesis the effect is P1 − P2·ratio, so the null ratio is folded into the
		' difference and no division is needed.
		Shat = Hypo.P1H1.Value - Hypo.P2 * Hypo.P1H0.Ratio
L13:
		AltB = Hypo.AltHypo
		If AltB <> ConstantTable2.ConstantHashValue(1) Then
			If AltB = ConstantTable2.ConstantHashValue(2) Then
				GoTo L14
			End If
			GoTo L15
		End If
		' First alternative code: power is the CDF of the shifted statistic. For example, with
		' Shat=0.2, MMw=1.96 and both errors 0.08, Arg = (0.2 − 0.1568) / 0.08 = 0.54.
		Arg = (Shat - MMw * NPRIME) / PPRIME
		POWER = ApproximationMath.StandardNormalCdf(Arg)
		BETAP = ConstantTable2.ConstantKeyValue(0) - POWER
		GoTo L16
L14:
		' Second alternative code: the critical value is added, and the CDF here gives beta
		' instead of power.
		Arg = (Shat + MMw * NPRIME) / PPRIME
		BETAP = ApproximationMath.StandardNormalCdf(Arg)
		POWER = ConstantTable2.ConstantKeyValue(0) - BETAP
		GoTo L16
L15:
		Arg = (Shat - MMw * NPRIME) / PPRIME
		' Any other code uses both tails. Power is formed from the lower-tail CDF plus a table
		' constant, minus the upper-tail CDF.
		Lower = ApproximationMath.StandardNormalCdf(Arg) + ConstantTable2.ConstantKeyValue(0)
		Arg = (Shat + MMw * NPRIME) / PPRIME
		POWER = Lower - ApproximationMath.StandardNormalCdf(Arg)
		BETAP = ConstantTable2.ConstantKeyValue(0) - POWER
L16:
		' Only PowerTrial and BetaTrial are written back, and RunTrial copies them into the
		' record.
		Hypo.PowerTrial = POWER
		Hypo.BetaTrial = BETAP
	End Sub

End Module
