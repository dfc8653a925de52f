Option Strict Off
Option Explicit On
Imports Nevron.Chart

''' <summary>
''' Members of ChartStyler that its own code calls but no piece holds.
''' </summary>
Partial Module ChartStyler

    ''' <summary>
    ''' The chart's counterpart of AddLegendToDock: the chart becomes a child panel of the dock
    ''' panel CP.
    ''' </summary>
    Public Sub AddChartToPanel(ByRef Chart As NChart, ByRef CP As NDockPanel)
        CP.ChildPanels.Add(Chart)
    End Sub

    ''' <summary>
    ''' One step of the combination counter of BuildPlotData: parameter Lx moves to its next value
    ''' index. Returns True when N(Lx) is still within XY(Lx) (no carry, the scan stops); at the end
    ''' of its range N(Lx) starts again at 1 and False lets the scan carry on to parameter Lx - 1.
    ''' </summary>
    Public Function ByzeroinValidData(ByVal Lx As Integer, ByVal NumParameters As Integer, ByRef N() As Integer, ByRef XY() As Integer) As Boolean
        N(Lx) = N(Lx) + ConstantTable2.ConstantHashValue(1)
        If N(Lx) <= XY(Lx) Then Return True
        N(Lx) = ConstantTable2.ConstantHashValue(1)
        Return False
    End Function

End Module
