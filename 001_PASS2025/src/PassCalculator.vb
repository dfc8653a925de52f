' Turns two arrays of per-subject outcomes into one two-group test value written to almostpowers,
' and fills a simulation parameter record from one column of a parameter table. ComputeStatistic,
' ComputeCriticalValue, ComputeBoundedValue and ComputeIterativeValue each tally t1 and t2 into
' success and failure counts, adjust them by NAvg according to Tside, and then pick a formula by
' ctest. ComputeCriticalValue shifts the group difference by L, ComputeBoundedValue tests p1
' against ALTrr times p2, and ComputeIterativeValue works from OR1. Most failed guards give the
' fallback ConstantTable2.ConstantKeyValue(9). FillSimParameters and FillSimParametersWithNim copy
' column objRep of ParmValues into PASSM1Sim and finish by calling
' SequentialBoundaryCalculator.ComputeAlphaCorrection. The methods share no module state;
' everything passes through ByRef parameters.
Imports System.Math

Module PassCalculator

	''' <summary>
	''' Writes one of seven statistics, chosen by ctest 0 to 6, into almostpowers; every other ByRef
	''' argument is only read. Any other ctest leaves almostpowers as passed in, and so does ctest 4
	''' when nTotal is not above ConstantKeyValue(0).
	''' </summary>
	Public Sub ComputeStatistic(ByRef ctest As Integer,
	 ByRef c1 As Integer,
	 ByRef c2 As Integer,
	 ByRef t1 As Integer(),
	 ByRef t2 As Integer(),
	 ByRef RejRegSign As Integer,
	 ByRef almostpowers As Double,
	 ByRef Tside As Integer,
	 ByRef NAvg As Double)

		Dim pPooled, sePooled, p1, p2, seUnpooled, correction, nGroup2, nTotal, sTotal, fTotal As Double
		Dim testCase As Integer
		Dim sx As Integer
		' s1 and f1 start at ConstantKeyValue(5), and s2 and f2 get the same start after the first
		' loop. All four tallies therefore share one baseline, which the Tside 1 check below
		' compares against.
		Dim s1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim f1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim s2, f2, nGroup1 As Double
		Dim expected, sdExpected As Double
		Dim block As PanelModels.EstimateBlock

		' Only indexes 1 through c1 are read, so t1(0) is ignored and t1 needs at least c1 + 1
		' elements. A zero entry counts toward f1 and any other value toward s1. For example t1 =
		' {x, 1, 0, 1} with c1 = 3 adds two steps to s1 and one to f1. A c1 of zero or less reads
		' nothing.
		For sx = 1 To c1
			If t1(sx) = 0 Then f1 = f1 + ConstantTable2.ConstantKeyValue(0) Else s1 = s1 + ConstantTable2.ConstantKeyValue(0)
		Next sx
		s2 = ConstantTable2.ConstantKeyValue(5)
		f2 = ConstantTable2.ConstantKeyValue(5)
		For sx = 1 To c2
			If t2(sx) = 0 Then f2 = f2 + ConstantTable2.ConstantKeyValue(0) Else s2 = s2 + ConstantTable2.ConstantKeyValue(0)
		Next sx

		' Tside 1 replaces only those tallies still at their starting value with NAvg, while Tside
		' 2 adds NAvg to all four; any other Tside leaves the tallies as counted. The group sizes
		' and proportions below are derived after this step, so they include the adjustment.
		Select Case Tside
			Case 1
				If s1 = ConstantTable2.ConstantKeyValue(5) Then s1 = NAvg
				If f1 = ConstantTable2.ConstantKeyValue(5) Then f1 = NAvg
				If s2 = ConstantTable2.ConstantKeyValue(5) Then s2 = NAvg
				If f2 = ConstantTable2.ConstantKeyValue(5) Then f2 = NAvg
			Case 2
				s1 = s1 + NAvg
				f1 = f1 + NAvg
				s2 = s2 + NAvg
				f2 = f2 + NAvg
		End Select

		nGroup1 = s1 + f1
		nGroup2 = s2 + f2
		nTotal = nGroup1 + nGroup2
		sTotal = s1 + s2
		fTotal = f1 + f2
		' pPooled is the combined share of s1 + s2 over both groups and feeds sePooled, while
		' seUnpooled uses each group's own p1 and p2. The magnitude of correction falls as nGroup1
		' and nGroup2 grow, because both appear in it only as divisors.
		pPooled = (s1 + s2) / (nGroup1 + nGroup2)
		sePooled = Sqrt(pPooled * (ConstantTable2.ConstantKeyValue(0) - pPooled) / nGroup1 + pPooled * (ConstantTable2.ConstantKeyValue(0) - pPooled) / nGroup2)
		p1 = s1 / nGroup1
		p2 = s2 / nGroup2
		seUnpooled = Sqrt(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) / nGroup1 + p2 * (ConstantTable2.ConstantKeyValue(0) - p2) / nGroup2)
		correction = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / nGroup1 + ConstantTable2.ConstantKeyValue(0) / nGroup2)
		testCase = ctest

		Select Case testCase
			Case 0
				' A combined size below ConstantKeyValue(51), or either group below
				' ConstantKeyValue(0), gives the fallback ConstantKeyValue(9). So does a standard
				' error not above ConstantKeyValue(5). Or evaluates every operand here, which has
				' no effect because none of them has side effects.
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf sePooled > ConstantTable2.ConstantKeyValue(5) Then
					almostpowers = (p1 - p2) / sePooled
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 1
				' Same guards as case 0, but p1 - p2 is scaled by seUnpooled instead of sePooled.
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf seUnpooled > ConstantTable2.ConstantKeyValue(5) Then
					almostpowers = (p1 - p2) / seUnpooled
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 2
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf sePooled > ConstantTable2.ConstantKeyValue(5) Then
					' RejRegSign 1 always subtracts correction and 2 always adds it. Any other
					' value picks by sign: it adds correction when p1 - p2 is below
					' ConstantKeyValue(5) and subtracts it otherwise.
					Select Case RejRegSign
						Case 1
							almostpowers = (p1 - p2 - correction) / sePooled
						Case 2
							almostpowers = (p1 - p2 + correction) / sePooled
						Case Else
							If p1 - p2 < ConstantTable2.ConstantKeyValue(5) Then
								almostpowers = (p1 - p2 + correction) / sePooled
							Else
								almostpowers = (p1 - p2 - correction) / sePooled
							End If
					End Select
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 3
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf seUnpooled > ConstantTable2.ConstantKeyValue(5) Then
					' Same sign rule as case 2, with seUnpooled as the divisor.
					Select Case RejRegSign
						Case 1
							almostpowers = (p1 - p2 - correction) / seUnpooled
						Case 2
							almostpowers = (p1 - p2 + correction) / seUnpooled
						Case Else
							If p1 - p2 < ConstantTable2.ConstantKeyValue(5) Then
								almostpowers = (p1 - p2 + correction) / seUnpooled
							Else
								almostpowers = (p1 - p2 - correction) / seUnpooled
							End If
					End Select
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 4
				' expected scales c1, the count of entries read from t1, by the overall share
				' sTotal / nTotal. sdExpected combines c1 and c2 with sTotal, fTotal and a divisor
				' of nTotal - ConstantKeyValue(0), and Abs keeps the Sqrt argument non-negative.
				expected = c1 * sTotal / nTotal
				If nTotal > ConstantTable2.ConstantKeyValue(0) Then
					sdExpected = Sqrt(Abs(sTotal * c1 / nTotal * (fTotal * c2 / nTotal) / (nTotal - ConstantTable2.ConstantKeyValue(0))))
					If sdExpected > ConstantTable2.ConstantKeyValue(5) Then
						almostpowers = (s1 - expected) / sdExpected
					Else
						almostpowers = ConstantTable2.ConstantKeyValue(9)
					End If
				End If

			Case 5
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf nTotal * (nGroup2 * s1 * f1 + nGroup1 * s2 * f2) > ConstantTable2.ConstantKeyValue(5) Then
					almostpowers = (s1 * f2 - s2 * f1) * Sqrt((nTotal - ConstantTable2.ConstantKeyValue(8)) / (nTotal * (nGroup2 * s1 * f1 + nGroup1 * s2 * f2)))
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 6
				' Case 6 hands the four adjusted tallies to ResultLoader.ComputeEstimates in a
				' fresh EstimateBlock and reads the results back from the same object. ErrorCode 1
				' gives the fallback; otherwise RejRegSign 1 picks Statistic1, 2 picks Statistic2,
				' and any other value picks StatisticBoth.
				block = New PanelModels.EstimateBlock
				block.Success1 = s1
				block.Failure1 = f1
				block.Success2 = s2
				block.Failure2 = f2
				ResultLoader.ComputeEstimates(block)
				If block.ErrorCode = 1 Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				Else
					Select Case RejRegSign
						Case 1
							almostpowers = block.Statistic1
						Case 2
							almostpowers = block.Statistic2
						Case Else
							almostpowers = block.StatisticBoth
					End Select
				End If
		End Select

	End Sub

	''' <summary>
	''' Loads column objRep of ParmValues into PASSM1Sim for one simulation run: both means, D0,
	''' Alpha, Beta, Power, both group sizes, and the flagged X slots. It resets n1 and n2 to zero.
	''' It calls SequentialBoundaryCalculator.ComputeAlphaCorrection only after all of those fields
	''' are set.
	''' </summary>
	Public Sub FillSimParameters(ByRef mean1 As Double(), ByRef mean2 As Double(),
					ByRef sd1 As Double(), ByRef sd2 As Double(),
					ByRef n1 As Integer,
					ByRef n2 As Integer,
					ByRef objRep As Integer,
					ByRef PASSM1Sim As SimulationMath.PASSM1SimType,
					ByRef ParmValues(,) As Double,
					ByRef PassTSim As PowerTypes.PassTSimSeqType,
					ByRef Panel As PanelFrm)

		Dim UseR As Integer

		n1 = 0 : n2 = 0
		' Row 2 always supplies Mean2, and ParmType decides how row 1 becomes Mean1: taken as is
		' for Prop, added to row 2 for Diff, multiplied by row 2 for Ratio. For example, Diff with
		' rows 0.1 and 0.3 gives Mean1 = 0.4 and D0 = 0.3 - 0.4 = -0.1. Ratio with 1.5 and 0.2
		' gives Mean1 = 0.3. An unlisted ParmType leaves Mean1 unchanged.
		Select Case PassTSim.ParmType
			Case Enums._ParmType.Prop
				PASSM1Sim.Mean1 = ParmValues(1, objRep)        'p 1
			Case Enums._ParmType.Diff
				PASSM1Sim.Mean1 = ParmValues(1, objRep) + ParmValues(2, objRep)      'p 1
			Case Enums._ParmType.Ratio
				PASSM1Sim.Mean1 = ParmValues(1, objRep) * ParmValues(2, objRep)     'p 1
			Case Enums._ParmType.[OR]
				PASSM1Sim.Mean1 = ParmValues(1, objRep) * ParmValues(2, objRep) / (ConstantTable2.ConstantKeyValue(0) - ParmValues(2, objRep) + ParmValues(1, objRep) * ParmValues(2, objRep))      'p 1
		End Select
		PASSM1Sim.Mean2 = ParmValues(2, objRep)     'p 2

		PASSM1Sim.D0 = PASSM1Sim.Mean2 - PASSM1Sim.Mean1
		' Alpha and Beta come from rows looked up through ConstantHashValue, and Power further
		' down is ConstantKeyValue(0) minus Beta.
		PASSM1Sim.Alpha = ParmValues(ConstantTable2.ConstantHashValue(7), objRep)
		PASSM1Sim.Beta = ParmValues(ConstantTable2.ConstantHashValue(15), objRep)
		UseR = PassTSim.UseR
		' UseR 0 reads both sizes directly. UseR 1 treats row ConstantHashValue(25) as a
		' multiplier on Size1, so Size1 = 40 with 1.5 gives Size2 = 60. UseR 2 treats row
		' ConstantHashValue(8) as a total to split. Size1 is floored at ConstantKeyValue(0) inside
		' each case, and Size2 once after the Select. Any other UseR leaves both sizes as they
		' were, apart from that floor on Size2.
		Select Case UseR
			Case 0
				PASSM1Sim.Size1 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				PASSM1Sim.Size2 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(25), objRep))
			Case 1
				PASSM1Sim.Size1 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				PASSM1Sim.Size2 = Abs(NumericHelpers.RoundHalfAway(PASSM1Sim.Size1 * ParmValues(ConstantTable2.ConstantHashValue(25), objRep)))
			Case 2
				PASSM1Sim.Size1 = Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep)) * ParmValues(ConstantTable2.ConstantHashValue(25), objRep) / ConstantTable2.ConstantKeyValue(10)))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				' Size2 is the unrounded total minus the rounded Size1, taken under Abs, so a
				' total of 100 and Size1 = 40 give 60. A Size1 above the total still yields a
				' non-negative remainder.
				PASSM1Sim.Size2 = Abs(ParmValues(ConstantTable2.ConstantHashValue(8), objRep) - PASSM1Sim.Size1)
		End Select
		If PASSM1Sim.Size2 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size2 = ConstantTable2.ConstantKeyValue(0)

		' ReDim without Preserve clears X and sizes it to Sim(1).P.LenParms. Each slot below is
		' copied only when its flag is nonzero in at least one of Sim(0), Sim(1), Sim2(0) or
		' Sim2(1), which is exactly when the bitwise Or of the four flags is nonzero. Unflagged
		' slots stay at the default zero. Every index used, including the ConstantHashValue ones,
		' must lie within LenParms.
		ReDim PASSM1Sim.X(PassTSim.Sim(1).P.LenParms)
		If (PassTSim.Sim(0).P.P(1) Or PassTSim.Sim(1).P.P(1) Or PassTSim.Sim2(0).P.P(1) Or PassTSim.Sim2(1).P.P(1)) <> 0 Then
			PASSM1Sim.X(1) = ParmValues(1, objRep)
		End If

		If (PassTSim.Sim(0).P.P(2) Or PassTSim.Sim(1).P.P(2) Or PassTSim.Sim2(0).P.P(2) Or PassTSim.Sim2(1).P.P(2)) <> 0 Then
			PASSM1Sim.X(2) = ParmValues(2, objRep)
		End If

		If (PassTSim.Sim(0).P.P(3) Or PassTSim.Sim(1).P.P(3) Or PassTSim.Sim2(0).P.P(3) Or PassTSim.Sim2(1).P.P(3)) <> 0 Then
			PASSM1Sim.X(3) = ParmValues(3, objRep)
		End If

		If (PassTSim.Sim(0).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim(1).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim2(0).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim2(1).P.P(ConstantTable2.ConstantHashValue(7))) <> 0 Then
			' Slot index and source row are looked up separately here. Slot ConstantHashValue(7)
			' takes the literal row 7, and slot ConstantHashValue(15) below takes row
			' ConstantHashValue(24).
			PASSM1Sim.X(ConstantTable2.ConstantHashValue(7)) = ParmValues(7, objRep)
		End If

		If (PassTSim.Sim(0).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim(1).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim2(0).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim2(1).P.P(ConstantTable2.ConstantHashValue(15))) <> 0 Then
			PASSM1Sim.X(ConstantTable2.ConstantHashValue(15)) = ParmValues(ConstantTable2.ConstantHashValue(24), objRep)
		End If

		' Power is set before ComputeAlphaCorrection runs. Old1 and Old2 are reset to the fallback
		' ConstantKeyValue(9) after it, so anything that call leaves in them is replaced.
		PASSM1Sim.Power = ConstantTable2.ConstantKeyValue(0) - PASSM1Sim.Beta

		SequentialBoundaryCalculator.ComputeAlphaCorrection(PASSM1Sim, PassTSim)
		PASSM1Sim.Old1 = ConstantTable2.ConstantKeyValue(9)
		PASSM1Sim.Old2 = ConstantTable2.ConstantKeyValue(9)

	End Sub

	''' <summary>
	''' Fills PASSM1Sim the same way as FillSimParameters, and also stores NoninferiorityMargin from
	''' row ConstantHashValue(4) of column objRep.
	''' </summary>
	Public Sub FillSimParametersWithNim(ByRef mean1 As Double(), ByRef mean2 As Double(),
	  ByRef sd1 As Double(), ByRef sd2 As Double(),
	  ByRef n1 As Integer,
	  ByRef n2 As Integer,
	  ByRef objRep As Integer,
	  ByRef PASSM1Sim As SimulationMath.PASSM1SimType,
	  ByRef ParmValues(,) As Double,
	  ByRef PassTSim As PowerTypes.PassTSimSeqType,
	  ByRef Panel As PanelFrm)

		Dim UseR As Integer

		n1 = 0 : n2 = 0
		Select Case PassTSim.ParmType
			Case Enums._ParmType.Prop : PASSM1Sim.Mean1 = ParmValues(1, objRep)		'p 1
			Case Enums._ParmType.Diff : PASSM1Sim.Mean1 = ParmValues(1, objRep) + ParmValues(2, objRep)		'p 1
			Case Enums._ParmType.Ratio : PASSM1Sim.Mean1 = ParmValues(1, objRep) * ParmValues(2, objRep)	'p 1
			Case Enums._ParmType.[OR] : PASSM1Sim.Mean1 = ParmValues(1, objRep) * ParmValues(2, objRep) / (ConstantTable2.ConstantKeyValue(0) - ParmValues(2, objRep) + ParmValues(1, objRep) * ParmValues(2, objRep))	'p 1
		End Select
		PASSM1Sim.Mean2 = ParmValues(2, objRep)		'p 2

		PASSM1Sim.D0 = PASSM1Sim.Mean2 - PASSM1Sim.Mean1
		PASSM1Sim.Alpha = ParmValues(ConstantTable2.ConstantHashValue(7), objRep)
		PASSM1Sim.Beta = ParmValues(ConstantTable2.ConstantHashValue(15), objRep)
		PASSM1Sim.NoninferiorityMargin = ParmValues(ConstantTable2.ConstantHashValue(4), objRep)
		' This raw, unrounded Size1 survives only when UseR is not 0, 1 or 2; each listed case
		' overwrites it with a rounded value.
		PASSM1Sim.Size1 = ParmValues(ConstantTable2.ConstantHashValue(8), objRep)
		UseR = PassTSim.UseR
		Select Case UseR
			Case 0
				PASSM1Sim.Size1 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				PASSM1Sim.Size2 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(25), objRep))
			Case 1
				PASSM1Sim.Size1 = NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				PASSM1Sim.Size2 = Abs(NumericHelpers.RoundHalfAway(PASSM1Sim.Size1 * ParmValues(ConstantTable2.ConstantHashValue(25), objRep)))
			Case 2
				PASSM1Sim.Size1 = Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(ParmValues(ConstantTable2.ConstantHashValue(8), objRep)) * ParmValues(ConstantTable2.ConstantHashValue(25), objRep) / ConstantTable2.ConstantKeyValue(10)))
				If PASSM1Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
				PASSM1Sim.Size2 = Abs(ParmValues(ConstantTable2.ConstantHashValue(8), objRep) - PASSM1Sim.Size1)
		End Select
		If PASSM1Sim.Size2 < ConstantTable2.ConstantKeyValue(0) Then PASSM1Sim.Size2 = ConstantTable2.ConstantKeyValue(0)

		ReDim PASSM1Sim.X(PassTSim.Sim(1).P.LenParms)
		If (PassTSim.Sim(0).P.P(1) Or PassTSim.Sim(1).P.P(1) Or PassTSim.Sim2(0).P.P(1) Or PassTSim.Sim2(1).P.P(1)) <> 0 Then
			PASSM1Sim.X(1) = ParmValues(1, objRep)
		End If

		If (PassTSim.Sim(0).P.P(2) Or PassTSim.Sim(1).P.P(2) Or PassTSim.Sim2(0).P.P(2) Or PassTSim.Sim2(1).P.P(2)) <> 0 Then
			PASSM1Sim.X(2) = ParmValues(2, objRep)
		End If

		If (PassTSim.Sim(0).P.P(3) Or PassTSim.Sim(1).P.P(3) Or PassTSim.Sim2(0).P.P(3) Or PassTSim.Sim2(1).P.P(3)) <> 0 Then
			PASSM1Sim.X(3) = ParmValues(3, objRep)
		End If

		If (PassTSim.Sim(0).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim(1).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim2(0).P.P(ConstantTable2.ConstantHashValue(7)) Or PassTSim.Sim2(1).P.P(ConstantTable2.ConstantHashValue(7))) <> 0 Then
			PASSM1Sim.X(ConstantTable2.ConstantHashValue(7)) = ParmValues(7, objRep)
		End If

		If (PassTSim.Sim(0).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim(1).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim2(0).P.P(ConstantTable2.ConstantHashValue(15)) Or PassTSim.Sim2(1).P.P(ConstantTable2.ConstantHashValue(15))) <> 0 Then
			PASSM1Sim.X(ConstantTable2.ConstantHashValue(15)) = ParmValues(ConstantTable2.ConstantHashValue(24), objRep)
		End If

		PASSM1Sim.Power = ConstantTable2.ConstantKeyValue(0) - PASSM1Sim.Beta

		SequentialBoundaryCalculator.ComputeAlphaCorrection(PASSM1Sim, PassTSim)
		PASSM1Sim.Old1 = ConstantTable2.ConstantKeyValue(9)
		PASSM1Sim.Old2 = ConstantTable2.ConstantKeyValue(9)

	End Sub

	''' <summary>
	''' Tallies and adjusts the outcomes exactly as ComputeStatistic does, then measures the group
	''' difference against the margin L. Cases 0 to 4 follow ComputeStatistic's cases 0, 1, 2, 3 and
	''' 5, with p1 - p2 replaced by p1 - p2 - L. Cases 5 to 7 rebuild the variance from a fitted
	''' pair whose difference is L before clamping. ctest values outside 0 to 7 leave almostpowers
	''' as passed in.
	''' </summary>
	Public Sub ComputeCriticalValue(ByRef ctest As Integer,
	 ByRef c1 As Integer,
	 ByRef c2 As Integer,
	 ByRef t1 As Integer(),
	 ByRef t2 As Integer(),
	 ByRef RejRegSign As Integer,
	 ByRef almostpowers As Double,
	 ByRef Tside As Integer,
	 ByRef NAvg As Double,
	 ByVal L As Double)

		Dim pPooled, sePooled, p1, p2, seUnpooled, correction, nGroup2, nTotal, sTotal As Double
		Dim testCase As Integer
		Dim sx As Integer
		Dim s1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim f1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim s2, f2, nGroup1 As Double
		Dim delta, s2Copy, coefA, coefB, coefC, coefD, threeA, u, v, angle As Double
		Dim p1Tilde, p2Tilde, var1, var2, se, zScore, skew, root1, root2 As Double

		For sx = 1 To c1
			If t1(sx) = 0 Then f1 = f1 + ConstantTable2.ConstantKeyValue(0) Else s1 = s1 + ConstantTable2.ConstantKeyValue(0)
		Next sx
		s2 = ConstantTable2.ConstantKeyValue(5)
		f2 = ConstantTable2.ConstantKeyValue(5)
		For sx = 1 To c2
			If t2(sx) = 0 Then f2 = f2 + ConstantTable2.ConstantKeyValue(0) Else s2 = s2 + ConstantTable2.ConstantKeyValue(0)
		Next sx

		Select Case Tside
			Case 1
				If s1 = ConstantTable2.ConstantKeyValue(5) Then s1 = NAvg
				If f1 = ConstantTable2.ConstantKeyValue(5) Then f1 = NAvg
				If s2 = ConstantTable2.ConstantKeyValue(5) Then s2 = NAvg
				If f2 = ConstantTable2.ConstantKeyValue(5) Then f2 = NAvg
			Case 2
				s1 = s1 + NAvg
				f1 = f1 + NAvg
				s2 = s2 + NAvg
				f2 = f2 + NAvg
		End Select

		nGroup1 = s1 + f1
		nGroup2 = s2 + f2
		nTotal = nGroup1 + nGroup2
		sTotal = s1 + s2
		pPooled = (s1 + s2) / (nGroup1 + nGroup2)
		sePooled = Sqrt(pPooled * (ConstantTable2.ConstantKeyValue(0) - pPooled) / nGroup1 + pPooled * (ConstantTable2.ConstantKeyValue(0) - pPooled) / nGroup2)
		p1 = s1 / nGroup1
		p2 = s2 / nGroup2
		seUnpooled = Sqrt(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) / nGroup1 + p2 * (ConstantTable2.ConstantKeyValue(0) - p2) / nGroup2)
		correction = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / nGroup1 + ConstantTable2.ConstantKeyValue(0) / nGroup2)
		testCase = ctest

		Select Case testCase
			Case 0
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf sePooled > ConstantTable2.ConstantKeyValue(5) Then
					' For example, p1 = 0.4, p2 = 0.3 and L = 0.1 give a numerator of 0.4 - 0.3 -
					' 0.1, so the result sits at or near zero.
					almostpowers = (p1 - p2 - L) / sePooled
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 1
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf seUnpooled > ConstantTable2.ConstantKeyValue(5) Then
					almostpowers = (p1 - p2 - L) / seUnpooled
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 2
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf sePooled > ConstantTable2.ConstantKeyValue(5) Then
					' As in ComputeStatistic, RejRegSign 2 adds the correction, and any other
					' value subtracts it when the difference minus L is not negative.
					If RejRegSign = 1 OrElse (RejRegSign <> 2 AndAlso p1 - p2 - L >= ConstantTable2.ConstantKeyValue(5)) Then
						almostpowers = (p1 - p2 - L - correction) / sePooled
					Else
						almostpowers = (p1 - p2 - L + correction) / sePooled
					End If
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 3
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf seUnpooled > ConstantTable2.ConstantKeyValue(5) Then
					' Same sign rule as the pooled branch above, with seUnpooled as the divisor.
					If RejRegSign = 1 OrElse (RejRegSign <> 2 AndAlso p1 - p2 - L >= ConstantTable2.ConstantKeyValue(5)) Then
						almostpowers = (p1 - p2 - L - correction) / seUnpooled
					Else
						almostpowers = (p1 - p2 - L + correction) / seUnpooled
					End If
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 4
				If nGroup1 + nGroup2 < ConstantTable2.ConstantKeyValue(51) Or nGroup1 < ConstantTable2.ConstantKeyValue(0) Or nGroup2 < ConstantTable2.ConstantKeyValue(0) Then
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				ElseIf nTotal * (nGroup2 * s1 * f1 + nGroup1 * s2 * f2) > ConstantTable2.ConstantKeyValue(5) Then
					' Dividing the cross product by nGroup1 * nGroup2, subtracting L and
					' multiplying back leaves s1 * f2 - s2 * f1 - L * nGroup1 * nGroup2. With L
					' equal to zero, this matches case 5 of ComputeStatistic.
					almostpowers = ((s1 * f2 - s2 * f1) / (nGroup1 * nGroup2) - L) * (nGroup1 * nGroup2) * Sqrt((nTotal - ConstantTable2.ConstantKeyValue(8)) / (nTotal * (nGroup2 * s1 * f1 + nGroup1 * s2 * f2)))
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If

			Case 5, 6, 7
				' Cases 5, 6 and 7 share one fitted pair. delta is L, and coefA through coefD are
				' built from nTotal, nGroup2, sTotal, s2Copy and delta. u and v are derived from
				' those coefficients, angle comes from ArcCosine of v / u / u / u, and p2Tilde is
				' ConstantKeyValue(8) * u * Cos(angle) - coefB / threeA.
				delta = L
				s2Copy = s2
				If nTotal > ConstantTable2.ConstantKeyValue(0) Then
					coefA = nTotal
					threeA = coefA + coefA + coefA
					coefB = (nTotal + nGroup2) * delta - sTotal - nTotal
					coefC = (nGroup2 * delta - nTotal - s2Copy - s2Copy) * delta + sTotal
					coefD = delta * (ConstantTable2.ConstantKeyValue(0) - delta) * s2Copy
					u = coefB / threeA
					v = u * u * u
					u = u * u - coefC / threeA
					u = Sqrt(Abs(u))
					v = v - coefC * coefB / ConstantTable2.ConstantKeyValue(14) / coefA / coefA + coefD / (coefA + coefA)
					' u takes the sign of v, so the ArcCosine argument v / u^3 is never negative
					' while u is nonzero. When u is exactly ConstantKeyValue(5), ArcCosine of
					' ConstantKeyValue(5) is used instead and the division by u is skipped.
					If v < ConstantTable2.ConstantKeyValue(5) Then u = -u

					If u <> ConstantTable2.ConstantKeyValue(5) Then
						angle = ConstantTable2.ConstantKeyValue(636) * (ConstantTable2.ConstantKeyValue(228) + NumericHelpers.ArcCosine(v / u / u / u))
					Else
						angle = ConstantTable2.ConstantKeyValue(636) * (ConstantTable2.ConstantKeyValue(228) + NumericHelpers.ArcCosine(ConstantTable2.ConstantKeyValue(5)))
					End If
					p2Tilde = ConstantTable2.ConstantKeyValue(8) * u * Cos(angle) - coefB / threeA
					' p2Tilde is capped at ConstantKeyValue(0) and then floored at
					' ConstantKeyValue(5), so the floor wins if both apply. p1Tilde = p2Tilde +
					' delta is bounded the same way, so after clamping their difference can differ
					' from delta.
					If p2Tilde > ConstantTable2.ConstantKeyValue(0) Then p2Tilde = ConstantTable2.ConstantKeyValue(0)
					If p2Tilde < ConstantTable2.ConstantKeyValue(5) Then p2Tilde = ConstantTable2.ConstantKeyValue(5)
					p1Tilde = p2Tilde + delta
					If p1Tilde > ConstantTable2.ConstantKeyValue(0) Then p1Tilde = ConstantTable2.ConstantKeyValue(0)
					If p1Tilde < ConstantTable2.ConstantKeyValue(5) Then p1Tilde = ConstantTable2.ConstantKeyValue(5)
					var1 = p1Tilde * (ConstantTable2.ConstantKeyValue(0) - p1Tilde) / nGroup1
					var2 = p2Tilde * (ConstantTable2.ConstantKeyValue(0) - p2Tilde) / nGroup2

					' The variant is ctest minus ConstantHashValue(15), and only offsets 0, 1 and
					' 2 assign almostpowers; a ctest among 5 to 7 that maps elsewhere leaves it as
					' passed in. Offset 1 inflates the variance by nTotal / (nTotal -
					' ConstantKeyValue(0)), and offset 2 adds a skew term.
					Select Case ctest - ConstantTable2.ConstantHashValue(15)
						Case 0
							se = Sqrt(Abs(var1 + var2))
							If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
							almostpowers = (p1 - p2 - delta) / se
						Case 1
							se = Sqrt(Abs(var1 + var2) * (nTotal / (nTotal - ConstantTable2.ConstantKeyValue(0))))
							If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
							almostpowers = (p1 - p2 - delta) / se
						Case 2
							se = Sqrt(Abs(var1 + var2))
							If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
							zScore = (p1 - p2 - delta) / se
							' The skew branch keeps zScore from the plain variance. It raises the
							' absolute value of var1 + var2 to the power ConstantKeyValue(257), or
							' uses ConstantKeyValue(5) when that sum is not above
							' ConstantKeyValue(5), and weights the group skew terms by it. It then
							' passes -skew, ConstantKeyValue(49) and zScore + skew to
							' ModelCalculations.SolveQuadraticDouble and keeps whichever returned
							' root lies closer to zScore.
							If Abs(var1 + var2) > ConstantTable2.ConstantKeyValue(5) Then
								se = Abs(var1 + var2) ^ ConstantTable2.ConstantKeyValue(257)
							Else
								se = ConstantTable2.ConstantKeyValue(5)
							End If
							skew = var1 * (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * p1Tilde) / nGroup1 - var2 * (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * p2Tilde) / nGroup2
							skew = se * skew / ConstantTable2.ConstantKeyValue(14)
							ModelCalculations.SolveQuadraticDouble(-skew, ConstantTable2.ConstantKeyValue(49), zScore + skew, root1, root2)
							If Abs(root1 - zScore) < Abs(root2 - zScore) Then
								almostpowers = root1
							Else
								almostpowers = root2
							End If
					End Select
				Else
					almostpowers = ConstantTable2.ConstantKeyValue(9)
				End If
		End Select

	End Sub

	''' <summary>
	''' Tallies and adjusts the outcomes as above, then tests p1 against ALTrr times p2. It takes
	''' p2Tilde from ModelCalculations.SolveQuadraticDouble and sets p1Tilde = ALTrr * p2Tilde.
	''' ctest 0 gives a plain value, ctest 1 scales the variance by nTotal / (nTotal -
	''' ConstantKeyValue(0)), and ctest 2 adds a skew adjustment. almostpowers is preset to the
	''' fallback, so every early exit, an nTotal not above ConstantKeyValue(0), and any other ctest
	''' all return ConstantKeyValue(9).
	''' </summary>
	Public Sub ComputeBoundedValue(ByRef ctest As Integer,
	 ByRef c1 As Integer,
	 ByRef c2 As Integer,
	 ByRef t1 As Integer(),
	 ByRef t2 As Integer(),
	 ByRef RejRegSign As Integer,
	 ByRef almostpowers As Double,
	 ByRef Tside As Integer,
	 ByRef NAvg As Double,
	 ByVal ALTrr As Double)

		Dim p1, p2, nGroup2, nTotal, sTotal, s1Copy, s2Copy As Double
		Dim qa, qb, qc, p2Tilde, otherRoot, p1Tilde, var1, var2, ratio, se, zScore As Double
		Dim q1, q2, skewVar, skew, negSkew, root1, root2 As Double
		Dim sx As Integer
		Dim s1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim f1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim s2, f2, nGroup1 As Double

		For sx = 1 To c1
			If t1(sx) = 0 Then f1 = f1 + ConstantTable2.ConstantKeyValue(0) Else s1 = s1 + ConstantTable2.ConstantKeyValue(0)
		Next sx
		s2 = ConstantTable2.ConstantKeyValue(5)
		f2 = ConstantTable2.ConstantKeyValue(5)
		For sx = 1 To c2
			If t2(sx) = 0 Then f2 = f2 + ConstantTable2.ConstantKeyValue(0) Else s2 = s2 + ConstantTable2.ConstantKeyValue(0)
		Next sx

		Select Case Tside
			Case 1
				If s1 = ConstantTable2.ConstantKeyValue(5) Then s1 = NAvg
				If f1 = ConstantTable2.ConstantKeyValue(5) Then f1 = NAvg
				If s2 = ConstantTable2.ConstantKeyValue(5) Then s2 = NAvg
				If f2 = ConstantTable2.ConstantKeyValue(5) Then f2 = NAvg
			Case 2
				s1 = s1 + NAvg
				f1 = f1 + NAvg
				s2 = s2 + NAvg
				f2 = f2 + NAvg
		End Select

		nGroup1 = s1 + f1
		nGroup2 = s2 + f2
		nTotal = nGroup1 + nGroup2
		sTotal = s1 + s2
		p1 = s1 / nGroup1
		p2 = s2 / nGroup2
		s1Copy = s1
		s2Copy = s2
		almostpowers = ConstantTable2.ConstantKeyValue(9)
		' An ALTrr equal to the fallback value is itself treated as missing and ends the call
		' before any fitting.
		If ALTrr = ConstantTable2.ConstantKeyValue(9) Then Exit Sub

		' qa, qb and qc combine both groups' tallies with ALTrr. The first returned root becomes
		' p2Tilde and the second is discarded, and a first root equal to ConstantKeyValue(9) ends
		' the call with the fallback.
		qa = nTotal * ALTrr
		qb = -((s2Copy + nGroup1) * ALTrr + s1Copy + nGroup2)
		qc = sTotal
		ModelCalculations.SolveQuadraticDouble(qa, qb, qc, p2Tilde, otherRoot)
		If p2Tilde = ConstantTable2.ConstantKeyValue(9) Then Exit Sub
		' Here the floor ConstantKeyValue(5) is applied before the cap ConstantKeyValue(0), the
		' reverse of ComputeCriticalValue, so the cap wins if both apply. p1Tilde below is clamped
		' in the same order.
		If p2Tilde < ConstantTable2.ConstantKeyValue(5) Then p2Tilde = ConstantTable2.ConstantKeyValue(5)
		If p2Tilde > ConstantTable2.ConstantKeyValue(0) Then p2Tilde = ConstantTable2.ConstantKeyValue(0)

		p1Tilde = ALTrr * p2Tilde
		If p1Tilde < ConstantTable2.ConstantKeyValue(5) Then p1Tilde = ConstantTable2.ConstantKeyValue(5)
		If p1Tilde > ConstantTable2.ConstantKeyValue(0) Then p1Tilde = ConstantTable2.ConstantKeyValue(0)
		var1 = p1Tilde * (ConstantTable2.ConstantKeyValue(0) - p1Tilde) / nGroup1
		var2 = p2Tilde * (ConstantTable2.ConstantKeyValue(0) - p2Tilde) / nGroup2
		ratio = ALTrr

		If nTotal > ConstantTable2.ConstantKeyValue(0) Then
			Select Case ctest
				Case 0
					se = Sqrt(Abs(var1 + ratio * ratio * var2))
					If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
					' For example, p1 = 0.3, p2 = 0.2 and ALTrr = 1.5 give p1 - p2 * ALTrr = 0.3 -
					' 0.3, a result at or near zero. var2 enters the variance multiplied by ratio
					' squared because p2 is scaled by ALTrr.
					almostpowers = (p1 - p2 * ALTrr) / se
				Case 1
					se = Sqrt(Abs(var1 + ratio * ratio * var2) * (nTotal / (nTotal - ConstantTable2.ConstantKeyValue(0))))
					If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
					almostpowers = (p1 - p2 * ALTrr) / se
				Case 2
					se = Sqrt(Abs(var1 + ratio * ratio * var2))
					If se <= ConstantTable2.ConstantKeyValue(5) Then se = ConstantTable2.ConstantKeyValue(0)
					zScore = (p1 - p2 * ALTrr) / se
					q1 = ConstantTable2.ConstantKeyValue(0) - p1Tilde
					q2 = ConstantTable2.ConstantKeyValue(0) - p2Tilde
					' The skew adjustment runs only when p1Tilde, p2Tilde, q1 and q2 are all above
					' ConstantKeyValue(5), because p1Tilde and p2Tilde are divisors in skewVar and
					' skew; otherwise the plain zScore is returned. As in ComputeCriticalValue,
					' the root nearer zScore is kept.
					If q1 > ConstantTable2.ConstantKeyValue(5) And q2 > ConstantTable2.ConstantKeyValue(5) And p1Tilde > ConstantTable2.ConstantKeyValue(5) And p2Tilde > ConstantTable2.ConstantKeyValue(5) Then
						skewVar = q1 / p1Tilde / nGroup1 + q2 / p2Tilde / nGroup2
						skew = q1 * (q1 - p1Tilde) / (nGroup1 * p1Tilde) ^ ConstantTable2.ConstantKeyValue(8)
						skew -= q2 * (q2 - p2Tilde) / (nGroup2 * p2Tilde) ^ ConstantTable2.ConstantKeyValue(8)
						skew = skew / ConstantTable2.ConstantKeyValue(14) * skewVar ^ ConstantTable2.ConstantKeyValue(257)
						negSkew = -skew
						ModelCalculations.SolveQuadraticDouble(negSkew, ConstantTable2.ConstantKeyValue(49), zScore + skew, root1, root2)
						If Abs(root1 - zScore) < Abs(root2 - zScore) Then
							almostpowers = root1
						Else
							almostpowers = root2
						End If
					Else
						almostpowers = zScore
					End If
			End Select
		End If

	End Sub

	''' <summary>
	''' Tallies and adjusts the outcomes as above, then compares them with a fitted pair tied to
	''' OR1. p2Tilde comes from SolveQuadraticDouble, and p1Tilde is derived from p2Tilde and OR1.
	''' ctest 0 or 1 sets the result from each group's gap between observed and fitted proportion.
	''' almostpowers keeps the fallback ConstantKeyValue(9) when OR1 is not above
	''' ConstantKeyValue(5), when a fitted value fails its checks, or when ctest is neither 0 nor 1.
	''' </summary>
	Public Sub ComputeIterativeValue(ByRef ctest As Integer,
	 ByRef c1 As Integer,
	 ByRef c2 As Integer,
	 ByRef t1 As Integer(),
	 ByRef t2 As Integer(),
	 ByRef RejRegSign As Integer,
	 ByRef almostpowers As Double,
	 ByRef Tside As Integer,
	 ByRef NAvg As Double,
	 ByVal OR1 As Double)

		Dim p1, p2, nGroup2, nTotal, sTotal As Double
		Dim qa, qb, qc, otherRoot, p2Tilde, p1Tilde, q1, q2, v1, v2, se As Double
		Dim sx As Integer
		Dim s1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim f1 As Double = ConstantTable2.ConstantKeyValue(5)
		Dim s2, f2, nGroup1 As Double

		For sx = 1 To c1
			If t1(sx) = 0 Then f1 = f1 + ConstantTable2.ConstantKeyValue(0) Else s1 = s1 + ConstantTable2.ConstantKeyValue(0)
		Next sx
		s2 = ConstantTable2.ConstantKeyValue(5)
		f2 = ConstantTable2.ConstantKeyValue(5)
		For sx = 1 To c2
			If t2(sx) = 0 Then f2 = f2 + ConstantTable2.ConstantKeyValue(0) Else s2 = s2 + ConstantTable2.ConstantKeyValue(0)
		Next sx

		Select Case Tside
			Case 1
				If s1 = ConstantTable2.ConstantKeyValue(5) Then s1 = NAvg
				If f1 = ConstantTable2.ConstantKeyValue(5) Then f1 = NAvg
				If s2 = ConstantTable2.ConstantKeyValue(5) Then s2 = NAvg
				If f2 = ConstantTable2.ConstantKeyValue(5) Then f2 = NAvg
			Case 2
				s1 = s1 + NAvg
				f1 = f1 + NAvg
				s2 = s2 + NAvg
				f2 = f2 + NAvg
		End Select

		nGroup1 = s1 + f1
		nGroup2 = s2 + f2
		nTotal = nGroup1 + nGroup2
		sTotal = s1 + s2
		p1 = s1 / nGroup1
		p2 = s2 / nGroup2
		almostpowers = ConstantTable2.ConstantKeyValue(9)
		' Not (OR1 > ...) also catches a NaN OR1, because any comparison with NaN is False.
		If Not (OR1 > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub

		qa = nGroup2 * (OR1 - ConstantTable2.ConstantKeyValue(0))
		qb = nGroup1 * OR1 + nGroup2 - sTotal * (OR1 - ConstantTable2.ConstantKeyValue(0))
		qc = -sTotal
		' Unlike ComputeBoundedValue, the second returned root becomes p2Tilde here and the first
		' is discarded.
		ModelCalculations.SolveQuadraticDouble(qa, qb, qc, otherRoot, p2Tilde)

		If p2Tilde <> ConstantTable2.ConstantKeyValue(9) Then
			' p2Tilde is held between ConstantKeyValue(15) and ConstantKeyValue(111), floor first,
			' so the cap wins. p1Tilde first holds the divisor ConstantKeyValue(0) + p2Tilde *
			' (OR1 - ConstantKeyValue(0)); a divisor equal to ConstantKeyValue(5) sets p1Tilde to
			' the fallback instead of dividing.
			If p2Tilde < ConstantTable2.ConstantKeyValue(15) Then p2Tilde = ConstantTable2.ConstantKeyValue(15)
			If p2Tilde > ConstantTable2.ConstantKeyValue(111) Then p2Tilde = ConstantTable2.ConstantKeyValue(111)
			p1Tilde = ConstantTable2.ConstantKeyValue(0) + p2Tilde * (OR1 - ConstantTable2.ConstantKeyValue(0))
			If p1Tilde <> ConstantTable2.ConstantKeyValue(5) Then
				p1Tilde = p2Tilde * OR1 / p1Tilde
				' Here the cap is applied before the floor, so for p1Tilde the floor wins if both
				' apply.
				If p1Tilde > ConstantTable2.ConstantKeyValue(111) Then p1Tilde = ConstantTable2.ConstantKeyValue(111)
				If p1Tilde < ConstantTable2.ConstantKeyValue(15) Then p1Tilde = ConstantTable2.ConstantKeyValue(15)
			Else
				p1Tilde = ConstantTable2.ConstantKeyValue(9)
			End If
		Else
			p1Tilde = ConstantTable2.ConstantKeyValue(9)
		End If

		' v1 and v2 multiply each fitted proportion by q1 or q2. The result is computed only when
		' both are above ConstantKeyValue(5), because they are divisors both in se and in the
		' numerator.
		If p1Tilde > ConstantTable2.ConstantKeyValue(5) And p2Tilde > ConstantTable2.ConstantKeyValue(5) Then
			q1 = ConstantTable2.ConstantKeyValue(0) - p1Tilde
			q2 = ConstantTable2.ConstantKeyValue(0) - p2Tilde
			v1 = p1Tilde * q1
			v2 = p2Tilde * q2
			If v1 > ConstantTable2.ConstantKeyValue(5) And v2 > ConstantTable2.ConstantKeyValue(5) Then
				Select Case ctest
					Case 0
						se = ConstantTable2.ConstantKeyValue(0) / (v1 * nGroup1) + ConstantTable2.ConstantKeyValue(0) / (v2 * nGroup2)
						se = Sqrt(Abs(se))
						' Each group's gap between observed and fitted proportion is divided by
						' its own v before the two are differenced, and the whole is then divided
						' by se. If se is not above ConstantKeyValue(5), almostpowers keeps the
						' fallback.
						If se > ConstantTable2.ConstantKeyValue(5) Then
							almostpowers = (p1 - p1Tilde) / v1 - (p2 - p2Tilde) / v2
							almostpowers = almostpowers / se
						End If
					Case 1
						se = ConstantTable2.ConstantKeyValue(0) / (v1 * nGroup1) + ConstantTable2.ConstantKeyValue(0) / (v2 * nGroup2)
						' ctest 1 scales the variance sum by nTotal / (nTotal -
						' ConstantKeyValue(0)) before the square root, the same inflation that
						' ctest 1 applies in the other methods.
						se = se * nTotal / (nTotal - ConstantTable2.ConstantKeyValue(0))
						se = Sqrt(Abs(se))
						If se > ConstantTable2.ConstantKeyValue(5) Then
							almostpowers = (p1 - p1Tilde) / v1 - (p2 - p2Tilde) / v2
							almostpowers = almostpowers / se
						End If
				End Select
			End If
		End If

	End Sub
End Module
