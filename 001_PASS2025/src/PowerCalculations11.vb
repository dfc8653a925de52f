' Computes the power of comparing each group's P value against group 1, using a Student t critical
' value and a noncentral t distribution. LoadParameterColumn fills the detail record from one
' column of a parameter matrix. CalculateGroupPowers then expands the per-set PSet and NGroups
' into per-group P, SetLab and Gcnt, adjusts alpha, and writes PowerCalc for every group from 2
' upward. CalculateGroupPower does the same for a single group. Results pass through control.T(0)
' as scratch before being copied into PowerCalc. FindMinimum scans for a minimum, and
' EstimateNextValue proposes a truncated next value between a base and a target.
Option Strict Off
Option Explicit On

Module PowerCalculations11

	''' <summary>
	''' Copies one column of values into detail: row 1 is Power, row 2 Alpha, and fixed rows hold N,
	''' NBase and SD, while rows from the set start index to MaxSets map one-to-one onto PSet, so
	''' row k becomes PSet(k). The other four ByRef outputs are reset on every call, overwriting the
	''' caller's variables. values must reach row MaxSets and each fixed row used.
	''' </summary>
	Private Sub LoadParameterColumn(ByRef startIndex As Integer, ByRef resetIndex As Integer, ByRef column As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef values(,) As Double)
		Dim lastSet As Integer
		Dim setIndex As Integer
		startIndex = 0
		resetIndex = 0
		lowerValue = ConstantTable2.ConstantKeyValue(9)
		upperValue = ConstantTable2.ConstantKeyValue(9)
		detail.Power = values(1, column)
		detail.Alpha = values(2, column)
		detail.N = values(ConstantTable2.ConstantHashValue(12), column)
		detail.NBase = values(ConstantTable2.ConstantHashValue(7), column)
		' ReDim without Preserve discards any earlier PSet; slots below the loop's start index
		' stay zero.
		ReDim detail.PSet(detail.MaxSets)
		lastSet = detail.MaxSets
		For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
			detail.PSet(setIndex) = values(setIndex, column)
		Next setIndex
		detail.SD = values(ConstantTable2.ConstantHashValue(26), column)
	End Sub

	''' <summary>
	''' Fills Ni through ComputeNiDistribution, sums it into N, and flattens sets into numbered
	''' groups. It then stores in PowerCalc(g), for g = 2 to NumGroups, the power of comparing group
	''' g with group 1; PowerCalc(1) keeps its default. Afterwards control.T(0) holds the last
	''' group's trial values.
	''' </summary>
	Private Sub CalculateGroupPowers(ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
		Dim groupNumber As Integer
		Dim labelIndex As Integer
		Dim testAlpha As Double
		Dim lastSet As Integer
		Dim setIndex As Integer
		Dim member As Integer
		Dim groupIndex As Integer
		Dim baseP As Double
		Dim groupP As Double
		Dim baseN As Double
		Dim groupN As Double
		Dim degreesOfFreedom As Double
		Dim criticalValue As Double
		Dim standardError As Double
		Dim shift As Double
		Dim statistic As Double
		Dim upperLimit As Double
		Dim lowerLimit As Double
		Dim upperStatistic As Double
		Dim lowerStatistic As Double
		Dim lowerProbability As Double
		Dim upperProbability As Double

		Dim groupCount As Integer = ConstantTable2.ConstantHashValue(15)
		ButtonSetLoader.ComputeNiDistribution(groupCount, detail)
		' N starts from a constant before the Ni sum; groupCount is then overwritten with
		' NumGroups, so whatever ComputeNiDistribution left in it does not bound the loop.
		detail.N = ConstantTable2.ConstantKeyValue(5)
		groupCount = detail.NumGroups
		For groupIndex = 1 To groupCount
			detail.N = detail.N + detail.Ni(groupIndex)
		Next groupIndex

		' The k-th set visited takes labels(k), because labelIndex starts at -1 and the lookup
		' adds one; labels(0) is never read. The number of sets from the start index to MaxSets
		' must stay below this array's length.
		Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
		labels(0) = ""
		labels(1) = StringTable.GetString(222182)
		labels(2) = StringTable.GetString(222173)
		labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(222175)
		labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(222161)
		labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(222163)
		labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(228421)
		labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(228565)
		labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(229294)
		labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(229328)
		labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(229330)
		labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(229316)

		groupNumber = 0
		ReDim detail.P(detail.NumGroups)
		ReDim detail.Gcnt(detail.NumGroups)
		ReDim detail.SetLab(detail.NumGroups)
		' Example: sets with NGroups 1 and 2 yield groups 1, 2 and 3. Groups 2 and 3 both take the
		' second set's PSet, Gcnt 2, and labels ending in "1" and "2", while group 1 keeps the
		' bare first label. The NGroups total must not exceed NumGroups, the size of P, Gcnt and
		' SetLab.
		labelIndex = -1
		lastSet = detail.MaxSets
		For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
			labelIndex = labelIndex + 1
			' MultipleTreatmentSets is not reset here, so each call adds to its earlier value.
			If detail.NGroups(setIndex) > 1 Then detail.MultipleTreatmentSets += 1
			For member = 1 To detail.NGroups(setIndex)
				groupNumber = groupNumber + 1
				detail.P(groupNumber) = detail.PSet(setIndex)
				detail.SetLab(groupNumber) = labels(labelIndex + 1)
				If detail.NGroups(setIndex) > 1 Then detail.SetLab(groupNumber) = detail.SetLab(groupNumber) & member.ToString()
				detail.Gcnt(groupNumber) = detail.NGroups(setIndex)
			Next member
		Next setIndex

		ReDim detail.PowerCalc(detail.NumGroups)
		' Option 1 divides by the number of comparisons against group 1: Alpha 0.05 with 5 groups
		' gives 0.05 / 4 = 0.0125. Option 2 divides by BonferroniValue. Any other option leaves
		' AdjAlpha as it was.
		Select Case control.BonferroniOption
			Case 0
				control.AdjAlpha = detail.Alpha
			Case 1
				control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
			Case 2
				control.AdjAlpha = detail.Alpha / control.BonferroniValue
		End Select
		detail.AdjAlpha = control.AdjAlpha

		' AltHypo picks the probability passed to StudentTQuantile: case 1 a constant minus
		' AdjAlpha, case 2 AdjAlpha, case 3 AdjAlpha divided by Sides. Any other value leaves
		' testAlpha at zero.
		Select Case control.AltHypo
			Case 1
				testAlpha = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
			Case 2
				testAlpha = detail.AdjAlpha
			Case 3
				testAlpha = detail.AdjAlpha / detail.Sides
		End Select

		For groupIndex = 2 To detail.NumGroups
			baseP = detail.P(1)
			groupP = detail.P(groupIndex)
			baseN = detail.Ni(1)
			groupN = detail.Ni(groupIndex)
			' Degrees of freedom are both sizes minus a constant. The standard error scales SD by
			' the square root of a constant over each size. Example: groupP 0.6, baseP 0.5 and
			' standardError 0.05 give shift 2.
			degreesOfFreedom = baseN + groupN - ConstantTable2.ConstantKeyValue(8)
			criticalValue = ApproximationMath.StudentTQuantile(testAlpha, degreesOfFreedom)
			standardError = detail.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / groupN + ConstantTable2.ConstantKeyValue(0) / baseN)
			shift = (groupP - baseP) / standardError
			' Either flag being nonzero selects the distribution calls. Otherwise all three trial
			' values and PowerCalc(g) get the same constant.
			If (control.ForceApprox Or control.CalcApproxPower) <> 0 Then
				control.ApproxUsedForExact = 1
				Select Case control.AltHypo
					Case 1
						' The shift terms cancel algebraically, so statistic equals criticalValue.
						' Case 1 takes the CDF there as beta, case 2 as power.
						statistic = (criticalValue * standardError - (groupP - baseP)) / standardError + shift
						control.T(0).BetaTrial = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, shift)
						control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).BetaTrial
					Case 2
						statistic = (criticalValue * standardError - (groupP - baseP)) / standardError + shift
						control.T(0).PowerTrial = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, shift)
						control.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).PowerTrial
					Case Else
						' The band is ±criticalValue·standardError, swapped into order when
						' criticalValue is negative. Beta is the noncentral t mass between the
						' standardized limits. With criticalValue 2, standardError 0.05 and shift
						' 2, the limits ±0.1 become statistics 2 and -2.
						upperLimit = criticalValue * standardError
						lowerLimit = -criticalValue * standardError
						If lowerLimit > upperLimit Then NumericHelpers.SwapDoubleRefs(lowerLimit, upperLimit)
						upperStatistic = (upperLimit - (groupP - baseP)) / standardError + shift
						lowerStatistic = (lowerLimit - (groupP - baseP)) / standardError + shift
						If upperStatistic < lowerStatistic Then NumericHelpers.SwapDoubleRefs(upperStatistic, lowerStatistic)
						lowerProbability = ApproximationMath.NoncentralTCdf(lowerStatistic, degreesOfFreedom, shift)
						upperProbability = ApproximationMath.NoncentralTCdf(upperStatistic, degreesOfFreedom, shift)
						control.T(0).BetaTrial = upperProbability - lowerProbability
						control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).BetaTrial
				End Select
				control.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
				detail.PowerCalc(groupIndex) = control.T(0).PowerTrial
			Else
				control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
				control.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
				control.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
				detail.PowerCalc(groupIndex) = control.T(0).PowerTrial
			End If
		Next groupIndex
	End Sub

	''' <summary>
	''' Recomputes one comparison, group against group 1, with the same steps as
	''' CalculateGroupPowers but its own label strings. It neither calls ComputeNiDistribution nor
	''' resizes PowerCalc, so Ni must already be filled and PowerCalc sized to at least group. N
	''' here is only the pair's total. P, Gcnt and SetLab are still rebuilt for all groups.
	''' </summary>
	Private Sub CalculateGroupPower(ByRef group As Integer, ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
		Dim labels() As String
		Dim groupNumber As Integer
		Dim labelIndex As Integer
		Dim testAlpha As Double
		Dim groupP As Double
		Dim baseN As Double
		Dim groupN As Double
		Dim degreesOfFreedom As Double
		Dim criticalValue As Double
		Dim standardError As Double
		Dim shift As Double
		Dim lastSet As Integer
		Dim setIndex As Integer
		Dim member As Integer
		Dim halfAlpha As Double
		Dim statistic As Double
		Dim baseP As Double
		Dim upperLimit As Double
		Dim lowerLimit As Double
		Dim upperStatistic As Double
		Dim lowerStatistic As Double
		Dim lowerProbability As Double
		Dim upperProbability As Double

		detail.N = detail.Ni(1) + detail.Ni(group)

		Dim setLabels(ConstantTable2.ConstantHashValue(31) - 1) As String
		setLabels(0) = ""
		setLabels(1) = StringTable.GetString(227822)
		setLabels(2) = StringTable.GetString(227790)
		setLabels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(227776)
		setLabels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(227778)
		setLabels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(227780)
		setLabels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(227884)
		setLabels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(227886)
		setLabels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(227872)
		setLabels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(227874)
		setLabels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(226305)
		setLabels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(226420)
		labels = setLabels

		groupNumber = 0
		ReDim detail.P(detail.NumGroups)
		ReDim detail.Gcnt(detail.NumGroups)
		ReDim detail.SetLab(detail.NumGroups)
		labelIndex = -1
		lastSet = detail.MaxSets
		For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
			labelIndex = labelIndex + 1
			If detail.NGroups(setIndex) > 1 Then detail.MultipleTreatmentSets += 1
			For member = 1 To detail.NGroups(setIndex)
				groupNumber = groupNumber + 1
				detail.P(groupNumber) = detail.PSet(setIndex)
				detail.SetLab(groupNumber) = labels(labelIndex + 1)
				If detail.NGroups(setIndex) > 1 Then detail.SetLab(groupNumber) = detail.SetLab(groupNumber) & member.ToString()
				detail.Gcnt(groupNumber) = detail.NGroups(setIndex)
			Next member
		Next setIndex

		Select Case control.BonferroniOption
			Case 0
				control.AdjAlpha = detail.Alpha
			Case 1
				control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
			Case 2
				control.AdjAlpha = detail.Alpha / control.BonferroniValue
		End Select
		detail.AdjAlpha = control.AdjAlpha
		halfAlpha = control.AdjAlpha / detail.Sides
		statistic = ApproximationMath.StandardNormalQuantile(halfAlpha)

		Select Case control.AltHypo
			Case 1
				testAlpha = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
			Case 2
				testAlpha = detail.AdjAlpha
			Case 3
				testAlpha = detail.AdjAlpha / detail.Sides
		End Select

		baseP = detail.P(1)
		groupP = detail.P(group)
		baseN = detail.Ni(1)
		groupN = detail.Ni(group)
		degreesOfFreedom = baseN + groupN - ConstantTable2.ConstantKeyValue(8)
		criticalValue = ApproximationMath.StudentTQuantile(testAlpha, degreesOfFreedom)
		standardError = detail.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / groupN + ConstantTable2.ConstantKeyValue(0) / baseN)
		shift = (groupP - baseP) / standardError

		' Return exits after storing PowerCalc(group), so the constant fill below runs only when
		' both flags are zero.
		If (control.ForceApprox Or control.CalcApproxPower) <> 0 Then
			control.ApproxUsedForExact = 1
			Select Case control.AltHypo
				Case 1
					statistic = (criticalValue * standardError - (groupP - baseP)) / standardError + shift
					control.T(0).BetaTrial = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, shift)
					control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).BetaTrial
				Case 2
					statistic = (criticalValue * standardError - (groupP - baseP)) / standardError + shift
					control.T(0).PowerTrial = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, shift)
					control.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).PowerTrial
				Case Else
					upperLimit = criticalValue * standardError
					lowerLimit = -criticalValue * standardError
					If lowerLimit > upperLimit Then NumericHelpers.SwapDoubleRefs(lowerLimit, upperLimit)
					upperStatistic = (upperLimit - (groupP - baseP)) / standardError + shift
					lowerStatistic = (lowerLimit - (groupP - baseP)) / standardError + shift
					If upperStatistic < lowerStatistic Then NumericHelpers.SwapDoubleRefs(upperStatistic, lowerStatistic)
					lowerProbability = ApproximationMath.NoncentralTCdf(lowerStatistic, degreesOfFreedom, shift)
					upperProbability = ApproximationMath.NoncentralTCdf(upperStatistic, degreesOfFreedom, shift)
					control.T(0).BetaTrial = upperProbability - lowerProbability
					control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - control.T(0).BetaTrial
			End Select
			control.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
			detail.PowerCalc(group) = control.T(0).PowerTrial
			Return
		End If

		control.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
		control.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
		control.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
		detail.PowerCalc(group) = control.T(0).PowerTrial
	End Sub

	''' <summary>
	''' Scans indices 2 through count, skipping index 1, and starts from a constant rather than from
	''' an element. The result is therefore the smallest entry below that constant, or the constant
	''' itself when none is lower or count is under 2.
	''' </summary>
	Private Sub FindMinimum(ByRef values() As Double, ByRef count As Integer, ByRef minimum As Double)
		Dim lastIndex As Integer
		Dim index As Integer
		minimum = ConstantTable2.ConstantKeyValue(0)
		lastIndex = count
		For index = 2 To lastIndex
			If values(index) < minimum Then
				minimum = values(index)
			End If
		Next index
	End Sub

	''' <summary>
	''' Increments the caller's iteration counter and proposes the next value. The first call
	''' returns a fixed constant whatever the inputs. Later calls step from baseValue toward
	''' targetValue by a multiplier tied to the gap, and Fix truncates the result toward zero.
	''' </summary>
	Private Sub EstimateNextValue(ByRef iteration As Integer, ByRef baseValue As Double, ByRef targetValue As Double, ByRef nextValue As Double)
		Dim currentIteration As Integer
		Dim difference As Double
		iteration = iteration + 1
		currentIteration = iteration
		If currentIteration = 1 Then
			nextValue = ConstantTable2.ConstantKeyValue(19)
			Return
		End If
		difference = targetValue - baseValue
		' When the gap is not above the constant, baseValue is overwritten with targetValue, which
		' the caller sees through ByRef. The gap is then replaced by another constant before the
		' tier checks.
		If difference <= ConstantTable2.ConstantKeyValue(0) Then
			baseValue = targetValue
			difference = ConstantTable2.ConstantKeyValue(5)
		End If
		' Thresholds are tested in this order and the first exceeded picks the multiplier. If none
		' is exceeded, the sum of base and target is divided by a constant instead.
		If difference > ConstantTable2.ConstantKeyValue(42) Then
			nextValue = Fix(baseValue + difference * ConstantTable2.ConstantKeyValue(43))
		ElseIf difference > ConstantTable2.ConstantKeyValue(44) Then
			nextValue = Fix(baseValue + difference * ConstantTable2.ConstantKeyValue(45))
		ElseIf difference > ConstantTable2.ConstantKeyValue(46) Then
			nextValue = Fix(baseValue + difference * ConstantTable2.ConstantKeyValue(47))
		Else
			nextValue = Fix((baseValue + targetValue) / ConstantTable2.ConstantKeyValue(8))
		End If
	End Sub

End Module
