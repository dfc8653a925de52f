' Turns data values into pixel positions, lays out a scatter plot around its data area, and fills
' and measures the shapes and text that layout needs. SolveLinearCoefficients derives an intercept
' and slope from two value/position pairs, and LinearValue applies them. LayoutPlotAxes walks each
' edge with a running pixel offset held in plot.Meta. It calls AdvanceBorderOffset and
' AdvanceBoxBorder to stack marginal borders, and MeasureTextExtent to size rotated axis labels;
' top and left are built inward toward the data, bottom and right outward from it. DrawBarSegment
' computes a bar rectangle and hands it to FillRectangleShape, while ApportionValues splits
' integer counts into more parts.
Partial Module PlotLayoutMath
   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.LinearValue(), Function LinearValue()
   ' INPUT:       value, missingPosition, intercept, slope
   ' OUTPUT:      LinearValue
   ' PURPOSE:     Convert value to position
   ' DESCRIPTION: Convert scaled value to position
   '-------------------------------------------------------------------------------
   Function LinearValue(ByVal value As Double, ByVal missingPosition As Double, ByVal intercept As Double, _
         ByVal slope As Double) As Double

      Dim position As Double

      ' A value equal to ConstantTable2.ConstantKeyValue(9) is treated as a missing marker and
      ' bypasses the line, landing at missingPosition whatever intercept and slope hold.
      If value = ConstantTable2.ConstantKeyValue(9) Then
         position = missingPosition
      Else
         ' The coefficients are the ones SolveLinearCoefficients produces; for example intercept
         ' 50 and slope 2 put value 10 at position 70.
         position = intercept + slope * value
      End If

      Return position

   End Function

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.SolveLinearCoefficients(), Sub SolveLinearCoefficients()
   ' INPUT:       firstValue, secondValue, firstPosition, secondPosition
   ' OUTPUT:      intercept, slope
   ' PURPOSE:     Convert raw value to exact position
   ' DESCRIPTION: Saves slope and intercept that convert values to positions.
   '              Slope = change in position / change in value
   '              Intercept = first position - slope * first value
   '-------------------------------------------------------------------------------
   Sub SolveLinearCoefficients(ByVal firstValue As Double, ByVal secondValue As Double, _
            ByVal firstPosition As Double, ByVal secondPosition As Double, _
            ByRef intercept As Double, ByRef slope As Double)

      Dim valueRange As Double

      ' The difference is taken first minus second, matching the position difference in the
      ' division below, so the slope's sign follows both. Example: values 10 and 0 mapped to
      ' positions 100 and 300 give valueRange 10.
      valueRange = firstValue - secondValue

      ' Guards the division: when valueRange equals ConstantKeyValue(5), slope takes that same
      ' constant and intercept becomes firstPosition, and the two points are not used to derive
      ' the line.
      If valueRange = ConstantTable2.ConstantKeyValue(5) Then
         slope = ConstantTable2.ConstantKeyValue(5)
         intercept = firstPosition
         Exit Sub
      End If

      ' Continuing the example, slope = (100 - 300) / 10 = -20.
      slope = (firstPosition - secondPosition) / valueRange
      ' intercept = 100 - (-20 * 10) = 300, so LinearValue returns 100 for value 10 and 300 for
      ' value 0, reproducing both input pairs.
      intercept = firstPosition - slope * firstValue

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.AdvanceBoxBorder(), Sub AdvanceBoxBorder()
   ' INPUT:       position, box, side, groupCount
   ' OUTPUT:      position, box
   ' PURPOSE:     Get relative borders for box plots
   ' DESCRIPTION: Get relative borders for box plots. Different from offsets
   '              because information about the other border is not carried over.
   '              Uses information about the order in which borders are drawn so that
   '              different borders do not overlap.
   '-------------------------------------------------------------------------------
   Sub AdvanceBoxBorder(ByRef position As Integer, _
            ByRef box As ChartModel.BorderBoxPlotType, _
            ByVal side As Integer, ByVal groupCount As Integer)

      Dim leadingMargin As Integer
      Dim trailingMargin As Integer
      Dim halfFrame As Integer

      ' The inside and outside margins trade places between side 0, where position grows toward
      ' the data, and side 1. The side argument also decides whether this box is placed at all.
      If side = 0 Then
         leadingMargin = box.MarginOutside
         trailingMargin = box.MarginInside
      Else
         leadingMargin = box.MarginInside
         trailingMargin = box.MarginOutside
      End If

      ' Only a box that is active (Active = 1) and assigned to this side moves position; otherwise
      ' position and the box's recorded edges stay as they were. position is the caller's running
      ' offset and is advanced in place.
      If box.Active = 1 And box.Position = side Then
         position = position + leadingMargin
         ' Assigning the quotient to an Integer rounds it; this first part of the frame comes
         ' before FrameLeftOrTop and the rest is added after the boxes.
         halfFrame = box.PlotFrame.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8)
         position = position + halfFrame
         ' The frame and box edges are written back into the caller's box, which is passed ByRef.
         box.FrameLeftOrTop = position
         ' MarginBetween scaled by ConstantHashValue(2) is added both before the first box and
         ' after the last, so the boxes get equal spacing on both sides inside the frame.
         position = position + box.MarginBetween * ConstantTable2.ConstantHashValue(2)
         box.BoxLeftOrTop = position

         ' One box slot is reserved when there is at most one group or GroupType is 1; otherwise
         ' each group gets its own box with MarginBetween between neighbours. Example: 3 groups,
         ' BoxWidth 10, box frame width 2, MarginBetween 4 adds (10 + 2) * 3 + 4 * 2 = 44.
         If (groupCount > 1) = False Or box.GroupType = 1 Then
            position = position + (box.BoxWidth + box.BoxFrame.Group(0).Style.Width)
         Else
            position = position + (box.BoxWidth + box.BoxFrame.Group(0).Style.Width) * groupCount
            position = position + box.MarginBetween * (groupCount - 1)
         End If

         position = position + box.MarginBetween * ConstantTable2.ConstantHashValue(2)
         ' Adding the width minus halfFrame, rather than a second halfFrame, keeps the two parts
         ' summing to the full frame width even when halfFrame was rounded.
         position = position + (box.PlotFrame.Group(0).Style.Width - halfFrame)
         box.FrameRightOrBottom = position
         ' The trailing margin closes this border's space, leaving position where the next border
         ' or label begins.
         position = position + trailingMargin
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.AdvanceBorderOffset(), Sub AdvanceBorderOffset()
   ' INPUT:       position, active, borderPosition, side, leadingMargin, borderWidth,
   '              frameWidth, trailingMargin
   ' OUTPUT:      position, leftOrTop
   ' PURPOSE:     Relative borders for plots
   ' DESCRIPTION: Get relative borders for plots.
   '              Uses information about the order in which borders are drawn so that
   '              different borders do not overlap.
   '-------------------------------------------------------------------------------
   Sub AdvanceBorderOffset(ByRef position As Integer, ByVal active As Integer, _
            ByVal borderPosition As Integer, ByVal side As Integer, _
            ByVal leadingMargin As Integer, ByRef leftOrTop As Integer, _
            ByVal borderWidth As Integer, ByVal frameWidth As Integer, ByVal trailingMargin As Integer)

      Dim halfFrame As Integer

      ' Only an active border on the requested side takes space. Callers choose which margin
      ' leads: the outside margin first on top and left, the inside margin first on bottom and
      ' right.
      If active = 1 And borderPosition = side Then
         position = position + leadingMargin
         halfFrame = frameWidth / ConstantTable2.ConstantKeyValue(8)
         position = position + halfFrame
         ' leftOrTop records where the border itself begins, after the leading margin and the
         ' first part of the frame.
         leftOrTop = position
         position = position + borderWidth
         ' The frame's remainder is frameWidth minus halfFrame, so an active border always
         ' advances by leadingMargin + borderWidth + frameWidth + trailingMargin whatever rounding
         ' halfFrame got. Example: starting at 100 with margins 3 and 5, width 20 and frame 4 ends
         ' at 132.
         position = position + (frameWidth - halfFrame)
         position = position + trailingMargin
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.DrawBarSegment(), Sub DrawBarSegment()
   ' INPUT:       barKind, groupIndex, xValue, xStart, xEnd, yValue, yStart, yEnd,
   '              borderWidth, insetBorder, bar, fillBar, lineGroups
   ' OUTPUT:      canvas
   ' PURPOSE:     Draw bar
   ' DESCRIPTION: Fills the bar rectangle and draws its border
   '-------------------------------------------------------------------------------
   Sub DrawBarSegment(ByVal barKind As Integer, ByVal groupIndex As Integer, _
         ByVal xValue As Integer, ByVal xStart As Integer, ByVal xEnd As Integer, ByVal yValue As Integer, _
         ByVal yStart As Integer, ByVal yEnd As Integer, ByVal borderWidth As Integer, _
         ByVal insetBorder As Integer, ByVal bar As ChartModel.BarType, ByVal fillBar As ChartModel.BarType, _
         ByVal lineGroups As ChartModel.LineGroupsStructure, ByRef canvas As Graphics)

      Dim barLeft As Integer
      Dim barRight As Integer
      Dim barTop As Integer
      Dim barBottom As Integer
      Dim inset As Integer

      bar.Grp = groupIndex

      ' The bar's base is pulled in off the axis by borderWidth divided by ConstantKeyValue(8)
      ' only when insetBorder is nonzero; the end at the data value is never inset.
      If insetBorder <> 0 Then
         inset = borderWidth / ConstantTable2.ConstantKeyValue(8)
      Else
         inset = 0
      End If

      ' Kinds 0 and 1 run horizontally from xStart or xEnd to xValue, with thickness bar.Width
      ' centred on yValue. Kinds 2 and 3 run vertically from yEnd or yStart to yValue, centred on
      ' xValue. Any other kind leaves all four edges at zero, so the fill below draws nothing.
      Select Case barKind
         Case 0
            barLeft = xStart + inset
            barRight = xValue
            barTop = yValue - bar.Width / ConstantTable2.ConstantKeyValue(8)
            barBottom = yValue + bar.Width / ConstantTable2.ConstantKeyValue(8)
         Case 1
            ' Here the inset is subtracted from xEnd, where kind 0 adds it to xStart; kinds 2 and
            ' 3 mirror this with yEnd and yStart.
            barLeft = xEnd - inset
            barRight = xValue
            barTop = yValue - bar.Width / ConstantTable2.ConstantKeyValue(8)
            barBottom = yValue + bar.Width / ConstantTable2.ConstantKeyValue(8)
         Case 2
            barTop = yEnd + inset
            barBottom = yValue
            barLeft = xValue - bar.Width / ConstantTable2.ConstantKeyValue(8)
            barRight = xValue + bar.Width / ConstantTable2.ConstantKeyValue(8)
         Case 3
            barTop = yStart - inset
            barBottom = yValue
            barLeft = xValue - bar.Width / ConstantTable2.ConstantKeyValue(8)
            barRight = xValue + bar.Width / ConstantTable2.ConstantKeyValue(8)
      End Select

      ' Corners need not be ordered, because FillRectangleShape takes the minimum and the absolute
      ' differences, so a bar whose value lies before its base still fills. The fill comes from
      ' fillBar, while the border comes from bar and lineGroups.
      FillRectangleShape(fillBar.FillTransparency, fillBar.Fill, barLeft, barRight, barTop, barBottom, canvas)
      ' A zero or negative BorderWidth draws no border.
      If bar.BorderWidth > 0 Then
         DrawRectangleFrame(bar.BorderColorTransparency, lineGroups, barLeft, barRight, barTop, barBottom, canvas)
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.ApportionValues(), Sub ApportionValues()
   ' INPUT:       targetCount, sourceCount, source
   ' OUTPUT:      targetCount, result
   ' PURPOSE:     Spread values over more parts
   ' DESCRIPTION: Splits the source values into targetCount parts by repeatedly
   '              dividing the group that holds the largest part
   '-------------------------------------------------------------------------------
   Sub ApportionValues(ByRef targetCount As Integer, ByVal sourceCount As Integer, _
            ByVal source() As Integer, ByRef result() As Integer)

      Dim index As Integer
      Dim counts(), groupOf() As Integer
      Dim extraCount, stepIndex, newCount, maxValue, maxIndex, share, extra, part, position As Integer

      ' Arrays are used from index 1; when no extra parts are needed, the source is copied into a
      ' freshly sized result.
      If targetCount = sourceCount Then ' Straight copy
         ReDim result(sourceCount)
         For index = 1 To sourceCount
            result(index) = source(index)
         Next index
         Exit Sub
      ElseIf targetCount < sourceCount Then ' Trim Array
         targetCount = sourceCount
         ReDim result(sourceCount)
         For index = 1 To sourceCount
            result(index) = source(index)
         Next index
         Exit Sub
      End If

      ' Each pass of the loop below adds exactly one part, so extraCount passes take the part
      ' count from sourceCount to targetCount.
      extraCount = targetCount - sourceCount
      ReDim counts(sourceCount)
      ReDim result(targetCount), groupOf(targetCount)

      ' Start with one part per source value: counts holds how many parts each source value is
      ' split into, and groupOf maps each part back to its source index.
      For index = 1 To sourceCount
         counts(index) = 1
         result(index) = source(index)
         groupOf(index) = index
      Next index

      ' Example: source 5 and 3 with targetCount 3 takes one pass; the largest part, 5, gets a
      ' second part and splits into 3 and 2, giving result 3, 2, 3.
      For stepIndex = 1 To extraCount
         ' newCount is the part count after this pass.
         newCount = sourceCount + stepIndex
         maxValue = 0
         maxIndex = 0
         ' Only the newCount - 1 parts built so far are scanned, and the strict comparison keeps
         ' the first of several equal largest parts.
         For index = 1 To newCount - 1 ' Find max value
            If maxValue < result(index) Then
               maxIndex = index
               maxValue = result(index)
            End If
         Next index

         ' The source value that owns the largest part gets one more part; all its parts are then
         ' re-split below.
         counts(groupOf(maxIndex)) += 1

         ' ReDim without Preserve clears both arrays, but they are fully rebuilt below because
         ' counts now sums to newCount.
         ReDim groupOf(newCount)
         ReDim result(newCount)

         ' position walks the rebuilt result in source order, so each group's parts stay together
         ' and in source order.
         position = 0
         For index = 1 To sourceCount
            ' Assigning the Double quotient to an Integer rounds half to even, so share can exceed
            ' the true quotient. Example: source 7 over 2 parts gives 3.5, rounded to 4.
            share = source(index) / counts(index)              ' Value to assign
            ' In the example 4 * 2 = 8 exceeds 7, so share drops to 3.
            If share * counts(index) > source(index) Then    ' A rounded division fell off the end
               share -= 1                                   ' Back down and go with it
            End If
            ' extra is the remainder, here 7 - 3 * 2 = 1, so the parts become 4 and 3 and always
            ' sum back to the source value.
            extra = source(index) - share * counts(index)      ' Value extra to spread through the parts
            For part = 1 To counts(index)
               position += 1
               result(position) = share

               ' The first extra parts of each group get one more, so parts within a group differ
               ' by at most one.
               If part <= extra Then
                  result(position) += 1           ' Some of the extra values
               End If
               groupOf(position) = index          ' Keeps track of which group
            Next part
         Next index

      Next stepIndex

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.FillPolygonShape(), Sub FillPolygonShape()
   ' INPUT:       shapeType, transparency, fill, options, points, bounds
   ' OUTPUT:      canvas
   ' PURPOSE:     Fill polygon
   ' DESCRIPTION: Fills a polygon or closed curve with the fill brush
   '-------------------------------------------------------------------------------
   Sub FillPolygonShape(ByVal shapeType As Integer, ByVal transparency As Integer, _
            ByVal fill As ChartModel.FillStructure, ByVal options As Integer, _
            ByVal points() As Point, ByVal bounds As ChartModel.XYMinMaxType, _
            ByRef canvas As Graphics)

      Dim boxWidth As Integer
      Dim boxHeight As Integer
      Dim boxLeft As Integer
      Dim boxTop As Integer
      Dim fillBrush As Brush = Nothing

      ' The box size is taken from absolute differences, but its corner comes from XMin and YMin
      ' as given.
      boxHeight = Math.Abs(bounds.YMax - bounds.YMin)
      boxWidth = Math.Abs(bounds.XMax - bounds.XMin)
      boxLeft = bounds.XMin
      boxTop = bounds.YMin
      ' fill.Bounds is set before CreateFillBrush receives fill. It spans one pixel more than the
      ' point range in each direction, unlike FillRectangleShape, which uses the exact span.
      fill.Bounds = New RectangleF(boxLeft, boxTop, boxWidth + 1, boxHeight + 1)

      ' A flat bounding box, zero in height or width, skips brush creation and drawing entirely.
      If boxHeight > 0 And boxWidth > 0 Then
         ButtonImages.CreateFillBrush(PlotDrawingHelpers.TransparencyToAlpha(transparency), 1, fill, fillBrush)
         ' shapeType 0 joins the points with straight edges and 1 with a closed cardinal curve;
         ' any other value creates and disposes the brush without drawing.
         Select Case shapeType
            Case 0
               canvas.FillPolygon(fillBrush, points)
            Case 1
               canvas.FillClosedCurve(fillBrush, points)
         End Select
         ' The brush is disposed right after drawing; the Nothing check covers the case where no
         ' brush came back.
         If fillBrush IsNot Nothing Then fillBrush.Dispose()
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.FillRectangleShape(), Sub FillRectangleShape()
   ' INPUT:       transparency, fill, x1, x2, y1, y2
   ' OUTPUT:      canvas
   ' PURPOSE:     Fill rectangle
   ' DESCRIPTION: Fills the rectangle between two corners with the fill brush
   '-------------------------------------------------------------------------------
   Sub FillRectangleShape(ByVal transparency As Integer, ByVal fill As ChartModel.FillStructure, _
            ByVal x1 As Integer, ByVal x2 As Integer, ByVal y1 As Integer, ByVal y2 As Integer, _
            ByRef canvas As Graphics)

      Dim fillBrush As Brush = Nothing
      Dim boxWidth As Integer
      Dim boxHeight As Integer
      Dim boxLeft As Integer
      Dim boxTop As Integer
      Dim area As Rectangle

      boxHeight = Math.Abs(y2 - y1)
      boxWidth = Math.Abs(x2 - x1)
      ' Corners may arrive in either order, and the minimum plus the absolute difference normalise
      ' them. Example: x1 = 50 and x2 = 20 give left 20 and width 30.
      boxLeft = NumericHelpers.MinOfTwoInts(x1, x2)
      boxTop = NumericHelpers.MinOfTwoInts(y1, y2)
      fill.Bounds = New RectangleF(boxLeft, boxTop, boxWidth, boxHeight)

      ' A zero-width or zero-height rectangle creates no brush and draws nothing.
      If boxHeight > 0 And boxWidth > 0 Then
         ButtonImages.CreateFillBrush(PlotDrawingHelpers.TransparencyToAlpha(transparency), 1, fill, fillBrush)
         area = New Rectangle(boxLeft, boxTop, boxWidth, boxHeight)
         canvas.FillRectangle(fillBrush, area)
         If fillBrush IsNot Nothing Then fillBrush.Dispose()
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.LayoutPlotAxes(), Sub LayoutPlotAxes()
   ' INPUT:       plot, canvas
   ' OUTPUT:      plot
   ' PURPOSE:     Lay out the scatter plot
   ' DESCRIPTION: Places titles, legend, borders, axis labels, reference labels and
   '              tick marks around the data area, then sets the exact axis positions
   '-------------------------------------------------------------------------------
   Sub LayoutPlotAxes(ByRef plot As ChartModel.ScatterPlotType, ByRef canvas As Graphics)

      Dim majorLength, minorLength As Integer
      Dim bottomPos, rightPos As Integer
      Dim topIndex, bottomIndex, leftIndex, rightIndex As Integer
      Dim topAngle, bottomAngle, leftAngle, rightAngle As Integer
      Dim leftLabelWidth, leftLabelHeight, rightLabelWidth, rightLabelHeight As Integer
      Dim leftTextWidth, leftTextHeight, rightTextWidth, rightTextHeight As Integer
      Dim centerHeight, centerWidth, midLeftHeight, midRightHeight, lowSideHeight, midWidth, rightSideWidth As Integer

      ' All edge offsets accumulate in plot.Meta, and plot is passed ByRef, so every position
      ' computed here is returned to the caller.
      With plot.Meta
         .AxisActiveTop = plot.AxisTop.Line.Active
         .AxisActiveBottom = plot.AxisBottom.Line.Active
         .AxisActiveLeft = plot.AxisLeft.Line.Active
         .AxisActiveRight = plot.AxisRight.Line.Active

         ' Top edge
         .PlotTop = plot.PD.BorderTop
         ' AxisTop starts at the outer border as a running offset and is pushed down past each
         ' item stacked above the data. Each title is handed the offset with its own Meta slot,
         ' first title before second.
         .AxisTop = plot.PD.BorderTop
         PlotDrawingHelpers.AdjustTextOffset(.AxisTop, .TitleTop1, canvas, plot.Labs.TitleTop1)
         PlotDrawingHelpers.AdjustTextOffset(.AxisTop, .TitleTop2, canvas, plot.Labs.TitleTop2)

         ' An outside legend claims space above the data only for positions in these two ranges;
         ' its Top is fixed here and its height plus both margins are added to the offset.
         If plot.Legend.ShowLegend <> 0 And plot.Legend.Inside = 0 Then
            Select Case plot.Legend.Position
               Case 0 To ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(48) To ConstantTable2.ConstantHashValue(48) + 1
                  .AxisTop += plot.Legend.MarginTop
                  plot.Legend.Top = .AxisTop
                  .AxisTop += plot.Legend.Height + plot.Legend.MarginBottom
            End Select
         End If

         ' Borders are walked from index ConstantHashValue(12) down to 0 here but from 0 up on the
         ' bottom edge. The top offset grows toward the data and the bottom offset away from it,
         ' so the border at index 0 ends nearest the data on both sides; left and right are
         ' mirrored the same way.
         For topIndex = ConstantTable2.ConstantHashValue(12) To 0 Step -1
            Select Case plot.BorderOrderHort(topIndex)
               Case 0
                  With plot.BorderDotHort
                     ' Top and left pass MarginOutside as the leading margin with side 0, the
                     ' reverse of the bottom and right calls.
                     AdvanceBorderOffset(plot.Meta.AxisTop, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .Frame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 1
                  With plot.BorderDTraceHort
                     AdvanceBorderOffset(plot.Meta.AxisTop, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 2
                  With plot.BorderHistoHort
                     AdvanceBorderOffset(plot.Meta.AxisTop, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 3
                  ' The box border takes the group count because its width depends on how many
                  ' boxes it holds.
                  AdvanceBoxBorder(plot.Meta.AxisTop, plot.BorderBoxHort, 0, plot.PD.NumGroups)
            End Select
         Next topIndex

         PlotDrawingHelpers.AdjustTextOffset(.AxisTop, .AxisLabelTop, canvas, plot.AxisTop.Label)

         ' An active reference label adds its plain height when unrotated. Otherwise it adds the
         ' rotated projection: LabWidth times the cosine plus LabHeight divided by
         ' ConstantSingleValue(3) times the sine, at angle ConstantHashValue(98) minus the
         ' absolute rotation.
         With plot.AxisTop.Ref
            If .Active <> 0 Then
               If .Label.Rotation(.Label.LayType) = 0 Then
                  plot.Meta.AxisTop += .LabHeight
               Else
                  topAngle = ConstantTable2.ConstantHashValue(98) - Math.Abs(.Label.Rotation(.Label.LayType))
                  plot.Meta.AxisTop += (.LabWidth * PenGeometry.CosineDegrees(topAngle) + .LabHeight / ConstantTable2.ConstantSingleValue(3) * PenGeometry.SineDegrees(topAngle))
               End If
               ' Both label margins are added whether or not the label is rotated.
               plot.Meta.AxisTop += .Label.MarginAbove(.Label.LayType) + .Label.MarginBelow(.Label.LayType)
            End If
         End With

         majorLength = PenGeometry.GetTickmarkLength(plot.AxisTop.TickMajor)
         minorLength = PenGeometry.GetTickmarkLength(plot.AxisTop.TickMinor)
         plot.AxisTop.DataTickLength = PenGeometry.GetTickmarkLength(plot.DataTickTop)
         ' Tick space is the longest of the major, minor and data tick lengths, so ticks of all
         ' three kinds fit.
         .AxisTop += NumericHelpers.MaxOfThreeInts(majorLength, minorLength, plot.AxisTop.DataTickLength)
         If plot.AxisTop.Line.Active <> 0 Then
            ' For an active axis line, its width divided by ConstantKeyValue(8) is added before
            ' AxisLineTop is recorded, so the recorded line sits that far in from the tick space.
            .AxisTop += plot.AxisTop.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8)
         End If
         .AxisLineTop = .AxisTop
         ' ExtendYBottom is added after AxisLineTop is taken, so the data's top edge sits that far
         ' inside the axis line. The legend code below subtracts the same amount to realign with
         ' the line.
         .AxisTop += plot.Meta.ExtendYBottom
         ' LegendTop is the data top plus the legend label's margins and a padding from its font
         ' size; this routine does not use it to place plot.Legend.
         .LegendTop = .AxisTop + plot.Legend.Label.MarginAbove(plot.Legend.Label.LayType) + plot.Legend.Label.MarginBelow(plot.Legend.Label.LayType)
         .LegendTop += ChartHelpers.ComputeLabelPadding(plot.Legend.Label.Font.Size)

         ' Bottom edge
         .AxisBottom = .AxisTop + plot.PD.DataHeight
         ' A separate running offset keeps AxisBottom itself at the data edge.
         bottomPos = .AxisBottom
         bottomPos += plot.Meta.ExtendYTop
         ' AxisLineBottom is recorded after the extension but before the line width, mirroring
         ' AxisLineTop.
         .AxisLineBottom = bottomPos
         If plot.AxisBottom.Line.Active <> 0 Then
            bottomPos += plot.AxisBottom.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8)
         End If

         majorLength = PenGeometry.GetTickmarkLength(plot.AxisBottom.TickMajor)
         minorLength = PenGeometry.GetTickmarkLength(plot.AxisBottom.TickMinor)
         plot.AxisBottom.DataTickLength = PenGeometry.GetTickmarkLength(plot.DataTickBottom)
         bottomPos += NumericHelpers.MaxOfThreeInts(majorLength, minorLength, plot.AxisBottom.DataTickLength)

         With plot.AxisBottom.Ref
            If .Active <> 0 Then
               If .Label.Rotation(.Label.LayType) = 0 Then
                  bottomPos += .LabHeight
               Else
                  bottomAngle = ConstantTable2.ConstantHashValue(98) - Math.Abs(.Label.Rotation(.Label.LayType))
                  bottomPos += (.LabWidth * PenGeometry.CosineDegrees(bottomAngle) + .LabHeight / ConstantTable2.ConstantSingleValue(3) * PenGeometry.SineDegrees(bottomAngle))
               End If
               bottomPos += .Label.MarginAbove(.Label.LayType) + .Label.MarginBelow(.Label.LayType)
            End If
         End With

         PlotDrawingHelpers.AdjustTextOffset(bottomPos, .AxisLabelBottom, canvas, plot.AxisBottom.Label)

         For bottomIndex = 0 To ConstantTable2.ConstantHashValue(12)
            Select Case plot.BorderOrderHort(bottomIndex)
               Case 0
                  With plot.BorderDotHort
                     AdvanceBorderOffset(bottomPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .Frame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 1
                  With plot.BorderDTraceHort
                     AdvanceBorderOffset(bottomPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 2
                  With plot.BorderHistoHort
                     AdvanceBorderOffset(bottomPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 3
                  AdvanceBoxBorder(bottomPos, plot.BorderBoxHort, 1, plot.PD.NumGroups)
            End Select
         Next bottomIndex

         If plot.Legend.ShowLegend <> 0 And plot.Legend.Inside = 0 Then
            Select Case plot.Legend.Position
               ' Outside legends in these position ranges sit below the data, beyond the bottom
               ' borders.
               Case ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(2), _
                    ConstantTable2.ConstantHashValue(67) To ConstantTable2.ConstantHashValue(67) + 1
                  bottomPos += plot.Legend.MarginTop
                  plot.Legend.Top = bottomPos
                  bottomPos += plot.Legend.Height + plot.Legend.MarginBottom
            End Select
         End If

         PlotDrawingHelpers.AdjustTextOffset(bottomPos, .TitleBottom1, canvas, plot.Labs.TitleBottom1)
         PlotDrawingHelpers.AdjustTextOffset(bottomPos, .TitleBottom2, canvas, plot.Labs.TitleBottom2)
         ' PlotBottom is the end of the drawn content, and Bottom adds the outer border.
         .PlotBottom = bottomPos
         .Bottom = bottomPos + plot.PD.BorderBottom

         ' Left edge
         .AxisLeft = plot.PD.BorderLeft
         ' The left edge is built inward from BorderLeft like the top edge, and PlotLeft keeps
         ' that starting offset.
         .PlotLeft = .AxisLeft
         PlotDrawingHelpers.AdjustTextOffset(.AxisLeft, .TitleLeft1, canvas, plot.Labs.TitleLeft1)
         PlotDrawingHelpers.AdjustTextOffset(.AxisLeft, .TitleLeft2, canvas, plot.Labs.TitleLeft2)

         If plot.Legend.ShowLegend <> 0 And plot.Legend.Inside = 0 Then
            Select Case plot.Legend.Position
               Case ConstantTable2.ConstantHashValue(8) To ConstantTable2.ConstantHashValue(8) + ConstantTable2.ConstantHashValue(2), _
                    ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantHashValue(67)
                  .AxisLeft += plot.Legend.MarginLeft
                  plot.Legend.Left = .AxisLeft
                  .AxisLeft += plot.Legend.Width + plot.Legend.MarginRight
            End Select
         End If

         For leftIndex = ConstantTable2.ConstantHashValue(12) To 0 Step -1
            Select Case plot.BorderOrderVert(leftIndex)
               Case 0
                  With plot.BorderDotVert
                     AdvanceBorderOffset(plot.Meta.AxisLeft, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .Frame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 1
                  With plot.BorderDTraceVert
                     AdvanceBorderOffset(plot.Meta.AxisLeft, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 2
                  With plot.BorderHistoVert
                     AdvanceBorderOffset(plot.Meta.AxisLeft, .Active, .Position, 0, .MarginOutside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginInside)
                  End With
               Case 3
                  AdvanceBoxBorder(plot.Meta.AxisLeft, plot.BorderBoxVert, 0, plot.PD.NumGroups)
            End Select
         Next leftIndex

         ' A left axis label rotated to ConstantHashValue(12) is measured directly, and its text
         ' width becomes its horizontal extent between the two margins. Any other rotation goes
         ' through AdjustTextOffset like the titles.
         If Len(plot.AxisLeft.Label.Text) > 0 And plot.AxisLeft.Label.Active Then
            If plot.AxisLeft.Label.Rotation(plot.AxisLeft.Label.LayType) = ConstantTable2.ConstantHashValue(12) Then
               MeasureTextExtent(plot.AxisLeft.Label, leftLabelWidth, leftLabelHeight, canvas)
               .AxisLeft += plot.AxisLeft.Label.MarginAbove(plot.AxisLeft.Label.LayType)
               .AxisLabelLeft = .AxisLeft
               .AxisLeft += leftLabelWidth + plot.AxisLeft.Label.MarginBelow(plot.AxisLeft.Label.LayType)
            Else
               PlotDrawingHelpers.AdjustTextOffset(.AxisLeft, .AxisLabelLeft, canvas, plot.AxisLeft.Label)
            End If
         End If

         With plot.AxisLeft.Ref
            If .Active <> 0 Then
               ' Rotations of ConstantHashValue(98) and ConstantHashValue(3455) take the label
               ' height and zero takes its width. Any other angle uses the projected size with the
               ' absolute rotation itself, not its complement as on the top and bottom edges.
               If .Label.Rotation(.Label.LayType) = ConstantTable2.ConstantHashValue(98) Then
                  plot.Meta.AxisLeft += .LabHeight
               ElseIf .Label.Rotation(.Label.LayType) = ConstantTable2.ConstantHashValue(3455) Then
                  plot.Meta.AxisLeft += .LabHeight
               ElseIf .Label.Rotation(.Label.LayType) = 0 Then
                  plot.Meta.AxisLeft += .LabWidth
               Else
                  leftAngle = Math.Abs(.Label.Rotation(.Label.LayType))
                  plot.Meta.AxisLeft += (.LabWidth * PenGeometry.CosineDegrees(leftAngle) + .LabHeight / ConstantTable2.ConstantSingleValue(3) * PenGeometry.SineDegrees(leftAngle))
               End If
               plot.Meta.AxisLeft += .Label.MarginAbove(.Label.LayType) + .Label.MarginBelow(.Label.LayType)
            End If
         End With

         majorLength = PenGeometry.GetTickmarkLength(plot.AxisLeft.TickMajor)
         minorLength = PenGeometry.GetTickmarkLength(plot.AxisLeft.TickMinor)
         plot.AxisLeft.DataTickLength = PenGeometry.GetTickmarkLength(plot.DataTickLeft)
         .AxisLeft += NumericHelpers.MaxOfThreeInts(majorLength, minorLength, plot.AxisLeft.DataTickLength)
         If plot.AxisLeft.Line.Active <> 0 Then
            .AxisLeft += plot.AxisLeft.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8)
         End If
         .AxisLineLeft = .AxisLeft
         ' As at the top, ExtendXLeft is added after AxisLineLeft is recorded, so the data starts
         ' that far inside the line.
         .AxisLeft += plot.Meta.ExtendXLeft

         ' Right edge
         .AxisRight = .AxisLeft + plot.PD.DataWidth
         ' The right edge starts DataWidth past AxisLeft and grows outward through the same kinds
         ' of items as the left edge, with AxisLineRight recorded right after the extension.
         rightPos = .AxisRight
         rightPos += plot.Meta.ExtendXRight
         .AxisLineRight = rightPos

         majorLength = PenGeometry.GetTickmarkLength(plot.AxisRight.TickMajor)
         minorLength = PenGeometry.GetTickmarkLength(plot.AxisRight.TickMinor)
         plot.AxisRight.DataTickLength = PenGeometry.GetTickmarkLength(plot.DataTickRight)
         rightPos += NumericHelpers.MaxOfThreeInts(majorLength, minorLength, plot.AxisRight.DataTickLength)
         If plot.AxisRight.Line.Active <> 0 Then
            rightPos += plot.AxisRight.Line.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8)
         End If

         With plot.AxisRight.Ref
            If .Active <> 0 Then
               If .Label.Rotation(.Label.LayType) = ConstantTable2.ConstantHashValue(98) Then
                  rightPos += .LabHeight
               ElseIf .Label.Rotation(.Label.LayType) = ConstantTable2.ConstantHashValue(3455) Then
                  rightPos += .LabHeight
               ElseIf .Label.Rotation(.Label.LayType) = 0 Then
                  rightPos += .LabWidth
               Else
                  rightAngle = Math.Abs(.Label.Rotation(.Label.LayType))
                  rightPos += (.LabWidth * PenGeometry.CosineDegrees(rightAngle) + .LabHeight / ConstantTable2.ConstantSingleValue(3) * PenGeometry.SineDegrees(rightAngle))
               End If
               rightPos += .Label.MarginAbove(.Label.LayType) + .Label.MarginBelow(.Label.LayType)
            End If
         End With

         If Len(plot.AxisRight.Label.Text) > 0 And plot.AxisRight.Label.Active Then
            If plot.AxisRight.Label.Rotation(plot.AxisRight.Label.LayType) = ConstantTable2.ConstantHashValue(12) Then
               MeasureTextExtent(plot.AxisRight.Label, rightLabelWidth, rightLabelHeight, canvas)
               rightPos += plot.AxisRight.Label.MarginAbove(plot.AxisRight.Label.LayType)
               .AxisLabelRight = rightPos
               rightPos += rightLabelWidth + plot.AxisRight.Label.MarginBelow(plot.AxisRight.Label.LayType)
            Else
               PlotDrawingHelpers.AdjustTextOffset(rightPos, .AxisLabelRight, canvas, plot.AxisRight.Label)
            End If
         End If

         For rightIndex = 0 To ConstantTable2.ConstantHashValue(12)
            Select Case plot.BorderOrderVert(rightIndex)
               Case 0
                  With plot.BorderDotVert
                     AdvanceBorderOffset(rightPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .Frame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 1
                  With plot.BorderDTraceVert
                     AdvanceBorderOffset(rightPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 2
                  With plot.BorderHistoVert
                     AdvanceBorderOffset(rightPos, .Active, .Position, 1, .MarginInside, .LeftOrTop, .Width, .PlotFrame.Group(0).Style.Width, .MarginOutside)
                  End With
               Case 3
                  AdvanceBoxBorder(rightPos, plot.BorderBoxVert, 1, plot.PD.NumGroups)
            End Select
         Next rightIndex

         If plot.Legend.ShowLegend <> 0 And plot.Legend.Inside = 0 Then
            Select Case plot.Legend.Position
               ' Outside legends to the right of the data are matched by five listed positions
               ' rather than a range.
               Case ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(25) + 1, ConstantTable2.ConstantHashValue(25) + 2, _
                    ConstantTable2.ConstantHashValue(25) + 5, ConstantTable2.ConstantHashValue(25) + 7
                  rightPos += plot.Legend.MarginLeft
                  plot.Legend.Left = rightPos
                  rightPos += plot.Legend.Width + plot.Legend.MarginRight
            End Select
         End If

         PlotDrawingHelpers.AdjustTextOffset(rightPos, .TitleRight1, canvas, plot.Labs.TitleRight1)
         PlotDrawingHelpers.AdjustTextOffset(rightPos, .TitleRight2, canvas, plot.Labs.TitleRight2)

         ' Legend placement
         If plot.Legend.ShowLegend <> 0 And plot.Legend.Position = ConstantTable2.ConstantHashValue(31) Then
            centerHeight = Math.Abs(.AxisBottom - .AxisTop)
            If centerHeight > plot.Legend.Height Then
               plot.Legend.Top = .AxisTop + (centerHeight - plot.Legend.Height) / ConstantTable2.ConstantKeyValue(8)
            Else
               plot.Legend.Top = .AxisTop
            End If
            centerWidth = Math.Abs(.AxisLeft - .AxisRight)
            If centerWidth > plot.Legend.Width Then
               plot.Legend.Left = .AxisLeft + (centerWidth - plot.Legend.Width) / ConstantTable2.ConstantKeyValue(8)
            Else
               plot.Legend.Left = .AxisLeft
            End If
         End If

         If plot.Legend.ShowLegend <> 0 Then
            ' An inside legend is first pushed against the data edge chosen by its position group,
            ' less the matching margin: 9 to 11 the right, 0 to 2 the top, 6 to 8 the left, 3 to 5
            ' the bottom.
            If plot.Legend.Inside = 1 Then
               Select Case plot.Legend.Position
                  Case 9, 10, 11
                     plot.Legend.Left = .AxisRight - plot.Legend.Width - plot.Legend.MarginRight
                  Case 0, 1, 2
                     plot.Legend.Top = .AxisTop + plot.Legend.MarginTop
                  Case 6, 7, 8
                     plot.Legend.Left = .AxisLeft + plot.Legend.MarginLeft
                  Case 3, 4, 5
                     plot.Legend.Top = .AxisBottom - plot.Legend.Height - plot.Legend.MarginBottom
               End Select
            End If

            ' The other coordinate is then aligned along that edge: 6 and 9 to the top, 7 and 10
            ' centred vertically, 8 and 11 to the bottom, 0 and 3 to the left, 1 and 4 centred
            ' horizontally, 2 and 5 to the right. Outside legends align flush with the data edge,
            ' and inside ones keep their margin where one applies.
            Select Case plot.Legend.Position
               Case 6, 9
                  If plot.Legend.Inside = 0 Then
                     plot.Legend.Top = .AxisTop
                  Else
                     plot.Legend.Top = .AxisTop + plot.Legend.MarginTop
                  End If
               Case 7
                  midLeftHeight = Math.Abs(.AxisBottom - .AxisTop)
                  If midLeftHeight > plot.Legend.Height Then
                     plot.Legend.Top = .AxisTop + (midLeftHeight - plot.Legend.Height) / ConstantTable2.ConstantKeyValue(8)
                  Else
                     plot.Legend.Top = .AxisTop
                  End If
               Case 10
                  midRightHeight = Math.Abs(.AxisBottom - .AxisTop)
                  If midRightHeight > plot.Legend.Height Then
                     plot.Legend.Top = .AxisTop + (midRightHeight - plot.Legend.Height) / ConstantTable2.ConstantKeyValue(8)
                  Else
                     plot.Legend.Top = .AxisTop
                  End If
               Case 8, 11
                  If plot.Legend.Inside = 0 Then
                     lowSideHeight = Math.Abs(.AxisBottom - .AxisTop)
                     If lowSideHeight > plot.Legend.Height Then
                        ' Bottom alignment adds the whole free height, where the centred cases
                        ' divide it by ConstantKeyValue(8); a legend taller than the data stays at
                        ' the top.
                        plot.Legend.Top = .AxisTop + (lowSideHeight - plot.Legend.Height)
                     Else
                        plot.Legend.Top = .AxisTop
                     End If
                  Else
                     plot.Legend.Top = .AxisBottom - plot.Legend.Height - plot.Legend.MarginBottom
                  End If
               Case 0, 3
                  If plot.Legend.Inside = 0 Then
                     plot.Legend.Left = .AxisLeft
                  Else
                     plot.Legend.Left = .AxisLeft + plot.Legend.MarginLeft
                  End If
               Case 1, 4
                  midWidth = Math.Abs(.AxisLeft - .AxisRight)
                  If midWidth > plot.Legend.Width Then
                     plot.Legend.Left = .AxisLeft + (midWidth - plot.Legend.Width) / ConstantTable2.ConstantKeyValue(8)
                  Else
                     plot.Legend.Left = .AxisLeft
                  End If
               Case 2, 5
                  If plot.Legend.Inside = 0 Then
                     rightSideWidth = Math.Abs(.AxisLeft - .AxisRight)
                     If rightSideWidth > plot.Legend.Width Then
                        plot.Legend.Left = .AxisLeft + (rightSideWidth - plot.Legend.Width)
                     Else
                        plot.Legend.Left = .AxisLeft
                     End If
                  Else
                     plot.Legend.Left = .AxisRight - plot.Legend.MarginRight - plot.Legend.Width
                  End If
            End Select

            ' Extensions are undone so the legend lines up with the axis lines rather than the
            ' inner data edges. AxisLineTop equals AxisTop minus ExtendYBottom and AxisLineBottom
            ' equals AxisBottom plus ExtendYTop; left and right follow the same pattern.
            Select Case plot.Legend.Inside
               Case 1
                  Select Case plot.Legend.Position
                     Case 1
                        plot.Legend.Top -= plot.Meta.ExtendYBottom
                     Case 4
                        plot.Legend.Top += plot.Meta.ExtendYTop
                     Case 10
                        plot.Legend.Left += plot.Meta.ExtendXRight
                     Case 7
                        plot.Legend.Left -= plot.Meta.ExtendXLeft
                     Case 0
                        plot.Legend.Left -= plot.Meta.ExtendXLeft
                        plot.Legend.Top -= plot.Meta.ExtendYBottom
                     Case 2
                        plot.Legend.Top -= plot.Meta.ExtendYBottom
                        plot.Legend.Left += plot.Meta.ExtendXRight
                     Case 3
                        plot.Legend.Left -= plot.Meta.ExtendXLeft
                        plot.Legend.Top += plot.Meta.ExtendYTop
                     Case 5
                        plot.Legend.Top += plot.Meta.ExtendYTop
                        plot.Legend.Left += plot.Meta.ExtendXRight
                  End Select
               Case 0
                  Select Case plot.Legend.Position
                     Case 0, 3
                        plot.Legend.Left -= plot.Meta.ExtendXLeft
                     Case 2, 5
                        plot.Legend.Left += plot.Meta.ExtendXRight
                     Case 6, 9
                        plot.Legend.Top -= plot.Meta.ExtendYBottom
                     Case 8, 11
                        plot.Legend.Top += plot.Meta.ExtendYTop
                  End Select
            End Select
         End If

         ' Vertical axis labels
         If plot.AxisLeft.Label.Rotation(plot.AxisLeft.Label.LayType) = ConstantTable2.ConstantHashValue(12) Then
            MeasureTextExtent(plot.AxisLeft.Label, leftTextWidth, leftTextHeight, canvas)
            Select Case plot.AxisLeft.Label.HortAlign(plot.AxisLeft.Label.LayType)
               Case 0
                  plot.AxisLeft.Label.VertPosition(plot.AxisLeft.Label.LayType) = .AxisTop - leftTextHeight / ConstantTable2.ConstantKeyValue(8)
               Case 1
                  plot.AxisLeft.Label.VertPosition(plot.AxisLeft.Label.LayType) = (.AxisTop + .AxisBottom) / ConstantTable2.ConstantKeyValue(8) - leftTextHeight / ConstantTable2.ConstantKeyValue(8)
               Case 2
                  plot.AxisLeft.Label.VertPosition(plot.AxisLeft.Label.LayType) = .AxisBottom - leftTextHeight / ConstantTable2.ConstantKeyValue(8)
            End Select
         End If

         If plot.AxisRight.Label.Rotation(plot.AxisRight.Label.LayType) = ConstantTable2.ConstantHashValue(12) Then
            MeasureTextExtent(plot.AxisRight.Label, rightTextWidth, rightTextHeight, canvas)
            Select Case plot.AxisRight.Label.HortAlign(plot.AxisRight.Label.LayType)
               Case 0
                  plot.AxisRight.Label.VertPosition(plot.AxisRight.Label.LayType) = .AxisTop - rightTextHeight / ConstantTable2.ConstantKeyValue(8)
               Case 1
                  plot.AxisRight.Label.VertPosition(plot.AxisRight.Label.LayType) = (.AxisTop + .AxisBottom) / ConstantTable2.ConstantKeyValue(8) - rightTextHeight / ConstantTable2.ConstantKeyValue(8)
               Case 2
                  plot.AxisRight.Label.VertPosition(plot.AxisRight.Label.LayType) = .AxisBottom - rightTextHeight / ConstantTable2.ConstantKeyValue(8)
            End Select
         End If

         ' RightEdge adds the outer border to the last right offset, as Bottom does below the
         ' data.
         .RightEdge = rightPos + plot.PD.BorderRight
         .PlotRight = rightPos
         ' User shifts are applied last, after every placement rule, so they move the legend from
         ' wherever it was put: a positive ShiftV moves it up and a positive ShiftH moves it
         ' right.
         plot.Legend.Top -= plot.Legend.ShiftV
         plot.Legend.Left += plot.Legend.ShiftH

         ' Exact axis positions
         .AxisExactLeft = ComputeAxisCrossing(plot.AxisLeft.CrossesAxis, plot.AxisLeft.ScaleOpposite, plot.AxisLeft.LogBaseIdOpposite, .AxisLineLeft, .AxisLineRight, .InterceptX, .SlopeX)
         .AxisExactRight = ComputeAxisCrossing(plot.AxisRight.CrossesAxis, plot.AxisRight.ScaleOpposite, plot.AxisRight.LogBaseIdOpposite, .AxisLineRight, .AxisLineLeft, .InterceptX, .SlopeX)
         .AxisExactTop = ComputeAxisCrossing(plot.AxisTop.CrossesAxis, plot.AxisTop.ScaleOpposite, plot.AxisTop.LogBaseIdOpposite, .AxisLineTop, .AxisLineBottom, .InterceptY, .SlopeY)
         .AxisExactBottom = ComputeAxisCrossing(plot.AxisBottom.CrossesAxis, plot.AxisBottom.ScaleOpposite, plot.AxisBottom.LogBaseIdOpposite, .AxisLineBottom, .AxisLineTop, .InterceptY, .SlopeY)
      End With

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.MeasureTextLine(), Sub MeasureTextLine()
   ' INPUT:       textLine, canvas
   ' OUTPUT:      width, height
   ' PURPOSE:     Get text size
   ' DESCRIPTION: Measures a text line as single precision values, with a default
   '              size when there is no text or no graphics surface
   '-------------------------------------------------------------------------------
   Sub MeasureTextLine(ByRef textLine As ChartModel.TextLineStructure, _
            ByRef width As Single, ByRef height As Single, _
            ByRef canvas As Graphics)

      Dim textSize As SizeF
      Dim style As FontStyle = FontStyle.Regular

      ' The bold, italic and underline flags are combined into one FontStyle.
      If textLine.Font.Bold Then style = style Or FontStyle.Bold
      If textLine.Font.Italics Then style = style Or FontStyle.Italic
      If textLine.Font.Underline Then style = style Or FontStyle.Underline
      ' ConstantSingleValue(15) is the fixed fallback size for missing or empty text and for a
      ' canvas that is Nothing.
      width = ConstantTable2.ConstantSingleValue(15)
      height = ConstantTable2.ConstantSingleValue(15)
      If Not IsNothing(textLine.Text) Then
         If textLine.Text.Length > 0 Then
            ' Using creates and disposes the font even when canvas is Nothing and nothing is
            ' measured.
            Using textFont As New Font(textLine.Font.FontName, textLine.Font.Size, style)
               If canvas IsNot Nothing Then
                  ' Measure the string.
                  textSize = canvas.MeasureString(textLine.Text, textFont)
                  ' Sizes stay Single here, whereas MeasureTextExtent rounds them to Integer.
                  width = textSize.Width
                  height = textSize.Height
               End If
            End Using
         End If
      End If

   End Sub

   '-------------------------------------------------------------------------------
   ' LOCATION:    PlotLayoutMath.MeasureTextExtent(), Sub MeasureTextExtent()
   ' INPUT:       textLine, canvas
   ' OUTPUT:      width, height
   ' PURPOSE:     Get text size
   ' DESCRIPTION: Get text size
   '-------------------------------------------------------------------------------
   Sub MeasureTextExtent(ByRef textLine As ChartModel.TextLineStructure, ByRef width As Integer, ByRef height As Integer, ByRef canvas As Graphics)

      Dim style As FontStyle = FontStyle.Regular

      If textLine.Font.Bold Then style = style Or FontStyle.Bold
      If textLine.Font.Italics Then style = style Or FontStyle.Italic
      If textLine.Font.Underline Then style = style Or FontStyle.Underline
      ' Missing or empty text reports zero size rather than MeasureTextLine's fallback;
      ' LayoutPlotAxes uses this size for rotated axis labels.
      width = 0
      height = 0

      If Not IsNothing(textLine.Text) Then
         If textLine.Text.Length > 0 Then
            Using textFont As New Font(textLine.Font.FontName, textLine.Font.Size, style)
               Dim textSize As SizeF = canvas.MeasureString(textLine.Text, textFont)
               ' Assigning a Single to an Integer rounds half to even, so 12.5 becomes 12 and 13.5
               ' becomes 14.
               width = textSize.Width
               height = textSize.Height
            End Using
         End If
      End If

   End Sub

End Module
