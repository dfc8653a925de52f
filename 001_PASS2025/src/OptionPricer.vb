' Numerically integrates a confidence-interval width over the sampling distribution of a
' statistic, and gives a closed-form counterpart for it. LoadInputs copies one record (the second
' index of input) into scalar ByRef values and seeds both results with ConstantKeyValue(9).
' ComputeResult brackets the distribution between the quantiles at lowerProb and its complement.
' It samples an even grid across that range and weights each point by the BuildWeights
' coefficients and the density. Each weighted point adds the gap between two noncentral t
' quantiles, divided by scale. ComputeEstimate returns factor times that same scale expression, so
' the two can be compared.
Option Strict Off
Option Explicit On
Module OptionPricer

	Private Enum column
		Test
		Item1
		Item2
		N
		Item4
		Item5
		Item6
		Item7
	End Enum

	''' <summary>
	''' The first index of input selects the field and index selects the record. Both codes are set
	''' to ConstantHashValue(0). valueC is floored at ConstantKeyValue(0), so a smaller stored value
	''' is never passed on.
	''' </summary>
	Private Sub LoadInputs(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef index As Integer, ByRef result As Double, ByRef resultAlt As Double, ByRef valueA As Double, ByRef valueB As Double, ByRef valueC As Double, ByRef valueD As Double, ByRef valueE As Double, ByRef input As Double(,))

		errorCode = ConstantTable2.ConstantHashValue(0)

		warningCode = ConstantTable2.ConstantHashValue(0)

		valueA = input(ConstantTable2.ConstantHashValue(1), index)

		valueB = input(ConstantTable2.ConstantHashValue(2), index)

		valueD = input(ConstantTable2.ConstantHashValue(7), index)

		valueC = input(ConstantTable2.ConstantHashValue(12), index)

		valueE = input(ConstantTable2.ConstantHashValue(15), index)

		If valueC < ConstantTable2.ConstantKeyValue(0) Then
			valueC = ConstantTable2.ConstantKeyValue(0)
		End If

		result = ConstantTable2.ConstantKeyValue(9)
		resultAlt = ConstantTable2.ConstantKeyValue(9)

	End Sub

	''' <summary>
	''' kind chooses NoncentralTQuantileWholeDegrees or NoncentralTQuantile, and the matching density for a single group.
	''' Only 0 and ConstantHashValue(1) have branches.
	''' </summary>
	Private Sub ComputeResult(ByVal kind As Integer, ByRef nTotal As Double, ByVal nGroups As Double, ByRef confidence As Double, ByRef alpha As Double, ByRef width As Double, ByRef result As Double, ByRef steps As Integer)

		' Static, so it keeps its value between calls and is shared by every caller of
		' ComputeResult. Before any assignment it holds the Double default 0, which is what a NaN
		' on the first call returns.
		Static lastResult As Double
		Dim gammaRatio As Double
		Dim widthSquared As Double
		Dim zValue As Double
		Dim scale As Double
		Dim weights() As Double
		Dim lowerProb As Double
		Dim dfTotal As Double
		Dim noncentrality As Double
		Dim startPoint As Double
		Dim endPoint As Double
		Dim weightTerm As Double
		Dim lowerBound As Double
		Dim upperBound As Double
		Dim stepSize2 As Double
		Dim stepWeight2 As Double
		Dim weightTerm2 As Double
		Dim lowerBound2 As Double
		Dim upperBound2 As Double
		Dim pointCount2 As Integer
		Dim index2 As Integer
		Dim dfError As Double = nTotal - nGroups - ConstantTable2.ConstantKeyValue(0)
		Dim tailProb As Double = ConstantTable2.ConstantKeyValue(0) - confidence

		' Both conditions must hold. If either fails, control drops to the final assignment,
		' result becomes ConstantKeyValue(207) and lastResult keeps its previous value.
		If tailProb < ConstantTable2.ConstantKeyValue(11) And dfError > ConstantTable2.ConstantKeyValue(0) Then
			Dim temp As Double = dfError / ConstantTable2.ConstantKeyValue(8)
			Dim temp2 As Double
			Dim logGammaA As Double = NumericHelpers.LogGamma(temp)
			temp = (dfError + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
			' The gamma ratio is formed as a difference of LogGamma values and only then
			' exponentiated. This keeps large dfError from overflowing the gamma function itself.
			gammaRatio = logGammaA - NumericHelpers.LogGamma(temp) + Math.Log(dfError / ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
			gammaRatio = Math.Exp(gammaRatio)
			zValue = ApproximationMath.StandardNormalQuantile(alpha)
			' Same expression as estimate in ComputeEstimate; every term of the sum below is
			' divided by it.
			scale = ConstantTable2.ConstantKeyValue(8) * Math.Abs(zValue) * gammaRatio
			widthSquared = width * width
			lowerProb = ConstantTable2.ConstantKeyValue(58)
			dfTotal = nTotal - ConstantTable2.ConstantKeyValue(0)
			ReDim weights(ConstantTable2.ConstantHashValue(1) - 1)
			' steps is ByRef, so BuildWeights may raise an odd count. The grid loops below read
			' the updated steps, which keeps their point count equal to the filled length of
			' weights.
			BuildWeights(steps, weights)

			' A single group uses a noncentral t with noncentrality sqrt(nTotal·width²); any other
			' nGroups takes the F branch. A noncentrality exactly equal to ConstantKeyValue(5) is
			' swapped for ConstantKeyValue(32) before any quantile call.
			If nGroups = ConstantTable2.ConstantKeyValue(0) Then
				noncentrality = Math.Sqrt(nTotal * widthSquared)
				If noncentrality = ConstantTable2.ConstantKeyValue(5) Then
					noncentrality = ConstantTable2.ConstantKeyValue(32)
				End If

				' kind 0 brackets with the whole-degrees quantile but uses the general density and
				' quantiles inside the loop; kind ConstantHashValue(1) is the reverse. Any other
				' kind leaves startPoint, endPoint and every loop term at their zero defaults.
				Select Case kind
					Case 0
						startPoint = ApproximationMath.NoncentralTQuantileWholeDegrees(lowerProb, dfTotal, noncentrality)
						temp = ConstantTable2.ConstantKeyValue(0) - lowerProb
						endPoint = ApproximationMath.NoncentralTQuantileWholeDegrees(temp, dfTotal, noncentrality)
					Case ConstantTable2.ConstantHashValue(1)
						startPoint = ApproximationMath.NoncentralTQuantile(lowerProb, dfTotal, noncentrality)
						temp = ConstantTable2.ConstantKeyValue(0) - lowerProb
						endPoint = ApproximationMath.NoncentralTQuantile(temp, dfTotal, noncentrality)
				End Select

				' The grid has pointCount = steps + ConstantHashValue(1) points, starting at
				' startPoint and spaced stepSize apart up to endPoint. Point i is startPoint +
				' stepSize·(i − ConstantHashValue(1)).
				Dim stepSize As Double = (endPoint - startPoint) / steps
				' Multiplying stepWeight by weights(index) gives each grid point's integration
				' coefficient.
				Dim stepWeight As Double = stepSize / ConstantTable2.ConstantKeyValue(51)
				Dim pointCount As Integer = steps + ConstantTable2.ConstantHashValue(1)
				result = ConstantTable2.ConstantKeyValue(5)
				For index As Integer = ConstantTable2.ConstantHashValue(1) To pointCount
					Dim point As Double = startPoint + stepSize * (index - ConstantTable2.ConstantHashValue(1))
					' scaleFactor varies with the grid point, so the noncentrality
					' zValue/scaleFactor of the two quantiles below changes at every step.
					Dim scaleFactor As Double = Math.Sqrt((ConstantTable2.ConstantKeyValue(0) + point ^ ConstantTable2.ConstantKeyValue(8) / dfTotal) / nTotal)
					Select Case kind
						Case 0
							weightTerm = weights(index) * stepWeight * ApproximationMath.NoncentralTDensity(point, dfTotal, noncentrality)
							temp = tailProb / ConstantTable2.ConstantKeyValue(8)
							temp2 = zValue / scaleFactor
							' Lower and upper bounds sit at tailProb/ConstantKeyValue(8) and its
							' complement on dfError degrees of freedom. Their difference is the
							' interval width at this grid point.
							lowerBound = ApproximationMath.NoncentralTQuantile(temp, dfError, temp2)
							temp2 = ConstantTable2.ConstantKeyValue(0) - tailProb / ConstantTable2.ConstantKeyValue(8)
							temp = zValue / scaleFactor
							upperBound = ApproximationMath.NoncentralTQuantile(temp2, dfError, temp)
						Case ConstantTable2.ConstantHashValue(1)
							weightTerm = weights(index) * stepWeight * ApproximationMath.NoncentralTDensityWholeDegrees(point, dfTotal, noncentrality)
							temp = tailProb / ConstantTable2.ConstantKeyValue(8)
							temp2 = zValue / scaleFactor
							lowerBound = ApproximationMath.NoncentralTQuantileWholeDegrees(temp, dfError, temp2)
							temp2 = ConstantTable2.ConstantKeyValue(0) - tailProb / ConstantTable2.ConstantKeyValue(8)
							temp = zValue / scaleFactor
							upperBound = ApproximationMath.NoncentralTQuantileWholeDegrees(temp2, dfError, temp)
					End Select
					result = result + weightTerm * (upperBound - lowerBound) * scaleFactor / scale
				Next
			Else
				' The F branch uses nTotal·width² directly as noncentrality, with no square root
				' as in the t branch. It gets the same ConstantKeyValue(5) substitution.
				Dim noncentrality2 As Double = nTotal * widthSquared
				If noncentrality2 = ConstantTable2.ConstantKeyValue(5) Then
					noncentrality2 = ConstantTable2.ConstantKeyValue(32)
				End If
				Dim startValue As Double = CDbl(ApproximationMath.NoncentralFQuantile(lowerProb, nGroups, dfError, noncentrality2))
				temp = ConstantTable2.ConstantKeyValue(0) - lowerProb
				stepSize2 = (CDbl(ApproximationMath.NoncentralFQuantile(temp, nGroups, dfError, noncentrality2)) - startValue) / steps
				stepWeight2 = stepSize2 / ConstantTable2.ConstantKeyValue(51)
				Dim pointLimit As Integer = steps + ConstantTable2.ConstantHashValue(1)
				result = ConstantTable2.ConstantKeyValue(5)
				pointCount2 = pointLimit
				For index2 = ConstantTable2.ConstantHashValue(1) To pointCount2
					Dim point2 As Double = startValue + stepSize2 * (index2 - ConstantTable2.ConstantHashValue(1))
					' scaleFactor2 scales point2 by nGroups/(nTotal − nGroups). nTotal > nGroups
					' holds here, because dfError passed the guard.
					Dim scaleFactor2 As Double = Math.Sqrt((ConstantTable2.ConstantKeyValue(0) + nGroups / (nTotal - nGroups) * point2) / nTotal)
					Select Case kind
						Case 0
							weightTerm2 = weights(index2) * stepWeight2 * ApproximationMath.NoncentralFDensity(point2, nGroups, dfError, noncentrality2)
							temp = tailProb / ConstantTable2.ConstantKeyValue(8)
							temp2 = zValue / scaleFactor2
							lowerBound2 = ApproximationMath.NoncentralTQuantile(temp, dfError, temp2)
							temp2 = ConstantTable2.ConstantKeyValue(0) - tailProb / ConstantTable2.ConstantKeyValue(8)
							temp = zValue / scaleFactor2
							upperBound2 = ApproximationMath.NoncentralTQuantile(temp2, dfError, temp)
						' Both kinds use NoncentralFDensity; only the family of t quantiles for
						' the bounds differs.
						Case ConstantTable2.ConstantHashValue(1)
							weightTerm2 = weights(index2) * stepWeight2 * ApproximationMath.NoncentralFDensity(point2, nGroups, dfError, noncentrality2)
							temp = tailProb / ConstantTable2.ConstantKeyValue(8)
							temp2 = zValue / scaleFactor2
							lowerBound2 = ApproximationMath.NoncentralTQuantileWholeDegrees(temp, dfError, temp2)
							temp2 = ConstantTable2.ConstantKeyValue(0) - tailProb / ConstantTable2.ConstantKeyValue(8)
							temp = zValue / scaleFactor2
							upperBound2 = ApproximationMath.NoncentralTQuantileWholeDegrees(temp2, dfError, temp)
					End Select
					result = result + weightTerm2 * (upperBound2 - lowerBound2) * scaleFactor2 / scale
				Next
			End If

			' A NaN result is replaced by the previous call's result, from either branch. The
			' replacement is then stored, so a NaN never reaches lastResult.
			If Double.IsNaN(result) Then
				result = lastResult
			End If
			lastResult = result
			Exit Sub
		End If

		result = ConstantTable2.ConstantKeyValue(207)

	End Sub

	''' <summary>
	''' Fills weights with ConstantKeyValue(0) at both ends and alternating ConstantKeyValue(50) and
	''' ConstantKeyValue(8) inside. ConstantKeyValue(50) sits next to each end. Filling starts at
	''' index ConstantHashValue(1), matching the caller's loops, and weights is reallocated rather
	''' than reused.
	''' </summary>
	Private Sub BuildWeights(ByRef steps As Integer, ByRef weights() As Double)

		' An odd steps is raised to the next even count, so half is exact.
		If steps Mod 2 <> 0 Then
			steps = steps + ConstantTable2.ConstantHashValue(1)
		End If
		' half is the number of interior pairs the loop writes. CInt rounds to nearest, with
		' halves going to even.
		Dim half As Integer = CInt(steps / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
		Dim last As Integer = steps + ConstantTable2.ConstantHashValue(1)
		ReDim weights(last + ConstantTable2.ConstantHashValue(1) - 1)
		Dim position As Integer = ConstantTable2.ConstantHashValue(1)
		weights(position) = ConstantTable2.ConstantKeyValue(0)

		For pair As Integer = ConstantTable2.ConstantHashValue(1) To half
			position = position + ConstantTable2.ConstantHashValue(1)
			weights(position) = ConstantTable2.ConstantKeyValue(50)
			position = position + ConstantTable2.ConstantHashValue(1)
			weights(position) = ConstantTable2.ConstantKeyValue(8)
		Next

		position = position + ConstantTable2.ConstantHashValue(1)
		' Grows the array when the last two writes would pass its end. Preserve keeps the entries
		' already set.
		If position >= last Then
			ReDim Preserve weights(position + ConstantTable2.ConstantHashValue(1))
		End If
		' These two writes close the pattern after the pairs: a ConstantKeyValue(50) followed by
		' the end value ConstantKeyValue(0).
		weights(position) = ConstantTable2.ConstantKeyValue(50)
		position = position + ConstantTable2.ConstantHashValue(1)
		weights(position) = ConstantTable2.ConstantKeyValue(0)

	End Sub

	''' <summary>
	''' Returns ConstantKeyValue(9) unless every check passes and the computed estimate exceeds
	''' ConstantKeyValue(5). When they do, it returns factor·estimate.
	''' </summary>
	Private Function ComputeEstimate(ByVal nTotal As Double, ByVal nGroups As Double, ByVal factor As Double, ByVal alpha As Double) As Double
		Dim gammaRatio As Double
		Dim estimate As Double
		Dim temp As Double
		Dim result As Double = ConstantTable2.ConstantKeyValue(9)

		' Each inline If turns a passing condition into 0 and compares it with
		' ConstantHashValue(0). And, not AndAlso, evaluates all three conditions every time.
		If If(factor >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) And nTotal > nGroups And If(nGroups >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
			' alpha must lie strictly between ConstantKeyValue(5) and ConstantKeyValue(0).
			' StandardNormalQuantile is only reached inside that open range.
			If alpha < ConstantTable2.ConstantKeyValue(0) And alpha > ConstantTable2.ConstantKeyValue(5) Then
				Dim dfError As Double = nTotal - nGroups - ConstantTable2.ConstantKeyValue(0)
				temp = dfError / ConstantTable2.ConstantKeyValue(8)
				Dim logGammaA As Double = NumericHelpers.LogGamma(temp)
				temp = (dfError + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
				gammaRatio = logGammaA - NumericHelpers.LogGamma(temp) + Math.Log(dfError / ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
				gammaRatio = Math.Exp(gammaRatio)
				' Same value as scale in ComputeResult for the same dfError and alpha.
				estimate = ConstantTable2.ConstantKeyValue(8) * Math.Abs(ApproximationMath.StandardNormalQuantile(alpha)) * gammaRatio
				If estimate > ConstantTable2.ConstantKeyValue(5) Then
					result = factor * estimate
				End If
			End If
		End If

		Return result

	End Function

End Module
