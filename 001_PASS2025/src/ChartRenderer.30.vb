Partial Module ChartRenderer

#Region "Boxplot Types 2"
Partial Structure BorderBoxPlotType2 : Implements ICloneable
    Dim N As Integer

    ''' <summary>
    ''' Copies every field. Each nested line, fill and end group is copied through its own Clone
    ''' instead of being assigned directly.
    ''' </summary>
    Friend Overloads Function Clone() As Object Implements ICloneable.Clone
        Dim Temp As New BorderBoxPlotType2
        Temp.Version = Version
        Temp.Active = Active
        Temp.BoxWidth = BoxWidth
        Temp.Fence = Fence.Clone
        Temp.FenceAddEnds = FenceAddEnds.Clone
        Temp.FenceColorSource = FenceColorSource
        Temp.BoxFill = BoxFill.Clone
        Temp.BoxFillColorSource = BoxFillColorSource
        Temp.BoxFillTransparency = BoxFillTransparency
        Temp.BoxFrame = BoxFrame.Clone
        Temp.BoxFrameAddEnds = BoxFrameAddEnds.Clone
        Temp.BoxFrameColorSource = BoxFrameColorSource
        Temp.GroupType = GroupType
        Temp.MarginBetween = MarginBetween
        Temp.MarginInside = MarginInside
        Temp.MarginOutside = MarginOutside
        Temp.Median = Median.Clone
        Temp.MedianAddEnds = MedianAddEnds.Clone
        Temp.MedianColorSource = MedianColorSource
        Temp.MultInnerFence = MultInnerFence
        Temp.MultOuterFence = MultOuterFence
        Temp.OutSize = OutSize
        Temp.OutSizeSev = OutSizeSev
        Temp.OutTransparency = OutTransparency
        Temp.OutTransparencySev = OutTransparencySev
        Temp.OutColor = OutColor
        Temp.OutColorSev = OutColorSev
        Temp.PlotFrame = PlotFrame.Clone
        Temp.PlotFrameAddEnds = PlotFrameAddEnds.Clone
        Temp.PlotFill = PlotFill.Clone
        Temp.PlotFillTransparency = PlotFillTransparency
        Temp.Position = Position
        Temp.ShowFence = ShowFence
        Temp.ShowBoxFill = ShowBoxFill
        Temp.ShowBoxFrame = ShowBoxFrame
        Temp.ShowMedian = ShowMedian
        Temp.ShowOutliers = ShowOutliers
        Temp.ShowOutliersSev = ShowOutliersSev
        Temp.ShowPlotFrame = ShowPlotFrame
        Temp.ShowPlotFill = ShowPlotFill
        Temp.VertHort = VertHort
        Temp.GroupStart = GroupStart
        Temp.N = N
        Temp.NumGroups = NumGroups
        Temp.NumGroupsActive = NumGroupsActive
        Temp.XMin = XMin
        Temp.XMax = XMax
        Temp.Bound1 = Bound1
        Temp.Bound2 = Bound2
        Temp.WhoOpenedMe = WhoOpenedMe
        Temp.BottomEdge = BottomEdge
        Temp.LeftEdge = LeftEdge
        Temp.RightEdge = RightEdge
        Temp.TopEdge = TopEdge
        Temp.BoxLeftOrTop = BoxLeftOrTop
        Temp.FrameLeftOrTop = FrameLeftOrTop
        Temp.FrameRightOrBottom = FrameRightOrBottom
        Temp.PercentileType = PercentileType
        Temp.FrameWidth = FrameWidth
        Temp.Space = Space
        Return Temp
    End Function

    ''' <summary>
    ''' Only a VertHortValue of 0 or 1 sets CX1 and CY1. Any other value leaves both at 0, and
    ''' VertHort still takes that value. The layout fields are not touched.
    ''' </summary>
    Friend Sub ResetDefaults(ByVal VertHortValue As Integer)
        Dim CX1 As Integer
        Dim CY1 As Integer
        ' The two settings are opposites: 0 gives CX1 = 1 and CY1 = 0, and 1 gives CX1 = 0 and CY1
        ' = 1. The median line gets CY1 while the fence and plot frame get CX1.
        If VertHortValue = 0 Then
            CX1 = 1
            CY1 = 0
        ElseIf VertHortValue = 1 Then
            CX1 = 0
            CY1 = 1
        End If

        Version = 0
        ShowBoxFill = 1
        ShowBoxFrame = 1
        PlotFillTransparency = 0
        ShowFence = 1
        Position = 1
        Active = 0
        ShowOutliers = 0
        ShowOutliersSev = 0
        FenceAddEnds.SetActive(0)
        BoxFill.Reset(Color.LightSalmon)
        MedianColorSource = 0
        BoxFillTransparency = 0
        ShowMedian = 1
        Dim TempColor As Color = Color.Black
        ' Colours are kept as ARGB integers. Opaque black, FF000000, becomes -16777216 as an
        ' Int32, so negative values are normal here.
        OutColor = CInt(TempColor.ToArgb)
        MedianAddEnds.SetActive(0)
        PlotFrame.SetLineGroups(1, CX1, 2, Color.Black)
        BoxFrameColorSource = 0
        GroupType = 0
        PlotFrameAddEnds.SetActive(0)
        PlotFill.Reset(Color.White)
        OutTransparencySev = 0
        BoxWidth = 64
        TempColor = Color.Black
        OutColorSev = CInt(TempColor.ToArgb)
        OutSizeSev = 24
        OutSize = 24
        OutTransparency = 0
        MarginBetween = 4
        ' With these defaults the outer multiplier, 3.0, is twice the inner one, 1.5.
        MultInnerFence = 1.5
        MarginInside = 4
        MarginOutside = 4
        ShowPlotFill = 1
        ShowPlotFrame = 1
        MultOuterFence = 3.0
        Median.SetLineGroups(1, CY1, 1, Color.Black)
        VertHort = VertHortValue
        Fence.SetLineGroups(1, CX1, 1, Color.Black)
        FenceColorSource = 1
        BoxFillColorSource = 1
        ' The box frame's second argument is the fixed value 2, not CX1 or CY1, so it does not
        ' change with VertHortValue.
        BoxFrame.SetLineGroups(1, 2, 1, Color.Black)
        BoxFrameAddEnds.SetActive(0)
    End Sub

    ''' <summary>
    ''' Fields are read in the exact order ToText writes them, so a field added to or moved in one
    ''' method must change in the other too.
    ''' </summary>
    Friend Sub Parse(ByVal STR As String)
        Dim t() As String = {StringTable.GetString(1349895)}
        Dim r As Integer = DelimitedTextParser.SelCase(STR, GlobalState.Puffs, t)
        ' When the split yields 68 pieces or fewer, the whole struct is reset with a VertHort
        ' value of 1 and nothing from the text is kept.
        If r <= 68 Then
            ResetDefaults(1)
            Return
        End If

        ' The index is raised before each read, so the first value comes from t(1) and t(0) is
        ' never read.
        Dim i As Integer = 0
        i += 1
        ' Only the 41 saved fields are restored here; the layout fields (N, NumGroups, XMin, XMax,
        ' the bounds and edges, FrameWidth, Space and so on) keep whatever they held before the
        ' call.
        Version = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        Active = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        Fence.ParseGroups(t(i))
        i += 1
        FenceAddEnds.ParseAddEnds(t(i))
        i += 1
        FenceColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        BoxFill.FromString(t(i))
        i += 1
        BoxFillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        BoxFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        BoxFrame.ParseGroups(t(i))
        i += 1
        BoxFrameAddEnds.ParseAddEnds(t(i))
        i += 1
        BoxFrameColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        MarginBetween = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        Median.ParseGroups(t(i))
        i += 1
        MedianAddEnds.ParseAddEnds(t(i))
        i += 1
        MedianColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ' The two multipliers are doubles, the only non-integer values in the line, and are
        ' written by ToText with the current culture's number format.
        MultInnerFence = CDbl(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        MultOuterFence = CDbl(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutColor = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutColorSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutSize = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutSizeSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        OutTransparencySev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        PlotFrame.ParseGroups(t(i))
        i += 1
        PlotFrameAddEnds.ParseAddEnds(t(i))
        i += 1
        PlotFill.FromString(t(i))
        i += 1
        PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        Position = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowFence = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowBoxFill = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowBoxFrame = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowMedian = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowOutliers = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowOutliersSev = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
        i += 1
        BoxWidth = CInt(ShapeDataIo.ParseNumericOrDefault(t(i)))
    End Sub

    ''' <summary>
    ''' Writes 41 values joined by GlobalState.Puffs, in the order Parse reads them. Nested groups
    ''' supply their own text through ToSettingString or Serialize. Layout fields that Parse does
    ''' not read are not written.
    ''' </summary>
    Friend Function ToText() As String
        Dim divider As String = GlobalState.Puffs
        Return Version.ToString & divider & Active.ToString & divider & Fence.ToSettingString & divider &
            FenceAddEnds.Serialize & divider & FenceColorSource.ToString & divider & BoxFill.Serialize & divider &
            BoxFillColorSource.ToString & divider & BoxFillTransparency.ToString & divider & BoxFrame.ToSettingString & divider &
            BoxFrameAddEnds.Serialize & divider & BoxFrameColorSource.ToString & divider & GroupType.ToString & divider &
            MarginBetween.ToString & divider & MarginInside.ToString & divider & MarginOutside.ToString & divider &
            Median.ToSettingString & divider & MedianAddEnds.Serialize & divider & MedianColorSource.ToString & divider &
            MultInnerFence.ToString & divider & MultOuterFence.ToString & divider & OutColor.ToString & divider &
            OutColorSev.ToString & divider & OutSize.ToString & divider & OutSizeSev.ToString & divider &
            OutTransparency.ToString & divider & OutTransparencySev.ToString & divider &
            PlotFrame.ToSettingString & divider & PlotFrameAddEnds.Serialize & divider &
            PlotFill.Serialize & divider & PlotFillTransparency.ToString & divider &
            Position.ToString & divider & ShowFence.ToString & divider &
            ShowBoxFill.ToString & divider & ShowBoxFrame.ToString & divider &
            ShowMedian.ToString & divider & ShowOutliers.ToString & divider &
            ShowOutliersSev.ToString & divider & ShowPlotFrame.ToString & divider &
            ShowPlotFill.ToString & divider & VertHort.ToString & divider & BoxWidth.ToString
    End Function

End Structure

<Serializable()> Partial Structure BorderDTraceType2 : Implements ICloneable
    ''' <summary>
    ''' Density trace settings for one chart border. It is marked Serializable, so runtime
    ''' serialization covers every field, including the layout fields after Width.
    ''' </summary>
    Dim Version As Integer
    Dim Active As Integer
    Dim DTFrame As LineGroupsStructure2
    Dim DTFrameAddEnds As LineAddEndsType2
    Dim DTFill As FillStructure2
    Dim DTFillTransparency As Integer
    Dim DTraceType As Integer
    Dim Faces As Integer
    Dim FillColorSource As Integer
    Dim LeftOrTop As Integer
    Dim LineColorSource As Integer
    Dim MarginInside As Integer
    Dim MarginOutside As Integer
    Dim NumCalcs As Integer
    Dim PcntData As Integer
    Dim PlotFrame As LineGroupsStructure2
    Dim PlotFrameAddEnds As LineAddEndsType2
    Dim PlotFill As FillStructure2
    Dim PlotFillTransparency As Integer
    Dim PolygonFillType As Integer
    Dim Position As Integer
    Dim ShowFrameBaseOnly As Integer
    Dim ShowDTFrame As Integer
    Dim ShowDTFill As Integer
    Dim ShowPlotFrame As Integer
    Dim ShowPlotFill As Integer
    Dim VertHort As Integer
    Dim Width As Integer
    Dim N As Integer
    Dim NumGroups As Integer
    Dim Bound1 As Integer
    Dim Bound2 As Integer
    Dim XMin As Double
    Dim XMax As Double
    Dim MaxCount As Integer
    Dim MaxCountX As Double
    Dim BottomEdge As Integer
    Dim LeftEdge As Integer
    Dim RightEdge As Integer
    Dim TopEdge As Integer

    ''' <summary>
    ''' Copies every field, with the nested frame, end and fill groups copied through their own
    ''' Clone.
    ''' </summary>
    Friend Overloads Function Clone() As Object Implements ICloneable.Clone
        Dim Temp As New BorderDTraceType2
        Temp.Version = Version
        Temp.Active = Active
        Temp.DTFrame = DTFrame.Clone
        Temp.DTFrameAddEnds = DTFrameAddEnds.Clone
        Temp.DTFill = DTFill.Clone
        Temp.DTFillTransparency = DTFillTransparency
        Temp.DTraceType = DTraceType
        Temp.Faces = Faces
        Temp.FillColorSource = FillColorSource
        Temp.LeftOrTop = LeftOrTop
        Temp.LineColorSource = LineColorSource
        Temp.MarginInside = MarginInside
        Temp.MarginOutside = MarginOutside
        Temp.NumCalcs = NumCalcs
        Temp.PcntData = PcntData
        Temp.PlotFrame = PlotFrame.Clone
        Temp.PlotFrameAddEnds = PlotFrameAddEnds.Clone
        Temp.PlotFill = PlotFill.Clone
        Temp.PlotFillTransparency = PlotFillTransparency
        Temp.PolygonFillType = PolygonFillType
        Temp.Position = Position
        Temp.ShowFrameBaseOnly = ShowFrameBaseOnly
        Temp.ShowDTFrame = ShowDTFrame
        Temp.ShowDTFill = ShowDTFill
        Temp.ShowPlotFrame = ShowPlotFrame
        Temp.ShowPlotFill = ShowPlotFill
        Temp.VertHort = VertHort
        Temp.Width = Width
        Temp.N = N
        Temp.NumGroups = NumGroups
        Temp.Bound1 = Bound1
        Temp.Bound2 = Bound2
        Temp.XMin = XMin
        Temp.XMax = XMax
        Temp.MaxCount = MaxCount
        Temp.MaxCountX = MaxCountX
        Temp.BottomEdge = BottomEdge
        Temp.LeftEdge = LeftEdge
        Temp.RightEdge = RightEdge
        Temp.TopEdge = TopEdge
        Return Temp
    End Function

    ''' <summary>
    ''' Only a VertHoriz of 0 or 1 sets LinearX1; 0 gives 1 and 1 gives 0. Any other value leaves it
    ''' at 0. The plot frame and the trace frame always receive the same value.
    ''' </summary>
    Friend Sub ResetDefaults(ByVal VertHoriz As Integer)
        Dim LinearX1 As Integer
        If VertHoriz = 0 Then
            LinearX1 = 1
        ElseIf VertHoriz = 1 Then
            LinearX1 = 0
        End If
        Version = 0
        PlotFrame.SetLineGroups(1, LinearX1, 2, Color.Black)
        PlotFrameAddEnds.SetActive(0)
        DTFrame.SetLineGroups(1, LinearX1, 2, Color.Black)
        DTFrameAddEnds.SetActive(0)
        ' The trace fill starts at a transparency of 89, while the plot fill starts at 0.
        DTFillTransparency = 89
        DTraceType = 0
        MarginInside = 4
        MarginOutside = 4
        ShowDTFill = 1
        ShowPlotFill = 1
        ShowFrameBaseOnly = 0
        ShowDTFrame = 1
        NumCalcs = 32
        PcntData = 107
        ShowPlotFrame = 1
        Width = 149
        VertHort = VertHoriz
        Faces = 1
        DTFill.Reset(Color.Orange)
        PlotFill.Reset(Color.White)
        PlotFillTransparency = 0
        PolygonFillType = 1
        FillColorSource = 1
        LineColorSource = 1
        Position = 1
        Active = 0
    End Sub
End Structure
#End Region

End Module
