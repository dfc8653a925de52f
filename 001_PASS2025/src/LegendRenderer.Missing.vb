''' <summary>
''' The scatter plot's legend sections that LegendRenderer.DrawLegendEntries calls and no piece
''' wrote. The entries themselves are measured and drawn by ChartRenderer's legend routines.
''' </summary>
Partial Friend Module LegendRenderer

    ''' <summary>
    ''' The series entries: the scatter plot's fitted and reference lines, in the order the plot
    ''' declares them (regression, connecting, residual, polynomial, the two mean lines, lowess,
    ''' median smooth, spline, the two confidence lines), as title-label slots 1 and up.
    ''' </summary>
    Public Sub DrawSeriesEntries(ByVal sizeCode As Integer, ByRef plot As ChartModel.ScatterPlotType, ByRef g As Graphics)
        Dim lines() As ChartModel.LineType = {Nothing, plot.RegLine, plot.ConnLine, plot.ResidLine, plot.Poly, plot.MeanLineHort, plot.MeanLineVert, plot.Lowess, plot.MedSmooth, plot.Spline, plot.CLInd, plot.CLMean}
        Dim noSymbol As New ChartModel.SymbolStructure
        Dim noParms As New ChartRenderer.SPL_GSType
        ChartRenderer.DrawLineEntries(sizeCode, plot.PD.NumGroups, lines, plot.Symbols, noSymbol, plot.Legend, Nothing, Nothing, Nothing, 0, noParms, g)
    End Sub

    ''' <summary>The value-line entries of the scatter plot (its lines, then its extra lines).</summary>
    Public Sub DrawLineEntries(ByVal sizeCode As Integer, ByVal numLines As Integer, ByRef legend As ChartModel.LegendType, ByVal extraLines() As ChartModel.LineType, ByVal lines() As ChartModel.ActiveLineStructure, ByRef symbols As ChartModel.SymbolGroupsStructure, ByRef g As Graphics)
        ChartRenderer.DrawExtraLineEntries(sizeCode, numLines, legend, extraLines, lines, g)
    End Sub

End Module
