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

End Module
