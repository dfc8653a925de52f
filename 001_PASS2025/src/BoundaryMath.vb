''' <summary>
''' Computes the critical margins, bounds and tail probabilities of a mean-difference test from one
''' column of a parameter matrix. ExtractStateFromMatrix reads alpha, sigma, sample size and
''' proportion, forms the standard error through ScaleByRoot, then calls ApplyBoundaryStep to turn
''' alpha into a normal or Student t quantile scaled by that error. ComputeStepBounds takes such
''' margins and a mean difference and returns probability and complement from the standard normal or
''' noncentral t CDF. inputSet.UseNormal picks the distribution and inputSet.TailCode picks
''' one-sided or two-sided handling in each method; results come back through ByRef parameters.
''' </summary>
Module BoundaryMath
    ''' <summary>
    ''' None of the ByRef arguments is written. When denominator exceeds numerator the result is
    ''' value times the square root of (key-0 constant minus numerator/denominator). When
    ''' denominator equals the key-5 constant, value is returned unchanged. Any other case returns
    ''' the key-5 constant.
    ''' </summary>
    Public Function ScaleByRoot(ByRef value As Double, ByRef numerator As Double, ByRef denominator As Double) As Double
        Dim result As Double
        If denominator = ConstantTable2.ConstantKeyValue(5) Then
            result = value
        ElseIf denominator > numerator Then
            result = value * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) - numerator / denominator)
        Else
            result = ConstantTable2.ConstantKeyValue(5)
        End If
        Return result
    End Function

    ''' <summary>
    ''' On every path probability plus complement equals the key-0 constant. TailCode 1 and the
    ''' ConstantHashValue(2) code use the single margin and write criticalValue; any other code uses
    ''' lowerMargin and upperMargin and writes lowerLimit and upperLimit instead.
    ''' </summary>
    Public Sub ComputeStepBounds(ByRef meanValue As Double, ByRef nullValue As Double, ByRef degreesOfFreedom As Double, ByRef sampleSize As Double, ByRef noncentrality As Double, ByRef sigma As Double, ByRef criticalValue As Double, ByRef margin As Double, ByRef lowerMargin As Double, ByRef upperMargin As Double, ByRef scaleValue As Double, ByRef probability As Double, ByRef complement As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        Dim scaledSigma As Double
        Dim reference As Double
        Dim upperValue As Double
        Dim lowerValue As Double
        Dim mean As Double = meanValue

        reference = nullValue
        ' If mean and reference differ by exactly the key-5 constant, reference is moved by the
        ' key-29 constant times sigma, so the difference used below is derived from sigma.
        If mean - reference = ConstantTable2.ConstantKeyValue(5) Then
            reference = mean + ConstantTable2.ConstantKeyValue(29) * sigma
        End If

        ' Only when UseNormal = 0 are degreesOfFreedom and a sample-based noncentrality computed.
        ' Otherwise noncentrality is the key-5 constant and the tail function is used.
        If inputSet.UseNormal = 0 Then
            ' degreesOfFreedom is written only on this branch, and every NoncentralTCdf call below
            ' also runs only when UseNormal is 0, so those calls always get the value set here.
            degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)
            scaledSigma = ScaleByRoot(sigma, sampleSize, inputSet.PopulationSize)
            If scaledSigma > ConstantTable2.ConstantKeyValue(5) Then
                noncentrality = (mean - reference) / (scaledSigma * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize))
            Else
                ' When the scaled sigma is not above the key-5 constant, dividing by it is
                ' avoided: the difference is divided by sqrt(sampleSize) and multiplied by the
                ' key-10 constant.
                noncentrality = (mean - reference) / Math.Sqrt(sampleSize) * ConstantTable2.ConstantKeyValue(10)
            End If
        Else
            noncentrality = ConstantTable2.ConstantKeyValue(5)
        End If

        Select Case inputSet.TailCode
            Case 1
                ' The distance from the margin to the observed difference is put on the
                ' standardized scale and shifted by noncentrality; a scaleValue not above the
                ' key-5 constant is replaced by multiplying with the key-19 constant.
                If scaleValue > ConstantTable2.ConstantKeyValue(5) Then
                    criticalValue = (margin - (mean - reference)) / scaleValue + noncentrality
                Else
                    criticalValue = (margin - (mean - reference)) * ConstantTable2.ConstantKeyValue(19) + noncentrality
                End If
                If inputSet.UseNormal <> 0 Then
                    complement = ApproximationMath.StandardNormalCdf(criticalValue)
                Else
                    complement = ApproximationMath.NoncentralTCdf(criticalValue, degreesOfFreedom, noncentrality)
                End If
                ' For TailCode 1 the CDF value is the complement and probability is the mass above
                ' criticalValue.
                probability = ConstantTable2.ConstantKeyValue(0) - complement
                Return
            Case ConstantTable2.ConstantHashValue(2)
                If scaleValue > ConstantTable2.ConstantKeyValue(5) Then
                    criticalValue = (margin - (mean - reference)) / scaleValue + noncentrality
                Else
                    criticalValue = (margin - (mean - reference)) * ConstantTable2.ConstantKeyValue(19) + noncentrality
                End If
                If inputSet.UseNormal <> 0 Then
                    ' For this tail code probability is the CDF value itself, the mass below
                    ' criticalValue, and complement is what remains.
                    probability = ApproximationMath.StandardNormalCdf(criticalValue)
                Else
                    probability = ApproximationMath.NoncentralTCdf(criticalValue, degreesOfFreedom, noncentrality)
                End If
                complement = ConstantTable2.ConstantKeyValue(0) - probability
                Return
        End Select

        ' For any other tail code, both margins are standardized the same way and probability is
        ' the mass between the two limits.
        If scaleValue > ConstantTable2.ConstantKeyValue(5) Then
            upperLimit = (upperMargin - (mean - reference)) / scaleValue + noncentrality
            lowerLimit = (lowerMargin - (mean - reference)) / scaleValue + noncentrality
        Else
            upperLimit = (upperMargin - (mean - reference)) * ConstantTable2.ConstantKeyValue(19) + noncentrality
            lowerLimit = (lowerMargin - (mean - reference)) * ConstantTable2.ConstantKeyValue(19) + noncentrality
        End If
        ' The swap keeps lowerLimit no larger than upperLimit, so upperValue minus lowerValue
        ' cannot go negative under a nondecreasing CDF; limits 1.2 and −0.8 would otherwise give a
        ' negative difference.
        If upperLimit < lowerLimit Then
            NumericHelpers.SwapDoubleRefs(upperLimit, lowerLimit)
        End If

        If inputSet.UseNormal <> 0 Then
            lowerValue = ApproximationMath.StandardNormalCdf(lowerLimit)
            upperValue = ApproximationMath.StandardNormalCdf(upperLimit)
        Else
            lowerValue = ApproximationMath.NoncentralTCdf(lowerLimit, degreesOfFreedom, noncentrality)
            upperValue = ApproximationMath.NoncentralTCdf(upperLimit, degreesOfFreedom, noncentrality)
        End If
        probability = upperValue - lowerValue
        complement = ConstantTable2.ConstantKeyValue(0) - probability
    End Sub

    ''' <summary>
    ''' Turns alpha into a quantile, from the normal or the t distribution with sampleSize minus the
    ''' key-0 constant degrees of freedom, and scales it by standardError. The result is either the
    ''' one-sided margin or a symmetric pair of bounds.
    ''' </summary>
    Public Sub ApplyBoundaryStep(ByRef alpha As Double, ByRef adjustedAlpha As Double, ByRef sampleSize As Double, ByRef degreesOfFreedom As Double, ByRef margin As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef standardError As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        Dim quantile As Double

        ' TailCode decides what feeds the quantile: alpha unchanged, key0 − alpha, or alpha divided by
        ' the key-8 constant.
        Select Case inputSet.TailCode
            Case 1
                adjustedAlpha = alpha
            Case ConstantTable2.ConstantHashValue(2)
                adjustedAlpha = ConstantTable2.ConstantKeyValue(0) - alpha
            Case Else
                adjustedAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        If inputSet.UseNormal <> 0 Then
            quantile = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
        Else
            ' degreesOfFreedom is updated only on the t path; on the normal path the caller's
            ' value is left as passed.
            degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)
            quantile = ApproximationMath.StudentTQuantile(adjustedAlpha, degreesOfFreedom)
        End If

        Dim boundType As Integer = inputSet.TailCode
        ' margin is set for every tail code; codes 1 and 2 return here and leave lowerBound and
        ' upperBound untouched.
        margin = quantile * standardError
        Select Case boundType
            Case 1, 2
                Return
        End Select

        upperBound = quantile * standardError
        lowerBound = -quantile * standardError
        ' A negative quantile makes the pair come out reversed: quantile −1.645 with standardError
        ' 2 gives upper −3.29 and lower 3.29, swapped to −3.29 and 3.29.
        If lowerBound > upperBound Then
            NumericHelpers.SwapDoubleRefs(lowerBound, upperBound)
        End If
    End Sub

    ''' <summary>
    ''' stateFlag and errorFlag are only reset to 0 here. The rest of the outputs come from the
    ''' chosen matrix column or from ApplyBoundaryStep.
    ''' </summary>
    Public Sub ExtractStateFromMatrix(ByRef stateFlag As Integer, ByRef errorFlag As Integer, ByRef column As Integer, ByRef lowerResult As Double, ByRef upperResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef sigma As Double, ByRef alpha As Double, ByRef proportion As Double, ByRef sampleSize As Double, ByRef matrix(,) As Double, ByRef sizeFactor As Double, ByRef standardError As Double, ByRef complement As Double, ByRef degreesOfFreedom As Double, ByRef margin As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        Dim adjustedAlpha As Double

        stateFlag = 0
        errorFlag = 0
        firstValue = matrix(1, column)
        secondValue = matrix(ConstantTable2.ConstantHashValue(2), column)
        alpha = matrix(ConstantTable2.ConstantHashValue(7), column)
        ' Fix truncates toward zero: a row value of 12.4 with sizeFactor 1.5 gives 18.6 and then
        ' 18. The clamp below keeps sampleSize from falling under the key-0 constant before it is
        ' used as a divisor here and in the degrees of freedom.
        sampleSize = Fix(matrix(ConstantTable2.ConstantHashValue(8), column) * sizeFactor)
        sigma = matrix(ConstantTable2.ConstantHashValue(12), column)
        proportion = matrix(ConstantTable2.ConstantHashValue(15), column)
        If sampleSize < ConstantTable2.ConstantKeyValue(0) Then
            sampleSize = ConstantTable2.ConstantKeyValue(0)
        End If

        standardError = ScaleByRoot(sigma, sampleSize, inputSet.PopulationSize) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)
        lowerResult = ConstantTable2.ConstantKeyValue(9)
        upperResult = ConstantTable2.ConstantKeyValue(9)
        complement = ConstantTable2.ConstantKeyValue(0) - proportion
        ' adjustedAlpha is a local, so the tail-adjusted alpha that ApplyBoundaryStep computes is
        ' discarded. margin, the bounds and degreesOfFreedom reach the caller.
        ApplyBoundaryStep(alpha, adjustedAlpha, sampleSize, degreesOfFreedom, margin, lowerBound, upperBound, standardError, inputSet)
    End Sub
End Module
