''' <summary>
''' Computes confidence limits for a sample correlation coefficient r, given a sample size and a
''' confidence level. CalculateInterval turns a side setting and a confidence level into an alpha,
''' calls CalculateLimits, and copies the limits it gets back into a result record and an interval
''' width. CalculateLimits first answers boundary values of r and too-small samples with fixed table
''' values. Otherwise it computes a t-based statistic and p-value, then limits from a log transform
''' of r widened by a normal quantile, and optionally limits found by bisection on a correlation
''' CDF. Every constant comes from ConstantTable2 lookups.
''' </summary>
Module SolverMath

    ''' <summary>
    ''' Every result comes back through ByRef parameters, and tolerance is read only by the
    ''' bisection searches. When an early guard returns, those outputs hold fixed table values and
    ''' the later steps never run.
    ''' </summary>
    Private Sub CalculateLimits(ByVal testType As Integer, ByRef sampleSize As Double, ByRef r As Double, ByRef alpha As Double,
                                ByRef searchLower As Double, ByRef searchUpper As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double,
                                ByRef testStatistic As Double, ByRef pValue As Double, ByRef tolerance As Double, ByRef skipSearch As Integer)
        Dim lowerZ As Double, standardError As Double, upperZ As Double

        ' The four guards are checked in this order: r equal to key 9, r at or above key 0, r at
        ' or below key 49, and a sample smaller than key 51. The r-at-or-above-key-0 guard means
        ' the later log of (key 0 + r)/(key 0 - r) never divides by zero or takes a ratio with a
        ' negative denominator.
        If r = ConstantTable2.ConstantKeyValue(9) Then
            searchLower = ConstantTable2.ConstantKeyValue(9)
            searchUpper = ConstantTable2.ConstantKeyValue(9)
            lowerLimit = ConstantTable2.ConstantKeyValue(9)
            upperLimit = ConstantTable2.ConstantKeyValue(9)
            testStatistic = ConstantTable2.ConstantKeyValue(9)
            pValue = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        If r >= ConstantTable2.ConstantKeyValue(0) Then
            searchLower = ConstantTable2.ConstantKeyValue(0)
            searchUpper = ConstantTable2.ConstantKeyValue(0)
            lowerLimit = ConstantTable2.ConstantKeyValue(0)
            upperLimit = ConstantTable2.ConstantKeyValue(0)
            testStatistic = ConstantTable2.ConstantKeyValue(9)
            pValue = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        If r <= ConstantTable2.ConstantKeyValue(49) Then
            searchLower = ConstantTable2.ConstantKeyValue(49)
            searchUpper = ConstantTable2.ConstantKeyValue(49)
            lowerLimit = ConstantTable2.ConstantKeyValue(49)
            upperLimit = ConstantTable2.ConstantKeyValue(49)
            testStatistic = ConstantTable2.ConstantKeyValue(9)
            pValue = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' Returning here means the standard errors for test types 0 and 1, which divide by
        ' sampleSize minus key 51, never take the square root of a negative value.
        If sampleSize < ConstantTable2.ConstantKeyValue(51) Then
            searchLower = ConstantTable2.ConstantKeyValue(9)
            searchUpper = ConstantTable2.ConstantKeyValue(9)
            lowerLimit = ConstantTable2.ConstantKeyValue(9)
            upperLimit = ConstantTable2.ConstantKeyValue(9)
            testStatistic = ConstantTable2.ConstantKeyValue(9)
            pValue = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim iteration As Integer
        Dim highBound As Double, lowBound As Double, halfAlpha As Double, zValue As Double, zCritical As Double

        If sampleSize >= ConstantTable2.ConstantKeyValue(51) Then
            ' Math.Abs keeps the square root defined even if the numerator goes negative. The
            ' statistic is used only when this scale exceeds key 5. Otherwise both the statistic
            ' and the p-value fall back to key 9.
            testStatistic = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) - r * r) / (sampleSize - ConstantTable2.ConstantKeyValue(8)))
            If testStatistic > ConstantTable2.ConstantKeyValue(5) Then
                testStatistic = Math.Abs(r) / testStatistic
                ' The p-value is key 8 times the upper tail of the Student t distribution at
                ' sampleSize minus key 8 degrees of freedom.
                pValue = (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StudentTCdf(testStatistic, sampleSize - ConstantTable2.ConstantKeyValue(8))) * ConstantTable2.ConstantKeyValue(8)
            Else
                testStatistic = ConstantTable2.ConstantKeyValue(9)
                pValue = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            testStatistic = ConstantTable2.ConstantKeyValue(9)
            pValue = ConstantTable2.ConstantKeyValue(9)
        End If

        ' halfAlpha is used twice: once for the normal quantile and once as the tail target in
        ' both bisection searches.
        halfAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        zValue = Math.Log((ConstantTable2.ConstantKeyValue(0) + r) / (ConstantTable2.ConstantKeyValue(0) - r)) / ConstantTable2.ConstantKeyValue(8)

        ' A test type other than 0, 1, 2 or 4 leaves standardError at its default of zero, so
        ' lowerZ and upperZ both equal zValue.
        Select Case testType
            Case 0
                standardError = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / (sampleSize - ConstantTable2.ConstantKeyValue(51)))
            Case 1
                standardError = Math.Sqrt((ConstantTable2.ConstantKeyValue(0) + r * r / ConstantTable2.ConstantKeyValue(8)) / (sampleSize - ConstantTable2.ConstantKeyValue(51)))
            Case 2
                standardError = Math.Sqrt(ConstantTable2.ConstantKeyValue(708) / (sampleSize - ConstantTable2.ConstantKeyValue(50)))
            Case 4
                standardError = Math.Sqrt(ConstantTable2.ConstantKeyValue(708) / (sampleSize - ConstantTable2.ConstantKeyValue(50)))
        End Select

        ' Taking the absolute value makes zCritical positive whichever tail the quantile function
        ' returns.
        zCritical = Math.Abs(ApproximationMath.StandardNormalQuantile(halfAlpha))

        ' When the transformed value is negative, the limits are built from its magnitude, then
        ' negated and crossed over. lowerLimit comes from upperZ and upperLimit from lowerZ.
        If zValue < ConstantTable2.ConstantKeyValue(5) Then
            zValue = Math.Abs(zValue)
            lowerZ = zValue - zCritical * standardError
            upperZ = zValue + zCritical * standardError
            lowerLimit = -NumericHelpers.EvaluateHyperbolic(ConstantTable2.ConstantHashValue(12), upperZ)
            upperLimit = -NumericHelpers.EvaluateHyperbolic(ConstantTable2.ConstantHashValue(12), lowerZ)
        Else
            lowerZ = zValue - zCritical * standardError
            upperZ = zValue + zCritical * standardError
            lowerLimit = NumericHelpers.EvaluateHyperbolic(ConstantTable2.ConstantHashValue(12), lowerZ)
            upperLimit = NumericHelpers.EvaluateHyperbolic(ConstantTable2.ConstantHashValue(12), upperZ)
        End If

        ' The bisection searches run only when skipSearch is 0. Every call in CalculateInterval
        ' passes ConstantHashValue(1) here.
        If skipSearch = 0 Then
            ' The first search brackets between r and key 49. At each step it tests the midpoint:
            ' while key 0 minus the CDF there exceeds halfAlpha, the bracket moves toward key 49.
            ' It stops when the bracket is narrower than tolerance or the count passes
            ' ConstantHashValue(57). searchLower keeps the last midpoint, not a bracket end.
            lowBound = r
            highBound = ConstantTable2.ConstantKeyValue(49)
            iteration = ConstantTable2.ConstantHashValue(1)
            Do
                searchLower = (lowBound + highBound) / ConstantTable2.ConstantKeyValue(8)
                If ConstantTable2.ConstantKeyValue(0) - ApproximationMath.CorrelationCoefficientCdf(r, sampleSize, searchLower) > halfAlpha Then
                    lowBound = searchLower
                Else
                    highBound = searchLower
                End If
                If Math.Abs(lowBound - highBound) < tolerance Then
                    Exit Do
                End If
                iteration += ConstantTable2.ConstantHashValue(1)
            Loop While iteration <= ConstantTable2.ConstantHashValue(57)

            ' The second search brackets between key 0 and r. It keeps the midpoint as the new
            ' highBound while the CDF itself exceeds halfAlpha, so it searches the opposite tail
            ' from the first search.
            lowBound = ConstantTable2.ConstantKeyValue(0)
            highBound = r
            iteration = ConstantTable2.ConstantHashValue(1)
            Do
                searchUpper = (lowBound + highBound) / ConstantTable2.ConstantKeyValue(8)
                If ApproximationMath.CorrelationCoefficientCdf(r, sampleSize, searchUpper) > halfAlpha Then
                    highBound = searchUpper
                Else
                    lowBound = searchUpper
                End If
                If Math.Abs(lowBound - highBound) < tolerance Then
                    Exit Do
                End If
                iteration += ConstantTable2.ConstantHashValue(1)
            Loop While iteration <= ConstantTable2.ConstantHashValue(57)

            ' Orders the two search results by magnitude, so searchLower ends up with the smaller
            ' absolute value.
            If Math.Abs(searchLower) > Math.Abs(searchUpper) Then
                NumericHelpers.SwapDoubleRefs(searchLower, searchUpper)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sides value picks the interval: key 5 gives two limits, key 0 gives only an upper limit,
    ''' and key 8 gives only a lower limit. In the two one-sided branches, alpha is multiplied by
    ''' key 8 and then divided by key 8 inside CalculateLimits, so the tail target equals key 0
    ''' minus confidenceLevel. In the two-sided branch, that tail target is further divided by key
    ''' 8.
    ''' </summary>
    Private Sub CalculateInterval(ByRef width As Double, ByRef confidenceLevel As Double, ByRef sampleSize As Double, ByRef r As Double,
                                  ByRef settings As PowerTypes.CIOnePropType, ByRef result As ConfidenceLimitCalc.ConfidenceResult)
        Dim pValue As Double, testStatistic As Double, upperLimit As Double, lowerLimit As Double, searchUpper As Double, searchLower As Double
        Dim alpha As Double
        ' A sides value matching none of the three keys leaves width and result unchanged.
        Dim sides As Double = settings.Sides

        If sides = ConstantTable2.ConstantKeyValue(5) Then
            alpha = ConstantTable2.ConstantKeyValue(0) - confidenceLevel
            CalculateLimits(settings.TestType, sampleSize, r, alpha, searchLower, searchUpper, lowerLimit, upperLimit, testStatistic, pValue, ConstantTable2.ConstantKeyValue(58), ConstantTable2.ConstantHashValue(1))
            ' Width spans both limits.
            width = upperLimit - lowerLimit
            result.Upper = upperLimit
            result.Lower = lowerLimit
        ElseIf sides = ConstantTable2.ConstantKeyValue(0) Then
            alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - confidenceLevel)
            CalculateLimits(settings.TestType, sampleSize, r, alpha, searchLower, searchUpper, lowerLimit, upperLimit, testStatistic, pValue, ConstantTable2.ConstantKeyValue(58), ConstantTable2.ConstantHashValue(1))
            ' Width runs from r to the upper limit. The reported lower bound is key 49, the same
            ' value the guard treats as the bottom of the r range.
            width = upperLimit - r
            result.Upper = upperLimit
            result.Lower = ConstantTable2.ConstantKeyValue(49)
        ElseIf sides = ConstantTable2.ConstantKeyValue(8) Then
            alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - confidenceLevel)
            CalculateLimits(settings.TestType, sampleSize, r, alpha, searchLower, searchUpper, lowerLimit, upperLimit, testStatistic, pValue, ConstantTable2.ConstantKeyValue(58), ConstantTable2.ConstantHashValue(1))
            width = r - lowerLimit
            ' The reported upper bound is key 0, the value the guard treats as the top of the r
            ' range. Width runs from the lower limit up to r.
            result.Upper = ConstantTable2.ConstantKeyValue(0)
            result.Lower = lowerLimit
        End If
    End Sub

End Module
