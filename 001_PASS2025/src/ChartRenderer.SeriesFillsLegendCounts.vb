' Draws chart series as smoothed curves or polylines, fills the area between a series and one
' chart edge or between two series, draws and measures text lines, normalizes numeric ranges,
' resets axis parameters, lays out the legend and counts its visible entries. The series and fill
' routines take 1-based x/y arrays. DrawMetaSeries or DrawMetaSeriesRange turns these into an
' ItemSet of point groups, which is then drawn on the Graphics passed in. Fill bounds equal to
' ConstantTable2.ConstantKeyValue(9) are replaced by the chart extents m2.Min and m2.Max, so the
' wrappers without bounds pass that value for all four. The two legend counters add to nf without
' resetting it, so the caller sets its starting value.
Partial Module ChartRenderer

    ''' <summary>
    ''' varibl 0 draws each point group as a cardinal curve (DrawCurve) and 1 as straight segments
    ''' (DrawLines). Any other value draws nothing. Nothing at all happens unless last is at least
    ''' 2.
    ''' </summary>
    Friend Sub DrawLineSeries(ByVal varibl As Integer, ByVal last As Integer, ByVal x() As Double, ByVal y() As Double, ByVal ls As LineStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)
        Dim c As ItemSet
        Dim pe As LinePointsStructure
        Dim p As Pen
        If last > 1 Then
            ' DrawMetaSeries fills c with the point groups and their overall MinMax extents.
            DrawMetaSeries(last, x, y, m2, c)
            ' The box is the overlap of the series extents and the axis rectangle. Example: series
            ' XMin 50 with AxisLoc(0)=40 and AxisLoc(1)=300 gives BX1 = Max(50, Min(40, 300)) =
            ' 50.
            pe.BX1 = NumericHelpers.MaxIntValue(c.MinMax.XMin, NumericHelpers.MinOfTwoInts(m2.AxisLoc(0), m2.AxisLoc(1)))
            pe.BY1 = NumericHelpers.MaxIntValue(c.MinMax.YMin, NumericHelpers.MinOfTwoInts(m2.AxisLoc(ConstantTable2.ConstantHashValue(12)), m2.AxisLoc(2)))
            pe.BX2 = NumericHelpers.MinOfTwoInts(c.MinMax.XMax, NumericHelpers.MaxIntValue(m2.AxisLoc(0), m2.AxisLoc(1)))
            pe.BY2 = NumericHelpers.MinOfTwoInts(c.MinMax.YMax, NumericHelpers.MaxIntValue(m2.AxisLoc(ConstantTable2.ConstantHashValue(12)), m2.AxisLoc(2)))
            pe.X1 = pe.BX1 : pe.X2 = pe.BX2
            pe.Y1 = pe.BY1 : pe.Y2 = pe.BY2
            p = New Pen(Color.Black, ConstantTable2.ConstantSingleValue(0))
            p.Dispose()
            ' LayoutLineWithCaps sets the pen's style and caps from ls and the box. Steps below
            ' only replace its caps.
            LayoutLineWithCaps(2, ls, pe, p)
            g1.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim z As Integer, lmt As Integer
            lmt = c.ItemCount
            ' The pen is shared by all groups, so caps set for one group carry over to the next.
            ' With several groups, the begin arrow goes only on group 1 and the end arrow only on
            ' the last group. Group 2 gets empty caps at both ends, and later middle groups
            ' inherit them. A single group keeps the caps from LayoutLineWithCaps.
            For z = 1 To lmt
                If c.ItemCount > 1 Then
                    If z = 1 Then
                        ButtonImages.ArrowType(0, ls.Style.BeginArrow, p)
                        p.CustomEndCap = New Drawing2D.CustomLineCap(Nothing, New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding))
                    ElseIf z = c.ItemCount Then
                        p.CustomStartCap = New Drawing2D.CustomLineCap(Nothing, New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding))
                        ButtonImages.ArrowType(1, ls.Style.EndArrow, p)
                    ElseIf z = 2 Then
                        p.CustomStartCap = New Drawing2D.CustomLineCap(Nothing, New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding))
                        p.CustomEndCap = New Drawing2D.CustomLineCap(Nothing, New Drawing2D.GraphicsPath(Drawing2D.FillMode.Winding))
                    End If
                End If
                ' PointStride is the group's point count. Both drawing calls need at least two
                ' points.
                If c.Items(z).PointStride > 1 Then ' Determine if we have at least 2 points.
                    Select Case varibl
                        Case 0
                            ' A drawing failure is swallowed, so one bad group does not stop the
                            ' remaining groups from drawing.
                            Try
                                g1.DrawCurve(p, c.Items(z).Points) 'This line uses the shapes determination points to actually draw the shapes.
                            Catch ex As Exception
                            End Try
                        Case 1
                            Try
                                g1.DrawLines(p, c.Items(z).Points) 'This line uses the shapes determination points to actually draw the shapes.
                            Catch ex As Exception
                            End Try
                    End Select
                End If
            Next
            p.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Draws only when the text is non-empty and Active. Len returns 0 for a Nothing string, so a
    ''' null Text is skipped.
    ''' </summary>
    Public Sub DrawTextLine(ByVal variable As Integer, ByVal Ml1 As Integer, ByVal x As Integer, ByVal y As Integer, ByVal sty As Integer, ByVal ud As Integer, ByRef t As TextLineStructure, ByRef g1 As Graphics)

        If Len(t.Text) > 0 And t.Active Then
            DrawRotatedText(t, variable, Ml1, x, y, sty, ud, g1)
        End If

    End Sub

    ''' <summary>
    ''' Same guard as DrawTextLine, but the text is placed by DrawTextLayout using the given height
    ''' and vertical alignment.
    ''' </summary>
    Public Sub DrawTextLineAt(ByVal variable As Integer, ByVal Ml1 As Integer, ByVal TextHeight As Integer, ByVal VerAlign As Integer, ByVal t As TextLineStructure, ByRef g1 As Graphics)

        If Len(t.Text) > 0 And t.Active Then
            DrawTextLayout(t, variable, Ml1, TextHeight, VerAlign, g1)
        End If

    End Sub

    ''' <summary>
    ''' Builds a closed polygon from the series plus baseline points, then fills it. varibl 3 closes
    ''' down to ymin, 2 up to ymax, 0 across to xmin and 1 across to xmax. Example: varibl 3, points
    ''' (1,5),(2,7),(3,4), ymin 0 gives (1,0),(1,5),(2,7),(3,4),(3,0), with iptr = 5.
    ''' </summary>
    Friend Sub FillClippedArea(ByVal varibl As Integer, ByVal last As Integer, ByVal x() As Double, ByVal y() As Double, ByVal xmin As Double, ByVal xmax As Double, ByVal ymin As Double, ByVal ymax As Double, ByVal fm As FillFormatStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)
        'This function creates a region to be filled.  It is used mostly in histograms and
        'area fill shape graphs.

        If last > 1 Then

            Dim xx() As Double, iptr As Integer
            Dim np As ItemSet
            ' Index 0 of Min/Max is the x extent and index 1 the y extent.
            If xmin = ConstantTable2.ConstantKeyValue(9) Then xmin = m2.Min(0)
            If xmax = ConstantTable2.ConstantKeyValue(9) Then xmax = m2.Max(0)
            If ymin = ConstantTable2.ConstantKeyValue(9) Then ymin = m2.Min(1)
            If ymax = ConstantTable2.ConstantKeyValue(9) Then ymax = m2.Max(1)
            ' Holds last points plus up to two baseline points. Index 0 is never used, matching
            ' the 1-based input arrays.
            Dim nx(last + 2) As Double, k As Integer
            ReDim xx(last + 2)

            Select Case varibl
                Case 3
                    ' The baseline point is added only when the series is not already at or past
                    ' the edge. This avoids a duplicate corner.
                    If y(1) > ymin Then
                        iptr = iptr + 1
                        nx(iptr) = x(1)
                        xx(iptr) = ymin
                    End If
                    For k = 1 To last
                        iptr = iptr + 1
                        nx(iptr) = x(k) : xx(iptr) = y(k)
                    Next
                    If y(last) > ymin Then
                        iptr = iptr + 1
                        nx(iptr) = x(last)
                        xx(iptr) = ymin
                    End If
                    ' Trims both arrays to the points actually used. For any varibl other than 0
                    ' to 3, iptr stays 0 and nothing is added.
                    ReDim Preserve nx(iptr), xx(iptr)
                Case 2
                    If y(1) < ymax Then
                        iptr = iptr + 1
                        nx(iptr) = x(1) : xx(iptr) = ymax
                    End If
                    For k = 1 To last
                        iptr = iptr + 1
                        nx(iptr) = x(k) : xx(iptr) = y(k)
                    Next
                    If y(last) < ymax Then
                        iptr = iptr + 1
                        nx(iptr) = x(last)
                        xx(iptr) = ymax
                    End If
                    ReDim Preserve nx(iptr), xx(iptr)
                Case 0
                    If x(1) > xmin Then 'If x at start is greater than the min, add an extra group.
                        iptr = iptr + 1
                        nx(iptr) = xmin
                        xx(iptr) = y(1) ' Make the y coordinate the same as the start.
                    End If
                    For k = 1 To last
                        iptr = iptr + 1
                        nx(iptr) = x(k) : xx(iptr) = y(k)
                    Next
                    If x(last) > xmin Then 'If x at the end is greater than the min, add an extra group.
                        iptr = iptr + 1
                        nx(iptr) = xmin
                        xx(iptr) = y(last) ' Again make the y coordinate the same as the last one.
                    End If
                    ReDim Preserve nx(iptr), xx(iptr)
                Case 1
                    If x(1) < xmax Then 'If x is less than the max then add an extra group.
                        iptr = iptr + 1
                        nx(iptr) = xmax
                        xx(iptr) = y(1)
                    End If
                    For k = 1 To last
                        iptr = iptr + 1
                        nx(iptr) = x(k) : xx(iptr) = y(k)
                    Next
                    If x(last) < xmax Then
                        iptr = iptr + 1
                        nx(iptr) = xmax
                        xx(iptr) = y(last)
                    End If
                    ReDim Preserve nx(iptr), xx(iptr)
            End Select

            ' Clips the polygon to the bounds. The result in np may hold several groups.
            DrawMetaSeriesRange(iptr, nx, xx, xmin, xmax, ymin, ymax, m2, np)

            ' Only the first clipped group is filled.
            If np.ItemCount > 0 Then
                With np.Items(1)
                    ' Cuts Points to exactly PointStride entries (indices 0 to PointStride-1) and
                    ' passes that last index to FillSymbolArea.
                    ReDim Preserve .Points(.PointStride - 1)
                    FillSymbolArea(0, fm.Transparency, fm.Fill, .PointStride - 1, .Points, .Range2, g1)
                End With
            End If

        End If

    End Sub

    Friend Sub FillArea(ByVal varibl As Integer, ByVal last As Integer, ByVal x() As Double, ByVal y() As Double, ByVal fm As FillFormatStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)

        ' All four bounds are passed as the sentinel, so FillClippedArea uses the full chart
        ' extents.
        FillClippedArea(varibl, last, x, y, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), fm, m2, g1)

    End Sub

    ''' <summary>
    ''' Forms one outline: the upper points in order, then the lower points in reverse, so the path
    ''' runs out along the upper line and back along the lower one. Example: npup 3, npdn 2 gives
    ''' indices 1 to 3 for upper, 4 for Lower(2) and 5 for Lower(1), with n = 5.
    ''' </summary>
    Friend Sub FillBetweenSeries(ByVal npup As Integer, ByVal npdn As Integer, ByVal UpperX() As Double, ByVal UpperY() As Double, ByVal LowerX() As Double, ByVal LowerY() As Double, ByVal xmin As Double, ByVal xmax As Double, ByVal ymin As Double, ByVal ymax As Double, ByVal fm As FillFormatStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)
        'This function is used to create both Region and Linear fill between two lines.

        If (npup > 1 = 0) And (npdn > 1 = 0) Then Exit Sub 'If both lines are less than 2 points then exit.
        ' Unset bounds fall back to the chart extents, as in FillClippedArea.
        If xmin = ConstantTable2.ConstantKeyValue(9) Then xmin = m2.Min(0)
        If xmax = ConstantTable2.ConstantKeyValue(9) Then xmax = m2.Max(0)
        If ymin = ConstantTable2.ConstantKeyValue(9) Then ymin = m2.Min(1)
        If ymax = ConstantTable2.ConstantKeyValue(9) Then ymax = m2.Max(1)

        'Here we use the npup and npdn to dimension the line defining arrays. The reason for the
        'redimension is because we lost array integrity in XCALCFILL1 which calculates a line segment
        'when the two lines share the same point and XCALCFILL2 which calculates a line segment for lines
        'at the break points on the axis.

        Dim n As Integer = npup + npdn
        ' Cuts each array to its stated count. Any stale entries beyond it are dropped before
        ' appending. The arrays are ByVal, so ReDim rebinds only the local references, and the
        ' caller's arrays keep their size and contents.
        ReDim Preserve UpperX(npup), UpperY(npup), LowerX(npdn), LowerY(npdn)
        ' Enlarges the upper arrays so the reversed lower points fit after index npup.
        ReDim Preserve UpperY(n), UpperX(n)

        Dim ix As Integer, iz As Integer
        iz = 0
        For ix = npdn To 1 Step -1 'Append the LOWERX() points in reverse order after the npup index position.
            iz = iz + 1
            UpperX(npup + iz) = LowerX(ix)
            UpperY(npup + iz) = LowerY(ix)
        Next

        ' FillClosedShape clips and fills the combined outline of n points.
        FillClosedShape(n, UpperX, UpperY, xmin, xmax, ymin, ymax, fm, m2, g1) ' The line data is redimensioned and will fit a new group.

    End Sub

    Friend Sub FillBetweenSeriesAuto(ByVal npup As Integer, ByVal npdn As Integer, ByVal UpperX() As Double, ByVal UpperY() As Double, ByVal LowerX() As Double, ByVal LowerY() As Double, ByVal fm As FillFormatStructure, ByVal m2 As MetaType, ByRef g1 As Graphics)

        ' Passes the sentinel for all four bounds, so the full chart extents apply.
        FillBetweenSeries(npup, npdn, UpperX, UpperY, LowerX, LowerY, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), fm, m2, g1)

    End Sub

    ''' <summary>
    ''' Returns the rendered size of the text in gw and gh. Bold, italic and underline flags are
    ''' OR-combined into one FontStyle.
    ''' </summary>
    Public Sub MeasureTextLine(ByRef t As TextLineStructure, ByRef gw As Single, ByRef gh As Single, ByRef g1 As Graphics)

        Dim sizef As New SizeF

        Dim A1 As FontStyle = FontStyle.Regular
        If t.Font.Bold <> 0 Then A1 = A1 Or FontStyle.Bold
        If t.Font.Italics <> 0 Then A1 = A1 Or FontStyle.Italic
        If t.Font.Underline <> 0 Then A1 = A1 Or FontStyle.Underline

        ' These defaults remain when the text is Nothing or empty, or g1 is Nothing.
        gw = ConstantTable2.ConstantSingleValue(15) : gh = ConstantTable2.ConstantSingleValue(15)
        ' The Nothing check must come before reading Length.
        If Not IsNothing(t.Text) Then
            If t.Text.Length > 0 Then
                ' Using disposes the temporary font after measuring.
                Using MyFont As New Font(t.Font.FontName, t.Font.Size, A1)
                    If g1 Is Nothing = False Then

                        sizef = g1.MeasureString(t.Text, MyFont)
                        gw = sizef.Width : gh = sizef.Height

                    End If
                End Using
            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes dlow and dhi usable as a range. Mode 1 repairs dhi from dlow, mode 2 repairs dlow from
    ''' dhi, and modes 3 and other values first swap a reversed pair.
    ''' </summary>
    Public Sub NormalizeRange(ByRef dlow As Double, ByRef dhi As Double, ByVal test As Integer)

        Select Case test

            Case 1

                ' Example: dlow 5, dhi 3 gives dhi = 5 + 5 = 10. With dlow -4, dhi -6, dhi becomes
                ' -4 + 4 = 0.
                If dlow >= dhi Then
                    If dlow = ConstantTable2.ConstantKeyValue(5) Then
                        dhi = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(0), Math.Abs(dhi))
                    Else
                        dhi = dlow + Math.Abs(dlow)
                    End If
                End If

            Case 2

                ' Example: dlow 5, dhi 4 gives dlow = 4 - 4 = 0.
                If dlow >= dhi Then
                    If dhi = ConstantTable2.ConstantKeyValue(5) Then
                        dlow = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(49), -Math.Abs(dhi))
                    Else
                        dlow = dhi - Math.Abs(dhi)
                    End If
                End If

            Case 3

                If dlow > dhi Then
                    ' Only a strictly reversed pair is swapped. An equal pair is widened below
                    ' instead.
                    NumericHelpers.SwapDoubleRefs(dlow, dhi)
                ElseIf dlow = dhi Then
                    If dlow = ConstantTable2.ConstantKeyValue(5) Then
                        dhi = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(0), Math.Abs(dhi))
                    Else
                        dhi = dlow + Math.Abs(dlow)
                    End If
                End If

            Case Else

                If dlow > dhi Then
                    NumericHelpers.SwapDoubleRefs(dlow, dhi)
                ElseIf dlow = dhi Then
                    ' An equal pair is widened by moving dlow down by ConstantKeyValue(11), then
                    ' setting dhi to the new dlow plus ConstantKeyValue(0).
                    dlow = dlow - ConstantTable2.ConstantKeyValue(11)
                    dhi = dlow + ConstantTable2.ConstantKeyValue(0)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Replaces the caller's array (ByRef) with na + 1 entries, indices 0 to na, each reset by
    ''' SetDefaults. Any previous contents are discarded.
    ''' </summary>
    Public Sub ResetAxisParams(ByVal na As Integer, ByRef z() As AxisParmsType)

        ReDim z(na)

        Dim n As Integer

        For n = 0 To na
            z(n).SetDefaults()
        Next
    End Sub

    ''' <summary>
    ''' EntryDirection 0 and 2 force Orientation 0, and 1 forces Orientation 1. Other values leave
    ''' Orientation as it was.
    ''' </summary>
    Public Sub LayoutLegend(ByRef v1 As Integer, ByRef v2 As Integer, ByRef leg As LegendType)

        Dim ldup As LegendTempType

        If leg.ShowLegend Then
            Select Case leg.EntryDirection
                Case 0, 2
                    leg.Orientation = 0
                Case 1
                    leg.Orientation = 1
            End Select

            Dim variable As Integer
            Select Case leg.Orientation

                Case 0

                    Dim fitWidth As Boolean = False
                    If leg.EntryDirection = 0 Then
                        Select Case leg.Position
                            ' Width fitting applies only for entry direction 0, an outside legend,
                            ' and a Position inside one of these two ranges.
                            Case 0 To ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(48) To ConstantTable2.ConstantHashValue(48) + ConstantTable2.ConstantHashValue(12)
                                If leg.Inside = 0 Then fitWidth = True
                        End Select
                    End If

                    ' Width fitting counts down from ConstantHashValue(4) until leg.Width fits v1.
                    ' Height fitting counts up from 0 until leg.Height fits v2. If nothing fits,
                    ' leg keeps the layout from the last value tried.
                    If fitWidth Then
                        variable = ConstantTable2.ConstantHashValue(4)
                        Do
                            LegendInfoSub(variable, leg, ldup)
                            If leg.Width <= v1 Then Exit Do
                            variable = variable - 1
                        Loop While variable >= 0
                    Else
                        variable = 0
                        Do
                            LegendInfoSub(variable, leg, ldup)
                            If leg.Height <= v2 Then Exit Do
                            variable = variable + 1
                        Loop While variable <= ConstantTable2.ConstantHashValue(4)
                    End If

                Case 1

                    ' Vertical orientation delegates to the four-argument LayoutLegend overload,
                    ' passing 0 and the available height v2.
                    LayoutLegend(0, v1, leg, ldup)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Adds to nf one for each shown value label whose line is active. Labels 1 to vlast check
    ''' activel1(n), and later labels map to extralegend(n - vlast). Example: vlast 3, n 5 reads
    ''' extralegend(2).
    ''' </summary>
    Public Sub CountVisibleLegendLines(ByRef nf As Integer, ByRef vlast As Integer, ByRef Legend As LegendType, ByRef extralegend() As ExtraLineStructure2, ByRef activel1() As ActiveLineStructure)

        Dim topl As Integer = Legend.NumVLab
        Dim n As Integer = 1
        Do While n <= topl
            With Legend.ValueLabels2(n)
                Dim k As Integer = 0

                If n <= vlast Then
                    Dim m As Integer = 0
                    With activel1(n)
                        ' m is 1 only when all four coordinates are numeric, so .Active * m is
                        ' zero for any line with a non-numeric coordinate.
                        If IsNumeric(.X1) And IsNumeric(.X2) And IsNumeric(.Y1) And IsNumeric(.Y2) Then m = 1
                        k = .Active * m
                    End With
                Else
                    k = extralegend(n - vlast).Active
                End If

                ' Both conditions are needed: a shown label for an inactive line is not counted.
                If CBool(.Show) And k <> 0 Then nf = nf + 1

            End With
            n = n + 1
        Loop
    End Sub

    ''' <summary>
    ''' Adds to nf one for each shown series label whose symbol is active and valid. As a side
    ''' effect, it rewrites Valid on every symbolgroup.Ref entry from 1 to NumSLab.
    ''' </summary>
    Friend Sub CountVisibleSymbols(ByRef nf As Integer, ByRef Legend As LegendType, ByRef symbolgroup As SymbolGroupsStructure)

        Dim topl As Integer = Legend.NumSLab
        Dim n As Integer = 1
        Do While n <= topl
            With Legend.SeriesLabels(n)
                With symbolgroup.Ref(n)
                    ' Valid is reset to 0 first. It becomes 1 only when both LocationX and
                    ' LocationY are numeric.
                    .Valid = 0
                    If IsNumeric(.LocationX) Then
                        If IsNumeric(.LocationY) Then .Valid = 1
                    End If
                End With

                ' Counts only when Active and Valid are both exactly 1. Other non-zero values do
                ' not count.
                If .Show And symbolgroup.Ref(n).Active = 1 And symbolgroup.Ref(n).Valid = 1 Then nf = nf + 1

            End With
            n = n + 1
        Loop
    End Sub

End Module
