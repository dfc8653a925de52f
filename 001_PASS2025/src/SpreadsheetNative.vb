' Declares the entry points of a native statistics DLL and supplies helpers that read, write,
' label, size and export cells on the spreadsheet form's active sheet. The cell helpers take the
' sheet form's row and column numbers and shift them by a constant before touching the grid. They
' also keep the form's SheetData counts and label arrays in step with the grid, so both views
' describe the same sheet. Writing past the current edge first grows the sheet through InsertRows
' or InsertColumns. BuildExportText turns a SheetData into one delimited text block.
Imports FarPoint.Win.Spread

Partial Friend Module SpreadsheetNative
#Region "Declares for calling Dyna DLL"
    ' Listed below are declarations of the DLL API calls available.

    '------------------------------------------------- File Open Functions -----------------------------------------------

    Declare Function OpenEnvironment Lib "STATRN32.dll" Alias "ST_OpenEnvironment" () As Integer

    ''' <summary>
    ''' Each declaration binds a friendly name to the DLL export named in its Alias. With no Ansi,
    ''' Unicode or Auto modifier, Visual Basic marshals the String parameters as ANSI.
    ''' </summary>
    Declare Sub CloseEnvironment Lib "STATRN32.dll" Alias "ST_CloseEnvironment" (ByVal envId As Integer)

    Declare Function DBSetParm Lib "STATRN32.dll" Alias "ST_DBSetParm" _
         (ByVal envId As Integer, ByVal parmId As Integer, ByVal lowERR As Integer, ByVal txt As String) As Integer

    Declare Function AddUserVar Lib "STATRN32.dll" Alias "ST_AddUserVar" _
           (ByVal fileId As Integer, ByVal varNo As Integer, ByVal varName As String, ByVal varDataType As Integer, ByVal varLen As Integer, ByVal varDecs As Integer) As Integer

    Declare Function CloseFiles Lib "STATRN32.dll" Alias "ST_CloseFiles" (ByVal mode As Integer) As Integer

    Declare Function CopyErrorMsg Lib "STATRN32.dll" Alias "ST_CopyErrorMsg" (ByVal mode As Integer, ByVal errorMsg As String) As Integer

    Declare Function CopyVarDataStr Lib "STATRN32.dll" Alias "ST_CopyVarDataStr" (ByVal fileNo As Integer, ByVal varNo As Integer, ByVal varData As String) As Integer

    Declare Function CopyVarName Lib "STATRN32.dll" Alias "ST_CopyVarName" (ByVal fileNo As Integer, ByVal varNo As Integer, ByVal varName As String) As Integer

    Declare Function GetWksStartRow Lib "STATRN32.dll" Alias "ST_GetWksStartRow" (ByVal extFileNo As Integer) As Integer

    Declare Function InitUserDict Lib "STATRN32.dll" Alias "ST_InitUserDict" (ByVal dictFileNo As Integer, ByVal numVars As Integer) As Integer

    Declare Function OpenInputFile Lib "STATRN32.dll" Alias "ST_OpenInputFile" (ByVal inFileNo As Integer, ByVal fileType As Integer, ByVal fFormat As String) As Integer

    Declare Function OpenOutFile Lib "STATRN32.dll" Alias "ST_OpenOutFile" (ByVal outFileNo As Integer, ByVal fileType As Integer, ByVal fFormat As String) As Integer

    Declare Function ReadDict Lib "STATRN32.dll" Alias "ST_ReadDict" (ByVal dictFileNo As Integer) As Integer

    Declare Function ReadRecord Lib "STATRN32.dll" Alias "ST_ReadRecord" (ByVal fileNo As Integer) As Integer

    Declare Function SetVarSelect Lib "STATRN32.dll" Alias "ST_SetVarSelect" (ByVal extVarNo As Integer, ByVal inFileNo As Integer, ByVal outFileNo As Integer) As Integer

    Declare Function SetWksPage Lib "STATRN32.dll" Alias "ST_SetWksPage" (ByVal extFileNo As Integer, ByVal wksPageNo As Integer) As Integer

    Declare Function WriteRecord Lib "STATRN32.dll" Alias "ST_WriteRecord" (ByVal outFileNo As Integer) As Integer

    '*****************************************************************************************************************************
    '    The following functions allow the user to access the values in the declared variables.
    '*****************************************************************************************************************************
    Declare Sub InitReadOnly Lib "STATRN32.dll" Alias "ST_InitReadOnly" (ByVal fileNo As Integer)

    Declare Sub SetVarAnyFromStr Lib "STATRN32.dll" Alias "ST_SetVarAnyFromStr" (ByVal fileNo As Integer, ByVal varNo As Integer, ByVal varValueStr As String)

    Declare Sub SetVarMissing Lib "STATRN32.dll" Alias "ST_SetVarMissing" (ByVal fileNo As Integer, ByVal varNo As Integer)

    Declare Sub SetWksMinStrWidth Lib "STATRN32.dll" Alias "ST_SetWksMinStrWidth" (ByVal fileNo As Integer, ByVal minwidth As Integer)

    Declare Sub SetWksRetNullRows Lib "STATRN32.dll" Alias "ST_SetWksRetNullRows" (ByVal fileNo As Integer, ByVal retNulls As Integer)

    Declare Sub SetWksUseNullCol Lib "STATRN32.dll" Alias "ST_SetWksUseNullCol" (ByVal fileNo As Integer, ByVal useNullCol As Integer)

    Declare Sub UseGFormat Lib "STATRN32.dll" Alias "ST_UseGFormat" (ByVal envId As Integer, ByVal parmId As Integer)

    Declare Sub SetWksReadMode Lib "STATRN32.dll" Alias "ST_SetWksReadMode" (ByVal fileNo As Integer, ByVal readMode As Integer)

    Declare Sub SetDictVarToString Lib "STATRN32.dll" Alias "ST_SetDictVarToString" (ByVal extFileNo As Integer, ByVal varDict As Integer, ByVal extVarRec As Integer)
#End Region

#Region "Custom Subs and Functions"
    Public ColumnCount As Integer
    Public RowCount As Integer
    Public CurrentRow As Integer
    Public CurrentColumn As Integer
    Public CurrentSheet As SheetData

    ''' <summary>
    ''' Binds one keystroke to a ClipboardUndoAction through a shared action name. The input map
    ''' entry and the action map entry must use the identical string, or the keystroke triggers
    ''' nothing. SpreadSheetHelpers.ApplyKeyMaps then hands both maps back to the control.
    ''' </summary>
    Friend Sub ConfigureSpreadKeys(ByVal spread As FarPoint.Win.Spread.FpSpread)
        Dim actionMap As FarPoint.Win.Spread.ActionMap
        Dim inputMap As New FarPoint.Win.Spread.InputMap
        ' The map fetched here replaces the InputMap created on the line above, so keys already
        ' mapped for this mode are kept and extended rather than rebuilt.
        inputMap = spread.GetInputMap(CType(ConstantTable2.ConstantHashValue(0), FarPoint.Win.Spread.InputMapMode))
        actionMap = spread.GetActionMap()
        inputMap.Put(New FarPoint.Win.Spread.Keystroke(CType(ConstantTable2.ConstantHashValue(109), Keys), CType(ConstantTable2.ConstantHashValue(0), Keys)), StringTable.GetString(2597880))
        actionMap.Put(StringTable.GetString(2597880), New ClipboardUndoAction)
        SpreadSheetHelpers.ApplyKeyMaps(spread, inputMap, actionMap)
    End Sub

    ''' <summary>
    ''' Converts the caller's row and column numbering to the grid's own indexes by subtracting the
    ''' same constant from each, then reads the raw value with no formatting.
    ''' </summary>
    Public Function GetCellValue(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal column As Integer) As Object
        'This function returns the value in any cell in a spreadsheet
        Return sheet.GetValue(row - ConstantTable2.ConstantHashValue(1), column - ConstantTable2.ConstantHashValue(1))
    End Function

    Public Sub LoadFactorVariables(ByRef selection As Object, ByRef factorCount As Integer, ByRef factors As PassStructures.FactorType(), ByVal sheetForm As PASS_2025.SpreadsheetFrm)
        'This procedure fills the factor arrays for N-Way Freq Tables.
        Dim parsedCount As Integer
        Dim columnNumbers(ConstantTable2.ConstantHashValue(1) - 1) As Integer
        ' factors is sized from the factorCount passed in, before ParseRanges runs. The loop below
        ' then indexes both factors and columnNumbers up to factorCount, so it relies on
        ' ParseRanges leaving each array with at least that many entries.
        ReDim factors(factorCount + ConstantTable2.ConstantHashValue(1) - 1)
        parsedCount = ConstantTable2.ConstantHashValue(0)
        PageRangeParser.ParseRanges(parsedCount, selection, factorCount, columnNumbers, sheetForm)
        ' If no factor was parsed, the entries stay at their defaults and no names are looked up.
        If factorCount <= ConstantTable2.ConstantHashValue(0) Then Exit Sub
        For x As Integer = ConstantTable2.ConstantHashValue(1) To factorCount Step ConstantTable2.ConstantHashValue(1)
            factors(x).Var.VarNo = columnNumbers(x)
            ' Each factor's name comes from SheetData's label array rather than the grid header,
            ' via GetColumnLabel.
            factors(x).VarName = GetColumnLabel(factors(x).Var.VarNo, sheetForm)
        Next
    End Sub

    ''' <summary>
    ''' Reads the label from the form's SheetData, not from the grid. Only the upper bound is
    ''' checked: a column beyond ColumnCount yields an empty string, while callers must keep column
    ''' at or above the array's lowest used index.
    ''' </summary>
    Public Function GetColumnLabel(ByVal column As Integer, ByRef sheetForm As PASS_2025.SpreadsheetFrm) As String
        'This function returns the variable name from the data dictionary for a given column#
        Dim sheet As SheetData
        sheet = sheetForm._sheetData
        If column <= sheet.ColumnCount Then
            Return sheet.ColumnLabels(column)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Forwards to WriteCellValue using the spreadsheet form held in FormRegistry.AppState, so
    ''' callers don't need a form reference.
    ''' </summary>
    Friend Sub SetCellValue(ByRef value As Object, ByVal row As Integer, ByVal column As Integer, Optional ByVal formatValue As Boolean = True)
        'This procedure sets the value in any cell in a spreadsheet
        WriteCellValue(value, row, column, FormRegistry.AppState.SpreadsheetForm, formatValue)
    End Sub

    ''' <summary>
    ''' A row or column equal to the zero constant is ignored silently, and nothing is written. Past
    ''' the right or bottom edge, the sheet grows by one fixed-size block appended after the last
    ''' row or column, then the value is written. Only one block is added per call, however far the
    ''' target lies beyond the edge.
    ''' </summary>
    Friend Sub WriteCellValue(ByRef value As Object, ByVal row As Integer, ByVal column As Integer, ByVal sheetForm As PASS_2025.SpreadsheetFrm, Optional ByVal formatValue As Boolean = True)
        'This procedure sets the value in any cell in a spreadsheet
        If Not (row = ConstantTable2.ConstantHashValue(0) Or column = ConstantTable2.ConstantHashValue(0)) Then
            If row > sheetForm._sheetData.RowCount Then InsertRows(sheetForm._sheetData.RowCount + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(149), sheetForm)
            If column > sheetForm._sheetData.ColumnCount Then InsertColumns(sheetForm._sheetData.ColumnCount + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4), sheetForm)
            ' With formatValue set, the value passes through SpreadSheetHelpers.FormatCellValue
            ' before reaching the grid; otherwise it is stored exactly as given.
            If formatValue Then
                SetSheetValue(sheetForm.ActiveSheet, row, column, SpreadSheetHelpers.FormatCellValue(value, ConstantTable2.ConstantHashValue(0)))
            Else
                SetSheetValue(sheetForm.ActiveSheet, row, column, value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grows the columns when needed, trims the label and optionally makes it unique through
    ''' CheckVariableInput. It then writes the result to three places: the grid header, at the
    ''' shifted index, and both SheetData label arrays, at the unshifted index.
    ''' </summary>
    Public Sub SetColumnLabel(ByRef column As Integer, ByRef sheetForm As PASS_2025.SpreadsheetFrm, ByRef label As String, Optional ByRef makeUnique As Boolean = True)
        'This procedure sets the label of a main workspace spreadsheet column and makes changes to the data dictionary BaseVariableNames array
        If column > sheetForm._sheetData.ColumnCount Then InsertColumns(sheetForm._sheetData.ColumnCount + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4), sheetForm)
        Dim newLabel As String
        newLabel = Trim(label)
        If makeUnique Then
            ' The uniqueness check runs against UpperLabels before this column's own entries are
            ' overwritten, so the old label for this column is still present during the check.
            newLabel = CheckVariableInput(newLabel, column, sheetForm._sheetData.UpperLabels, sheetForm._sheetData.ColumnCount)
        End If
        sheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1)).Label = newLabel
        sheetForm._sheetData.ColumnLabels(column) = newLabel
        ' UpperLabels is updated together with ColumnLabels so later uniqueness checks compare
        ' against the current names.
        sheetForm._sheetData.UpperLabels(column) = UCase(newLabel)
    End Sub

    ''' <summary>
    ''' Shows the duplicate-column prompt only when errorCode is positive and CountDuplicateColumns
    ''' returns more than the constant threshold. Otherwise it returns the default MsgBoxResult,
    ''' which is zero and matches no button, because MsgBoxResult.Ok starts at 1.
    ''' </summary>
    Public Function ShowErrorDialog(ByRef errorCode As Integer, ByRef count As Integer, _
        ByRef columnName As String) As MsgBoxResult
        Dim result As MsgBoxResult
        If errorCode > ConstantTable2.ConstantHashValue(0) Then
            If CountDuplicateColumns(FormRegistry.AppState.SpreadsheetForm, errorCode) > ConstantTable2.ConstantHashValue(1) Then
                result = LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2595596) & columnName & StringTable.GetString(2595703), CType(ConstantTable2.ConstantHashValue(7), MsgBoxStyle), StringTable.GetString(2595743))
            End If
        End If
        Return result
    End Function
#End Region

#Region "Utility Functions for Stat Processing"

    ''' <summary>
    ''' Asks the FarPoint sheet for its own non-empty row count. This reflects cells that actually
    ''' hold data, independent of SheetData.RowCount, which also counts empty rows that were added.
    ''' </summary>
    Public Function GetNonEmptyRowCount(ByRef sheetForm As PASS_2025.SpreadsheetFrm) As Integer
        Return sheetForm.ActiveSheet.NonEmptyRowCount
    End Function

    Public Function GetNonEmptyColumnCount(ByRef sheetForm As PASS_2025.SpreadsheetFrm) As Integer
        'This function returns the value for the highest occurring main workspace column #
        Return sheetForm.ActiveSheet.NonEmptyColumnCount
    End Function

    ''' <summary>
    ''' Adds count rows at the shifted index, then raises SheetData.RowCount before resizing the row
    ''' header. The order matters because MeasureTextWidth sizes the header from the digits of
    ''' RowCount. For example, growing from 99 rows to 199 rows changes the text from two digits to
    ''' three, so the header widens.
    ''' </summary>
    Public Sub InsertRows(ByVal firstRow As Integer, ByVal count As Integer, _
                     ByRef sheetForm As PASS_2025.SpreadsheetFrm)
        'This procedure adds new rows in the main workspace
        Dim rowIndex As Integer
        rowIndex = firstRow - ConstantTable2.ConstantHashValue(1)

        With sheetForm
            .ActiveSheet.AddRows(rowIndex, count)
            ._sheetData.RowCount += count
            .ActiveSheet.RowHeader.Columns(ConstantTable2.ConstantHashValue(0)).Width = MeasureTextWidth(sheetForm)
        End With

    End Sub

    ''' <summary>
    ''' Measures the text of RowCount in the spread control's font and adds a padding constant. CInt
    ''' rounds the sum to a whole number.
    ''' </summary>
    Friend Function MeasureTextWidth(ByRef sheetForm As PASS_2025.SpreadsheetFrm) As Single
        'This function returns the width of the row header column
        Dim width As Single
        Dim rowText As String
        rowText = CStr(sheetForm._sheetData.RowCount)

        Try
            ' The Using block disposes the Graphics even when MeasureString fails.
            Using g As System.Drawing.Graphics = sheetForm.CreateGraphics()
                width = CInt(g.MeasureString(rowText, sheetForm.SpreadControl.Font).Width + ConstantTable2.ConstantFloatValue(29))
            End Using
        Catch ex As Exception
            ' If creating or using the Graphics throws, for any exception, the width falls back to
            ' a scaled estimate: a base constant plus a fixed amount per digit of the row count.
            width = MeasureHelper.ScaleWidth(ConstantTable2.ConstantHashValue(88) + ConstantTable2.ConstantHashValue(6) * Len(rowText), ConstantTable2.ConstantHashValue(0))
        End Try
        Return width
    End Function

    ''' <summary>
    ''' Works on the active sheet of the form held in FormRegistry.AppState. The width becomes the
    ''' column's preferred width plus scaled padding, passed together with the sheet's default
    ''' column width to NumericHelpers.MaxFloatRef.
    ''' </summary>
    Public Sub AutoFitColumn(ByVal column As Integer, ByRef sheetForm As PASS_2025.SpreadsheetFrm)
        'This function sets the width of the specified column to be readable (no data is cut off)
        With FormRegistry.AppState.SpreadsheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1))
            Dim preferredWidth As Single = .GetPreferredWidth() + MeasureHelper.ScaleWidth(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0))
            .Width = NumericHelpers.MaxFloatRef(preferredWidth, FormRegistry.AppState.SpreadsheetForm.ActiveSheet.Columns.Default.Width)
        End With
    End Sub

    ''' <summary>
    ''' Sets the display cell type and the editor separately, so a column can show one format while
    ''' editing through another. typeCode 0 gives a general-format display with a numeric text
    ''' editor. The second case gives a replace-text display built for this column with a
    ''' limited-text editor. Any other code leaves the column unchanged.
    ''' </summary>
    Public Sub SetColumnType(ByVal column As Integer, ByVal typeCode As Integer, ByRef sheetForm As PASS_2025.SpreadsheetFrm)
        Select Case typeCode
            Case 0
                Dim generalType As New SpreadFormats.GeneralFormatCellType(StringTable.GetString(2593655))
                sheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1)).CellType = generalType
                sheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1)).Editor = New SpreadFormats.NumericTextCellType
            Case ConstantTable2.ConstantHashValue(1)
                Dim replaceType As New SpreadFormats.ReplaceTextCellType(column)
                sheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1)).CellType = replaceType
                sheetForm.ActiveSheet.Columns(column - ConstantTable2.ConstantHashValue(1)).Editor = New SpreadFormats.LimitedTextCellType
        End Select
    End Sub

    ''' <summary>
    ''' Brings the spreadsheet form to the front and then pumps the message queue, so pending
    ''' repaints and input are handled during long work. Event handlers can run re-entrantly inside
    ''' this call.
    ''' </summary>
    Public Sub ProcessEvents()
        WindowHelpers.ShowAndActivate(FormRegistry.AppState.SpreadsheetForm)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes, in order, these pieces: the value row count, the value column count, the delimited
    ''' labels, every cell value, the width-pair count, the id/width pairs, and one of two closing
    ''' strings chosen by ExportWithLabels. Each piece is followed by a line break except the
    ''' closing string. With zero value rows or columns, the counts and line breaks are still
    ''' written and the loops add nothing.
    ''' </summary>
    Friend Function BuildExportText(ByRef sheet As SheetData) As String
        Dim text As String
        Dim lineBreak As String = StringTable.GetString(2593705)
        Dim delimiter As String
        With sheet
            delimiter = StringTable.GetString(2593707)
            text = CStr(.ValueRowCount) & lineBreak
            text &= CStr(.ValueColumnCount) & lineBreak
            For i As Integer = ConstantTable2.ConstantHashValue(1) To .ValueColumnCount Step ConstantTable2.ConstantHashValue(1)
                text &= .ColumnLabels(i) & If(i < .ValueColumnCount, delimiter, "")
            Next
            text &= lineBreak
            For k As Integer = ConstantTable2.ConstantHashValue(1) To .ValueRowCount Step ConstantTable2.ConstantHashValue(1)
                For n As Integer = ConstantTable2.ConstantHashValue(1) To .ValueColumnCount Step ConstantTable2.ConstantHashValue(1)
                    ' Cells are written row by row as one continuous delimited run, with a
                    ' delimiter after every value except the last, so row boundaries are not
                    ' marked. With 2 rows and 2 columns, cells (1,1), (1,2) and (2,1) each get a
                    ' delimiter and (2,2) does not. A Nothing cell concatenates as an empty
                    ' string.
                    text &= .CellValues(k, n) & If(k < .ValueRowCount Or n < .ValueColumnCount, delimiter, "")
                Next
            Next
            text &= lineBreak
            text &= CStr(.WidthCount) & lineBreak
            For x As Integer = ConstantTable2.ConstantHashValue(1) To .WidthCount Step ConstantTable2.ConstantHashValue(1)
                ' Each width entry is written as its column id, a delimiter, then the width, and
                ' entries are separated by the delimiter. The reader therefore sees a flat list of
                ' alternating ids and widths.
                text &= CStr(.ColumnIds(x)) & delimiter
                text &= CStr(.ColumnWidths(x)) & If(x < .WidthCount, delimiter, "")
            Next
            text &= lineBreak
            ' The final marker tells the reader whether the export was made with labels. The same
            ' two strings must be recognized on import.
            If .ExportWithLabels Then
                text &= StringTable.GetString(2593770)
            Else
                text &= StringTable.GetString(2593772)
            End If
        End With
        Return text
    End Function

#End Region

End Module
