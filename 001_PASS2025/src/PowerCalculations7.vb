''' <summary>
''' Each routine here works on ByRef structures and arrays, so every field it sets is visible to the
''' caller.
''' </summary>
Module PowerCalculations7
	'Purpose:      This routine loads the proportions (alloc), alpha      .
	'              (alph), and power (pows) from the spreadsheet into the .
	'              program.                                               .
	'Limitations:  None.  For more information, see the PASS Users Guide.
	Private Sub LoadSpreadsheetRow(ByRef ncols As Integer, ByRef beginrow As Integer, ByRef altHypo As Integer, ByRef currentrow As Integer, ByRef tprop As Double, ByRef tc As Double, ByRef props As PowerTypes.MCcntlPropDetailType, ByRef data(,) As Double)
		Dim maxsetdex As Integer
		Dim ksdex As Integer

		' ncols and beginrow are outputs only; their incoming values are discarded.
		ncols = ConstantTable2.ConstantHashValue(0)
		beginrow = ConstantTable2.ConstantHashValue(0)
		' tprop
		tprop = ConstantTable2.ConstantKeyValue(9)
		' tc
		tc = ConstantTable2.ConstantKeyValue(9)
		' Alternative Hypothesis
		props.AltHypo = altHypo
		' Power Table Entry
		props.Power = data(1, currentrow)
		' Alpha
		props.Alpha = data(ConstantTable2.ConstantHashValue(2), currentrow)
		' KTot Table Entry
		props.KTot = data(ConstantTable2.ConstantHashValue(12), currentrow)
		' Number of Treatments Table Entry
		props.N = data(ConstantTable2.ConstantHashValue(12), currentrow)
		' KBase Table Entry
		props.KBase = data(ConstantTable2.ConstantHashValue(7), currentrow)
		' NBase always mirrors KBase after a row is loaded.
		props.NBase = props.KBase
		' Static set count arrays
		ReDim props.PSet(props.MaxSets)
		' Groupsets
		maxsetdex = props.MaxSets
		' Loop through the number of sets
		For ksdex = ConstantTable2.ConstantHashValue(15) To maxsetdex
			' The set index doubles as the column index, so set columns must sit in the same order
			' as the sets.
			props.PSet(ksdex) = data(ksdex, currentrow)
		Next ksdex
		props.M = data(ConstantTable2.ConstantHashValue(26), currentrow)
		' ICC
		props.ICC = data(ConstantTable2.ConstantHashValue(121), currentrow)
		' COV Table Entry
		props.COV = data(ConstantTable2.ConstantHashValue(68), currentrow)
		' Pev Table Entry
		props.Pev = data(ConstantTable2.ConstantHashValue(64), currentrow)
		' HR0 Table Entry
		props.HR0 = data(ConstantTable2.ConstantHashValue(65), currentrow)
	End Sub
	'Purpose:      This routine assigns default values to variables for the
	'              error message routine related to the Treatments window.
	'Limitations:  None.  For more information, see the PASS Users Guide.
	Private Sub SetupDetailedAnalysis(ByRef results As PowerTypes.MCcntlPropType, ByRef props As PowerTypes.MCcntlPropDetailType, ByRef pw As Integer, ByRef kt1 As Integer)
		Dim w As PowerTypes.CoxRegType
		Dim wty As Integer

		Dim igroup As Integer
		Dim igroups As Integer
		Dim isets As Integer
		Dim setcount As Integer

		Dim grpnames() As String

		Dim ir As Integer
		Dim ccdex As Integer

		' ComputeNiDistribution fills Ni, and Ki is copied from Ni below, so this call must come
		' first.
		props.NBase = props.KBase
		ir = ConstantTable2.ConstantHashValue(15)
		ButtonSetLoader.ComputeNiDistribution(ir, props)
		' Set total N to zero
		props.KTot = ConstantTable2.ConstantKeyValue(5)
		' Ki and KTot are rebuilt from Ni on every call, so any earlier counts are lost.
		ReDim props.Ki(props.NumGroups)
		For isets = 1 To props.NumGroups
			props.Ki(isets) = props.Ni(isets)
			props.KTot = props.KTot + props.Ki(isets)
		Next isets
		' Define group names
		grpnames = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
		grpnames(ConstantTable2.ConstantHashValue(0)) = ""
		grpnames(1) = StringTable.GetString(193848)
		grpnames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(193793)
		grpnames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(193795)
		grpnames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(192886)
		grpnames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(192869)
		grpnames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(180282)
		grpnames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(180276)
		grpnames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(180348)
		grpnames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(208346)
		grpnames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(208333)
		grpnames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(208325)

		igroup = ConstantTable2.ConstantHashValue(0)
		ReDim props.P(props.NumGroups)
		ReDim props.Mi(props.NumGroups)
		ReDim props.Ei(props.NumGroups)
		ReDim props.DEi(props.NumGroups)
		ReDim props.NSi(props.NumGroups)
		ReDim props.Gcnt(props.NumGroups)
		ReDim props.SetLab(props.NumGroups)
		ReDim props.Pevi(props.NumGroups)
		ReDim props.HRi(props.NumGroups)

		' Setup initial detailed analysis
		setcount = -1
		' Slot 0 of NSi accumulates the total over all groups; slots 1 to NumGroups hold each
		' group.
		props.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

		' igroup flattens every group of every set into one list, so the sum of NGroups must not
		' exceed NumGroups. setcount + 1 indexes grpnames, so the number of sets must stay within
		' that array.
		For isets = ConstantTable2.ConstantHashValue(15) To props.MaxSets
			setcount = setcount + 1
			If props.NGroups(isets) > 1 Then
				' Increment number of multiple treatment sets
				props.MultipleTreatmentSets = props.MultipleTreatmentSets + 1
			End If

			' Store data for detailed analysis
			For igroups = 1 To props.NGroups(isets)
				igroup = igroup + 1
				props.P(igroup) = props.PSet(isets)
				props.Mi(igroup) = props.MSet(isets)
				' A set value equal to this marker means "not given", and the common value is used
				' instead. Pevi below follows the same rule.
				If props.Mi(igroup) = ConstantTable2.ConstantKeyValue(49) Then props.Mi(igroup) = props.M
				props.Pevi(igroup) = props.PevSet(isets)
				If props.Pevi(igroup) = ConstantTable2.ConstantKeyValue(49) Then props.Pevi(igroup) = props.Pev
				props.HRi(igroup) = props.HRSet(isets)
				props.NSi(igroup) = props.Mi(igroup) * props.Ki(igroup)
				props.NSi(ConstantTable2.ConstantHashValue(0)) += props.NSi(igroup)

				' Store this group name
				props.SetLab(igroup) = grpnames(setcount + 1)
				If props.NGroups(isets) > 1 Then
					' Put subnumber on the end of the group name.
					props.SetLab(igroup) = props.SetLab(igroup) & igroups.ToString()
				End If
				'Store the group number corresponding to this set
				props.Gcnt(igroup) = props.NGroups(isets)
			Next igroups
		Next isets
		' initialize
		ReDim props.PowerCalc(props.NumGroups)

		' Option 1 divides alpha among the comparisons against group 1, so NumGroups must exceed
		' 1. For example, alpha 0.05 with 5 groups gives 0.05 / 4 = 0.0125. Any other option
		' leaves AdjAlpha at its previous value.
		Select Case results.BonferroniOption
			Case 0
				results.AdjAlpha = props.Alpha
			Case 1
				results.AdjAlpha = props.Alpha / (props.NumGroups - 1)
			Case 2
				results.AdjAlpha = props.Alpha / results.BonferroniValue
		End Select
		props.AdjAlpha = results.AdjAlpha

		' Detailed analysis
		For ccdex = ConstantTable2.ConstantHashValue(2) To props.NumGroups
			' Call Cox procedure
			w.AltHypo = results.AltHypo
			w.Power = props.Power
			' w is reused across passes, so Power and Beta are set again each time rather than
			' carried over.
			If w.Power = ConstantTable2.ConstantKeyValue(9) Then
				w.Beta = ConstantTable2.ConstantKeyValue(9)
			Else
				w.Beta = ConstantTable2.ConstantKeyValue(0) - w.Power
			End If
			w.Alpha = props.AdjAlpha
			w.K1 = props.Ki(1)
			w.K2 = props.Ki(ccdex)
			w.M1 = props.Mi(1)
			w.M2 = props.Mi(ccdex)
			SurvivalPowerCalc.SumOfCeilingProducts(w.K1, w.K2, w.KK2, w.K, w.M1, w.M2, w.MM2, w.N1, w.N2, w.N)
			w.COV = props.COV
			w.Pev1 = props.Pevi(1)
			w.Pev2 = props.Pevi(ccdex)
			w.HR1 = props.P(ccdex)
			w.HR0 = props.HR0
			w.Rho = props.ICC
			wty = results.SolveFor
			' When solving for power, the entered power is replaced so that ComputePower produces
			' it.
			If wty = pw Then
				w.Power = ConstantTable2.ConstantKeyValue(11)
				w.Beta = ConstantTable2.ConstantKeyValue(11)
			ElseIf wty = kt1 Then
				w.K1 = ConstantTable2.ConstantKeyValue(80)
			End If

			ComputePower(w)

			props.DEi(ccdex) = w.DE
			' The reference group has no design effect of its own in this comparison.
			props.DEi(1) = ConstantTable2.ConstantKeyValue(9)

			' Ei(1) is overwritten on each pass and keeps the value from the last comparison.
			props.Ei(1) = w.Events1
			props.Ei(ccdex) = w.Events2
			' On the first comparison the total is reset to group 1's events, and each pass then
			' adds its own group. The total is therefore group 1 counted once plus every other
			' group.
			If ccdex = ConstantTable2.ConstantHashValue(2) Then props.Ei(ConstantTable2.ConstantHashValue(0)) = props.Ei(1)
			props.Ei(ConstantTable2.ConstantHashValue(0)) += props.Ei(ccdex)
			props.PowerCalc(ccdex) = w.PowerTrial

		Next ccdex
	End Sub
	'Purpose:      This routine computes the power given the parameters.
	'Limitations:  None.  For more information, see the PASS Users Guide.
	Private Sub ComputePower(ByRef props As PowerTypes.CoxRegType)
		Dim p As Double
		Dim q As Double
		Dim m As Double
		Dim n As Double
		Dim dave As Double
		Dim vmin As Double
		Dim v As Double
		Dim z As Double
		Dim AltHypo As Integer
		Dim hypo As Integer

		' Calculate p1 and p2
		p = props.N1 / props.N
		q = ConstantTable2.ConstantKeyValue(0) - p

		props.Deviation1 = props.Pev1
		props.Deviation2 = props.Pev2
		props.Deviation = p * props.Deviation1 + q * props.Deviation2
		m = ConstantTable2.ConstantKeyValue(5)
		dave = p * props.Deviation1 + q * props.Deviation2
		' Math.Log needs a positive argument, so a log is taken only above this threshold.
		If props.HR1 > ConstantTable2.ConstantKeyValue(5) Then
			m = Math.Log(props.HR1)
		Else
			m = ConstantTable2.ConstantKeyValue(0)
		End If

		hypo = props.AltHypo
		If hypo = 1 Then
			If props.HR0 > ConstantTable2.ConstantKeyValue(0) Then
				vmin = Math.Log(props.HR0)
			ElseIf props.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(props.HR0 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
				vmin = Math.Log(ConstantTable2.ConstantKeyValue(82))
			Else
				vmin = Math.Log(props.HR0)
			End If
		ElseIf hypo = ConstantTable2.ConstantHashValue(2) Then
			If props.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(props.HR0 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
				vmin = Math.Log(ConstantTable2.ConstantKeyValue(83))
			ElseIf props.HR0 > ConstantTable2.ConstantKeyValue(0) Then
				vmin = Math.Log(ConstantTable2.ConstantKeyValue(82))
			Else
				vmin = Math.Log(props.HR0)
			End If
		End If

		'Calculate the E(Var(djk)
		v = (props.K1 * props.M1 + props.KK2 * props.MM2) / (props.K1 + props.KK2)

		'Calculate Design Effects and compute c
		props.K = props.K1 + props.KK2
		' Both event counts below scale with DE, so DE must be computed before them.
		props.DE = ConstantTable2.ConstantKeyValue(0) + ((props.COV * props.COV + ConstantTable2.ConstantKeyValue(0)) * v - ConstantTable2.ConstantKeyValue(0)) * props.Rho
		props.Events1 = props.Deviation1 * props.N1 * props.DE
		props.Events2 = props.Deviation2 * props.N2 * props.DE
		props.Events = props.Events1 + props.Events2
		' Abs keeps Sqrt from returning NaN when the product is negative. A DE of zero gives an
		' infinite or NaN result here.
		n = System.Math.Sqrt(System.Math.Abs(p * q * dave * props.N / props.DE))
		' Comparisons with NaN are always false, so this test also sends a NaN n to the fallback.
		If Not (n >= ConstantTable2.ConstantKeyValue(5)) Then GoTo BadVersion

		AltHypo = props.AltHypo
		If AltHypo = 1 Then
			'Use a normal table to get Z
			props.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - props.Alpha)
			z = (vmin - m) * n - props.ZAlpha
			props.PowerTrial = ApproximationMath.StandardNormalCdf(z)
		ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
			'Use a normal table to get Z
			props.ZAlpha = ApproximationMath.StandardNormalQuantile(props.Alpha)
			z = (-(vmin - m) * n) + props.ZAlpha
			props.PowerTrial = ApproximationMath.StandardNormalCdf(z)
		Else
			' Two-sided case: alpha is divided before the critical value is looked up.
			props.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - props.Alpha / ConstantTable2.ConstantKeyValue(8))
			z = System.Math.Abs(vmin - m) * n - props.ZAlpha
			props.PowerTrial = ApproximationMath.StandardNormalCdf(z)
		End If

		' PowerTrial is clamped into a fixed range, and BetaTrial is always derived from the
		' clamped value.
		If props.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then props.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		If props.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then props.PowerTrial = ConstantTable2.ConstantKeyValue(0)
		props.BetaTrial = ConstantTable2.ConstantKeyValue(0) - props.PowerTrial
		Return
' This fallback gives fixed power and beta values instead of a result from a bad n.
BadVersion:
		props.BetaTrial = ConstantTable2.ConstantKeyValue(0)
		props.PowerTrial = ConstantTable2.ConstantKeyValue(5)
	End Sub

	'Purpose:      This routine places the detailed analysis power in a
	'              column of a spreadsheet.  It is called only for
	'              multiple group analysis.
	'Notes:        The detailed analysis is placed in the spreadsheet
	'              rather than the output buffer because the spreadsheet
	'              may be modified while the output buffer cannot.
	Private Sub LoadDetailedColumn(ByRef ks As Integer, ByRef results As PowerTypes.MCcntlPropType, ByRef props As PowerTypes.MCcntlPropDetailType)
		Dim isets As Integer
		Dim w As PowerTypes.CoxRegType
		Dim igroup As Integer
		Dim igroups As Integer
		Dim setcount As Integer

		Dim grpnames() As String

		' Set total N to zero
		props.KTot = ConstantTable2.ConstantKeyValue(5)
		ReDim props.Ki(props.NumGroups)
		For isets = 1 To props.NumGroups
			props.Ki(isets) = props.Ni(isets)
			props.KTot = props.KTot + props.Ki(isets)
		Next isets
		' Define group names
		grpnames = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
		grpnames(ConstantTable2.ConstantHashValue(0)) = ""
		grpnames(1) = StringTable.GetString(207169)
		grpnames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(207243)
		grpnames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(207364)
		grpnames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(207366)
		grpnames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(207430)
		grpnames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(207544)
		grpnames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(207546)
		grpnames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(207537)
		grpnames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(207569)
		grpnames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(207571)
		grpnames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(207567)

		igroup = ConstantTable2.ConstantHashValue(0)
		ReDim props.P(props.NumGroups)
		ReDim props.Mi(props.NumGroups)
		ReDim props.DEi(props.NumGroups)
		ReDim props.NSi(props.NumGroups)
		ReDim props.Gcnt(props.NumGroups)
		ReDim props.SetLab(props.NumGroups)
		ReDim props.Pevi(props.NumGroups)
		ReDim props.HRi(props.NumGroups)

		' Setup initial detailed analysis
		setcount = -1
		props.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

		For isets = ConstantTable2.ConstantHashValue(15) To props.MaxSets
			setcount = setcount + 1
			If props.NGroups(isets) > 1 Then
				' Increment number of multiple treatment sets
				props.MultipleTreatmentSets = props.MultipleTreatmentSets + 1
			End If

			' Store data for detailed analysis
			For igroups = 1 To props.NGroups(isets)
				igroup = igroup + 1
				props.P(igroup) = props.PSet(isets)
				props.Mi(igroup) = props.MSet(isets)
				If props.Mi(igroup) = ConstantTable2.ConstantKeyValue(49) Then props.Mi(igroup) = props.M
				props.Pevi(igroup) = props.PevSet(isets)
				If props.Pevi(igroup) = ConstantTable2.ConstantKeyValue(49) Then props.Pevi(igroup) = props.Pev
				' Here the hazard ratio of each group is taken from its P value.
				props.HRi(igroup) = props.P(igroup)
				props.NSi(igroup) = props.Mi(igroup) * props.Ki(igroup)
				props.NSi(ConstantTable2.ConstantHashValue(0)) += props.NSi(igroup)
				' Store this group name
				props.SetLab(igroup) = grpnames(setcount + 1)
				If props.NGroups(isets) > 1 Then
					props.SetLab(igroup) = props.SetLab(igroup) & igroups.ToString()
				End If
				' Store the group number corresponding to this set
				props.Gcnt(igroup) = props.NGroups(isets)
			Next igroups
		Next isets

		Select Case results.BonferroniOption
			Case 0
				results.AdjAlpha = props.Alpha
			Case 1
				results.AdjAlpha = props.Alpha / (props.NumGroups - 1)
			Case 2
				results.AdjAlpha = props.Alpha / results.BonferroniValue
		End Select
		props.AdjAlpha = results.AdjAlpha

		w.AltHypo = results.AltHypo
		w.Alpha = props.AdjAlpha
		w.Power = props.Power
		If w.Power = ConstantTable2.ConstantKeyValue(9) Then
			w.Beta = ConstantTable2.ConstantKeyValue(9)
		Else
			w.Beta = ConstantTable2.ConstantKeyValue(0) - w.Power
		End If
		w.Rho = props.ICC

		' Call COX procedure
		w.K1 = props.Ki(1)
		w.K2 = props.Ki(ks)
		w.M1 = props.Mi(1)
		w.M2 = props.Mi(ks)
		SurvivalPowerCalc.SumOfCeilingProducts(w.K1, w.K2, w.KK2, w.K, w.M1, w.M2, w.MM2, w.N1, w.N2, w.N)
		w.COV = props.COV
		w.Pev1 = props.Pevi(1)
		w.Pev2 = props.Pevi(ks)
		w.HR1 = props.HRi(ks)
		w.HR0 = props.HR0
		w.Rho = props.ICC
		ComputePower(w)
		props.DEi(ks) = w.DE
		props.DEi(1) = ConstantTable2.ConstantKeyValue(9)
		props.Ei(1) = w.Events1
		props.Ei(ks) = w.Events2
		' The events total restarts only when ks is the first comparison index, so calls must
		' begin there for the total to be complete.
		If ks = ConstantTable2.ConstantHashValue(2) Then props.Ei(ConstantTable2.ConstantHashValue(0)) = props.Ei(1)
		props.Ei(ConstantTable2.ConstantHashValue(0)) += props.Ei(ks)
		props.PowerCalc(ks) = w.PowerTrial
	End Sub
	'Purpose:      This routine finds the minimum value of the array.
	'Limitations:  None.  For more information, see the PASS Users Guide.
	Private Sub FindMinimum(ByRef z() As Double, ByRef b As Integer, ByRef zmin As Double)
		Dim jc As Integer

		' The search starts from this value, so the result never exceeds it. If b is below the
		' start index, zmin keeps this value.
		zmin = ConstantTable2.ConstantKeyValue(0)
		For jc = ConstantTable2.ConstantHashValue(2) To b
			If z(jc) < zmin Then zmin = z(jc)
		Next jc
	End Sub
	'Purpose:      This routine rounds to a certain number of significant digits.
	'Limitations:  None.  For more information, see the PASS Users Guide.
	Private Sub RoundSignificant(ByRef i As Integer, ByRef lo As Double, ByRef hi As Double, ByRef rnd As Double)
		Dim j As Integer
		Dim del As Double

		' First call?
		i = i + 1
		j = i

		' The first call returns a fixed value and does not use lo or hi.
		If j = 1 Then
			rnd = ConstantTable2.ConstantKeyValue(19)
			Return
		End If
		' Find increment
		del = hi - lo
		If del <= ConstantTable2.ConstantKeyValue(0) Then
			' lo is ByRef, so this also changes the caller's lower bound.
			lo = hi
			del = ConstantTable2.ConstantKeyValue(5)
		End If
		' Find significant digits
		If del > ConstantTable2.ConstantKeyValue(42) Then
			rnd = Fix(lo + del * ConstantTable2.ConstantKeyValue(43))
		ElseIf del > ConstantTable2.ConstantKeyValue(44) Then
			rnd = Fix(lo + del * ConstantTable2.ConstantKeyValue(45))
		ElseIf del > ConstantTable2.ConstantKeyValue(46) Then
			rnd = Fix(lo + del * ConstantTable2.ConstantKeyValue(47))
		Else
			rnd = Fix((lo + hi) / ConstantTable2.ConstantKeyValue(8))
		End If
	End Sub

End Module
