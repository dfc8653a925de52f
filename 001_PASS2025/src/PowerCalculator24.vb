' Works out the power of each treatment group against a control group, one column of a parameter
' table at a time. LoadParameters copies the column into the detail record. The two compute
' routines then spread set-level values over the individual groups, adjust alpha for multiple
' comparisons, and call PowerSolver5 twice per comparison. The routines share state only through
' the Pr and Prd records passed by reference. FindMinimum scans the resulting powers, and
' NextTrialValue produces whole-number trial values inside a shrinking bracket.
Option Strict Off
Option Explicit On
Friend Module PowerCalculator24
	
	''' <summary>
	''' Resets the counters and copies entries of column `column` of PAR into Prd. Prd.MaxSets must
	''' already be set, because it sizes PSet and bounds the copy loop. Each set value is read from
	''' the PAR row with the same index as the set, so set k comes from PAR(k, column).
	''' </summary>
	Private Sub LoadParameters(ByRef IError As Integer, ByRef iterCount As Integer, ByRef column As Integer, ByRef lowBound As Double, ByRef highBound As Double, ByRef Prd As PowerTypes.MCcntlPropDetailType, ByRef PAR(,) As Double)
		
		Dim lastSet, setIndex As Integer
		
		IError = ConstantTable2.ConstantHashValue(0)
		iterCount = ConstantTable2.ConstantHashValue(0)
		lowBound = ConstantTable2.ConstantKeyValue(9)
		' Both bounds start at the same value, so the first bracket is empty until a caller widens
		' it.
		highBound = ConstantTable2.ConstantKeyValue(9)
		Prd.Power = PAR(ConstantTable2.ConstantHashValue(1), column)
		Prd.Alpha = PAR(ConstantTable2.ConstantHashValue(2), column)
		Prd.N = PAR(ConstantTable2.ConstantHashValue(12), column)
		Prd.NBase = PAR(ConstantTable2.ConstantHashValue(7), column)
		ReDim Prd.PSet(Prd.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
		lastSet = Prd.MaxSets
		For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet Step ConstantTable2.ConstantHashValue(1)
			Prd.PSet(setIndex) = PAR(setIndex, column)
		Next
		Prd.SD = PAR(ConstantTable2.ConstantHashValue(26), column)
		Prd.NIM = PAR(ConstantTable2.ConstantHashValue(68), column)
	End Sub
	
	Private Sub ComputeAllGroupPowers(ByRef Pr As PowerTypes.MCcntlPropType, ByRef Prd As PowerTypes.MCcntlPropDetailType)
		
		Dim groupCount, labelIndex, maxSets, setIndex, memberIndex, groupIndex, k As Integer
		Dim tempInt, zeroFlag, solveOption As Integer
		Dim unusedInput, effectInput As Double
		Dim pControl, pTreat, sdControl, sdTreat, nControl, nTreat, degFree, nim As Double
		Dim solved1, solved2, solved3, resultA, resultB, stdErr, zValue, diff As Double
		Dim labels() As String
		
		tempInt = ConstantTable2.ConstantHashValue(15)
		' Prd.Ni is read right after this call, so the call has to come before the total below.
		Call ButtonSetLoader.ComputeNiDistribution(tempInt, Prd)
		' N is rebuilt as the sum of all group sizes, so a value left from an earlier run never
		' carries over.
		Prd.N = ConstantTable2.ConstantKeyValue(5)
		tempInt = Prd.NumGroups
		For k = ConstantTable2.ConstantHashValue(1) To tempInt Step ConstantTable2.ConstantHashValue(1)
			Prd.N = Prd.N + Prd.Ni(k)
		Next
		
		' Label slots are filled from fixed string-table entries, and each set picks one by its
		' position. Unfilled slots stay Nothing.
		labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
		labels(ConstantTable2.ConstantHashValue(0)) = ""
		labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(247836)
		labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(247960)
		labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(248077)
		labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(248147)
		labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(248241)
		labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(248232)
		labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(248223)
		labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(248204)
		labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(248206)
		labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(248195)
		labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(248199)
		
		groupCount = ConstantTable2.ConstantHashValue(0)
		ReDim Prd.P(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.SDi(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.Gcnt(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.SetLab(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		' labelIndex starts one step below the first slot and advances once per set, so the label
		' follows the set's order, not its index.
		labelIndex = -1
		maxSets = Prd.MaxSets
		
		'Spread the set values over the individual groups
		For setIndex = ConstantTable2.ConstantHashValue(15) To maxSets Step ConstantTable2.ConstantHashValue(1)
			labelIndex = labelIndex + ConstantTable2.ConstantHashValue(1)
			If Prd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
				' This counter is only ever incremented in this module, never reset, so repeated
				' calls keep adding to it unless the caller clears it.
				Prd.MultipleTreatmentSets = Prd.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
			End If
			' Flattens sets into groups. groupCount runs across all sets, so every member of a set
			' gets the set's value, the set's SD multiplier times the common SD, and the set's
			' size in Gcnt. The sizes summed over all sets must fit the arrays sized from
			' NumGroups.
			For memberIndex = ConstantTable2.ConstantHashValue(1) To Prd.NGroups(setIndex) Step ConstantTable2.ConstantHashValue(1)
				groupCount = groupCount + ConstantTable2.ConstantHashValue(1)
				Prd.P(groupCount) = Prd.PSet(setIndex)
				Prd.SDi(groupCount) = Prd.SDset(setIndex) * Prd.SD
				Prd.SetLab(groupCount) = labels(labelIndex + ConstantTable2.ConstantHashValue(1))
				' Members of a set with several groups get their member number appended, which
				' keeps their labels distinct.
				If Prd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
					Prd.SetLab(groupCount) = Prd.SetLab(groupCount) & memberIndex.ToString()
				End If
				Prd.Gcnt(groupCount) = Prd.NGroups(setIndex)
			Next
		Next
		
		' PowerCalc is sized only here, and ComputeGroupPower writes into it, so this routine must
		' run first.
		ReDim Prd.PowerCalc(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		
		'Multiple comparison adjustment of alpha
		Select Case Pr.BonferroniOption
			Case 0
				Pr.AdjAlpha = Prd.Alpha
			Case 1
				Pr.AdjAlpha = Prd.Alpha / (Prd.NumGroups - ConstantTable2.ConstantHashValue(1))
			Case 2
				Pr.AdjAlpha = Prd.Alpha / Pr.BonferroniValue
		End Select
		Prd.AdjAlpha = Pr.AdjAlpha
		
		'Power of each treatment group against the control group
		For groupIndex = ConstantTable2.ConstantHashValue(2) To Prd.NumGroups Step ConstantTable2.ConstantHashValue(1)
			pControl = Prd.P(ConstantTable2.ConstantHashValue(1))
			pTreat = Prd.P(groupIndex)
			sdControl = Prd.SDi(ConstantTable2.ConstantHashValue(1))
			sdTreat = Prd.SDi(groupIndex)
			nControl = Prd.Ni(ConstantTable2.ConstantHashValue(1))
			nTreat = Prd.Ni(groupIndex)
			degFree = nControl + nTreat - ConstantTable2.ConstantKeyValue(8)
			nim = Prd.NIM
			' Unpooled standard error. For example, with SDs of 0.5 in both groups and 100 in each
			' group, sqrt(0.0025 + 0.0025) ≈ 0.0707.
			stdErr = Math.Sqrt(sdControl * sdControl / nControl + sdTreat * sdTreat / nTreat)
			zeroFlag = ConstantTable2.ConstantHashValue(0)
			solveOption = ConstantTable2.ConstantHashValue(0)
			' The solved1–solved3 variables filled here are handed on to SolveSampleSize, so the
			' two calls are kept in this order.
			Call PowerSolver5.SolveEffectSize(Prd.AdjAlpha, effectInput, nTreat, nControl, degFree, solved1, solved2, solved3, sdTreat, sdControl, stdErr, Pr.AltHypo, zeroFlag, solveOption)
			' Distance from the margin to the observed difference, in standard errors. For
			' example, with nim 0.1 and values 0.55 against 0.5, (0.1 − 0.05) / 0.0707 ≈ 0.707.
			zValue = (nim - (pTreat - pControl)) / stdErr
			solveOption = ConstantTable2.ConstantHashValue(7)
			diff = pTreat - pControl
			zeroFlag = ConstantTable2.ConstantHashValue(0)
			Call PowerSolver5.SolveSampleSize(solveOption, nim, diff, degFree, nTreat, nControl, zValue, sdTreat, sdControl, unusedInput, solved1, solved2, solved3, stdErr, Pr.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, Pr.T(ConstantTable2.ConstantHashValue(0)).PowerTrial, resultA, resultB, Pr.AltHypo, zeroFlag)
			' Only this all-groups version overwrites ActAlpha after each comparison.
			Pr.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = ConstantTable2.ConstantKeyValue(9)
			' The power for this comparison is read from the trial slot that the second solver
			' call fills.
			Prd.PowerCalc(groupIndex) = Pr.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
		Next
	End Sub
	
	''' <summary>
	''' Repeats the flattening and alpha adjustment, but evaluates only the comparison of `group`
	''' with the control. It does not call ComputeNiDistribution or resize PowerCalc, so Prd.Ni and
	''' PowerCalc must already be set up. Its labels come from different string-table entries than
	''' the all-groups version.
	''' </summary>
	Private Sub ComputeGroupPower(ByRef group As Integer, ByRef Pr As PowerTypes.MCcntlPropType, ByRef Prd As PowerTypes.MCcntlPropDetailType)
		
		Dim labels() As String
		Dim groupCount, labelIndex, maxSets, setIndex, memberIndex, zeroFlag, solveOption As Integer
		Dim unusedInput, effectInput As Double
		Dim pControl, pTreat, sdControl, sdTreat, nControl, nTreat, degFree, nim As Double
		Dim solved1, solved2, solved3, resultA, resultB, stdErr, zValue, diff As Double
		
		' N here is just the control plus this group, not the total over all groups.
		Prd.N = Prd.Ni(ConstantTable2.ConstantHashValue(1)) + Prd.Ni(group)
		
		labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
		labels(ConstantTable2.ConstantHashValue(0)) = ""
		labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(248281)
		labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(248273)
		labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(248264)
		labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(248266)
		labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(253301)
		labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(253303)
		labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(250916)
		labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(251000)
		labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(250989)
		labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(250974)
		labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(273870)
		
		' The flattening is redone because P, Gcnt, SetLab and SDi are resized, and so cleared,
		' just above.
		groupCount = ConstantTable2.ConstantHashValue(0)
		ReDim Prd.P(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.Gcnt(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.SetLab(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		ReDim Prd.SDi(Prd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
		labelIndex = -1
		maxSets = Prd.MaxSets
		
		'Spread the set values over the individual groups
		For setIndex = ConstantTable2.ConstantHashValue(15) To maxSets Step ConstantTable2.ConstantHashValue(1)
			labelIndex = labelIndex + ConstantTable2.ConstantHashValue(1)
			If Prd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
				Prd.MultipleTreatmentSets = Prd.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
			End If
			For memberIndex = ConstantTable2.ConstantHashValue(1) To Prd.NGroups(setIndex) Step ConstantTable2.ConstantHashValue(1)
				groupCount = groupCount + ConstantTable2.ConstantHashValue(1)
				Prd.P(groupCount) = Prd.PSet(setIndex)
				Prd.SDi(groupCount) = Prd.SDset(setIndex) * Prd.SD
				Prd.SetLab(groupCount) = labels(labelIndex + ConstantTable2.ConstantHashValue(1))
				If Prd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
					Prd.SetLab(groupCount) = Prd.SetLab(groupCount) & memberIndex.ToString()
				End If
				Prd.Gcnt(groupCount) = Prd.NGroups(setIndex)
			Next
		Next
		
		'Multiple comparison adjustment of alpha
		Select Case Pr.BonferroniOption
			Case 0
				Pr.AdjAlpha = Prd.Alpha
			Case 1
				Pr.AdjAlpha = Prd.Alpha / (Prd.NumGroups - ConstantTable2.ConstantHashValue(1))
			Case 2
				Pr.AdjAlpha = Prd.Alpha / Pr.BonferroniValue
		End Select
		Prd.AdjAlpha = Pr.AdjAlpha
		
		'Power of this treatment group against the control group
		pControl = Prd.P(ConstantTable2.ConstantHashValue(1))
		pTreat = Prd.P(group)
		sdControl = Prd.SDi(ConstantTable2.ConstantHashValue(1))
		sdTreat = Prd.SDi(group)
		nControl = Prd.Ni(ConstantTable2.ConstantHashValue(1))
		nTreat = Prd.Ni(group)
		degFree = nControl + nTreat - ConstantTable2.ConstantKeyValue(8)
		nim = Prd.NIM
		' Same unpooled standard error as in the all-groups loop, built from this group's size and
		' SD.
		stdErr = Math.Sqrt(sdControl * sdControl / nControl + sdTreat * sdTreat / nTreat)
		zeroFlag = ConstantTable2.ConstantHashValue(0)
		solveOption = ConstantTable2.ConstantHashValue(0)
		Call PowerSolver5.SolveEffectSize(Prd.AdjAlpha, effectInput, nTreat, nControl, degFree, solved1, solved2, solved3, sdTreat, sdControl, stdErr, Pr.AltHypo, zeroFlag, solveOption)
		zValue = (nim - (pTreat - pControl)) / stdErr
		solveOption = ConstantTable2.ConstantHashValue(7)
		diff = pTreat - pControl
		zeroFlag = ConstantTable2.ConstantHashValue(0)
		Call PowerSolver5.SolveSampleSize(solveOption, nim, diff, degFree, nTreat, nControl, zValue, sdTreat, sdControl, unusedInput, solved1, solved2, solved3, stdErr, Pr.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, Pr.T(ConstantTable2.ConstantHashValue(0)).PowerTrial, resultA, resultB, Pr.AltHypo, zeroFlag)
		' Only this group's slot in PowerCalc changes, and the other slots keep their earlier
		' results.
		Prd.PowerCalc(group) = Pr.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
	End Sub
	
	''' <summary>
	''' Scans from the same index at which the treatment-group loop starts filling PowerCalc, so the
	''' control slot is skipped. The result never exceeds the starting constant. If count is below
	''' the start index, the loop does not run and that constant is returned.
	''' </summary>
	Private Sub FindMinimum(ByRef values() As Double, ByRef count As Integer, ByRef minValue As Double)
		
		Dim lastIndex, index As Integer
		
		minValue = ConstantTable2.ConstantKeyValue(0)
		lastIndex = count
		For index = ConstantTable2.ConstantHashValue(2) To lastIndex Step ConstantTable2.ConstantHashValue(1)
			If values(index) < minValue Then
				minValue = values(index)
			End If
		Next
	End Sub
	
	''' <summary>
	''' Each call counts one more iteration. The first call returns a fixed starting value, and
	''' later calls place the next trial inside [lower, upper].
	''' </summary>
	Private Sub NextTrialValue(ByRef iteration As Integer, ByRef lower As Double, ByRef upper As Double, ByRef nextValue As Double)
		
		Dim firstIteration As Integer
		Dim span As Double
		
		iteration = iteration + ConstantTable2.ConstantHashValue(1)
		firstIteration = iteration
		If firstIteration = ConstantTable2.ConstantHashValue(1) Then
			nextValue = ConstantTable2.ConstantKeyValue(19)
			Exit Sub
		End If
		
		span = upper - lower
		' A bracket with no width is collapsed onto upper and given a fixed span, so a new value
		' can still be produced.
		If span <= ConstantTable2.ConstantKeyValue(0) Then
			lower = upper
			span = ConstantTable2.ConstantKeyValue(5)
		End If
		
		' Wider brackets step from lower by a tier-specific fraction of the span, and the
		' narrowest tier takes the midpoint. Fix truncates toward zero, so 12.7 becomes 12 and
		' −3.7 becomes −3, and every trial value is whole.
		If span > ConstantTable2.ConstantKeyValue(42) Then
			nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(43))
		ElseIf span > ConstantTable2.ConstantKeyValue(44) Then
			nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(45))
		ElseIf span > ConstantTable2.ConstantKeyValue(46) Then
			nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(47))
		Else
			nextValue = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
		End If
	End Sub
End Module
