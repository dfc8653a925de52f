Imports Nevron.Chart
Imports Nevron.Chart.WinForm
Imports PASS_2025

''' <summary>
''' The chart stand-in under ChartStyler's styling calls, as the 3D scatter plot joins
''' them (ScatterPlot3DConverter.DrawPlot: walls, light model, one styled point series per group),
''' and the legend calls (ApplyLegendLayout, RebuildLegendPanels) on the same chart control.
''' </summary>
Public Class ChartStylerTests

    Private Shared Function CH(ByVal index As Integer) As Integer
        Return ConstantTable2.ConstantHashValue(index)
    End Function

    ''' <summary>
    ''' Two groups, three rows: (1,2,3) and (4,5,6) in group 1, (7,8,9) in group 2, drawn by
    ''' DrawPlot (BuildPlot's drawing step). The settings are made by the program's own setters
    ''' (InitializeAxis, ApplyWallDefaults, ApplySymbolStyle); the text
    ''' readers of the settings (ParseFields) split on placeholder delimiters in this build.
    ''' </summary>
    Private Shared Sub BuildScatterPlot(ByVal control As NChartControl, ByRef plot As ScatterPlot3DType)
        Dim plotIn As ScatterPlot3DInType
        plotIn.Parameters.NumRows = 3
        ReDim plotIn.XYZData(3)
        Dim rows As Double(,) = {{0, 0, 0, 0}, {1, 2, 3, 1}, {4, 5, 6, 1}, {7, 8, 9, 2}}
        For r As Integer = 1 To 3
            plotIn.XYZData(r).X = rows(r, 0)
            plotIn.XYZData(r).Y = rows(r, 1)
            plotIn.XYZData(r).Z = rows(r, 2)
            plotIn.XYZData(r).Group = CInt(rows(r, 3))
        Next
        ScatterPlot3DConverter.InitializeAxis(2, plot.AxisXBack)
        ScatterPlot3DConverter.InitializeAxis(CH(12), plot.AxisXFront)
        ScatterPlot3DConverter.InitializeAxis(0, plot.AxisYFront)
        ScatterPlot3DConverter.InitializeAxis(1, plot.AxisYBack)
        ScatterPlot3DConverter.InitializeAxis(5, plot.AxisZ)
        ReDim plot.Wall(CH(8) - 1)
        For i As Integer = 0 To plot.Wall.GetUpperBound(0)
            plot.Wall(i).ApplyWallDefaults(PASS_2025.Enums._YesNo.Yes, Color.White)
        Next
        plot.AutoHideWalls = PASS_2025.Enums._YesNo.Yes
        plot.LightingScheme = 0
        plot.UseCustomLightColor = PASS_2025.Enums._YesNo.No
        plot.PlotData.NumGroups = 2
        ReDim plot.Symbols.Group(2)
        ChartStyler.ApplySymbolStyle(CType(1, PASS_2025.Enums._SymbolShapes), Color.DarkRed, Color.OrangeRed, plot.Symbols.Group(1))
        ChartStyler.ApplySymbolStyle(CType(2, PASS_2025.Enums._SymbolShapes), Color.DarkGreen, Color.LimeGreen, plot.Symbols.Group(2))
        plot.Symbols.Group(1).Text = "Low"
        plot.Symbols.Group(2).Text = "High"
        plot.Layout3D.ApplyLayoutDefaults(True)
        plot.MFName = ""
        Dim xValues(), yValues() As Double
        Dim surface(,) As Double
        ScatterPlot3DConverter.DrawPlot(plotIn, plot, xValues, yValues, surface, control)
        Assert.Equal(New Double() {0, 1, 4, 7}, xValues)
    End Sub

    <Fact>
    Public Sub ScatterPlotDrawsStyledPointSeriesOnTheChart()
        Using control As New NChartControl()
            control.Size = New Size(400, 300)
            Dim plot As ScatterPlot3DType
            BuildScatterPlot(control, plot)

            Dim chart As NChart = control.Charts(0)
            Assert.Equal(2, chart.Series.Count)
            Dim low As NPointSeries = chart.Series(0)
            Dim high As NPointSeries = chart.Series(1)
            Assert.Equal("Low", low.Name)
            Assert.Equal(New Double() {1, 4}, low.XValues.ToArray())
            Assert.Equal(New Double() {2, 5}, low.Values.ToArray())
            Assert.Equal(New Double() {3, 6}, low.ZValues.ToArray())
            Assert.Equal(New Double() {7}, high.XValues.ToArray())
            Assert.Equal(New Double() {9}, high.ZValues.ToArray())

            ' ApplyPointSeriesStyle: the group's symbol shape, fill (SetFillColor) and border (SetStrokeStyle).
            For g As Integer = 1 To 2
                Dim symbol As ChartModel.SymbolStructure = plot.Symbols.Group(g)
                Dim series As NPointSeries = chart.Series(g - 1)
                Assert.Equal(ChartStyler.ToPointShape(CType(symbol.Shape.Value, PASS_2025.Enums._SymbolShapes)), series.PointShape)
                Assert.Equal(symbol.Fill.SolidColor.ToArgb() And &HFFFFFF, series.FillStyle.Color.ToArgb() And &HFFFFFF)
                Assert.Equal(symbol.BorderColor.ToArgb() And &HFFFFFF, series.BorderStyle.Color.ToArgb() And &HFFFFFF)
            Next

            ' ApplyChartWalls: every default wall is active and the walls auto-hide, so each wall
            ' gets the shown-when-active mode and its stored fill.
            For Each wallType As Integer In {CH(0), CH(1), CH(2), CH(7), CH(12), CH(15)}
                Dim wall As NChartWall = chart.Wall(CType(wallType, ChartWallType))
                Assert.Equal(CH(2), CInt(wall.VisibilityMode))
                Assert.Equal(Color.White.ToArgb() And &HFFFFFF, wall.FillStyle.Color.ToArgb() And &HFFFFFF)
            Next
            ' ApplyLayout3D: the default view of ApplyLayoutDefaults.
            Assert.Equal(CSng(plot.Layout3D.Rotation), chart.Rotation)
            Assert.Equal(CSng(plot.Layout3D.Elevation), chart.Elevation)
            Assert.NotEqual(0.0, plot.Layout3D.Rotation)
            ' BuildLightModel: scheme 0 is the first predefined model.
            Assert.Equal(CH(0), CInt(chart.LightModel.PredefinedModel))

            ' The drawn chart shows the points in the fill colour of their group.
            Dim fill As Integer = plot.Symbols.Group(1).Fill.SolidColor.ToArgb() And &HFFFFFF
            Using picture As Bitmap = control.ToBitmap()
                Dim found As Boolean = False
                For x As Integer = 0 To picture.Width - 1 Step 1
                    For y As Integer = 0 To picture.Height - 1
                        If (picture.GetPixel(x, y).ToArgb() And &HFFFFFF) = fill Then found = True : Exit For
                    Next
                    If found Then Exit For
                Next
                Assert.True(found, "no pixel in the fill colour of group 1")
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub LegendPanelsDockBesideOrInsideTheChart(ByVal inside As Integer)
        Using control As New NChartControl()
            control.Size = New Size(400, 300)
            Dim plot As ScatterPlot3DType
            BuildScatterPlot(control, plot)
            Dim chart As NChart = control.Charts(0)
            Dim legend As New NLegend()
            plot.Legend.Inside = inside
            plot.Legend.Position = 1
            ChartStyler.ApplyLegendLayout(2, plot.Legend, legend)
            ' Position 1 is docked by the first dock mode in both layouts.
            Assert.Equal(CH(15), CInt(legend.DockMode))
            Assert.Equal(CH(2), CInt(legend.FitAlignment))

            Dim title As New NLabel("Title")
            Dim panels(CH(7)) As NLabel
            panels(CH(1)) = title
            ChartStyler.RebuildLegendPanels(plot.Legend, chart, panels, legend, control)

            ' The label first, then the dock panel holding legend and chart in the order Inside gives.
            Assert.Equal(2, control.Panels.Count)
            Assert.Same(title, control.Panels(0))
            Dim dock As NDockPanel = DirectCast(control.Panels(1), NDockPanel)
            Dim expected As Object() = If(inside = 0, New Object() {legend, chart}, New Object() {chart, legend})
            Assert.Equal(expected, dock.ChildPanels.Cast(Of Object)().ToArray())
            Assert.Same(chart, control.Charts(0))
        End Using
    End Sub

    ''' <summary>
    ''' A ruler built from an active one-group line group (SetLineGroups) is filled in that
    ''' group's colour, as its border is stroked in it.
    ''' </summary>
    <Fact>
    Public Sub RulerStyleIsFilledInTheLineGroupsColour()
        ProgramUnderTest.StartBehindTheGate()
        Dim lines As ChartModel.LineGroupsStructure
        lines.SetLineGroups(1, CType(0, PASS_2025.Enums._LineDirection), 2, Color.SteelBlue)
        lines.Active = 1
        lines.Grp = 0
        Dim ruler As NRulerStyle = Nothing
        ChartStyler.BuildRulerStyle(lines, ruler)

        Assert.Equal(Color.SteelBlue.ToArgb(), ruler.BorderStyle.Color.ToArgb())
        Assert.Equal(Color.SteelBlue.ToArgb(), ruler.FillStyle.Color.ToArgb())
    End Sub

End Class
