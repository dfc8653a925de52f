' Lays out report rows and column titles and records auto-report settings. CalculateRowLayout
' turns the held header offsets for a range of rows into cumulative tab positions on a ruler
' style, drops trailing rows until the positions fit, and returns a scaled end position. The font
' helpers change GlobalState.SelectedAnalysis.Font around a single write and then restore it,
' while the text-control helpers edit lines of GlobalState.DocumentView.textControl1 in place. The
' highlighted-column and report-entry helpers change the HeType auto-report data only while
' GlobalState.AutoReportActive is nonzero.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Module ArgumentPacker

    ''' <summary>
    ''' FirstRow and LastRow are inclusive indexes into HeldHead, whose last element holds the grand
    ''' total offset. LastRow is ByRef and is lowered when rows are dropped, so the caller learns
    ''' how many rows fit. AStyle.Style(0) and TabPositions are overwritten. ColumnsXOffsetPrint
    ''' receives a clone of the final ruler.
    ''' </summary>
    Function CalculateRowLayout(ByRef FirstRow As Integer, ByRef LastRow As Integer, ByRef HeldHead() As Single, ByRef AStyle As PassStructures.RulerType, ByRef ColumnsXOffsetPrint As PassStructures.RulerType, ByRef PrintType As MatrixOps.MatPrintType, ByRef aPTbl(,) As Object, ByRef CurrentFirstRow As Integer, ByRef ColumnTitleValues() As String, Optional ByVal SeparateColumnWidth As Single = 0, Optional ByVal InColumnTitle As Boolean = True) As Double
        'Fill the tab positions of the style with the held header positions between First
        'and Last rows (inclusive), adding in the grand total line unless it is skipped.
        Dim LocHeldHead() As Single = {}
        Dim RowStyle As Integer
        Dim ThisRowPos As Integer
        Dim NumberOfLines As Integer
        Dim HeadOffset As Integer
        Dim Offset As Integer
        Dim i As Integer
        Dim TotalRowPos As Integer
        Dim LineStep As Single
        Dim LeftEdgeString As Single
        Dim LinePosition As Integer
        Dim TemRow As Integer
        Dim A As Integer

        ' A width equal to the constant at index 15 is replaced by a width derived from the scaled
        ' font size.
        If SeparateColumnWidth = ConstantTable2.ConstantFloatValue(15) Then
            SeparateColumnWidth = GetScaledFontSize() * ConstantTable2.ConstantFloatValue(3) / ConstantTable2.ConstantFloatValue(20)
        End If

        'Figure out how many lines will be needed for printing
        LinePosition = Max(0, AStyle.NumItems - 2)
        ' The fit limit is GetScaledTime of whether the style at NumItems-2 (never below 0) is 2.
        ' A tab position past this limit makes the loop below drop a row.
        LeftEdgeString = MatrixOps.GetScaledTime(AStyle.Style(LinePosition) = 2)
        ' The count starts at one line, adds one when CurrentFirstRow is positive, adds one when
        ' the total is printed, and then adds the rows. For example, rows 1..10 with
        ' CurrentFirstRow 0 and the total shown give 1+1+10 = 12 lines, so TotalRowPos is 10.
        NumberOfLines = 0
        NumberOfLines += 1
        If CurrentFirstRow > 0 Then
            NumberOfLines += 1
        End If
        If PrintType.SkipTotal = 0 Then
            NumberOfLines += 1
        End If
        NumberOfLines += LastRow - FirstRow + 1

        'Deal with too many items to fit on one page
        TotalRowPos = NumberOfLines - 2
        ' The ruler holds at most items 0..48. Example: FirstRow 1 with both extras gives
        ' NumberOfLines 50 and LastRow 1+49-1-1-1 = 47, and 47 rows plus 3 extra lines is 50.
        If TotalRowPos > 48 Then
            TotalRowPos = 48
            NumberOfLines = TotalRowPos + 2
            LastRow = FirstRow + NumberOfLines - 1
            LastRow = LastRow - 1
            If CurrentFirstRow > 0 Then
                LastRow = LastRow - 1
            End If
            If PrintType.SkipTotal = 0 Then
                LastRow = LastRow - 1
            End If
        End If

        ' Slot 0 is never filled, because ThisRowPos is incremented before every store, so the
        ' data starts at index 1.
        ReDim LocHeldHead(NumberOfLines)

        'Fill the LocHeldHead single array with values from the HeldHead single array
        ThisRowPos = 0
        AStyle.Style(0) = 1
        ' When CurrentFirstRow is positive, two leading entries come from HeldHead(0) and
        ' HeldHead(1). HeadOffset then shifts row i to HeldHead(i+1) so that these two are
        ' skipped. Otherwise row i reads HeldHead(i).
        If CurrentFirstRow > 0 Then
            ThisRowPos += 1
            LocHeldHead(ThisRowPos) = HeldHead(0)
            ThisRowPos += 1
            LocHeldHead(ThisRowPos) = HeldHead(1) + SeparateColumnWidth / ConstantTable2.ConstantFloatValue(3)
            HeadOffset = 2
        Else
            HeadOffset = 1
        End If

        For i = FirstRow To LastRow
            ThisRowPos += 1
            LocHeldHead(ThisRowPos) = HeldHead(i + HeadOffset - 1)
        Next i

        If PrintType.SkipTotal = 0 Then
            'Grand total line
            ThisRowPos += 1
            LocHeldHead(ThisRowPos) = HeldHead(HeldHead.GetUpperBound(0))
        End If

        ' Each pass rebuilds every tab position from scratch. A pass that finds an item past the
        ' limit drops one row and restarts. Only a full pass with no overflow reaches Exit Do.
        Do
            ThisRowPos = 0
            LineStep = ConstantTable2.ConstantFloatValue(15)
            RowStyle = 1

            For i = 0 To TotalRowPos

                Select Case RowStyle
                    Case 0, 1
                        Select Case AStyle.Style(i)
                            Case 0, 1
                                ThisRowPos += 1
                                ' Positions are cumulative: each one is the previous item's
                                ' position (the constant at index 15 for item 0) plus the next
                                ' held offset plus the separation width.
                                AStyle.TabPositions(i) = LineStep + LocHeldHead(ThisRowPos) + SeparateColumnWidth

                            ' A style-2 item that follows a style 0 or 1 item consumes two held
                            ' offsets and is pulled back by the font size over the constant at
                            ' index 20.
                            Case 2
                                ThisRowPos += 1
                                AStyle.TabPositions(i) = LineStep + LocHeldHead(ThisRowPos) + SeparateColumnWidth - GetScaledFontSize() / ConstantTable2.ConstantFloatValue(20)
                                ThisRowPos += 1
                                AStyle.TabPositions(i) += LocHeldHead(ThisRowPos)
                        End Select

                    Case 2
                        Select Case AStyle.Style(i)
                            ' When the previous item had style 2, a plain item consumes no held
                            ' offset and sits just right of the previous position.
                            Case 0, 1
                                'print regular string at the left edge of the column header column
                                AStyle.TabPositions(i) = LineStep + SeparateColumnWidth + GetScaledFontSize() / ConstantTable2.ConstantFloatValue(20)

                            Case 2
                                ThisRowPos += 1
                                AStyle.TabPositions(i) = LineStep + LocHeldHead(ThisRowPos) + SeparateColumnWidth
                        End Select
                End Select

                ' The last item is the grand total when it is shown, and it gets an extra
                ' separation gap.
                If i = TotalRowPos Then
                    If PrintType.SkipTotal = 0 Then
                        AStyle.TabPositions(i) += SeparateColumnWidth
                    End If
                End If

                LineStep = AStyle.TabPositions(i)
                RowStyle = AStyle.Style(i)

                'ensure reasonable first and last print items for pages
                If (LineStep > LeftEdgeString And InColumnTitle) AndAlso LastRow <> FirstRow Then
                    If PrintType.SkipTotal = 0 Then
                        LocHeldHead(NumberOfLines - 1) = LocHeldHead(NumberOfLines)
                    End If
                    ReDim Preserve LocHeldHead(NumberOfLines)
                    NumberOfLines -= 1
                    LastRow -= 1
                    TotalRowPos -= 1
                    Continue Do
                End If

            Next

            Exit Do
        Loop

        ColumnsXOffsetPrint = CType(AStyle.Clone(), PassStructures.RulerType)
        ' After a For loop completes, i is one past TotalRowPos, so Offset is the index of the
        ' last ruler item.
        Offset = Max(0, i - 1)
        ' With a style of 1 (TemRow 0), the result adds the last held offset to the last position.
        ' With a style of 2 it is the position itself. Any other style leaves A at 0.
        TemRow = ColumnsXOffsetPrint.Style(Offset) - 1
        If TemRow = 0 Then
            A = CInt(ColumnsXOffsetPrint.TabPositions(Offset) + LocHeldHead(NumberOfLines))
        ElseIf TemRow = 1 Then
            A = CInt(ColumnsXOffsetPrint.TabPositions(Offset))
        End If
        ' With a single line the result is the first held offset alone.
        If NumberOfLines = 1 Then
            A = CInt(HeldHead(0))
        End If
        CalculateRowLayout = MatrixOps.ScaleDown(A)
    End Function

    Public Sub WriteStyledText(ByVal a As String, ByRef Underlined As Integer, ByRef ReportHeaderArray() As String, Optional ByVal CenterColumnNumber As Integer = 0, Optional ByVal ApplyStyle As FontStyle = FontStyle.Regular, Optional ByVal MidLeftRight As String = " ", Optional ByVal Offset As Integer = 0, Optional ByVal DollarHundredX As Double = 0.0#)
        'Print a line of text on a 12 pitch character row
        Dim ColNumber As Integer

        ' The column is the default spacing less the key constant at index 11 when DollarHundredX
        ' equals the key constant at index 5 or the layout mode is 0. Otherwise it is
        ' DollarHundredX. Offset is added after conversion to device units.
        If DollarHundredX = ConstantTable2.ConstantKeyValue(5) Or GlobalState.ReportLayoutMode = 0 Then
            ColNumber = WindowHelpers.ToDeviceUnits(GetDefaultSpacing() - ConstantTable2.ConstantKeyValue(11)) + Offset
        Else
            ColNumber = WindowHelpers.ToDeviceUnits(DollarHundredX) + Offset
        End If

        WriteTextAtColumn(a, ColNumber, Underlined, ReportHeaderArray, CenterColumnNumber, ApplyStyle, MidLeftRight)

    End Sub
    ''' <summary>
    ''' ColNumberOffset selects both the field and the result type: 2 gives an Integer with default
    ''' 0, 3 gives a String with default "", and 4 gives a Single whose default is the constant at
    ''' index 15. Any other value returns Nothing.
    ''' </summary>
    Private Function ParseCellValue(ByVal ColNumberOffset As Integer, ByVal Name As String) As Object
        'return the value at the passed column position of the line
        'that holds the passed variable name.
        Dim Vsvn() As String = Nothing
        Dim OptionValue As Object = Nothing
        Dim LineCount As Integer
        Dim J As Integer

        Select Case ColNumberOffset
            Case 2
                OptionValue = 0
            Case 3
                OptionValue = ""
            Case 4
                OptionValue = ConstantTable2.ConstantFloatValue(15)
        End Select

        'find variable name in subprogram
        DelimitedTextParser.GetDelimitedWords(Name, StringTable.GetString(3211768), Vsvn)
        ' Vsvn is reused for every split. Vsvn(1) of the first split becomes the list of lines.
        LineCount = DelimitedTextParser.GetDelimitedWords(Vsvn(1), StringTable.GetString(3211735), Vsvn)

        For J = 1 To LineCount
            If ContainsText(Vsvn(J), StringTable.GetString(3211798)) Then
                ' Splitting the matching line overwrites the line list in Vsvn. This works because
                ' every path after the split leaves the loop, so only the first matching line is
                ' read. If it has too few fields or a non-numeric value, the default is returned.
                If DelimitedTextParser.GetDelimitedWords(Vsvn(J), StringTable.GetString(3218055), Vsvn) < ColNumberOffset Then Exit For
                Select Case ColNumberOffset
                    Case 2
                        If Not IsNumeric(Vsvn(ColNumberOffset)) Then Exit For
                        OptionValue = CInt(Vsvn(ColNumberOffset))
                    Case 3
                        OptionValue = Vsvn(ColNumberOffset)
                    Case 4
                        If Not IsNumeric(Vsvn(ColNumberOffset)) Then Exit For
                        OptionValue = CSng(Vsvn(ColNumberOffset))
                End Select
                Exit For
            End If
        Next

        ParseCellValue = OptionValue

    End Function
    Function GetScaledFontSize() As Single
        ' The analysis font size is scaled by the ratio of the constants at indexes 111 and 31 and
        ' clamped. The lower bound at index 12 is applied last, so it wins if the bounds cross.
        GetScaledFontSize = ConstantTable2.ConstantFloatValue(111) * (GlobalState.SelectedAnalysis.Font.Size / ConstantTable2.ConstantFloatValue(31))
        If GetScaledFontSize > ConstantTable2.ConstantFloatValue(111) Then GetScaledFontSize = ConstantTable2.ConstantFloatValue(111)
        If GetScaledFontSize < ConstantTable2.ConstantFloatValue(12) Then GetScaledFontSize = ConstantTable2.ConstantFloatValue(12)
    End Function

    ''' <summary>
    ''' The font size is changed only for the WriteEmptyText call. The saved size is then restored,
    ''' stored in GlobalState.SavedFontSize, and pushed to the text control's selection scaled by
    ''' 65.
    ''' </summary>
    Sub ApplyFontSize(ByVal FontSize As Single, ByVal ReportHeaderArray As PassStructures.HeType)
        Dim SavedSize As Integer = GlobalState.SelectedAnalysis.Font.Size

        GlobalState.SelectedAnalysis.Font.Size = CInt(FontSize)
        WriteEmptyText(ReportHeaderArray)
        GlobalState.SelectedAnalysis.Font.Size = SavedSize
        GlobalState.SavedFontSize = SavedSize
        GlobalState.DocumentView.textControl1.Selection.FontSize = SavedSize * 65
    End Sub
    ''' <summary>
    ''' The font name and size are swapped to s2 and SavedFontSize2 only for the WriteValueRecord
    ''' call, and both are restored in the same way as in ApplyFontSize.
    ''' </summary>
    Sub ApplyFontSettings(ByVal s1 As String, ByVal s2 As String, ByVal SavedFontSize2 As Integer, ByRef ReportHeaderArray As PassStructures.HeType)
        Dim fn5 As String = Nothing
        Dim SavedSize As Integer = GlobalState.SelectedAnalysis.Font.Size

        fn5 = GlobalState.SelectedAnalysis.Font.FontName
        GlobalState.SelectedAnalysis.Font.FontName = s2
        GlobalState.SelectedAnalysis.Font.Size = SavedFontSize2
        WriteValueRecord(s1, 0, ReportHeaderArray)
        GlobalState.SelectedAnalysis.Font.FontName = fn5
        GlobalState.SelectedAnalysis.Font.Size = SavedSize
        GlobalState.SavedFontSize = SavedSize
        GlobalState.DocumentView.textControl1.Selection.FontSize = SavedSize * 65

    End Sub
    ''' <summary>
    ''' The result starts at pi1. Only in layout mode 1 with i equal to 0 is it replaced by
    ''' ComputeMaxWidth, which receives pi1 as both its base and its input. Max makes the result
    ''' never less than pi3.
    ''' </summary>
    Function ClampToMaximum(ByVal pi1 As Double, ByVal pi3 As Double, ByVal i As Integer) As Double
        ClampToMaximum = pi1
        If GlobalState.ReportLayoutMode = 1 And i = 0 Then
            ComputeMaxWidth(pi1, ClampToMaximum)
        End If
        ClampToMaximum = Max(ClampToMaximum, pi3)
    End Function
    ''' <summary>
    ''' d2 is tested against the thresholds in the order written. The first one that d2 falls below
    ''' picks a multiplier of d1, capped at the key constant at index 137. A d2 that matches no
    ''' branch is kept as it is. Every path is finally capped at the default spacing less the key
    ''' constant at index 11.
    ''' </summary>
    Sub ComputeMaxWidth(ByVal d1 As Double, ByRef d2 As Double)
        Dim d3 As Double
        d3 = ConstantTable2.ConstantKeyValue(137)
        If d2 < ConstantTable2.ConstantKeyValue(0) Then
            d2 = d3
        ElseIf d2 < ConstantTable2.ConstantKeyValue(8) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(144) * d1)
        ElseIf d2 < ConstantTable2.ConstantKeyValue(51) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(188) * d1)
        ElseIf d2 < ConstantTable2.ConstantKeyValue(50) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(33) * d1)
        ElseIf d2 < ConstantTable2.ConstantKeyValue(154) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(335) * d1)
        ElseIf d2 < ConstantTable2.ConstantKeyValue(14) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(21) * d1)
        ElseIf d2 < ConstantTable2.ConstantKeyValue(137) Then
            d2 = Min(d3, ConstantTable2.ConstantKeyValue(37) * d1)
        End If
        d2 = Min(d2, GetDefaultSpacing() - ConstantTable2.ConstantKeyValue(11))
    End Sub
    Function MeasureLastLineWidth(ByVal RotateTableColumnTitle As String, ByVal Offset As Integer) As Integer
        'Send back .Width value of the last line after writing the rotation table column title
        Dim Bounds0 As New Rectangle

        ' The last line's text is selected and replaced by the title at font size Offset, and then
        ' that line's TextBounds width is read. The method therefore changes the document as well
        ' as measuring it.
        GlobalState.DocumentView.textControl1.Selection.Start = GlobalState.DocumentView.textControl1.Lines.Item(GlobalState.DocumentView.textControl1.Lines.Count).Start
        GlobalState.DocumentView.textControl1.Selection.Length = GlobalState.DocumentView.textControl1.Lines.Item(GlobalState.DocumentView.textControl1.Lines.Count).Length
        GlobalState.DocumentView.textControl1.Selection.FontSize = Offset
        GlobalState.DocumentView.textControl1.Selection.Text = RotateTableColumnTitle
        Bounds0 = GlobalState.DocumentView.textControl1.Lines.Item(GlobalState.DocumentView.textControl1.Lines.Count).TextBounds
        MeasureLastLineWidth = Bounds0.Width
    End Function

    Sub ReplaceHorizontalLines(ByVal RotateTableNonColumnTitleString As String, ByVal Offset As Integer, ByRef ReportHeaderArray As PassStructures.HeType)
        'Replace the horizontal lines with the rotation table non column title string
        Dim LHP As Integer

        ' Each recorded line index gets the string, and Length - 1 leaves each line's final
        ' character in place. The loop runs for indexes 1 to NumHorizontalLinesToReplace.
        For LHP = 1 To ReportHeaderArray.NumHorizontalLinesToReplace
            GlobalState.DocumentView.textControl1.Selection.Start = GlobalState.DocumentView.textControl1.Lines.Item(ReportHeaderArray.HorizontalLinePosition(LHP)).Start
            GlobalState.DocumentView.textControl1.Selection.Length = GlobalState.DocumentView.textControl1.Lines.Item(ReportHeaderArray.HorizontalLinePosition(LHP)).Length - 1
            GlobalState.DocumentView.textControl1.Selection.Text = RotateTableNonColumnTitleString
            GlobalState.DocumentView.textControl1.Selection.FontSize = Offset
        Next

        ' The caret moves to the end of the document so that later writes append after the
        ' replaced lines.
        GlobalState.DocumentView.textControl1.Selection.Start = GlobalState.DocumentView.textControl1.Lines.Item(GlobalState.DocumentView.textControl1.Lines.Count).Start + GlobalState.DocumentView.textControl1.Lines.Item(GlobalState.DocumentView.textControl1.Lines.Count).Length

        ' The count is reset so that the same lines are not replaced again, and the width is reset
        ' to the key constant at index 5.
        ReportHeaderArray.NumHorizontalLinesToReplace = 0
        ReportHeaderArray.MaxThickLineWidthInches = ConstantTable2.ConstantKeyValue(5)
    End Sub

    Sub ParseColumnRange(ByVal ColumnTitleString As String, ByVal Offset As Integer, ByRef ColumnTitleStart As Integer, ByRef ColumnTitleEnd As Integer, ByVal LastCol As Integer)
        'Send back starting and ending field position from Column Title String
        Dim StringArray(0) As String
        Dim DoubleArray() As String
        Dim ArrayUpperBound As Integer = 0
        Dim i As Integer

        i = Offset

        ' A title with fewer than two fields leaves both outputs untouched and also skips the
        ' LastCol clamp.
        If DelimitedTextParser.GetDelimitedWords(ColumnTitleString, StringTable.GetString(3228736), StringArray) < 2 Then GoTo lownw23

        ReDim DoubleArray(0)
        ArrayUpperBound = DelimitedTextParser.GetDelimitedWords(StringArray(2), StringTable.GetString(3228738), DoubleArray)
        ' A single number is a width counted from Offset: Offset 5 with "3" gives columns 5..7.
        ' Two numbers are an explicit start and end. Non-numeric fields leave the outputs
        ' unchanged, but the clamp below still applies to the existing end.
        If ArrayUpperBound = 1 Then
            If IsNumeric(DoubleArray(1)) Then
                ColumnTitleStart = i 'pos1
                ColumnTitleEnd = ColumnTitleStart + CInt(DoubleArray(1)) - 1
            End If
        ElseIf ArrayUpperBound = 2 Then
            If IsNumeric(DoubleArray(1)) And IsNumeric(DoubleArray(2)) Then
                ColumnTitleStart = CInt(DoubleArray(1))
                ColumnTitleEnd = CInt(DoubleArray(2))
            End If
        End If

        If ColumnTitleEnd > LastCol Then ColumnTitleEnd = LastCol
lownw23:
    End Sub

    ''' <summary>
    ''' Within columns firstCol..lastCol, rows 1..numRows each take the value from the row below,
    ''' and the last row is blanked. Despite their names, firstRow and lastRow are compared with the
    ''' column index. Columns in that range stay fixed unless both are 0: firstRow 3 and lastRow 4
    ''' leave columns 3 and 4 unchanged.
    ''' </summary>
    Sub ShiftTableCells(ByVal numRows As Integer, ByVal firstCol As Integer, ByVal lastCol As Integer, ByVal firstRow As Integer, ByVal lastRow As Integer, ByRef ReportHeaderArray(,) As Object)
        Dim Row As Integer = 1
        Dim i As Integer = 0
        ' Rows are processed upward from 1, so row+1 is read before it is itself overwritten.
        Do Until Row > numRows
            For i = firstCol To lastCol
                If firstRow = 0 And lastRow = 0 Or i < firstRow Or i > lastRow Then 'not between first & last row
                    If Row = numRows Then
                        ReportHeaderArray(Row, i) = ""
                    Else
                        ReportHeaderArray(Row, i) = ReportHeaderArray(Row + 1, i)
                    End If
                End If
            Next
            Row = Row + 1
        Loop

    End Sub
    Sub SetHighlightedColumns(ByVal values() As Integer, ByRef ReportHeaderArray As PassStructures.HeType)
        ' New values are appended after the current upper bound u. An empty values array gives n =
        ' 0 and leaves the array unchanged.
        If GlobalState.AutoReportActive <> 0 Then
            If Not ReportHeaderArray.AutoReport.HighlightedColumns Is Nothing Then
                Dim u As Integer = ReportHeaderArray.AutoReport.HighlightedColumns.GetUpperBound(0)
                Dim n As Integer = values.GetUpperBound(0) + 1
                ReDim Preserve ReportHeaderArray.AutoReport.HighlightedColumns(u + n)
                For j As Integer = 1 To n
                    ReportHeaderArray.AutoReport.HighlightedColumns(u + j) = values(j - 1)
                Next
            Else
                ' With no existing array, the caller's array is stored directly, so it is shared
                ' rather than copied until a later append reallocates it.
                ReportHeaderArray.AutoReport.HighlightedColumns = values
            End If
        End If
    End Sub
    ''' <summary>
    ''' The value is wrapped in a one-element array and appended through SetHighlightedColumns.
    ''' </summary>
    Sub AddHighlightedColumn(ByVal value As Integer, ByRef ReportHeaderArray As PassStructures.HeType)
        If GlobalState.AutoReportActive <> 0 Then
            Dim newArr(0) As Integer
            newArr(0) = value
            SetHighlightedColumns(newArr, ReportHeaderArray)
        End If
    End Sub

    ''' <summary>
    ''' Entries are passed to AddReportEntry one at a time, in array order, and only while
    ''' auto-reporting is active.
    ''' </summary>
    Sub SetReportEntries(ByVal entries() As String, ByRef info As PassStructures.HeType)

        If GlobalState.AutoReportActive <> 0 Then
            For Each entry As String In entries
                AddReportEntry(entry, info)
            Next
        End If

    End Sub
    ''' <summary>
    ''' mS 0 stores column titles, and any other value stores non-column titles. A clone is stored,
    ''' so later changes to the caller's array do not carry over. Unlike the other setters here,
    ''' this one does not check AutoReportActive.
    ''' </summary>
    Friend Sub SetRotatedColumnTitles(ByVal mS As Integer, ByVal value() As String, ByRef ReportHeaderArray As PassStructures.HeType)

        Select Case mS
            Case 0
                ReportHeaderArray.AutoReport.RotateTableColumnTitleValues = CType(value.Clone, String())
            Case Else
                ReportHeaderArray.AutoReport.RotateTableNonColumnTitleValues = CType(value.Clone, String())
        End Select

    End Sub

End Module
