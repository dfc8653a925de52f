Imports FarPoint.Win.Spread

''' <summary>
''' The names the procedure and calculator files give the module's sheet reads, and the small sheet
''' set-ups the dialogs with their own grids call. Row and column numbers are the module's 1-based
''' ones (see GetCellValue).
''' </summary>
Partial Friend Module SpreadsheetNative

    ''' <summary>
    ''' Default size of a new main workspace. SpreadsheetFrm passes the two in the order (columns,
    ''' rows) to SheetData's New(rows, columns), so both are given the same size and the order does
    ''' not matter.
    ''' </summary>
    Friend ReadOnly Property SheetColumnCount As Integer
        Get
            Return 100
        End Get
    End Property

    Friend ReadOnly Property SheetRowCount As Integer
        Get
            Return 100
        End Get
    End Property

#Region "Reading one cell of a workspace column"

    ''' <summary>
    ''' The value in row cell.Row of column cell.VarNo of the workspace (Nothing when the form is
    ''' missing or the cell lies outside the grid).
    ''' </summary>
    Public Function ReadWorkspaceCell(ByVal cell As SpreadFormats.ValueType, ByVal sheetForm As PASS_2025.SpreadsheetFrm) As Object
        If sheetForm Is Nothing Then Return Nothing
        Dim sheet As SheetView = sheetForm.ActiveSheet
        If sheet Is Nothing Then Return Nothing
        If cell.Row < 1 OrElse cell.VarNo < 1 OrElse cell.Row > sheet.RowCount OrElse cell.VarNo > sheet.ColumnCount Then Return Nothing
        Return GetCellValue(sheet, cell.Row, cell.VarNo)
    End Function

    Public Function Value_From_R1C1(ByVal cell As SpreadFormats.ValueType, ByVal sheetForm As PASS_2025.SpreadsheetFrm) As Object
        Return ReadWorkspaceCell(cell, sheetForm)
    End Function

    Public Function GetValue(ByVal cell As SpreadFormats.ValueType, ByVal sheetForm As PASS_2025.SpreadsheetFrm) As Object
        Return ReadWorkspaceCell(cell, sheetForm)
    End Function

    ''' <summary>
    ''' Like ReadWorkspaceCell, but an empty or non-numeric cell gives ConstantKeyValue(9), the value the caller
    ''' treats as missing.
    ''' </summary>
    Public Function VariableValue3(ByVal cell As SpreadFormats.ValueType, ByVal sheetForm As PASS_2025.SpreadsheetFrm) As Object
        Dim value As Object = ReadWorkspaceCell(cell, sheetForm)
        If value Is Nothing OrElse Not IsNumeric(value) Then Return ConstantTable2.ConstantKeyValue(9)
        Return CDbl(value)
    End Function

#End Region

#Region "Length of a workspace column"

    ''' <summary>
    ''' The number of values in column (1-based): the row number of its last non-empty cell, so
    ''' gaps inside the column count as rows (the readers treat them as missing).
    ''' </summary>
    Public Function WorkspaceColumnLength(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        If sheetForm Is Nothing Then Return 0
        Dim sheet As SheetView = sheetForm.ActiveSheet
        If sheet Is Nothing OrElse column < 1 OrElse column > sheet.ColumnCount Then Return 0
        For row As Integer = sheet.RowCount To 1 Step -1
            Dim value As Object = GetCellValue(sheet, row, column)
            If value IsNot Nothing AndAlso Len(Trim(CStr(value))) > 0 Then Return row
        Next
        Return 0
    End Function

    Public Function GetColumnLength(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        Return WorkspaceColumnLength(sheetForm, column)
    End Function

    Public Function CountColumnValues(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        Return WorkspaceColumnLength(sheetForm, column)
    End Function

    Public Function GetRowCount(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        Return WorkspaceColumnLength(sheetForm, column)
    End Function

    Public Function GetNumDataFromCol(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        Return WorkspaceColumnLength(sheetForm, column)
    End Function

    Public Function GetColumnValueCount(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        Return WorkspaceColumnLength(sheetForm, column)
    End Function

    Public Function NumberOfElements(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Double) As Integer
        Return WorkspaceColumnLength(sheetForm, CInt(column))
    End Function

#End Region

#Region "Windows and dialog grids"

    ''' <summary>
    ''' Brings the panel's data workspace to the front, with caption as its title when one is given
    ''' (the Tools, Spreadsheet menu item passes the procedure's caption; a calculation that finds no
    ''' data passes an empty one so the user can enter it).
    ''' </summary>
    Public Sub ShowWorkspace(ByVal panel As PASS_2025.PanelFrm, ByVal caption As String)
        If panel Is Nothing Then Return
        Dim sheetForm As PASS_2025.SpreadsheetFrm = panel.ColumnDataSheet
        If sheetForm Is Nothing OrElse sheetForm.IsDisposed Then Return
        If Len(caption) > 0 Then sheetForm.Text = caption
        If Not sheetForm.Visible Then sheetForm.Show()
        If sheetForm.WindowState = FormWindowState.Minimized Then sheetForm.WindowState = FormWindowState.Normal
        sheetForm.BringToFront()
    End Sub

    ''' <summary>Puts the active cell on the first cell.</summary>
    Public Sub InitSheetFocus(ByVal sheet As SheetView)
        If sheet Is Nothing Then Return
        sheet.ActiveRowIndex = 0
        sheet.ActiveColumnIndex = 0
    End Sub

    ''' <summary>Empties every cell of the sheet; its size and styles stay.</summary>
    Public Sub Clear_Worksheet(ByVal sheet As SheetView)
        If sheet Is Nothing Then Return
        For row As Integer = 0 To sheet.RowCount - 1
            For column As Integer = 0 To sheet.ColumnCount - 1
                sheet.SetValue(row, column, Nothing)
            Next
        Next
    End Sub

    ''' <summary>Writes text into the cell at row, column (0-based, as the dialog grids count).</summary>
    Public Sub AddTextToCell(ByVal sheet As SheetView, ByVal row As Integer, ByVal column As Integer, ByVal text As String)
        If sheet Is Nothing OrElse row < 0 OrElse column < 0 Then Return
        If row >= sheet.RowCount Then sheet.RowCount = row + 1
        If column >= sheet.ColumnCount Then sheet.ColumnCount = column + 1
        sheet.SetValue(row, column, text)
    End Sub

    ''' <summary>
    ''' The settings the input grids share after their own set-up: numbered headers, right-aligned
    ''' cells, and the active cell on the first cell.
    ''' </summary>
    Public Sub ApplySheetSettings(ByVal sheet As SheetView)
        If sheet Is Nothing Then Return
        sheet.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Right
        InitSheetFocus(sheet)
    End Sub

    Public Sub ApplySheetStyle(ByVal sheet As SheetView)
        ApplySheetSettings(sheet)
    End Sub

    ''' <summary>
    ''' Checks a new name for column columnNumber: an empty name gets the default label, and a name
    ''' another of the first columnCount columns already has (compared in upper case, as in
    ''' upperLabels) gets the lowest number appended that makes it unique.
    ''' </summary>
    Public Function CheckVariableInput(ByVal name As String, ByVal columnNumber As Integer, ByVal upperLabels() As String, ByVal columnCount As Integer) As String
        Dim baseName As String = Trim(name)
        If Len(baseName) = 0 Then baseName = StringTable.GetString(2620886) & CStr(columnNumber)
        Dim candidate As String = baseName
        Dim suffix As Integer = 1
        Do While LabelTaken(candidate, columnNumber, upperLabels, columnCount)
            suffix += 1
            candidate = baseName & CStr(suffix)
        Loop
        Return candidate
    End Function

    Private Function LabelTaken(ByVal label As String, ByVal columnNumber As Integer, ByVal upperLabels() As String, ByVal columnCount As Integer) As Boolean
        If upperLabels Is Nothing Then Return False
        Dim upper As String = UCase(label)
        For i As Integer = 1 To Math.Min(columnCount, UBound(upperLabels))
            If i <> columnNumber AndAlso upperLabels(i) = upper Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The number of the sheet's columns whose label is that of column column (compared in upper
    ''' case, column itself included); 0 for a column outside the sheet.
    ''' </summary>
    Public Function CountDuplicateColumns(ByVal sheetForm As PASS_2025.SpreadsheetFrm, ByVal column As Integer) As Integer
        If sheetForm Is Nothing Then Return 0
        Dim sheet As SheetData = sheetForm._sheetData
        If sheet Is Nothing OrElse sheet.UpperLabels Is Nothing OrElse column < 1 OrElse column > Math.Min(sheet.ColumnCount, UBound(sheet.UpperLabels)) Then Return 0
        Dim count As Integer = 0
        For i As Integer = 1 To Math.Min(sheet.ColumnCount, UBound(sheet.UpperLabels))
            If sheet.UpperLabels(i) = sheet.UpperLabels(column) Then count += 1
        Next
        Return count
    End Function

#End Region

End Module
