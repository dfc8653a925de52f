''' <summary>
''' Numerical helpers shared by the calculation modules.
''' </summary>
Partial Module NumericalMethods

    ''' <summary>
    ''' Natural log of the binomial coefficient C(n, k), from log-gamma so large n stays finite:
    ''' LogBinomialCoefficient(4, 2) = log 6. Returns minus infinity when k is outside 0..n.
    ''' </summary>
    Public Function LogBinomialCoefficient(ByVal n As Double, ByVal k As Double) As Double
        If k < 0 OrElse k > n OrElse n < 0 Then Return Double.NegativeInfinity
        If k = 0 OrElse k = n Then Return 0.0
        Return LogGammaValue(n + 1.0) - LogGammaValue(k + 1.0) - LogGammaValue(n - k + 1.0)
    End Function

    ''' <summary>
    ''' Log-gamma for x > 0: exact sums of logs for small integers, otherwise the recurrence up
    ''' to x >= 10 and the Stirling series.
    ''' </summary>
    Private Function LogGammaValue(ByVal x As Double) As Double
        Dim shift As Double = 0.0
        Dim i As Integer
        If x = Math.Floor(x) AndAlso x <= 171 Then
            Dim sum As Double = 0.0
            For i = 2 To CInt(x) - 1
                sum += Math.Log(i)
            Next i
            Return sum
        End If
        Do While x < 10.0
            shift -= Math.Log(x)
            x += 1.0
        Loop
        Dim z As Double = 1.0 / (x * x)
        Dim series As Double = (((((-691.0 / 360360.0 * z + 1.0 / 1188.0) * z - 1.0 / 1680.0) * z + 1.0 / 1260.0) * z - 1.0 / 360.0) * z + 1.0 / 12.0) / x
        Return shift + (x - 0.5) * Math.Log(x) - x + 0.91893853320467278 + series
    End Function

End Module
