' Draws overlays onto a plot's Graphics: a vertical segment for each data point, user-defined
' lines clipped to the axis box, extra lines drawn parallel to an axis, and text labels placed by
' data value or by pixel. Each routine follows the same path. A raw value goes through
' TransformAxisValue with its axis's Scale and LogBaseId, then through a slope and intercept
' (PlotLayoutMath.LinearValue, or meta.Slope and meta.Intercept) to become a pixel. That pixel is
' range-checked against axis Ref limits or the meta.AxisLoc box before DrawLineSegment,
' DrawLineGroup or DrawTextLine is called. iExtend entries push line ends past the axis locations.
' Text is always measured with MeasureTextLine before DrawTextLine, so placement can use the
' measured width and height.
Partial Friend Module ChartRenderer

    ''' <summary>
    ''' Draws one vertical segment per point, from the point's pixel to a fixed baseline. The
    ''' horizontal pixel comes from the axis at ConstantHashValue(2), and the vertical pixel comes
    ''' from Axis(0). Points below the Axis(0) range are skipped, and points above it leave only a
    ''' zero-length mark at the baseline.
    ''' </summary>
    Public Sub DrawAxisSegments(count As Integer, xValues() As Double, yValues() As Double, lineStyle As LineStructure, ByRef plot As BoundaryCalculator.GSPlotType, ByRef SpecialG As Graphics)
        Dim e, bwidth, baseLine, lineX, lineY As Integer
        Dim leftEdge, topEdge, rightEdge As Integer
        Dim startPixel, endPixel, refStartPixel, refEndPixel As Integer
        Dim refStart, xEnd, refEnd, currentX, currentY As Double
        Dim pixelX, pixelY As Single
        ' Despite its name, xStart holds the transformed minimum of Axis(0), the axis used for the
        ' y values, and it serves later as the lower bound for currentY.
        Dim xStart As Double = TransformAxisValue(plot.Axis(0).Ref.Minimum, plot.Axis(0).Scale, plot.Axis(0).LogBaseId)

        refStart = TransformAxisValue(plot.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Minimum, plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'Get the Start of the line
        xEnd = TransformAxisValue(plot.Axis(0).Ref.Maximum, plot.Axis(0).Scale, plot.Axis(0).LogBaseId) 'Get the End of Line
        refEnd = TransformAxisValue(plot.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Maximum, plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'Get the End of Line
        startPixel = CInt(PlotLayoutMath.LinearValue(xStart, xStart, plot.Axis(0).Intercept, plot.Axis(0).Slope))
        endPixel = CInt(PlotLayoutMath.LinearValue(xEnd, xEnd, plot.Axis(0).Intercept, plot.Axis(0).Slope))
        refStartPixel = CInt(PlotLayoutMath.LinearValue(refStart, refStart, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
        refEndPixel = CInt(PlotLayoutMath.LinearValue(refEnd, refEnd, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
        leftEdge = plot.Meta.AxisLoc(0) - plot.Meta.iExtend(0)
        topEdge = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(1)) + plot.Meta.iExtend(ConstantTable2.ConstantHashValue(1))
        rightEdge = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2)) - plot.Meta.iExtend(ConstantTable2.ConstantHashValue(12))
        ' Of the edge values above, only baseLine feeds the drawing. It is the axis location at
        ' ConstantHashValue(12) pushed out by the iExtend entry at ConstantHashValue(2).
        baseLine = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12)) + plot.Meta.iExtend(ConstantTable2.ConstantHashValue(2))

        'Get the line width of the reference axis to center the first point
        If plot.Axis(ConstantTable2.ConstantHashValue(2)).Line.Active <> 0 Then
            ' The width of the first line group's style is divided by ConstantKeyValue(8), and
            ' CInt rounds the result with halves going to even. The result is subtracted from
            ' baseLine, so a wider axis line moves the segment end by more.
            bwidth = CInt(plot.Axis(ConstantTable2.ConstantHashValue(2)).Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
        Else
            bwidth = 0
        End If

        ' The loop index runs up to count inclusive, so xValues and yValues must both be indexable
        ' at count or an IndexOutOfRangeException is thrown.
        If count > ConstantTable2.ConstantHashValue(1) Then
            For e = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1) 'Start looping through the items
                currentX = TransformAxisValue(xValues(e), plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'First what is the value of this one
                currentY = TransformAxisValue(yValues(e), plot.Axis(0).Scale, plot.Axis(0).LogBaseId) 'First what is the value of this one
                If currentX = ConstantTable2.ConstantKeyValue(9) Or currentY = ConstantTable2.ConstantKeyValue(9) Then Continue For 'This is a one position Zero line. The line may stack so goto the next line

                ' The Single pixel is then rounded by CInt, for example 120.5 becomes 120 and
                ' 121.5 becomes 122, so neighbouring points can land on the same column.
                pixelX = CSng(PlotLayoutMath.LinearValue(currentX, currentX, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
                pixelY = CSng(PlotLayoutMath.LinearValue(currentY, currentY, plot.Axis(0).Intercept, plot.Axis(0).Slope))
                lineX = CInt(pixelX)
                lineY = CInt(pixelY)

                ' A point is drawn only if currentX lies within Ref.Minimum to Ref.Maximum of the
                ' axis at ConstantHashValue(12) and currentY is not below xStart. Both tests
                ' include their limits.
                If currentX <= plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum Then
                    If currentX >= plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum Then
                        If currentY >= xStart Then
                            If currentY <= xEnd Then
                                ' This is the in-range case: a segment from the point down to
                                ' baseLine minus bwidth. For example, a point at (50, 120) with
                                ' baseLine 300 and bwidth 1 gives a segment from (50, 120) to (50,
                                ' 299).
                                DrawLineSegment(ConstantTable2.ConstantHashValue(1), lineX, lineY, lineX, baseLine - bwidth, lineStyle, SpecialG)
                            Else
                                ' Values above xEnd draw a zero-length segment at the baseline.
                                ' With lineX 50, baseLine 300 and bwidth 1, both ends are (50,
                                ' 299).
                                DrawLineSegment(ConstantTable2.ConstantHashValue(1), lineX, baseLine - bwidth, lineX, baseLine - bwidth, lineStyle, SpecialG)
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws each active user line from (X1, Y1) to (X2, Y2) inside the axis box. Clipping happens
    ''' in two ways: the endpoints are clipped with ClipLineToBox, and the Graphics clip is set to
    ''' the same box. The caller's clip is restored before returning.
    ''' </summary>
    Friend Sub DrawActiveLines(swapXY As Boolean, lineCount As Integer, activeLines() As ActiveLineStructure, meta As MetaType, yAxis As AxisParmsType, xAxis As AxisParmsType, ByRef c As Graphics)    'Produces Vertical Data/Pattern Line 
        Dim leftX, rightX, topY, bottomY, plotWidth, plotHeight As Single
        Dim plotArea As RectangleF
        Dim status, clipX1, clipY1, clipX2, clipY2, pos1, pos2, pos3, pos4, i As Integer
        Dim Start As Double, _End As Double, Xstart As Double, Xend As Double
        ' The current clip is saved here so that it can be restored at the end. Without this,
        ' everything drawn after this method would stay clipped to the plot box.
        Dim ClipRegion As RectangleF = c.ClipBounds

        ' Taking the minimum and maximum of the paired axis locations gives a rectangle with the
        ' right corners in either order. For example, AxisLoc(0) = 400 and
        ' AxisLoc(ConstantHashValue(1)) = 60 give leftX 60, rightX 400 and width 340.
        leftX = NumericHelpers.MinOfTwoInts(meta.AxisLoc(0), meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
        rightX = NumericHelpers.MaxIntValue(meta.AxisLoc(0), meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
        topY = NumericHelpers.MinOfTwoInts(meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))
        bottomY = NumericHelpers.MaxIntValue(meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))
        plotHeight = NumericHelpers.MaxFloat(bottomY - topY, ConstantTable2.ConstantSingleValue(0))
        plotWidth = NumericHelpers.MaxFloat(rightX - leftX, ConstantTable2.ConstantSingleValue(0))
        plotArea = New RectangleF(leftX, topY, plotWidth, plotHeight)
        c.SetClip(plotArea)

        ' The index runs up to lineCount inclusive, so activeLines must be indexable at lineCount.
        For i = ConstantTable2.ConstantHashValue(1) To lineCount Step ConstantTable2.ConstantHashValue(1)
            With activeLines(i)
                If .Active = 0 Then Continue For 'Skip this line
                ' All four coordinates must pass IsNumeric, so TransformAxisValue only receives
                ' values that can be read as numbers. One bad coordinate drops the whole line.
                If IsNumeric(.Y1) = False Then Continue For 'skip this line - no numeric value
                If IsNumeric(.Y2) = False Then Continue For 'skip this line - no numeric value
                If IsNumeric(.X1) = False Then Continue For 'skip this line - no numeric value
                If IsNumeric(.X2) = False Then Continue For 'skip this line - no numeric value
                Start = TransformAxisValue(.Y1, yAxis.Scale, yAxis.LogBaseId) 'Our active line start value
                _End = TransformAxisValue(.Y2, yAxis.Scale, yAxis.LogBaseId) 'Our active line end value
                Xstart = TransformAxisValue(.X1, xAxis.Scale, xAxis.LogBaseId) 'Our active line start value
                Xend = TransformAxisValue(.X2, xAxis.Scale, xAxis.LogBaseId) 'Our active line end value
                ' Range rejection happens on transformed values, before any pixel math.
                If IsLineOutOfRange(Xstart, Xend, Start, _End) Then Continue For 'This line is out of range

                ' With swapXY set, the Y values become the horizontal pixel coordinates (pos1,
                ' pos3) and the X values become the vertical ones (pos2, pos4). Each pixel is
                ' value times Slope plus Intercept for its axis index. For example, Start 10 with
                ' slope -2 and intercept 500 gives 480.
                If swapXY Then
                    pos1 = CInt(Start * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                    pos3 = CInt(_End * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                    pos2 = CInt(Xstart * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                    pos4 = CInt(Xend * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                Else
                    pos2 = CInt(Start * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                    pos4 = CInt(_End * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                    pos1 = CInt(Xstart * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                    pos3 = CInt(Xend * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                End If

                ' The endpoints are passed as (pos1, pos2) to (pos3, pos4) together with the
                ' integer box. ClipLineToBox returns status and the clipped endpoints through its
                ' ByRef arguments.
                ButtonImages.ClipLineToBox(pos1, pos2, pos3, pos4, CInt(leftX), CInt(topY), CInt(rightX), CInt(bottomY), status, clipX1, clipY1, clipX2, clipY2)

                ' Status values 0, 1 and 2 all draw the clipped endpoints with the line's own
                ' group settings. Any other status draws nothing for this line.
                Select Case status
                    Case 0
                        DrawLineGroup(ConstantTable2.ConstantHashValue(2), clipX1, clipY1, clipX2, clipY2, .Line, c)
                    Case 1
                        DrawLineGroup(ConstantTable2.ConstantHashValue(2), clipX1, clipY1, clipX2, clipY2, .Line, c)
                    Case 2
                        DrawLineGroup(ConstantTable2.ConstantHashValue(2), clipX1, clipY1, clipX2, clipY2, .Line, c)
                End Select
            End With
        Next

        ' Restores the clip saved on entry.
        c.SetClip(ClipRegion)
    End Sub

    ''' <summary>
    ''' Works like DrawAxisSegments, but the fixed end is lowerLine plus bwidth, and the
    ''' out-of-range handling differs. Points above xEnd are skipped. Points below xStart get a
    ''' segment spanning from upperLine to lowerLine.
    ''' </summary>
    Public Sub DrawAxisTicks(count As Integer, xValues() As Double, yValues() As Double, lineStyle As LineStructure, ByRef plot As BoundaryCalculator.GSPlotType, ByRef SpecialG As Graphics)
        Dim e, bwidth, lowerLine, upperLine, lineX, lineY As Integer
        Dim leftEdge, topEdge As Integer
        Dim startPixel, endPixel, refStartPixel, refEndPixel As Integer
        Dim refStart, xEnd, refEnd, currentX, currentY As Double
        Dim pixelX, pixelY As Single
        Dim xStart As Double = TransformAxisValue(plot.Axis(0).Ref.Minimum, plot.Axis(0).Scale, plot.Axis(0).LogBaseId)

        refStart = TransformAxisValue(plot.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Minimum, plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'Get the Start of the line
        xEnd = TransformAxisValue(plot.Axis(0).Ref.Maximum, plot.Axis(0).Scale, plot.Axis(0).LogBaseId) 'Get the End of Line
        refEnd = TransformAxisValue(plot.Axis(ConstantTable2.ConstantHashValue(2)).Ref.Maximum, plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'Get the End of Line
        startPixel = CInt(PlotLayoutMath.LinearValue(xStart, xStart, plot.Axis(0).Intercept, plot.Axis(0).Slope))
        endPixel = CInt(PlotLayoutMath.LinearValue(xEnd, xEnd, plot.Axis(0).Intercept, plot.Axis(0).Slope))
        refStartPixel = CInt(PlotLayoutMath.LinearValue(refStart, refStart, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
        refEndPixel = CInt(PlotLayoutMath.LinearValue(refEnd, refEnd, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
        leftEdge = plot.Meta.AxisLoc(0) - plot.Meta.iExtend(0)
        topEdge = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(1)) + plot.Meta.iExtend(ConstantTable2.ConstantHashValue(1))
        ' lowerLine and upperLine are the two vertical axis locations, each pushed out by an
        ' iExtend entry. They are the only edge values the drawing uses.
        lowerLine = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(2)) - plot.Meta.iExtend(ConstantTable2.ConstantHashValue(12))
        upperLine = plot.Meta.AxisLoc(ConstantTable2.ConstantHashValue(12)) + plot.Meta.iExtend(ConstantTable2.ConstantHashValue(2))

        'Get the line width of the reference axis to center the first point
        If plot.Axis(ConstantTable2.ConstantHashValue(2)).Line.Active <> 0 Then
            bwidth = CInt(plot.Axis(ConstantTable2.ConstantHashValue(2)).Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))
        Else
            bwidth = 0
        End If

        If count > ConstantTable2.ConstantHashValue(1) Then
            For e = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1) 'Start looping through the items
                currentX = TransformAxisValue(xValues(e), plot.Axis(ConstantTable2.ConstantHashValue(2)).Scale, plot.Axis(ConstantTable2.ConstantHashValue(2)).LogBaseId) 'First what is the value of this one
                currentY = TransformAxisValue(yValues(e), plot.Axis(0).Scale, plot.Axis(0).LogBaseId) 'First what is the value of this one
                If currentX = ConstantTable2.ConstantKeyValue(9) Or currentY = ConstantTable2.ConstantKeyValue(9) Then Continue For 'This is a one position Zero line. The line may stack so goto the next line

                pixelX = CSng(PlotLayoutMath.LinearValue(currentX, currentX, plot.Axis(ConstantTable2.ConstantHashValue(2)).Intercept, plot.Axis(ConstantTable2.ConstantHashValue(2)).Slope))
                pixelY = CSng(PlotLayoutMath.LinearValue(currentY, currentY, plot.Axis(0).Intercept, plot.Axis(0).Slope))
                lineX = CInt(pixelX)
                lineY = CInt(pixelY)

                If currentX <= plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Maximum Then
                    If currentX >= plot.Axis(ConstantTable2.ConstantHashValue(12)).Ref.Minimum Then
                        ' The y checks run in the opposite order from DrawAxisSegments, so here
                        ' the upper bound filters points out and the lower bound chooses the
                        ' full-span case.
                        If currentY <= xEnd Then
                            If currentY >= xStart Then
                                ' For example, a point at (80, 150) with lowerLine 300 and bwidth
                                ' 1 gives a segment from (80, 150) to (80, 301).
                                DrawLineSegment(ConstantTable2.ConstantHashValue(1), lineX, lineY, lineX, lowerLine + bwidth, lineStyle, SpecialG)
                            Else
                                ' A value below the range draws across the whole span. With
                                ' upperLine 40, lowerLine 300 and bwidth 1, the segment runs from
                                ' y 39 to y 301.
                                DrawLineSegment(ConstantTable2.ConstantHashValue(1), lineX, upperLine - bwidth, lineX, lowerLine + bwidth, lineStyle, SpecialG)
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Places one text label at a data position. The location is read from LocationH and LocationV
    ''' at index LayType, mapped to pixels, and drawn only if the anchor falls inside the axis box.
    ''' </summary>
    Friend Sub DrawTextLabel(swapXY As Boolean, textLine As TextLineStructure, vAxis As AxisParmsType, hAxis As AxisParmsType, meta As MetaType, ByRef g As Graphics)
        Dim rightLimit, topLimit, bottomLimit As Single
        Dim hValue, vValue As Double
        Dim posX, posY As Integer
        Dim textWidth, textHeight As Single

        ' Only an Active value equal to ConstantHashValue(1) draws. Any other value makes the call
        ' do nothing.
        If textLine.Active = ConstantTable2.ConstantHashValue(1) Then
            Dim leftLimit As Single = NumericHelpers.MinOfTwoInts(meta.AxisLoc(0), meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
            rightLimit = NumericHelpers.MaxIntValue(meta.AxisLoc(0), meta.AxisLoc(ConstantTable2.ConstantHashValue(1)))
            topLimit = NumericHelpers.MinOfTwoInts(meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))
            bottomLimit = NumericHelpers.MaxIntValue(meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), meta.AxisLoc(ConstantTable2.ConstantHashValue(2)))

            ' If a location entry is not numeric, the fallback is the sum of the axis Ref.Minimum
            ' and Ref.Maximum divided by ConstantKeyValue(8). This fallback is used without
            ' passing through TransformAxisValue.
            If IsNumeric(textLine.LocationH(textLine.LayType)) Then
                hValue = TransformAxisValue(CDbl(textLine.LocationH(textLine.LayType)), hAxis.Scale, hAxis.LogBaseId)
            Else
                hValue = (hAxis.Ref.Minimum + hAxis.Ref.Maximum) / ConstantTable2.ConstantKeyValue(8)
            End If

            If IsNumeric(textLine.LocationV(textLine.LayType)) Then
                vValue = TransformAxisValue(CDbl(textLine.LocationV(textLine.LayType)), vAxis.Scale, vAxis.LogBaseId)
            Else
                vValue = (vAxis.Ref.Minimum + vAxis.Ref.Maximum) / ConstantTable2.ConstantKeyValue(8)
            End If

            ' With swapXY set, vValue is mapped through hAxis to give the horizontal pixel, and
            ' hValue through vAxis to give the vertical pixel.
            If swapXY Then
                posX = CInt(PlotLayoutMath.LinearValue(vValue, vValue, hAxis.Intercept, hAxis.Slope))
                posY = CInt(PlotLayoutMath.LinearValue(hValue, hValue, vAxis.Intercept, vAxis.Slope))
            Else
                posX = CInt(PlotLayoutMath.LinearValue(hValue, hValue, hAxis.Intercept, hAxis.Slope))
                posY = CInt(PlotLayoutMath.LinearValue(vValue, vValue, vAxis.Intercept, vAxis.Slope))
            End If

            ' The box test uses the anchor before ShiftH and ShiftV are applied, so a shifted
            ' label can still be drawn partly or fully outside the box. ShiftV is subtracted, so a
            ' positive ShiftV moves the text up on screen.
            If leftLimit <= posX And posX <= rightLimit And topLimit <= posY And posY <= bottomLimit Then
                MeasureTextLine(textLine, textWidth, textHeight, g)
                DrawTextLine(textLine, textWidth, textHeight, posX + textLine.ShiftH(textLine.LayType), posY - textLine.ShiftV(textLine.LayType), 4, g)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the active extra lines whose LineDirection equals direction, so a caller draws one
    ''' orientation per call. lineEnds is indexed with the same m as extraLines, so the two arrays
    ''' must line up entry for entry.
    ''' </summary>
    Friend Sub DrawExtraLines(direction As Integer, meta As MetaType, lineCount As Integer, extraLines() As ExtraLineStructure2, lineEnds() As LineAddEndsType, yAxis As AxisParmsType, xAxis As AxisParmsType, ByRef g As Graphics)
        Dim endY As Integer
        Dim lineValue As Double
        Dim lineX As Integer
        Dim rangeMin, rangeMax As Double
        Dim startX, endX As Integer
        Dim m As Integer

        For m = ConstantTable2.ConstantHashValue(1) To lineCount Step ConstantTable2.ConstantHashValue(1)
            With extraLines(m)
                If .Active <> 0 And .LineDirection = direction Then
                    Select Case .LineDirection
                        ' In this case the line is vertical: it sits at the transformed Value on
                        ' the x axis and spans the y axis Ref range.
                        Case ConstantTable2.ConstantHashValue(12)
                            Dim low As Double = yAxis.Ref.Minimum
                            Dim high As Double = yAxis.Ref.Maximum
                            ' Lines are skipped when IsInvalidRange rejects the y axis limits,
                            ' before any pixel is computed from them.
                            If IsInvalidRange(low, high) Then Continue For
                            Dim startY As Integer = CInt(low * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                            endY = CInt(high * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                            ' The start is pushed by iExtend plus AddToStart and the end pulled by
                            ' iExtend plus AddToEnd. For example, startY 300 with iExtend 5 and
                            ' AddToStart 2 becomes 307, and endY 40 with iExtend 5 and AddToEnd 0
                            ' becomes 35.
                            startY += meta.iExtend(ConstantTable2.ConstantHashValue(2)) + lineEnds(m).AddToStart
                            endY -= meta.iExtend(ConstantTable2.ConstantHashValue(12)) + lineEnds(m).AddToEnd
                            lineValue = TransformAxisValue(.Value, xAxis.Scale, xAxis.LogBaseId)
                            If lineValue = ConstantTable2.ConstantKeyValue(9) Then Continue For
                            lineX = CInt(lineValue * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                            ' The line is drawn only when its pixel lies between the two
                            ' horizontal axis locations, as decided by IsBetween.
                            If PlotDrawingHelpers.IsBetween(lineX, meta.AxisLoc(0), meta.AxisLoc(ConstantTable2.ConstantHashValue(1))) Then
                                DrawLineGroup(ConstantTable2.ConstantHashValue(12), lineX, startY, lineX, endY, .Line, g)
                            End If
                        ' In this case the line is horizontal: it sits at the transformed Value on
                        ' the y axis and spans the x axis Ref range.
                        Case ConstantTable2.ConstantHashValue(15)
                            Dim value As Double = TransformAxisValue(.Value, yAxis.Scale, yAxis.LogBaseId)
                            rangeMin = xAxis.Ref.Minimum
                            rangeMax = xAxis.Ref.Maximum
                            ' The value is tested against the transformed y range. Values outside
                            ' it draw nothing.
                            If Not IsOutsideRange(value, TransformAxisValue(yAxis.Ref.Minimum, yAxis.Scale, yAxis.LogBaseId), TransformAxisValue(yAxis.Ref.Maximum, yAxis.Scale, yAxis.LogBaseId)) Then
                                Dim lineY As Integer = CInt(value * meta.Slope(meta.YAxisIndex) + meta.Intercept(meta.YAxisIndex))
                                startX = CInt(rangeMin * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                                endX = CInt(rangeMax * meta.Slope(meta.XAxisIndex) + meta.Intercept(meta.XAxisIndex))
                                ' The ends move outward on both sides: startX goes down by
                                ' iExtend(0) plus AddToStart, and endX goes up by the other
                                ' iExtend entry plus AddToEnd.
                                startX -= meta.iExtend(0) + lineEnds(m).AddToStart
                                endX += meta.iExtend(ConstantTable2.ConstantHashValue(1)) + lineEnds(m).AddToEnd
                                ' The line is drawn only if its pixel lies between the two
                                ' vertical axis locations.
                                If PlotDrawingHelpers.IsBetween(lineY, meta.AxisLoc(ConstantTable2.ConstantHashValue(12)), meta.AxisLoc(ConstantTable2.ConstantHashValue(2))) Then
                                    DrawLineGroup(ConstantTable2.ConstantHashValue(15), startX, lineY, endX, lineY, .Line, g)
                                End If
                            End If
                    End Select
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Draws active text at pixel (x, y) with placement chosen by alignment. Every case starts from
    ''' x minus width times ConstantKeyValue(11) and y minus height times ConstantKeyValue(11) plus
    ''' ConstantKeyValue(0). Case 1 then subtracts height times ConstantKeyValue(11) plus
    ''' ConstantKeyValue(20) from y, and case 2 adds it. Case 3 subtracts width times
    ''' ConstantKeyValue(11) plus ConstantKeyValue(20) from x, and case 4 adds it.
    ''' </summary>
    Friend Sub DrawTextAligned(x As Single, y As Single, textLine As TextLineStructure, alignment As Integer, ByRef g As Graphics)
        Dim textWidth, textHeight As Single
        Dim posX, posY As Integer

        If textLine.Active = ConstantTable2.ConstantHashValue(1) Then
            MeasureTextLine(textLine, textWidth, textHeight, g)
            ' An alignment outside 0 to 4 leaves posX and posY at their default of 0, so the text
            ' lands at the shift offsets from the origin.
            Select Case alignment
                Case 0
                    posX = CInt(x - textWidth * ConstantTable2.ConstantKeyValue(11))
                    posY = CInt(y - textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(0))
                Case 1
                    posX = CInt(x - textWidth * ConstantTable2.ConstantKeyValue(11))
                    posY = CInt(y - textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(0) - textHeight * ConstantTable2.ConstantKeyValue(11) - ConstantTable2.ConstantKeyValue(20))
                Case 2
                    posX = CInt(x - textWidth * ConstantTable2.ConstantKeyValue(11))
                    posY = CInt(y - textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(0) + textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(20))
                Case 3
                    posX = CInt(x - textWidth * ConstantTable2.ConstantKeyValue(11) - textWidth * ConstantTable2.ConstantKeyValue(11) - ConstantTable2.ConstantKeyValue(20))
                    posY = CInt(y - textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(0))
                Case 4
                    posX = CInt(x - textWidth * ConstantTable2.ConstantKeyValue(11) + textWidth * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(20))
                    posY = CInt(y - textHeight * ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(0))
            End Select
            ' The shifts apply after alignment, and ShiftV is subtracted, as in DrawTextLabel.
            posX += textLine.ShiftH(textLine.LayType)
            posY -= textLine.ShiftV(textLine.LayType)
            DrawTextLine(textLine, textWidth, textHeight, posX, posY, 4, g)
        End If
    End Sub

End Module
