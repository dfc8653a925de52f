' Lays out and draws a chart legend. ArrangeLegend picks an orientation from the entry direction.
' It then either retries ChartRenderer.LegendInfoSub with a changing column or row count until the
' measured size fits the space, or hands off to ComputeLegendColumns, which places each entry in
' rows and sections and writes the legend's Width and Height. DrawLegend reads those sizes to fill
' and frame the box, then passes titles and entries to ChartRenderer and DrawLegendEntries.
' GrowSectionCounts builds the SectionCount array that ComputeLegendColumns reads, and
' UpdateLegendVisibility sets ShowLegend, which gates both ArrangeLegend and DrawLegend.
Partial Friend Module LegendRenderer
    ''' <summary>
    ''' Each LegendInfoSub trial overwrites legend.Width and legend.Height. If no trial fits, the
    ''' legend keeps the measurements of the last trial.
    ''' </summary>
    Public Sub ArrangeLegend(ByRef availableWidth As Integer, ByRef availableHeight As Integer, ByRef legend As ChartModel.LegendType)
        Dim tempLayout As ChartModel.LegendTempType
        If legend.ShowLegend <> 0 Then
            ' Directions 0 and 2 map to the same orientation. Any other direction leaves the
            ' existing Orientation unchanged.
            Select Case legend.EntryDirection
                Case 0
                    legend.Orientation = ConstantTable2.ConstantHashValue(0)
                Case 1
                    legend.Orientation = ConstantTable2.ConstantHashValue(1)
                Case 2
                    legend.Orientation = ConstantTable2.ConstantHashValue(0)
            End Select
            Select Case legend.Orientation
                Case 0
                    Dim fitToWidth As Boolean
                    fitToWidth = ConstantTable2.ConstantHashValue(0)
                    ' Fitting to width is chosen only when the direction is 0, Position falls in
                    ' one of the two table-bounded ranges, and the legend is not drawn inside the
                    ' plot.
                    If legend.EntryDirection = 0 Then
                        Select Case legend.Position
                            Case 0 To ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(48) To ConstantTable2.ConstantHashValue(48) + ConstantTable2.ConstantHashValue(12)
                                If legend.Inside = 0 Then fitToWidth = ConstantTable2.ConstantHashValue(1)
                        End Select
                    End If
                    Dim columns As Integer
                    Dim rows As Integer
                    If fitToWidth Then
                        columns = ConstantTable2.ConstantHashValue(4)
                        ' Do...Loop While runs at least once. It steps the column count down until
                        ' the width fits or the count drops below the loop bound.
                        Do
                            ChartRenderer.LegendInfoSub(columns, legend, tempLayout)
                            If legend.Width <= availableWidth Then Exit Do
                            columns -= ConstantTable2.ConstantHashValue(1)
                        Loop While columns >= ConstantTable2.ConstantHashValue(0)

                    Else
                        rows = ConstantTable2.ConstantHashValue(0)
                        ' Grows the row count until the height fits or the count passes the upper
                        ' bound, whichever comes first.
                        Do
                            ChartRenderer.LegendInfoSub(rows, legend, tempLayout)
                            If legend.Height <= availableHeight Then Exit Do
                            rows += ConstantTable2.ConstantHashValue(1)
                        Loop Until rows > ConstantTable2.ConstantHashValue(4)

                    End If

                Case ConstantTable2.ConstantHashValue(1)
                    ' Row-wise layout goes straight to ComputeLegendColumns, and tempLayout
                    ' receives the computed per-layout arrays.
                    ComputeLegendColumns(ConstantTable2.ConstantHashValue(0), availableWidth, legend, tempLayout)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Relies on Left, Top, Width and Height already set by the arrange step. Nothing is drawn when
    ''' ShowLegend is not above the table threshold.
    ''' </summary>
    Public Sub DrawLegend(ByRef plot As ChartModel.ScatterPlotType, ByRef g As Graphics)
        With plot.Legend
            Dim legendRight As Integer
            Dim legendBottom As Integer
            Dim legendLeft As Integer
            legendLeft = .Left
            If .ShowLegend > ConstantTable2.ConstantHashValue(0) Then
                legendRight = .Left + .Width
                legendBottom = .Top + .Height
                ' The fill is painted before the frame, so the frame stays visible over it.
                If .ShowFill > ConstantTable2.ConstantHashValue(0) Then PlotLayoutMath.FillRectangleShape(.Transparency, .Fill, legendLeft, legendRight, .Top, legendBottom, g)
                If .ShowFrame > ConstantTable2.ConstantHashValue(0) Then PlotLayoutMath.DrawRectangleFrame(.Frame.Group(ConstantTable2.ConstantHashValue(0)).Transparency, .Frame, legendLeft, legendRight, .Top, legendBottom, g)
                ChartRenderer.LayoutLegendTitles(ConstantTable2.ConstantHashValue(12), plot.Legend, g)
                DrawLegendEntries(ConstantTable2.ConstantHashValue(12), plot, g)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Walks the EntryOrder slots in order, and each slot's code chooses which kind of entries to
    ''' draw. Codes other than 0 to 3 draw nothing for that slot. EntryOrder must hold every index
    ''' up to the loop bound.
    ''' </summary>
    Public Sub DrawLegendEntries(ByVal sizeCode As Integer, ByRef plot As ChartModel.ScatterPlotType, ByRef g As Graphics)
        Dim order As Integer
        ' EntryId is reset once before all slots, not per slot.
        plot.Legend.EntryId = ConstantTable2.ConstantHashValue(0)
        order = ConstantTable2.ConstantHashValue(0)
        Do
            Select Case plot.Legend.EntryOrder(order)
                Case 0
                    ChartRenderer.DrawGroupEntries(sizeCode, plot.PD.NumGroups, plot.Symbols, plot.Legend, g)
                Case 1
                    DrawSeriesEntries(sizeCode, plot, g)
                Case 2
                    DrawLineEntries(sizeCode, plot.NumLines, plot.Legend, plot.ExtraLines, plot.Line, plot.Symbols, g)
                Case 3
                    ChartRenderer.ValidateSymbolRefs(sizeCode, plot.Legend, plot.ExtraSymbols, g)

            End Select
            order += ConstantTable2.ConstantHashValue(1)
        Loop Until order > ConstantTable2.ConstantHashValue(12)

    End Sub

    ''' <summary>
    ''' Assigns every entry a row, a horizontal symbol and text position, and a vertical offset. It
    ''' breaks rows on section changes, on a fixed column count, or when the next entry would pass
    ''' the usable width. It also computes the legend's outer Width and Height.
    ''' </summary>
    Public Sub ComputeLegendColumns(ByVal extraColumns As Integer, ByRef availableWidth As Integer, ByRef legend As ChartModel.LegendType, ByRef layout As ChartModel.LegendTempType)
        Dim rowSpace As Single
        Dim legendWidth As Single
        Dim position As Single
        Dim rowCount As Integer
        Dim rowStart As Integer
        Dim rowHeight As Single
        Dim rowTop As Single
        Dim rowTitleHeight As Single
        Dim titleOffset As Single
        Dim sectionEntry As Integer
        Dim sectionIndex As Integer
        Dim column As Integer
        Dim entryIndex As Integer
        Dim entryWidth As Single
        Dim newRow As Boolean
        Dim breakKind As Integer
        ' A requested column count plus extraColumns is capped at NumEntries. For example, 3
        ' requested, 2 extra and 4 entries gives 4 columns.
        If legend.NumColumns = 0 Then
            layout.NumColumns = ConstantTable2.ConstantHashValue(7)

        Else
            layout.NumColumns = NumericHelpers.MinOfTwoInts(legend.NumColumns + extraColumns, legend.NumEntries)

        End If

        layout.NumSections = ConstantTable2.ConstantHashValue(0)
        ' Copies only non-empty sections into layout.SectionCount, packed from the second table
        ' index. SectionCount {2,0,3} becomes 2, 3, so the entry loop never waits on an empty
        ' section.
        ReDim layout.SectionCount(legend.NumSections + ConstantTable2.ConstantHashValue(1))
        Dim section As Integer
        For section = ConstantTable2.ConstantHashValue(0) To legend.NumSections
            If legend.SectionCount(section) > ConstantTable2.ConstantHashValue(0) Then
                layout.NumSections += ConstantTable2.ConstantHashValue(1)
                layout.SectionCount(layout.NumSections) = legend.SectionCount(section)

            End If

        Next section
        ReDim layout.MaxSymWidth(legend.NumEntries)
        ReDim layout.MaxTextWidth(legend.NumEntries)
        ReDim layout.CumHort(legend.NumEntries)
        ReDim layout.MaxColHeight(legend.NumEntries)
        ' Usable row width is the available width minus all four margins, but never narrower than
        ' the title.
        rowSpace = availableWidth - legend.MarginInsideRight - legend.MarginInsideLeft - legend.MarginLeft - legend.MarginRight
        rowSpace = NumericHelpers.MaxFloat(rowSpace, legend.TWidthTitle)
        legendWidth = legend.TWidthTitle
        position = ConstantTable2.ConstantSingleValue(15)
        rowCount = ConstantTable2.ConstantHashValue(0)
        rowHeight = ConstantTable2.ConstantSingleValue(15)
        rowTop = ConstantTable2.ConstantSingleValue(15)
        rowTitleHeight = ConstantTable2.ConstantSingleValue(15)
        titleOffset = ConstantTable2.ConstantSingleValue(15)
        ' Height starts from the inside margins and the title. Each row's height is added only
        ' when the next row starts, and the last row is added after the loop.
        legend.Height = CInt(legend.MarginInsideBottom + legend.MarginInsideTop + legend.THeightTitle)
        sectionEntry = ConstantTable2.ConstantHashValue(0)
        sectionIndex = ConstantTable2.ConstantHashValue(1)
        column = ConstantTable2.ConstantHashValue(0)
        For entryIndex = ConstantTable2.ConstantHashValue(1) To legend.NumEntries
            Dim symbolPart As Single
            Dim titleRight As Single
            symbolPart = legend.Entry(entryIndex).WidthSymbol + legend.MarginInsideBetweenSymText
            entryWidth = symbolPart + legend.Entry(entryIndex).WidthText + legend.Entry(entryIndex).VerticalSpace
            sectionEntry += ConstantTable2.ConstantHashValue(1)
            column += ConstantTable2.ConstantHashValue(1)
            newRow = ConstantTable2.ConstantHashValue(0)
            breakKind = ConstantTable2.ConstantHashValue(0)
            ' While the entry stays in the current section, a row breaks on the fixed column
            ' count, on width overflow, or on the very first entry. Otherwise the entry opens the
            ' next section and always starts a row.
            If sectionEntry <= layout.SectionCount(sectionIndex) Then
                If legend.NumColumns > ConstantTable2.ConstantHashValue(0) Then
                    If column > legend.NumColumns Then newRow = ConstantTable2.ConstantHashValue(1)
                    breakKind = ConstantTable2.ConstantHashValue(2)
                ElseIf position + entryWidth > rowSpace Then
                    newRow = ConstantTable2.ConstantHashValue(1)
                    breakKind = ConstantTable2.ConstantHashValue(12)
                ElseIf entryIndex = ConstantTable2.ConstantHashValue(1) Then
                    breakKind = ConstantTable2.ConstantHashValue(7)
                    newRow = ConstantTable2.ConstantHashValue(1)

                End If

            Else
                sectionIndex += ConstantTable2.ConstantHashValue(1)
                sectionEntry = ConstantTable2.ConstantHashValue(1)
                newRow = ConstantTable2.ConstantHashValue(1)
                breakKind = ConstantTable2.ConstantHashValue(1)

            End If
            If newRow Then
                ' Closes the previous row: rowTop and titleOffset advance by its height and title
                ' height, then position and column restart for the new row.
                rowTop += rowHeight
                titleOffset += rowTitleHeight
                ' The gap between sections is skipped before the first entry, so no space appears
                ' above the top row.
                If entryIndex > ConstantTable2.ConstantHashValue(1) AndAlso breakKind = ConstantTable2.ConstantHashValue(1) Then
                    rowTop += legend.MarginBetweenRowSections
                    legend.Height += legend.MarginBetweenRowSections

                End If
                legend.Height = CInt(legend.Height + (rowHeight + rowTitleHeight))
                rowStart = entryIndex
                rowCount += ConstantTable2.ConstantHashValue(1)
                rowHeight = legend.Entry(entryIndex).Height
                rowTitleHeight = legend.Entry(entryIndex).TitleHeight
                position = ConstantTable2.ConstantSingleValue(15)
                column = ConstantTable2.ConstantHashValue(1)

            End If
            ' A row's height is the maximum over its entries. The loop below rewrites Vert and
            ' MaxHeight for every entry already in the row, so earlier entries pick up a taller
            ' later one.
            If legend.Entry(entryIndex).Height > rowHeight Then rowHeight = legend.Entry(entryIndex).Height
            If legend.Entry(entryIndex).TitleHeight > rowTitleHeight Then rowTitleHeight = legend.Entry(entryIndex).TitleHeight
            Dim rowEntry As Integer
            For rowEntry = rowStart To entryIndex
                legend.Entry(rowEntry).Vert = rowTop + titleOffset
                legend.Entry(rowEntry).MaxHeight = rowHeight
                legend.Entry(rowEntry).MaxTitleHeight = rowTitleHeight
            Next rowEntry

            ' Reads the previous entry's VerticalSpace, so for the first entry the Entry array
            ' must have an element at index 0.
            position += legend.Entry(entryIndex - ConstantTable2.ConstantHashValue(1)).VerticalSpace
            If column > ConstantTable2.ConstantHashValue(1) Then position += legend.MarginInsideBetweenColumns
            ' The symbol starts at the current position, and the text follows after the symbol
            ' width plus the symbol-to-text gap.
            legend.Entry(entryIndex).HortSymbol = position
            legend.Entry(entryIndex).SymbolSpace = legend.Entry(entryIndex).WidthSymbol
            legend.Entry(entryIndex).HortText = position + symbolPart
            titleRight = legend.Entry(entryIndex).TitleWidth + position
            position += entryWidth
            ' legendWidth tracks the farthest right edge of any entry or entry title, starting
            ' from the title width.
            If position > legendWidth Then legendWidth = position
            If titleRight > legendWidth Then legendWidth = titleRight

        Next entryIndex
        ' Adds the final row, which no later break closed.
        legend.Height = CInt(legend.Height + (rowHeight + rowTitleHeight))
        ' Only the inside margins are added to the content width, even though rowSpace also
        ' subtracted the outer margins.
        legend.Width = CInt(legendWidth + legend.MarginInsideRight + legend.MarginInsideLeft)

    End Sub

    ''' <summary>
    ''' The caller keeps one sectionOpened variable across calls. The first call with a positive
    ''' entryCount opens a section, and ReDim Preserve keeps earlier counts. Every call then adds
    ''' one to the current section's count.
    ''' </summary>
    Public Sub GrowSectionCounts(ByRef sectionOpened As Integer, ByVal entryCount As Integer, ByRef legend As ChartModel.LegendType)
        If sectionOpened = ConstantTable2.ConstantHashValue(0) And entryCount > ConstantTable2.ConstantHashValue(0) Then
            sectionOpened = ConstantTable2.ConstantHashValue(1)
            legend.NumSections += ConstantTable2.ConstantHashValue(1)
            ReDim Preserve legend.SectionCount(legend.NumSections)
        End If
        legend.SectionCount(legend.NumSections) += ConstantTable2.ConstantHashValue(1)

    End Sub

    ''' <summary>
    ''' Active 0 always hides the legend. Otherwise the legend shows unless ActiveOnlyIfMultiGroups
    ''' is set and groupCount does not exceed the table threshold.
    ''' </summary>
    Public Sub UpdateLegendVisibility(ByVal groupCount As Integer, ByRef legend As ChartModel.LegendType)
        Select Case legend.Active
            Case 0
                legend.ShowLegend = ConstantTable2.ConstantHashValue(0)

            Case Else
                If legend.ActiveOnlyIfMultiGroups = 0 Then
                    legend.ShowLegend = ConstantTable2.ConstantHashValue(1)

                Else
                    If groupCount > ConstantTable2.ConstantHashValue(1) Then
                        legend.ShowLegend = ConstantTable2.ConstantHashValue(1)

                    Else
                        legend.ShowLegend = ConstantTable2.ConstantHashValue(0)

                    End If

                End If

        End Select

    End Sub

End Module
