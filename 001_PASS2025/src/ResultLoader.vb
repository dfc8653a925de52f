''' <summary>
''' Exact results for the 2x2 tables of the two-proportion simulations (PassCalculator test 6).
''' </summary>
Module ResultLoader

    ''' <summary>
    ''' Fisher's exact test on the table Success1, Failure1 / Success2, Failure2 (the cell counts may
    ''' carry the fractional Tside adjustment; they are rounded). With the margins fixed, the number
    ''' of group-1 successes is hypergeometric. Statistic1 is the probability of a count at least as
    ''' large as observed (the upper region), Statistic2 of a count at most as large (the lower
    ''' region), and StatisticBoth the sum over the tables no more probable than the observed one.
    ''' Estimate receives the difference of the two proportions. ErrorCode is 1 when a group or a
    ''' margin is empty, otherwise 0.
    ''' </summary>
    Public Sub ComputeEstimates(ByRef block As PanelModels.EstimateBlock)
        Dim a As Integer = CInt(Math.Round(block.Success1))
        Dim b As Integer = CInt(Math.Round(block.Failure1))
        Dim c As Integer = CInt(Math.Round(block.Success2))
        Dim d As Integer = CInt(Math.Round(block.Failure2))
        Dim n1 As Integer = a + b
        Dim n2 As Integer = c + d
        Dim successes As Integer = a + c
        Dim total As Integer = n1 + n2
        block.ErrorCode = 0
        If a < 0 Or b < 0 Or c < 0 Or d < 0 Or n1 = 0 Or n2 = 0 Or successes = 0 Or successes = total Then
            block.ErrorCode = 1
            Exit Sub
        End If
        block.Estimate = a / n1 - c / n2

        Dim low As Integer = Math.Max(0, successes - n2)
        Dim high As Integer = Math.Min(successes, n1)
        Dim logBase As Double = LogChoose(total, successes)
        Dim observed As Double = Math.Exp(LogChoose(n1, a) + LogChoose(n2, successes - a) - logBase)
        Dim upper As Double = 0.0, lower As Double = 0.0, both As Double = 0.0
        Dim x As Integer
        For x = low To high
            Dim p As Double = Math.Exp(LogChoose(n1, x) + LogChoose(n2, successes - x) - logBase)
            If x >= a Then upper += p
            If x <= a Then lower += p
            If p <= observed * (1.0 + 0.0000001) Then both += p
        Next x
        block.Statistic1 = Math.Min(1.0, upper)
        block.Statistic2 = Math.Min(1.0, lower)
        block.StatisticBoth = Math.Min(1.0, both)
    End Sub

    Private Function LogChoose(ByVal n As Integer, ByVal k As Integer) As Double
        Return ApproximationMath.LogGammaValue(n + 1.0) - ApproximationMath.LogGammaValue(k + 1.0) - ApproximationMath.LogGammaValue(n - k + 1.0)
    End Function

End Module
