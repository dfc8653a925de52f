''' <summary>
''' Computes rejection probabilities and power from four cell counts or probabilities labelled
''' neither, second only, first only and both. AccumulateNotesSum walks every split of the sample
''' size into those four counts. For each split it asks ComputeBoundaryTerms for two statistics and
''' checks them against a critical value. It then adds the weight of each flagged split, built in
''' logs from the GlobalState.SampleValuesB table. EvaluateNormalizedLog turns alpha into a normal
''' critical value, which ComputePriceBounds uses in a normal-approximation power formula. Results
''' come back through ByRef arguments or a return value, with numeric constants drawn from
''' ConstantTable2.
''' </summary>
Module OptionMath
	''' <summary>
	''' Turns four cell counts into statistic1 and statistic2 for AccumulateNotesSum; only those two
	''' arguments are assigned. When the first check fails, neither output is written, so both keep
	''' whatever values the caller passed in.
	''' </summary>
	Public Sub ComputeBoundaryTerms(ByRef testType% , ByRef hypothesisType% , ByRef countNeither% , ByRef countSecondOnly% , ByRef countFirstOnly% , ByRef countBoth% , ByRef nullValue As Double , ByRef statistic1 As Double , ByRef statistic2 As Double)
		Dim limitCount% = Nothing
		Dim ratioTerm1 As Double = Nothing
		Dim varianceUpper As Double = Nothing
		Dim shiftedLower As Double = Nothing
		Dim cUpper As Double = Nothing
		Dim bUpper As Double = Nothing
		Dim bLower As Double = Nothing
		Dim cLower As Double = Nothing
		Dim rootLower As Double = Nothing
		Dim varianceLower As Double = Nothing
		Dim valueSquared As Double
		Dim ratioRoot1 As Double
		Dim pSecondOnly As Double
		Dim pSecond As Double
				Dim total As Double = countNeither% + countSecondOnly% + countFirstOnly% + countBoth%
				' Integer copy of the total, used to spot splits where firstOnly or secondOnly
				' alone holds the whole sample.
				limitCount% = CInt(total)
				If Not (total = ConstantTable2.ConstantKeyValue(5) Or nullValue = ConstantTable2.ConstantKeyValue(5)) Then
					' Degenerate splits get fixed constants before any proportion is formed: both
					' single-only counts at the base value, or one of them equal to the total; in
					' the second case the pair also depends on whether hypothesisType equals
					' ConstantHashValue(2).
					If countFirstOnly% = ConstantTable2.ConstantHashValue(0) And countSecondOnly% = ConstantTable2.ConstantHashValue(0) Then
						statistic1 = ConstantTable2.ConstantKeyValue(10)
						statistic2 = ConstantTable2.ConstantKeyValue(152)
					ElseIf countSecondOnly% = ConstantTable2.ConstantHashValue(0) And countFirstOnly% = limitCount% Then
						If hypothesisType% = ConstantTable2.ConstantHashValue(2) Then
							statistic1 = ConstantTable2.ConstantKeyValue(5)
							statistic2 = ConstantTable2.ConstantKeyValue(5)
						Else
							statistic1 = ConstantTable2.ConstantKeyValue(10)
							statistic2 = ConstantTable2.ConstantKeyValue(152)
						End If
					ElseIf countFirstOnly% = ConstantTable2.ConstantHashValue(0) And countSecondOnly% = limitCount% Then
						statistic1 = ConstantTable2.ConstantKeyValue(5)
						statistic2 = ConstantTable2.ConstantKeyValue(5)
					Else
						Dim pFirst As Double
						Dim pFirstOnly As Double
						Dim pNeither As Double
						Dim pDiff As Double
						Dim shiftedUpper As Double
						Dim ratioRoot2 As Double
						Dim ratioTerm2 As Double
						' The reciprocal of nullValue and its square feed the second statistic of
						' the non-zero testType branch.
						Dim inverseValue As Double = ConstantTable2.ConstantKeyValue(0) / nullValue
						Dim inverseSquared As Double = inverseValue * inverseValue
						valueSquared = nullValue * nullValue
						' For counts neither 3, secondOnly 2, firstOnly 4 and both 1 the total is
						' 10, so pFirst is (4+1)/10 = 0.5, pSecond is (2+1)/10 = 0.3, pFirstOnly
						' is 0.4 and pSecondOnly is 0.2.
						pNeither = countNeither% / total
						pFirstOnly = countFirstOnly% / total
						pSecondOnly = countSecondOnly% / total
						pFirst = (countFirstOnly% + countBoth%) / total
						pSecond = (countSecondOnly% + countBoth%) / total
						If testType% = 0 Then
							' Difference branch: pDiff is 0.4 − 0.2 = 0.2 in the example above.
							' Each boundary solves a quadratic of the form (−b +
							' sqrt(disc))/constant, once with nullValue subtracted and once with
							' it added.
							pDiff = pFirstOnly - pSecondOnly
							bLower = -pDiff * (ConstantTable2.ConstantKeyValue(0) - nullValue) - ConstantTable2.ConstantKeyValue(8) * (pSecondOnly + nullValue)
							bUpper = -pDiff * (ConstantTable2.ConstantKeyValue(0) + nullValue) - ConstantTable2.ConstantKeyValue(8) * (pSecondOnly - nullValue)
							cLower = nullValue * (ConstantTable2.ConstantKeyValue(0) + nullValue) * pSecondOnly
							cUpper = -nullValue * (ConstantTable2.ConstantKeyValue(0) - nullValue) * pSecondOnly
							' Math.Abs on the discriminant keeps Math.Sqrt from returning NaN when
							' it comes out negative. The root is then shifted by nullValue to give
							' the paired restricted share.
							rootLower = (-bLower + Math.Sqrt(Math.Abs(bLower * bLower - ConstantTable2.ConstantKeyValue(59) * cLower))) / ConstantTable2.ConstantKeyValue(50)
							shiftedLower = rootLower - nullValue
							Dim rootUpper As Double = (-bUpper + Math.Sqrt(Math.Abs(bUpper * bUpper - ConstantTable2.ConstantKeyValue(59) * cUpper))) / ConstantTable2.ConstantKeyValue(50)
							shiftedUpper = rootUpper + nullValue
							' Both variances are divided by total, so sample size enters the
							' statistics through the denominator rather than through an explicit
							' sqrt(total).
							varianceLower = (rootLower + shiftedLower - valueSquared) / total
							varianceUpper = (rootUpper + shiftedUpper - valueSquared) / total
							' A variance is used as a divisor only when it is above
							' ConstantKeyValue(5); otherwise the statistic is set to that
							' constant.
							If varianceLower > ConstantTable2.ConstantKeyValue(5) Then
								statistic1 = (pDiff + nullValue) / Math.Sqrt(varianceLower)
							Else
								statistic1 = ConstantTable2.ConstantKeyValue(5)
							End If
							' statistic2 is a real boundary statistic only when hypothesisType
							' equals ConstantHashValue(2). For other types it is a fixed constant,
							' and the ConstantHashValue(1) rule in AccumulateNotesSum reads only
							' statistic1.
							If hypothesisType% = ConstantTable2.ConstantHashValue(2) Then
								If varianceUpper > ConstantTable2.ConstantKeyValue(5) Then
									statistic2 = (pDiff - nullValue) / Math.Sqrt(varianceUpper)
								Else
									statistic2 = ConstantTable2.ConstantKeyValue(5)
								End If
							Else
								statistic2 = ConstantTable2.ConstantKeyValue(9)
							End If
						Else
							' Ratio branch: ratioRoot1 is a closed-form root built from the shares
							' and nullValue squared, with Math.Abs again keeping the square root
							' defined.
							ratioRoot1 = -pFirst + valueSquared * (pSecond + pFirstOnly + pFirstOnly) + Math.Sqrt(Math.Abs(Math.Pow(pFirst - valueSquared * pSecond, ConstantTable2.ConstantKeyValue(8)) + ConstantTable2.ConstantKeyValue(50) * valueSquared * pFirstOnly * pSecondOnly))
							ratioRoot1 /= ConstantTable2.ConstantKeyValue(8) * nullValue * (nullValue + ConstantTable2.ConstantKeyValue(0))
							ratioTerm1 = nullValue * ratioRoot1 - (nullValue - ConstantTable2.ConstantKeyValue(0)) * (ConstantTable2.ConstantKeyValue(0) - pNeither)
							' When this denominator is not above ConstantKeyValue(5), the
							' statistic takes ConstantKeyValue(9) instead of being divided. Here
							' sqrt(total) multiplies the numerator because the denominator was
							' never divided by total.
							statistic1 = Math.Sqrt(Math.Abs(nullValue * (ratioRoot1 + ratioTerm1)))
							If statistic1 > ConstantTable2.ConstantKeyValue(5) Then
								statistic1 = Math.Sqrt(total) * (pFirst - nullValue * pSecond) / statistic1
							Else
								statistic1 = ConstantTable2.ConstantKeyValue(9)
							End If
							If hypothesisType% = ConstantTable2.ConstantHashValue(2) Then
								' The same formulas are repeated with nullValue replaced by its
								' reciprocal, giving the opposite boundary.
								ratioRoot2 = -pFirst + inverseSquared * (pSecond + pFirstOnly + pFirstOnly) + Math.Sqrt(Math.Abs(Math.Pow(pFirst - inverseSquared * pSecond, ConstantTable2.ConstantKeyValue(8)) + ConstantTable2.ConstantKeyValue(50) * inverseSquared * pFirstOnly * pSecondOnly))
								ratioRoot2 /= ConstantTable2.ConstantKeyValue(8) * inverseValue * (inverseValue + ConstantTable2.ConstantKeyValue(0))
								ratioTerm2 = inverseValue * ratioRoot2 - (inverseValue - ConstantTable2.ConstantKeyValue(0)) * (ConstantTable2.ConstantKeyValue(0) - pNeither)
								statistic2 = Math.Sqrt(Math.Abs(inverseValue * (ratioRoot2 + ratioTerm2)))
								If statistic2 > ConstantTable2.ConstantKeyValue(5) Then
									statistic2 = Math.Sqrt(total) * (pFirst - inverseValue * pSecond) / statistic2
								Else
									statistic2 = ConstantTable2.ConstantKeyValue(9)
								End If
							Else
								statistic2 = ConstantTable2.ConstantKeyValue(9)
							End If
						End If
					End If
				End If
	End Sub
	''' <summary>
	''' Sums the weights of the flagged outcomes, each built from the four cell probabilities, and
	''' reports that sum and its counterpart in probability1 and probability2. The panel only
	''' receives progress notes.
	''' </summary>
	Public Sub AccumulateNotesSum(ByRef testType% , ByRef hypothesisType% , ByRef probNeither As Double , ByRef probSecondOnly As Double , ByRef probFirstOnly As Double , ByRef probBoth As Double , ByRef sampleSize As Double , ByRef nullValue As Double , ByRef alpha As Double , ByRef probability1 As Double , ByRef probability2 As Double , ByRef panel As PanelFrm)
		Dim firstOnly% = Nothing
		Dim both% = Nothing
		Dim rejectFlag% = Nothing
		Dim statistic1 As Double = Nothing
		Dim logSecondOnly As Double = Nothing
		Dim logBoth As Double = Nothing
		Dim logFirstOnly As Double = Nothing
		Dim logNeither As Double = Nothing
		Dim criticalValue As Double = Nothing
		Dim statistic2 As Double = Nothing
		Dim maxBoth% = Nothing
		Dim maxFirstOnly% = Nothing
		Dim remainingAfterSecond% , remainingAfterBoth%
		Dim neither% , secondOnly% , maxSecondOnly%
		Dim logTerm As Double
				Dim total As Integer = CInt(sampleSize)
				' Called with total before any SampleValuesB lookup below; every index used there
				' is a count no larger than total.
				NumericalMethods.ExtendLogTable(total)
				logBoth = Math.Log(probBoth)
				logFirstOnly = Math.Log(probFirstOnly)
				logSecondOnly = Math.Log(probSecondOnly)
				logNeither = Math.Log(probNeither)
				' Math.Abs makes criticalValue non-negative whichever tail alpha selects, so the
				' rules below can test against both criticalValue and −criticalValue.
				criticalValue = Math.Abs(ApproximationMath.StandardNormalQuantile(alpha))
				' probability1 is the running sum and is reset on every call.
				probability1 = ConstantTable2.ConstantKeyValue(5)
				maxBoth% = total
				both% = ConstantTable2.ConstantHashValue(0)
				' neither always takes the remainder, so the four counts add up to total. For
				' total 10, both 2, secondOnly 3 and firstOnly 1 leave neither at 4.
				While both% <= maxBoth%
					remainingAfterBoth% = total - both%
					' Progress is written to the panel's notes only when both is a multiple of
					' ConstantHashValue(2), which keeps note output lighter than one line per
					' outer pass.
					If both% Mod ConstantTable2.ConstantHashValue(2) = 0 Then
						With panel
							RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(3303872) & total & StringTable.GetString(3303988) & both%)
						End With
					End If
					maxSecondOnly% = remainingAfterBoth%
					secondOnly% = ConstantTable2.ConstantHashValue(0)
					While secondOnly% <= maxSecondOnly%
						remainingAfterSecond% = remainingAfterBoth% - secondOnly%
						maxFirstOnly% = remainingAfterSecond%
						firstOnly% = ConstantTable2.ConstantHashValue(0)
						While firstOnly% <= maxFirstOnly%
							neither% = remainingAfterSecond% - firstOnly%
							ComputeBoundaryTerms(testType%, hypothesisType%, neither%, secondOnly%, firstOnly%, both%, nullValue, statistic1, statistic2)
							rejectFlag% = ConstantTable2.ConstantHashValue(0)
							' For hypothesisType ConstantHashValue(1), only statistic1 is checked.
							' testType 0 flags values below criticalValue; any other testType
							' flags values above it.
							If hypothesisType% = ConstantTable2.ConstantHashValue(1) Then
								If testType% = 0 Then
									If statistic1 < criticalValue Then
										rejectFlag% = ConstantTable2.ConstantHashValue(1)
									End If
								Else
									If statistic1 > criticalValue Then
										rejectFlag% = ConstantTable2.ConstantHashValue(1)
									End If
								End If
							Else
								' Otherwise the sign of statistic1 relative to ConstantKeyValue(5)
								' chooses the pairing: one statistic must reach criticalValue
								' while the other sits at or below −criticalValue.
								If statistic1 > ConstantTable2.ConstantKeyValue(5) Then
									If statistic1 >= criticalValue And statistic2 <= -criticalValue Then
										rejectFlag% = ConstantTable2.ConstantHashValue(1)
									End If
								Else
									If statistic2 >= criticalValue And statistic1 <= -criticalValue Then
										rejectFlag% = ConstantTable2.ConstantHashValue(1)
									End If
								End If
							End If
							If rejectFlag% = ConstantTable2.ConstantHashValue(1) Then
								' The weight is assembled in logs and exponentiated once. For the
								' example split it is SampleValuesB(10) minus SampleValuesB of 2,
								' 1, 3 and 4, plus 2·logBoth + 1·logFirstOnly + 3·logSecondOnly +
								' 4·logNeither.
								logTerm = GlobalState.SampleValuesB(total) - GlobalState.SampleValuesB(both%) - GlobalState.SampleValuesB(firstOnly%) - GlobalState.SampleValuesB(secondOnly%) - GlobalState.SampleValuesB(neither%)
								logTerm = logTerm + logBoth * both% + logFirstOnly * firstOnly% + logSecondOnly * secondOnly% + logNeither * neither%
								probability1 = probability1 + Math.Exp(logTerm)
							End If
							firstOnly% += ConstantTable2.ConstantHashValue(1)
						End While
						secondOnly% += ConstantTable2.ConstantHashValue(1)
					End While
					both% += ConstantTable2.ConstantHashValue(1)
				End While
				' The sum is routed by case. With testType 0 and hypothesisType
				' ConstantHashValue(1), it stays in probability1 and probability2 is
				' ConstantKeyValue(0) minus it. In every other case probability2 takes the sum and
				' probability1 becomes ConstantKeyValue(0) minus it.
				If testType% = 0 Then
					If hypothesisType% = ConstantTable2.ConstantHashValue(1) Then
						probability2 = ConstantTable2.ConstantKeyValue(0) - probability1
					Else
						probability2 = probability1
						probability1 = ConstantTable2.ConstantKeyValue(0) - probability1
					End If
				Else
					probability2 = probability1
					probability1 = ConstantTable2.ConstantKeyValue(0) - probability1
				End If
	End Sub
	''' <summary>
	''' Returns the normal quantile at ConstantKeyValue(0) − alpha when hypothesisType equals
	''' ConstantHashValue(1), and at ConstantKeyValue(0) − alpha/ConstantKeyValue(8) for any other
	''' type.
	''' </summary>
	Public Function EvaluateNormalizedLog(ByRef alpha As Double , ByRef hypothesisType% ) As Double
		Dim zValue As Double = Nothing
		Dim probability As Double = Nothing
				Dim sides% = hypothesisType%
				If sides% <> ConstantTable2.ConstantHashValue(1) Then
					probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
					zValue = ApproximationMath.StandardNormalQuantile(probability)
				Else
					probability = ConstantTable2.ConstantKeyValue(0) - alpha
					zValue = ApproximationMath.StandardNormalQuantile(probability)
				End If
		Return zValue
	End Function
	''' <summary>
	''' Computes power from a normal approximation; power is the only argument this routine assigns
	''' itself.
	''' </summary>
	Public Sub ComputePriceBounds(ByRef nullValue As Double , ByRef alternativeValue As Double , ByRef sampleSize As Double , ByRef extraValue As Double , ByRef shapeValue As Double , ByRef alpha As Double , ByRef power As Double , ByRef hypothesisType% , ByRef scaleValue As Double , ByRef lowerLimit As Double , ByRef upperLimit As Double , ByRef modelType% , ByRef methodType% , ByRef panel As PanelFrm)
		Dim transformedNull As Double = Nothing
		Dim sdNull As Double = Nothing
		Dim sdAlt As Double = Nothing
		Dim transformedAlt As Double = Nothing
				Dim zCritical As Double = EvaluateNormalizedLog(alpha, hypothesisType%)
				Dim zScore As Double
				' The null and alternative values pass through the same bounding transform and
				' volatility estimate, so their difference and both spreads share one scale.
				transformedNull = ModelFormulas.ComputeBoundedValue(nullValue, lowerLimit, upperLimit)
				transformedAlt = ModelFormulas.ComputeBoundedValue(alternativeValue, lowerLimit, upperLimit)
				sdNull = ModelFormulas.ComputeVolatilityEstimate(modelType%, transformedNull, shapeValue, scaleValue, lowerLimit, upperLimit, methodType%, panel)
				sdAlt = ModelFormulas.ComputeVolatilityEstimate(modelType%, transformedAlt, shapeValue, scaleValue, lowerLimit, upperLimit, methodType%, panel)
				' If the null spread is not above ConstantKeyValue(5), or the transformed values
				' coincide, power is set to ConstantKeyValue(0) and the routine returns early.
				If sdNull <= ConstantTable2.ConstantKeyValue(5) Or transformedNull = transformedAlt Then
					power = ConstantTable2.ConstantKeyValue(0)
					Exit Sub
				End If
				If sdAlt > ConstantTable2.ConstantKeyValue(5) Then
					' zScore is (|difference|·sqrt(sampleSize) − zCritical·sdNull)/sdAlt. For
					' difference 0.1, sampleSize 100, zCritical 1.96, sdNull 0.5 and sdAlt 0.4, it
					' is (1.0 − 0.98)/0.4 = 0.05, and power is ConstantKeyValue(0) minus the
					' normal CDF there.
					zScore = Math.Abs(transformedNull - transformedAlt) * Math.Sqrt(sampleSize) - zCritical * sdNull
					zScore /= sdAlt
					power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zScore)
				Else
					power = ConstantTable2.ConstantKeyValue(0)
				End If
	End Sub
End Module
