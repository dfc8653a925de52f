''' <summary>
''' Loads one column of a parameter grid into the scalar inputs of a two-group comparison, then
''' turns those inputs into critical bounds and into beta and power. LoadBoundaryInputs reads the
''' margins, group sizes, spreads and correlation from the column. It also resets status, iteration
''' and both sample sizes. ComputeCriticalBounds picks a test level from inputs.TailCode, turns it
''' into a normal or Student t quantile, and scales it by a standard error. ComputeTailProbabilities
''' builds the same standard error through CombinedVariance and uses that criticalValue for the
''' interval case, so the bounds must be computed first for that case.
''' </summary>
Module BoundaryCalculator3

  ''' <summary>
  ''' Reads only column, grid and inputs and writes every other argument. The grid row for each
  ''' value is chosen by a ConstantTable2.ConstantHashValue entry, so changing the column layout
  ''' means changing those indexes.
  ''' </summary>
  Private Sub LoadBoundaryInputs(ByRef status As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef shift As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef correlation As Double, ByRef upperMargin As Double, ByRef lowerMargin As Double, ByRef groupSize1 As Double, ByRef groupSize2 As Double, ByRef grid As Double(,), ByRef complement As Double, ByRef inputs As PassStructures.ReferenceInputSet)
    Dim allocation As Integer
    Dim product As Double

    status = ConstantTable2.ConstantHashValue(0)
    iteration = ConstantTable2.ConstantHashValue(0)
    lowerMargin = grid(ConstantTable2.ConstantHashValue(1), column)
    upperMargin = grid(ConstantTable2.ConstantHashValue(2), column)
    allocation = inputs.AllocationMode

    ' If inputs.AllocationMode is not 0, 1 or 2, groupSize1 keeps the caller's value, and so does groupSize2
    ' apart from the floor below.
    Select Case allocation
      ' Both group sizes are rounded from their own rows. Only groupSize1 gets the floor inside
      ' this case, and groupSize2 gets its floor after the Select.
      Case 0
        groupSize1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(12), column))
        If groupSize1 < ConstantTable2.ConstantKeyValue(0) Then groupSize1 = ConstantTable2.ConstantKeyValue(0)
        groupSize2 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(7), column))
      ' Here the second row is a multiplier on the already floored groupSize1. For example,
      ' groupSize1 rounding to 20 with 1.5 in that row gives a product of 30, so groupSize2 is 30.
      ' Math.Abs turns a negative multiplier into a positive size before the floor.
      Case 1
        groupSize1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(12), column))
        If groupSize1 < ConstantTable2.ConstantKeyValue(0) Then groupSize1 = ConstantTable2.ConstantKeyValue(0)
        product = groupSize1 * grid(ConstantTable2.ConstantHashValue(7), column)
        groupSize2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
      ' Here the first row acts as a total, and groupSize1 is the share set by the second row over
      ' ConstantKeyValue(10). For example, a total rounding to 100 with a share that rounds to 40
      ' gives groupSize1 40 and groupSize2 60.
      Case 2
        product = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(12), column)) * grid(ConstantTable2.ConstantHashValue(7), column) / ConstantTable2.ConstantKeyValue(10)
        groupSize1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
        If groupSize1 < ConstantTable2.ConstantKeyValue(0) Then groupSize1 = ConstantTable2.ConstantKeyValue(0)
        groupSize2 = Math.Abs(NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(12), column)) - groupSize1)
    End Select

    ' This floor applies after every allocation mode, including an unrecognised one.
    If groupSize2 < ConstantTable2.ConstantKeyValue(0) Then groupSize2 = ConstantTable2.ConstantKeyValue(0)
    shift = grid(ConstantTable2.ConstantHashValue(15), column)
    sigma1 = grid(ConstantTable2.ConstantHashValue(8), column)
    sigma2 = grid(ConstantTable2.ConstantHashValue(6), column)
    correlation = grid(ConstantTable2.ConstantHashValue(24), column)
    ' complement depends on lowerMargin, so lowerMargin has to be read from the grid before this
    ' line.
    complement = ConstantTable2.ConstantKeyValue(0) - lowerMargin
    ' Both sample sizes get the same ConstantKeyValue(9) entry, whatever group sizes were just
    ' derived.
    sampleSize1 = ConstantTable2.ConstantKeyValue(9)
    sampleSize2 = ConstantTable2.ConstantKeyValue(9)

  End Sub

  ''' <summary>
  ''' The cross term is ConstantKeyValue(8)·correlation·sigma1·sigma2, so a high correlation can
  ''' make the result negative. The callers take Math.Abs before Math.Sqrt for that reason.
  ''' </summary>
  Private Function CombinedVariance(ByVal sigma1 As Double, ByVal sigma2 As Double, ByVal correlation As Double) As Double
    Return sigma1 * sigma1 + sigma2 * sigma2 - ConstantTable2.ConstantKeyValue(8) * correlation * sigma1 * sigma2
  End Function

  ''' <summary>
  ''' Fills beta and power for the test direction in inputs.TailCode. For the interval case,
  ''' criticalValue must already come from ComputeCriticalBounds.
  ''' </summary>
  Private Sub ComputeTailProbabilities(ByRef testCode As Integer, ByRef difference As Double, ByRef degreesOfFreedom As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef noncentrality As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef correlation As Double, ByRef upperMargin As Double, ByRef lowerMargin As Double, ByRef criticalValue As Double, ByRef beta As Double, ByRef power As Double, ByRef inputs As PassStructures.ReferenceInputSet)
    Dim code As Integer
    Dim lowerLimit As Double
    Dim upperLimit As Double
    Dim boundary As Double
    Dim boundaryValue As Double
    Dim lowerProbability As Double
    Dim upperProbability As Double

    Dim target As Double = difference
    ' When difference equals ConstantKeyValue(5), every limit below uses ConstantKeyValue(15)
    ' times the summed sigmas in its place.
    If target = ConstantTable2.ConstantKeyValue(5) Then target = ConstantTable2.ConstantKeyValue(15) * (sigma1 + sigma2)
    ' If CombinedVariance returns zero, standardError is zero and the divisions below give
    ' infinite or NaN limits.
    Dim standardError As Double = Math.Sqrt(Math.Abs(CombinedVariance(sigma1, sigma2, correlation) * (ConstantTable2.ConstantKeyValue(0) / sampleSize1 + ConstantTable2.ConstantKeyValue(0) / sampleSize2)))

    degreesOfFreedom = sampleSize1 + sampleSize2 - ConstantTable2.ConstantKeyValue(8)
    noncentrality = target / standardError
    code = testCode
    ' Only a testCode in this range keeps noncentrality at target/standardError. Any other code
    ' sets it to ConstantKeyValue(5), which also shifts every limit by that value instead.
    If code >= ConstantTable2.ConstantHashValue(12) AndAlso code <= ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(1) Then
      degreesOfFreedom = sampleSize1 + sampleSize2 - ConstantTable2.ConstantKeyValue(8)
      noncentrality = target / standardError
    Else
      noncentrality = ConstantTable2.ConstantKeyValue(5)
    End If

    Select Case inputs.TailCode
      Case ConstantTable2.ConstantHashValue(1)
        ' With the noncentral shift kept, the target terms cancel. For example, upperMargin 2,
        ' target 1 and standardError 0.5 give (2−1)/0.5 + 2 = 4, which equals 2/0.5.
        boundary = (upperMargin - target) / standardError + noncentrality
        ' A nonzero UseNormal selects StandardNormalCdf, which ignores degreesOfFreedom. Otherwise
        ' NoncentralTCdf uses the degrees of freedom and noncentrality.
        If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
          beta = ApproximationMath.StandardNormalCdf(boundary)
        Else
          beta = ApproximationMath.NoncentralTCdf(boundary, degreesOfFreedom, noncentrality)
        End If
        power = ConstantTable2.ConstantKeyValue(0) - beta
        Return
      ' This uses the same boundary as the case above, but the CDF value becomes power and beta is
      ' its complement. Neither one-sided case reads criticalValue.
      Case ConstantTable2.ConstantHashValue(2)
        boundaryValue = (upperMargin - target) / standardError + noncentrality
        If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
          power = ApproximationMath.StandardNormalCdf(boundaryValue)
        Else
          power = ApproximationMath.NoncentralTCdf(boundaryValue, degreesOfFreedom, noncentrality)
        End If
        beta = ConstantTable2.ConstantKeyValue(0) - power
        Return
    End Select

    ' For any other TailCode, beta is the probability between the standardized criticalValue and
    ' lowerMargin. The swap keeps upperLimit at or above lowerLimit, so the CDF difference is
    ' taken in ascending order.
    upperLimit = (criticalValue - target) / standardError + noncentrality
    lowerLimit = (lowerMargin - target) / standardError + noncentrality
    If upperLimit < lowerLimit Then NumericHelpers.SwapDoubleRefs(upperLimit, lowerLimit)

    If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
      lowerProbability = ApproximationMath.StandardNormalCdf(lowerLimit)
      upperProbability = ApproximationMath.StandardNormalCdf(upperLimit)
    Else
      lowerProbability = ApproximationMath.NoncentralTCdf(lowerLimit, degreesOfFreedom, noncentrality)
      upperProbability = ApproximationMath.NoncentralTCdf(upperLimit, degreesOfFreedom, noncentrality)
    End If
    beta = upperProbability - lowerProbability
    power = ConstantTable2.ConstantKeyValue(0) - beta

  End Sub

  ''' <summary>
  ''' Sets testAlpha, quantile and criticalValue for every TailCode. The bounds are set only outside
  ''' the one-sided range below.
  ''' </summary>
  Private Sub ComputeCriticalBounds(ByRef alpha As Double, ByRef testAlpha As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef degreesOfFreedom As Double, ByRef criticalValue As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef correlation As Double, ByRef inputs As PassStructures.ReferenceInputSet)
    Dim code As Integer
    Dim quantile As Double
    Dim standardError As Double

    Select Case inputs.TailCode
      ' The level is ConstantKeyValue(0) minus alpha for one direction, and alpha itself for the
      ' other. Every other code divides alpha by ConstantKeyValue(8) for a two-sided split.
      Case ConstantTable2.ConstantHashValue(1)
        testAlpha = ConstantTable2.ConstantKeyValue(0) - alpha
      Case ConstantTable2.ConstantHashValue(2)
        testAlpha = alpha
      Case Else
        testAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
    End Select

    If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
      quantile = ApproximationMath.StandardNormalQuantile(testAlpha)
    Else
      ' degreesOfFreedom is recalculated only here. With UseNormal nonzero, the ByRef value passed in
      ' comes back unchanged.
      degreesOfFreedom = sampleSize1 + sampleSize2 - ConstantTable2.ConstantKeyValue(8)
      quantile = ApproximationMath.StudentTQuantile(testAlpha, degreesOfFreedom)
    End If

    ' This is the same standard error that ComputeTailProbabilities builds, so criticalValue is on
    ' the scale of the margins it is compared with there.
    standardError = CombinedVariance(sigma1, sigma2, correlation) * (ConstantTable2.ConstantKeyValue(0) / sampleSize1 + ConstantTable2.ConstantKeyValue(0) / sampleSize2)
    standardError = Math.Sqrt(Math.Abs(standardError))

    code = inputs.TailCode
    ' For TailCode from ConstantHashValue(1) to ConstantHashValue(1)+ConstantHashValue(1), only
    ' criticalValue is set and the bounds are left untouched. For any other TailCode, the bounds are
    ' set and criticalValue takes the upper bound.
    If code >= ConstantTable2.ConstantHashValue(1) AndAlso code <= ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) Then
      criticalValue = quantile * standardError
      Return
    End If

    ' The bounds are symmetric about zero, and the swap handles a negative quantile. For example,
    ' quantile −1.5 with standardError 2 gives −3 and 3 after the swap, and criticalValue becomes
    ' 3.
    upperBound = quantile * standardError
    lowerBound = -quantile * standardError
    If lowerBound > upperBound Then NumericHelpers.SwapDoubleRefs(lowerBound, upperBound)
    criticalValue = upperBound

  End Sub

End Module
