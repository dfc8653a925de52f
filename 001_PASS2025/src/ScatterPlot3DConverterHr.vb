' Holds the saved settings of a 3D scatter plot and converts them to and from one delimited text
' record. ParseFields splits the record and reads the fields in a fixed sequence: axes, bar
' styles, walls, lighting, fill strips, layout, titles, legend, plot data, lines, symbols, surface
' and contour options, and finally the data limits. Serialize writes the same members in the same
' sequence, so any change to one method must be made to the other. A record with too few fields is
' not partly read; the structure is reset to defaults instead. ScatterPlot3DInType bundles what a
' plot build consumes: the raw text, the parameter block and the point rows.
Partial Module ScatterPlot3DConverter
    <Serializable()> Partial Public Structure ScatterPlot3DType
        ''' <summary>
        ''' Serialize writes this first and ParseFields reads it from field 1. Nothing in this
        ''' structure branches on it, so every record is read with the same layout.
        ''' </summary>
        Dim Version As Integer
        Dim AxisXBack As ChartModel.AxisParmsType
        Dim AxisXFront As ChartModel.AxisParmsType
        Dim AxisYFront As ChartModel.AxisParmsType
        Dim AxisYBack As ChartModel.AxisParmsType
        Dim AxisZ As ChartModel.AxisParmsType
        ''' <summary>
        ''' ParseFields sizes DataBar, DataLine and Wall from ConstantTable2.ConstantHashValue(8).
        ''' Only six slots of each go through the record: 0, 1, 2, 5 and the slots given by
        ''' ConstantHashValue(12) and ConstantHashValue(7).
        ''' </summary>
        Dim DataBar() As ChartModel.BarType
        Dim DataLine() As ChartModel.LineType
        Dim DataLimits As ChartStyler.DataLimits3DType
        Dim Labs As ChartModel.TitlesStructure
        Dim Legend As ChartModel.LegendType
        ''' <summary>
        ''' MFName is not part of the text record; BuildPlot sets it from the metafile name in the
        ''' input parameters.
        ''' </summary>
        Dim MFName As String
        ''' <summary>
        ''' NumItems, NumLines, NumSyms and NumSymRefs are carried through the record as plain
        ''' integers, and nothing in this structure reads them otherwise.
        ''' </summary>
        Dim NumItems As Integer
        Dim NumLines As Integer
        Dim NumSyms As Integer
        Dim NumSymRefs As Integer
        ''' <summary>
        ''' Before drawing, BuildPlot fills in the NumGroups, N and three log-scale members of
        ''' PlotData.
        ''' </summary>
        Dim PlotData As ChartModel.PlotDataType
        Dim Wall() As ChartStyler.WallStructure
        Dim AutoHideWalls As PASS_2025.Enums._YesNo
        Dim LightingScheme As Integer
        Dim UseCustomLightColor As PASS_2025.Enums._YesNo
        Dim CustomLightColor As ChartModel.FillStructure
        ''' <summary>
        ''' ParseFields sizes FillStrip from ConstantHashValue(12), but only slots 0, 1 and 2 are
        ''' read and written.
        ''' </summary>
        Dim FillStrip() As ChartStyler.WallStructure
        Dim Layout3D As ChartStyler.Layout3DStructure
        Dim Symbols As ChartModel.SymbolGroupsStructure
        Dim ShowGradientFill As PASS_2025.Enums._YesNo
        Dim SurfaceColorType4Var As Integer
        Dim Custom4VarSurfaceFill As ChartModel.FillStructure
        Dim GradientTransparency As Integer
        Dim ShowSurfaceLines As PASS_2025.Enums._YesNo
        Dim SurfaceLineType As Integer
        Dim SurfaceLineColorFromParent As PASS_2025.Enums._YesNo
        Dim SurfaceLines As ChartModel.LineType
        Dim GradientFill3Var As ChartModel.GradientStructure
        Dim SurfaceZonesType3Var As Integer
        Dim NumZones3Var As Integer
        Dim SmoothGradient3Var As PASS_2025.Enums._YesNo
        Dim Show3VarContourProjection As PASS_2025.Enums._YesNo
        Dim ContourProjectionType As Integer
        ''' <summary>
        ''' PlotWidth, PlotHeight, PlotDrawn and PlotSubType are outside the text record, so
        ''' ParseFields leaves them unchanged. PlotSubType is the value passed to InitializeDefaults
        ''' when a record is too short.
        ''' </summary>
        Dim PlotWidth As Integer
        Dim PlotHeight As Integer
        Dim PlotDrawn As Boolean
        Dim PlotSubType As Integer

        ''' <summary>
        ''' Fills this structure from one record. Fields are taken strictly by position, so a record
        ''' written with another member order silently loads values into the wrong members.
        ''' </summary>
        Friend Sub ParseFields(ByVal text As String)
            ' delim starts as a one-entry array holding the separator text and is then read as the
            ' list of split fields. SplitFields must therefore return the fields through it.
            Dim v(0) As String
            v(0) = StringTable.GetText(2044894)
            Dim delim() As String = v
            ' If SplitFields reports no more fields than ConstantHashValue(4), the structure is
            ' reset to defaults for its current PlotSubType, and no field is read.
            If DelimitedTextParser.SplitFields(text, StringTable.GetText(2044880), delim) <= ConstantTable2.ConstantHashValue(4) Then
                InitializeDefaults(Me.PlotSubType)
                Exit Sub
            End If
            ' idx is incremented before every read, so field 0 is never used and Version comes
            ' from field 1.
            Dim idx As Integer = 0
            ' ReDim without Preserve allocates fresh arrays, so bars, lines and walls from an
            ' earlier load are cleared before the new values arrive.
            ReDim Me.DataBar(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.DataLine(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.Wall(ConstantTable2.ConstantHashValue(8) - 1)
            ReDim Me.FillStrip(ConstantTable2.ConstantHashValue(12) - 1)
            idx = idx + 1
            ' Each numeric field passes through ParseNumericOrDefault and is then narrowed with
            ' CInt. CInt rounds to the nearest integer and sends halves to the even one, so 2.5
            ' becomes 2.
            Me.Version = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.NumItems = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.NumLines = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.NumSyms = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.NumSymRefs = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            ' The axes are read in the order Y front, Y back, X front, X back, Z, which is not
            ' their declaration order. Serialize uses the same order.
            ChartSerializer.ParseAxisParams(delim(idx), Me.AxisYFront)
            idx = idx + 1
            ChartSerializer.ParseAxisParams(delim(idx), Me.AxisYBack)
            idx = idx + 1
            ChartSerializer.ParseAxisParams(delim(idx), Me.AxisXFront)
            idx = idx + 1
            ChartSerializer.ParseAxisParams(delim(idx), Me.AxisXBack)
            idx = idx + 1
            ChartSerializer.ParseAxisParams(delim(idx), Me.AxisZ)
            idx = idx + 1
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(0))
            idx = idx + 1
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(1))
            idx = idx + 1
            ' In the record the bar slots appear in the order 0, 1, ConstantHashValue(12), 2,
            ' ConstantHashValue(7), 5. The wall and line blocks below repeat exactly this order.
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(ConstantTable2.ConstantHashValue(12)))
            idx = idx + 1
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(2))
            idx = idx + 1
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(ConstantTable2.ConstantHashValue(7)))
            idx = idx + 1
            ChartSerializer.ReadBarStyle(delim(idx), Me.DataBar(5))
            idx = idx + 1
            ' Yes/no options are stored as their integer value and turned back into the enum with
            ' CType, so the number in the field is taken as is.
            Me.AutoHideWalls = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            ' Walls, fill strips, Layout3D and DataLimits parse themselves through their own
            ' ParseFromString. Axes, bars, fills, lines, titles, legend, plot data and symbols go
            ' through ChartSerializer helpers.
            Me.Wall(0).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Wall(1).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Wall(ConstantTable2.ConstantHashValue(12)).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Wall(2).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Wall(ConstantTable2.ConstantHashValue(7)).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Wall(5).ParseFromString(delim(idx))
            idx = idx + 1
            Me.LightingScheme = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.UseCustomLightColor = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            ChartSerializer.LoadFill(delim(idx), Me.CustomLightColor)
            idx = idx + 1
            Me.FillStrip(0).ParseFromString(delim(idx))
            idx = idx + 1
            Me.FillStrip(1).ParseFromString(delim(idx))
            idx = idx + 1
            Me.FillStrip(2).ParseFromString(delim(idx))
            idx = idx + 1
            Me.Layout3D.ParseFromString(delim(idx))
            idx = idx + 1
            ChartSerializer.ParseTitleSettings(delim(idx), Me.Labs)
            idx = idx + 1
            ChartSerializer.ReadLegend(delim(idx), Me.Legend)
            idx = idx + 1
            ChartSerializer.ParsePlotSettings(delim(idx), Me.PlotData)
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(0))
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(1))
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(ConstantTable2.ConstantHashValue(12)))
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(2))
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(ConstantTable2.ConstantHashValue(7)))
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.DataLine(5))
            idx = idx + 1
            ' From here on the fields hold surface, gradient and contour options. They end with
            ' the data limits that FillPlotData uses to lay out generated rows.
            ChartSerializer.ParseSymbolGroups(delim(idx), Me.Symbols)
            idx = idx + 1
            Me.ShowGradientFill = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            Me.SurfaceColorType4Var = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            ChartSerializer.LoadFill(delim(idx), Me.Custom4VarSurfaceFill)
            idx = idx + 1
            Me.GradientTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.ShowSurfaceLines = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            Me.SurfaceLineType = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.SurfaceLineColorFromParent = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            ChartSerializer.ParseLine(delim(idx), Me.SurfaceLines)
            idx = idx + 1
            ChartSerializer.LoadGradient(delim(idx), Me.GradientFill3Var)
            idx = idx + 1
            Me.SurfaceZonesType3Var = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.NumZones3Var = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            Me.SmoothGradient3Var = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            Me.Show3VarContourProjection = CType(ShapeDataIo.ParseNumericOrDefault(delim(idx)), PASS_2025.Enums._YesNo)
            idx = idx + 1
            Me.ContourProjectionType = CInt(ShapeDataIo.ParseNumericOrDefault(delim(idx)))
            idx = idx + 1
            ' DataLimits is the last field read, so any later fields in the record are ignored.
            Me.DataLimits.ParseFromString(delim(idx))
        End Sub
        ''' <summary>
        ''' Joins each value with the separator text, with no separator before the first value or
        ''' after the last. Enums are written as integers and nested structures use their own
        ''' serializers. The member order must stay identical to ParseFields.
        ''' </summary>
        Friend Function Serialize() As String
            Dim seperator As String = StringTable.GetText(2034702)
            Return Me.Version.ToString + seperator +
                Me.NumItems.ToString + seperator +
                Me.NumLines.ToString + seperator +
                Me.NumSyms.ToString + seperator +
                Me.NumSymRefs.ToString + seperator +
                ChartSerializer.SerializeAxisParms(Me.AxisYFront) + seperator +
                ChartSerializer.SerializeAxisParms(Me.AxisYBack) + seperator +
                ChartSerializer.SerializeAxisParms(Me.AxisXFront) + seperator +
                ChartSerializer.SerializeAxisParms(Me.AxisXBack) + seperator +
                ChartSerializer.SerializeAxisParms(Me.AxisZ) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(0)) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(1)) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(ConstantTable2.ConstantHashValue(12))) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(2)) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(ConstantTable2.ConstantHashValue(7))) + seperator +
                ChartSerializer.SerializeBar(Me.DataBar(5)) + seperator +
                CType(Me.AutoHideWalls, Integer).ToString + seperator +
                Me.Wall(0).Serialize + seperator +
                Me.Wall(1).Serialize + seperator +
                Me.Wall(ConstantTable2.ConstantHashValue(12)).Serialize + seperator +
                Me.Wall(2).Serialize + seperator +
                Me.Wall(ConstantTable2.ConstantHashValue(7)).Serialize + seperator +
                Me.Wall(5).Serialize + seperator +
                Me.LightingScheme.ToString + seperator +
                CInt(Me.UseCustomLightColor).ToString + seperator +
                ChartSerializer.SerializeFill(Me.CustomLightColor) + seperator +
                Me.FillStrip(0).Serialize + seperator +
                Me.FillStrip(1).Serialize + seperator +
                Me.FillStrip(2).Serialize + seperator +
                Me.Layout3D.Serialize + seperator +
                ChartSerializer.FormatTitles(Me.Labs) + seperator +
                ChartSerializer.SerializeLegend(Me.Legend) + seperator +
                ChartSerializer.SerializePlotData(Me.PlotData) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(0)) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(1)) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(ConstantTable2.ConstantHashValue(12))) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(2)) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(ConstantTable2.ConstantHashValue(7))) + seperator +
                ChartSerializer.SerializeLine(Me.DataLine(5)) + seperator +
                ChartSerializer.FormatSymbolGroups(Me.Symbols) + seperator +
                CInt(Me.ShowGradientFill).ToString + seperator +
                Me.SurfaceColorType4Var.ToString + seperator +
                ChartSerializer.SerializeFill(Me.Custom4VarSurfaceFill) + seperator +
                Me.GradientTransparency.ToString + seperator +
                CInt(Me.ShowSurfaceLines).ToString + seperator +
                Me.SurfaceLineType.ToString + seperator +
                CInt(Me.SurfaceLineColorFromParent).ToString + seperator +
                ChartSerializer.SerializeLine(Me.SurfaceLines) + seperator +
                ChartSerializer.SerializeGradient(Me.GradientFill3Var) + seperator +
                Me.SurfaceZonesType3Var.ToString + seperator +
                Me.NumZones3Var.ToString + seperator +
                CInt(Me.SmoothGradient3Var).ToString + seperator +
                CInt(Me.Show3VarContourProjection).ToString + seperator +
                Me.ContourProjectionType.ToString + seperator +
                Me.DataLimits.Serialize
        End Function
    End Structure
    ''' <summary>
    ''' Input for BuildPlot. Parameters supplies NumRows, NumGroups, the group names and the
    ''' metafile name. XYZData holds the rows, which BuildPlot and FillPlotData use from index 1 to
    ''' NumRows.
    ''' </summary>
    <Serializable()> Public Structure ScatterPlot3DInType
        Dim Version As Integer
        Dim InString As String
        Dim Parameters As ChartModel.SpInParmsType
        Dim XYZData() As ChartModel.PlotArrayType
    End Structure
End Module
