''' <summary>
''' Computes power for a comparison of two proportions taken from one column of the values table.
''' LoadInputs copies the proportions, levels, group sizes and Alpha into a NoninferiorityInputs
''' record. It writes the derived difference back to row ConstantHashValue(31) of the same column
''' and clears the outputs. ComputePower reads that record, uses Sides, Metric and TestMethod to
''' choose the critical level, the effect scale and the test statistic, and stores PowerResult and
''' BetaResult. A P1 of ConstantKeyValue(9), which LoadInputs sets for an out-of-range derived P1,
''' makes ComputePower store ConstantKeyValue(9) as both results.
''' </summary>
Module StrataBounds

	Private Sub LoadInputs(ByRef values(,) As Double, ByRef inputs As PassStructures.NoninferiorityInputs)

		inputs.Status = ConstantTable2.ConstantHashValue(0)
		inputs.Counter = ConstantTable2.ConstantHashValue(0)
		' inputs.Column must already be set by the caller; every read and both write-backs use it.
		inputs.P2 = values(ConstantTable2.ConstantHashValue(8), inputs.Column)

		' Mode 0 reads P1 and derives the difference. Mode ConstantHashValue(1) reads the
		' difference and derives P1 = difference + P2, so P2 0.6 with difference -0.1 gives P1
		' 0.5.
		Select Case inputs.InputMode
			Case 0
				inputs.P1 = values(ConstantTable2.ConstantHashValue(15), inputs.Column)
				inputs.Difference = inputs.P1 - inputs.P2
				values(ConstantTable2.ConstantHashValue(31), inputs.Column) = inputs.Difference
			Case ConstantTable2.ConstantHashValue(1)
				inputs.Difference = values(ConstantTable2.ConstantHashValue(15), inputs.Column)
				inputs.P1 = inputs.Difference + inputs.P2
				' A derived P1 at or beyond either limit becomes ConstantKeyValue(9), the marker
				' ComputePower checks before computing anything.
				If inputs.P1 <= ConstantTable2.ConstantKeyValue(5) Or inputs.P1 >= ConstantTable2.ConstantKeyValue(0) Then
					inputs.P1 = ConstantTable2.ConstantKeyValue(9)
				End If
				values(ConstantTable2.ConstantHashValue(31), inputs.Column) = inputs.Difference
		End Select

		inputs.Level1 = values(ConstantTable2.ConstantHashValue(6), inputs.Column)
		inputs.Power = values(ConstantTable2.ConstantHashValue(1), inputs.Column)
		inputs.Level2 = values(ConstantTable2.ConstantHashValue(24), inputs.Column)
		inputs.Alpha = values(ConstantTable2.ConstantHashValue(2), inputs.Column)
		inputs.N1 = values(ConstantTable2.ConstantHashValue(12), inputs.Column)

		' Both group sizes are raised to at least ConstantKeyValue(0), because ComputePower
		' divides by them in its variance terms.
		If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
			inputs.N1 = ConstantTable2.ConstantKeyValue(0)
		End If

		inputs.N2 = values(ConstantTable2.ConstantHashValue(7), inputs.Column)

		If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
			inputs.N2 = ConstantTable2.ConstantKeyValue(0)
		End If

		' Outputs are cleared so a column that is not recomputed does not keep an earlier
		' scenario's values.
		inputs.Output1 = ConstantTable2.ConstantKeyValue(9)
		inputs.Output2 = ConstantTable2.ConstantKeyValue(9)

	End Sub

	Private Sub ComputePower(ByRef inputs As PassStructures.NoninferiorityInputs)

		Dim effect As Double
		Dim var1 As Double
		Dim var2 As Double
		Dim zLow As Double
		Dim zHigh As Double
		Dim tailUpper As Double
		Dim ratio, zBeta2, shift As Double
		Dim tailLower As Double

		If inputs.P1 <> ConstantTable2.ConstantKeyValue(9) And inputs.P2 <> ConstantTable2.ConstantKeyValue(9) Then

			' The quantile level is ConstantKeyValue(0) − Alpha or Alpha for the two one-sided
			' cases, and Alpha divided by ConstantKeyValue(8) for any other Sides value.
			Select Case inputs.Sides
				Case ConstantTable2.ConstantHashValue(1)
					inputs.A = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
				Case ConstantTable2.ConstantHashValue(2)
					inputs.A = inputs.Alpha
				Case Else
					inputs.A = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
			End Select

			inputs.ZCritical = ApproximationMath.StandardNormalQuantile(inputs.A)
			inputs.Difference = inputs.P1 - inputs.P2

			' Metric 0 compares arcsine-square-root transforms with variance
			' ConstantKeyValue(0)/(ConstantKeyValue(50)·N). Metric ConstantHashValue(1) uses the
			' raw difference with variance p(ConstantKeyValue(0) − p)/N. Any other Metric leaves
			' effect and both variances at zero.
			Select Case inputs.Metric
				Case 0
					effect = NumericHelpers.ArcSineSafe(Math.Sqrt(inputs.P1)) - NumericHelpers.ArcSineSafe(Math.Sqrt(inputs.P2))
					var1 = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(50) * inputs.N1)
					var2 = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(50) * inputs.N2)
				Case ConstantTable2.ConstantHashValue(1)
					effect = inputs.Difference
					var1 = inputs.P1 * (ConstantTable2.ConstantKeyValue(0) - inputs.P1) / inputs.N1
					var2 = inputs.P2 * (ConstantTable2.ConstantKeyValue(0) - inputs.P2) / inputs.N2
			End Select

			' Method 0 scales by the total standard error. Method 1 scales by √var1 and widens the
			' critical value by √(var1+var2)/√var1. Method 2 first shifts the effect by
			' (quantile(Level1) + quantile(Level2))·√var2.
			Select Case inputs.TestMethod
				Case 0
					zLow = effect / Math.Sqrt(var1 + var2) - inputs.ZCritical
					zHigh = effect / Math.Sqrt(var1 + var2) + inputs.ZCritical
				Case 1
					ratio = Math.Sqrt(var1 + var2) / Math.Sqrt(var1)
					zLow = effect / Math.Sqrt(var1) - inputs.ZCritical * ratio
					zHigh = effect / Math.Sqrt(var1) + inputs.ZCritical * ratio
				Case 2
					zBeta2 = ApproximationMath.StandardNormalQuantile(inputs.Level2)
					shift = (ApproximationMath.StandardNormalQuantile(inputs.Level1) + zBeta2) * Math.Sqrt(var2)
					Select Case inputs.Sides
						Case ConstantTable2.ConstantHashValue(1)
							zLow = (-shift + effect) / Math.Sqrt(var1) - inputs.ZCritical
						Case ConstantTable2.ConstantHashValue(2)
							zLow = (shift + effect) / Math.Sqrt(var1) - inputs.ZCritical
						Case Else
							zLow = (-shift + effect) / Math.Sqrt(var1) + inputs.ZCritical
							zHigh = (shift + effect) / Math.Sqrt(var1) - inputs.ZCritical
					End Select
			End Select

			' For one side, CDF(zLow) is taken as beta; for the other side it is taken as power.
			' For the remaining Sides values, power is the probability between the two z limits.
			Select Case inputs.Sides
				Case ConstantTable2.ConstantHashValue(1)
					inputs.BetaResult = ApproximationMath.StandardNormalCdf(zLow)
					inputs.PowerResult = ConstantTable2.ConstantKeyValue(0) - inputs.BetaResult
				Case ConstantTable2.ConstantHashValue(2)
					inputs.PowerResult = ApproximationMath.StandardNormalCdf(zLow)
					inputs.BetaResult = ConstantTable2.ConstantKeyValue(0) - inputs.PowerResult
				Case Else
					inputs.LowerZ = zLow
					inputs.UpperZ = zHigh
					' The swap keeps LowerZ ≥ UpperZ so the CDF difference is not negative. For
					' example, zLow −1 and zHigh 2 become LowerZ 2 and UpperZ −1.
					If inputs.LowerZ < inputs.UpperZ Then
						NumericHelpers.SwapDoubleRefs(inputs.LowerZ, inputs.UpperZ)
					End If
					tailLower = ApproximationMath.StandardNormalCdf(inputs.LowerZ)
					tailUpper = ApproximationMath.StandardNormalCdf(inputs.UpperZ)
					inputs.PowerResult = tailLower - tailUpper
					inputs.BetaResult = ConstantTable2.ConstantKeyValue(0) - inputs.PowerResult
			End Select

		Else

			inputs.PowerResult = ConstantTable2.ConstantKeyValue(9)
			inputs.BetaResult = ConstantTable2.ConstantKeyValue(9)

		End If

	End Sub

	Private Enum StepKind As Integer
		Start = 0
		Step1 = 1
		Step2 = 2
		SecondaryCount = 3
		Phase = 4
		Boundary = 5
		LowerEdge = 6
		UpperEdge = 7
		Middle = 8
		FinalStep = 11
		Closing = 12
		Terminal = 13
	End Enum

End Module
