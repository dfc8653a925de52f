' Draws one or more box-and-whisker plots on a Graphics surface, with the boxes laid out either
' side by side (vertical value axis) or stacked (horizontal value axis). DrawBoxPlot seeds one
' five-number summary per active group and has ComputeBoxPlotSummaries fill them from data,
' reached through idat and groupOf. It then maps each summary onto pixel positions between
' plot.Bound1 and plot.Bound2. For each group it paints the box fill, the whiskers with caps, the
' median line, the box frame, and the mild and severe outlier symbols in that order, then steps
' the next group's box along the other axis. The plot background goes down before the groups and
' the outer frame after them, and both use one rectangle built from the frame fields and
' meta.iExtend.
Partial Module ChartRenderer

    ''' <summary>
    ''' data is only read through idat. groupOf and idat are read at indexes 1 through
    ''' plot.PointCount, and each idat entry must be a valid index into data. NumGroupsActive,
    ''' GroupStart, the four edges and FrameWidth are written on plot here before they are read, so
    ''' their incoming values matter only where the switches below leave them untouched.
    ''' </summary>
    Public Sub DrawBoxPlot(plot As BorderBoxPlotType, meta As MetaType, data() As Double, idat() As Integer, groupOf() As Integer, symbols As SymbolGroupsStructure, ByRef g As Graphics)

        Dim frameLeft, frameRight, frameTop, frameBottom As Integer
        Dim extendLeft, extendRight, extendTop, extendBottom As Object
        Dim boxLeft, boxRight, capLeft, capRight, whiskerX As Integer
        Dim valueScale As Double
        Dim frameCenter, baseLine, groupStep As Integer
        Dim fenceSymbols, medianSymbols As SymbolGroupsStructure
        Dim boxTop, boxBottom, capTop, capBottom, whiskerY As Integer
        Dim hValueScale As Double
        Dim frameMiddle, hBaseLine, hGroupStep As Integer
        Dim hFenceSymbols, hMedianSymbols As SymbolGroupsStructure

        ' With fewer points than the ConstantHashValue(2) threshold nothing is drawn at all, not
        ' even the plot fill or the plot frame.
        If plot.PointCount >= ConstantTable2.ConstantHashValue(2) Then
            Dim summaries() As FiveNumberSummaryType
            Dim dataRange As Double

            ' GroupType 0 draws groups 1 through NumGroups, while GroupType 1 pools everything
            ' into a single pass with index 0. Any other value leaves NumGroupsActive and
            ' GroupStart as they already are on plot.
            Select Case plot.GroupType
                Case 0
                    plot.NumGroupsActive = plot.NumGroups
                    plot.GroupStart = 1
                Case 1
                    plot.NumGroupsActive = 0
                    plot.GroupStart = 0
            End Select
            ' ReDim gives indexes 0 through NumGroupsActive. Under GroupType 0, slot 0 is
            ' allocated but is neither seeded nor drawn.
            ReDim summaries(plot.NumGroupsActive)
            ' Each active summary gets its fence multipliers before ComputeBoxPlotSummaries runs,
            ' so they reach that call as inputs rather than results.
            For index As Integer = plot.GroupStart To plot.NumGroupsActive
                With summaries(index)
                    .Percentile = 1
                    .InnerFence = plot.MultInnerFence
                    .OuterFence = plot.MultOuterFence
                End With
            Next
            ' Nothing else in this method sets the quartile, adjacent or severe fields read below,
            ' so all of them come from this call.
            ComputeBoxPlotSummaries(plot, data, idat, groupOf, summaries)
            ' dataRange is the divisor of both valueScale and hValueScale. For example, XMin 0 and
            ' XMax 100 give 100, and with Bound1 50 and Bound2 450 the scale is 400 / 100 = 4
            ' pixels per data unit. A range at or below the ConstantKeyValue(5) threshold is
            ' replaced by ConstantKeyValue(0) before it is used in that division.
            dataRange = Math.Abs(plot.XMax - plot.XMin)
            If dataRange <= ConstantTable2.ConstantKeyValue(5) Then
                dataRange = ConstantTable2.ConstantKeyValue(0)
            End If

            Dim symbolX, symbolY, grp, symbolGroup As Integer
            Dim q75Pos, q25Pos, medianPos, upperAdjPos, lowerAdjPos As Integer
            Dim boxFillStyle As FillStructure
            Dim symbol As SymbolStructure
            Dim fenceLines, medianLines As LineGroupsStructure
            Dim outlierBrush As Brush
            Dim symbolSize, halfSymbol As Integer
            Dim severeBrush As Brush
            Dim severeSize, severeHalf As Integer
            Dim hSymbolY, hGrp, hSymbolGroup As Integer
            Dim hQ75Pos, hQ25Pos, hMedianPos, hUpperAdjPos, hLowerAdjPos As Integer
            Dim hBoxFillStyle As FillStructure
            Dim hFenceLines, hMedianLines As LineGroupsStructure
            Dim hOutlierBrush As Brush
            Dim hSymbolSize, hHalfSymbol As Integer
            Dim hSevereBrush As Brush
            Dim hSevereSize, hSevereHalf As Integer

            ' VertHort 0 places the boxes side by side with values rising up the screen. VertHort
            ' 1 stacks them with values growing to the right. Any other value draws no boxes.
            Select Case plot.VertHort
                Case 0
                    ' The plotting area spans Bound1 to Bound2 on the value axis and BoxWidth (at
                    ' least 1) from BoxLeftOrTop on the other axis.
                    plot.TopEdge = plot.Bound1
                    plot.BottomEdge = plot.Bound2
                    plot.LeftEdge = plot.BoxLeftOrTop
                    plot.RightEdge = plot.BoxLeftOrTop + NumericHelpers.MaxIntValue(plot.BoxWidth, 1)
                    ' Only the value axis is widened by meta.iExtend: the top moves up and the
                    ' bottom moves down, while the left and right stay at the frame fields.
                    extendLeft = 0
                    extendRight = 0
                    extendTop = 0 - meta.iExtend(ConstantTable2.ConstantHashValue(12))
                    extendBottom = meta.iExtend(ConstantTable2.ConstantHashValue(2))
                    boxLeft = plot.BoxLeftOrTop
                    boxRight = plot.BoxLeftOrTop + plot.BoxWidth
                    ' The cap ends and the whisker line sit at constant fractions of BoxWidth from
                    ' the first box's left edge, and the loop shifts all of them together for each
                    ' later group.
                    capLeft = CInt(plot.BoxLeftOrTop + plot.BoxWidth * ConstantTable2.ConstantKeyValue(55))
                    capRight = CInt(plot.BoxLeftOrTop + plot.BoxWidth * ConstantTable2.ConstantKeyValue(277))
                    whiskerX = CInt(plot.BoxLeftOrTop + plot.BoxWidth / ConstantTable2.ConstantKeyValue(8))
                    valueScale = Math.Abs(plot.Bound1 - plot.Bound2) / dataRange
                    plot.FrameWidth = plot.BoxFrame.Group(0).Style.Width
                    frameCenter = CInt(plot.LeftEdge + plot.FrameWidth / ConstantTable2.ConstantKeyValue(8))
                    ' Values are measured upward from BottomEdge, because screen y grows downward.
                    baseLine = plot.BottomEdge
                    ' This is the distance from one group's box to the next. For example, BoxWidth
                    ' 20, MarginBetween 10 and a frame line width of 2 give a step of 32 pixels.
                    groupStep = plot.BoxWidth + plot.MarginBetween + plot.FrameWidth
                    frameLeft = plot.FrameLeftOrTop
                    frameRight = plot.FrameRightOrBottom
                    frameTop = plot.TopEdge
                    frameBottom = plot.BottomEdge

                    ' The background is painted before any group so that boxes, whiskers and
                    ' symbols drawn later appear on top of it, since GDI+ paints in call order.
                    If plot.ShowPlotFill <> 0 Then
                        FillGradientRectangle(plot.PlotFillTransparency, plot.PlotFill, CInt(frameLeft + extendLeft), CInt(frameRight + extendRight), CInt(frameTop + extendTop), CInt(frameBottom + extendBottom), g)
                    End If

                    ' In pooled mode the loop runs once with grp 0, but symbols are picked with
                    ' group 1. The outlier scans then match only points whose groupOf entry is 0.
                    For grp = plot.GroupStart To plot.NumGroupsActive
                        symbolGroup = grp
                        If plot.GroupType = 1 Then
                            symbolGroup = 1
                        End If
                        ' Each position is baseLine minus (value - XMin) * valueScale. With
                        ' baseLine 450, XMin 0 and scale 4, a Q75 of 80 lands at y 130 and a Q25
                        ' of 20 at y 370, so q75Pos is the box top and q25Pos its bottom.
                        q75Pos = CInt(baseLine - (summaries(grp).Q75 - plot.XMin) * valueScale)
                        q25Pos = CInt(baseLine - (summaries(grp).Q25 - plot.XMin) * valueScale)
                        medianPos = CInt(baseLine - (summaries(grp).Q50 - plot.XMin) * valueScale)
                        upperAdjPos = CInt(baseLine - (summaries(grp).UpperAdjacent - plot.XMin) * valueScale)
                        lowerAdjPos = CInt(baseLine - (summaries(grp).LowerAdjacent - plot.XMin) * valueScale)

                        ' The first group uses the positions set before the loop, and each later
                        ' group shifts them by one groupStep. With a step of 32, the third group's
                        ' box starts 64 pixels right of the first.
                        If grp > plot.GroupStart Then
                            boxLeft = boxLeft + groupStep
                            capLeft = capLeft + groupStep
                            boxRight = boxRight + groupStep
                            capRight = capRight + groupStep
                            frameCenter = frameCenter + groupStep
                            whiskerX = whiskerX + groupStep
                        End If

                        ' fill box
                        If plot.ShowBoxFill <> 0 Then
                            ' Colour source 0 uses the plot's own box fill. Colour source 1 takes
                            ' the fill of the symbol SelectSymbol returns for this group, so each
                            ' box can match its group's data symbols.
                            Select Case plot.BoxFillColorSource
                                Case 0
                                    FillGradientRectangle(plot.BoxFillTransparency, plot.BoxFill, boxLeft, boxRight, q75Pos, q25Pos, g)
                                Case 1
                                    symbol = SelectSymbol(symbolGroup, symbols)
                                    boxFillStyle = CType(symbol.Fill.Clone(), FillStructure)
                                    FillGradientRectangle(plot.BoxFillTransparency, boxFillStyle, boxLeft, boxRight, q75Pos, q25Pos, g)
                            End Select
                        End If

                        ' Two whiskers run along whiskerX from the box edges out to the adjacent
                        ' values, and two caps span capLeft to capRight at those adjacent
                        ' positions. The whisker pair passes one ConstantHashValue code as
                        ' DrawLineSeries' first argument and the caps another.
                        If plot.ShowFence <> 0 Then
                            Select Case plot.FenceColorSource
                                Case 0
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), whiskerX, q75Pos, whiskerX, upperAdjPos, plot.Fence, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), whiskerX, q25Pos, whiskerX, lowerAdjPos, plot.Fence, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), capLeft, upperAdjPos, capRight, upperAdjPos, plot.Fence, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), capLeft, lowerAdjPos, capRight, lowerAdjPos, plot.Fence, fenceSymbols, g)
                                Case 1
                                    ' Colour source 1 sets Group(0).Fill to this group's symbol
                                    ' fill on the result of Clone(), not on plot.Fence itself.
                                    fenceLines = CType(plot.Fence.Clone(), LineGroupsStructure)
                                    With fenceLines.Group(0)
                                        symbol = SelectSymbol(symbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), whiskerX, q75Pos, whiskerX, upperAdjPos, fenceLines, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), whiskerX, q25Pos, whiskerX, lowerAdjPos, fenceLines, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), capLeft, upperAdjPos, capRight, upperAdjPos, fenceLines, fenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), capLeft, lowerAdjPos, capRight, lowerAdjPos, fenceLines, fenceSymbols, g)
                            End Select
                        End If

                        ' The median is one line across the full box width at the Q50 position.
                        If plot.ShowMedian <> 0 Then
                            Select Case plot.MedianColorSource
                                Case 0
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), boxLeft, medianPos, boxRight, medianPos, plot.Median, medianSymbols, g)
                                Case 1
                                    medianLines = CType(plot.Median.Clone(), LineGroupsStructure)
                                    With medianLines.Group(0)
                                        symbol = SelectSymbol(symbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), boxLeft, medianPos, boxRight, medianPos, medianLines, medianSymbols, g)
                            End Select
                        End If

                        ' FrameWidth is re-read from the frame style here. The outline is drawn
                        ' after the fill, whiskers and median, so it lies over them.
                        If plot.ShowBoxFrame <> 0 Then
                            plot.FrameWidth = plot.BoxFrame.Group(0).Style.Width
                            Select Case plot.BoxFrameColorSource
                                Case 0
                                    DrawLineGroups(plot.BoxFrame, boxLeft, boxRight, q75Pos, q25Pos, g)
                                Case 1
                                    Dim frameLines As LineGroupsStructure = CType(plot.BoxFrame.Clone(), LineGroupsStructure)
                                    With frameLines.Group(0)
                                        symbol = SelectSymbol(symbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineGroups(frameLines, boxLeft, boxRight, q75Pos, q25Pos, g)
                            End Select
                        End If

                        ' A brush is made for each group from OutColor and OutTransparency and is
                        ' disposed at the end of this block. An OutSize of 0 is treated as 1.
                        If plot.ShowOutliers <> 0 Then
                            outlierBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(plot.OutTransparency), Color.FromArgb(plot.OutColor)))
                            Select Case plot.OutSize
                                Case 0
                                    symbolSize = 1
                                Case Else
                                    symbolSize = plot.OutSize
                            End Select
                            ' Both symbolX and symbolY are reduced by halfSymbol, so the whisker
                            ' position and the value position get the same offset.
                            halfSymbol = CInt(symbolSize / ConstantTable2.ConstantKeyValue(8))
                            symbolX = whiskerX - halfSymbol
                            ' The scan runs from the last point backwards and stops at the first
                            ' point of this group at or below UpperAdjacent; severe values and
                            ' points of other groups are passed over. Which values get drawn
                            ' therefore depends on the order idat gives to the group's values.
                            For p As Integer = plot.PointCount To 1 Step -1
                                If groupOf(p) = grp Then
                                    ' Mild upper outliers lie strictly above UpperAdjacent and
                                    ' strictly below UpperSevere. Their y uses the same mapping as
                                    ' the box, less halfSymbol.
                                    If data(idat(p)) > summaries(grp).UpperAdjacent And data(idat(p)) < summaries(grp).UpperSevere Then
                                        symbolY = CInt(baseLine - halfSymbol - (data(idat(p)) - plot.XMin) * valueScale)
                                        ChartHelpers.FillSymbolShape(symbolX, symbolY, symbolSize, outlierBrush, g)
                                    ElseIf data(idat(p)) <= summaries(grp).UpperAdjacent Then
                                        Exit For
                                    End If
                                End If
                            Next
                            ' Same early stop as the upper scan, but walking forwards from the
                            ' first point, so only the leading run of this group's points below
                            ' LowerAdjacent is reached.
                            For p As Integer = 1 To plot.PointCount
                                If groupOf(p) = grp Then
                                    ' The lower mild band lies strictly between LowerSevere and
                                    ' LowerAdjacent.
                                    If data(idat(p)) < summaries(grp).LowerAdjacent And data(idat(p)) > summaries(grp).LowerSevere Then
                                        symbolY = CInt(baseLine - halfSymbol - (data(idat(p)) - plot.XMin) * valueScale)
                                        ChartHelpers.FillSymbolShape(symbolX, symbolY, symbolSize, outlierBrush, g)
                                    ElseIf data(idat(p)) >= summaries(grp).LowerAdjacent Then
                                        Exit For
                                    End If
                                End If
                            Next
                            outlierBrush.Dispose()
                        End If

                        ' Severe outliers have their own colour, transparency and size, with an
                        ' OutSizeSev of 0 treated as 1. A separate brush is made and disposed for
                        ' each group.
                        If plot.ShowOutliersSev <> 0 Then
                            severeBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(plot.OutTransparencySev), Color.FromArgb(plot.OutColorSev)))
                            Select Case plot.OutSizeSev
                                Case 0
                                    severeSize = 1
                                Case Else
                                    severeSize = plot.OutSizeSev
                            End Select
                            severeHalf = CInt(severeSize / ConstantTable2.ConstantKeyValue(8))
                            symbolX = whiskerX - severeHalf
                            ' Walking back from the last point, values at or above UpperSevere are
                            ' drawn until the first value of this group below it ends the scan.
                            ' Unlike the mild scan, any non-severe value of the group stops this
                            ' one.
                            For p As Integer = plot.PointCount To 1 Step -1
                                If groupOf(p) = grp Then
                                    If data(idat(p)) >= summaries(grp).UpperSevere Then
                                        symbolY = CInt(baseLine - severeHalf - (data(idat(p)) - plot.XMin) * valueScale)
                                        ChartHelpers.FillSymbolShape(symbolX, symbolY, severeSize, severeBrush, g)
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            ' This forward scan draws values at or below LowerSevere and stops at
                            ' the group's first value above LowerSevere.
                            For p As Integer = 1 To plot.PointCount
                                If groupOf(p) = grp Then
                                    If data(idat(p)) <= summaries(grp).LowerSevere Then
                                        symbolY = CInt(baseLine - severeHalf - (data(idat(p)) - plot.XMin) * valueScale)
                                        ChartHelpers.FillSymbolShape(symbolX, symbolY, severeSize, severeBrush, g)
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            severeBrush.Dispose()
                        End If
                    Next

                ' This branch mirrors the vertical layout with the axes swapped: values run
                ' rightward from LeftEdge, and the boxes stack downward from BoxLeftOrTop.
                Case 1
                    plot.LeftEdge = plot.Bound1
                    plot.RightEdge = plot.Bound2
                    plot.TopEdge = plot.BoxLeftOrTop
                    plot.BottomEdge = plot.BoxLeftOrTop + NumericHelpers.MaxIntValue(plot.BoxWidth, 1)
                    ' Here meta.iExtend(0) pushes the left edge out and iExtend(1) the right edge,
                    ' while the top and bottom are not extended.
                    extendLeft = 0 - meta.iExtend(0)
                    extendRight = meta.iExtend(1)
                    extendTop = 0
                    extendBottom = 0
                    boxTop = plot.BoxLeftOrTop
                    boxBottom = plot.BoxLeftOrTop + plot.BoxWidth
                    capTop = CInt(plot.BoxLeftOrTop + plot.BoxWidth * ConstantTable2.ConstantKeyValue(55))
                    capBottom = CInt(plot.BoxLeftOrTop + plot.BoxWidth * ConstantTable2.ConstantKeyValue(277))
                    whiskerY = CInt((boxTop + boxBottom) / ConstantTable2.ConstantKeyValue(8))
                    hValueScale = Math.Abs(plot.Bound1 - plot.Bound2) / dataRange
                    plot.FrameWidth = plot.BoxFrame.Group(0).Style.Width
                    frameMiddle = CInt(plot.BottomEdge + plot.FrameWidth / ConstantTable2.ConstantKeyValue(8))
                    ' Positions are hBaseLine plus (value - XMin) * hValueScale. With LeftEdge 50,
                    ' XMin 0 and scale 4, a Q75 of 80 maps to x 370 and a Q25 of 20 to x 130.
                    hBaseLine = plot.LeftEdge
                    hGroupStep = plot.BoxWidth + plot.MarginBetween + plot.FrameWidth
                    frameLeft = plot.LeftEdge
                    frameRight = plot.RightEdge
                    frameTop = plot.FrameLeftOrTop
                    frameBottom = plot.FrameRightOrBottom

                    If plot.ShowPlotFill <> 0 Then
                        FillGradientRectangle(plot.PlotFillTransparency, plot.PlotFill, CInt(frameLeft + extendLeft), CInt(frameRight + extendRight), CInt(frameTop + extendTop), CInt(frameBottom + extendBottom), g)
                    End If

                    ' Each group follows the same sequence as the vertical branch. Pooled mode
                    ' again runs once, with hGrp 0 and symbols picked with group 1.
                    For hGrp = plot.GroupStart To plot.NumGroupsActive
                        hSymbolGroup = hGrp
                        If plot.GroupType = 1 Then
                            hSymbolGroup = 1
                        End If
                        hQ75Pos = CInt(hBaseLine + (summaries(hGrp).Q75 - plot.XMin) * hValueScale)
                        hQ25Pos = CInt(hBaseLine + (summaries(hGrp).Q25 - plot.XMin) * hValueScale)
                        hMedianPos = CInt(hBaseLine + (summaries(hGrp).Q50 - plot.XMin) * hValueScale)
                        hUpperAdjPos = CInt(hBaseLine + (summaries(hGrp).UpperAdjacent - plot.XMin) * hValueScale)
                        hLowerAdjPos = CInt(hBaseLine + (summaries(hGrp).LowerAdjacent - plot.XMin) * hValueScale)

                        ' Later groups move down by hGroupStep, which is computed like groupStep
                        ' from BoxWidth, MarginBetween and FrameWidth.
                        If hGrp > plot.GroupStart Then
                            boxTop = boxTop + hGroupStep
                            capTop = capTop + hGroupStep
                            boxBottom = boxBottom + hGroupStep
                            capBottom = capBottom + hGroupStep
                            frameMiddle = frameMiddle + hGroupStep
                            whiskerY = whiskerY + hGroupStep
                        End If

                        ' fill box
                        If plot.ShowBoxFill <> 0 Then
                            Select Case plot.BoxFillColorSource
                                Case 0
                                    FillGradientRectangle(plot.BoxFillTransparency, plot.BoxFill, hQ75Pos, hQ25Pos, boxTop, boxBottom, g)
                                Case 1
                                    symbol = SelectSymbol(hSymbolGroup, symbols)
                                    hBoxFillStyle = CType(symbol.Fill.Clone(), FillStructure)
                                    FillGradientRectangle(plot.BoxFillTransparency, hBoxFillStyle, hQ75Pos, hQ25Pos, boxTop, boxBottom, g)
                            End Select
                        End If

                        ' The whiskers run along whiskerY from the box ends to the adjacent
                        ' values, and the caps are vertical lines from capTop to capBottom at
                        ' those positions.
                        If plot.ShowFence <> 0 Then
                            Select Case plot.FenceColorSource
                                Case 0
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), hQ75Pos, whiskerY, hUpperAdjPos, whiskerY, plot.Fence, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), hQ25Pos, whiskerY, hLowerAdjPos, whiskerY, plot.Fence, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hUpperAdjPos, capTop, hUpperAdjPos, capBottom, plot.Fence, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hLowerAdjPos, capTop, hLowerAdjPos, capBottom, plot.Fence, hFenceSymbols, g)
                                Case 1
                                    hFenceLines = CType(plot.Fence.Clone(), LineGroupsStructure)
                                    With hFenceLines.Group(0)
                                        symbol = SelectSymbol(hSymbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), hQ75Pos, whiskerY, hUpperAdjPos, whiskerY, hFenceLines, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(15), hQ25Pos, whiskerY, hLowerAdjPos, whiskerY, hFenceLines, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hUpperAdjPos, capTop, hUpperAdjPos, capBottom, hFenceLines, hFenceSymbols, g)
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hLowerAdjPos, capTop, hLowerAdjPos, capBottom, hFenceLines, hFenceSymbols, g)
                            End Select
                        End If

                        ' The median is a vertical line through the box at the Q50 position,
                        ' spanning boxTop to boxBottom.
                        If plot.ShowMedian <> 0 Then
                            Select Case plot.MedianColorSource
                                Case 0
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hMedianPos, boxTop, hMedianPos, boxBottom, plot.Median, hMedianSymbols, g)
                                Case 1
                                    hMedianLines = CType(plot.Median.Clone(), LineGroupsStructure)
                                    With hMedianLines.Group(0)
                                        symbol = SelectSymbol(hSymbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineSeries(ConstantTable2.ConstantHashValue(12), hMedianPos, boxTop, hMedianPos, boxBottom, hMedianLines, hMedianSymbols, g)
                            End Select
                        End If

                        ' The outline uses the same four coordinates that the box fill received.
                        If plot.ShowBoxFrame <> 0 Then
                            plot.FrameWidth = plot.BoxFrame.Group(0).Style.Width
                            Select Case plot.BoxFrameColorSource
                                Case 0
                                    DrawLineGroups(plot.BoxFrame, hQ75Pos, hQ25Pos, boxTop, boxBottom, g)
                                Case 1
                                    Dim hFrameLines As LineGroupsStructure = CType(plot.BoxFrame.Clone(), LineGroupsStructure)
                                    With hFrameLines.Group(0)
                                        symbol = SelectSymbol(hSymbolGroup, symbols)
                                        .Fill = CType(symbol.Fill.Clone(), FillStructure)
                                    End With
                                    DrawLineGroups(hFrameLines, hQ75Pos, hQ25Pos, boxTop, boxBottom, g)
                            End Select
                        End If

                        ' Outlier symbols sit on the whisker row: hSymbolY is fixed for the group,
                        ' and only x follows the value, shifted left by hHalfSymbol.
                        If plot.ShowOutliers <> 0 Then
                            hOutlierBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(plot.OutTransparency), Color.FromArgb(plot.OutColor)))
                            Select Case plot.OutSize
                                Case 0
                                    hSymbolSize = 1
                                Case Else
                                    hSymbolSize = plot.OutSize
                            End Select
                            hHalfSymbol = CInt(hSymbolSize / ConstantTable2.ConstantKeyValue(8))
                            hSymbolY = whiskerY - hHalfSymbol
                            ' This is the same backward scan with an early stop as in the vertical
                            ' branch, bounded by UpperAdjacent and UpperSevere for hGrp.
                            For p As Integer = plot.PointCount To 1 Step -1
                                If groupOf(p) = hGrp Then
                                    If data(idat(p)) > summaries(hGrp).UpperAdjacent And data(idat(p)) < summaries(hGrp).UpperSevere Then
                                        ChartHelpers.FillSymbolShape(CInt(hBaseLine - hHalfSymbol + (data(idat(p)) - plot.XMin) * hValueScale), hSymbolY, hSymbolSize, hOutlierBrush, g)
                                    ElseIf data(idat(p)) <= summaries(hGrp).UpperAdjacent Then
                                        Exit For
                                    End If
                                End If
                            Next
                            ' This forward scan covers the lower mild band and stops at the
                            ' group's first value at or above LowerAdjacent.
                            For p As Integer = 1 To plot.PointCount
                                If groupOf(p) = hGrp Then
                                    If data(idat(p)) < summaries(hGrp).LowerAdjacent And data(idat(p)) > summaries(hGrp).LowerSevere Then
                                        ChartHelpers.FillSymbolShape(CInt(hBaseLine - hHalfSymbol + (data(idat(p)) - plot.XMin) * hValueScale), hSymbolY, hSymbolSize, hOutlierBrush, g)
                                    ElseIf data(idat(p)) >= summaries(hGrp).LowerAdjacent Then
                                        Exit For
                                    End If
                                End If
                            Next
                            hOutlierBrush.Dispose()
                        End If

                        ' Severe symbols reuse the mild layout with their own size, colour and
                        ' transparency, and hSymbolY is recomputed with hSevereHalf.
                        If plot.ShowOutliersSev <> 0 Then
                            hSevereBrush = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(plot.OutTransparencySev), Color.FromArgb(plot.OutColorSev)))
                            Select Case plot.OutSizeSev
                                Case 0
                                    hSevereSize = 1
                                Case Else
                                    hSevereSize = plot.OutSizeSev
                            End Select
                            hSevereHalf = CInt(hSevereSize / ConstantTable2.ConstantKeyValue(8))
                            hSymbolY = whiskerY - hSevereHalf
                            ' The backward and forward scans draw values at or beyond UpperSevere
                            ' and LowerSevere, and each stops at the first non-severe value of the
                            ' group.
                            For p As Integer = plot.PointCount To 1 Step -1
                                If groupOf(p) = hGrp Then
                                    If data(idat(p)) >= summaries(hGrp).UpperSevere Then
                                        ChartHelpers.FillSymbolShape(CInt(hBaseLine - hSevereHalf + (data(idat(p)) - plot.XMin) * hValueScale), hSymbolY, hSevereSize, hSevereBrush, g)
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            For p As Integer = 1 To plot.PointCount
                                If groupOf(p) = hGrp Then
                                    If data(idat(p)) <= summaries(hGrp).LowerSevere Then
                                        ChartHelpers.FillSymbolShape(CInt(hBaseLine - hSevereHalf + (data(idat(p)) - plot.XMin) * hValueScale), hSymbolY, hSevereSize, hSevereBrush, g)
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            hSevereBrush.Dispose()
                        End If
                    Next
            End Select

            ' The outer frame is drawn after all groups, over the same extended rectangle as the
            ' background, so it lies on top of anything painted near the edges.
            If plot.ShowPlotFrame <> 0 Then
                DrawLineGroups(plot.PlotFrame, CInt(frameLeft + extendLeft), CInt(frameRight + extendRight), CInt(frameTop + extendTop), CInt(frameBottom + extendBottom), g)
            End If
        End If

    End Sub

End Module
