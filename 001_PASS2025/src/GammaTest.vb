''' <summary>
''' Gamma-distribution routines of the one-sample gamma test in the simulations (SimulationStats,
''' SimulationMath.ComputeStatistic test type 2). FitGammaShape fits the gamma shape to a sample by maximum
''' likelihood; ChiSquareQuantile gives the critical values the resulting statistic 2 * shape * sum / mean0 is
''' compared with. Under the null that statistic is chi-square with 2 * n * shape degrees of freedom,
''' which the callers pass as scale ((size + size) * shape).
''' </summary>
Module GammaTest

    ''' <summary>
    ''' Quantile of the gamma distribution with shape df / 2 and scale 2 (chi-square with df degrees
    ''' of freedom). upperTail 1 gives the point with probability prob above it, 0 the point with
    ''' probability prob below it. shape is the fitted per-observation shape already contained in df.
    ''' A df or prob outside its range returns 0.
    ''' </summary>
    Public Function ChiSquareQuantile(ByVal upperTail As Integer, ByVal prob As Double, ByVal shape As Double, ByVal df As Double) As Double
        If df <= 0.0 Or prob <= 0.0 Or prob >= 1.0 Then Return 0.0
        Dim target As Double = If(upperTail = 1, 1.0 - prob, prob)
        Dim a As Double = df / 2.0
        Dim lower As Double = 0.0
        Dim upper As Double = Math.Max(1.0, a)
        Do While RegularizedGammaP(a, upper) < target
            lower = upper
            upper *= 2.0
            If upper > 1.0E+300 Then Exit Do
        Loop
        Dim middle As Double
        Dim iteration As Integer
        For iteration = 1 To 200
            middle = (lower + upper) / 2.0
            If RegularizedGammaP(a, middle) < target Then lower = middle Else upper = middle
            If upper - lower <= 0.000000000001 * Math.Max(1.0, upper) Then Exit For
        Next iteration
        Return 2.0 * (lower + upper) / 2.0
    End Function

    ''' <summary>
    ''' Maximum-likelihood fit of a gamma distribution to values(1..count). total receives the sum of
    ''' the values, shape the fitted shape and scale the fitted scale (mean / shape). The shape solves
    ''' log(shape) - digamma(shape) = log(mean) - mean(log x) by Newton steps, starting from the
    ''' Choi-Wette approximation, for at most maxIterations steps or until the step falls below
    ''' tolerance. Non-positive values or a constant sample leave shape and scale at 0.
    ''' </summary>
    Public Sub FitGammaShape(ByVal count As Integer, ByVal maxIterations As Integer, ByVal tolerance As Double, ByRef total As Double, ByRef values() As Double, ByRef shape As Double, ByRef scale As Double)
        Dim logSum As Double = 0.0
        Dim index As Integer
        total = 0.0
        shape = 0.0
        scale = 0.0
        If count < 1 Then Exit Sub
        For index = 1 To count
            total += values(index)
            If values(index) <= 0.0 Then Exit Sub
            logSum += Math.Log(values(index))
        Next index
        Dim mean As Double = total / count
        Dim s As Double = Math.Log(mean) - logSum / count
        If s <= 0.0 Then Exit Sub
        shape = (3.0 - s + Math.Sqrt((s - 3.0) * (s - 3.0) + 24.0 * s)) / (12.0 * s)
        Dim iteration As Integer
        For iteration = 1 To Math.Max(1, maxIterations)
            Dim f As Double = Math.Log(shape) - Digamma(shape) - s
            Dim derivative As Double = 1.0 / shape - Trigamma(shape)
            If derivative = 0.0 Then Exit For
            Dim change As Double = f / derivative
            Dim newShape As Double = shape - change
            If newShape <= 0.0 Then newShape = shape / 2.0
            shape = newShape
            If Math.Abs(change) < tolerance Then Exit For
        Next iteration
        scale = mean / shape
    End Sub

    ''' <summary>Regularized lower incomplete gamma P(a, x): series below a + 1, continued fraction above.</summary>
    Private Function RegularizedGammaP(ByVal a As Double, ByVal x As Double) As Double
        If x <= 0.0 Then Return 0.0
        Dim logPrefix As Double = a * Math.Log(x) - x - ApproximationMath.LogGammaValue(a)
        Dim n As Integer
        If x < a + 1.0 Then
            Dim term As Double = 1.0 / a
            Dim sum As Double = term
            For n = 1 To 100000
                term *= x / (a + n)
                sum += term
                If Math.Abs(term) < Math.Abs(sum) * 1.0E-16 Then Exit For
            Next n
            Return Math.Min(1.0, sum * Math.Exp(logPrefix))
        End If
        ' Lentz's continued fraction for Q(a, x).
        Dim tiny As Double = 1.0E-300
        Dim b As Double = x + 1.0 - a
        Dim c As Double = 1.0 / tiny
        Dim d As Double = 1.0 / b
        Dim h As Double = d
        For n = 1 To 100000
            Dim an As Double = -n * (n - a)
            b += 2.0
            d = an * d + b
            If Math.Abs(d) < tiny Then d = tiny
            c = b + an / c
            If Math.Abs(c) < tiny Then c = tiny
            d = 1.0 / d
            Dim delta As Double = d * c
            h *= delta
            If Math.Abs(delta - 1.0) < 1.0E-16 Then Exit For
        Next n
        Return Math.Max(0.0, 1.0 - Math.Exp(logPrefix) * h)
    End Function

    ''' <summary>Digamma by recurrence to x &gt;= 6 and the asymptotic series.</summary>
    Private Function Digamma(ByVal x As Double) As Double
        Dim result As Double = 0.0
        Do While x < 6.0
            result -= 1.0 / x
            x += 1.0
        Loop
        Dim f As Double = 1.0 / (x * x)
        Return result + Math.Log(x) - 0.5 / x - f * (1.0 / 12.0 - f * (1.0 / 120.0 - f * (1.0 / 252.0 - f * (1.0 / 240.0 - f / 132.0))))
    End Function

    ''' <summary>Trigamma by recurrence to x &gt;= 6 and the asymptotic series.</summary>
    Private Function Trigamma(ByVal x As Double) As Double
        Dim result As Double = 0.0
        Do While x < 6.0
            result += 1.0 / (x * x)
            x += 1.0
        Loop
        Dim f As Double = 1.0 / (x * x)
        Return result + 1.0 / x + f / 2.0 + (1.0 / x) * f * (1.0 / 6.0 - f * (1.0 / 30.0 - f * (1.0 / 42.0 - f / 30.0)))
    End Function

End Module
