''' <summary>
''' The variable-name dialog's constructor and the write-back of the names, which the spreadsheet
''' window and AcceptCode call but no piece wrote. It renames the grid's active column.
''' </summary>
Partial Public Class SpreadVarNameFrm

    ''' <summary>Opens on the active column of the sheet (1-based), with its current name.</summary>
    Friend Sub New(ByVal sheet As SpreadsheetFrm)
        InitializeComponent()
        SpreadSheet = sheet
        ColNum = Math.Max(0, sheet.ActiveSheet.ActiveColumnIndex) + 1
        If sheet._sheetData.ColumnLabels Is Nothing OrElse UBound(sheet._sheetData.ColumnLabels) < ColNum Then ReDim Preserve sheet._sheetData.ColumnLabels(Math.Max(ColNum, sheet._sheetData.ColumnCount))
        ' VarNames is the sheet's own label array, so AcceptCode's change is stored in SheetData.
        VarNames = sheet._sheetData.ColumnLabels
        NameTextBox.Text = VarNames(ColNum)
        InitTextBoxName()
    End Sub

    ''' <summary>Shows the accepted name in the column header and keeps its upper-case copy.</summary>
    Private Sub UpdateSpreadsheetNames()
        With SpreadSheet._sheetData
            If .UpperLabels IsNot Nothing AndAlso UBound(.UpperLabels) >= ColNum Then .UpperLabels(ColNum) = UCase(VarNames(ColNum))
        End With
        SpreadSheet.ActiveSheet.Columns(ColNum - 1).Label = VarNames(ColNum)
    End Sub

End Class
