' Computes statistics for the marginal plots drawn beside a scatter plot and sends those plots to
' ChartRenderer to be drawn. The statistics are box-plot quartiles, fences and adjacent values,
' and smoothed density traces on an evenly spaced grid. RenderScatterPlot transforms point
' coordinates through each axis scale, builds sorted index arrays and group arrays in sorted
' order, copies axis ranges and bounds onto each active border plot, and hands everything to
' ChartRenderer. The statistics routines see values only through a sorted index, as
' values(sortIndex(i)), with 1-based arrays, and their scans assume that order is ascending. The
' remaining routines reset the four border plot kinds to default styles, map three 0/1 flags to a
' code, append non-repeating points to a list, and grow a running X/Y minimum and maximum box.
Partial Module PlotDrawing
    ''' <summary>
    ''' Handles each group from GroupStart through NumGroupsActive in turn. It gathers the group's
    ''' sorted indexes and fills Q75, Q50 and Q25 by interpolating the Percentile table. It then
    ''' derives inner and outer fences from Q75 - Q25 and searches the sorted values for the upper
    ''' and lower adjacent values, which are the outermost values still inside each inner fence.
    ''' Results go into summaries(group), so summaries must be sized for the highest group number.
    ''' Nothing is written when boxPlot.N is below 1.
    ''' </summary>
    Public Sub ComputeBoxPlotStats(boxPlot As ChartModel.BorderBoxPlotType, values() As Double, sortIndex() As Integer, groups() As Integer, ByRef summaries() As ChartModel.FiveNumberSummaryType)
        Dim range As Double
        Dim upperFence As Double
        Dim lowerFence As Double
        Dim depth As Integer
        Dim trimCount As Integer
        Dim lastUpper As Integer
        Dim firstUpper As Integer
        Dim count As Integer = boxPlot.N
        If count >= 1 Then
            ' Scratch array, 1-based, shared by every group. Only entries 1..groupCount belong to
            ' the current group, and entries left from a larger earlier group are never read
            ' because every index used stays within groupCount.
            Dim groupIndex(count) As Integer
            Dim firstGroup As Integer = boxPlot.GroupStart
            For group As Integer = firstGroup To boxPlot.NumGroupsActive
                Dim groupCount As Integer = 0
                ' GroupType 0 splits points by group number, while 1 treats all N points as one
                ' group. Any other value leaves groupCount at 0.
                Select Case boxPlot.GroupType
                    Case 0
                        For x As Integer = 1 To count
                            ' sortIndex is walked in sorted order, so each group's groupIndex also
                            ' comes out in ascending value order. groups(x) must therefore match
                            ' sorted position x, not the raw point number, which is how
                            ' RenderScatterPlot builds yGroups and xGroups.
                            If groups(x) = group Then
                                groupCount += 1
                                groupIndex(groupCount) = sortIndex(x)
                            End If
                        Next x
                    Case 1
                        groupCount = count
                        For x As Integer = 1 To count
                            groupIndex(x) = sortIndex(x)
                        Next x
                End Select

                With summaries(group)
                    ' All three quartiles read the same Percentile table with different keys. They
                    ' go through groupIndex, so only this group's values are seen.
                    .Q75 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(142), groupCount, values, groupIndex)
                    .Q50 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(11), groupCount, values, groupIndex)
                    .Q25 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(267), groupCount, values, groupIndex)
                    ' Fences sit at multiples of the quartile range beyond each quartile. Example:
                    ' Q25 = 10, Q75 = 20 and InnerFence = 2 give range 10, upperFence 40 and
                    ' lowerFence -10.
                    range = .Q75 - .Q25
                    ' Only the severe (outer) fences are stored on the summary. The inner fences
                    ' stay local and serve only to locate the adjacent values.
                    upperFence = .Q75 + .InnerFence * range
                    .UpperSevere = .Q75 + .OuterFence * range
                    lowerFence = .Q25 - .InnerFence * range
                    .LowerSevere = .Q25 - .OuterFence * range
                    ' depth and trimCount place the starts of the two scans partway into the
                    ' sorted list instead of at its ends. Each is floored by a table constant
                    ' through MaxDouble, and CInt rounds to the nearest integer with ties going to
                    ' even.
                    depth = CInt(NumericHelpers.MaxDouble(groupCount / ConstantTable2.ConstantKeyValue(8), ConstantTable2.ConstantKeyValue(0)))
                    trimCount = CInt(NumericHelpers.MaxDouble(depth / ConstantTable2.ConstantKeyValue(8), ConstantTable2.ConstantKeyValue(0)))
                    ' Start index for the upward scan, never below 1.
                    Dim upperStart As Integer = NumericHelpers.MaxIntValue(depth + trimCount - ConstantTable2.ConstantHashValue(2), 1)
                    ' Default is the group's largest value, kept when the scan finds no crossing.
                    .UpperAdjacent = values(groupIndex(groupCount))
                    ' The scan stops one short of groupCount because each step also reads element
                    ' index + 1.
                    lastUpper = groupCount - 1
                    firstUpper = upperStart

                    'Calculate the upper adjacent value here and lower adjacent value below
                    For index As Integer = firstUpper To lastUpper
                        If (index Mod ConstantTable2.ConstantHashValue(29)) = 0 Then
                            WindowHelpers.HighlightSelectionRed()
                        End If
                        ' Stops where the fence falls between two consecutive sorted values and
                        ' takes the lower one, which is the largest value not above the fence.
                        ' Example: sorted 5, 8, 12, 40 with upperFence 35 stops at 12.
                        If (values(groupIndex(index)) <= upperFence) AndAlso (upperFence < values(groupIndex(index + 1))) Then
                            .UpperAdjacent = values(groupIndex(index))
                            Exit For
                        End If
                    Next index
                    ' Keeps the upper whisker end from falling below Q75.
                    If .UpperAdjacent < .Q75 Then    'If no points less than upper fence use Q75
                        .UpperAdjacent = .Q75
                    End If

                    ' Start for the downward scan, clamped to at least 1 and at most groupCount so
                    ' it stays within this group's entries.
                    Dim lowerStart As Integer = NumericHelpers.MinOfTwoInts(NumericHelpers.MaxIntValue(depth - trimCount + ConstantTable2.ConstantHashValue(2), 1), groupCount)
                    ' Default is the group's smallest value, kept when the scan finds no crossing.
                    .LowerAdjacent = values(groupIndex(1))
                    ' Counts down to a floor taken from the constant table, since each step also
                    ' reads element index - 1.
                    For index As Integer = lowerStart To ConstantTable2.ConstantHashValue(2) Step -1
                        ' Mirrors the upward test: stops where the lower fence lies strictly above
                        ' the previous value and at or below this one, giving the smallest value
                        ' not below the fence.
                        If (values(groupIndex(index)) >= lowerFence) AndAlso (lowerFence > values(groupIndex(index - 1))) Then
                            .LowerAdjacent = values(groupIndex(index))
                            Exit For
                        End If
                    Next index
                    ' Keeps the lower whisker end from rising above Q25, mirroring the Q75 clamp.
                    If .LowerAdjacent > .Q25 Then
                        .LowerAdjacent = .Q25
                    End If
                End With
            Next group 'Next group
        End If
    End Sub 'FiveNumberSummary


    ''' <summary>
    ''' Evaluates a smoothed density at NumDensities evenly spaced positions from trace.XMin to
    ''' trace.XMax for each group. Positions go into points(group, k).X and densities into .Y. Every
    ''' sample within the window around a grid point adds a cosine-shaped weight. Afterwards the
    ''' heights are either rescaled by an area estimate or divided by the running MaxDensity,
    ''' depending on trace.Wide. Nothing is computed with fewer points than the table minimum or
    ''' with a zero span.
    ''' </summary>
    Public Sub ComputeDensityTrace(count As Integer, numGroups As Integer, values() As Double, sortIndex() As Integer, groups() As Integer, ByRef points(,) As LinearModelTypes.CoordinatePair, ByRef trace As ChartModel.DensityTraceType)
        Dim position As Double
        Dim lowerRank As Integer
        Dim spread As Double

        ' Cleared first so that an early exit leaves the trace marked as not computed.
        trace.TraceDone = 0
        ' ReDim without Preserve gives fresh zeroed points, which the Y accumulation with += below
        ' depends on. Row 0 exists for the ungrouped case.
        ReDim points(numGroups, trace.NumDensities)
        Dim groupIndex(count) As Integer

        If count >= ConstantTable2.ConstantHashValue(2) Then
            Dim xMin As Double = trace.XMin
            Dim span As Double = trace.XMax - xMin
            If span <> ConstantTable2.ConstantKeyValue(5) Then
                ' Grid spacing. With NumDensities = 5, XMin = 0 and XMax = 8 the positions are 0,
                ' 2, 4, 6 and 8.
                Dim stepSize As Double = span / (trace.NumDensities - 1)
                ' MaxDensity is set once for the whole call and never reset per group, so a peak
                ' found in one group carries into the next.
                trace.MaxDensity = ConstantTable2.ConstantKeyValue(5)
                trace.DSum = ConstantTable2.ConstantKeyValue(5)
                Dim piValue As Double = ConstantTable2.ConstantKeyValue(269)
                Dim lowY As Double
                Dim highY As Double
                Dim firstGroup As Integer = 1
                ' With no groups, row 0 holds the density of all points. Otherwise rows
                ' 1..numGroups each hold one group and row 0 stays zero.
                If numGroups = 0 Then
                    firstGroup = 0
                End If
                For group As Integer = firstGroup To numGroups
                    Dim used As Integer = 0
                    Dim width As Double
                    Dim halfWindow As Double
                    Dim lo As Integer
                    Dim hi As Integer
                    Dim scale As Double

                    If group = 0 Then 'norm
                        used = count
                        For x As Integer = 1 To count
                            groupIndex(x) = sortIndex(x)
                        Next x
                    Else 'Looking for points in this group
                        ' Walking sortIndex in order keeps each group's groupIndex entries
                        ' ascending, which the forward-only window pointers lo and hi rely on.
                        For x As Integer = 1 To count
                            If groups(x) = group Then
                                used += 1
                                groupIndex(used) = sortIndex(x)
                            End If
                        Next x
                    End If

                    'Estimate the window width
                    If trace.DensityPercent > ConstantTable2.ConstantKeyValue(5) Then
                        ' Fixed width proportional to the full axis span and DensityPercent, the
                        ' same for every group.
                        width = span * trace.DensityPercent / ConstantTable2.ConstantKeyValue(10)
                    Else
                        ' Otherwise the width follows from the data. Two ranks are taken as table
                        ' fractions of used + 1, clamped between a constant floor and used, and
                        ' the gap between the values at those ranks is scaled by a constant and by
                        ' used raised to a table power.
                        Dim upperRank As Integer = CInt(NumericHelpers.MinDouble(NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(142) * (used + 1), ConstantTable2.ConstantKeyValue(0)), used))
                        lowerRank = CInt(NumericHelpers.MinDouble(NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(267) * (used + 1), ConstantTable2.ConstantKeyValue(0)), used))
                        spread = NumericHelpers.MaxDouble(values(groupIndex(upperRank)) - values(groupIndex(lowerRank)), ConstantTable2.ConstantKeyValue(0))
                        width = ConstantTable2.ConstantKeyValue(279) * spread * Math.Pow(used, ConstantTable2.ConstantKeyValue(95))
                    End If

                    ' halfWindow sets the reach on each side of a grid point, and samples beyond
                    ' it add nothing.
                    halfWindow = width / ConstantTable2.ConstantKeyValue(8)
                    Dim lowerEdge(trace.NumDensities) As Double
                    Dim upperEdge(trace.NumDensities) As Double
                    ' position is built by repeated addition, so the last X can differ from XMax
                    ' by floating-point rounding.
                    For k As Integer = 1 To trace.NumDensities
                        If k = 1 Then
                            position = xMin
                        Else
                            position += stepSize
                        End If
                        points(group, k).X = position
                        lowerEdge(k) = position - halfWindow
                        upperEdge(k) = position + halfWindow
                    Next k

                    'Determine the index into groupIndex() where the smoothing will start and stop
                    hi = 1
                    ' lo and hi only move forward as k grows, because both the grid positions and
                    ' the sorted values increase. This keeps the work near used plus NumDensities
                    ' steps rather than their product.
                    lo = 1
                    For k As Integer = 1 To trace.NumDensities
                        ' Moves lo past samples left of the window, stopping at used so the index
                        ' stays valid even when every sample lies to the left.
                        Do While lowerEdge(k) > values(groupIndex(lo))
                            lo += 1
                            If lo > used Then
                                lo = used
                                Exit Do
                            End If
                        Loop
                        ' Moves hi while its sample is still at or left of the right edge, never
                        ' past used.
                        Do While (upperEdge(k) >= values(groupIndex(hi))) And (hi < used)
                            hi += 1
                            If hi > used Then
                                hi = used
                                Exit Do
                            End If
                        Loop

                        ' lo..hi can include samples just outside the window, so each one is
                        ' checked again against both edges.
                        For index As Integer = lo To hi
                            Dim value As Double = values(groupIndex(index))
                            If (value >= lowerEdge(k)) AndAlso (value <= upperEdge(k)) Then
                                ' Distance is scaled by the full width, not by halfWindow.
                                Dim distance As Double = (points(group, k).X - value) / width
                                Dim weight As Double
                                ' Inside a table threshold the weight is a table constant plus the
                                ' cosine of piValue times distance. Outside it, the weight is
                                ' another table constant.
                                If Math.Abs(distance) < ConstantTable2.ConstantKeyValue(11) Then
                                    weight = ConstantTable2.ConstantKeyValue(0) + Math.Cos(piValue * distance)
                                Else
                                    weight = ConstantTable2.ConstantKeyValue(5)
                                End If
                                points(group, k).Y += weight
                            End If
                        Next index

                        ' When Wide equals this table constant, the peak height and its X are
                        ' tracked for the divide-by-maximum step. Otherwise an area is accumulated
                        ' into DSum strip by strip.
                        If trace.Wide = ConstantTable2.ConstantKeyValue(49) Then
                            If trace.MaxDensity < points(group, k).Y Then
                                trace.MaxDensity = points(group, k).Y
                                trace.MaxXDensity = points(group, k).X
                            End If
                        ElseIf k = 1 Then
                            ' DSum restarts at each group's first grid point, so the area belongs
                            ' to the current group only.
                            trace.DSum = ConstantTable2.ConstantKeyValue(5)
                        Else
                            lowY = points(group, k - 1).Y
                            highY = points(group, k).Y
                            ' Swapped so that lowY is the smaller height, which the strip formula
                            ' uses as its base before adding a share of the difference.
                            If lowY > highY Then
                                NumericHelpers.SwapDoubleRefs(lowY, highY)
                            End If
                            trace.DSum += stepSize * ((highY - lowY) / ConstantTable2.ConstantKeyValue(8) + lowY)
                        End If
                    Next k

                    If trace.Wide <> ConstantTable2.ConstantKeyValue(49) Then
                        If trace.DSum > ConstantTable2.ConstantKeyValue(5) Then
                            ' After scaling, the area equals used times Wide. Example: used = 10,
                            ' DSum = 4 and Wide = 1 give a scale of 2.5.
                            scale = used / trace.DSum * trace.Wide
                        Else
                            scale = ConstantTable2.ConstantKeyValue(5)
                        End If
                        ' DSum is reused as the plain sum of the scaled heights, which is what
                        ' trace holds after the last group.
                        trace.DSum = ConstantTable2.ConstantKeyValue(5)
                        For k As Integer = 1 To trace.NumDensities
                            points(group, k).Y *= scale
                            trace.DSum = trace.DSum + points(group, k).Y
                            If trace.MaxDensity < points(group, k).Y Then
                                trace.MaxDensity = points(group, k).Y
                                trace.MaxXDensity = points(group, k).X
                            End If
                        Next k
                    ElseIf trace.MaxDensity > ConstantTable2.ConstantKeyValue(5) Then 'Normalize the density
                        ' Each group's heights are divided by the largest peak found in that group
                        ' or any earlier group, so a later group can stay below 1.
                        For k As Integer = 1 To trace.NumDensities
                            points(group, k).Y = points(group, k).Y / trace.MaxDensity
                        Next k
                    End If
                Next group

                ' -1 is the integer form of True in VB and marks a completed trace.
                trace.TraceDone = -1
            End If
        End If
    End Sub 'CalcDensity

    ''' <summary>
    ''' Prepares data for the eight border plots (dot, density trace, histogram and box, each
    ''' vertical and horizontal) and draws the active ones through ChartRenderer. Vertical plots use
    ''' Y values transformed by the left axis, and horizontal plots use X values transformed by the
    ''' bottom axis. The arrays for a side are built only when some plot on that side is active.
    ''' </summary>
    Public Sub RenderScatterPlot(ByRef scatter As ChartModel.ScatterPlotType, points() As ChartModel.PlotArrayType, ByRef g As Graphics)
        Dim xValues() As Double
        Dim xOrder() As Integer
        Dim yValues() As Double
        Dim yOrder() As Integer
        Dim xGroups() As Integer
        Dim yGroups() As Integer

        ' Sums the four vertical Active flags. A nonzero total means at least one vertical plot
        ' needs the Y arrays.
        If (scatter.BorderDotVert.Active + scatter.BorderBoxVert.Active + scatter.BorderHistoVert.Active + scatter.BorderDTraceVert.Active) <> 0 Then
            ' Sized PD.N + 1 so the arrays are 1-based like points.
            ReDim yValues(scatter.PD.N)
            ReDim yOrder(scatter.PD.N)
            ReDim yGroups(scatter.PD.N)
            For n As Integer = 1 To scatter.PD.N
                ' Values pass through the axis transform so that ordering and statistics are
                ' computed in the axis's own scale.
                yValues(n) = PlotDrawingHelpers.TransformAxisValue(points(n).Y, scatter.AxisLeft.Scale, scatter.AxisLeft.LogBaseId)
            Next n
            ' yOrder receives point indexes ordered by yValues. yGroups is then filled by sorted
            ' position, in the form the statistics routines pair groups(x) with sortIndex(x).
            GradientSorter.SortIndexes(scatter.PD.N, yValues, yOrder)
            For n As Integer = 1 To scatter.PD.N
                yGroups(n) = points(yOrder(n)).Group
            Next n
        End If

        If (scatter.BorderDotHort.Active + scatter.BorderBoxHort.Active + scatter.BorderHistoHort.Active + scatter.BorderDTraceHort.Active) <> 0 Then
            ReDim xValues(scatter.PD.N)
            ReDim xOrder(scatter.PD.N)
            ReDim xGroups(scatter.PD.N)
            For n As Integer = 1 To scatter.PD.N
                xValues(n) = PlotDrawingHelpers.TransformAxisValue(points(n).X, scatter.AxisBottom.Scale, scatter.AxisBottom.LogBaseId)
                xGroups(n) = points(n).Group
            Next n
            GradientSorter.SortIndexes(scatter.PD.N, xValues, xOrder)
            For n As Integer = 1 To scatter.PD.N
                ' As on the vertical side, groups are stored by sorted position.
                xGroups(n) = points(xOrder(n)).Group
            Next n
        End If

        ' Each block copies the point count, the axis range and bounds from scatter.Meta onto its
        ' border plot before drawing. Vertical plots take their bounds from AxisTop and
        ' AxisBottom, horizontal plots from AxisLeft and AxisRight.
        With scatter.BorderDotVert
            Select Case .Active
                ' Only Active values of 1 or 2 draw the plot; 0 and any other value skip it.
                Case 1 To 2
                    .N = scatter.PD.N
                    ' The range comes from the axis reference minimum and maximum, not from the
                    ' data.
                    .XMin = scatter.AxisLeft.Ref.Minimum
                    .XMax = scatter.AxisLeft.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisTop
                    .Bound2 = scatter.Meta.AxisBottom
                    ChartRenderer.DrawDotPlot(scatter.BorderDotVert, scatter.Meta, yValues, yOrder, yGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderDotHort
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .XMin = scatter.AxisBottom.Ref.Minimum
                    .XMax = scatter.AxisBottom.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisLeft
                    .Bound2 = scatter.Meta.AxisRight
                    ChartRenderer.DrawDotPlot(scatter.BorderDotHort, scatter.Meta, xValues, xOrder, xGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderDTraceVert
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    ' Trace, histogram and box plots also receive NumGroups; dot plots do not.
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisLeft.Ref.Minimum
                    .XMax = scatter.AxisLeft.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisTop
                    .Bound2 = scatter.Meta.AxisBottom
                    ChartRenderer.DrawTracePlot(scatter.BorderDTraceVert, scatter.Meta, yValues, yOrder, yGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderDTraceHort
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisBottom.Ref.Minimum
                    .XMax = scatter.AxisBottom.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisLeft
                    .Bound2 = scatter.Meta.AxisRight
                    ChartRenderer.DrawTracePlot(scatter.BorderDTraceHort, scatter.Meta, xValues, xOrder, xGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderHistoVert
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisLeft.Ref.Minimum
                    .XMax = scatter.AxisLeft.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisTop
                    .Bound2 = scatter.Meta.AxisBottom
                    ChartRenderer.DrawHistogram(scatter.BorderHistoVert, scatter.Meta, yValues, yOrder, yGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderHistoHort
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisBottom.Ref.Minimum
                    .XMax = scatter.AxisBottom.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisLeft
                    .Bound2 = scatter.Meta.AxisRight
                    ChartRenderer.DrawHistogram(scatter.BorderHistoHort, scatter.Meta, xValues, xOrder, xGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderBoxVert
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisLeft.Ref.Minimum
                    .XMax = scatter.AxisLeft.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisTop
                    .Bound2 = scatter.Meta.AxisBottom
                    ' Gets transformed values, their sort order and groups by sorted position, the
                    ' same shape ComputeBoxPlotStats takes.
                    ChartRenderer.DrawBoxPlot(scatter.BorderBoxVert, scatter.Meta, yValues, yOrder, yGroups, scatter.Symbols, g)
            End Select
        End With

        With scatter.BorderBoxHort
            Select Case .Active
                Case 1 To 2
                    .N = scatter.PD.N
                    .NumGroups = scatter.PD.NumGroups
                    .XMin = scatter.AxisBottom.Ref.Minimum
                    .XMax = scatter.AxisBottom.Ref.Maximum
                    .Bound1 = scatter.Meta.AxisLeft
                    .Bound2 = scatter.Meta.AxisRight
                    ChartRenderer.DrawBoxPlot(scatter.BorderBoxHort, scatter.Meta, xValues, xOrder, xGroups, scatter.Symbols, g)
            End Select
        End With
    End Sub 'ShowScatterHorzVert

    ''' <summary>
    ''' With firstFlag 0 the result is 1 when secondFlag equals thirdFlag and 0 when they differ.
    ''' With firstFlag 1 it is one table constant when they are equal and another when they differ.
    ''' Any flag outside 0 and 1 leaves the function's default of 0.
    ''' </summary>
    Function MapFlagsToCode(firstFlag As Integer, secondFlag As Integer, thirdFlag As Integer) As Integer

        Select Case firstFlag
            Case 0
                Select Case secondFlag
                    Case 0
                        Select Case thirdFlag
                            Case 0
                                MapFlagsToCode = 1
                            Case 1
                                MapFlagsToCode = 0
                        End Select
                    Case 1
                        Select Case thirdFlag
                            Case 0
                                MapFlagsToCode = 0
                            Case 1
                                MapFlagsToCode = 1
                        End Select
                End Select
            Case 1
                Select Case secondFlag
                    Case 0
                        Select Case thirdFlag
                            Case 0
                                MapFlagsToCode = ConstantTable2.ConstantHashValue(12)
                            Case 1
                                MapFlagsToCode = ConstantTable2.ConstantHashValue(2)
                        End Select
                    Case 1
                        Select Case thirdFlag
                            Case 0
                                MapFlagsToCode = ConstantTable2.ConstantHashValue(2)
                            Case 1
                                MapFlagsToCode = ConstantTable2.ConstantHashValue(12)
                        End Select
                End Select
        End Select

    End Function 'DeterminePlotEdge

    ''' <summary>
    ''' Writes (x, y) after lastIndex unless it equals the point at lastIndex, so consecutive
    ''' repeats collapse while a match with an earlier, non-adjacent point is still added. Example:
    ''' (3,4), (3,4), (5,6) store two points. A lastIndex of -1 means the list is empty, and
    ''' pointList must already have room at lastIndex + 1.
    ''' </summary>
    Sub AppendUniquePoint(ByRef lastIndex As Integer, x As Integer, y As Integer, ByRef pointList() As Point)
        Dim duplicate As Boolean = False

        If lastIndex > -1 Then
            With pointList(lastIndex)
                If .X = x Then
                    If .Y = y Then
                        duplicate = True
                    End If
                End If
            End With
        End If

        If Not duplicate Then
            lastIndex += 1
            With pointList(lastIndex)
                .X = x
                .Y = y
            End With
        End If

    End Sub 'AddPoint

    ''' <summary>
    ''' Resets every box-plot setting to its default and marks the plot inactive. orientation 0 or 1
    ''' decides which of xdim and ydim is 1; fence and plot-frame styles take xdim and the median
    ''' line takes ydim. Any other orientation leaves both at 0.
    ''' </summary>
    Sub ApplyBoxPlotDefaults(orientation As Integer, ByRef boxPlot As ChartModel.BorderBoxPlotType)
        Dim xdim As Integer
        Dim ydim As Integer

        Select Case orientation
            Case 0
                xdim = 1
                ydim = 0
            Case 1
                xdim = 0
                ydim = 1
        End Select

        boxPlot.Version = 0

        boxPlot.Position = 1
        boxPlot.Active = 0
        boxPlot.VertHort = orientation
        ButtonImages.SetLineStyle(1, xdim, 0, 0, 1, 1, Color.Black, boxPlot.Fence)
        ButtonImages.SetLineAddEnds(0, 0, 0, boxPlot.FenceAddEnds)
        ButtonImages.SetFillColor(boxPlot.BoxFill, Color.LightSalmon)
        boxPlot.FenceColorSource = 1
        boxPlot.BoxFillColorSource = 1
        boxPlot.BoxFrameColorSource = 0
        boxPlot.GroupType = 0
        boxPlot.MedianColorSource = 0
        boxPlot.BoxFillTransparency = 0
        ButtonImages.SetLineStyle(1, ConstantTable2.ConstantHashValue(2), 0, 0, 1, 1, Color.Black, boxPlot.BoxFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, boxPlot.BoxFrameAddEnds)
        boxPlot.MarginInside = ConstantTable2.ConstantHashValue(4)
        boxPlot.MarginOutside = ConstantTable2.ConstantHashValue(4)
        boxPlot.MarginBetween = ConstantTable2.ConstantHashValue(4)
        ' Stored as MultInnerFence and MultOuterFence, while ComputeBoxPlotStats reads InnerFence
        ' and OuterFence from each summary.
        boxPlot.MultInnerFence = ConstantTable2.ConstantKeyValue(33)
        boxPlot.MultOuterFence = ConstantTable2.ConstantKeyValue(51)
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, 1, Color.Black, boxPlot.Median)
        ButtonImages.SetLineAddEnds(0, 0, 0, boxPlot.MedianAddEnds)
        ButtonImages.SetLineStyle(1, xdim, 0, 0, 1, ConstantTable2.ConstantHashValue(2), Color.Black, boxPlot.PlotFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, boxPlot.PlotFrameAddEnds)
        ButtonImages.SetFillColor(boxPlot.PlotFill, Color.White)
        boxPlot.PlotFillTransparency = 0
        boxPlot.ShowFence = 1
        boxPlot.ShowBoxFill = 1
        boxPlot.ShowBoxFrame = 1
        boxPlot.ShowOutliers = 0
        boxPlot.ShowOutliersSev = 0
        boxPlot.ShowPlotFill = 1
        boxPlot.ShowPlotFrame = 1
        boxPlot.ShowMedian = 1
        boxPlot.OutColor = Color.Black.ToArgb()
        boxPlot.OutSize = ConstantTable2.ConstantHashValue(24)
        boxPlot.OutTransparency = 0
        boxPlot.OutColorSev = Color.Black.ToArgb()
        boxPlot.OutSizeSev = ConstantTable2.ConstantHashValue(24)
        boxPlot.OutTransparencySev = 0
        boxPlot.BoxWidth = ConstantTable2.ConstantHashValue(64)
    End Sub 'DefaultBoxPlot

    ''' <summary>
    ''' Resets dot-plot settings and marks the plot inactive. orientation 0 sets ydim to 1 and 1
    ''' sets it to 0, and ydim reaches only the frame line style.
    ''' </summary>
    Sub ApplyDotPlotDefaults(orientation As Integer, ByRef dotPlot As ChartModel.BorderDotPlotType)
        Dim ydim As Integer

        Select Case orientation
            Case 0
                ydim = 1
            Case 1
                ydim = 0
        End Select

        dotPlot.Version = 0

        dotPlot.Active = 0
        dotPlot.Position = 1
        dotPlot.VertHort = orientation
        dotPlot.DotColorSource = 1
        dotPlot.DotTransparency = 0
        dotPlot.DotSize = ConstantTable2.ConstantHashValue(7)
        dotPlot.DotStyle = 0
        dotPlot.GroupType = 0
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, 1, Color.Blue, dotPlot.Frame)
        ButtonImages.SetLineAddEnds(0, 0, 0, dotPlot.FrameAddEnds)
        ButtonImages.SetFillColor(dotPlot.Fill, Color.White)
        ButtonImages.SetFillColor(dotPlot.DotFill, Color.Black)
        dotPlot.FillTransparency = 0
        dotPlot.MarginInside = ConstantTable2.ConstantHashValue(4)
        dotPlot.MarginOutside = ConstantTable2.ConstantHashValue(4)
        dotPlot.ShowFill = 1
        dotPlot.ShowFrame = 1
        dotPlot.Space = ConstantTable2.ConstantHashValue(15)
        dotPlot.Width = ConstantTable2.ConstantHashValue(65)
    End Sub 'DefaultDotPlot


    ''' <summary>
    ''' Resets density-trace settings and marks the trace inactive. ydim, chosen from orientation as
    ''' for dot plots, goes to both the trace frame and the plot frame.
    ''' </summary>
    Sub ApplyDensityTraceDefaults(orientation As Integer, ByRef densityTrace As ChartModel.BorderDTraceType)
        Dim ydim As Integer

        Select Case orientation
            Case 0
                ydim = 1
            Case 1
                ydim = 0
        End Select

        densityTrace.Version = 0

        densityTrace.Position = 1
        densityTrace.Active = 0
        densityTrace.VertHort = orientation
        densityTrace.Faces = 1
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, ConstantTable2.ConstantHashValue(2), Color.Black, densityTrace.DTFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, densityTrace.DTFrameAddEnds)
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, ConstantTable2.ConstantHashValue(2), Color.Black, densityTrace.PlotFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, densityTrace.PlotFrameAddEnds)
        ButtonImages.SetFillColor(densityTrace.DTFill, Color.Orange)
        ButtonImages.SetFillColor(densityTrace.PlotFill, Color.White)
        densityTrace.DTFillTransparency = ConstantTable2.ConstantHashValue(89)
        densityTrace.DTraceType = 0
        densityTrace.FillColorSource = 1
        densityTrace.LineColorSource = 1
        densityTrace.PlotFillTransparency = 0
        densityTrace.PolygonFillType = 1
        densityTrace.MarginInside = ConstantTable2.ConstantHashValue(4)
        densityTrace.MarginOutside = ConstantTable2.ConstantHashValue(4)
        ' The numeric defaults for NumCalcs and PcntData come from the constant table.
        densityTrace.NumCalcs = ConstantTable2.ConstantHashValue(32)
        densityTrace.PcntData = ConstantTable2.ConstantHashValue(107)
        densityTrace.ShowFrameBaseOnly = 0
        densityTrace.ShowDTFrame = 1
        densityTrace.ShowDTFill = 1
        densityTrace.ShowPlotFill = 1
        densityTrace.ShowPlotFrame = 1
        densityTrace.Width = ConstantTable2.ConstantHashValue(149)
    End Sub 'Set to default values

    ''' <summary>
    ''' Resets histogram settings and marks the histogram inactive, choosing ydim from orientation
    ''' the same way as the other border plots.
    ''' </summary>
    Sub ApplyHistogramDefaults(orientation As Integer, ByRef histogram As ChartModel.BorderHistoType)
        Dim ydim As Integer

        Select Case orientation
            Case 0
                ydim = 1
            Case 1
                ydim = 0
        End Select

        histogram.Version = 0

        histogram.Position = 1
        histogram.Active = 0
        histogram.VertHort = orientation
        histogram.Faces = 1
        histogram.FillColorSource = 1
        histogram.LineColorSource = 1
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, ConstantTable2.ConstantHashValue(2), Color.Black, histogram.HistoFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, histogram.HistoFrameAddEnds)
        ButtonImages.SetLineStyle(1, ydim, 0, 0, 1, ConstantTable2.ConstantHashValue(2), Color.Black, histogram.PlotFrame)
        ButtonImages.SetLineAddEnds(0, 0, 0, histogram.PlotFrameAddEnds)
        ButtonImages.SetFillColor(histogram.HistoFill, Color.LightSalmon)
        ButtonImages.SetFillColor(histogram.PlotFill, Color.White)
        histogram.HistoFillTransparency = ConstantTable2.ConstantHashValue(89)
        histogram.HistoType = 0
        histogram.PlotFillTransparency = 0
        histogram.MarginInside = ConstantTable2.ConstantHashValue(4)
        histogram.MarginOutside = ConstantTable2.ConstantHashValue(4)
        ' The default bar count is read from StringTable rather than ConstantTable2.
        histogram.NumBars = StringTable.GetInteger(2404868)
        histogram.ShowFrameBaseOnly = 0
        histogram.ShowHistoFill = 1
        histogram.ShowHistoFrame = 1
        histogram.ShowPlotFill = 1
        histogram.ShowPlotFrame = 1
        histogram.Width = ConstantTable2.ConstantHashValue(149)
    End Sub 'DefaultHistogramPlot

    ''' <summary>
    ''' Grows an integer bounding box one point at a time. NotFirst = 0 means empty, so the first
    ''' point sets all four limits, and NotFirst must be reset to 0 before a new pass. Example:
    ''' (5,2) then (3,7) give X 3..5 and Y 2..7.
    ''' </summary>
    Sub UpdateMinMaxBounds(x As Integer, y As Integer, ByRef bounds As ChartModel.XYMinMaxType)
        If bounds.NotFirst = 0 Then
            bounds.XMin = x
            bounds.XMax = x
            bounds.YMin = y
            bounds.YMax = y
            bounds.NotFirst = 1
            Exit Sub
        End If

        'If not the first time through the data then determine mins and maxes
        If x < bounds.XMin Then
            bounds.XMin = x
        End If
        If x > bounds.XMax Then
            bounds.XMax = x
        End If
        If y < bounds.YMin Then
            bounds.YMin = y
        End If
        If y > bounds.YMax Then
            bounds.YMax = y
        End If

    End Sub 'DetermineXYMinMax

End Module 'Plotting
