' Lays out and paints a chart legend and the small border plots drawn along the plot's axes.
' LayoutLegendTitles walks the legend's two title lines in a numeric mode: mode 1 measures and
' totals the title size, mode 2 only measures, and mode 3 measures and draws. As it goes, it moves
' a vertical cursor stored on the legend. DrawLegendEntries then dispatches each configured entry
' kind with the same mode, and DrawLegend fills and frames the box before calling both in that
' order. DrawBorderPlots keeps the points inside both axis ranges, sorts them per axis, and passes
' the sorted data to each active dot, trace, histogram and box border plot. SetLegendGroupText
' resets a legend group to one of four default option sets.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Module ChartRenderer

    ''' <summary>
    ''' Runs one pass over the two legend titles. The totals set in mode 1 (THeightTitle,
    ''' TWidthTitle) stay on the legend, so a later mode-3 pass can use the widest title as the
    ''' minimum drawing width. VertPosition is left just below the last active title for the entry
    ''' routines that follow.
    ''' </summary>
    Public Sub LayoutLegendTitles(ByVal mode As Integer, ByRef legend As LegendType, ByRef g As Graphics)
        Dim textWidth As Single
        Dim textHeight As Single
        ' Uses the objects returned by Clone rather than legend.Label and legend.Label2 directly,
        ' and forces their vertical alignment to 0 before measuring and drawing.
        Dim LabelOne As TextLineStructure = legend.Label.Clone
        Dim LabelTwo As TextLineStructure = legend.Label2.Clone

        LabelOne.VertAlign(LabelOne.LayType) = 0
        LabelTwo.VertAlign(LabelTwo.LayType) = 0

        ' Only mode 1 resets the accumulated sizes and the section and entry counters. Other modes
        ' rely on the values an earlier mode-1 pass stored.
        Select Case mode
            Case 1
                legend.NumSections = 0

                ' With NumSections at 0, this ReDim gives SectionCount a single element at index
                ' 0.
                ReDim legend.SectionCount(legend.NumSections)
                legend.THeightTitle = ConstantTable2.ConstantFloatValue(15)
                legend.MaxTHeight = ConstantTable2.ConstantFloatValue(15)
                legend.MaxBoxHeight = ConstantTable2.ConstantFloatValue(15)
                legend.NumEntries = 0
                legend.TWidthTitle = ConstantTable2.ConstantFloatValue(15)
        End Select

        ' The cursor starts at the legend's top plus an inside margin. HortPosition is an offset
        ' from legend.Left, which is why drawing later adds legend.Left to it.
        legend.VertPosition = legend.Top + legend.MarginInside(ConstantTable2.ConstantHashValue(2))
        legend.HortPosition = legend.MarginInside(0)

        If LabelOne.Active <> 0 Then
            ' The margin above is added before the title is measured or drawn, and the text height
            ' plus the margin below are added after. For example, with Top 100, an inside margin
            ' of 5, margin above 2, height 12 and margin below 3, the second title starts its
            ' margin at 122.
            legend.VertPosition += LabelOne.MarginAbove(LabelOne.LayType)

            Select Case mode
                Case 1
                    Call MeasureTextLine(LabelOne, textWidth, textHeight, g)
                    ' For the first title, mode 1 replaces the initial constant with its real
                    ' height including both margins. The second title then adds to this value
                    ' instead of replacing it.
                    legend.THeightTitle = textHeight + LabelOne.MarginAbove(LabelOne.LayType) + LabelOne.MarginBelow(LabelOne.LayType)
                    legend.TWidthTitle = textWidth
                Case 2
                    Call MeasureTextLine(LabelOne, textWidth, textHeight, g)
                Case 3
                    Call MeasureTextLine(LabelOne, textWidth, textHeight, g)
                    ' The draw width is the larger of the legend's inner width and the widest
                    ' measured title. A 200-wide box with inside margins of 10 and 10 and a
                    ' 150-wide title gives 180; a 250-wide title gives 250.
                    textWidth = NumericHelpers.MaxFloat(legend.Width - legend.MarginInside(0) - legend.MarginInside(1), legend.TWidthTitle)
                    Call DrawLabelText(LabelOne, textWidth, textHeight, legend.Left + legend.HortPosition, legend.VertPosition, 1, g)
            End Select
            ' For a mode outside 1 to 3 nothing is measured, so textHeight keeps its earlier
            ' value: 0 for the first title, or the first title's height for the second.
            legend.VertPosition += textHeight + LabelOne.MarginBelow(LabelOne.LayType)
        End If

        If LabelTwo.Active <> 0 Then
            legend.VertPosition += LabelTwo.MarginAbove(LabelTwo.LayType)

            Select Case mode
                Case 1
                    Call MeasureTextLine(LabelTwo, textWidth, textHeight, g)
                    ' Adds this title's height to the first title's total and keeps the wider of
                    ' the two widths, so mode 3 centres both titles within one common width.
                    legend.THeightTitle += textHeight + LabelTwo.MarginAbove(LabelTwo.LayType) + LabelTwo.MarginBelow(LabelTwo.LayType)
                    legend.TWidthTitle = NumericHelpers.MaxFloat(textWidth, legend.TWidthTitle)
                Case 2
                    Call MeasureTextLine(LabelTwo, textWidth, textHeight, g)
                Case 3
                    Call MeasureTextLine(LabelTwo, textWidth, textHeight, g)
                    textWidth = NumericHelpers.MaxFloat(legend.Width - legend.MarginInside(0) - legend.MarginInside(1), legend.TWidthTitle)
                    Call DrawLabelText(LabelTwo, textWidth, textHeight, legend.Left + legend.HortPosition, legend.VertPosition, 1, g)
            End Select
            legend.VertPosition += textHeight + LabelTwo.MarginBelow(LabelTwo.LayType)
        End If
    End Sub

    ''' <summary>
    ''' Walks the legend's entry order from index 0 to NumEntryOrder inclusive and dispatches each
    ''' code to its entry routine. Codes other than 0 to 3 are skipped silently.
    ''' </summary>
    Public Sub DrawLegendEntries(ByVal mode As Integer, ByRef plot As BoundaryCalculator.GSPlotType, ByRef g As Graphics)
        Dim lastEntry As Integer
        Dim entry As Integer

        ' EntryId is set back to 0 at the start of every pass, so each mode begins from the same
        ' counter no matter what an earlier pass left there.
        plot.Legend.EntryId = 0
        lastEntry = plot.Legend.NumEntryOrder
        For entry = 0 To lastEntry
            Select Case plot.Legend.EntryOrder(entry)
                Case 0
                    Call DrawGroupEntries(mode, plot.PD.NumGroups, plot.Symbols, plot.Legend, g)
                Case 1
                    ' The array has ConstantHashValue(24) slots. Slot 0 and any slot not assigned
                    ' below keep their default value.
                    Dim LineEntries As LineType() = New LineType(ConstantTable2.ConstantHashValue(24) - 1) {}
                    LineEntries(1) = plot.LineZ.Clone
                    LineEntries(ConstantTable2.ConstantHashValue(2)) = plot.LineEff1.Clone
                    LineEntries(ConstantTable2.ConstantHashValue(12)) = plot.LineEff2.Clone
                    LineEntries(ConstantTable2.ConstantHashValue(7)) = plot.LineFut1.Clone
                    LineEntries(ConstantTable2.ConstantHashValue(15)) = plot.LineFut2.Clone
                    ' Two of these slots reuse LineZ for their line, while their symbols below
                    ' come from SymZeff and SymZfut.
                    LineEntries(ConstantTable2.ConstantHashValue(8)) = plot.LineZ.Clone
                    LineEntries(ConstantTable2.ConstantHashValue(6)) = plot.LineZ.Clone
                    ' These assignments write into plot.Symbols, which is passed ByRef. The group
                    ' symbols at these indices are overwritten on the caller's plot, not only for
                    ' this call.
                    plot.Symbols.Group(1) = plot.SymZ.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(2)) = plot.SymEff1.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(12)) = plot.SymEff2.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(7)) = plot.SymFut1.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(15)) = plot.SymFut2.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(8)) = plot.SymZeff.Clone
                    plot.Symbols.Group(ConstantTable2.ConstantHashValue(6)) = plot.SymZfut.Clone

                    Call DrawLineEntries(mode, plot.PD.NumGroups, LineEntries, plot.Symbols, plot.SymZ, plot.Legend, plot.BndOrder, plot.ShowSym, plot.VLineExtent, plot.ShowCrossedSyms, plot.GSParms, g)
                Case 2
                    Call DrawExtraLineEntries(mode, plot.NumLines, plot.Legend, plot.ExtraLines, plot.Line, g)
                Case 3
                    Call ValidateSymbolRefs(mode, plot.Legend, plot.ExtraSymbols, g)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Draws every active marginal plot from the data points that fall inside the current axis
    ''' ranges. Vertical plots use Y values and horizontal plots use X values, each in ascending
    ''' order with their group ids.
    ''' </summary>
    Public Sub DrawBorderPlots(ByRef plot As BoundaryCalculator.GSPlotType, ByVal points() As PlotArrayType, ByRef g As Graphics)
        ' The arrays are 1-based, so slot 0 is unused. They are sized for all N points before
        ' filtering.
        Dim xValues As Double() = New Double(plot.PD.N) {}
        Dim yValues As Double() = New Double(plot.PD.N) {}
        Dim groupIds As Integer() = New Integer(plot.PD.N) {}
        Dim index As Integer
        Dim scaledX As Double
        Dim scaledY As Double
        Dim j As Integer
        Dim pointCount As Integer = 0
        Dim xOrder() As Integer
        Dim yOrder() As Integer
        Dim xGroups() As Integer
        Dim yGroups() As Integer

        ' Each point is moved into its axis scale before the range test, so log axes are compared
        ' in transformed units. Points outside either axis range are dropped.
        For index = 1 To plot.PD.N
            With points(index)
                scaledX = TransformAxisValue(.XValue, plot.Axis(ConstantTable2.ConstantHashValue(12)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(12)).LogBaseId)
                scaledY = TransformAxisValue(.YValue, plot.Axis(0).Scale, plot.Axis(0).LogBaseId)
                If PlotDrawingHelpers.IsBetween(scaledX, plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum, plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum) Then
                    If PlotDrawingHelpers.IsBetween(scaledY, plot.Axis(0).Ref.Minimum, plot.Axis(0).Ref.Maximum) Then
                        pointCount = pointCount + 1
                        ' pointCount doubles as the write index, so the kept points are packed
                        ' into slots 1 to pointCount in input order.
                        xValues(pointCount) = scaledX
                        yValues(pointCount) = scaledY
                        groupIds(pointCount) = .Group
                    End If
                End If
            End With
        Next index

        ' When no point lies inside both ranges, nothing is drawn and the border plot settings are
        ' left unchanged.
        If pointCount >= 1 Then
            ' Trims the value arrays to the kept points. groupIds is not trimmed, but it is only
            ' read through the order indices, which stay within 1 to pointCount.
            ReDim Preserve xValues(pointCount)
            ReDim Preserve yValues(pointCount)
            ReDim xOrder(pointCount)
            ReDim yOrder(pointCount)
            ReDim xGroups(pointCount)
            ReDim yGroups(pointCount)

            ' Sorting is only done when a vertical border plot has a nonzero Active flag.
            ' Otherwise yOrder and yGroups stay zero-filled.
            If plot.BorderDotVert.Active + plot.BorderBoxVert.Active + plot.BorderHistoVert.Active + plot.BorderDTraceVert.Active <> 0 Then
                Call GradientSorter.SortIndex(pointCount, yValues, yOrder)
                For j = 1 To pointCount
                    ' yOrder(j) is used as an index into the packed points, so yGroups lines up
                    ' the group ids with the sorted order. For example, values 5, 2, 9 in groups
                    ' A, B, C with order 2, 1, 3 give groups B, A, C.
                    yGroups(j) = groupIds(yOrder(j))
                Next
            End If

            If plot.BorderDotHort.Active + plot.BorderBoxHort.Active + plot.BorderHistoHort.Active + plot.BorderDTraceHort.Active <> 0 Then
                Call GradientSorter.SortIndex(pointCount, xValues, xOrder)
                For j = 1 To pointCount
                    xGroups(j) = groupIds(xOrder(j))
                Next
            End If

            ' Each vertical plot takes the Y axis range as its value range and two Meta.AxisLoc
            ' slots as the band it is drawn in. Only Active values 1 and 2 draw.
            With plot.BorderDotVert
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .XMin = plot.Axis(0).Ref.Minimum
                        .XMax = plot.Axis(0).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2))
                        .Bound2 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12))

                        Call DrawDotPlot(plot.BorderDotVert, plot.Meta, yValues, yOrder, yGroups, plot.Symbols, g)
                End Select
            End With

            ' Horizontal plots mirror the vertical ones using the X axis range and the bounds
            ' AxisLoc(0) and AxisLoc(1).
            With plot.BorderDotHort
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .XMin = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum
                        .XMax = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(0)
                        .Bound2 = plot.Meta.AxisLoc(1)

                        Call DrawDotPlot(plot.BorderDotHort, plot.Meta, xValues, xOrder, xGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderDTraceVert
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(0).Ref.Minimum
                        .XMax = plot.Axis(0).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2))
                        .Bound2 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12))
                        Call DrawTracePlot(plot.BorderDTraceVert, plot.Meta, yValues, yOrder, yGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderDTraceHort
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum
                        .XMax = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(0)
                        .Bound2 = plot.Meta.AxisLoc(1)
                        Call DrawTracePlot(plot.BorderDTraceHort, plot.Meta, xValues, xOrder, xGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderHistoVert
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(0).Ref.Minimum
                        .XMax = plot.Axis(0).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2))
                        .Bound2 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12))

                        Call DrawHistogram(plot.BorderHistoVert, plot.Meta, yValues, yOrder, yGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderHistoHort
                Select Case .Active
                    Case 1, 2
                        .N = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum
                        .XMax = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(0)
                        .Bound2 = plot.Meta.AxisLoc(1)

                        Call DrawHistogram(plot.BorderHistoHort, plot.Meta, xValues, xOrder, xGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderBoxVert
                Select Case .Active
                    Case 1, 2
                        ' Box plots store the count in PointCount rather than N.
                        .PointCount = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(0).Ref.Minimum
                        .XMax = plot.Axis(0).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2))
                        .Bound2 = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12))

                        Call DrawBoxPlot(plot.BorderBoxVert, plot.Meta, yValues, yOrder, yGroups, plot.Symbols, g)
                End Select
            End With

            With plot.BorderBoxHort
                Select Case .Active
                    Case 1, 2
                        .PointCount = pointCount
                        .NumGroups = plot.PD.NumGroups
                        .XMin = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum
                        .XMax = plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum
                        .Bound1 = plot.Meta.AxisLoc(0)
                        .Bound2 = plot.Meta.AxisLoc(1)

                        Call DrawBoxPlot(plot.BorderBoxHort, plot.Meta, xValues, xOrder, xGroups, plot.Symbols, g)
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Paints the legend box when ShowLegend is nonzero. The fill goes first, then the frame over
    ''' it, then the titles and entries on top.
    ''' </summary>
    Public Sub DrawLegend(ByRef plot As BoundaryCalculator.GSPlotType, ByRef g As Graphics)
        Dim legendLeft As Integer
        Dim legendRight As Integer
        Dim legendBottom As Integer

        With plot.Legend
            ' legendLeft is set even for a hidden legend, but it is only used inside the
            ' ShowLegend branch.
            legendLeft = .Left

            If .ShowLegend <> 0 Then
                legendBottom = .Top + .Height
                legendRight = .Left + .Width

                If .ShowFill <> 0 Then
                    Call FillGradientRectangle(.Transparency, .Fill, legendLeft, legendRight, .Top, legendBottom, g)
                End If

                If .ShowFrame <> 0 Then
                    Call DrawLineGroups(.Frame, legendLeft, legendRight, .Top, legendBottom, g)
                End If

                ' The same table value is passed as the mode to both calls. Titles and entries
                ' therefore run the same kind of pass, and the entries start from the cursor the
                ' titles left on plot.Legend.
                Call LayoutLegendTitles(ConstantTable2.ConstantHashValue(12), plot.Legend, g)
                Call DrawLegendEntries(ConstantTable2.ConstantHashValue(12), plot, g)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets a legend group to defaults chosen by mode. The label text is a string-table prefix
    ''' followed by the group number, so group 3 gets that prefix plus "3". A mode outside 1 to 4
    ''' leaves the group unchanged.
    ''' </summary>
    Public Sub SetLegendGroupText(ByVal mode As Integer, ByVal groupNumber As Integer, ByRef group As LegendGroupType2)

        Select Case mode
            Case 1
                group.TxT.ApplyNoteStyle(1, StringTable.GetString(1381820) & groupNumber.ToString)
                group.Title.ApplyHeaderStyle(1, StringTable.GetString(1381810))
                group.TxT.ApplyLayoutDefaults(0)
                group.Title.ApplyLayoutDefaults(0)
                group.SymbolSize = ConstantTable2.ConstantHashValue(149)
                group.CustomFont = 0
                group.CustomLabel = 0
                group.CustomLayout = 0
                group.CustomTitle = 0
                group.Length = ConstantTable2.ConstantHashValue(65)
                group.Width = 1
                ' Mode 1 is the only set that makes the group visible; modes 2 to 4 set Show to 0.
                group.Show = 1
                group.NewColumn = 0
                group.ShowVertSpace = 0
                group.VerticalSpace = ConstantTable2.ConstantHashValue(4)
            Case 2
                group.TxT.ApplyNoteStyle(1, StringTable.GetString(1381820) & groupNumber.ToString)
                group.Title.ApplyHeaderStyle(1, StringTable.GetString(1381810))
                group.TxT.ApplyLayoutDefaults(0)
                group.Title.ApplyLayoutDefaults(0)
                group.CustomFont = 0
                group.CustomLabel = 0
                group.CustomLayout = 0
                group.CustomTitle = 0
                group.SymbolSize = ConstantTable2.ConstantHashValue(149)
                group.Length = ConstantTable2.ConstantHashValue(65)
                group.Show = 0
                group.Width = 1
                ' Only mode 2 also resets symbol display, grouping, label order and the combining
                ' text.
                group.ShowSymbols = 0
                group.ShowByGroups = 0
                group.LabelOrder = 0
                group.CombiningText = StringTable.GetString(1403798)
                group.NewColumn = 0
                group.ShowVertSpace = 0
                group.VerticalSpace = ConstantTable2.ConstantHashValue(4)
            Case 3
                ' Mode 3 uses a different label prefix and leaves SymbolSize and CustomLabel as
                ' they were.
                group.TxT.ApplyNoteStyle(1, StringTable.GetString(1403785) & groupNumber.ToString)
                group.Title.ApplyHeaderStyle(1, StringTable.GetString(1381810))
                group.TxT.ApplyLayoutDefaults(0)
                group.Title.ApplyLayoutDefaults(0)
                group.CustomFont = 0
                group.CustomLayout = 0
                group.CustomTitle = 0
                group.Length = ConstantTable2.ConstantHashValue(65)
                group.Show = 0
                group.Width = 1
                group.NewColumn = 0
                group.ShowVertSpace = 0
                group.VerticalSpace = ConstantTable2.ConstantHashValue(4)
            Case 4
                ' Mode 4 leaves Length and Width as they were.
                group.TxT.ApplyNoteStyle(1, StringTable.GetString(1402072) & groupNumber.ToString)
                group.Title.ApplyHeaderStyle(1, StringTable.GetString(1381810))
                group.TxT.ApplyLayoutDefaults(0)
                group.Title.ApplyLayoutDefaults(0)
                group.CustomFont = 0
                group.CustomLabel = 0
                group.CustomLayout = 0
                group.CustomTitle = 0
                group.SymbolSize = ConstantTable2.ConstantHashValue(149)
                group.Show = 0
                group.NewColumn = 0
                group.ShowVertSpace = 0
                group.VerticalSpace = ConstantTable2.ConstantHashValue(4)
        End Select

    End Sub

    ''' <summary>
    ''' Forwards to ApplySymbolStyle with a fixed value from the constant table as its third
    ''' argument, so callers supply only the symbol, group index and colour.
    ''' </summary>
    Friend Sub SetSymbolColor(ByRef symbol As SymbolStructure, ByVal groupIndex As Integer, ByRef color As Color)
        Call ApplySymbolStyle(symbol, groupIndex, ConstantTable2.ConstantFloatValue(9), color)
    End Sub

End Module
