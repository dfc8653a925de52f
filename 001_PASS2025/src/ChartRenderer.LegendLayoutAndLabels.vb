' Lays out and draws chart legends and label text with GDI+. LayoutLegend makes one pass over the
' legend entries in order. It decides where rows break, writes positions and row heights back into
' the entries, and sets the legend's total width and height. DrawLabelText builds a font, brush
' and string format from a text line's current LayType, corrects the anchor for placement and
' rotation, rotates the Graphics, draws, and resets the transform. GetLabelOffset splits a legend
' title into two lines and derives an offset from the rotated width of one of them. FillSymbolArea
' and ValidateSymbolRefs fill a symbol's outline and pass valid, shown series labels to
' DrawLegendEntry.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Module ChartRenderer

    ''' <summary>
    ''' Splits xx on a delimiter taken from the string table. Only when the parser's result equals
    ''' ConstantHashValue(2) do the two parts become the text of nn.LastLine and nn.FirstLine. On
    ''' any other result, nn.Index marks the title as not split and the sub returns, leaving OffsetX
    ''' and OffsetY as the caller passed them.
    ''' </summary>
    Public Sub GetLabelOffset(yl As Integer, ByRef OffsetX As Integer, ByRef OffsetY As Integer, TitleLine As TextLineStructure, g As Graphics, AxisInfo As AxisParmsType, xx As String, ByRef nn As TextBlock)
        Dim Temp() As String
        Dim maxw As Single, maxh As Single, TotalW As Single, TotalH As Single
        Dim Factor As Double

        ' Both lines start from TitleLine, so they take its font, rotation and LayType settings.
        ' Only their text, and FirstLine's font size, change below.
        nn.LastLine = TitleLine.Clone
        nn.FirstLine = TitleLine.Clone

        '***** Legend Title
        If DelimitedTextParser.LoadStringArrayH(xx, StringTable.GetString(1420227), Temp) = ConstantTable2.ConstantHashValue(2) Then
            nn.Index = ConstantTable2.ConstantHashValue(1)
            nn.LastLine.Text = Temp(ConstantTable2.ConstantHashValue(1))
        Else
            nn.Index = ConstantTable2.ConstantHashValue(0)
            Exit Sub
        End If

        ' The part at index ConstantHashValue(1) went to LastLine, and the part at index
        ' ConstantHashValue(2) goes to FirstLine.
        nn.FirstLine.Text = Temp(ConstantTable2.ConstantHashValue(2))

        Dim FirstLength As Integer = Temp(ConstantTable2.ConstantHashValue(1)).Length
        Dim SecondLength As Integer = Temp(ConstantTable2.ConstantHashValue(2)).Length

        ' CInt rounds the scaled size to a whole number using banker's rounding before the line is
        ' measured.
        nn.FirstLine.Font.Size = CInt(nn.FirstLine.Font.Size * ConstantTable2.ConstantKeyValue(89))

        MeasureTextLine(nn.LastLine, maxw, maxh, g)
        MeasureTextLine(nn.FirstLine, TotalW, TotalH, g)

        ' The length of the LastLine text decides which table factor scales the offset.
        If FirstLength = ConstantTable2.ConstantHashValue(2) Then
            Factor = ConstantTable2.ConstantKeyValue(276)
        Else
            Factor = ConstantTable2.ConstantKeyValue(83)
        End If

        ' The offset is LastLine's measured width projected through the cosine and sine helpers at
        ' that line's rotation. Y is negated because screen Y grows downward.
        OffsetX = CInt(maxw * PenGeometry.CosineDegrees(CDbl(nn.LastLine.Rotation(nn.LastLine.LayType))) * Factor)
        OffsetY = CInt(-maxw * PenGeometry.SineDegrees(CDbl(nn.LastLine.Rotation(nn.LastLine.LayType))) * Factor)

    End Sub

    ''' <summary>
    ''' Fills Points with a brush that CreateBrush builds from Fill and the converted Transparency.
    ''' Nothing is drawn when the bounding box from MinMaxCorners has zero width or zero height.
    ''' </summary>
    Friend Sub FillSymbolArea(FillType As Integer, Transparency As Integer, Fill As FillStructure, SymbolNo As Integer, Points() As Point, MinMaxCorners As ChartModel.XYMinMaxType, ByRef g As Graphics)
        Dim AreaWidth As Integer, AreaLeft As Integer, AreaTop As Integer
        Dim FillBrush As Brush
        ' Math.Abs keeps the size positive even if the max and min corners are swapped, but the
        ' left and top edges still come from XMin and YMin.
        Dim AreaHeight As Integer = Math.Abs(MinMaxCorners.YMax - MinMaxCorners.YMin)

        AreaWidth = Math.Abs(MinMaxCorners.XMax - MinMaxCorners.XMin)
        AreaLeft = MinMaxCorners.XMin
        AreaTop = MinMaxCorners.YMin

        If AreaHeight > ConstantTable2.ConstantHashValue(0) And AreaWidth > ConstantTable2.ConstantHashValue(0) Then
            ' Bounds is set on Fill before CreateBrush receives Fill, so the brush is built with
            ' this area's box.
            Fill.Bounds = New RectangleF(AreaLeft, AreaTop, AreaWidth + ConstantTable2.ConstantHashValue(1), AreaHeight + ConstantTable2.ConstantHashValue(1))

            CreateBrush(PlotDrawingHelpers.TransparencyToAlpha(Transparency), ConstantTable2.ConstantHashValue(1), Fill, FillBrush)

            ' FillType 0 fills straight-edged; the other listed case fills a smoothed closed curve
            ' through the same points. Any other FillType draws nothing, but the brush is still
            ' disposed.
            Select Case FillType
                Case 0
                    g.FillPolygon(FillBrush, Points)
                Case ConstantTable2.ConstantHashValue(1)
                    g.FillClosedCurve(FillBrush, Points)
            End Select

            If FillBrush IsNot Nothing Then FillBrush.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Makes a single pass over entries 1 to NumEntries. Each entry's HortSymbol, HortText, Vert,
    ''' MaxHeight and MaxTitleHeight are written back, and Leg.Height and Leg.Width become the
    ''' totals. AvailWidth is only read here; it caps row width when no fixed column count is set.
    ''' </summary>
    Public Sub LayoutLegend(ExtraColumns As Integer, ByRef AvailWidth As Integer, ByRef Leg As LegendType, ByRef LegD As LegendTempType)
        Dim MaxAllowedWidth As Single, MaxRowWidth As Single, tempLeft As Single
        Dim SymbRowCount As Integer, FirstRowEntry As Integer
        Dim MaxSymBreak As Single, RowTop As Single, SymbolHeightBreak As Single, TitleTop As Single
        Dim SectionEntry As Integer, SectionNo As Integer, NumberBreaks As Integer, NumEntry As Integer, SymbolNo As Integer
        Dim wty As Single
        Dim SameLineFlag As Boolean
        Dim JSwitch As Integer
        Dim WidthS As Single, SYNW As Single
        Dim gloca As Integer, SectNo As Integer

        ' NumColumns 0 means automatic, and LegD gets a table value. Otherwise the requested
        ' columns plus ExtraColumns are capped at the entry count, for example 3 + 1 columns with
        ' 2 entries gives 2.
        If Leg.NumColumns = 0 Then
            LegD.NumColumns = ConstantTable2.ConstantHashValue(7)
        Else
            LegD.NumColumns = NumericHelpers.MinOfTwoInts(Leg.NumColumns + ExtraColumns, Leg.NumEntries)
        End If

        ' Empty sections are dropped, so LegD.SectionCount lists only non-empty sections in order;
        ' counts 0,2,0,3 become 2,3. The row loop uses these counts to detect where a section
        ' ends.
        LegD.NumSections = ConstantTable2.ConstantHashValue(0)
        LegD.SectionCount = New Integer(Leg.NumSections + ConstantTable2.ConstantHashValue(1)) {}
        For SectNo = ConstantTable2.ConstantHashValue(0) To Leg.NumSections
            If Leg.SectionCount(SectNo) > ConstantTable2.ConstantHashValue(0) Then
                LegD.NumSections = LegD.NumSections + ConstantTable2.ConstantHashValue(1)
                LegD.SectionCount(LegD.NumSections) = Leg.SectionCount(SectNo)
            End If
        Next

        ' In VB the upper bound is NumEntries, so each array has NumEntries + 1 slots. Entries are
        ' indexed from ConstantHashValue(1) upward.
        LegD.MaxSymWidth = New Single(Leg.NumEntries) {}
        LegD.MaxColHeight = New Single(Leg.NumEntries) {}
        LegD.MaxTextWidth = New Single(Leg.NumEntries) {}
        LegD.CumHort = New Single(Leg.NumEntries) {}

        ' The usable row width is AvailWidth minus the inner and outer margins on both sides, for
        ' example 500 - 10 - 10 - 5 - 5 = 470. It is then raised to the title width if the title
        ' is wider.
        MaxAllowedWidth = AvailWidth - Leg.MarginInside(ConstantTable2.ConstantHashValue(1)) - Leg.MarginInside(ConstantTable2.ConstantHashValue(0)) - Leg.Margin(ConstantTable2.ConstantHashValue(0)) - Leg.Margin(ConstantTable2.ConstantHashValue(1))
        MaxAllowedWidth = NumericHelpers.MaxFloat(MaxAllowedWidth, Leg.TWidthTitle)
        MaxRowWidth = Leg.TWidthTitle

        ' Height starts with the inside margins plus the title height. Each row's height is added
        ' when that row closes.
        Leg.Height = CInt(Leg.MarginInside(ConstantTable2.ConstantHashValue(12)) + Leg.MarginInside(ConstantTable2.ConstantHashValue(2)) + Leg.THeightTitle)

        ' RowTop and TitleTop accumulate the heights of closed rows. MaxSymBreak and
        ' SymbolHeightBreak track the tallest symbol and title in the open row. tempLeft is the x
        ' position within the row, and NumberBreaks counts entries in it.
        SymbRowCount = ConstantTable2.ConstantHashValue(0)
        RowTop = ConstantTable2.ConstantSingleValue(15)
        TitleTop = ConstantTable2.ConstantSingleValue(15)
        MaxSymBreak = ConstantTable2.ConstantSingleValue(15)
        SymbolHeightBreak = ConstantTable2.ConstantSingleValue(15)
        tempLeft = ConstantTable2.ConstantSingleValue(15)
        SectionEntry = ConstantTable2.ConstantHashValue(0)
        SectionNo = ConstantTable2.ConstantHashValue(1)
        NumberBreaks = ConstantTable2.ConstantHashValue(0)
        NumEntry = Leg.NumEntries

        For SymbolNo = ConstantTable2.ConstantHashValue(1) To NumEntry 'For all the Legend Symbols (Entries)

            WidthS = Leg.Entry(SymbolNo).WidthSymbol + Leg.MarginInsideBetweenSymText

            wty = WidthS + Leg.Entry(SymbolNo).WidthText + Leg.Entry(SymbolNo).VerticalSpace

            '************************
            SameLineFlag = False
            ' The first matching branch wins: section end (JSwitch also triggers the section gap),
            ' fixed column count, width overflow in automatic mode, then first entry. With a fixed
            ' column count, the width and first-entry branches are never reached.
            JSwitch = ConstantTable2.ConstantHashValue(0)
            SectionEntry = SectionEntry + ConstantTable2.ConstantHashValue(1)
            NumberBreaks = NumberBreaks + ConstantTable2.ConstantHashValue(1)

            If SectionEntry > LegD.SectionCount(SectionNo) Then
                SameLineFlag = True
                JSwitch = ConstantTable2.ConstantHashValue(1)
                SectionEntry = ConstantTable2.ConstantHashValue(1)
                SectionNo = SectionNo + ConstantTable2.ConstantHashValue(1)
            ElseIf Leg.NumColumns > ConstantTable2.ConstantHashValue(0) Then
                If NumberBreaks > Leg.NumColumns Then
                    SameLineFlag = True
                End If
                JSwitch = ConstantTable2.ConstantHashValue(2)
            ElseIf tempLeft + wty > MaxAllowedWidth Then
                SameLineFlag = True
                JSwitch = ConstantTable2.ConstantHashValue(12)
            ElseIf SymbolNo = ConstantTable2.ConstantHashValue(1) Then
                JSwitch = ConstantTable2.ConstantHashValue(7)
                SameLineFlag = True
            End If
            '************************

            If SameLineFlag Then
                ' Closing the previous row moves the tops down by its tallest symbol and title and
                ' adds both to Height.
                RowTop = RowTop + MaxSymBreak
                TitleTop = TitleTop + SymbolHeightBreak

                ' The gap between row sections is added only at a section change after the first
                ' entry, not before the first row.
                If SymbolNo > ConstantTable2.ConstantHashValue(1) AndAlso JSwitch = ConstantTable2.ConstantHashValue(1) Then
                    RowTop = RowTop + Leg.MarginBetweenRowSections
                    Leg.Height = Leg.Height + Leg.MarginBetweenRowSections
                End If

                Leg.Height = CInt(Leg.Height + (MaxSymBreak + SymbolHeightBreak))
                ' The new row's maxima restart from this entry's heights, and its x position
                ' returns to the start.
                FirstRowEntry = SymbolNo
                SymbRowCount = SymbRowCount + ConstantTable2.ConstantHashValue(1)
                MaxSymBreak = Leg.Entry(SymbolNo).Height
                SymbolHeightBreak = Leg.Entry(SymbolNo).TitleHeight
                tempLeft = ConstantTable2.ConstantSingleValue(15)
                NumberBreaks = ConstantTable2.ConstantHashValue(1)
            End If

            If Leg.Entry(SymbolNo).Height > MaxSymBreak Then
                MaxSymBreak = Leg.Entry(SymbolNo).Height
            End If

            If Leg.Entry(SymbolNo).TitleHeight > SymbolHeightBreak Then
                SymbolHeightBreak = Leg.Entry(SymbolNo).TitleHeight
            End If

            ' All entries of the open row are rewritten because a taller entry joining later
            ' changes the row's shared MaxHeight and MaxTitleHeight.
            For gloca = FirstRowEntry To SymbolNo
                Leg.Entry(gloca).Vert = RowTop + TitleTop
                Leg.Entry(gloca).MaxHeight = MaxSymBreak

                Leg.Entry(gloca).MaxTitleHeight = SymbolHeightBreak

            Next

            ' The preceding entry's VerticalSpace is added before this entry. The column gap and
            ' that space are added again except for the entry that opened the row, since
            ' NumberBreaks was just reset to the threshold value.
            tempLeft = tempLeft + Leg.Entry(SymbolNo - ConstantTable2.ConstantHashValue(1)).VerticalSpace

            If NumberBreaks > ConstantTable2.ConstantHashValue(1) Then
                tempLeft = tempLeft + (Leg.MarginInsideBetweenColumns + Leg.Entry(SymbolNo - ConstantTable2.ConstantHashValue(1)).VerticalSpace)
            End If
            Leg.Entry(SymbolNo).HortSymbol = tempLeft
            Leg.Entry(SymbolNo).SymbolSpace = Leg.Entry(SymbolNo).WidthSymbol
            Leg.Entry(SymbolNo).HortText = tempLeft + WidthS

            ' SYNW is the right edge of the entry's title, which can reach past its
            ' symbol-and-text span. Both edges can widen MaxRowWidth.
            SYNW = Leg.Entry(SymbolNo).TitleWidth + tempLeft
            tempLeft = tempLeft + wty
            If tempLeft > MaxRowWidth Then
                MaxRowWidth = tempLeft
            End If

            If SYNW > MaxRowWidth Then
                MaxRowWidth = SYNW
            End If

        Next

        ' The last row is closed here because the loop only closes a row when the next one opens.
        Leg.Height = CInt(Leg.Height + (MaxSymBreak + SymbolHeightBreak))

        ' Width is the widest row plus the inside margins. The outer Margin values only limited
        ' the available width above.
        Leg.Width = CInt(MaxRowWidth + Leg.MarginInside(ConstantTable2.ConstantHashValue(1)) + Leg.MarginInside(ConstantTable2.ConstantHashValue(0)))

    End Sub

    ''' <summary>
    ''' Draws TX.Text inside an xj1 by yj1 rectangle anchored at (DrQ, HorT) plus TX's shifts for
    ''' its LayType. Placement chooses how the anchor is corrected for the box size and rotation
    ''' before ApplyTextRotation turns the Graphics by TurnAngle. The font, brush and format are
    ''' created and disposed on each call.
    ''' </summary>
    Public Sub DrawLabelText(TX As TextLineStructure, xj1 As Single, yj1 As Single, DrQ As Integer, HorT As Integer, Placement As Integer, ByRef g As Graphics)
        Dim l As Integer, RotAngle As Integer
        Dim TurnAngle As Single
        Dim StringFormat1 As StringFormat
        Dim TempFStyle As FontStyle
        Dim F1 As Integer, F2 As Integer
        Dim RectangleF2 As Rectangle
        Dim k As Integer = TX.ShiftH(TX.LayType)
        Dim TempF As Font, TextBrush1 As Brush
        Dim ShowBounds As Integer
        Dim HortTx As Integer, VertTx As Integer
        Dim RectangleF1 As RectangleF
        Dim rec1 As Rectangle

        l = TX.ShiftV(TX.LayType)
        RotAngle = TX.Rotation(TX.LayType)
        TurnAngle = ConstantTable2.ConstantHashValue(125) - RotAngle

        StringFormat1 = New StringFormat
        ' The stored integers are cast straight to StringAlignment, so they must follow its
        ' numbering: Near 0, Center 1, Far 2.
        StringFormat1.Alignment = CType(TX.HortAlign(TX.LayType), StringAlignment)
        StringFormat1.LineAlignment = CType(TX.VertAlign(TX.LayType), StringAlignment)

        TempFStyle = CType(ConstantTable2.ConstantHashValue(0), FontStyle)
        If TX.Font.Bold <> 0 Then TempFStyle = TempFStyle Or CType(ConstantTable2.ConstantHashValue(1), FontStyle)
        If TX.Font.Italics <> 0 Then TempFStyle = TempFStyle Or CType(ConstantTable2.ConstantHashValue(2), FontStyle)
        If TX.Font.Underline <> 0 Then TempFStyle = TempFStyle Or CType(ConstantTable2.ConstantHashValue(7), FontStyle)

        TempF = New Font(TX.Font.FontName, CSng(TX.Font.Size), TempFStyle)
        ' TX.Color is an ARGB integer, and Color.FromArgb(alpha, baseColor) replaces its alpha
        ' with the value converted from Transparency.
        TextBrush1 = New SolidBrush(Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(TX.Transparency), Color.FromArgb(TX.Color)))

        ' The program-wide rendering hint is set on g and is not restored afterwards.
        g.TextRenderingHint = GlobalState.TextRenderingMode

        ShowBounds = ConstantTable2.ConstantHashValue(0)
        HortTx = DrQ
        VertTx = HorT

        ' Case 1 applies only the shifts. Cases 0, 2 and 3 also move the anchor by fractions of
        ' xj1 and yj1 depending on RotAngle. Any other Placement uses the raw anchor.
        Select Case Placement
            Case 1
                HortTx = HortTx + k
                VertTx = VertTx - l
            Case 0
                If RotAngle = ConstantTable2.ConstantHashValue(3455) Then
                    HortTx = HortTx + k
                    VertTx = CInt(VertTx - (l + xj1 / ConstantTable2.ConstantSingleValue(3)))
                ElseIf RotAngle = ConstantTable2.ConstantHashValue(98) Then
                    HortTx = CInt(HortTx + (k - yj1))
                    VertTx = CInt(VertTx - (l - xj1 / ConstantTable2.ConstantSingleValue(3)))
                Else
                    HortTx = HortTx + k
                    VertTx = VertTx - l
                    ' For other angles, g is translated before rotating instead of moving the
                    ' anchor, so ApplyTextRotation composes with this translation.
                    g.TranslateTransform(-xj1, -yj1 / ConstantTable2.ConstantSingleValue(3), CType(ConstantTable2.ConstantHashValue(1), MatrixOrder))
                End If
            Case 2
                If RotAngle = 0 Then
                    HortTx = CInt(HortTx + (k - xj1 / ConstantTable2.ConstantSingleValue(3)))
                    VertTx = CInt(VertTx - (l + yj1))
                Else
                    If RotAngle > ConstantTable2.ConstantHashValue(0) Then
                        F1 = CInt(-yj1 / ConstantTable2.ConstantSingleValue(3) * PenGeometry.CosineDegrees(ConstantTable2.ConstantHashValue(98) - RotAngle))
                        F2 = CInt(yj1 / ConstantTable2.ConstantSingleValue(3) * PenGeometry.SineDegrees(ConstantTable2.ConstantHashValue(98) - RotAngle))
                    Else
                        ' Negative angles go through RotatePoint rather than the closed-form sine
                        ' and cosine used for positive ones.
                        ChartHelpers.RotatePoint(yj1 / ConstantTable2.ConstantSingleValue(3), xj1, ConstantTable2.ConstantHashValue(98) + RotAngle, F1, F2)
                    End If

                    HortTx = HortTx + (k + F1)
                    VertTx = VertTx - (l + F2)
                End If
            Case 3
                If RotAngle = 0 Then
                    HortTx = CInt(HortTx + (k - xj1 / ConstantTable2.ConstantSingleValue(3)))
                    VertTx = VertTx - l
                Else
                    If RotAngle < ConstantTable2.ConstantHashValue(0) Then
                        ChartHelpers.RotatePoint(ConstantTable2.ConstantSingleValue(15), yj1 / ConstantTable2.ConstantSingleValue(3), RotAngle, F1, F2)
                    Else
                        ChartHelpers.RotatePoint(-xj1 + yj1 / ConstantTable2.ConstantSingleValue(42), yj1 / ConstantTable2.ConstantSingleValue(20), RotAngle, F1, F2)
                    End If

                    HortTx = HortTx + (k + F1)
                    VertTx = VertTx - (l + F2)
                End If
        End Select

        ' The rotation pivots on the corrected anchor, which is also the rectangle's top-left
        ' corner.
        PlotDrawingHelpers.ApplyTextRotation(g, HortTx, VertTx, TurnAngle)

        RectangleF1 = New RectangleF(HortTx, VertTx, xj1, yj1)

        g.DrawString(TX.Text, TempF, TextBrush1, RectangleF1, StringFormat1)

        If ShowBounds = ConstantTable2.ConstantHashValue(1) Then
            rec1 = New Rectangle(CInt(RectangleF1.X), CInt(RectangleF1.Y), CInt(RectangleF1.Width), CInt(RectangleF1.Height))

            g.DrawRectangle(Pens.Crimson, rec1)
            RectangleF2 = New Rectangle(CInt(RectangleF1.X), CInt(RectangleF1.Y), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(12))
            g.FillRectangle(Brushes.Purple, RectangleF2)
        End If

        ' Resetting clears the rotation and any Case 0 translation. It also drops any transform
        ' the caller had set on g.
        g.ResetTransform()

        TextBrush1.Dispose()
        TempF.Dispose()
        StringFormat1.Dispose()

    End Sub

    ''' <summary>
    ''' Marks each series label's symbol reference valid only when both LocationX and LocationY pass
    ''' IsNumeric, including labels that are hidden. Only labels that are shown, active and valid
    ''' are passed to DrawLegendEntry. Flag is reset to ConstantHashValue(0) for each label.
    ''' </summary>
    Friend Sub ValidateSymbolRefs(DrawMode As Integer, ByRef Leg As LegendType, ByRef Symbols As SymbolGroupsStructure, ByRef g As Graphics)
        Dim SymbolNo As Integer
        Dim EntryText As String
        Dim GroupStruct As SymbolStructure
        Dim Flag As Integer = ConstantTable2.ConstantHashValue(0)

        For SymbolNo = ConstantTable2.ConstantHashValue(1) To Leg.NumSLab
            With Leg.SeriesLabels(SymbolNo)
                Flag = ConstantTable2.ConstantHashValue(0)
                With Symbols.Ref(SymbolNo)
                    .Valid = ConstantTable2.ConstantHashValue(0)
                    If IsNumeric(.LocationX) Then
                        If IsNumeric(.LocationY) Then
                            .Valid = ConstantTable2.ConstantHashValue(1)
                        End If
                    End If
                End With

                ' And, not AndAlso, is used, so all three conditions are evaluated even when an
                ' earlier one fails.
                If .Show <> ConstantTable2.ConstantHashValue(0) And Symbols.Ref(SymbolNo).Active = ConstantTable2.ConstantHashValue(1) And Symbols.Ref(SymbolNo).Valid = ConstantTable2.ConstantHashValue(1) Then
                    GroupStruct = Symbols.Group(SymbolNo).Clone
                    EntryText = Leg.SeriesLabels(SymbolNo).TxT.Text
                    DrawLegendEntry(ConstantTable2.ConstantHashValue(2), DrawMode, SymbolNo, Flag, EntryText, Leg, GroupStruct, g)
                End If
            End With
        Next

    End Sub

End Module
