' Rebuilds three chart settings records (plot layout, titles and page metadata) from
' comma-separated strings, filling the ChartModel structure passed in by reference. Each reader
' splits its input with DelimitedTextParser.parse and, when the result does not exceed a threshold
' taken from ConstantTable2, writes a fixed set of defaults and returns early. Otherwise it walks
' the split fields with a cursor, ICurrent, converting numbers through
' ShapeDataIo.ParseNumericOrDefault and handing nested values to LoadFill, ParseLineGroups and
' ReadTextLine. Field positions come purely from reading order, except where a Version field or an
' embedded count decides how many fields follow, so any writer of these strings must emit fields
' in exactly this sequence.
Option Strict Off
Option Explicit On

Partial Friend Module ChartSerializer
    ''' <summary>
    ''' Fills Pt from one plot record and returns nothing; every result is written into Pt. The
    ''' numbered fields run from Version at Temps(1) to Ylogscale at Temps(27), then an optional
    ''' Zlogscale, the axis ranges, the group variable list and the scale settings.
    ''' </summary>
    Public Sub ParsePlotSettings(ByRef xx As String, ByRef Pt As ChartModel.PlotDataType)
        Dim Temps() As String = {"commaparms"}
        Dim j As Integer
        Dim NT As Integer
        Dim ICurrent As Integer
        Dim temp As String
        ' The value returned by the split is compared with ConstantTable2.ConstantHashValue(4). At
        ' or below it, the record is treated as absent and every field gets a default instead of
        ' being parsed.
        If DelimitedTextParser.parse(xx, ",", Temps) <= ConstantTable2.ConstantHashValue(4) Then
            Pt.Version = 1
            Pt.BorderTop = ConstantTable2.ConstantHashValue(31)
            Pt.BorderBottom = ConstantTable2.ConstantHashValue(31)
            Pt.BorderLeft = ConstantTable2.ConstantHashValue(31)
            Pt.BorderRight = ConstantTable2.ConstantHashValue(31)
            Pt.DataWidth = ConstantTable2.ConstantHashValue(451)
            Pt.DataHeight = ConstantTable2.ConstantHashValue(451)
            Pt.GraphSizeHeight = ConstantTable2.ConstantHashValue(541)
            Pt.GraphSizeWidth = ConstantTable2.ConstantHashValue(3226)
            Pt.PlotType = 0
            Pt.Overlay = 0
            ' Alpha and the range, line, offset and shape fields take their defaults from
            ' ConstantKeyValue, while the border, size and count fields use ConstantHashValue.
            Pt.Alpha = ConstantTable2.ConstantKeyValue(55)
            Pt.N = ConstantTable2.ConstantHashValue(149)
            ' The same literal feeds LoadFill for both fills and ParseLineGroups for the frame, so
            ' a default frame and fills come from one text parsed by two different readers.
            temp = "0,255,255,255"
            LoadFill(temp, Pt.BackgroundFill)
            Pt.BackgroundTransparency = 0
            Pt.InteriorTransparency = 0
            Pt.ShowBackgroundFill = 1
            Pt.ShowBackgroundFrame = 0
            Pt.ShowInteriorFill = 1
            temp = "0,255,255,255"
            ParseLineGroups(temp, Pt.BackgroundFrame)
            temp = "0,255,255,255"
            LoadFill(temp, Pt.InteriorFill)
            Pt.NumPolys = 2
            Pt.NumConfLimits = ConstantTable2.ConstantHashValue(149)
            Pt.NumSplines = ConstantTable2.ConstantHashValue(149)
            Pt.SmoothSize = 1
            Pt.Xlogscale = 0
            Pt.Ylogscale = 0
            Pt.Zlogscale = 0
            Pt.XMin = ConstantTable2.ConstantKeyValue(5)
            Pt.XMax = ConstantTable2.ConstantKeyValue(5)
            Pt.YMin = ConstantTable2.ConstantKeyValue(5)
            Pt.YMax = ConstantTable2.ConstantKeyValue(5)
            Pt.ZMin = ConstantTable2.ConstantKeyValue(5)
            Pt.XMin = ConstantTable2.ConstantKeyValue(5)
            Pt.ZMax = ConstantTable2.ConstantKeyValue(5)
            Pt.ZMax = ConstantTable2.ConstantKeyValue(5)
            Pt.XAxisSet = 0
            Pt.YAxisSet = 0
            Pt.ZAxisSet = 0
            Pt.Line1Vert = ConstantTable2.ConstantKeyValue(5)
            Pt.Line2Vert = ConstantTable2.ConstantKeyValue(5)
            Pt.Line1Hort = ConstantTable2.ConstantKeyValue(5)
            Pt.Line2Hort = ConstantTable2.ConstantKeyValue(5)
            Pt.NumGroups = 0
            Pt.NumGroupVars = 0
            Pt.MaxGroupVars = 0
            ' With NumGroupVars at 0 the array gets a single slot, index 0, and the loop below
            ' sets it to 0, so the array exists even when there are no group variables.
            ReDim Pt.GroupVars(Pt.NumGroupVars)
            For NT = 0 To Pt.NumGroupVars
                Pt.GroupVars(NT) = 0
            Next NT
            Pt.DataLabelVar = 0
            Pt.RadiusVar = 0
            Pt.RadiusPctMin = 0
            Pt.RadiusPctMax = 0
            Pt.Xadd = ConstantTable2.ConstantKeyValue(5)
            Pt.Yadd = ConstantTable2.ConstantKeyValue(5)
            Pt.Xpower = 0
            Pt.Ypower = 0
            Pt.Xprobscale = 0
            Pt.Yprobscale = 0
            Pt.YProbshape = ConstantTable2.ConstantKeyValue(5)
            Pt.XProbShape = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' The cursor is incremented before every read, so the first field consumed is Temps(1) and
        ' Temps(0) is never read by this method.
        ICurrent = 0
        ICurrent = ICurrent + 1
        Pt.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' CInt rounds half values to the nearest even integer (2.5 becomes 2, 3.5 becomes 4) and
        ' throws OverflowException when the number is outside the Integer range.
        Pt.BorderTop = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.BorderBottom = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.BorderLeft = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.BorderRight = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' In the stored record DataHeight comes before DataWidth. Swapping these two reads would
        ' silently exchange the dimensions, because no field carries a name.
        Pt.DataHeight = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.DataWidth = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.GraphSizeHeight = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.GraphSizeWidth = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.PlotType = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Overlay = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' Alpha is stored without CInt, so any fractional part it holds is kept as far as its
        ' field type allows. The same holds for the ranges, reference lines, offsets and
        ' probability shapes below.
        Pt.Alpha = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.N = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowBackgroundFill = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowBackgroundFrame = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowInteriorFill = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' The frame comes before the background fill in the record. Each nested reader receives
        ' one whole field, so its own sub-format must not contain the comma used as the outer
        ' delimiter.
        ParseLineGroups(Temps(ICurrent), Pt.BackgroundFrame)
        ICurrent = ICurrent + 1
        LoadFill(Temps(ICurrent), Pt.BackgroundFill)
        ICurrent = ICurrent + 1
        Pt.BackgroundTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.InteriorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        LoadFill(Temps(ICurrent), Pt.InteriorFill)
        ICurrent = ICurrent + 1
        Pt.NumPolys = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.NumConfLimits = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.NumSplines = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.SmoothSize = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Xlogscale = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Ylogscale = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ' Zlogscale is read only when Version is above 0. For a version 0 record the field is not
        ' touched, keeping whatever Pt held, and XMin is read from Temps(28) instead of Temps(29).
        ' Every later position then moves down by one.
        If Pt.Version > 0 Then
            ICurrent = ICurrent + 1
            Pt.Zlogscale = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        End If
        ICurrent = ICurrent + 1
        Pt.XMin = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.XMax = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.YMin = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.YMax = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        ' ZMin and ZMax are read whatever the version, even though the Z log flag above may be
        ' skipped.
        Pt.ZMin = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.ZMax = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.XAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.YAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ZAxisSet = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Line1Vert = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.Line2Vert = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.Line1Hort = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.Line2Hort = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' NumGroupVars decides how many GroupVars entries follow MaxGroupVars. MaxGroupVars is
        ' stored but does not affect how many fields are consumed.
        Pt.NumGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.MaxGroupVars = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ' ReDim without Preserve discards any earlier GroupVars contents. Index 0 is left at its
        ' default value because the loop starts at 1.
        ReDim Pt.GroupVars(Pt.NumGroupVars)
        ' With NumGroupVars = 3 the array has slots 0 to 3, and three consecutive fields fill
        ' slots 1, 2 and 3.
        For j = 1 To Pt.NumGroupVars
            ICurrent = ICurrent + 1
            Pt.GroupVars(j) = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        Next j
        ' The position of DataLabelVar and of every field after it depends on both Version and
        ' NumGroupVars, so both must match what the writer used.
        ICurrent = ICurrent + 1
        Pt.DataLabelVar = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.RadiusVar = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.RadiusPctMin = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.RadiusPctMax = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Xadd = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.Yadd = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.Xpower = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Ypower = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Xprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Yprobscale = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.YProbshape = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
        ICurrent = ICurrent + 1
        Pt.XProbShape = ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent))
    End Sub

    ''' <summary>
    ''' Fills Pt from one titles record. The data-point label and the title pairs are read as text
    ''' lines, followed by a counted list of comments.
    ''' </summary>
    Public Sub ParseTitleSettings(ByRef xx As String, ByRef Pt As ChartModel.TitlesStructure)
        Dim Temps() As String = {"46"}
        Dim j As Integer
        Dim ICurrent As Integer
        Dim temp As String
        ' This uses the same threshold as the plot reader. A short or empty record leaves every
        ' title built from one default string.
        If DelimitedTextParser.parse(xx, ",", Temps) <= ConstantTable2.ConstantHashValue(4) Then
            Pt.Version = 1
            ' Every default title and the single default comment are built from the same
            ' StringTable entry.
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.DataPoint)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleLeft1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleLeft2)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleRight1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleRight2)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleBottom1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleBottom2)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleTop1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleTop2)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleDepth1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.TitleDepth2)
            ' The default holds exactly one comment, stored at index 1. Index 0 of Comments is
            ' never filled, matching the 1-based loop used for parsed records.
            Pt.NumComments = 1
            ReDim Pt.Comments(1)
            temp = StringTable.GetString(2661670)
            ReadTextLine(temp, Pt.Comments(1))
            Exit Sub
        End If
        ICurrent = 0
        ICurrent = ICurrent + 1
        Pt.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.DataPoint)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleLeft1)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleLeft2)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleRight1)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleRight2)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleBottom1)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleBottom2)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleTop1)
        ICurrent = ICurrent + 1
        ReadTextLine(Temps(ICurrent), Pt.TitleTop2)
        ' The two depth titles exist only when Version is above 0. For Version 1 the fields are
        ' Version at 1, DataPoint at 2, the eight side titles at 3 to 10, the depth titles at 11
        ' and 12 and NumComments at 13. For Version 0, NumComments is read from field 11 and
        ' TitleDepth1 and TitleDepth2 keep their previous values.
        If Pt.Version > 0 Then
            ICurrent = ICurrent + 1
            ReadTextLine(Temps(ICurrent), Pt.TitleDepth1)
            ICurrent = ICurrent + 1
            ReadTextLine(Temps(ICurrent), Pt.TitleDepth2)
        End If
        ICurrent = ICurrent + 1
        ' The comment count is taken from the record itself, so the number of fields consumed
        ' after it is whatever this value says.
        Pt.NumComments = CInt(ShapeDataIo.ParseNumericOrDefault(Temps(ICurrent)))
        ' ReDim clears earlier comments. With NumComments = 2 on a Version 1 record, the comments
        ' come from fields 14 and 15 and land in slots 1 and 2.
        ReDim Pt.Comments(Pt.NumComments)
        For j = 1 To Pt.NumComments
            ICurrent = ICurrent + 1
            ReadTextLine(Temps(ICurrent), Pt.Comments(j))
        Next j
    End Sub

    ''' <summary>
    ''' Fills Pt from one metadata record of axis positions, axis extensions, legend placement,
    ''' visibility flags and title slots, all converted to integers.
    ''' </summary>
    Public Sub ParseMetaSettings(ByRef xx As String, ByRef Pt As ChartModel.MetaType)
        Dim temps() As String = {"xadd"}
        Dim ICurrent As Integer
        ' The threshold key here is 86 rather than the 4 used by the other two readers. The
        ' default Version is 0 here, whereas the plot and titles defaults use 1.
        If DelimitedTextParser.parse(xx, ",", temps) <= ConstantTable2.ConstantHashValue(86) Then
            Pt.Version = 0
            Pt.AxisTop = 0
            Pt.AxisBottom = 0
            Pt.AxisLeft = 0
            Pt.AxisRight = 0
            ' The extension amounts default to 0 while their Active flags default to 1.
            Pt.ExtendXLeft = 0
            Pt.ExtendXRight = 0
            Pt.ExtendXLeftActive = 1
            Pt.ExtendXRightActive = 1
            Pt.ExtendYTop = 0
            Pt.ExtendYBottom = 0
            Pt.ExtendYBottom = 0
            Pt.ExtendYTopActive = 1
            Pt.ExtendYBottomActive = 1
            Pt.Bottom = 0
            Pt.LegendTop = 0
            Pt.LegendLeft = 0
            Pt.LegendLength = 0
            Pt.Placement = 0
            Pt.RightEdge = 0
            Pt.ShowAxisLeft = 0
            Pt.ShowAxisRight = 0
            Pt.ShowAxisTop = 0
            Pt.ShowAxisBottom = 0
            Pt.ShowLegend = 0
            Pt.TitleTop1 = 0
            Pt.TitleTop2 = 0
            Pt.TitleBottom1 = 0
            Pt.TitleBottom2 = 0
            Pt.TitleLeft1 = 0
            Pt.TitleLeft2 = 0
            Pt.TitleRight1 = 0
            Pt.TitleRight2 = 0
            Exit Sub
        End If
        ' This record has a fixed layout of 32 fields, Temps(1) to Temps(32). Version is read but
        ' not checked, so no field here is optional.
        ICurrent = 0
        ICurrent = ICurrent + 1
        Pt.Version = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.AxisTop = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.AxisBottom = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.AxisLeft = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.AxisRight = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendXLeft = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendXRight = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendXLeftActive = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendXRightActive = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendYTop = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendYBottom = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendYTopActive = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ExtendYBottomActive = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' Bottom, the legend fields, Placement and RightEdge occupy fields 14 to 19. Inserting a
        ' field anywhere shifts every later value, including the visibility flags and title slots.
        Pt.Bottom = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.LegendTop = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.LegendLeft = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.LegendLength = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.Placement = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.RightEdge = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' The four axis visibility flags are stored in the order left, right, top, bottom. This is
        ' not the top, bottom, left, right order used for the axis positions at fields 2 to 5.
        Pt.ShowAxisLeft = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowAxisRight = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowAxisTop = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowAxisBottom = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.ShowLegend = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        ' Unlike the titles record, these title entries are numbers converted with CInt, one per
        ' title slot, in the order top, bottom, left, right.
        Pt.TitleTop1 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleTop2 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleBottom1 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleBottom2 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleLeft1 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleLeft2 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleRight1 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
        ICurrent = ICurrent + 1
        Pt.TitleRight2 = CInt(ShapeDataIo.ParseNumericOrDefault(temps(ICurrent)))
    End Sub
End Module
