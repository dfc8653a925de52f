' Computes approximate power for comparing the proportion of each group with the proportion of
' group 1, using a normal approximation built from boundary roots and relative standard errors
' that TrialPowerCalculator returns. Both power routines first spread the per-set proportions in
' PSet over individual groups, then adjust alpha by the Bonferroni option, then turn that alpha
' into a quantile magnitude zpow that every group's formula uses. Results go into MCsum.PowerCalc,
' while NCS1 carries the test settings and receives the adjusted alpha and approximation flags.
' FindMinimum and NextSearchValue are small helpers for scanning an array and stepping a search
' interval.
Option Strict Off
Option Explicit On
Module PowerCalculations6

	Private Sub LoadDetailSettings(ByRef Set1 As Integer, ByRef Set2 As Integer, ByRef pset As Integer, ByRef upper As Double, ByRef lower As Double, ByRef ToCalc As PowerTypes.MCcntlPropDetailType, ByRef Prop As Double(,))
		' Resets Set1, Set2 and both bounds, then copies column pset of Prop into ToCalc: fixed
		' rows go to Power, Alpha, N, NBase and R0, and the rows from ConstantHashValue(15)
		' through MaxSets go to PSet at the same index. ToCalc.MaxSets must already be set,
		' because PSet is resized from it.
		Dim LastSet As Integer
		Dim SetNum As Integer
		Set1 = 0
		Set2 = 0
		upper = ConstantTable2.ConstantKeyValue(9)
		lower = ConstantTable2.ConstantKeyValue(9)
		ToCalc.Power = Prop(1, pset)
		ToCalc.Alpha = Prop(ConstantTable2.ConstantHashValue(2), pset)
		ToCalc.N = Prop(ConstantTable2.ConstantHashValue(12), pset)
		ToCalc.NBase = Prop(ConstantTable2.ConstantHashValue(7), pset)
		ToCalc.R0 = Prop(ConstantTable2.ConstantHashValue(26), pset)
		' ReDim without Preserve drops any earlier PSet contents, and indices below the loop start
		' stay at zero.
		ReDim ToCalc.PSet(ToCalc.MaxSets)
		LastSet = ToCalc.MaxSets
		For SetNum = ConstantTable2.ConstantHashValue(15) To LastSet
			ToCalc.PSet(SetNum) = Prop(SetNum, pset)
		Next
	End Sub

	'Power/Sample Size Calculation** Using Continuity Corrected Approximation (Test 2)
	Private Sub CalcPowerAllGroups(ByRef NCS1 As PowerTypes.MCcntlPropType, ByRef MCsum As PowerTypes.MCcntlPropDetailType)
		' Computes power for groups 2 through NumGroups against group 1 and stores each result in
		' MCsum.PowerCalc; group 1 is only the reference and gets no entry.
		Dim GroupNum As Integer
		Dim ObsNum As Integer
		Dim zbeta As Double
		Dim NumSets As Integer
		Dim ColNum As Integer
		Dim P1 As Double
		Dim Theta0 As Double
		Dim N0 As Double
		Dim N1 As Double
		Dim A As Double
		Dim thetahat As Double
		Dim thetatheta0 As Double
		Dim SetNum As Integer
		Dim zalpha As Double
		Dim zpow As Double
		Dim Count As Integer = ConstantTable2.ConstantHashValue(15)
		' ComputeNiDistribution fills MCsum.Ni before it is read. The total N is then rebuilt from
		' ConstantKeyValue(5) by adding Ni(1..NumGroups), so sizes 20, 30 and 30 add 80.
		ButtonSetLoader.ComputeNiDistribution(Count, MCsum)
		MCsum.N = ConstantTable2.ConstantKeyValue(5)
		Count = MCsum.NumGroups
		For SetNum = 1 To Count
			MCsum.N = MCsum.N + MCsum.Ni(SetNum)
		Next SetNum
		Dim RepLab(ConstantTable2.ConstantHashValue(31) - 1) As String
		RepLab(0) = ""
		RepLab(1) = StringTable.GetString(3445511)
		RepLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3445628)
		RepLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3445630)
		RepLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3445616)
		RepLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3445618)
		RepLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3445620)
		RepLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3445622)
		RepLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3445608)
		RepLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(3445610)
		RepLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3445612)
		RepLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3445614)
		GroupNum = 0
		ReDim MCsum.P(MCsum.NumGroups)
		ReDim MCsum.Gcnt(MCsum.NumGroups)
		ReDim MCsum.SetLab(MCsum.NumGroups)
		' Starting at -1 makes the first set read RepLab(1), leaving RepLab(0) unused.
		ObsNum = -1
		NumSets = MCsum.MaxSets 'number of sets to loop over
		' Each set contributes NGroups(ColNum) consecutive groups, all sharing proportion
		' PSet(ColNum). If one set has one group and the next has two, groups 1 to 3 get labels
		' L1, L2 followed by "1", and L2 followed by "2", with Gcnt values 1, 2 and 2. The group
		' counts across all sets must not exceed NumGroups, or P(GroupNum) goes out of range.
		For ColNum = ConstantTable2.ConstantHashValue(15) To NumSets
			ObsNum = ObsNum + 1

			If MCsum.NGroups(ColNum) > 1 Then MCsum.MultipleTreatmentSets = MCsum.MultipleTreatmentSets + 1

			For i As Integer = 1 To MCsum.NGroups(ColNum)
				GroupNum = GroupNum + 1
				MCsum.P(GroupNum) = MCsum.PSet(ColNum)
				MCsum.SetLab(GroupNum) = RepLab(ObsNum + 1)

				If MCsum.NGroups(ColNum) > 1 Then MCsum.SetLab(GroupNum) &= i.ToString

				MCsum.Gcnt(GroupNum) = MCsum.NGroups(ColNum)
			Next i
		Next ColNum
		ReDim MCsum.PowerCalc(MCsum.NumGroups)
		' Option 1 divides by the number of comparisons with group 1. For example, alpha 0.05 with
		' 5 groups gives 0.0125. Any other option value leaves NCS1.AdjAlpha unchanged.
		Select Case NCS1.BonferroniOption
			Case 0
				NCS1.AdjAlpha = MCsum.Alpha

			Case 1
				NCS1.AdjAlpha = MCsum.Alpha / (MCsum.NumGroups - 1)

			Case 2
				NCS1.AdjAlpha = MCsum.Alpha / NCS1.BonferroniValue
		End Select
		MCsum.AdjAlpha = NCS1.AdjAlpha
		zalpha = NCS1.AdjAlpha / MCsum.Sides
		ApproximationMath.StandardNormalQuantile(zalpha)
		' Chooses the tail probability for zpow: AltHypo 1 uses AdjAlpha, 2 uses
		' ConstantKeyValue(0) minus it, and 3 splits it over Sides. Taking Abs makes zpow a
		' magnitude either way, so 0.025 gives about 1.96.
		Select Case NCS1.AltHypo
			Case 1
				zbeta = MCsum.AdjAlpha

			Case 2
				zbeta = ConstantTable2.ConstantKeyValue(0) - MCsum.AdjAlpha

			Case 3
				zbeta = MCsum.AdjAlpha / MCsum.Sides
		End Select
		zpow = ApproximationMath.StandardNormalQuantile(zbeta)
		zpow = Math.Abs(zpow)
		For SetNum = ConstantTable2.ConstantHashValue(2) To MCsum.NumGroups

			Dim P0 As Double = MCsum.P(1)
			P1 = MCsum.P(SetNum)
			Theta0 = MCsum.R0
			N0 = MCsum.Ni(1)
			N1 = MCsum.Ni(SetNum)
			' A grows with 1/N1 + 1/N0. With N1 = N0 = 50 it is 0.04 times ConstantKeyValue(11),
			' and it enters each formula only through dp0 * A.
			A = (ConstantTable2.ConstantKeyValue(0) / N1 + ConstantTable2.ConstantKeyValue(0) / N0) * ConstantTable2.ConstantKeyValue(11)
			' The approximation runs when either group exceeds MaxNExactPower or when it is forced
			' or requested. Otherwise this group's power is ConstantKeyValue(9).
			' ApproxUsedForExact marks the case where group size alone caused the approximation.
			If (NCS1.MaxNExactPower < N1 Or NCS1.MaxNExactPower < N0) Or NCS1.ForceApprox Or NCS1.CalcApproxPower Then

				If NCS1.CalcApproxPower = 0 And (NCS1.MaxNExactPower < N1 Or NCS1.MaxNExactPower < N0) Then
					NCS1.ApproxUsedForExact = 1
				End If

				Dim TW As Integer = NCS1.WhichTest
				Dim TestNum As Integer = ConstantTable2.ConstantHashValue(2)

				' thetahat and thetatheta0 come back ByRef. ci_l uses these roots, whereas ci_u
				' uses the given P1 and P0.
				TrialPowerCalculator.SolveBoundaryRoots(TestNum, N1, N0, P1, P0, Theta0, thetahat, thetatheta0)

				Dim ci_l As Double = TrialPowerCalculator.ComputeRelativeStdError(thetahat, thetatheta0, N1, N0)
				Dim ci_u As Double = TrialPowerCalculator.ComputeRelativeStdError(P1, P0, N1, N0)
				' Each term divides by root times (ConstantKeyValue(0) minus root), so a root
				' equal to zero or to that constant divides by zero.
				Dim f0 As Double = (P1 - thetahat) / (thetahat * (ConstantTable2.ConstantKeyValue(0) - thetahat)) - (P0 - thetatheta0) / (thetatheta0 * (ConstantTable2.ConstantKeyValue(0) - thetatheta0))
				Dim dp0 As Double = ConstantTable2.ConstantKeyValue(5)
				' The test selected by ConstantHashValue(8) scales ci_l by the square root of
				' (N1+N0)/(N1+N0-ConstantKeyValue(0)), taken as an absolute value.
				If NCS1.WhichTest = ConstantTable2.ConstantHashValue(8) Then ci_l *= Math.Sqrt(Math.Abs((N1 + N0) / (N1 + N0 - ConstantTable2.ConstantKeyValue(0))))

				' Case 1 takes power from the lower bound. Case ConstantHashValue(2) computes beta
				' from the upper bound and takes power as its complement. Any other value combines
				' both bounds for a two-sided result. NCS1.T(WhichTest) is overwritten for each
				' group, so it keeps only the last group's trial.
				Select Case NCS1.AltHypo
					Case 1
						zalpha = (f0 - dp0 * A - zpow * ci_l) / ci_u
						NCS1.T(NCS1.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(zalpha)
						NCS1.T(NCS1.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - NCS1.T(NCS1.WhichTest).PowerTrial

					Case ConstantTable2.ConstantHashValue(2)
						zalpha = (f0 + dp0 * A + zpow * ci_l) / ci_u
						NCS1.T(NCS1.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(zalpha)
						NCS1.T(NCS1.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - NCS1.T(NCS1.WhichTest).BetaTrial

					Case Else
						zalpha = (f0 - dp0 * A - zpow * ci_l) / ci_u
						Dim tail As Double = ApproximationMath.StandardNormalCdf(zalpha) + ConstantTable2.ConstantKeyValue(0)
						zalpha = (f0 + dp0 * A + zpow * ci_l) / ci_u
						NCS1.T(NCS1.WhichTest).PowerTrial = tail - ApproximationMath.StandardNormalCdf(zalpha)
						NCS1.T(NCS1.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - NCS1.T(NCS1.WhichTest).PowerTrial
				End Select

				NCS1.T(NCS1.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
				MCsum.PowerCalc(SetNum) = NCS1.T(NCS1.WhichTest).PowerTrial
			Else
				MCsum.PowerCalc(SetNum) = ConstantTable2.ConstantKeyValue(9)
			End If

		Next SetNum
	End Sub

	'Power/Sample Size Calculation** Using Continuity Corrected Approximation (Test 2)
	Private Sub CalcPowerForGroup(ByRef SetNum As Integer, ByRef NCS1 As PowerTypes.MCcntlPropType, ByRef MCsum As PowerTypes.MCcntlPropDetailType)
		' Repeats the steps of CalcPowerAllGroups for one group index SetNum and writes only
		' PowerCalc(SetNum). It neither calls ComputeNiDistribution nor resizes PowerCalc, so Ni
		' and PowerCalc must already reach SetNum. The result is built in PowerValue and does not
		' touch NCS1.T.
		Dim GroupNum As Integer
		Dim ObsNum As Integer
		Dim zbeta As Double
		Dim P0 As Double
		Dim P1 As Double
		Dim Theta0 As Double
		Dim N0 As Double
		Dim N1 As Double
		Dim A As Double
		Dim NumSets As Integer
		Dim ColNum As Integer
		Dim thetahat As Double
		Dim thetatheta0 As Double
		Dim PowerValue As Double
		Dim zalpha As Double
		Dim zpow As Double
		' This N counts only the two compared groups, so sizes 40 and 60 give 100.
		MCsum.N = MCsum.Ni(1) + MCsum.Ni(SetNum)
		Dim RepLab(ConstantTable2.ConstantHashValue(31) - 1) As String
		RepLab(0) = ""
		RepLab(1) = StringTable.GetString(3445600)
		RepLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3445605)
		RepLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3445607)
		RepLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3445593)
		RepLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3445595)
		RepLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3445597)
		RepLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3445599)
		RepLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3445585)
		RepLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(3445587)
		RepLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3445589)
		RepLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3445591)
		GroupNum = 0
		' These arrays are cleared and rebuilt from PSet on every call, so SetNum must be at most
		' NumGroups.
		ReDim MCsum.P(MCsum.NumGroups)
		ReDim MCsum.Gcnt(MCsum.NumGroups)
		ReDim MCsum.SetLab(MCsum.NumGroups)
		ObsNum = -1
		NumSets = MCsum.MaxSets 'number of sets to loop over
		For ColNum = ConstantTable2.ConstantHashValue(15) To NumSets
			ObsNum = ObsNum + 1

			If MCsum.NGroups(ColNum) > 1 Then MCsum.MultipleTreatmentSets = MCsum.MultipleTreatmentSets + 1

			For i As Integer = 1 To MCsum.NGroups(ColNum)
				GroupNum = GroupNum + 1
				MCsum.P(GroupNum) = MCsum.PSet(ColNum)
				MCsum.SetLab(GroupNum) = RepLab(ObsNum + 1)

				If MCsum.NGroups(ColNum) > 1 Then MCsum.SetLab(GroupNum) &= i.ToString

				MCsum.Gcnt(GroupNum) = MCsum.NGroups(ColNum)
			Next i
		Next ColNum
		Select Case NCS1.BonferroniOption
			Case 0
				NCS1.AdjAlpha = MCsum.Alpha

			Case 1
				NCS1.AdjAlpha = MCsum.Alpha / (MCsum.NumGroups - 1)

			Case 2
				NCS1.AdjAlpha = MCsum.Alpha / NCS1.BonferroniValue
		End Select
		MCsum.AdjAlpha = NCS1.AdjAlpha
		zalpha = NCS1.AdjAlpha / MCsum.Sides
		ApproximationMath.StandardNormalQuantile(zalpha)
		Select Case NCS1.AltHypo
			Case 1
				zbeta = MCsum.AdjAlpha

			Case 2
				zbeta = ConstantTable2.ConstantKeyValue(0) - MCsum.AdjAlpha

			Case 3
				zbeta = MCsum.AdjAlpha / MCsum.Sides
		End Select
		zpow = ApproximationMath.StandardNormalQuantile(zbeta)
		zpow = Math.Abs(zpow)
		P0 = MCsum.P(1)
		P1 = MCsum.P(SetNum)
		Theta0 = MCsum.R0
		N0 = MCsum.Ni(1)
		N1 = MCsum.Ni(SetNum)
		A = (ConstantTable2.ConstantKeyValue(0) / N1 + ConstantTable2.ConstantKeyValue(0) / N0) * ConstantTable2.ConstantKeyValue(11)
		' Stays as ConstantKeyValue(9) when the exact-size branch is skipped.
		PowerValue = ConstantTable2.ConstantKeyValue(9)
		If (NCS1.MaxNExactPower < N1 Or NCS1.MaxNExactPower < N0) Or NCS1.ForceApprox Or NCS1.CalcApproxPower Then

			If NCS1.CalcApproxPower = 0 And (NCS1.MaxNExactPower < N1 Or NCS1.MaxNExactPower < N0) Then
				NCS1.ApproxUsedForExact = 1
			End If

			Dim TW As Integer = NCS1.WhichTest
			Dim TestNum As Integer = ConstantTable2.ConstantHashValue(2)

			TrialPowerCalculator.SolveBoundaryRoots(TestNum, N1, N0, P1, P0, Theta0, thetahat, thetatheta0)
			Dim ci_l As Double = TrialPowerCalculator.ComputeRelativeStdError(thetahat, thetatheta0, N1, N0)
			Dim ci_u As Double = TrialPowerCalculator.ComputeRelativeStdError(P1, P0, N1, N0)
			Dim f0 As Double = (P1 - thetahat) / (thetahat * (ConstantTable2.ConstantKeyValue(0) - thetahat)) - (P0 - thetatheta0) / (thetatheta0 * (ConstantTable2.ConstantKeyValue(0) - thetatheta0))
			Dim dp0 As Double = ConstantTable2.ConstantKeyValue(5)
			If NCS1.WhichTest = ConstantTable2.ConstantHashValue(8) Then ci_l *= Math.Sqrt(Math.Abs((N1 + N0) / (N1 + N0 - ConstantTable2.ConstantKeyValue(0))))

			Select Case NCS1.AltHypo
				Case 1
					zalpha = (f0 - dp0 * A - zpow * ci_l) / ci_u
					PowerValue = ApproximationMath.StandardNormalCdf(zalpha)
				' Unlike CalcPowerAllGroups, this case returns the complement directly without
				' storing beta.
				Case ConstantTable2.ConstantHashValue(2)
					Dim one As Double = ConstantTable2.ConstantKeyValue(0)
					zalpha = (f0 + dp0 * A + zpow * ci_l) / ci_u
					PowerValue = one - ApproximationMath.StandardNormalCdf(zalpha)
				Case Else
					zalpha = (f0 - dp0 * A - zpow * ci_l) / ci_u
					Dim tail As Double = ApproximationMath.StandardNormalCdf(zalpha) + ConstantTable2.ConstantKeyValue(0)
					zalpha = (f0 + dp0 * A + zpow * ci_l) / ci_u
					PowerValue = tail - ApproximationMath.StandardNormalCdf(zalpha)
			End Select
		Else
			PowerValue = ConstantTable2.ConstantKeyValue(9)
		End If
		MCsum.PowerCalc(SetNum) = PowerValue
	End Sub

	Private Sub FindMinimum(ByRef Y() As Double, ByRef N As Integer, ByRef ans As Double)
		'   Find minimum value in a one-dimensional array
		Dim i As Integer
		Dim Last As Integer
		' ans starts at ConstantKeyValue(0), so it only ever falls below that value. Elements
		' before index ConstantHashValue(2) are ignored, and an N below that index leaves the
		' start value.
		ans = ConstantTable2.ConstantKeyValue(0)
		Last = N
		For i = ConstantTable2.ConstantHashValue(2) To Last
			If (Y(i) < ans) Then ans = Y(i)
		Next i
	End Sub

	''' <summary>
	''' Advances the counter j. The first call returns ConstantKeyValue(19) and leaves the bounds
	''' alone.
	''' </summary>
	Private Sub NextSearchValue(ByRef j As Integer, ByRef lower As Double, ByRef upper As Double, ByRef N As Double)
		Dim Iter As Integer
		Dim r As Double
		j = j + 1
		Iter = j

		If Iter = 1 Then
			N = ConstantTable2.ConstantKeyValue(19)
			Exit Sub
		End If
		r = upper - lower
		' An empty or inverted interval collapses lower onto upper and resets r to
		' ConstantKeyValue(5).
		If r <= ConstantTable2.ConstantKeyValue(0) Then
			lower = upper
			r = ConstantTable2.ConstantKeyValue(5)
		End If
		' Wider intervals pick the next N from lower plus r times a width-dependent multiplier.
		' Narrow ones fall back to (lower + upper) / ConstantKeyValue(8). Fix truncates toward
		' zero, so N is always a whole number.
		If r > ConstantTable2.ConstantKeyValue(42) Then
			N = Fix(lower + r * ConstantTable2.ConstantKeyValue(43))
			Exit Sub
		End If
		If r > ConstantTable2.ConstantKeyValue(44) Then
			N = Fix(lower + r * ConstantTable2.ConstantKeyValue(45))
			Exit Sub
		End If
		If r > ConstantTable2.ConstantKeyValue(46) Then
			N = Fix(lower + r * ConstantTable2.ConstantKeyValue(47))
			Exit Sub
		End If
		N = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
	End Sub

End Module
