Imports FarPoint.Win.Spread

''' <summary>
''' The grid helpers the spreadsheet pieces call without the module name (SetSheetValue,
''' InsertColumns) and the editing commands of the grids' context menus (cut, copy, paste, insert
''' and delete rows, clear, select all), shared by SpreadsheetFrm and the calculator forms. They work
''' through GetValue and SetValue, the members every sheet has, and use the module's own 1-based
''' numbering where a caller passes row and column numbers.
''' </summary>
Partial Friend Module SpreadsheetNative

    ''' <summary>Writes value into the cell at row, column (1-based, like GetCellValue).</summary>
    Friend Sub SetSheetValue(ByVal sheet As SheetView, ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        sheet.SetValue(row - ConstantTable2.ConstantHashValue(1), column - ConstantTable2.ConstantHashValue(1), value)
    End Sub

    ''' <summary>
    ''' Adds count columns before firstColumn (1-based) of the main workspace and gives the new
    ''' columns the default labels SheetData uses, so GetColumnLabel and SetColumnLabel keep working
    ''' past the old last column.
    ''' </summary>
    Friend Sub InsertColumns(ByVal firstColumn As Integer, ByVal count As Integer, ByRef sheetForm As PASS_2025.SpreadsheetFrm)
        If count <= 0 Then Exit Sub
        With sheetForm
            .ActiveSheet.AddColumns(firstColumn - ConstantTable2.ConstantHashValue(1), count)
            Dim oldCount As Integer = ._sheetData.ColumnCount
            ._sheetData.ColumnCount += count
            ReDim Preserve ._sheetData.ColumnLabels(._sheetData.ColumnCount)
            ReDim Preserve ._sheetData.UpperLabels(._sheetData.ColumnCount)
            For i As Integer = oldCount + 1 To ._sheetData.ColumnCount
                ._sheetData.ColumnLabels(i) = StringTable.GetString(2620886) & CStr(i)
                ._sheetData.UpperLabels(i) = UCase(._sheetData.ColumnLabels(i))
            Next
        End With
    End Sub

#Region "Grid editing commands"

    ''' <summary>The block the commands act on: the last selection, else the active cell (0-based).</summary>
    Friend Function GetWorkRange(ByVal sheet As SheetView) As FarPoint.Win.Spread.Model.CellRange
        Dim range As FarPoint.Win.Spread.Model.CellRange = Nothing
        If sheet.SelectionCount > 0 Then range = sheet.GetSelection(sheet.SelectionCount - 1)
        If range Is Nothing Then range = New FarPoint.Win.Spread.Model.CellRange(Math.Max(0, sheet.ActiveRowIndex), Math.Max(0, sheet.ActiveColumnIndex), 1, 1)
        ' A whole-row or whole-column selection reports -1 for the other index.
        Dim row As Integer = Math.Max(0, range.Row)
        Dim column As Integer = Math.Max(0, range.Column)
        Dim rowCount As Integer = If(range.Row < 0, sheet.RowCount, range.RowCount)
        Dim columnCount As Integer = If(range.Column < 0, sheet.ColumnCount, range.ColumnCount)
        rowCount = Math.Max(1, Math.Min(rowCount, sheet.RowCount - row))
        columnCount = Math.Max(1, Math.Min(columnCount, sheet.ColumnCount - column))
        Return New FarPoint.Win.Spread.Model.CellRange(row, column, rowCount, columnCount)
    End Function

    ''' <summary>Empties the cells of range.</summary>
    Friend Sub ClearGridRange(ByVal sheet As SheetView, ByVal range As FarPoint.Win.Spread.Model.CellRange)
        For r As Integer = range.Row To Math.Min(range.Row + range.RowCount, sheet.RowCount) - 1
            For c As Integer = range.Column To Math.Min(range.Column + range.ColumnCount, sheet.ColumnCount) - 1
                If sheet.GetValue(r, c) IsNot Nothing Then sheet.SetValue(r, c, Nothing)
            Next
        Next
    End Sub

    ''' <summary>Copies the selected block to the clipboard (tab-separated text).</summary>
    Friend Sub GridCopy(ByVal sheet As SheetView)
        sheet.ClipboardCopy()
    End Sub

    ''' <summary>Copies the selected block to the clipboard and empties it.</summary>
    Friend Sub GridCut(ByVal sheet As SheetView)
        Dim range As FarPoint.Win.Spread.Model.CellRange = GetWorkRange(sheet)
        sheet.ClipboardCopy()
        ClearGridRange(sheet, range)
    End Sub

    ''' <summary>
    ''' Pastes clipboard text (cells separated by tabs, rows by line breaks) with its top-left cell at
    ''' the active cell. Cells beyond the sheet are dropped.
    ''' </summary>
    Friend Sub GridPaste(ByVal sheet As SheetView)
        If Not Clipboard.ContainsText() Then Exit Sub
        Dim text As String = Clipboard.GetText()
        If String.IsNullOrEmpty(text) Then Exit Sub
        Dim lines() As String = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
        Dim lineCount As Integer = lines.Length
        ' A final line break does not start another row.
        If lineCount > 1 AndAlso lines(lineCount - 1).Length = 0 Then lineCount -= 1
        Dim top As Integer = Math.Max(0, sheet.ActiveRowIndex)
        Dim left As Integer = Math.Max(0, sheet.ActiveColumnIndex)
        For i As Integer = 0 To lineCount - 1
            Dim r As Integer = top + i
            If r >= sheet.RowCount Then Exit For
            Dim cells() As String = lines(i).Split(CChar(vbTab))
            For j As Integer = 0 To cells.Length - 1
                Dim c As Integer = left + j
                If c >= sheet.ColumnCount Then Exit For
                If cells(j).Length = 0 Then
                    sheet.SetValue(r, c, Nothing)
                ElseIf IsNumeric(cells(j)) Then
                    sheet.SetValue(r, c, CDbl(cells(j)))
                Else
                    sheet.SetValue(r, c, cells(j))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Inserts as many empty rows as the selection spans at its first row. The sheet keeps its row
    ''' count: the rows at the bottom move out.
    ''' </summary>
    Friend Sub GridInsertRows(ByVal sheet As SheetView)
        Dim range As FarPoint.Win.Spread.Model.CellRange = GetWorkRange(sheet)
        Dim n As Integer = range.RowCount
        For r As Integer = sheet.RowCount - 1 To range.Row + n Step -1
            For c As Integer = 0 To sheet.ColumnCount - 1
                sheet.SetValue(r, c, sheet.GetValue(r - n, c))
            Next
        Next
        ClearGridRange(sheet, New FarPoint.Win.Spread.Model.CellRange(range.Row, 0, n, sheet.ColumnCount))
    End Sub

    ''' <summary>Deletes the selected rows; the rows below move up and the bottom rows become empty.</summary>
    Friend Sub GridDeleteRows(ByVal sheet As SheetView)
        Dim range As FarPoint.Win.Spread.Model.CellRange = GetWorkRange(sheet)
        Dim n As Integer = range.RowCount
        For r As Integer = range.Row To sheet.RowCount - 1 - n
            For c As Integer = 0 To sheet.ColumnCount - 1
                sheet.SetValue(r, c, sheet.GetValue(r + n, c))
            Next
        Next
        ClearGridRange(sheet, New FarPoint.Win.Spread.Model.CellRange(Math.Max(range.Row, sheet.RowCount - n), 0, n, sheet.ColumnCount))
    End Sub

    ''' <summary>Empties every cell of the sheet that holds a value.</summary>
    Friend Sub GridClearAll(ByVal sheet As SheetView)
        ClearGridRange(sheet, New FarPoint.Win.Spread.Model.CellRange(0, 0, Math.Max(1, sheet.NonEmptyRowCount), Math.Max(1, sheet.NonEmptyColumnCount)))
        sheet.Models.Selection.ClearSelection()
    End Sub

    ''' <summary>Selects the whole sheet, anchored at the first cell.</summary>
    Friend Sub GridSelectAll(ByVal sheet As SheetView)
        If sheet.RowCount = 0 OrElse sheet.ColumnCount = 0 Then Exit Sub
        sheet.ActiveRowIndex = 0
        sheet.ActiveColumnIndex = 0
        sheet.Models.Selection.ClearSelection()
        sheet.Models.Selection.ExtendSelection(sheet.RowCount - 1, sheet.ColumnCount - 1)
    End Sub

#End Region

End Module
