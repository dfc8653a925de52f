' Evaluates beta-family distribution quantities and two bounded root or series expressions, using
' values from ConstantTable2 and the shared GlobalState.IterationTolerance. IncompleteBetaRatio is
' the core routine: InverseIncompleteBetaRatio bisects on it, and NoncentralBetaCdf seeds its
' mixture series with it before NoncentralBetaInverseCdf bisects on that. BetaDensity and
' IncompleteBetaRatio both normalise by the same log-gamma combination. ComputeFractionTerm and
' ComputeRatioTerm wrap FDistributionCdf and FDistributionQuantile with reciprocal scalings.
' EvaluateFormBoundedValue hands a packed parameter array to NumericalMethods for bracketing and
' then root search, while ComputePowerSeries combines two SolveIterativeLimit results; each
' function first screens its inputs and returns a fixed table constant when they fall outside its
' accepted range.
Option Strict Off
Option Explicit On

Partial Module ApproximationMath

	''' <summary>
	''' Returns the density only for x strictly between ConstantKeyValue(5) and ConstantKeyValue(0)
	''' with both shapes above ConstantKeyValue(5); any other input yields ConstantKeyValue(5)
	''' rather than an error.
	''' </summary>
	Public Function BetaDensity(ByRef x As Double, ByRef p As Double, ByRef q As Double) As Double
		Dim logBeta As Double
		Dim logDensity As Double
		Dim density As Double
		Dim result As Double

		If x <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf x >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf p <= ConstantTable2.ConstantKeyValue(5) Or q <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		Else
			Dim total As Double = p + q
			Dim logX As Double
			Dim logComplement As Double
			' Log of the beta function is built from three LogGamma calls, so large shapes don't
			' overflow as a direct gamma ratio would.
			logBeta = NumericHelpers.LogGamma(p) + NumericHelpers.LogGamma(q) - NumericHelpers.LogGamma(total)
			logX = System.Math.Log(x)
			logComplement = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - x)
			' Density is assembled in log space: (p − ConstantKeyValue(0))·log x plus (q −
			' ConstantKeyValue(0))·log of the complement, minus logBeta.
			logDensity = logX * (p - ConstantTable2.ConstantKeyValue(0)) + logComplement * (q - ConstantTable2.ConstantKeyValue(0)) - logBeta
			density = ConstantTable2.ConstantKeyValue(5)
			' Exponentiates only above the ConstantKeyValue(1251) cutoff; below it the density is
			' reported as ConstantKeyValue(5), keeping Exp away from arguments too negative to
			' represent.
			If logDensity > ConstantTable2.ConstantKeyValue(1251) Then
				density = System.Math.Exp(logDensity)
			End If
			result = density
		End If
		BetaDensity = result
	End Function

	''' <summary>
	''' Series evaluation of the incomplete beta ratio; shapes and argument may be swapped so the
	''' series runs on one chosen side, and the answer is reflected back at the end.
	''' </summary>
	Public Function IncompleteBetaRatio(ByRef x As Double, ByRef p As Double, ByRef q As Double) As Double
		Dim iterations As Integer
		Dim remaining As Double
		Dim index As Double
		Dim swapSign As Integer
		Dim tail As Double
		Dim shapeA As Double
		Dim argument As Double
		Dim complement As Double
		Dim logBeta As Double
		Dim total As Double
		Dim result As Double
		Dim factor As Double
		Dim ratio As Double
		Dim term As Double
		Dim sum As Double
		Dim finished As Boolean
		' Tolerance is the shared GlobalState.IterationTolerance divided by ConstantKeyValue(10),
		' so this series does not use the global setting directly.
		Dim tolerance As Double = GlobalState.IterationTolerance / ConstantTable2.ConstantKeyValue(10)

		If x <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf x >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(0)
		Else
			result = x
			If p <= ConstantTable2.ConstantKeyValue(5) Or q <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			Else
				sum = x
				total = p + q
				logBeta = NumericHelpers.LogGamma(p) + NumericHelpers.LogGamma(q) - NumericHelpers.LogGamma(total)
				complement = ConstantTable2.ConstantKeyValue(0) - x
				' Chooses the series side: when p is at least (p + q)·x the series runs on x with
				' shapes (p, q); otherwise it runs on the complement with shapes swapped and
				' swapSign set to -1. Example: p = 2, q = 3, x = 0.5 gives 2 < 2.5, so the swapped
				' branch is taken.
				If p >= total * x Then
					argument = x
					shapeA = p
					tail = q
					swapSign = ConstantTable2.ConstantHashValue(0)
				Else
					argument = complement
					complement = x
					shapeA = q
					tail = p
					swapSign = -1
				End If
				term = ConstantTable2.ConstantKeyValue(0)
				index = ConstantTable2.ConstantKeyValue(0)
				sum = ConstantTable2.ConstantKeyValue(0)
				' remaining counts the steps left in the first phase, where ratio is
				' argument/complement; it is the integer part of tail + complement·total and is
				' taken before the loop starts growing total.
				remaining = Int(tail + complement * total)
				ratio = argument / complement
				finished = False
				Do
					factor = tail - index
					' Once remaining reaches ConstantKeyValue(5), ratio switches from
					' argument/complement to argument alone for the rest of the series.
					If remaining = ConstantTable2.ConstantKeyValue(5) Then
						ratio = argument
					End If
					Do
						' Each term is the previous term times factor·ratio/(shapeA + index);
						' factor is tail − index when coming from the outer loop, or the current
						' total when the inner loop continues.
						term = term * factor * ratio / (shapeA + index)
						sum += term
						factor = System.Math.Abs(term)
						' Convergence needs the term to be small both absolutely and relative to
						' the running sum.
						If factor <= tolerance And factor <= tolerance * sum Then
							finished = True
							Exit Do
						End If
						index += ConstantTable2.ConstantKeyValue(0)
						remaining -= ConstantTable2.ConstantKeyValue(0)
						' While remaining stays at or above ConstantKeyValue(5), control returns
						' to the outer loop to recompute factor as tail − index; only these
						' returns are counted, and ConstantHashValue(1514) of them ends the series
						' even without convergence.
						If remaining >= ConstantTable2.ConstantKeyValue(5) Then
							iterations += ConstantTable2.ConstantHashValue(1)
							If iterations >= ConstantTable2.ConstantHashValue(1514) Then
								finished = True
							End If
							Exit Do
						End If
						' Past that point factor takes the current total, which then grows by
						' ConstantKeyValue(0) per step; logBeta was taken from the original p + q,
						' so this mutation leaves the normalisation unchanged.
						factor = total
						total += ConstantTable2.ConstantKeyValue(0)
					Loop
				Loop Until finished
				' The sum is scaled by argument^shapeA·complement^(tail − ConstantKeyValue(0))/B,
				' formed in log space, set to ConstantKeyValue(5) below the ConstantKeyValue(1251)
				' cutoff, and then divided by shapeA.
				factor = shapeA * System.Math.Log(argument) + (tail - ConstantTable2.ConstantKeyValue(0)) * System.Math.Log(complement) - logBeta
				If factor > ConstantTable2.ConstantKeyValue(1251) Then
					factor = System.Math.Exp(factor)
				Else
					factor = ConstantTable2.ConstantKeyValue(5)
				End If
				sum = sum * factor / shapeA
				' Swapped evaluations are reflected by subtracting the complement-side ratio from
				' ConstantKeyValue(0).
				If swapSign = -1 Then
					sum = ConstantTable2.ConstantKeyValue(0) - sum
				End If
				result = sum
			End If
		End If
		IncompleteBetaRatio = result
	End Function

	''' <summary>
	''' Inverts IncompleteBetaRatio by bisection over the whole x interval for a probability
	''' target.
	''' </summary>
	Public Function InverseIncompleteBetaRatio(ByRef target As Double, ByRef p As Double, ByRef q As Double) As Double
		Dim result As Double
		Dim value As Double
		Dim midpoint As Double
		Dim upperValue As Double
		Dim lowerValue As Double
		Dim upper As Double
		Dim lower As Double
		Dim tolerance As Double

		If target <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf target >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(0)
		ElseIf p <= ConstantTable2.ConstantKeyValue(5) Or q <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		Else
			Dim iteration As Integer
			Dim maxIterations As Integer = ConstantTable2.ConstantHashValue(158)
			tolerance = GlobalState.IterationTolerance / ConstantTable2.ConstantKeyValue(10)
			' Tolerance is capped at ConstantKeyValue(409), so a large global setting cannot widen
			' the stopping band beyond that cap.
			If tolerance > ConstantTable2.ConstantKeyValue(409) Then
				tolerance = ConstantTable2.ConstantKeyValue(409)
			End If
			iteration = ConstantTable2.ConstantHashValue(0)
			lower = ConstantTable2.ConstantKeyValue(5)
			upper = ConstantTable2.ConstantKeyValue(0)
			' The end values are not evaluated: the lower end is taken as −target and the upper
			' end as ConstantKeyValue(0) − target.
			lowerValue = -target
			upperValue = ConstantTable2.ConstantKeyValue(0) - target
			If lowerValue * upperValue > ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			Else
				Do While iteration < maxIterations
					iteration += ConstantTable2.ConstantHashValue(1)
					midpoint = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
					value = IncompleteBetaRatio(midpoint, p, q) - target
					' Bisection keeps the half whose end values differ in sign: a midpoint value
					' that shares the sign of lowerValue replaces the lower end.
					If value * lowerValue > ConstantTable2.ConstantKeyValue(5) Then
						lower = midpoint
						lowerValue = value
					Else
						upper = midpoint
						upperValue = value
					End If
					' The loop stops early only when both the bracket width and the residual are
					' within tolerance; otherwise ConstantHashValue(158) iterations end it, and
					' the last midpoint is returned regardless.
					If upper - lower <= tolerance And System.Math.Abs(value) <= tolerance Then
						Exit Do
					End If
				Loop
				result = midpoint
			End If
		End If
		InverseIncompleteBetaRatio = result
	End Function

	''' <summary>
	''' Computes the noncentral CDF as a weighted sum of incomplete beta ratios, with shape p raised
	''' by one per term and weights following exp(−h)·h^k/k!, where h = lambda·ConstantKeyValue(11).
	''' </summary>
	Public Function NoncentralBetaCdf(ByRef x As Double, ByRef p As Double, ByRef q As Double, ByRef lambda As Double) As Double
		Dim logTerm As Double
		Dim remainingWeight As Double
		Dim index As Double
		Dim weight As Double
		Dim logWeight As Double
		Dim increment As Double
		Dim logIncrement As Double
		Dim cdf As Double
		Dim logBeta As Double
		Dim total As Double
		Dim logHalf As Double
		Dim sum As Double
		Dim maxIterations As Integer
		Dim result As Double
		Dim errorBound As Double
		Dim lgTotal As Double
		Dim lgQ As Double
		Dim lgP As Double
		Dim logX As Double
		Dim halfLambda As Double
		Dim valid As Boolean
		Dim tolerance As Double = GlobalState.IterationTolerance

		maxIterations = ConstantTable2.ConstantHashValue(4763)
		sum = x
		' NaN shapes are rejected explicitly because comparisons with NaN are false and would
		' otherwise pass the range tests.
		If lambda < ConstantTable2.ConstantKeyValue(5) Or p <= ConstantTable2.ConstantKeyValue(5) Or q <= ConstantTable2.ConstantKeyValue(5) Or Double.IsNaN(p) Or Double.IsNaN(q) Then
			valid = False
		Else
			valid = True
		End If

		If Not valid Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf x <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf x >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(0)
		Else
			halfLambda = lambda * ConstantTable2.ConstantKeyValue(11)
			' logHalf is assigned, and later read, only under the same lambda >
			' ConstantKeyValue(5) test.
			If lambda > ConstantTable2.ConstantKeyValue(5) Then
				logHalf = System.Math.Log(halfLambda)
			End If
			logX = System.Math.Log(x)
			total = p + q
			lgP = NumericHelpers.LogGamma(p)
			lgQ = NumericHelpers.LogGamma(q)
			lgTotal = NumericHelpers.LogGamma(total)
			logBeta = lgP + lgQ - lgTotal
			cdf = IncompleteBetaRatio(x, p, q)
			' Log of the amount by which the ratio drops when p rises by one: p·log x +
			' q·log(complement) − logBeta − log p.
			logIncrement = p * System.Math.Log(x) + q * System.Math.Log(ConstantTable2.ConstantKeyValue(0) - x) - logBeta - System.Math.Log(p)
			increment = System.Math.Exp(logIncrement)
			logWeight = -halfLambda
			weight = System.Math.Exp(-halfLambda)
			index = ConstantTable2.ConstantKeyValue(5)
			' This is the k = 0 term, weight·cdf; remainingWeight holds ConstantKeyValue(0) minus
			' the weight used so far.
			Dim product As Double = weight * cdf
			remainingWeight = ConstantTable2.ConstantKeyValue(0) - weight
			sum = product
			total = p + q
			Do
				index += ConstantTable2.ConstantKeyValue(0)
				' Each step first moves cdf to the next shape, then updates logIncrement by log x
				' + log((p + q + index − ConstantKeyValue(0))/(p + index)), a gamma-ratio
				' recurrence that avoids fresh LogGamma calls.
				cdf -= increment
				logIncrement = logIncrement + logX + System.Math.Log((total + index - ConstantTable2.ConstantKeyValue(0)) / (p + index))
				increment = System.Math.Exp(logIncrement)
				If lambda > ConstantTable2.ConstantKeyValue(5) Then
					logWeight = logWeight + logHalf - System.Math.Log(index)
					remainingWeight -= System.Math.Exp(logWeight)
					' Weight and cdf are multiplied in log space, so a tiny weight and a tiny
					' ratio don't underflow separately before they are combined.
					logTerm = System.Math.Log(cdf) + logWeight
					sum += System.Math.Exp(logTerm)
				End If
				' errorBound multiplies the next cdf value by the weight not yet assigned; because
				' later cdf values only fall by positive increments, this bounds the omitted tail.
				' The loop also stops after ConstantHashValue(4763) terms.
				errorBound = (cdf - increment) * remainingWeight
			Loop While index < maxIterations And errorBound > tolerance
			' The sum is capped at ConstantKeyValue(0) to absorb accumulated rounding.
			sum = System.Math.Min(sum, ConstantTable2.ConstantKeyValue(0))
			result = sum
		End If
		NoncentralBetaCdf = result
	End Function

	''' <summary>
	''' Noncentral beta quantile by bisection on NoncentralBetaCdf, which must rise with x for
	''' the half choice to hold. Each probe is a full series evaluation, so the cap bounds the run
	''' time.
	''' </summary>
	Public Function NoncentralBetaInverseCdf(ByRef target As Double, ByRef p As Double, ByRef q As Double, ByRef lambda As Double) As Double
		Dim upper As Double
		Dim lower As Double
		Dim value As Double
		Dim midpoint As Double
		Dim iteration As Integer
		Dim result As Double

		If target <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf target >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(0)
		ElseIf p <= ConstantTable2.ConstantKeyValue(5) Or q <= ConstantTable2.ConstantKeyValue(5) Or lambda < ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		Else
			Dim maxIterations As Integer = ConstantTable2.ConstantHashValue(541)
			iteration = ConstantTable2.ConstantHashValue(0)
			' The first probe sits at ConstantKeyValue(11); its value picks which half becomes the
			' starting bracket, and an exact hit collapses the bracket to that point.
			midpoint = ConstantTable2.ConstantKeyValue(11)
			value = NoncentralBetaCdf(midpoint, p, q, lambda)
			iteration += ConstantTable2.ConstantHashValue(1)
			If value < target Then
				lower = midpoint
				upper = ConstantTable2.ConstantKeyValue(0)
			ElseIf value > target Then
				upper = midpoint
				lower = ConstantTable2.ConstantKeyValue(5)
			Else
				upper = midpoint
				lower = midpoint
			End If
			' The stop test looks only at the residual against the unscaled
			' GlobalState.IterationTolerance, not at bracket width; if the ConstantHashValue(541)
			' cap is reached, the last midpoint is returned even when the residual is still large.
			Do While System.Math.Abs(target - value) > GlobalState.IterationTolerance And iteration <= maxIterations
				midpoint = (upper + lower) / ConstantTable2.ConstantKeyValue(8)
				value = NoncentralBetaCdf(midpoint, p, q, lambda)
				iteration += ConstantTable2.ConstantHashValue(1)
				If value < target Then
					lower = midpoint
				ElseIf value > target Then
					upper = midpoint
				Else
					lower = midpoint
					upper = midpoint
				End If
			Loop
			result = midpoint
		End If
		NoncentralBetaInverseCdf = result
	End Function

	''' <summary>
	''' Scales value by difference / (limit * count) before FDistributionCdf. ComputeRatioTerm
	''' applies the reciprocal factor, so the two scalings must change together.
	''' </summary>
	Public Function ComputeFractionTerm(ByRef value As Double, ByRef count As Integer, ByRef limit As Double) As Double
		Dim result As Double
		Dim difference As Double

		If value <= ConstantTable2.ConstantKeyValue(5) Or limit < ConstantTable2.ConstantKeyValue(0) Or count < ConstantTable2.ConstantHashValue(1) Then
			result = ConstantTable2.ConstantKeyValue(5)
		Else
			Dim scaled As Double
			Dim countValue As Double = count
			' difference is the second degrees-of-freedom value: for count 3 and limit 10 it is 7
			' plus ConstantKeyValue(0). Non-positive differences short-circuit before
			' FDistributionCdf is called.
			difference = limit - count + ConstantTable2.ConstantKeyValue(0)
			If difference <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			Else
				scaled = difference / limit / count * value
				result = FDistributionCdf(scaled, countValue, difference)
			End If
		End If
		ComputeFractionTerm = result
	End Function

	''' <summary>
	''' Takes a probability, finds the F quantile with count and limit − count + ConstantKeyValue(0)
	''' degrees of freedom, then multiplies by limit·count/difference, undoing the scaling applied
	''' in ComputeFractionTerm.
	''' </summary>
	Public Function ComputeRatioTerm(ByRef value As Double, ByRef count As Integer, ByRef limit As Double) As Double
		Dim result As Double
		Dim difference As Double

		If value <= ConstantTable2.ConstantKeyValue(5) Or limit < ConstantTable2.ConstantKeyValue(0) Or count < ConstantTable2.ConstantHashValue(1) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf value >= ConstantTable2.ConstantKeyValue(0) Then
			result = System.Math.Abs(ConstantTable2.ConstantKeyValue(9))
		Else
			Dim countValue As Double = count
			difference = limit - count + ConstantTable2.ConstantKeyValue(0)
			If difference <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			Else
				result = FDistributionQuantile(value, countValue, difference) * limit * count / difference
			End If
		End If
		ComputeRatioTerm = result
	End Function

	''' <summary>
	''' Finds a root between two ends chosen by NumericalMethods, using one of two coefficient sets
	''' depending on which side of reference the value lies; owner is passed through to both
	''' numerical calls.
	''' </summary>
	Public Function EvaluateFormBoundedValue(ByRef value As Double, ByRef reference As Double, ByRef scale As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef owner As System.Windows.Forms.Form) As Double
		Dim iterationLimit As Integer
		Dim outputA As Double
		Dim outputB As Double
		Dim coefficients() As Double
		Dim degree As Integer
		Dim methodCode As Integer
		Dim result As Double

		If lowerBound >= upperBound Then
			result = ConstantTable2.ConstantKeyValue(9)
		Else
			Dim tolerance As Double
			' parameters holds reference, scale, the bounds and value at fixed ConstantHashValue
			' indices, so any reader of this array must use the same indices.
			Dim parameters(ConstantTable2.ConstantHashValue(6) - 1) As Double
			parameters(ConstantTable2.ConstantHashValue(1)) = reference
			parameters(ConstantTable2.ConstantHashValue(2)) = scale
			parameters(ConstantTable2.ConstantHashValue(12)) = lowerBound
			parameters(ConstantTable2.ConstantHashValue(7)) = upperBound
			parameters(ConstantTable2.ConstantHashValue(15)) = value
			' Below reference, a degree ConstantHashValue(8) coefficient set is built; above it, a
			' degree ConstantHashValue(3) set with its own constants. Both call FindBracketEnds
			' with the same method code to fill outputB and outputA.
			If value < reference Then
				degree = ConstantTable2.ConstantHashValue(8)
				ReDim coefficients(degree + ConstantTable2.ConstantHashValue(1) - 1)
				coefficients(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
				coefficients(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(47)
				coefficients(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(95)
				coefficients(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(157)
				coefficients(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(97)
				coefficients(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(11)
				methodCode = ConstantTable2.ConstantHashValue(120)
				NumericalMethods.FindBracketEnds(methodCode, degree, coefficients, outputB, outputA, parameters, iterationLimit, owner)
			ElseIf value > reference Then
				degree = ConstantTable2.ConstantHashValue(3)
				ReDim coefficients(degree + ConstantTable2.ConstantHashValue(1) - 1)
				coefficients(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(11)
				coefficients(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(88)
				coefficients(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(89)
				coefficients(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(83)
				coefficients(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(87)
				coefficients(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(60)
				coefficients(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantKeyValue(100)
				coefficients(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantKeyValue(1172)
				coefficients(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantKeyValue(287)
				coefficients(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantKeyValue(98)
				coefficients(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantKeyValue(96)
				methodCode = ConstantTable2.ConstantHashValue(120)
				NumericalMethods.FindBracketEnds(methodCode, degree, coefficients, outputB, outputA, parameters, iterationLimit, owner)
			Else
				result = ConstantTable2.ConstantKeyValue(11)
				EvaluateFormBoundedValue = result
				Exit Function
			End If
			iterationLimit = ConstantTable2.ConstantHashValue(451)
			tolerance = ConstantTable2.ConstantKeyValue(15)
			methodCode = ConstantTable2.ConstantHashValue(120)
			Dim mode As Integer = ConstantTable2.ConstantHashValue(0)
			' Because value is ByRef, the root found here also overwrites the caller's argument.
			value = NumericalMethods.SearchRoot(methodCode, mode, outputB, outputA, tolerance, parameters, iterationLimit, owner)
			result = value
		End If
		EvaluateFormBoundedValue = result
	End Function

	''' <summary>
	''' Evaluates offset + F(clamped) − F(basis), where F(t) = t^e/(scale·e)·(ConstantKeyValue(0) +
	''' e·t^span/span·S), and S comes from SolveIterativeLimit on t^span with ratio
	''' ConstantKeyValue(0) + e/span.
	''' </summary>
	Public Function ComputePowerSeries(ByRef value As Double, ByRef offset As Double, ByRef scale As Double, ByRef lowerBound As Double, ByRef upperBound As Double) As Double
		Dim tolerance As Double
		Dim upperSeries As Double
		Dim exponent As Double
		Dim lowerSeries As Double
		Dim ratio As Double
		Dim result As Double
		Dim clamped As Double = value

		' value is clamped to the range from ConstantKeyValue(5) to ConstantKeyValue(1172) before
		' any power is taken.
		If clamped < ConstantTable2.ConstantKeyValue(5) Then
			clamped = ConstantTable2.ConstantKeyValue(5)
		End If
		If clamped > ConstantTable2.ConstantKeyValue(1172) Then
			clamped = ConstantTable2.ConstantKeyValue(1172)
		End If
		If lowerBound >= upperBound Then
			result = ConstantTable2.ConstantKeyValue(9)
		Else
			Dim basePower As Double
			Dim span As Double
			Dim valuePower As Double
			Dim spanValuePower As Double
			Dim spanBasePower As Double
			Dim limit As Integer = ConstantTable2.ConstantHashValue(4867)
			tolerance = ConstantTable2.ConstantKeyValue(15)
			exponent = ConstantTable2.ConstantKeyValue(0) - lowerBound
			' An exponent equal to ConstantKeyValue(5) is replaced by tolerance because the
			' exponent divides both scale·exponent and the ratio term below.
			If exponent = ConstantTable2.ConstantKeyValue(5) Then
				exponent = tolerance
			End If
			' span is positive here because the bound check above already rejected lowerBound >=
			' upperBound.
			span = upperBound - lowerBound
			Dim basis As Double = ConstantTable2.ConstantKeyValue(11)
			' The power of clamped is taken only when clamped exceeds ConstantKeyValue(5); at the
			' lower clamp it is set to that constant.
			If clamped > ConstantTable2.ConstantKeyValue(5) Then
				valuePower = clamped ^ exponent
			Else
				valuePower = ConstantTable2.ConstantKeyValue(5)
			End If
			basePower = basis ^ exponent
			spanValuePower = clamped ^ span
			spanBasePower = basis ^ span
			ratio = ConstantTable2.ConstantKeyValue(0) + exponent / span
			' Both series share the same ratio and the iteration limit ConstantHashValue(4867), so
			' the two evaluations differ only in the point used: clamped versus basis.
			lowerSeries = SolveIterativeLimit(spanValuePower, ratio, tolerance, limit)
			upperSeries = SolveIterativeLimit(spanBasePower, ratio, tolerance, limit)
			result = offset + valuePower / (scale * exponent) * (ConstantTable2.ConstantKeyValue(0) + exponent * spanValuePower / span * lowerSeries) - basePower / (scale * exponent) * (ConstantTable2.ConstantKeyValue(0) + exponent * spanBasePower / span * upperSeries)
		End If
		ComputePowerSeries = result
	End Function
End Module
