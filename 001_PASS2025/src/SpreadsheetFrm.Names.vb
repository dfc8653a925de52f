Imports FarPoint.Win.Spread

''' <summary>
''' The handlers the spreadsheet window's constructors attach and the steps RefreshSheet runs.
''' The grid keeps the window's SheetData in step: an edited cell is stored in CellValues, and a
''' refresh writes the stored values, labels and widths back to the grid.
''' </summary>
Partial Public Class SpreadsheetFrm

    ''' <summary>True while the grid is being rewritten from SheetData, so the cell events are not stored back.</summary>
    Private _refreshing As Boolean
    ''' <summary>True while a cell is in edit mode.</summary>
    Private _editing As Boolean

    ''' <summary>
    ''' Sizes the grid to the window's SheetData (rows, columns, labels), fills it and marks the
    ''' window loaded. The variables window also becomes the shared CurrentSheet's view.
    ''' </summary>
    Private Sub SpreadsheetFrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SpreadsheetNative.ConfigureSpreadKeys(SpreadControl)
        RefreshSheet()
        _isLoaded = True
        _isReady = True
    End Sub

#Region "Refresh"

    ''' <summary>Sizes the grid to SheetData and writes the stored values, labels and widths.</summary>
    Private Sub RefreshSheetStart()
        _refreshing = True
        SpreadControl.SuspendLayout()
        With _sheetData
            If .RowCount > 0 AndAlso ActiveSheet.RowCount <> .RowCount Then ActiveSheet.RowCount = .RowCount
            If .ColumnCount > 0 AndAlso ActiveSheet.ColumnCount <> .ColumnCount Then ActiveSheet.ColumnCount = .ColumnCount
            If .ColumnLabels IsNot Nothing Then
                For c As Integer = 1 To Math.Min(.ColumnCount, .ColumnLabels.GetUpperBound(0))
                    ActiveSheet.Columns(c - 1).Label = .ColumnLabels(c)
                Next
            End If
            If .CellValues IsNot Nothing Then
                For c As Integer = 1 To Math.Min(.CellValues.GetUpperBound(1), ActiveSheet.ColumnCount)
                    For r As Integer = 1 To Math.Min(.CellValues.GetUpperBound(0), ActiveSheet.RowCount)
                        If .CellValues(r, c) IsNot Nothing Then SpreadsheetNative.SetSheetValue(ActiveSheet, r, c, .CellValues(r, c))
                    Next
                Next
            End If
            If .ColumnIds IsNot Nothing AndAlso .ColumnWidths IsNot Nothing Then
                For i As Integer = 1 To Math.Min(.ColumnIds.GetUpperBound(0), .ColumnWidths.GetUpperBound(0))
                    Dim column As Integer = .ColumnIds(i) - 1
                    If column >= 0 AndAlso column < ActiveSheet.ColumnCount AndAlso .ColumnWidths(i) > 0 Then ActiveSheet.Columns(column).Width = .ColumnWidths(i)
                Next
            End If
        End With
    End Sub

    ''' <summary>Ends the refresh: the row header fits the row numbers and the grid is redrawn.</summary>
    Private Sub RefreshSheetFinish()
        ActiveSheet.RowHeader.Columns(0).Width = SpreadsheetNative.MeasureTextWidth(Me)
        SpreadControl.ResumeLayout()
        SpreadControl.Invalidate()
        _refreshing = False
    End Sub

#End Region

#Region "Grid events"

    ''' <summary>Stores an edited cell in SheetData (1-based, growing CellValues as needed).</summary>
    Private Sub ActiveSheet_CellChanged(ByVal sender As Object, ByVal e As SheetViewEventArgs)
        If _refreshing Then Exit Sub
        StoreCell(e.Row + 1, e.Column + 1, ActiveSheet.GetValue(e.Row, e.Column))
    End Sub

    Private Sub StoreCell(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        With _sheetData
            If .CellValues Is Nothing Then
                ReDim .CellValues(Math.Max(row, .RowCount), Math.Max(column, .ColumnCount))
            ElseIf row > .CellValues.GetUpperBound(0) OrElse column > .CellValues.GetUpperBound(1) Then
                ' ReDim Preserve can only grow the last dimension, so the array is copied.
                Dim grown(Math.Max(row, .CellValues.GetUpperBound(0)), Math.Max(column, .CellValues.GetUpperBound(1))) As Object
                For r As Integer = 0 To .CellValues.GetUpperBound(0)
                    For c As Integer = 0 To .CellValues.GetUpperBound(1)
                        grown(r, c) = .CellValues(r, c)
                    Next
                Next
                .CellValues = grown
            End If
            .CellValues(row, column) = value
            If value IsNot Nothing Then
                If row > .ValueRowCount Then .ValueRowCount = row
                If column > .ValueColumnCount Then .ValueColumnCount = column
            End If
        End With
    End Sub

    Private Sub SpreadControl_EditModeOn(ByVal sender As Object, ByVal e As EventArgs)
        _editing = True
    End Sub

    Private Sub SpreadControl_EditModeOff(ByVal sender As Object, ByVal e As EventArgs)
        _editing = False
    End Sub

    ''' <summary>Typing keeps the active cell in CurrentRow/CurrentColumn for the procedures that read it.</summary>
    Private Sub SpreadControl_EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        SpreadsheetNative.CurrentRow = e.Row + 1
        SpreadsheetNative.CurrentColumn = e.Column + 1
    End Sub

    ''' <summary>A double click on a column header opens the variable-name dialog.</summary>
    Private Sub SpreadControl_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs)
        If e.ColumnHeader Then
            e.Cancel = True
            DefineVariableNames()
        End If
    End Sub

    ''' <summary>After a block is dragged, the cells of both the source and the target are stored again.</summary>
    Private Sub SpreadControl_DragDropBlock(ByVal sender As Object, ByVal e As DragDropBlockEventArgs)
        BeginInvoke(New MethodInvoker(Sub()
                                          StoreBlock(e.Row, e.Column, e.RowCount, e.ColumnCount)
                                          StoreBlock(e.ToRow, e.ToColumn, e.RowCount, e.ColumnCount)
                                      End Sub))
    End Sub

    Private Sub StoreBlock(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
        For r As Integer = Math.Max(0, row) To Math.Min(row + rowCount, ActiveSheet.RowCount) - 1
            For c As Integer = Math.Max(0, column) To Math.Min(column + columnCount, ActiveSheet.ColumnCount) - 1
                StoreCell(r + 1, c + 1, ActiveSheet.GetValue(r, c))
            Next
        Next
    End Sub

    ''' <summary>Copy and Clear need values, Paste needs clipboard text.</summary>
    Private Sub GridContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim hasValues As Boolean = ActiveSheet.NonEmptyRowCount > 0
        ContextCopyItem.Enabled = hasValues
        ContextClearItem.Enabled = hasValues
        ContextSortItem.Enabled = hasValues
        ContextPasteItem.Enabled = Clipboard.ContainsText()
    End Sub

#End Region

#Region "Menus and buttons"

    ''' <summary>The context and main menu commands.</summary>
    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is ContextCopyItem Then
            SpreadsheetNative.GridCopy(ActiveSheet)
        ElseIf sender Is ContextPasteItem Then
            SpreadsheetNative.GridPaste(ActiveSheet)
            StoreBlock(0, 0, ActiveSheet.RowCount, ActiveSheet.ColumnCount)
        ElseIf sender Is ContextClearItem Then
            Dim range = SpreadsheetNative.GetWorkRange(ActiveSheet)
            SpreadsheetNative.ClearGridRange(ActiveSheet, range)
            StoreBlock(range.Row, range.Column, range.RowCount, range.ColumnCount)
        ElseIf sender Is ContextInsertItem OrElse sender Is ContextDeleteItem Then
            ' Rows and columns are added or removed through the Add Rows/Columns dialog.
            AddRowsCols()
        ElseIf sender Is ContextFormatItem Then
            DefineVariableNames()
        ElseIf sender Is ContextSortItem OrElse sender Is SortMenuItem Then
            SortByActiveColumn()
        ElseIf sender Is FindMenuItem Then
            FindValue()
        ElseIf sender Is NewFileItem Then
            SpreadsheetNative.GridClearAll(ActiveSheet)
            _sheetData.CellValues = Nothing
            _sheetData.ValueRowCount = 0
            _sheetData.ValueColumnCount = 0
        ElseIf sender Is Menu_Help_Done Then
            Close()
        ElseIf TypeOf sender Is ToolStripItem AndAlso sender IsNot FileMenuItem Then
            ' The support entries open their help topics.
            WindowMessenger.SendText(DirectCast(sender, ToolStripItem).Name, 0)
        End If
    End Sub

    ''' <summary>About shows the About window; the documentation entries open the help.</summary>
    Private Sub HelpMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is Menu_Help_About Then
            Using about As New AboutFrm
                about.ShowDialog(Me)
            End Using
        Else
            Dim topic As String = "Spreadsheet"
            If sender Is Menu_Help_Support_Bulletins Then topic = Menu_Help_Support_Bulletins.Name
            WindowMessenger.SendText(topic, 0)
        End If
    End Sub

    ''' <summary>The window's information: the size of the grid and of the data it holds.</summary>
    Private Sub Menu_Help_Support_DevInfo_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim info As New InformationFrm
        info.ShowMessage(Text, CStr(ActiveSheet.NonEmptyRowCount) & " x " & CStr(ActiveSheet.NonEmptyColumnCount), Nothing, Left, Top, Me)
    End Sub

    ''' <summary>The second header button sets the variable names.</summary>
    Private Sub SecondButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        DefineVariableNames()
    End Sub

    ''' <summary>Sorts the used rows ascending by the active column; empty cells go last.</summary>
    Private Sub SortByActiveColumn()
        Dim rows As Integer = ActiveSheet.NonEmptyRowCount
        Dim cols As Integer = ActiveSheet.NonEmptyColumnCount
        Dim key As Integer = Math.Max(0, ActiveSheet.ActiveColumnIndex)
        If rows < 2 OrElse cols = 0 Then Exit Sub
        Dim table As New List(Of Object())
        For r As Integer = 0 To rows - 1
            Dim line(cols - 1) As Object
            For c As Integer = 0 To cols - 1
                line(c) = ActiveSheet.GetValue(r, c)
            Next
            table.Add(line)
        Next
        Dim ordered = table.OrderBy(Function(l) If(key < l.Length AndAlso l(key) IsNot Nothing, 0, 1)) _
                           .ThenBy(Function(l) If(key < l.Length AndAlso IsNumeric(l(key)), CDbl(l(key)), Double.MaxValue)) _
                           .ThenBy(Function(l) If(key < l.Length AndAlso l(key) IsNot Nothing, CStr(l(key)), ""), StringComparer.CurrentCultureIgnoreCase).ToList()
        For r As Integer = 0 To rows - 1
            For c As Integer = 0 To cols - 1
                ActiveSheet.SetValue(r, c, ordered(r)(c))
            Next
        Next
        StoreBlock(0, 0, rows, cols)
    End Sub

    ''' <summary>Asks for a text and makes the next cell (after the active one) that contains it active.</summary>
    Private Sub FindValue()
        Dim wanted As String = InputBox("", Text)
        If String.IsNullOrEmpty(wanted) Then Exit Sub
        Dim rows As Integer = ActiveSheet.NonEmptyRowCount
        Dim cols As Integer = ActiveSheet.NonEmptyColumnCount
        Dim start As Integer = ActiveSheet.ActiveRowIndex * Math.Max(cols, 1) + ActiveSheet.ActiveColumnIndex + 1
        For k As Integer = 0 To rows * cols - 1
            Dim p As Integer = (start + k) Mod Math.Max(rows * cols, 1)
            Dim r As Integer = p \ cols, c As Integer = p Mod cols
            Dim v As Object = ActiveSheet.GetValue(r, c)
            If v IsNot Nothing AndAlso CStr(v).IndexOf(wanted, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                ActiveSheet.ActiveRowIndex = r
                ActiveSheet.ActiveColumnIndex = c
                ActiveSheet.Models.Selection.ClearSelection()
                Exit Sub
            End If
        Next
    End Sub

#End Region

    ''' <summary>Stores the whole grid in SheetData, so a save or export reads what the grid shows.</summary>
    Friend Sub CommitEdits()
        StoreBlock(0, 0, ActiveSheet.RowCount, ActiveSheet.ColumnCount)
    End Sub

End Class
