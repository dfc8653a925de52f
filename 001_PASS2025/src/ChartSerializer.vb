' Turns chart model structures into flat delimited strings, with one function per structure type.
' Each function except the plot data one starts with the structure's Version and then writes its
' fields in a fixed order; the plot data record starts with a fixed tag from StringTable instead.
' Composite structures call the smaller serializers for nested parts, so line group, line-end,
' fill and gradient strings sit inside axis, bar, border, legend and plot records. Every function
' gets its separator from StringTable under its own numeric key. Variable-length parts are written
' as a count followed by that many entries.
Partial Module ChartSerializer

    ''' <summary>
    ''' Builds an active-line record: version, active flag, the nested line groups and line-end
    ''' records, then the two X and two Y coordinates.
    ''' </summary>
    Public Function SerializeActiveLine(ByRef ActiveLine As ChartModel.ActiveLineStructure) As String

        ' The separator comes from StringTable under this record type's own key. Nested records,
        ' such as the line groups below, bring in their own separators, so the output must be
        ' split one level at a time.
        Dim Sep As String = StringTable.GetString(2593714)

        ' X1, X2, Y1 and Y2 are joined with & and no ToString(), so VB's implicit string
        ' conversion formats them. The order here fixes the field positions that a positional
        ' reader must expect.
        SerializeActiveLine = ActiveLine.Version.ToString() & Sep & ActiveLine.Active.ToString() & Sep & SerializeLineGroups(ActiveLine.Line) & Sep & _
               SerializeLineAddEnds(ActiveLine.LineAddEnds) & Sep & ActiveLine.X1 & Sep & ActiveLine.X2 & Sep & ActiveLine.Y1 & Sep & ActiveLine.Y2

    End Function

    ''' <summary>
    ''' Axis record with more than thirty fields, including nested data bar, data tickmark, major
    ''' and minor grid, line group, line-end, label, reference line and tickmark strings.
    ''' </summary>
    Public Function SerializeAxisParms(ByRef Axis As ChartModel.AxisParmsType) As String

        ' The separator is looked up once and reused for every field in this record.
        Dim Sep As String = StringTable.GetString(2593699)

        ' CrossesAxis is joined without ToString() and relies on implicit conversion. GridMajor
        ' and GridMinor go through the same grid serializer, so the two blocks have the same
        ' layout and are told apart only by position. The same holds for TickMajor and TickMinor.
        SerializeAxisParms = Axis.Version.ToString() & Sep & Axis.Active.ToString() & Sep & Axis.Begin.ToString() & Sep & _
               Axis.Color.ToString() & Sep & Axis.CrossesAxis & Sep & SerializeBarSymbol(Axis.DataBar) & Sep & _
               SerializeDataTickmark(Axis.DataTick) & Sep & Axis.DataTickLength.ToString() & Sep & Axis.EndPt.ToString() & Sep & _
               SerializeGridParms(Axis.GridMajor) & Sep & SerializeGridParms(Axis.GridMinor) & Sep & FormatTextLine(Axis.Label) & Sep & _
               Axis.Level1.ToString() & Sep & Axis.Level2.ToString() & Sep & SerializeLineGroups(Axis.Line) & Sep & _
               SerializeLineAddEnds(Axis.LineAddEnds) & Sep & Axis.LogBaseId.ToString() & Sep & Axis.LogFormat.ToString() & Sep & _
               Axis.LogScaleActive.ToString() & Sep & Axis.Maximum.ToString() & Sep & Axis.Minimum.ToString() & Sep & _
               Axis.PositionLabel.ToString() & Sep & Axis.ProbScale.ToString() & Sep & Axis.ProbShape.ToString() & Sep & _
               FormatReferenceLines(Axis.Ref) & Sep & Axis.RotationLabel.ToString() & Sep & Axis.Scale.ToString() & Sep & _
               FormatTickmarks(Axis.TickMajor) & Sep & FormatTickmarks(Axis.TickMinor) & Sep & Axis.WhichAxis.ToString() & Sep & _
               Axis.Width.ToString()

    End Function

    ''' <summary>
    ''' Data bar record: version, active flag, a nested bar-width record, two border colors, two
    ''' fill records, position, and the symbol type and symbol strings.
    ''' </summary>
    Public Function SerializeBarSymbol(ByRef BarColorX As ChartModel.Bar0Type) As String

        Dim Sep As String = StringTable.GetString(2615524)

        ' Fill and Fill1 each expand into a full fill record, gradient included, so this record's
        ' length grows with the gradient stop counts of both fills.
        SerializeBarSymbol = BarColorX.Version.ToString() & Sep & BarColorX.Active.ToString() & Sep & SerializeBarWidth(BarColorX.BarWidth) & Sep & _
               BarColorX.BorderColor.ToString() & Sep & BarColorX.BorderColor1.ToString() & Sep & SerializeFill(BarColorX.Fill) & Sep & _
               SerializeFill(BarColorX.Fill1) & Sep & BarColorX.Position.ToString() & Sep & FormatSymbolType(BarColorX.Sym) & Sep & FormatSymbol(BarColorX.Symbol)

    End Function

    ''' <summary>
    ''' Plain bar record with border and fill settings. Fill is the only nested record, and it
    ''' carries its own gradient block.
    ''' </summary>
    Public Function SerializeBar(ByRef Bar As ChartModel.BarType) As String

        Dim Sep As String = StringTable.GetString(2608143)

        ' Transparency values for border and fill are written beside their color and fill fields,
        ' not inside the fill record.
        SerializeBar = Bar.Version.ToString() & Sep & Bar.Active.ToString() & Sep & Bar.BorderColor.ToString() & Sep & Bar.BorderColorTransparency.ToString() & Sep & _
               Bar.BorderType.ToString() & Sep & Bar.BorderWidth.ToString() & Sep & SerializeFill(Bar.Fill) & Sep & Bar.FillTransparency.ToString() & Sep & _
               Bar.FillType.ToString() & Sep & Bar.Width.ToString()

    End Function

    ''' <summary>
    ''' Bar-width record of scalars only: version, type, amount, Amounthold and the empty-percentage
    ''' value.
    ''' </summary>
    Public Function SerializeBarWidth(ByRef BarWidth As ChartModel.BarWidthType) As String

        Dim Sep As String = StringTable.GetString(2608195)

        SerializeBarWidth = BarWidth.Version.ToString() & Sep & BarWidth.Type.ToString() & Sep & BarWidth.Amount.ToString() & Sep & _
               BarWidth.Amounthold.ToString() & Sep & BarWidth.PercentEmpty.ToString()

    End Function

    ''' <summary>
    ''' Box plot border record. For each drawn part (fence, box frame, median, plot frame) it writes
    ''' a line group record followed by its line-end record, plus fills, margins, outlier settings
    ''' and the Show flags.
    ''' </summary>
    Public Function SerializeBoxPlotBorder(ByRef BorderBoxPlot As ChartModel.BorderBoxPlotType) As String

        Dim Sep As String = StringTable.GetString(2608842)

        ' Several parts are written as a line group followed directly by its line-end record, then
        ' a color-source value. The outlier settings come in plain and "Sev" pairs. The order is
        ' fixed by this single expression, and the last field is BoxWidth.
        SerializeBoxPlotBorder = BorderBoxPlot.Version.ToString() & Sep & BorderBoxPlot.Active.ToString() & Sep & SerializeLineGroups(BorderBoxPlot.Fence) & Sep & SerializeLineAddEnds(BorderBoxPlot.FenceAddEnds) & Sep & _
               BorderBoxPlot.FenceColorSource.ToString() & Sep & SerializeFill(BorderBoxPlot.BoxFill) & Sep & BorderBoxPlot.BoxFillColorSource.ToString() & Sep & BorderBoxPlot.BoxFillTransparency.ToString() & Sep & _
               SerializeLineGroups(BorderBoxPlot.BoxFrame) & Sep & SerializeLineAddEnds(BorderBoxPlot.BoxFrameAddEnds) & Sep & BorderBoxPlot.BoxFrameColorSource.ToString() & Sep & _
               BorderBoxPlot.GroupType.ToString() & Sep & BorderBoxPlot.MarginBetween.ToString() & Sep & BorderBoxPlot.MarginInside.ToString() & Sep & BorderBoxPlot.MarginOutside.ToString() & Sep & SerializeLineGroups(BorderBoxPlot.Median) & Sep & SerializeLineAddEnds(BorderBoxPlot.MedianAddEnds) & Sep & _
               BorderBoxPlot.MedianColorSource.ToString() & Sep & BorderBoxPlot.MultInnerFence.ToString() & Sep & BorderBoxPlot.MultOuterFence.ToString() & Sep & _
               BorderBoxPlot.OutColor.ToString() & Sep & BorderBoxPlot.OutColorSev.ToString() & Sep & BorderBoxPlot.OutSize.ToString() & Sep & BorderBoxPlot.OutSizeSev.ToString() & Sep & BorderBoxPlot.OutTransparency.ToString() & Sep & _
               BorderBoxPlot.OutTransparencySev.ToString() & Sep & SerializeLineGroups(BorderBoxPlot.PlotFrame) & Sep & SerializeLineAddEnds(BorderBoxPlot.PlotFrameAddEnds) & Sep & SerializeFill(BorderBoxPlot.PlotFill) & Sep & _
               BorderBoxPlot.PlotFillTransparency.ToString() & Sep & BorderBoxPlot.Position.ToString() & Sep & BorderBoxPlot.ShowFence.ToString() & Sep & BorderBoxPlot.ShowBoxFill.ToString() & Sep & _
               BorderBoxPlot.ShowBoxFrame.ToString() & Sep & BorderBoxPlot.ShowMedian.ToString() & Sep & BorderBoxPlot.ShowOutliers.ToString() & Sep & BorderBoxPlot.ShowOutliersSev.ToString() & Sep & _
               BorderBoxPlot.ShowPlotFrame.ToString() & Sep & BorderBoxPlot.ShowPlotFill.ToString() & Sep & BorderBoxPlot.VertHort.ToString() & Sep & BorderBoxPlot.BoxWidth.ToString()

    End Function

    ''' <summary>
    ''' Dot plot border record: dot color source, dot fill and style, background fill, a frame
    ''' written as line group plus line-end record, margins, Show flags, spacing and width.
    ''' </summary>
    Public Function SerializeDotPlotBorder(ByRef BorderDotPlot As ChartModel.BorderDotPlotType) As String

        Dim Sep As String = StringTable.GetString(2608951)

        ' DotFill and Fill are two separate fill records, each carrying its own nested gradient
        ' block.
        SerializeDotPlotBorder = BorderDotPlot.Version.ToString() & Sep & BorderDotPlot.Active.ToString() & Sep & BorderDotPlot.DotColorSource.ToString() & Sep & SerializeFill(BorderDotPlot.DotFill) & Sep & BorderDotPlot.DotTransparency.ToString() & Sep & BorderDotPlot.DotSize.ToString() & Sep & BorderDotPlot.DotStyle.ToString() & Sep & SerializeFill(BorderDotPlot.Fill) & Sep & _
        BorderDotPlot.FillTransparency.ToString() & Sep & SerializeLineGroups(BorderDotPlot.Frame) & Sep & SerializeLineAddEnds(BorderDotPlot.FrameAddEnds) & Sep & BorderDotPlot.GroupType.ToString() & Sep & BorderDotPlot.MarginInside.ToString() & Sep & BorderDotPlot.MarginOutside.ToString() & Sep & _
               BorderDotPlot.Position.ToString() & Sep & BorderDotPlot.ShowFill.ToString() & Sep & BorderDotPlot.ShowFrame.ToString() & Sep & BorderDotPlot.Space.ToString() & Sep & BorderDotPlot.VertHort.ToString() & Sep & BorderDotPlot.Width.ToString()

    End Function

    ''' <summary>
    ''' Record for the border type BorderDTrace. It holds the frame and fill of the trace shape and
    ''' of the plot area, the type, Faces, NumCalcs, PcntData, polygon fill type and the Show flags.
    ''' </summary>
    Public Function SerializeDTraceBorder(ByRef BorderDTrace As ChartModel.BorderDTraceType) As String

        Dim Sep As String = StringTable.GetString(2608922)

        ' The record has two frame/fill blocks, DT* and Plot*. Each is written as line group,
        ' line-end and fill, followed by its transparency, and only their position tells them
        ' apart.
        SerializeDTraceBorder = BorderDTrace.Version.ToString() & Sep & BorderDTrace.Active.ToString() & Sep & SerializeLineGroups(BorderDTrace.DTFrame) & Sep & SerializeLineAddEnds(BorderDTrace.DTFrameAddEnds) & Sep & SerializeFill(BorderDTrace.DTFill) & Sep & BorderDTrace.DTFillTransparency.ToString() & Sep & BorderDTrace.DTraceType.ToString() & Sep & BorderDTrace.Faces.ToString() & Sep & _
        BorderDTrace.FillColorSource.ToString() & Sep & BorderDTrace.LineColorSource.ToString() & Sep & BorderDTrace.MarginInside.ToString() & Sep & BorderDTrace.MarginOutside.ToString() & Sep & BorderDTrace.NumCalcs.ToString() & Sep & _
        BorderDTrace.PcntData.ToString() & Sep & SerializeLineGroups(BorderDTrace.PlotFrame) & Sep & SerializeLineAddEnds(BorderDTrace.PlotFrameAddEnds) & Sep & SerializeFill(BorderDTrace.PlotFill) & Sep & BorderDTrace.PlotFillTransparency.ToString() & Sep & _
        BorderDTrace.PolygonFillType.ToString() & Sep & BorderDTrace.Position.ToString() & Sep & BorderDTrace.ShowFrameBaseOnly.ToString() & Sep & _
               BorderDTrace.ShowDTFrame.ToString() & Sep & BorderDTrace.ShowDTFill.ToString() & Sep & BorderDTrace.ShowPlotFrame.ToString() & Sep & BorderDTrace.ShowPlotFill.ToString() & Sep & BorderDTrace.VertHort.ToString() & Sep & BorderDTrace.Width.ToString()

    End Function

    ''' <summary>
    ''' Histogram border record, laid out like the BorderDTrace record but with HistoType and
    ''' NumBars in place of the trace-specific fields.
    ''' </summary>
    Public Function SerializeHistoBorder(ByRef BorderHisto As ChartModel.BorderHistoType) As String

        Dim Sep As String = StringTable.GetString(2608985)

        ' NumBars is concatenated without ToString() and goes through implicit conversion. The
        ' histogram frame and fill block comes before the plot frame and fill block.
        SerializeHistoBorder = BorderHisto.Version.ToString() & Sep & BorderHisto.Active.ToString() & Sep & BorderHisto.Faces.ToString() & Sep & BorderHisto.FillColorSource.ToString() & Sep & BorderHisto.LineColorSource.ToString() & Sep & _
        SerializeLineGroups(BorderHisto.HistoFrame) & Sep & SerializeLineAddEnds(BorderHisto.HistoFrameAddEnds) & Sep & SerializeFill(BorderHisto.HistoFill) & Sep & BorderHisto.HistoFillTransparency.ToString() & Sep & BorderHisto.HistoType.ToString() & Sep & BorderHisto.MarginInside.ToString() & Sep & BorderHisto.MarginOutside.ToString() & Sep & BorderHisto.NumBars & Sep & _
        SerializeLineGroups(BorderHisto.PlotFrame) & Sep & SerializeLineAddEnds(BorderHisto.PlotFrameAddEnds) & Sep & SerializeFill(BorderHisto.PlotFill) & Sep & BorderHisto.PlotFillTransparency.ToString() & Sep & BorderHisto.Position.ToString() & Sep & _
               BorderHisto.ShowFrameBaseOnly.ToString() & Sep & BorderHisto.ShowHistoFrame.ToString() & Sep & BorderHisto.ShowHistoFill.ToString() & Sep & BorderHisto.ShowPlotFrame.ToString() & Sep & BorderHisto.ShowPlotFill.ToString() & Sep & _
               BorderHisto.VertHort.ToString() & Sep & BorderHisto.Width.ToString()

    End Function

    ''' <summary>
    ''' Brush record: version, brush kind, color index, the ColorX color as a packed ARGB integer,
    ''' and the pattern.
    ''' </summary>
    Public Function SerializeBrush(ByRef Brush As ChartModel.BrushType) As String

        Dim Sep As String = StringTable.GetString(2609087)

        ' ToArgb packs alpha, red, green and blue into one signed 32-bit integer. Opaque white,
        ' ARGB FFFFFFFF, is written as -1, so the field can be negative.
        SerializeBrush = Brush.Version.ToString() & Sep & Brush.Brush.ToString() & Sep & Brush.Color.ToString() & Sep & Brush.ColorX.ToArgb().ToString() & Sep & Brush.Pattern.ToString()

    End Function

    ''' <summary>
    ''' Data limits record: group count, points per group, and the X and Y ranges, each with its
    ''' integers-only flag.
    ''' </summary>
    Public Function SerializeDataLimits(ByRef DataLimits As ChartModel.DataLimitsType) As String

        Dim Sep As String = StringTable.GetString(2609062)

        SerializeDataLimits = DataLimits.Version.ToString() & Sep & DataLimits.NumGroups.ToString() & Sep & DataLimits.NumPointsPerGroup.ToString() & Sep & _
               DataLimits.XMin.ToString() & Sep & DataLimits.XMax.ToString() & Sep & DataLimits.XIntsOnly.ToString() & Sep & DataLimits.YMin.ToString() & Sep & DataLimits.YMax.ToString() & Sep & DataLimits.YIntsOnly.ToString()

    End Function

    ''' <summary>
    ''' Data tickmark record: version, active flag, and the tickmark string built by
    ''' FormatTickmarks.
    ''' </summary>
    Public Function SerializeDataTickmark(ByRef DTick As ChartModel.DataTickmarkStructure) As String

        Dim Sep As String = StringTable.GetString(2607133)

        SerializeDataTickmark = DTick.Version.ToString() & Sep & DTick.Active.ToString() & Sep & FormatTickmarks(DTick.Tick)

    End Function

    ''' <summary>
    ''' Fill record: brush and gradient types, angle, center point, solid color as a packed ARGB
    ''' integer, then the full gradient block.
    ''' </summary>
    Public Function SerializeFill(ByRef FillColorX As ChartModel.FillStructure) As String

        Dim Sep As String = StringTable.GetString(2607107)

        ' Center is written as two separate fields, X and then Y. The gradient comes last, so the
        ' variable-length stop list always ends the fill record.
        SerializeFill = FillColorX.Version.ToString() & Sep & FillColorX.BrushType.ToString() & Sep & FillColorX.GradientType.ToString() & Sep & FillColorX.Angle.ToString() & Sep & _
               FillColorX.Center.X.ToString() & Sep & FillColorX.Center.Y.ToString() & Sep & FillColorX.SolidColor.ToArgb().ToString() & Sep & SerializeGradient(FillColorX.Gradient)

    End Function

    ''' <summary>
    ''' Font record: version, angle, bold, font name, screen and printer font numbers, italics, size
    ''' and underline.
    ''' </summary>
    Public Function SerializeFont(ByRef Font As ChartModel.FontType) As String

        Dim Sep As String = StringTable.GetString(2607231)

        ' FontName is inserted as is. Any separator characters inside the name would be
        ' indistinguishable from real field boundaries in the output.
        SerializeFont = Font.Version.ToString() & Sep & Font.Angle.ToString() & Sep & Font.Bold.ToString() & Sep & Font.FontName & Sep & Font.ScreenFontNumber.ToString() & Sep & Font.PrinterFontNumber.ToString() & Sep & Font.Italics.ToString() & Sep & Font.Size.ToString() & Sep & Font.Underline.ToString()

    End Function

    ''' <summary>
    ''' Gradient record: version, stop count N, then one position/color pair per stop.
    ''' </summary>
    Public Function SerializeGradient(ByRef Gradient As ChartModel.GradientStructure) As String

        Dim J As Integer
        ' Uses its own separator key, separate from the key of the fill record it is nested in.
        Dim Sep As String = StringTable.GetString(2607209)

        ' N is written before the stops so a reader knows how many pairs follow. With N = 0 the
        ' record is only the version and "0".
        SerializeGradient = Gradient.Version.ToString() & Sep & Gradient.N.ToString()

        ' Skips the loop when N is zero or negative, so no pairs are written in those cases.
        If (Gradient.N > 0) Then

            ' Stops are read from index 1 through N. Index 0 of Position and Color is never
            ' written.
            For J = 1 To Gradient.N

                ' Each stop adds two fields. For example, N = 2 gives version, 2, pos1, argb1,
                ' pos2, argb2: six fields.
                SerializeGradient = SerializeGradient & Sep & Gradient.Position(J).ToString() & Sep & Gradient.Color(J).ToArgb().ToString()

            Next J

        End If

    End Function

    ''' <summary>
    ''' Grid record: version, nested line group and line-end records, then color, pattern, active
    ''' flag and width.
    ''' </summary>
    Public Function SerializeGridParms(ByRef GridParms As ChartModel.GridParmsType) As String

        Dim Sep As String = StringTable.GetString(2607200)

        SerializeGridParms = GridParms.Version.ToString() & Sep & SerializeLineGroups(GridParms.Line) & Sep & SerializeLineAddEnds(GridParms.LineAddEnds) & Sep & GridParms.Color.ToString() & Sep & GridParms.Pattern.ToString() & Sep & GridParms.Active.ToString() & Sep & GridParms.Width.ToString()

    End Function

    ''' <summary>
    ''' Legend record: a long fixed header, then four variable-length sections for GLab, TLab, VLab
    ''' and SLab entries. Each section begins with its count and settings and is followed by one
    ''' block per entry.
    ''' </summary>
    Public Function SerializeLegend(ByRef Legend As ChartModel.LegendType) As String

        Dim J As Integer
        ' J indexes the entry arrays in all four loops below.
        Dim Sep As String = StringTable.GetString(2607196)

        ' EntryOrder writes indexes 0, 1 and 2 directly. The fourth index is taken from
        ' ConstantTable2.ConstantHashValue(12), not a literal. The header ends with NumGLab,
        ' GLabTextSource and the GLab display flags, just before the GLab entries.
        SerializeLegend = Legend.Version.ToString() & Sep & Legend.Active.ToString() & Sep & _
        Legend.ActiveOnlyIfMultiGroups.ToString() & Sep & Legend.EntryDirection.ToString() & Sep & _
        Legend.EntryOrder(0).ToString() & Sep & Legend.EntryOrder(1).ToString() & Sep & _
        Legend.EntryOrder(2).ToString() & Sep & Legend.EntryOrder(ConstantTable2.ConstantHashValue(12)).ToString() & Sep & _
        SerializeFill(Legend.Fill) & Sep & SerializeLineGroups(Legend.Frame) & Sep & _
        SerializeLineAddEnds(Legend.FrameAddEnds) & Sep & Legend.Height.ToString() & Sep & _
        Legend.Inside.ToString() & Sep & FormatTextLine(Legend.Label) & Sep & _
        FormatTextLine(Legend.Label2) & Sep & Legend.MarginInsideBetweenColumns.ToString() & Sep & _
        Legend.MarginInsideBetweenSymText.ToString() & Sep & Legend.MarginInsideBottom.ToString() & Sep & _
        Legend.MarginInsideLeft.ToString() & Sep & Legend.MarginInsideRight.ToString() & Sep & _
        Legend.MarginInsideTop.ToString() & Sep & Legend.MarginBottom.ToString() & Sep & _
        Legend.MarginLeft.ToString() & Sep & Legend.MarginRight.ToString() & Sep & _
        Legend.MarginTop.ToString() & Sep & Legend.MarginBetweenRowSections.ToString() & Sep & _
        Legend.NumGroups.ToString() & Sep & Legend.NumColumns.ToString() & Sep & _
        Legend.Order.ToString() & Sep & Legend.Position.ToString() & Sep & _
        Legend.ShiftH.ToString() & Sep & Legend.ShiftV.ToString() & Sep & _
        Legend.ShowFrame.ToString() & Sep & Legend.ShowFill.ToString() & Sep & _
        Legend.ShowGroups.ToString() & Sep & Legend.SpacingAfter.ToString() & Sep & _
        Legend.SpacingBefore.ToString() & Sep & Legend.Transparency.ToString() & Sep & _
        Legend.Width.ToString() & Sep & Legend.GLabColorSource.ToString() & Sep & _
        Legend.NumGLab.ToString() & Sep & Legend.GLabTextSource.ToString() & Sep & _
        Legend.GLabDisplayAsSquares.ToString() & Sep & Legend.GLabUseActualSymSize.ToString() & Sep & _
        Legend.VertSpacingType.ToString()

        ' Runs from 0 through NumGLab inclusive, so NumGLab = 2 writes three entry blocks: 0, 1
        ' and 2. The GLab array must have at least NumGLab + 1 elements.
        For J = 0 To Legend.NumGLab

            With Legend.GLab(J)

                ' Each GLab block ends with GroupOrder(J), taken from the legend itself rather
                ' than the entry. GroupOrder therefore also needs an element at every index up to
                ' NumGLab.
                SerializeLegend = SerializeLegend & Sep & FormatTextLine(.TxT) & Sep & FormatTextLine(.Title) & Sep & .CustomFont.ToString() & Sep & .CustomLabel.ToString() & Sep & .CustomLayout.ToString() & Sep & _
                .CustomTitle.ToString() & Sep & .CustomSize.ToString() & Sep & .Show.ToString() & Sep & .SymbolSize.ToString() & Sep & .NewColumn.ToString() & Sep & .ShowVertSpace.ToString() & Sep & .VerticalSpace.ToString() & Sep & _
                Legend.GroupOrder(J).ToString()

            End With

        Next J

        ' The TLab count and its color and width sources are written just before the TLab entries,
        ' so a reader has the count before the blocks.
        SerializeLegend = SerializeLegend & Sep & Legend.NumTLab.ToString() & Sep & Legend.TLabColorSource.ToString() & Sep & Legend.TLabWidthSource.ToString()

        ' Like the GLab loop, this includes index 0 and runs through NumTLab, writing NumTLab + 1
        ' blocks.
        For J = 0 To Legend.NumTLab

            With Legend.TLab(J)

                ' CombiningText is concatenated as is, with no ToString(). Each TLab block has
                ' seventeen fields, two of them formatted text lines.
                SerializeLegend = SerializeLegend & Sep & FormatTextLine(.TxT) & Sep & FormatTextLine(.Title) & Sep & _
                .CustomFont.ToString() & Sep & .CustomLayout.ToString() & Sep & .CustomTitle.ToString() & Sep & _
                .CustomLength.ToString() & Sep & .CustomWidth.ToString() & Sep & .Length.ToString() & Sep & _
                .Show.ToString() & Sep & .ShowByGroups.ToString() & Sep & .LabelOrder.ToString() & Sep & .CombiningText & Sep & _
                .ShowSymbols.ToString() & Sep & .Width.ToString() & Sep & .NewColumn.ToString() & Sep & _
                .ShowVertSpace.ToString() & Sep & .VerticalSpace.ToString()

            End With

        Next J

        ' VLab count and sources come before the VLab entries, in the same layout as the TLab
        ' section.
        SerializeLegend = SerializeLegend & Sep & Legend.NumVLab.ToString() & Sep & Legend.VLabColorSource.ToString() & Sep & Legend.VLabWidthSource.ToString()

        ' Writes NumVLab + 1 blocks, indexes 0 through NumVLab.
        For J = 0 To Legend.NumVLab

            With Legend.VLab(J)

                ' RefLineLabel is inserted as is, like CombiningText in the TLab blocks.
                SerializeLegend = SerializeLegend & Sep & FormatTextLine(.TxT) & Sep & FormatTextLine(.Title) & Sep & _
                .CustomFont.ToString() & Sep & .CustomLayout.ToString() & Sep & .CustomTitle.ToString() & Sep & .CustomLength.ToString() & Sep & .CustomWidth.ToString() & Sep & _
                .Length.ToString() & Sep & .Show.ToString() & Sep & .Width.ToString() & Sep & .RefLineLabel & Sep & _
                .NewColumn.ToString() & Sep & .ShowVertSpace.ToString() & Sep & .VerticalSpace.ToString()

            End With

        Next J

        ' The SLab section header has four fields: the count, the color source and the two symbol
        ' display flags.
        SerializeLegend = SerializeLegend & Sep & Legend.NumSLab.ToString() & Sep & Legend.SLabColorSource.ToString() & Sep & _
        Legend.SLabDisplayAsSquares.ToString() & Sep & _
        Legend.SLabUseActualSymSize.ToString()

        ' Writes NumSLab + 1 blocks. This is the last section, so the legend string ends with the
        ' last SLab block.
        For J = 0 To Legend.NumSLab

            With Legend.SLab(J)

                ' SLab blocks match GLab blocks minus CustomLabel and the trailing GroupOrder
                ' value.
                SerializeLegend = SerializeLegend & Sep & FormatTextLine(.TxT) & Sep & FormatTextLine(.Title) & Sep & _
                .CustomFont.ToString() & Sep & .CustomLayout.ToString() & Sep & .CustomTitle.ToString() & Sep & _
                .CustomSize.ToString() & Sep & .Show.ToString() & Sep & .SymbolSize.ToString() & Sep & .NewColumn.ToString() & Sep & .ShowVertSpace.ToString() & Sep & .VerticalSpace.ToString()

            End With

        Next J

    End Function

    ''' <summary>
    ''' Line groups record: version, active flag, group count and display orientation, then one
    ''' nested line group string per group.
    ''' </summary>
    Public Function SerializeLineGroups(ByRef Line As ChartModel.LineGroupsStructure) As String

        Dim J As Integer
        Dim Sep As String = StringTable.GetString(2607173)

        ' NumGroups is written before the groups so a reader knows how many group strings follow.
        SerializeLineGroups = Line.Version.ToString() & Sep & Line.Active.ToString() & Sep & Line.NumGroups.ToString() & Sep & Line.DisplayOrientation.ToString()

        ' Includes index 0, so NumGroups = 0 still writes one group and NumGroups = 3 writes four.
        ' Group must have NumGroups + 1 elements.
        For J = 0 To Line.NumGroups

            ' Each group is added through SerializeLineGroup, which brings its own inner format.
            SerializeLineGroups = SerializeLineGroups & Sep & SerializeLineGroup(Line.Group(J))

        Next J

    End Function

    ''' <summary>
    ''' Line-end record of four fields: version, active flag, and the amounts added to the start and
    ''' end.
    ''' </summary>
    Public Function SerializeLineAddEnds(ByRef LineColor As ChartModel.LineAddEndsType) As String

        Dim Sep As String = StringTable.GetString(2607284)

        SerializeLineAddEnds = LineColor.Version.ToString() & Sep & LineColor.Active.ToString() & Sep & LineColor.AddToStart.ToString() & Sep & LineColor.AddToEnd.ToString()

    End Function

    ''' <summary>
    ''' Line record: nested line groups and line-end records, three option values, alpha,
    ''' calculation count, a nested pen record, length and the two endpoints.
    ''' </summary>
    Public Function SerializeLine(ByRef LineX As ChartModel.LineType) As String

        Dim Sep As String = StringTable.GetString(2607366)

        ' The pen record sits in the middle, between NumCalcs and Length, so everything after it
        ' is found only after the pen's seven fields.
        SerializeLine = LineX.Version.ToString() & Sep & LineX.Active.ToString() & Sep & SerializeLineGroups(LineX.Line) & Sep & SerializeLineAddEnds(LineX.LineAddEnds) & Sep & LineX.Option1.ToString() & Sep & LineX.Option2.ToString() & Sep & LineX.Option3.ToString() & Sep & _
               LineX.Alpha.ToString() & Sep & LineX.NumCalcs.ToString() & Sep & SerializePen(LineX.PN) & Sep & LineX.Length.ToString() & Sep & LineX.X0.ToString() & Sep & LineX.X1.ToString() & Sep & LineX.Y0.ToString() & Sep & LineX.Y1.ToString()

    End Function

    ''' <summary>
    ''' Line1 record: version, active flag, nested line groups and line-end records, then Txt.
    ''' </summary>
    Public Function SerializeLine1(ByRef Line1X As ChartModel.Line1Type) As String

        Dim Sep As String = StringTable.GetString(2607464)

        SerializeLine1 = Line1X.Version.ToString() & Sep & Line1X.Active.ToString() & Sep & SerializeLineGroups(Line1X.Line) & Sep & SerializeLineAddEnds(Line1X.LineAddEnds) & Sep & Line1X.Txt.ToString()

    End Function

    ''' <summary>
    ''' Pen record: version, color index, the ColorX color as packed ARGB, pattern, pen, width and
    ''' PenX.
    ''' </summary>
    Public Function SerializePen(ByRef Pen As ChartModel.PenType) As String

        Dim Sep As String = StringTable.GetString(2607536)

        ' Color and ColorX are both written: the first through ToString(), the second as a signed
        ' ARGB integer from ToArgb.
        SerializePen = Pen.Version.ToString() & Sep & Pen.Color.ToString() & Sep & Pen.ColorX.ToArgb().ToString() & Sep & Pen.Pattern.ToString() & Sep & _
               Pen.Pen.ToString() & Sep & Pen.Width.ToString() & Sep & Pen.PenX.ToString()

    End Function

    ''' <summary>
    ''' Plot data record: a fixed leading tag, borders and sizes, plot type and flags, nested frame
    ''' and fill records, axis ranges and settings, a variable list of group variables, then radius,
    ''' shift, power and probability-scale settings.
    ''' </summary>
    Public Function SerializePlotData(ByRef PlotData As ChartModel.PlotDataType) As String

        Dim J As Integer
        ' The separator and the leading tag come from two different StringTable keys.
        Dim Sep As String = StringTable.GetString(2607533)

        ' This record starts with a StringTable tag, not a Version field. NumGroupVars is the last
        ' header field, so the count comes right before the group variable list.
        SerializePlotData = StringTable.GetString(2607524) & Sep & PlotData.BorderTop.ToString() & Sep & _
        PlotData.BorderBottom.ToString() & Sep & PlotData.BorderLeft.ToString() & Sep & _
        PlotData.BorderRight.ToString() & Sep & PlotData.DataHeight.ToString() & Sep & _
        PlotData.DataWidth.ToString() & Sep & PlotData.GraphSizeHeight.ToString() & Sep & _
        PlotData.GraphSizeWidth.ToString() & Sep & PlotData.PlotType.ToString() & Sep & _
        PlotData.Overlay.ToString() & Sep & PlotData.Alpha.ToString() & Sep & _
        PlotData.N.ToString() & Sep & PlotData.ShowBackgroundFill.ToString() & Sep & _
        PlotData.ShowBackgroundFrame.ToString() & Sep & PlotData.ShowInteriorFill.ToString() & Sep & _
        SerializeLineGroups(PlotData.BackgroundFrame) & Sep & SerializeFill(PlotData.BackgroundFill) & Sep & _
        PlotData.BackgroundTransparency.ToString() & Sep & PlotData.InteriorTransparency.ToString() & Sep & _
        SerializeFill(PlotData.InteriorFill) & Sep & PlotData.NumPolys.ToString() & Sep & _
        PlotData.NumConfLimits.ToString() & Sep & PlotData.NumSplines.ToString() & Sep & _
        PlotData.SmoothSize.ToString() & Sep & PlotData.Xlogscale.ToString() & Sep & _
        PlotData.Ylogscale.ToString() & Sep & PlotData.Zlogscale.ToString() & Sep & _
        PlotData.XMin.ToString() & Sep & PlotData.XMax.ToString() & Sep & _
        PlotData.YMin.ToString() & Sep & PlotData.YMax.ToString() & Sep & _
        PlotData.ZMin.ToString() & Sep & PlotData.ZMax.ToString() & Sep & _
        PlotData.XAxisSet.ToString() & Sep & PlotData.YAxisSet.ToString() & Sep & _
        PlotData.ZAxisSet.ToString() & Sep & PlotData.Line1Vert.ToString() & Sep & _
        PlotData.Line2Vert.ToString() & Sep & PlotData.Line1Hort.ToString() & Sep & _
        PlotData.Line2Hort.ToString() & Sep & PlotData.NumGroups.ToString() & Sep & _
        PlotData.NumGroupVars.ToString() & Sep & PlotData.MaxGroupVars.ToString()

        ' Reads GroupVars from index 1 through NumGroupVars. Index 0 is not written, and a count
        ' of zero or less adds nothing.
        For J = 1 To PlotData.NumGroupVars

            ' One field per group variable. For example, NumGroupVars = 2 adds GroupVars(1) and
            ' GroupVars(2).
            SerializePlotData = SerializePlotData & Sep & PlotData.GroupVars(J).ToString()

        Next J

        ' DataLabelVar comes right after the variable list. Its position therefore shifts with
        ' NumGroupVars, and a reader must use the written count to find it.
        SerializePlotData = SerializePlotData & Sep & PlotData.DataLabelVar.ToString()

        ' The closing fields: radius variable and its percent range, X and Y add and power values,
        ' then the probability scale and shape flags, with YProbshape written before XProbShape.
        SerializePlotData = SerializePlotData & Sep & PlotData.RadiusVar.ToString() & Sep & _
        PlotData.RadiusPctMin.ToString() & Sep & PlotData.RadiusPctMax.ToString() & Sep & _
        PlotData.Xadd.ToString() & Sep & PlotData.Yadd.ToString() & Sep & _
        PlotData.Xpower.ToString() & Sep & PlotData.Ypower.ToString() & Sep & _
        PlotData.Xprobscale.ToString() & Sep & PlotData.Yprobscale.ToString() & Sep & _
        PlotData.YProbshape.ToString() & Sep & PlotData.XProbShape.ToString()

    End Function

End Module
