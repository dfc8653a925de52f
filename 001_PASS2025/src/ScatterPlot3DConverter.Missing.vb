Option Strict Off
Option Explicit On
Imports Nevron.Chart
Imports Nevron.Chart.WinForm

''' <summary>
''' Members of ScatterPlot3DConverter that its own pieces call but no piece held: the defaults of a
''' plot's settings, the axis set-up and drawing steps of BuildPlot, and the windowless drawing of a
''' report's plot (WriteRowEntries).
''' </summary>
Partial Module ScatterPlot3DConverter

    Partial Public Structure ScatterPlot3DType
        ''' <summary>
        ''' Every stored field at its default for plot sub type subType (ParseFields with text that
        ''' holds no settings). The nested records are read from empty text, which takes each
        ''' reader's short-record path; walls, strips, the 3D layout and the data limits get their
        ''' own defaults. Arrays are sized as ParseFields sizes them.
        ''' </summary>
        Friend Sub InitializeDefaults(ByVal subType As Integer)
            Me.Version = 0
            Me.NumItems = 0
            Me.NumLines = 0
            Me.NumSyms = 0
            Me.NumSymRefs = 0
            Me.PlotSubType = subType
            ChartSerializer.ParseAxisParams("", Me.AxisYFront)
            ChartSerializer.ParseAxisParams("", Me.AxisYBack)
            ChartSerializer.ParseAxisParams("", Me.AxisXFront)
            ChartSerializer.ParseAxisParams("", Me.AxisXBack)
            ChartSerializer.ParseAxisParams("", Me.AxisZ)
            ReDim Me.DataBar(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.DataLine(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.Wall(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.FillStrip(ConstantTable2.ConstantHashValue(12) - 1)
            For i As Integer = 0 To Me.DataBar.GetUpperBound(0)
                ChartSerializer.ReadBarStyle("", Me.DataBar(i))
                ChartSerializer.ParseLine("", Me.DataLine(i))
                Me.Wall(i).ApplyWallDefaults(PASS_2025.Enums._YesNo.Yes, Color.White)
            Next
            For i As Integer = 0 To Me.FillStrip.GetUpperBound(0)
                Me.FillStrip(i).ApplyWallDefaults(PASS_2025.Enums._YesNo.No, Color.White)
            Next
            Me.AutoHideWalls = PASS_2025.Enums._YesNo.Yes
            Me.LightingScheme = 0
            Me.UseCustomLightColor = PASS_2025.Enums._YesNo.No
            ChartSerializer.LoadFill("", Me.CustomLightColor)
            Me.Layout3D.ApplyLayoutDefaults(True)
            ChartSerializer.ParseTitleSettings("", Me.Labs)
            ChartSerializer.ReadLegend("", Me.Legend)
            ChartSerializer.ParsePlotSettings("", Me.PlotData)
            ChartSerializer.ParseSymbolGroups("", Me.Symbols)
            Me.ShowGradientFill = PASS_2025.Enums._YesNo.No
            Me.SurfaceColorType4Var = 0
            ChartSerializer.LoadFill("", Me.Custom4VarSurfaceFill)
            Me.GradientTransparency = 0
            Me.ShowSurfaceLines = PASS_2025.Enums._YesNo.Yes
            Me.SurfaceLineType = 0
            Me.SurfaceLineColorFromParent = PASS_2025.Enums._YesNo.No
            ChartSerializer.ParseLine("", Me.SurfaceLines)
            ChartSerializer.LoadGradient("", Me.GradientFill3Var)
            Me.SurfaceZonesType3Var = 0
            Me.NumZones3Var = 0
            Me.SmoothGradient3Var = PASS_2025.Enums._YesNo.No
            Me.Show3VarContourProjection = PASS_2025.Enums._YesNo.No
            Me.ContourProjectionType = 0
            Me.DataLimits.ApplyLimitMode(subType)
        End Sub
    End Structure

    ''' <summary>
    ''' Readies one axis of a 3D plot before the points are transformed (BuildPlot): the axis
    ''' learns its place (0 and 1 the front and back Y axes, 2 and 3 the back and front X axes, 5
    ''' the Z axis), its label arrays are allocated, and the user's limits (MinHold, MaxHold, when
    ''' numeric) become the plot limits MinPlot and MaxPlot; an unset limit is
    ''' ChartRenderer.NullValue, which TransformValue reads as no limit.
    ''' </summary>
    Public Sub InitializeAxis(ByVal whichAxis As Integer, ByRef axis As ChartModel.AxisParmsType)
        axis.WhichAxis = whichAxis
        axis.AllocateLabelArrays()
        axis.Ref.MinPlot = If(IsNumeric(axis.Ref.MinHold), CDbl(axis.Ref.MinHold), ChartRenderer.NullValue)
        axis.Ref.MaxPlot = If(IsNumeric(axis.Ref.MaxHold), CDbl(axis.Ref.MaxHold), ChartRenderer.NullValue)
    End Sub

    ''' <summary>
    ''' Draws the plot into MC's first chart (BuildPlot, after the axes are scaled and the labels
    ''' substituted): the 3D layout, walls and light model of S, then one point series per group
    ''' with the group's symbol and name, holding the rows of SP.XYZData whose three coordinates
    ''' pass TransformValue, as BuildPlot accepts them. xValues, yValues and surface receive the
    ''' accepted points from index 1 (surface(i, 0..2) = X, Y, Z). When S.MFName is given, the
    ''' picture of the chart is written there.
    ''' </summary>
    Public Sub DrawPlot(ByRef SP As ScatterPlot3DInType, ByRef S As ScatterPlot3DType, ByRef xValues() As Double, ByRef yValues() As Double, ByRef surface(,) As Double, ByRef MC As NChartControl)
        If MC.Charts.Count = 0 Then MC.Panels.Add(New NChart())
        Dim chart As NChart = MC.Charts(0)
        chart.Series.Clear()
        ChartStyler.ApplyLayout3D(0, S.Layout3D, chart)
        ChartStyler.ApplyChartWalls(S.AutoHideWalls, S.Wall, chart)
        ChartStyler.BuildLightModel(S.LightingScheme, S.UseCustomLightColor, S.CustomLightColor.SolidColor, chart.LightModel)
        Dim series(S.PlotData.NumGroups) As NPointSeries
        For g As Integer = 1 To S.PlotData.NumGroups
            series(g) = New NPointSeries()
            series(g).Name = S.Symbols.Group(g).Text
            ChartStyler.ApplyPointSeriesStyle(S.Symbols.Group(g), series(g))
            chart.Series.Add(series(g))
        Next
        Dim X, Y, Z As Double
        Dim IX, IY, IZ As Boolean
        Dim n As Integer = 0
        ReDim xValues(SP.Parameters.NumRows)
        ReDim yValues(SP.Parameters.NumRows)
        ReDim surface(SP.Parameters.NumRows, 2)
        For r As Integer = 1 To SP.Parameters.NumRows
            With SP.XYZData(r)
                PlotDrawingHelpers.TransformValue(.X, S.AxisXBack.Scale, S.AxisXFront.Ref.MinPlot, S.AxisXFront.Ref.MaxPlot, X, IX)
                PlotDrawingHelpers.TransformValue(.Y, S.AxisYFront.Scale, S.AxisYFront.Ref.MinPlot, S.AxisYFront.Ref.MaxPlot, Y, IY)
                PlotDrawingHelpers.TransformValue(.Z, S.AxisZ.Scale, S.AxisZ.Ref.MinPlot, S.AxisZ.Ref.MaxPlot, Z, IZ)
                If IX And IY And IZ Then
                    n = n + 1
                    xValues(n) = X
                    yValues(n) = Y
                    surface(n, 0) = X
                    surface(n, 1) = Y
                    surface(n, 2) = Z
                    If .Group >= 1 AndAlso .Group <= S.PlotData.NumGroups Then
                        series(.Group).XValues.Add(X)
                        series(.Group).Values.Add(Y)
                        series(.Group).ZValues.Add(Z)
                    End If
                End If
            End With
        Next
        S.PlotDrawn = True
        If Len(S.MFName) > 0 Then
            Using picture As Bitmap = MC.ToBitmap()
                picture.Save(S.MFName, Imaging.ImageFormat.Png)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Draws one 3D plot of a procedure's report without a window (the 3D counterpart of
    ''' PlotDrawingHelpers.RunPlotWorker): the settings are read from InString for SPL's sub type,
    ''' the data and parameters become the plot's input, and BuildPlot draws it into a chart
    ''' control of the plot's size, whose picture goes to SPL.MetaFileName.
    ''' </summary>
    Public Sub UseDataSets(ByRef SPL As ChartModel.SpInParmsType, ByRef XYZData() As ChartModel.PlotArrayType, ByRef InString As String)
        Dim plotIn As ScatterPlot3DInType
        Dim plot As ScatterPlot3DType
        plotIn.Parameters = SPL
        plotIn.InString = InString
        plotIn.XYZData = XYZData
        plot.PlotSubType = SPL.PlotSubType
        plot.ParseFields(InString)
        Using control As New NChartControl()
            control.Size = New Size(If(plot.PlotWidth > 0, plot.PlotWidth, 640), If(plot.PlotHeight > 0, plot.PlotHeight, 480))
            BuildPlot(plotIn, plot, control)
        End Using
    End Sub

End Module
