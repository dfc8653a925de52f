Option Strict Off
Option Explicit On

''' <summary>
''' Range tests the reference-line drawing of ChartRenderer calls but no piece of the module holds.
''' ConstantKeyValue(9) is the value TransformAxisValue gives for a value a log axis cannot show;
''' the drawing code skips it.
''' </summary>
Partial Module ChartRenderer

    ''' <summary>True when any of the four transformed line ends is the skip value.</summary>
    Friend Function IsLineOutOfRange(ByVal xStart As Double, ByVal xEnd As Double, ByVal yStart As Double, ByVal yEnd As Double) As Boolean
        Dim skip As Double = ConstantTable2.ConstantKeyValue(9)
        Return xStart = skip OrElse xEnd = skip OrElse yStart = skip OrElse yEnd = skip
    End Function

    ''' <summary>True when an axis range cannot carry a line: a bound is the skip value or low is not below high.</summary>
    Friend Function IsInvalidRange(ByVal low As Double, ByVal high As Double) As Boolean
        Dim skip As Double = ConstantTable2.ConstantKeyValue(9)
        Return low = skip OrElse high = skip OrElse Not (low < high)
    End Function

    ''' <summary>True when value is the skip value or lies outside rangeMin..rangeMax (either order).</summary>
    Friend Function IsOutsideRange(ByVal value As Double, ByVal rangeMin As Double, ByVal rangeMax As Double) As Boolean
        If value = ConstantTable2.ConstantKeyValue(9) Then Return True
        Return value < Math.Min(rangeMin, rangeMax) OrElse value > Math.Max(rangeMin, rangeMax)
    End Function

    ''' <summary>
    ''' Shows the current line of a line-groups setting on its split button: a line sample drawn
    ''' like ApplyFillPreset's fill preview (the button height less a scaled margin, framed in
    ''' light gray).
    ''' </summary>
    Public Sub ApplyLineGroupsPreset(ByVal Mode As Integer, ByRef dr As GALVITRO2.SplitButton, ByRef lines As ChartModel.LineGroupsStructure)
        Dim Hgt As Integer = dr.Height - MeasureHelper.ScaleValue(14, 0)
        Dim Wdth As Integer = dr.Width - MeasureHelper.ScaleValue(28, 0)
        Dim line As Object = Nothing
        If lines.Group IsNot Nothing AndAlso lines.GroupIndex <= lines.Group.GetUpperBound(0) Then line = lines.Group(lines.GroupIndex)
        ButtonImages.DrawSegmentImage(Wdth, Hgt, 2, Color.LightGray, Mode, line, dr.Image)
    End Sub

#Region "Presets and settings"

    ''' <summary>
    ''' A fill just copied from the preset tables (ApplyFillPreset) is marked as set up, the
    ''' state a fill has once a user has chosen it.
    ''' </summary>
    Friend Sub FillType(ByRef fill As FillStructure)
        fill.Initialized = True
    End Sub

    ''' <summary>
    ''' A symbol just copied from the preset tables (LoadSymbolDefault) takes the current symbol
    ''' radius, as ApplyStyle gives every styled symbol.
    ''' </summary>
    Friend Sub SymbolType(ByRef symbol As SymbolStructure)
        symbol.Radius = GlobalState.SymbolRadius
    End Sub

    ''' <summary>
    ''' Reads one saved symbol (section and key as ApplyFillSetting reads a fill). A missing or
    ''' unreadable record leaves the symbol as it is.
    ''' </summary>
    Public Sub FormatSymbolEntry(ByRef aSection As String, ByRef aKey As String, ByRef aSymbol As SymbolStructure)
        Try
            aSymbol.ParseSymbol(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), aSection, aKey, aSymbol.SerializeSymbol()))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Reads one saved gradient the same way; a missing record leaves it as it is.</summary>
    Public Sub qya(ByRef aSection As String, ByRef aKey As String, ByRef aGradient As GradientStructure)
        Try
            aGradient.ParseGradient(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), aSection, aKey, aGradient.ToSettingString()))
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Windows"

    ''' <summary>Puts a stored splitter distance back on its container (WindowHelpers.ApplySplitterDistance).</summary>
    Public Sub qsm(ByVal distance As Integer, ByVal container As SplitContainer)
        WindowHelpers.ApplySplitterDistance(distance, container)
    End Sub

    ''' <summary>The notes splitter of the tick-label window: the same stored-distance routine.</summary>
    Public Sub ResetAndRedrawTextControl(ByVal distance As Integer, ByVal container As SplitContainer)
        WindowHelpers.ApplySplitterDistance(distance, container)
    End Sub

    ''' <summary>
    ''' The plot window's close button pressed with the pop-up button (or its key): when showPanel
    ''' is set the curved options panel pops up, or closes when it is already up; the footer and
    ''' the lower panel of the splitter show while the options panel is closed.
    ''' </summary>
    Public Sub PVBControlCheckPopUpMouseDown(ByVal showPanel As Boolean, ByVal button As Control, ByVal panel As Control, ByVal footer As Control, ByVal container As SplitContainer)
        If Not showPanel Then Exit Sub
        panel.Visible = Not panel.Visible
        If panel.Visible Then panel.BringToFront()
        footer.Visible = Not panel.Visible
        container.Panel2Collapsed = panel.Visible
        button.Focus()
    End Sub

    ''' <summary>
    ''' The auto-scale check of the plot window: checked, the plot picture is scaled to fit the
    ''' box; unchecked, it is shown at its own size. The picture is redrawn.
    ''' </summary>
    Public Sub PvbPlotObjectUpdate(ByVal autoScale As Boolean, ByVal picture As PictureBox, ByVal mode As Integer)
        picture.SizeMode = If(autoScale, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal)
        picture.Invalidate()
    End Sub

#End Region

#Region "Line and area drawing"

    ''' <summary>
    ''' Frames the rectangle between the two x and the two y edges (either order) with one line:
    ''' the pen LayoutLineWithCaps makes for the box (style 5).
    ''' </summary>
    Friend Sub qsr(ByVal line As LineStructure, ByVal x1 As Integer, ByVal x2 As Integer, ByVal y1 As Integer, ByVal y2 As Integer, ByRef g As Graphics)
        Dim points As LinePointsStructure
        Dim framePen As Pen = New Pen(Color.Black, 0)
        points.BX1 = Math.Min(x1, x2) : points.BX2 = Math.Max(x1, x2)
        points.BY1 = Math.Min(y1, y2) : points.BY2 = Math.Max(y1, y2)
        points.X1 = points.BX1 : points.X2 = points.BX2
        points.Y1 = points.BY1 : points.Y2 = points.BY2
        framePen.Dispose()
        LayoutLineWithCaps(5, line, points, framePen)
        g.DrawRectangle(framePen, points.BX1, points.BY1, points.BX2 - points.BX1, points.BY2 - points.BY1)
        framePen.Dispose()
    End Sub

    ''' <summary>
    ''' Outlines the points of a trace with line group 0 of lines at the given transparency: fill
    ''' type 0 straight segments, 1 a smooth curve (as FillSymbolArea fills them). The line is
    ''' left open, so the base is not stroked.
    ''' </summary>
    Friend Sub DrawLinePolygon(ByVal fillType As Integer, ByVal transparency As Integer, ByVal lines As LineGroupsStructure, ByVal count As Integer, ByVal points() As Point, ByVal range As ChartModel.XYMinMaxType, ByRef g As Graphics)
        If points Is Nothing OrElse points.Length < 2 Then Exit Sub
        Dim line As LineStructure = GetDefaultLineGroup(lines)
        line.Transparency = transparency
        Dim box As LinePointsStructure
        box.BX1 = CSng(range.XMin) : box.BX2 = CSng(range.XMax)
        box.BY1 = CSng(range.YMin) : box.BY2 = CSng(range.YMax)
        box.X1 = box.BX1 : box.X2 = box.BX2
        box.Y1 = box.BY1 : box.Y2 = box.BY2
        Dim outline As Pen = New Pen(Color.Black, 0)
        outline.Dispose()
        LayoutLineWithCaps(5, line, box, outline)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Select Case fillType
            Case 0
                g.DrawLines(outline, points)
            Case 1
                g.DrawCurve(outline, points)
        End Select
        outline.Dispose()
    End Sub

    ''' <summary>
    ''' Turns the data points x(1 To count), y(1 To count) into screen points through the plot's
    ''' axis slopes and intercepts. A point with the skip value (ConstantKeyValue(9)) in either
    ''' coordinate ends the current piece, so items gets one PointBuffer (from Items(1)) per
    ''' unbroken run, each sized to its points, with its own extent in Range2; MinMax is the
    ''' extent of all. When xmin &lt; xmax and ymin &lt; ymax the values are first held inside
    ''' that range; all four 0 (DrawMetaSeries) keep them as they are.
    ''' </summary>
    Friend Sub DrawMetaSeriesRange(ByVal count As Integer, ByVal x() As Double, ByVal y() As Double, ByVal xmin As Double, ByVal xmax As Double, ByVal ymin As Double, ByVal ymax As Double, ByVal meta As MetaType, ByRef items As ItemSet)
        Dim skip As Double = ConstantTable2.ConstantKeyValue(9)
        Dim limit As Boolean = xmin < xmax AndAlso ymin < ymax
        Dim run As New List(Of Point)
        items.ItemCount = 0
        ReDim items.Items(0)
        items.MinMax = New ChartModel.XYMinMaxType
        For k As Integer = 1 To count
            If x(k) = skip OrElse y(k) = skip Then
                AddSeriesRun(run, items)
                Continue For
            End If
            Dim xv As Double = x(k)
            Dim yv As Double = y(k)
            If limit Then
                xv = Math.Min(Math.Max(xv, xmin), xmax)
                yv = Math.Min(Math.Max(yv, ymin), ymax)
            End If
            Dim px As Integer = CInt(xv * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
            Dim py As Integer = CInt(yv * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
            run.Add(New Point(px, py))
            PlotDrawing.UpdateMinMaxBounds(px, py, items.MinMax)
        Next
        AddSeriesRun(run, items)
    End Sub

    ''' <summary>Closes one run of DrawMetaSeriesRange into the next item and empties it.</summary>
    Private Sub AddSeriesRun(ByVal run As List(Of Point), ByRef items As ItemSet)
        If run.Count = 0 Then Exit Sub
        items.ItemCount += 1
        ReDim Preserve items.Items(items.ItemCount)
        With items.Items(items.ItemCount)
            .Points = run.ToArray()
            .PointStride = run.Count
            .PointCount = run.Count
            .Range2 = New ChartModel.XYMinMaxType
            For Each p As Point In run
                PlotDrawing.UpdateMinMaxBounds(p.X, p.Y, .Range2)
            Next
        End With
        run.Clear()
    End Sub

    ''' <summary>
    ''' Fills the closed outline x(1 To count), y(1 To count) (FillBetweenSeries: the upper line,
    ''' then the lower line backwards) with the fill format, held inside xmin..xmax, ymin..ymax.
    ''' </summary>
    Friend Sub FillClosedShape(ByVal count As Integer, ByVal x() As Double, ByVal y() As Double, ByVal xmin As Double, ByVal xmax As Double, ByVal ymin As Double, ByVal ymax As Double, ByVal fm As FillFormatStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)
        Dim np As ItemSet
        DrawMetaSeriesRange(count, x, y, xmin, xmax, ymin, ymax, m2, np)
        For z As Integer = 1 To np.ItemCount
            With np.Items(z)
                If .PointStride > 2 Then FillSymbolArea(0, fm.Transparency, fm.Fill, .PointStride - 1, .Points, .Range2, g1)
            End With
        Next
    End Sub

#End Region

#Region "Border plots"

    ''' <summary>
    ''' The dot plot along an axis border: each value (data(order(j)), group groups(j), in sorted
    ''' order) is a dot of DotSize across, placed on the data axis between Bound1 and Bound2 and
    ''' stacked away from the base edge when dots would overlap. The band is LeftOrTop .. LeftOrTop
    ''' + Width across the axis; its fill and frame are drawn as for the other border plots. Dot
    ''' colour: DotFill, or with DotColorSource 1 the symbol fill of the point's group.
    ''' </summary>
    Public Sub DrawDotPlot(ByVal plot As BorderDotPlotType, ByVal meta As MetaType, ByVal data() As Double, ByVal order() As Integer, ByVal groups() As Integer, ByVal symbols As SymbolGroupsStructure, ByRef g As Graphics)
        Dim vertical As Boolean = plot.VertHort = 0
        Dim bandStart As Integer = plot.LeftOrTop
        Dim bandEnd As Integer = plot.LeftOrTop + NumericHelpers.MaxIntValue(plot.Width, 1)
        If vertical Then
            plot.LeftEdge = bandStart : plot.RightEdge = bandEnd
            plot.TopEdge = plot.Bound1 : plot.BottomEdge = plot.Bound2
        Else
            plot.TopEdge = bandStart : plot.BottomEdge = bandEnd
            plot.LeftEdge = plot.Bound1 : plot.RightEdge = plot.Bound2
        End If
        If plot.ShowFill <> 0 Then FillGradientRectangle(plot.FillTransparency, plot.Fill, plot.LeftEdge, plot.RightEdge, plot.TopEdge, plot.BottomEdge, g)

        Dim range As Double = plot.XMax - plot.XMin
        If plot.N >= 1 AndAlso range <> 0 Then
            Dim span As Double = Math.Abs(plot.Bound2 - plot.Bound1)
            Dim size As Integer = NumericHelpers.MaxIntValue(plot.DotSize, 1)
            Dim lastPos As Double = Double.NaN
            Dim stack As Integer = 0
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For j As Integer = 1 To plot.N
                Dim value As Double = data(order(j))
                ' The data axis runs up from Bound2 on a vertical border, right from Bound1 on a
                ' horizontal one.
                Dim pos As Double
                If vertical Then
                    pos = plot.Bound2 - (value - plot.XMin) / range * span
                Else
                    pos = plot.Bound1 + (value - plot.XMin) / range * span
                End If
                If Not Double.IsNaN(lastPos) AndAlso Math.Abs(pos - lastPos) < size Then
                    stack += 1
                Else
                    stack = 0
                    lastPos = pos
                End If
                Dim across As Integer = bandStart + stack * size
                Dim dotFill As FillStructure
                If plot.DotColorSource = 1 Then
                    dotFill = CType(SelectSymbol(groups(j), symbols).Fill.Clone, FillStructure)
                Else
                    dotFill = CType(plot.DotFill.Clone, FillStructure)
                End If
                Dim box As RectangleF
                If vertical Then
                    box = New RectangleF(across, CSng(pos - size / 2), size, size)
                Else
                    box = New RectangleF(CSng(pos - size / 2), across, size, size)
                End If
                dotFill.Bounds = box
                Dim dotBrush As Brush = Nothing
                CreateBrush(PlotDrawingHelpers.TransparencyToAlpha(plot.DotTransparency), ConstantTable2.ConstantHashValue(1), dotFill, dotBrush)
                g.FillEllipse(dotBrush, box)
                dotBrush.Dispose()
            Next
        End If

        If plot.ShowFrame <> 0 Then DrawLineGroups(plot.Frame, plot.LeftEdge, plot.RightEdge, plot.TopEdge, plot.BottomEdge, g)
    End Sub

    ''' <summary>
    ''' The bins of a border histogram. NumBars gives the number of bins (blank or not a number:
    ''' Sturges' rule, 1 + log2 N); they split XMin..XMax evenly. stats(group, bin) holds the
    ''' bounds, midpoint, count and running totals; group 0 counts every value, groups 1 To
    ''' NumGroups the values of each group (groups(j) is the group of sorted value j, data(order(j))).
    ''' NumBins, BinWidth, MaxCount and MaxCountX (the midpoint of the fullest bin) are set on
    ''' histo; MaxCount is taken over group 0 when no group is active, else over groups 1 and up.
    ''' </summary>
    Friend Sub qzo(ByRef histo As BorderHistoType, ByVal data() As Double, ByVal order() As Integer, ByVal groups() As Integer, ByRef stats(,) As BinDataType2)
        Dim bins As Integer
        If IsNumeric(histo.NumBars) Then bins = CInt(histo.NumBars)
        If bins < 1 Then bins = CInt(Math.Ceiling(1 + Math.Log(Math.Max(histo.N, 1)) / Math.Log(2)))
        histo.NumBins = bins
        histo.BinWidth = (histo.XMax - histo.XMin) / bins
        Dim groupCount As Integer = Math.Max(histo.NumGroups, 0)
        ReDim stats(groupCount, bins)
        For grp As Integer = 0 To groupCount
            For k As Integer = 1 To bins
                stats(grp, k).Lower = histo.XMin + (k - 1) * histo.BinWidth
                stats(grp, k).Upper = histo.XMin + k * histo.BinWidth
                stats(grp, k).Midpoint = (stats(grp, k).Lower + stats(grp, k).Upper) / 2
            Next
        Next
        For j As Integer = 1 To histo.N
            Dim value As Double = data(order(j))
            If value < histo.XMin OrElse value > histo.XMax Then Continue For
            Dim k As Integer = If(histo.BinWidth = 0, 1, CInt(Math.Floor((value - histo.XMin) / histo.BinWidth)) + 1)
            If k > bins Then k = bins
            If k < 1 Then k = 1
            stats(0, k).Count += 1
            Dim grp As Integer = groups(j)
            If grp >= 1 AndAlso grp <= groupCount Then stats(grp, k).Count += 1
        Next
        histo.MaxCount = 0
        Dim firstGroup As Integer = If(histo.NumGroupsActive = 0, 0, 1)
        Dim lastGroup As Integer = If(histo.NumGroupsActive = 0, 0, groupCount)
        For grp As Integer = 0 To groupCount
            Dim cum As Double = 0
            For k As Integer = 1 To bins
                cum += stats(grp, k).Count
                stats(grp, k).Cum = cum
                stats(grp, k).GroupCumBefore = If(grp = 0, 0, stats(grp - 1, k).GroupCum)
                stats(grp, k).GroupCum = stats(grp, k).GroupCumBefore + If(grp = 0, 0, stats(grp, k).Count)
                If grp >= firstGroup AndAlso grp <= lastGroup AndAlso stats(grp, k).Count > histo.MaxCount Then
                    histo.MaxCount = CInt(stats(grp, k).Count)
                    histo.MaxCountX = stats(grp, k).Midpoint
                End If
            Next
        Next
    End Sub

#End Region

#Region "Legend"

    ''' <summary>
    ''' Lays the legend entries out in columns (the other orientation of LayoutLegend, which fills
    ''' rows): NumColumns + extraColumns columns (1 + extraColumns when NumColumns is 0), at most
    ''' one per entry; entries run down a column before the next column starts. Each entry's
    ''' Vert, HortSymbol and HortText are set as LayoutLegend sets them, and Width and Height of
    ''' the legend include the inside margins and the title.
    ''' </summary>
    Public Sub LegendInfoSub(ByVal extraColumns As Integer, ByRef leg As LegendType, ByRef legD As LegendTempType)
        Dim n As Integer = leg.NumEntries
        Dim columns As Integer = If(leg.NumColumns = 0, 1, leg.NumColumns) + extraColumns
        columns = Math.Max(1, Math.Min(columns, Math.Max(n, 1)))
        Dim rows As Integer = Math.Max(1, CInt(Math.Ceiling(n / columns)))
        legD.NumColumns = columns
        legD.MaxRows = rows
        ReDim legD.MaxSymWidth(columns)
        ReDim legD.MaxTextWidth(columns)
        ReDim legD.MaxTitleWidth(columns)
        ReDim legD.CumHort(columns)
        ReDim legD.MaxColHeight(columns)
        ReDim legD.RowsThisColumn(columns)

        For e As Integer = 1 To n
            Dim c As Integer = (e - 1) \ rows + 1
            With leg.Entry(e)
                legD.RowsThisColumn(c) += 1
                If .WidthSymbol > legD.MaxSymWidth(c) Then legD.MaxSymWidth(c) = .WidthSymbol
                If .WidthText > legD.MaxTextWidth(c) Then legD.MaxTextWidth(c) = .WidthText
                If .TitleWidth > legD.MaxTitleWidth(c) Then legD.MaxTitleWidth(c) = .TitleWidth
                .Vert = legD.MaxColHeight(c)
                .MaxHeight = .Height
                .MaxTitleHeight = .TitleHeight
                legD.MaxColHeight(c) += .Height + .TitleHeight + .VerticalSpace
            End With
        Next

        Dim left As Single = 0
        Dim tallest As Single = 0
        For c As Integer = 1 To columns
            If c > 1 Then left += leg.MarginInsideBetweenColumns
            legD.CumHort(c) = left
            left += Math.Max(legD.MaxSymWidth(c) + leg.MarginInsideBetweenSymText + legD.MaxTextWidth(c), legD.MaxTitleWidth(c))
            If legD.MaxColHeight(c) > tallest Then tallest = legD.MaxColHeight(c)
        Next
        For e As Integer = 1 To n
            Dim c As Integer = (e - 1) \ rows + 1
            leg.Entry(e).HortSymbol = legD.CumHort(c)
            leg.Entry(e).SymbolSpace = legD.MaxSymWidth(c)
            leg.Entry(e).HortText = legD.CumHort(c) + legD.MaxSymWidth(c) + leg.MarginInsideBetweenSymText
        Next

        leg.Width = CInt(Math.Max(left, leg.TWidthTitle) + leg.MarginInside(0) + leg.MarginInside(1))
        leg.Height = CInt(tallest + leg.THeightTitle + leg.MarginInside(2) + leg.MarginInside(3))
    End Sub

    ''' <summary>
    ''' The label an entry uses: kind 0 the group labels, 1 the title labels, 2 the series labels,
    ''' 3 the value-line labels, each at item. An item the list does not hold gets a label in the
    ''' legend title's text style.
    ''' </summary>
    Private Function GetLegendLabel(ByVal kind As Integer, ByVal item As Integer, ByRef legend As LegendType) As LegendGroupType2
        Dim labels() As LegendGroupType2 = Nothing
        Select Case kind
            Case 0 : labels = legend.GroupLabels
            Case 1 : labels = legend.TitleLabels
            Case 2 : labels = legend.SeriesLabels
            Case 3 : labels = legend.ValueLabels2
        End Select
        If labels IsNot Nothing AndAlso item >= 0 AndAlso item <= labels.GetUpperBound(0) Then
            Return CType(labels(item).Clone, LegendGroupType2)
        End If
        Dim label As New LegendGroupType2
        label.TxT = CType(legend.Label.Clone, TextLineStructure)
        label.Show = 1
        Return label
    End Function

    ''' <summary>A symbol entry (ValidateSymbolRefs): the symbol and its text, no line.</summary>
    Friend Sub DrawLegendEntry(ByVal kind As Integer, ByVal mode As Integer, ByVal item As Integer, ByRef sectionFlag As Integer, ByVal text As String, ByRef legend As LegendType, ByRef symbol As SymbolStructure, ByRef g As Graphics)
        Dim noLine As New LineStructure
        Dim noTick As New TickmarkStructure
        DrawLegendEntry(kind, mode, item, sectionFlag, text, True, False, legend, noLine, symbol, noTick, g)
    End Sub

    ''' <summary>
    ''' One legend entry: the symbol (showSymbol), the line sample (showLine, the label's Length
    ''' long) and the text in the style of the label kind/item (GetLegendLabel).
    ''' Mode 1 measures: the entry is counted into the open section (AddLegendSection with
    ''' sectionFlag) and its sizes go to Entry(NumEntries) for the layout. Mode 2 measures only.
    ''' Mode 3 takes the next entry (EntryId) and draws it where the layout put it, below the
    ''' titles (VertPosition) and inside the left margin (HortPosition).
    ''' </summary>
    Friend Sub DrawLegendEntry(ByVal kind As Integer, ByVal mode As Integer, ByVal item As Integer, ByRef sectionFlag As Integer, ByVal text As String, ByVal showSymbol As Boolean, ByVal showLine As Boolean, ByRef legend As LegendType, ByRef line As LineStructure, ByRef symbol As SymbolStructure, ByRef tick As TickmarkStructure, ByRef g As Graphics)
        Dim label As LegendGroupType2 = GetLegendLabel(kind, item, legend)
        Dim txt As TextLineStructure = CType(label.TxT.Clone, TextLineStructure)
        txt.Text = text
        txt.VertAlign(txt.LayType) = 0
        Dim textWidth, textHeight As Single
        MeasureTextLine(txt, textWidth, textHeight, g)
        Dim symbolSize As Single = If(showSymbol, GetSymbolSize(symbol, g), 0)
        Dim lineLength As Single = If(showLine, CSng(Math.Max(label.Length, 1)), 0)

        Select Case mode
            Case 1
                AddLegendSection(sectionFlag, 1, legend)
                legend.NumEntries += 1
                ReDim Preserve legend.Entry(legend.NumEntries)
                With legend.Entry(legend.NumEntries)
                    .WidthText = textWidth
                    .WidthSymbol = Math.Max(symbolSize, lineLength)
                    .WidthEntry = .WidthSymbol + legend.MarginInsideBetweenSymText + textWidth
                    .Height = Math.Max(textHeight, symbolSize)
                    .TitleHeight = 0
                    .TitleWidth = 0
                    .VerticalSpace = If(label.ShowVertSpace <> 0, label.VerticalSpace, 0)
                End With
                If textHeight > legend.MaxTHeight Then legend.MaxTHeight = textHeight
                If symbolSize > legend.MaxBoxHeight Then legend.MaxBoxHeight = symbolSize
            Case 3
                legend.EntryId += 1
                If legend.Entry Is Nothing OrElse legend.EntryId > legend.Entry.GetUpperBound(0) Then Exit Sub
                With legend.Entry(legend.EntryId)
                    Dim left As Single = legend.Left + legend.HortPosition + .HortSymbol
                    Dim middle As Single = legend.VertPosition + .Vert + .MaxHeight / 2
                    If showLine Then DrawLineSegment(0, CInt(left), CInt(middle), CInt(left + .SymbolSpace), CInt(middle), line, g)
                    If showSymbol Then ButtonImages.DrawSymbol(symbol, left + .SymbolSpace / 2, middle, g)
                    DrawLabelText(txt, textWidth, textHeight, CInt(legend.Left + legend.HortPosition + .HortText), CInt(middle - textHeight / 2), 1, g)
                End With
        End Select
    End Sub

    ''' <summary>
    ''' The group entries: for each group 1 To numGroups whose label is shown, its symbol and the
    ''' group's text (the label's own text when CustomLabel is set).
    ''' </summary>
    Public Sub DrawGroupEntries(ByVal mode As Integer, ByVal numGroups As Integer, ByRef symbols As SymbolGroupsStructure, ByRef legend As LegendType, ByRef g As Graphics)
        Dim sectionFlag As Integer = 0
        For grp As Integer = 1 To numGroups
            Dim label As LegendGroupType2 = GetLegendLabel(0, grp, legend)
            If label.Show <> 0 Then
                Dim symbol As SymbolStructure = SelectSymbol(grp, symbols)
                Dim text As String = If(label.CustomLabel <> 0, label.TxT.Text, symbol.Text)
                DrawLegendEntry(0, mode, grp, sectionFlag, text, legend, symbol, g)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The entries of the plot's own lines (DrawLegendEntries puts them in slots of lines and of
    ''' symbols.Group): each active slot whose title label is shown gets its line sample, and its
    ''' symbol when showSym marks the slot.
    ''' </summary>
    Public Sub DrawLineEntries(ByVal mode As Integer, ByVal numGroups As Integer, ByVal lines() As LineType, ByRef symbols As SymbolGroupsStructure, ByRef symZ As SymbolStructure, ByRef legend As LegendType, ByVal bndOrder() As Integer, ByVal showSym() As Integer, ByVal vLineExtent() As Integer, ByVal showCrossedSyms As Integer, ByRef gsParms As SPL_GSType, ByRef g As Graphics)
        Dim sectionFlag As Integer = 0
        Dim noTick As New TickmarkStructure
        For slot As Integer = 1 To lines.GetUpperBound(0)
            If lines(slot).Active <> 0 AndAlso lines(slot).Line.Group IsNot Nothing Then
                Dim label As LegendGroupType2 = GetLegendLabel(1, slot, legend)
                If label.Show <> 0 Then
                    Dim line As LineStructure = GetDefaultLineGroup(lines(slot).Line)
                    Dim withSymbol As Boolean = showSym IsNot Nothing AndAlso slot <= showSym.GetUpperBound(0) AndAlso showSym(slot) <> 0
                    Dim symbol As SymbolStructure = If(withSymbol, SelectSymbol(slot, symbols), symZ)
                    DrawLegendEntry(1, mode, slot, sectionFlag, label.TxT.Text, withSymbol, True, legend, line, symbol, noTick, g)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The value-line entries (as CountVisibleLegendLines counts them): labels 1 To numLines
    ''' belong to the plot's lines, which count when active and all four ends are numeric; the
    ''' labels after them to the extra lines. Each shown entry is a line sample and the label text.
    ''' </summary>
    Public Sub DrawExtraLineEntries(ByVal mode As Integer, ByVal numLines As Integer, ByRef legend As LegendType, ByVal extraLines() As ExtraLineStructure2, ByVal lines() As ActiveLineStructure, ByRef g As Graphics)
        DrawLineEntries(mode, numLines, legend, lines, Function(k As Integer) extraLines(k).Active <> 0, Function(k As Integer) extraLines(k).Line, g)
    End Sub

    ''' <summary>The same for a plot whose extra lines are LineType (the scatter plot).</summary>
    Public Sub DrawExtraLineEntries(ByVal mode As Integer, ByVal numLines As Integer, ByRef legend As LegendType, ByVal extraLines() As LineType, ByVal lines() As ActiveLineStructure, ByRef g As Graphics)
        DrawLineEntries(mode, numLines, legend, lines, Function(k As Integer) extraLines(k).Active <> 0, Function(k As Integer) extraLines(k).Line, g)
    End Sub

    ''' <summary>
    ''' The loop of both DrawExtraLineEntries: extraActive and extraLine read extra line k (1 for
    ''' the label after numLines) of whichever record type the plot keeps them in.
    ''' </summary>
    Private Sub DrawLineEntries(ByVal mode As Integer, ByVal numLines As Integer, ByRef legend As LegendType, ByVal lines() As ActiveLineStructure, ByVal extraActive As Func(Of Integer, Boolean), ByVal extraLine As Func(Of Integer, LineGroupsStructure), ByRef g As Graphics)
        Dim sectionFlag As Integer = 0
        For n As Integer = 1 To legend.NumVLab
            Dim group As LineGroupsStructure
            Dim active As Boolean
            If n <= numLines Then
                With lines(n)
                    active = .Active <> 0 AndAlso IsNumeric(.X1) AndAlso IsNumeric(.X2) AndAlso IsNumeric(.Y1) AndAlso IsNumeric(.Y2)
                    group = .Line
                End With
            Else
                active = extraActive(n - numLines)
                group = extraLine(n - numLines)
            End If
            DrawValueLineEntry(mode, n, active, group, sectionFlag, legend, g)
        Next
    End Sub

    ''' <summary>One value-line entry when the line is active and its label shown.</summary>
    Private Sub DrawValueLineEntry(ByVal mode As Integer, ByVal n As Integer, ByVal active As Boolean, ByVal group As LineGroupsStructure, ByRef sectionFlag As Integer, ByRef legend As LegendType, ByRef g As Graphics)
        If Not active OrElse group.Group Is Nothing Then Exit Sub
        Dim label As LegendGroupType2 = GetLegendLabel(3, n, legend)
        If label.Show = 0 Then Exit Sub
        Dim line As LineStructure = GetDefaultLineGroup(group)
        Dim noSymbol As New SymbolStructure
        Dim noTick As New TickmarkStructure
        DrawLegendEntry(3, mode, n, sectionFlag, label.TxT.Text, False, True, legend, line, noSymbol, noTick, g)
    End Sub

#End Region

End Module
