Partial Module ApproximationMath

    ''' <summary>
    ''' Expected values of the standard normal order statistics for a sample of count (the normal
    ''' scores of the Terry-Hoeffding test): scores(i) = E[Z(i:count)], i = 1..count, ascending,
    ''' with scores(count + 1 - i) = -scores(i). For count = 2 they are -+1/sqrt(pi) = -+0.5642.
    ''' scores is (re)allocated to count + 1 slots; slot 0 is not used.
    ''' E[Z(i)] = count C(count-1, i-1) * integral of x phi(x) Phi(x)^(i-1) (1 - Phi(x))^(count-i),
    ''' evaluated by Simpson's rule on [-12, 12].
    ''' </summary>
    Public Sub ComputeNormalScores(ByVal count As Integer, ByRef scores As Double())
        Const Steps As Integer = 4000
        Const Lo As Double = -12.0
        Const Hi As Double = 12.0
        Dim i, j As Integer
        Dim h, x, weight, logCoef, lowerP, upperP, term, sum As Double
        Dim logPhi(Steps), logLower(Steps), logUpper(Steps), grid(Steps) As Double

        If count < 1 Then
            ReDim scores(0)
            Exit Sub
        End If
        ReDim scores(count)

        h = (Hi - Lo) / Steps
        For j = 0 To Steps
            x = Lo + j * h
            grid(j) = x
            logPhi(j) = -0.5 * x * x - 0.91893853320467278
            lowerP = StandardNormalLower(x)
            upperP = StandardNormalLower(-x)
            logLower(j) = If(lowerP > 0, Math.Log(lowerP), Double.NegativeInfinity)
            logUpper(j) = If(upperP > 0, Math.Log(upperP), Double.NegativeInfinity)
        Next j

        For i = 1 To (count + 1) \ 2
            logCoef = Math.Log(count) + LogChoose(count - 1, i - 1)
            sum = 0.0
            For j = 0 To Steps
                If j = 0 OrElse j = Steps Then
                    weight = 1.0
                ElseIf j Mod 2 = 1 Then
                    weight = 4.0
                Else
                    weight = 2.0
                End If
                term = logCoef + logPhi(j)
                If i > 1 Then term += (i - 1) * logLower(j)
                If count - i > 0 Then term += (count - i) * logUpper(j)
                If Not Double.IsNegativeInfinity(term) Then sum += weight * grid(j) * Math.Exp(term)
            Next j
            scores(i) = sum * h / 3.0
            scores(count + 1 - i) = -scores(i)
        Next i
        ' The middle score of an odd sample is 0 by symmetry.
        If count Mod 2 = 1 Then scores((count + 1) \ 2) = 0.0
    End Sub

    Private Function LogChoose(ByVal n As Integer, ByVal k As Integer) As Double
        Dim result As Double = 0.0
        Dim i As Integer
        For i = 1 To k
            result += Math.Log(n - k + i) - Math.Log(i)
        Next i
        Return result
    End Function

    ''' <summary>
    ''' Standard normal lower tail: Taylor series phi(x) * sum x^(2k+1) / (1*3*...*(2k+1)) for
    ''' |x| below 5, continued fraction for the far tails.
    ''' </summary>
    Private Function StandardNormalLower(ByVal x As Double) As Double
        Dim density As Double = Math.Exp(-0.5 * x * x - 0.91893853320467278)
        If Math.Abs(x) < 5.0 Then
            Dim term As Double = x
            Dim sum As Double = x
            Dim k As Integer = 1
            Do While Math.Abs(term) > 1.0E-17 * Math.Abs(sum) AndAlso k < 500
                term = term * x * x / (2 * k + 1)
                sum += term
                k += 1
            Loop
            Return 0.5 + density * sum
        End If
        Dim ax As Double = Math.Abs(x)
        Dim fraction As Double = ax
        Dim m As Integer
        For m = 60 To 1 Step -1
            fraction = ax + m / fraction
        Next m
        Dim tail As Double = density / fraction
        If x > 0 Then Return 1.0 - tail
        Return tail
    End Function

    ''' <summary>
    ''' Distribution function of the studentized range: the probability that the range of groups
    ''' independent standard normal values, divided by an independent root-mean-square estimate
    ''' with df degrees of freedom, is at most q. StudentizedRangeQuantile inverts it for the critical
    ''' values of the multiple-comparison procedures. The range part
    ''' W(w) = groups * integral of phi(z) (Phi(z) - Phi(z - w))^(groups - 1) dz is integrated over
    ''' the scale s, whose density is that of sqrt(chi-square(df) / df); above 25000 degrees of
    ''' freedom the scale is taken as 1. Both integrals use Simpson's rule.
    ''' </summary>
    Public Function StudentizedRangeCdf(ByVal q As Double, ByVal groups As Double, ByVal df As Double) As Double
        If q <= 0.0 Or groups < 2.0 Or df < 1.0 Then Return 0.0
        If df > 25000.0 Then Return StudentizedRangeInfiniteDf(q, groups)

        Const OuterSteps As Integer = 240
        Dim spread As Double = 12.0 / Math.Sqrt(2.0 * df)
        Dim lower As Double = Math.Max(0.0, 1.0 - spread)
        Dim upper As Double = 1.0 + spread + If(df < 10.0, 8.0, 0.0)
        Dim h As Double = (upper - lower) / OuterSteps
        Dim halfDf As Double = df / 2.0
        ' Log of the density constant df^(df/2) / (Gamma(df/2) 2^(df/2 - 1)).
        Dim logConst As Double = halfDf * Math.Log(df) - LogGammaValue(halfDf) - (halfDf - 1.0) * Math.Log(2.0)
        Dim total As Double = 0.0
        Dim i As Integer
        For i = 0 To OuterSteps
            Dim s As Double = lower + i * h
            Dim term As Double = 0.0
            If s > 0.0 Then
                Dim logDensity As Double = logConst + (df - 1.0) * Math.Log(s) - halfDf * s * s
                If logDensity > -700.0 Then term = Math.Exp(logDensity) * StudentizedRangeInfiniteDf(q * s, groups)
            End If
            total += SimpsonWeight(i, OuterSteps) * term
        Next i
        total = total * h / 3.0
        If total < 0.0 Then total = 0.0
        If total > 1.0 Then total = 1.0
        Return total
    End Function

    ''' <summary>
    ''' Exact lower tail P(T &lt;= value) of the Wilcoxon signed-rank statistic T (the sum of the
    ''' ranks of the positive differences) for count non-zero differences without ties. All
    ''' 2^count sign patterns are equally likely; their rank sums are counted by the usual
    ''' recursion over the ranks 1..count. Values below startIndex, the first tabulated rank sum,
    ''' give 0, and values at or above count (count + 1) / 2 give 1.
    ''' </summary>
    Public Function LookupExactProbability(ByVal startIndex As Integer, ByVal count As Integer, ByVal value As Double) As Double
        If count < 1 Then Return 1.0
        Dim maxSum As Integer = count * (count + 1) \ 2
        Dim limit As Double = Math.Floor(value + 0.0000001)
        If limit < startIndex Then Return 0.0
        If limit >= maxSum Then Return 1.0
        Return SignedRankCounts(count, Math.Max(0, startIndex), CInt(limit)) / Math.Pow(2.0, count)
    End Function

    ''' <summary>
    ''' Number of the 2^count sign patterns of the ranks 1..count whose positive-rank sum lies
    ''' between first and last.
    ''' </summary>
    Friend Function SignedRankCounts(ByVal count As Integer, ByVal first As Integer, ByVal last As Integer) As Double
        Dim maxSum As Integer = count * (count + 1) \ 2
        Dim freq(maxSum) As Double
        Dim rank As Integer, s As Integer
        freq(0) = 1.0
        For rank = 1 To count
            For s = maxSum To rank Step -1
                freq(s) += freq(s - rank)
            Next s
        Next rank
        Dim total As Double = 0.0
        For s = Math.Max(0, first) To Math.Min(maxSum, last)
            total += freq(s)
        Next s
        Return total
    End Function

    ''' <summary>Range distribution of groups standard normal values (infinite degrees of freedom).</summary>
    Private Function StudentizedRangeInfiniteDf(ByVal w As Double, ByVal groups As Double) As Double
        If w <= 0.0 Then Return 0.0
        Const Steps As Integer = 240
        Dim lower As Double = -8.5
        Dim upper As Double = 8.5
        Dim h As Double = (upper - lower) / Steps
        Dim total As Double = 0.0
        Dim i As Integer
        For i = 0 To Steps
            Dim z As Double = lower + i * h
            Dim band As Double = NumericalMethods.NormalCdf(z) - NumericalMethods.NormalCdf(z - w)
            If band > 0.0 Then
                total += SimpsonWeight(i, Steps) * Math.Exp(-0.5 * z * z) / 2.5066282746310002 * Math.Pow(band, groups - 1.0)
            End If
        Next i
        total = groups * total * h / 3.0
        If total > 1.0 Then total = 1.0
        Return total
    End Function

    Private Function SimpsonWeight(ByVal index As Integer, ByVal steps As Integer) As Double
        If index = 0 Or index = steps Then Return 1.0
        If index Mod 2 = 1 Then Return 4.0
        Return 2.0
    End Function

    ''' <summary>log Gamma(x) for x &gt; 0 (Lanczos, g = 7, nine terms).</summary>
    Friend Function LogGammaValue(ByVal x As Double) As Double
        Dim coefficients() As Double = {0.99999999999980993, 676.5203681218851, -1259.1392167224028, 771.32342877765313,
            -176.61502916214059, 12.507343278686905, -0.13857109526572012, 0.0000099843695780195716, 0.00000015056327351493116}
        If x < 0.5 Then Return Math.Log(Math.PI / Math.Abs(Math.Sin(Math.PI * x))) - LogGammaValue(1.0 - x)
        x -= 1.0
        Dim a As Double = coefficients(0)
        Dim t As Double = x + 7.5
        Dim i As Integer
        For i = 1 To 8
            a += coefficients(i) / (x + i)
        Next i
        Return 0.5 * Math.Log(2.0 * Math.PI) + (x + 0.5) * Math.Log(t) - t + Math.Log(a)
    End Function

End Module
