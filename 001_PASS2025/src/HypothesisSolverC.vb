' Computes power for a two-group comparison whose test statistic follows either a standard normal
' or a noncentral t distribution. ReadInputs sets inputs.TailCode and the two group sizes the same
' way as the two-group normal solver, then calls ComputeBounds to turn alpha into a critical value
' or a pair of bounds through a Student t quantile. ComputePower converts test limits into shifted
' statistics and reads probabilities from the CDF that inputs.UseNormal selects.
' ApplyAlternativeDirection sets AltHypoDirection, which ReadInputs reads only when asak equals
' ConstantHashValue(1). A direction set by ApplyAlternativeDirection therefore affects TailCode
' only in a later ReadInputs call.
Imports PASS_2025.Enums

Module HypothesisSolverC
    Private Sub ReadInputs(ByRef status As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef betaResult As Double, ByRef powerResult As Double, ByRef delta As Double, ByRef alpha As Double, ByRef power As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef values As Double(,), ByRef standardError As Double, ByRef beta As Double, ByRef degreesOfFreedom As Double, ByRef criticalValue As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim adjustedAlpha As Double
        Dim direction As _AltHypoDirection2
        Dim allocation As Integer
        Dim hypothesis As _AltHypo2
        Dim product As Double
        status = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(0)
        delta = values(ConstantTable2.ConstantHashValue(1), column)
        ' TailCode follows AltHypo and the sign of delta unless asak equals ConstantHashValue(1),
        ' in which case it comes from the AltHypoDirection offset. Unlisted AltHypo values or
        ' offsets leave TailCode as it was.
        If inputs.asak <> ConstantTable2.ConstantHashValue(1) Then
            hypothesis = inputs.AltHypo
            If hypothesis <> ConstantTable2.ConstantHashValue(1) Then
                If hypothesis = ConstantTable2.ConstantHashValue(2) Then
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
                End If
            ElseIf delta > ConstantTable2.ConstantKeyValue(5) Then
                inputs.TailCode = ConstantTable2.ConstantHashValue(1)
            Else
                inputs.TailCode = ConstantTable2.ConstantHashValue(2)
            End If
        Else
            direction = inputs.AltHypoDirection
            Select Case direction - ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                Case 1
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Case 3
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If
        alpha = values(ConstantTable2.ConstantHashValue(2), column)
        power = values(ConstantTable2.ConstantHashValue(12), column)
        allocation = inputs.AllocationMode
        ' Modes 1 and 2 derive one size from the other through row ConstantHashValue(15). For
        ' example, in mode 1 a first size of 20 and a row value of 1.5 give a second size of 30.
        ' Any other mode leaves the sizes as passed in, apart from the floor on sampleSize2.
        Select Case allocation
            Case 0
                sampleSize1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                sampleSize2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(15), column))
            Case 1
                sampleSize1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                product = sampleSize1 * values(ConstantTable2.ConstantHashValue(15), column)
                sampleSize2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
            Case 2
                product = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column)) * values(ConstantTable2.ConstantHashValue(15), column) / ConstantTable2.ConstantKeyValue(10)
                sampleSize1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' The remainder uses the unrounded total, and Math.Abs keeps it non-negative when
                ' the rounded sampleSize1 exceeds that total.
                sampleSize2 = Math.Abs(values(ConstantTable2.ConstantHashValue(7), column) - sampleSize1)
        End Select
        If sampleSize2 < ConstantTable2.ConstantKeyValue(0) Then
            sampleSize2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' ComputeBounds recomputes standardError from the same two sizes, so this value and the
        ' one it writes agree.
        standardError = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize1 + ConstantTable2.ConstantKeyValue(0) / sampleSize2)
        beta = ConstantTable2.ConstantKeyValue(0) - power
        ' This call must come after TailCode is set above, because ComputeBounds branches on it.
        ' adjustedAlpha is local and is not returned.
        ComputeBounds(alpha, adjustedAlpha, sampleSize1, sampleSize2, degreesOfFreedom, criticalValue, lowerBound, upperBound, standardError, inputs)
        betaResult = ConstantTable2.ConstantKeyValue(9)
        powerResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' testBound, scale, lowerLimit and upperLimit are read but never set here, so the caller must
    ''' supply them. When difference equals ConstantKeyValue(5), nothing is written and every output
    ''' keeps the caller's value.
    ''' </summary>
    Private Sub ComputePower(ByRef status As Integer, ByRef difference As Double, ByRef degreesOfFreedom As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef noncentrality As Double, ByRef statistic As Double, ByRef testBound As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef scale As Double, ByRef probability As Double, ByRef complement As Double, ByRef lowerStatistic As Double, ByRef upperStatistic As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim direction As Integer
        Dim upperProbability, lowerProbability As Double
        Dim observed As Double = difference
        If observed <> ConstantTable2.ConstantKeyValue(5) Then
            ' degreesOfFreedom is overwritten here from the sizes, so any value the caller passed
            ' in is discarded.
            degreesOfFreedom = sampleSize1 + sampleSize2 - ConstantTable2.ConstantKeyValue(8)
            ' The noncentrality is the difference from ConstantKeyValue(5), scaled by the same
            ' square-root size term that forms standardError. The same noncentrality is added to
            ' every statistic below.
            noncentrality = (observed - ConstantTable2.ConstantKeyValue(5)) / (ConstantTable2.ConstantKeyValue(0) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize1 + ConstantTable2.ConstantKeyValue(0) / sampleSize2))
            direction = inputs.TailCode
            If direction = ConstantTable2.ConstantHashValue(1) Then
                ' For this code, the CDF value is stored in probability and complement is its
                ' remainder. The next branch stores them the other way round.
                statistic = (testBound - observed) / scale + noncentrality
                ' A nonzero UseNormal selects StandardNormalCdf. Zero selects
                ' NoncentralTCdf, which also takes degreesOfFreedom and noncentrality.
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    probability = ApproximationMath.StandardNormalCdf(statistic)
                Else
                    probability = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, noncentrality)
                End If
                complement = ConstantTable2.ConstantKeyValue(0) - probability
                Return
            End If
            If direction = ConstantTable2.ConstantHashValue(2) Then
                statistic = (testBound - observed) / scale + noncentrality
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    complement = ApproximationMath.StandardNormalCdf(statistic)
                Else
                    complement = ApproximationMath.NoncentralTCdf(statistic, degreesOfFreedom, noncentrality)
                End If
                probability = ConstantTable2.ConstantKeyValue(0) - complement
                Return
            End If
            ' Any other TailCode value is handled as a two-limit case using lowerLimit and upperLimit.
            upperStatistic = (upperLimit - observed) / scale + noncentrality
            lowerStatistic = (lowerLimit - observed) / scale + noncentrality
            ' The swap keeps probability from going negative when scale flips the order. For
            ' example, limits of 2 and -2 with observed 0 and scale -1 give an upper statistic of
            ' -2 plus the noncentrality and a lower one of 2 plus it, so they are exchanged.
            If upperStatistic < lowerStatistic Then
                NumericHelpers.SwapDoubleRefs(upperStatistic, lowerStatistic)
            End If
            If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                lowerProbability = ApproximationMath.StandardNormalCdf(lowerStatistic)
                upperProbability = ApproximationMath.StandardNormalCdf(upperStatistic)
            Else
                lowerProbability = ApproximationMath.NoncentralTCdf(lowerStatistic, degreesOfFreedom, noncentrality)
                upperProbability = ApproximationMath.NoncentralTCdf(upperStatistic, degreesOfFreedom, noncentrality)
            End If
            probability = upperProbability - lowerProbability
            complement = ConstantTable2.ConstantKeyValue(0) - probability
        End If
    End Sub

    ''' <summary>
    ''' ComputeBounds overwrites standardError and degreesOfFreedom, then writes either
    ''' criticalValue or the two bounds, depending on TailCode.
    ''' </summary>
    Private Sub ComputeBounds(ByRef alpha As Double, ByRef adjustedAlpha As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef degreesOfFreedom As Double, ByRef criticalValue As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef standardError As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim quantile As Double
        Dim direction As Integer
        Dim boundsDirection As Integer
        standardError = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize1 + ConstantTable2.ConstantKeyValue(0) / sampleSize2)
        direction = inputs.TailCode
        ' TailCode picks the alpha used for the quantile: its complement, alpha itself, or alpha
        ' divided by ConstantKeyValue(8) for every other code.
        If direction = ConstantTable2.ConstantHashValue(1) Then
            adjustedAlpha = ConstantTable2.ConstantKeyValue(0) - alpha
        ElseIf direction = ConstantTable2.ConstantHashValue(2) Then
            adjustedAlpha = alpha
        Else
            adjustedAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        End If
        degreesOfFreedom = sampleSize1 + sampleSize2 - ConstantTable2.ConstantKeyValue(8)
        ' The quantile comes from StudentTQuantile at adjustedAlpha with n1 + n2 -
        ' ConstantKeyValue(8) degrees of freedom, so both sizes must be current before this call.
        quantile = ApproximationMath.StudentTQuantile(adjustedAlpha, degreesOfFreedom)
        boundsDirection = inputs.TailCode
        ' If TailCode's offset from ConstantHashValue(1) lies in 0 through ConstantHashValue(1)
        ' inclusive, only criticalValue is written. Any other offset writes only the bounds, so
        ' each branch leaves the other outputs unchanged.
        Select Case boundsDirection - ConstantTable2.ConstantHashValue(1)
            Case 0 To ConstantTable2.ConstantHashValue(1)
                criticalValue = quantile * standardError
            Case Else
                upperBound = quantile * standardError
                lowerBound = -quantile * standardError
                ' A negative quantile would produce reversed bounds. For example, a quantile of -2
                ' with standardError 0.5 gives upperBound -1 and lowerBound 1, which the swap
                ' reorders to -1 and 1.
                If lowerBound > upperBound Then
                    NumericHelpers.SwapDoubleRefs(lowerBound, upperBound)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets inputs.AltHypoDirection from AltHypo. Any hypothesis other than the two tested here leaves AltHypoDirection
    ''' unchanged.
    ''' </summary>
    Public Sub ApplyAlternativeDirection(ByVal parameterIndex As Integer, ByVal counts As Integer(), ByVal values As Double(), ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim hypothesis As _AltHypo2 = inputs.AltHypo
        Dim count, index As Integer
        If hypothesis = ConstantTable2.ConstantHashValue(1) Then
            ' When asak equals parameterIndex, AltHypoDirection comes from asap alone and values is not read.
            If inputs.asak = parameterIndex Then
                ' asap equal to ConstantHashValue(1) maps to direction ConstantHashValue(2). Any
                ' other asap gives ConstantHashValue(1).
                If inputs.asap = ConstantTable2.ConstantHashValue(1) Then
                    inputs.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), _AltHypoDirection2)
                    Return
                End If
                inputs.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), _AltHypoDirection2)
                Return
            End If
            ' The loop runs from index ConstantHashValue(1) to counts(parameterIndex). If the
            ' count is below that starting index, the loop body never runs and AltHypoDirection
            ' keeps its earlier value.
            count = counts(parameterIndex)
            ' values must hold an entry at every index up to counts(parameterIndex), or indexing
            ' throws. Each call receives the current AltHypoDirection, so the result builds up across the
            ' values.
            For index = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                inputs.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(values(index), ConstantTable2.ConstantKeyValue(5), inputs.AltHypoDirection)
                ' Once AltHypoDirection reaches ConstantHashValue(12), the remaining values are not examined.
                If inputs.AltHypoDirection = ConstantTable2.ConstantHashValue(12) Then
                    Exit For
                End If
            Next
            ' Returning here means the second hypothesis code is not checked after the first has
            ' been handled.
            Return
        End If
        ' For this hypothesis, the direction is fixed at ConstantHashValue(7), regardless of asak,
        ' counts or values.
        If hypothesis = ConstantTable2.ConstantHashValue(2) Then
            inputs.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), _AltHypoDirection2)
        End If
    End Sub

    ''' <summary>
    ''' The same six members and values as HypothesisModeA.
    ''' </summary>
    Private Enum HypothesisModeC As Integer
        Test = 0
        Beta = 1
        Alpha = 2
        Power = 3
        N1 = 4
        Delta = 5
    End Enum
End Module
