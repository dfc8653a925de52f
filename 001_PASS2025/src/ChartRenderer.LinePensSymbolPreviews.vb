' Builds GDI+ pens and symbol preview images for a chart line editor, and fills UI entries from
' the global symbol and shape collections. BuildArrowLinePen and BuildGroupLinePen follow the same
' path. Each takes the selected group's fill and style, sizes the fill's Bounds around the line
' endpoints widened by arrow-cap geometry for one of five layout cases, then turns the fill into a
' brush, wraps it in a pen with arrow caps and a dash pattern, and disposes the brush.
' RenderSymbolByKind picks a fixed position and bitmap size per kind and passes them to
' RenderSymbolToImage, which draws the symbol into a new bitmap returned ByRef. FormatRowEntries
' and FormatColumnEntries read shared GlobalState collections, so those must be filled before
' either is called.
Partial Module ChartRenderer
    ''' <summary>
    ''' Only acts when a equals ConstantHashValue(1); any other value falls through the Select and
    ''' does nothing. The loop runs inclusively up to SymbolButtons.Total2, so Symbols must have an
    ''' entry at every index in that range; if Total2 is below the start value the body never runs.
    ''' </summary>
    Sub FormatRowEntries(ByVal a As Integer)
        Dim HeaderText As String
        Select Case a
            Case ConstantTable2.ConstantHashValue(1)
                Dim NewText As String
                For TextNum = ConstantTable2.ConstantHashValue(1) To GlobalState.SymbolButtons.Total2
                    ' Str reserves a leading space for the sign of non-negative numbers, so Trim
                    ' strips it: TextNum 3 gives Str " 3", Trim "3", and the label is the
                    ' string-table prefix followed by "3".
                    NewText = StringTable.GetString(1505476) & Trim(Str(TextNum))
                    HeaderText = StringTable.GetString(1505595)
                    ' Each call receives the same header, a numbered label and the symbol at the
                    ' matching index.
                    FormatSymbolEntry(HeaderText, NewText, GlobalState.SymbolButtons.Symbols(TextNum))
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors FormatRowEntries for shapes: only a equal to ConstantHashValue(1) does anything, and
    ''' the loop runs inclusively to ShapeResources.MaxCount2, indexing Labels2 at each step.
    ''' </summary>
    Sub FormatColumnEntries(ByVal a As Integer)
        Dim HeaderText As String
        Select Case a
            Case ConstantTable2.ConstantHashValue(1)
                Dim NewText As String
                For TextNum = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeResources.MaxCount2
                    ' Trim removes the sign space Str adds, so index 12 yields the prefix followed
                    ' by "12" with no gap.
                    NewText = StringTable.GetString(1505590) & Trim(Str(TextNum))
                    HeaderText = StringTable.GetString(1505540)
                    ApplyFillSetting(HeaderText, NewText, GlobalState.ShapeResources.Labels2(TextNum))
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Builds the pen for the selected line group and returns it through inputpen; the caller owns
    ''' and must dispose it. The value of a selects how the fill bounds wrap the line (cases 0, 5,
    ''' 1, 3, 2). Any other value leaves the bounds as they came from the stored fill.
    ''' </summary>
    Sub BuildArrowLinePen(ByVal a As Integer, ByRef lg As LineGroupsStructure, ByRef lp As LinePointsStructure, ByRef inputpen As Pen, ByRef Groups As SymbolGroupsStructure)
        Dim LineBack, LineEndCap, LineStartCap As PenCapAdjStructure2
        ' The group index passes through ClampIndex with NumGroups before any lg.Group lookup;
        ' BuildGroupLinePen indexes GroupIndex directly.
        Dim Group As Integer = ClampIndex(lg.GroupIndex, lg.NumGroups)
        Dim LineFill As FillStructure = lg.Group(Group).Fill.Clone
        Dim xl, x1, y1, y2 As Single
        Dim LinesBrush As Brush
        Dim ColorTrans As Integer = lg.Group(Group).Transparency
        ' Transparency is mapped linearly as ConstantKeyValue(270) minus Transparency times
        ' ConstantKeyValue(271). CInt rounds the result to the nearest integer, with halves going
        ' to the even value.
        ColorTrans = CInt(ConstantTable2.ConstantKeyValue(270) - ColorTrans * ConstantTable2.ConstantKeyValue(271))
        Dim LineStyle As LineStyleStructure = lg.Group(Group).Style.Clone
        Dim CapLength, CapWidth As Single
        ' Width is read again from the stored style after the Clone, so the pen width always
        ' matches lg's current value.
        LineStyle.Width = lg.Group(Group).Style.Width
        ' A width at or below ConstantHashValue(1) with no arrow on either end sets the fill's
        ' LineWidth to that value. If either end has an arrow, LineWidth keeps its stored value.
        If LineStyle.Width <= ConstantTable2.ConstantHashValue(1) Then
            If LineStyle.BeginArrow OrElse LineStyle.EndArrow Then
            Else
                LineFill.LineWidth = ConstantTable2.ConstantHashValue(1)
            End If
        End If
        Dim DX As Single = Math.Abs(lp.BY1 - lp.BY2)
        Dim DY As Single = Math.Abs(lp.BX1 - lp.BX2)
        Select Case a
            Case 0
                ' ApplyPenCapSetting fills LineBack and LineEndCap ByRef from the begin and end
                ' arrow styles at this width. Both must be filled before the larger cap is chosen
                ' below.
                ApplyPenCapSetting(LineStyle.BeginArrow, LineBack, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineEndCap, LineStyle.Width)
                ' The cap with the larger CapWidth supplies LCType for LCAdj; on a tie the begin
                ' cap wins.
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                ' LCAdj scales every cap length and width used for the bounds in this case.
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, LineStyle.Width)
                ' Bounds start before the leftmost endpoint by the begin cap length and span both
                ' caps. With X1=10, X2=50, cap lengths 3 and 2 and LCAdj 2, X is
                ' 10-6-ConstantKeyValue(11) and Width is 40+10+ConstantFloatValue(0).
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.X2 - lp.X1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                ' If the chosen cap's width equals ConstantFloatValue(15), the height comes from
                ' LCAdj alone. Otherwise the larger cap width times LCAdj sets the height, offset
                ' upward by a ConstantFloatValue(3) fraction of it. In both branches the height
                ' ignores the endpoints' Y span.
                If LineStartCap.CapWidth = ConstantTable2.ConstantFloatValue(15) Then
                    LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - LCAdj / ConstantTable2.ConstantFloatValue(3) - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = LCAdj + ConstantTable2.ConstantFloatValue(0)
                Else
                    LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                End If
            ' Uses the BX/BY points. ComputeBoundsCorners derives CapLength and CapWidth from the
            ' two cap lengths, and these pad X and Width instead of the raw cap lengths used in
            ' case 0.
            Case 5
                ApplyPenCapSetting(LineStyle.BeginArrow, LineBack, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineEndCap, LineStyle.Width)
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, LineStyle.Width)
                PenGeometry.ComputeBoundsCorners(LineBack.CapLength, LineEndCap.CapLength, CapLength, CapWidth)
                Dim yl As Single = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3)
                ' A half-width yl at or below ConstantKeyValue(5) becomes ConstantFloatValue(0),
                ' so a small cap adds no vertical padding.
                If yl <= ConstantTable2.ConstantKeyValue(5) Then yl = ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.BX1, lp.BX2) - CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                ' Height is the BY span plus yl times ConstantKeyValue(8) times LCAdj. Y then
                ' moves up by yl*LCAdj so the padding sits on both sides of the line.
                LineFill.Bounds.Height = System.Math.Abs(lp.BY2 - lp.BY1) + (yl) * ConstantTable2.ConstantKeyValue(8) * LCAdj + ConstantTable2.ConstantKeyValue(0)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.BY1, lp.BY2) - yl * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.BX2 - lp.BX1) + CapWidth * LCAdj + ConstantTable2.ConstantKeyValue(0)
            ' Case 0 with the axes swapped: the fill angle is turned by ConstantFloatValue(27),
            ' cap lengths pad Y and Height, and cap width sets X and Width.
            Case 1
                LineFill.Angle += ConstantTable2.ConstantFloatValue(27)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineBack, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineEndCap, LineStyle.Width)
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, LineStyle.Width)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Height = System.Math.Abs(lp.Y2 - lp.Y1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                ' The same ConstantFloatValue(15) width test as case 0 decides whether the
                ' horizontal extent is LCAdj alone or the larger cap width scaled by LCAdj.
                If LineStartCap.CapWidth = ConstantTable2.ConstantFloatValue(15) Then
                    LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - LCAdj / ConstantTable2.ConstantFloatValue(3) - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = LCAdj + ConstantTable2.ConstantFloatValue(0)
                Else
                    LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                End If
            ' Like case 1 in angle and cap-length padding on Y, but it uses the BX/BY points and
            ' adds their X span to Width.
            Case 3
                LineFill.Angle += ConstantTable2.ConstantFloatValue(27)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineBack, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineEndCap, LineStyle.Width)
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, LineStyle.Width)
                Dim xm As Single = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth)
                ' An xm at or below ConstantKeyValue(5) becomes ConstantFloatValue(0), so narrow
                ' caps add no horizontal padding; X is offset by xm over ConstantFloatValue(3),
                ' and Width adds the full xm, both scaled by LCAdj.
                If xm <= ConstantTable2.ConstantKeyValue(5) Then xm = ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.BY1, lp.BY2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Height = System.Math.Abs(lp.BY2 - lp.BY1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.BX1, lp.BX2) - xm / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.BX2 - lp.BX1) + xm * LCAdj + ConstantTable2.ConstantKeyValue(0)
            ' The fill angle is turned by ConstantFloatValue(28). ComputeJoinPoints returns the
            ' box corners xl, x1, y1, y2 ByRef from the endpoints, width and both caps, so no
            ' LCAdj scaling happens here.
            Case 2
                LineFill.Angle += ConstantTable2.ConstantFloatValue(28)
                ApplyPenCapSetting(LineStyle.BeginArrow, LineBack, LineStyle.Width)
                ApplyPenCapSetting(LineStyle.EndArrow, LineEndCap, LineStyle.Width)
                ComputeJoinPoints(lp.X1, lp.Y1, lp.X2, lp.Y2, LineStyle.Width, LineBack, LineEndCap, xl, x1, y1, y2)
                ' When BrushType equals ConstantHashValue(2) and GradientType differs from
                ' ConstantHashValue(0), the bounds are the exact join box. Otherwise they get the
                ' same ConstantKeyValue(11) and ConstantFloatValue(0) margins as the other cases.
                If LineFill.BrushType = ConstantTable2.ConstantHashValue(2) And LineFill.GradientType <> ConstantTable2.ConstantHashValue(0) Then
                    LineFill.Bounds.Y = y1
                    LineFill.Bounds.Height = System.Math.Abs(y1 - y2)
                    LineFill.Bounds.X = xl
                    LineFill.Bounds.Width = System.Math.Abs(xl - x1)
                Else
                    LineFill.Bounds.Y = y1 - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = System.Math.Abs(y2 - y1) + ConstantTable2.ConstantFloatValue(0)
                    LineFill.Bounds.X = xl - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = System.Math.Abs(x1 - xl) + ConstantTable2.ConstantFloatValue(0)
                End If
        End Select
        ' CreateBrush returns LinesBrush ByRef from the adjusted clone, using the mapped
        ' ColorTrans.
        CreateBrush(ColorTrans, ConstantTable2.ConstantHashValue(1), LineFill, LinesBrush)
        inputpen = New Pen(LinesBrush, LineStyle.Width)
        ' The begin arrow is applied with ConstantHashValue(0) and the end arrow with
        ' ConstantHashValue(1), then the dash pattern. All three change the pen just created.
        ButtonImages.AdjustPenArrowSize(ConstantTable2.ConstantHashValue(0), LineStyle.BeginArrow, inputpen)
        ButtonImages.AdjustPenArrowSize(ConstantTable2.ConstantHashValue(1), LineStyle.EndArrow, inputpen)
        ButtonImages.AdjustPenPattern(LineStyle.Pattern.PatternChoice, inputpen)
        ' The brush is disposed only after the pen and its caps are set; the caller receives only
        ' the pen to dispose.
        LinesBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Scrolls ListView1 so the item at OffSet is at the top of the view.
    ''' </summary>
    Sub ScrollListViewToIndex(ByVal OffSet As Integer, ByRef ListView1 As System.Windows.Forms.ListView)
        Dim PreviousOffSet As Integer
        If OffSet > ConstantTable2.ConstantHashValue(0) Then PreviousOffSet = OffSet - ConstantTable2.ConstantHashValue(1)

        ' Scrolling to the last item first puts the view at its end before TopItem is set, so
        ' setting TopItem moves the view back up to OffSet.
        ListView1.EnsureVisible(ListView1.Items.Count - ConstantTable2.ConstantHashValue(1))
        Try
            ' Items(OffSet) throws for an index outside the collection. The Catch then falls back
            ' to EnsureVisible(OffSet), which only brings the item into view and does not place it
            ' on top.
            ListView1.TopItem = ListView1.Items(OffSet)
        Catch ex As Exception
            ListView1.EnsureVisible(OffSet)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same bounds logic as BuildArrowLinePen, with some differences. It indexes GroupIndex without
    ''' clamping and reads the width and arrows from the stored style, not a clone. It also passes
    ''' the raw Transparency to CreateFillBrush instead of the mapped value. The resulting pen comes
    ''' back through inputpen for the caller to dispose.
    ''' </summary>
    Sub BuildGroupLinePen(ByVal a As Integer, ByRef lg As LineGroupsStructure, ByRef lp As LinePointsStructure, ByRef inputpen As Pen)
        Dim LineBack, LineEndCap As PenCapAdjStructure2
        Dim Group As Integer = lg.GroupIndex
        Dim LineFill As FillStructure = lg.Group(Group).Fill.Clone
        Dim xl, x1, y1, y2 As Single
        Dim LinesBrush As Brush
        Dim CapLength, CapWidth As Single
        Dim DX As Single = System.Math.Abs(lp.BY1 - lp.BY2)
        Dim DY As Single = System.Math.Abs(lp.BX1 - lp.BX2)
        ' Only a width exactly equal to ConstantHashValue(1) with no arrows sets LineWidth here;
        ' BuildArrowLinePen also accepts smaller widths.
        If lg.Group(Group).Style.Width = ConstantTable2.ConstantHashValue(1) Then
            If lg.Group(Group).Style.BeginArrow OrElse lg.Group(Group).Style.EndArrow Then
            Else
                LineFill.LineWidth = ConstantTable2.ConstantHashValue(1)
            End If
        End If
        Select Case a
            Case 0
                ApplyPenCapSetting(lg.Group(Group).Style.BeginArrow, LineBack, lg.Group(Group).Style.Width)
                ApplyPenCapSetting(lg.Group(Group).Style.EndArrow, LineEndCap, lg.Group(Group).Style.Width)
                Dim LineStartCap As PenCapAdjStructure2
                ' The cap with the larger CapWidth decides LCType, and ties go to the begin cap,
                ' as in BuildArrowLinePen.
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, lg.Group(Group).Style.Width)
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.X2 - lp.X1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                If LineStartCap.CapWidth = ConstantTable2.ConstantFloatValue(15) Then
                    LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - LCAdj / ConstantTable2.ConstantFloatValue(3) - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = LCAdj + ConstantTable2.ConstantFloatValue(0)
                Else
                    LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                End If
            ' Same values as case 5 of BuildArrowLinePen. The assignments are ordered differently,
            ' but none depends on another, so the result is the same.
            Case 5
                ApplyPenCapSetting(lg.Group(Group).Style.BeginArrow, LineBack, lg.Group(Group).Style.Width)
                ApplyPenCapSetting(lg.Group(Group).Style.EndArrow, LineEndCap, lg.Group(Group).Style.Width)
                Dim LineStartCap As PenCapAdjStructure2
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, lg.Group(Group).Style.Width)
                PenGeometry.ComputeBoundsCorners(LineBack.CapLength, LineEndCap.CapLength, CapLength, CapWidth)
                Dim yl As Single = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3)
                ' A half-width at or below ConstantKeyValue(5) becomes ConstantFloatValue(0), so
                ' no vertical cap padding is added.
                If yl <= ConstantTable2.ConstantKeyValue(5) Then yl = ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.BX1, lp.BX2) - CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.BX2 - lp.BX1) + CapWidth * LCAdj + ConstantTable2.ConstantKeyValue(0)
                LineFill.Bounds.Height = System.Math.Abs(lp.BY2 - lp.BY1) + (yl) * ConstantTable2.ConstantKeyValue(8) * LCAdj + ConstantTable2.ConstantKeyValue(0)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.BY1, lp.BY2) - yl * LCAdj - ConstantTable2.ConstantKeyValue(11)
            Case 1
                LineFill.Angle += ConstantTable2.ConstantFloatValue(27)
                ApplyPenCapSetting(lg.Group(Group).Style.BeginArrow, LineBack, lg.Group(Group).Style.Width)
                ApplyPenCapSetting(lg.Group(Group).Style.EndArrow, LineEndCap, lg.Group(Group).Style.Width)
                Dim LineStartCap As PenCapAdjStructure2
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, lg.Group(Group).Style.Width)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.Y1, lp.Y2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Height = System.Math.Abs(lp.Y2 - lp.Y1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                ' A chosen cap width equal to ConstantFloatValue(15) makes the horizontal extent
                ' LCAdj alone, as in the other builder.
                If LineStartCap.CapWidth = ConstantTable2.ConstantFloatValue(15) Then
                    LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - LCAdj / ConstantTable2.ConstantFloatValue(3) - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = LCAdj + ConstantTable2.ConstantFloatValue(0)
                Else
                    LineFill.Bounds.X = NumericHelpers.MinFloat(lp.X1, lp.X2) - NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                End If
            Case 3
                LineFill.Angle += ConstantTable2.ConstantFloatValue(27)
                ApplyPenCapSetting(lg.Group(Group).Style.BeginArrow, LineBack, lg.Group(Group).Style.Width)
                ApplyPenCapSetting(lg.Group(Group).Style.EndArrow, LineEndCap, lg.Group(Group).Style.Width)
                Dim LineStartCap As PenCapAdjStructure2
                If LineBack.CapWidth >= LineEndCap.CapWidth Then
                    LineStartCap = LineBack.Clone
                Else
                    LineStartCap = LineEndCap.Clone
                End If
                Dim LCAdj As Single = PenGeometry.ResolveCapSize(LineStartCap.LCType, lg.Group(Group).Style.Width)
                Dim xm As Single = NumericHelpers.MaxFloat(LineBack.CapWidth, LineEndCap.CapWidth)
                ' Narrow caps (xm at or below ConstantKeyValue(5)) add no horizontal padding.
                If xm <= ConstantTable2.ConstantKeyValue(5) Then xm = ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.Y = NumericHelpers.MinFloat(lp.BY1, lp.BY2) - LineBack.CapLength * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Height = System.Math.Abs(lp.BY2 - lp.BY1) + (LineBack.CapLength + LineEndCap.CapLength) * LCAdj + ConstantTable2.ConstantFloatValue(0)
                LineFill.Bounds.X = NumericHelpers.MinFloat(lp.BX1, lp.BX2) - xm / ConstantTable2.ConstantFloatValue(3) * LCAdj - ConstantTable2.ConstantKeyValue(11)
                LineFill.Bounds.Width = System.Math.Abs(lp.BX2 - lp.BX1) + xm * LCAdj + ConstantTable2.ConstantKeyValue(0)
            Case 2
                LineFill.Angle += ConstantTable2.ConstantFloatValue(28)
                ApplyPenCapSetting(lg.Group(Group).Style.BeginArrow, LineBack, lg.Group(Group).Style.Width)
                ApplyPenCapSetting(lg.Group(Group).Style.EndArrow, LineEndCap, lg.Group(Group).Style.Width)
                ComputeJoinPoints(lp.X1, lp.Y1, lp.X2, lp.Y2, lg.Group(Group).Style.Width, LineBack, LineEndCap, xl, x1, y1, y2)
                ' An exact join box is used only for that brush type with a non-zero gradient
                ' type; otherwise the margins are added.
                If LineFill.BrushType = ConstantTable2.ConstantHashValue(2) And LineFill.GradientType <> ConstantTable2.ConstantHashValue(0) Then
                    LineFill.Bounds.Y = y1
                    LineFill.Bounds.Height = System.Math.Abs(y1 - y2)
                    LineFill.Bounds.X = xl
                    LineFill.Bounds.Width = System.Math.Abs(xl - x1)
                Else
                    LineFill.Bounds.Y = y1 - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Height = System.Math.Abs(y2 - y1) + ConstantTable2.ConstantFloatValue(0)
                    LineFill.Bounds.X = xl - ConstantTable2.ConstantKeyValue(11)
                    LineFill.Bounds.Width = System.Math.Abs(x1 - xl) + ConstantTable2.ConstantFloatValue(0)
                End If
        End Select
        ' CreateFillBrush gets the stored Transparency unchanged; any mapping of it happens there,
        ' not here.
        CreateFillBrush(ConstantTable2.ConstantHashValue(1), LineFill, lg.Group(Group).Transparency, LinesBrush)
        With lg.Group(Group).Style
            ' The pen width, arrows and pattern come straight from the stored style through the
            ' With block. The brush is disposed once they are applied.
            inputpen = New Pen(LinesBrush, .Width)
            ButtonImages.AdjustPenArrowSize(ConstantTable2.ConstantHashValue(0), .BeginArrow, inputpen)
            ButtonImages.AdjustPenArrowSize(ConstantTable2.ConstantHashValue(1), .EndArrow, inputpen)
            ButtonImages.AdjustPenPattern(.Pattern.PatternChoice, inputpen)
            LinesBrush.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Creates a new bitmap, draws the symbol at (sbx, sby) through the XFix and YFix conversions,
    ''' and returns the bitmap in previewimage, replacing the reference the caller passed in.
    ''' </summary>
    Sub RenderSymbolToImage(ByRef Symbol As SymbolStructure, ByRef sbx As Single, ByRef sby As Single, ByVal themW As Integer, ByVal themH As Integer, ByRef previewimage As Image)
        ' The bitmap width is derived from themH and its height from themW, each through
        ' MeasureHelper with ConstantHashValue(0).
        Dim bmp As Bitmap = New Bitmap(MeasureHelper.WidthFix(themH, ConstantTable2.ConstantHashValue(0)), MeasureHelper.HeightFix(themW, ConstantTable2.ConstantHashValue(0)))
        ' The Using block disposes the Graphics before the bitmap is handed back, so all drawing
        ' is finished when the caller gets it.
        Using Grfx As Graphics = Graphics.FromImage(bmp)
            ButtonImages.DrawSymbol(Symbol, CSng(MeasureHelper.XFix(sbx, ConstantTable2.ConstantHashValue(0))), CSng(MeasureHelper.YFix(sby, ConstantTable2.ConstantHashValue(0))), Grfx)
        End Using
        previewimage = bmp
    End Sub

    ''' <summary>
    ''' Returns a clone of picforshape. When a equals GlobalState.BreakLabel, the clone's fill is
    ''' set to DimGray; any other value returns the clone with its fill unchanged.
    ''' </summary>
    Friend Function CloneSymbolWithFill(ByVal a As Integer, ByVal picforshape As SymbolStructure) As SymbolStructure
        Dim PictureBackup As SymbolStructure = picforshape.Clone
        If a = GlobalState.BreakLabel Then
            PictureBackup.Fill.SetFillColor(Color.DimGray)
        End If
        Return PictureBackup
    End Function

    ''' <summary>
    ''' Each of kinds 0 to 3 has a fixed draw position and bitmap size from the constant tables.
    ''' Kinds 0 and 2 share a size and differ only in the Y position. Any other value leaves
    ''' pictureimage as it was.
    ''' </summary>
    Sub RenderSymbolByKind(ByVal a As Integer, ByRef Symbol As SymbolStructure, ByRef pictureimage As Image)
        Select Case a
            Case 0
                RenderSymbolToImage(Symbol, ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20), pictureimage)

            Case 1
                RenderSymbolToImage(Symbol, ConstantTable2.ConstantFloatValue(21), ConstantTable2.ConstantFloatValue(7), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(26), pictureimage)

            Case 2
                RenderSymbolToImage(Symbol, ConstantTable2.ConstantFloatValue(75), ConstantTable2.ConstantFloatValue(7), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20), pictureimage)

            Case 3
                RenderSymbolToImage(Symbol, ConstantTable2.ConstantFloatValue(26), ConstantTable2.ConstantFloatValue(32), ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(107), pictureimage)

        End Select

    End Sub

    ''' <summary>
    ''' Draws the drop-down from the pattern of the group at lg.GroupIndex. The index is not clamped
    ''' here, so it must already be valid for lg.Group.
    ''' </summary>
    Sub SetDropDownFromPattern(ByRef lg As LineGroupsStructure, ByRef DropDown As GALVITRO2.DropDownButton)
        DrawDropDownButton(lg.Group(lg.GroupIndex).Style.Pattern.PatternChoice, DropDown)
    End Sub
End Module
