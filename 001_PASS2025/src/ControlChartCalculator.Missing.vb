Partial Module ControlChartCalculator

    ''' <summary>
    ''' Summarises the simulated run lengths of chart chartIndex (the order of TestActive: Xbar,
    ''' CUSUM, CUSUM with Xbar, FIR CUSUM, FIR CUSUM with Xbar, EWMA, EWMA with Xbar) that
    ''' ComputeChartLimits left in OC.RunLength.
    ''' </summary>
    Public Sub ComputeRunLengthSummary(ByVal chartIndex As Integer, ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef runLength As Double, ByRef runLengthLo As Double, ByRef runLengthHi As Double)
        Dim values() As Double
        With OC.RunLength
            Select Case chartIndex
                Case 0 : values = .RunLengthXbar
                Case 1 : values = .RunLengthCusum
                Case 2 : values = .RunLengthCusumXbar
                Case 3 : values = .RunLengthFIRCusum
                Case 4 : values = .RunLengthFIRCusumXbar
                Case 5 : values = .RunLengthEWMA
                Case Else : values = .RunLengthEWMAXbar
            End Select
        End With
        SummarizeRunLengths(values, OS, runLength, runLengthLo, runLengthHi)
    End Sub

    ''' <summary>
    ''' The same summary for the range charts: 0 R, 1 S, otherwise the probability-limit S chart.
    ''' </summary>
    Public Sub ComputeRSRunLengthSummary(ByVal chartIndex As Integer, ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef runLength As Double, ByRef runLengthLo As Double, ByRef runLengthHi As Double)
        Dim values() As Double
        With OC.RunLength
            Select Case chartIndex
                Case 0 : values = .RunLengthR
                Case 1 : values = .RunLengthS
                Case Else : values = .RunLengthSProb
            End Select
        End With
        SummarizeRunLengths(values, OS, runLength, runLengthLo, runLengthHi)
    End Sub

    ''' <summary>
    ''' values(1 .. OS.Sim(1).SampleCount) are run lengths. With PercentorAvg 0 the result is their
    ''' average with a 95% normal interval; otherwise it is the PercentorAvgVal percentile (as a
    ''' proportion or a percent) with the 95% distribution-free interval of order statistics.
    ''' </summary>
    Private Sub SummarizeRunLengths(ByVal values() As Double, ByRef OS As ControlChartSimType, ByRef runLength As Double, ByRef runLengthLo As Double, ByRef runLengthHi As Double)
        Dim count As Integer = OS.Sim(1).SampleCount
        If values Is Nothing Then count = 0 Else count = Math.Min(count, values.GetUpperBound(0))
        runLength = 0.0 : runLengthLo = 0.0 : runLengthHi = 0.0
        If count < 1 Then Exit Sub

        Dim z As Double = ApproximationMath.StandardNormalQuantile(0.975)
        If OS.PercentorAvg = 0 Then
            Dim sum As Double = 0.0, sumSq As Double = 0.0
            For k As Integer = 1 To count
                sum += values(k)
            Next
            runLength = sum / count
            For k As Integer = 1 To count
                sumSq += (values(k) - runLength) * (values(k) - runLength)
            Next
            Dim se As Double = 0.0
            If count > 1 Then se = Math.Sqrt(sumSq / (count - 1) / count)
            runLengthLo = runLength - z * se
            runLengthHi = runLength + z * se
        Else
            Dim sorted(count - 1) As Double
            Array.Copy(values, 1, sorted, 0, count)
            Array.Sort(sorted)
            Dim p As Double = OS.PercentorAvgVal
            If p > 1.0 Then p /= 100.0
            Dim rank As Integer = CInt(Math.Ceiling(p * count))
            Dim half As Double = z * Math.Sqrt(count * p * (1.0 - p))
            Dim lo As Integer = CInt(Math.Floor(count * p - half))
            Dim hi As Integer = CInt(Math.Ceiling(count * p + half))
            runLength = sorted(Math.Max(1, Math.Min(count, rank)) - 1)
            runLengthLo = sorted(Math.Max(1, Math.Min(count, lo)) - 1)
            runLengthHi = sorted(Math.Max(1, Math.Min(count, hi)) - 1)
        End If
    End Sub

End Module
