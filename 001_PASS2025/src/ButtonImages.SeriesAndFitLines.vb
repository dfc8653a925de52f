' Maps chart data values to pixel coordinates and draws three kinds of overlays onto a Graphics
' surface: a series drawn as a curve or polyline, a fitted straight line, and a horizontal or
' vertical line at the group mean. Each routine maps a value v to a pixel with v * Slope +
' Intercept from the chart's MetaType scale. Each routine tags its line-style structure with the
' group number before handing it to the ChartRenderer or ChartHelpers drawing routines. The series
' routine also narrows the clip region to the axis box while it draws and restores the previous
' clip afterwards.
Partial Module ButtonImages

#Region "Overlays"

    Public Sub DrawLineSeries(ByVal lineStyle As Integer, ByVal count As Integer, ByVal group As Integer, ByVal xValues() As Double, ByVal yValues() As Double, ByVal lineGroups As ChartModel.LineGroupsStructure, ByVal meta As ChartModel.MetaType, ByVal symbolGroups As ChartModel.SymbolGroupsStructure, ByRef g As Graphics)
        Dim px, py, maxX, minX, maxY, minY, margin, leftLimit, rightLimit, topLimit, bottomLimit As Single
        Dim linePoints As ChartModel.LinePointsStructure
        Dim linePen As Pen
        Dim oldClip As RectangleF
        Dim clipLeft, clipTop, clipHeight, clipWidth, clipRight As Single
        Dim clipRect As RectangleF
        Dim ix, idx As Integer
        ' A single point cannot form a line, so zero or one point draws nothing.
        If count <= 1 Then Exit Sub
        Dim points(count - 1) As PointF
        'Convert the data into Plot scale
        margin = ConstantTable2.ConstantFloatValue(31)
        ' Points are pinned to a band that reaches margin pixels beyond each axis. For example,
        ' with a margin of 10 and AxisLeft at 50, a point mapped to x = 20 is moved to 40.
        leftLimit = meta.AxisLeft - margin
        rightLimit = meta.AxisRight + margin
        topLimit = meta.AxisTop - margin
        bottomLimit = meta.AxisBottom + margin
        ' The input arrays are read from index 1 through count, so they must hold at least count +
        ' 1 elements, and element 0 is ignored. Points are stored from index 0.
        For ix = 1 To count
            idx = ix - 1
            px = CSng(xValues(ix) * meta.SlopeX + meta.InterceptX)
            py = CSng(yValues(ix) * meta.SlopeY + meta.InterceptY)
            If px < leftLimit Then px = leftLimit
            If px > rightLimit Then px = rightLimit
            If py < topLimit Then py = topLimit
            If py > bottomLimit Then py = bottomLimit
            points(idx) = New PointF(px, py)
            If ix = 1 Then
                maxX = px
                minX = px
                maxY = py
                minY = py
            Else
                If px < minX Then minX = px
                If px > maxX Then maxX = px
                If py < minY Then minY = py
                If py > maxY Then maxY = py
            End If
        Next
        '
        lineGroups.Grp = group
        ' In GDI+, a pen of width 0 draws a line one pixel wide.
        linePen = New Pen(Color.Black, 0)
        ' The bounding box of the mapped points is cut down to the axis box. Min and max are taken
        ' from both axis ends, so this works whichever end has the larger pixel value.
        linePoints.BX1 = NumericHelpers.MaxFloat(minX, NumericHelpers.MinOfTwoInts(meta.AxisLeft, meta.AxisRight))
        linePoints.BY1 = NumericHelpers.MaxFloat(minY, NumericHelpers.MinOfTwoInts(meta.AxisBottom, meta.AxisTop))
        linePoints.BX2 = NumericHelpers.MinFloat(maxX, NumericHelpers.MaxIntValue(meta.AxisLeft, meta.AxisRight))
        linePoints.BY2 = NumericHelpers.MinFloat(maxY, NumericHelpers.MaxIntValue(meta.AxisBottom, meta.AxisTop))
        linePoints.X1 = linePoints.BX1
        linePoints.X2 = linePoints.BX2
        linePoints.Y1 = linePoints.BY1
        linePoints.Y2 = linePoints.BY2
        ChartRenderer.BuildArrowLinePen(ConstantTable2.ConstantHashValue(2), lineGroups, linePoints, linePen, symbolGroups)
        g.SmoothingMode = CType(ConstantTable2.ConstantHashValue(7), Drawing2D.SmoothingMode)
        ' The current clip is saved so it can be restored after drawing. The clip width and height
        ' are floored at 0 so that a collapsed axis gives an empty rectangle rather than a
        ' negative one.
        oldClip = g.ClipBounds
        clipLeft = NumericHelpers.MinOfTwoInts(meta.AxisLeft, meta.AxisRight)
        clipRight = NumericHelpers.MaxIntValue(meta.AxisLeft, meta.AxisRight)
        clipTop = NumericHelpers.MinOfTwoInts(meta.AxisBottom, meta.AxisTop)
        clipHeight = NumericHelpers.MaxFloat(NumericHelpers.MaxIntValue(meta.AxisBottom, meta.AxisTop) - clipTop, 0)
        clipWidth = NumericHelpers.MaxFloat(clipRight - clipLeft, 0)
        clipRect = New RectangleF(clipLeft, clipTop, clipWidth, clipHeight)
        g.SetClip(clipRect)
        ' Style 0 draws a smooth curve through the points and style 1 draws straight segments. Any
        ' other value draws nothing, but the clip is still restored and the pen disposed.
        Select Case lineStyle
            Case 0
                g.DrawCurve(linePen, points)
            Case 1
                g.DrawLines(linePen, points)
        End Select
        g.SetClip(oldClip)
        linePen.Dispose()
    End Sub

    Public Sub DrawRegressionLine(ByVal group As Integer, ByRef g As Graphics, ByVal stats As ChartModel.GroupAccumulator, ByRef plot As ChartModel.ScatterPlotType)
        Dim xMin, xMax, yMin, yMax, y1, y2, x1, x2 As Double
        Dim px1, py1, px2, py2 As Integer
        ' The x range comes from the top axis and the y range from the left axis.
        xMin = plot.AxisTop.Ref.Minimum
        xMax = plot.AxisTop.Ref.Maximum
        yMin = plot.AxisLeft.Ref.Minimum
        yMax = plot.AxisLeft.Ref.Maximum
        y1 = stats.Intercept + stats.Slope * xMin
        y2 = stats.Intercept + stats.Slope * xMax
        x1 = xMin
        x2 = xMax
        ' An end that falls outside the y range is pulled back to the y limit, and its x is solved
        ' from the line equation. For example, with intercept 0, slope 2, and both ranges 0..10,
        ' y2 = 20 becomes 10 and x2 becomes 5. Checking both ends against both limits handles
        ' rising and falling lines alike. With a slope of 0, x stays unchanged.
        If y2 > yMax Then
            y2 = yMax
            If stats.Slope <> 0 Then x2 = (y2 - stats.Intercept) / stats.Slope
        End If
        If y1 < yMin Then
            y1 = yMin
            If stats.Slope <> 0 Then x1 = (y1 - stats.Intercept) / stats.Slope
        End If
        If y1 > yMax Then
            y1 = yMax
            If stats.Slope <> 0 Then x1 = (y1 - stats.Intercept) / stats.Slope
        End If
        If y2 < yMin Then
            y2 = yMin
            If stats.Slope <> 0 Then x2 = (y2 - stats.Intercept) / stats.Slope
        End If
        ' CInt rounds to the nearest integer, with halves going to the even value.
        px1 = CInt(x1 * plot.Meta.SlopeX + plot.Meta.InterceptX)
        px2 = CInt(x2 * plot.Meta.SlopeX + plot.Meta.InterceptX)
        py1 = CInt(y1 * plot.Meta.SlopeY + plot.Meta.InterceptY)
        py2 = CInt(y2 * plot.Meta.SlopeY + plot.Meta.InterceptY)
        ' Because plot is passed ByRef, this group number stays set on the caller's plot.
        plot.RegLine.Line.Grp = group
        ChartHelpers.DrawSymbolLine(ConstantTable2.ConstantHashValue(2), px1, py1, px2, py2, plot.RegLine.Line, plot.Symbols, g)
    End Sub

    Public Sub DrawAxisLine(ByVal lineKind As Integer, ByVal group As Integer, ByVal stats As ChartModel.GroupAccumulator, ByVal lineSpec As ChartModel.LineType, ByVal meta As ChartModel.MetaType, ByVal axis As ChartModel.AxisParmsType, ByVal symbolGroups As ChartModel.SymbolGroupsStructure, ByRef g As Graphics)
        Dim meanX, meanY As Double
        Dim px, py, yStart, yEnd, xStart, xEnd As Integer
        Select Case lineKind
            Case 0
                lineSpec.Line.Grp = group
                'Horizontal line, y is constant
                'The line extends over the entire axis
                If stats.Count > 0 Then
                    meanY = stats.SumY / stats.Count
                Else
                    meanY = 0
                End If
                xStart = CInt(axis.Ref.Minimum * meta.SlopeX + meta.InterceptX)
                xEnd = CInt(axis.Ref.Maximum * meta.SlopeX + meta.InterceptX)
                py = CInt(meanY * meta.SlopeY + meta.InterceptY)
                ' The line is lengthened past both axis ends by the chart's extension plus the
                ' line's own end additions.
                xStart = xStart - (meta.ExtendXLeft + lineSpec.LineAddEnds.AddToStart)
                xEnd = xEnd + (meta.ExtendXRight + lineSpec.LineAddEnds.AddToEnd)
                'Draw the line
                ChartHelpers.DrawSymbolLine(0, xStart, py, xEnd, py, lineSpec.Line, symbolGroups, g)
            Case 1
                lineSpec.Line.Grp = group
                'Vertical line, x is constant
                'Line extends over the entire axis
                If stats.Count > 0 Then
                    meanX = stats.SumX / stats.Count
                Else
                    meanX = 0
                End If
                px = CInt(meanX * meta.SlopeX + meta.InterceptX)
                yStart = CInt(axis.Ref.Minimum * meta.SlopeY + meta.InterceptY)
                yEnd = CInt(axis.Ref.Maximum * meta.SlopeY + meta.InterceptY)
                ' This mirrors the horizontal case with the signs swapped: the start is increased
                ' and the end decreased, each by the chart's extension plus the line's own end
                ' additions.
                yStart = yStart + (meta.ExtendYTop + lineSpec.LineAddEnds.AddToStart)
                yEnd = yEnd - (meta.ExtendYBottom + lineSpec.LineAddEnds.AddToEnd)
                'Draw the line
                ChartHelpers.DrawSymbolLine(1, px, yStart, px, yEnd, lineSpec.Line, symbolGroups, g)
        End Select
    End Sub

#End Region

End Module
