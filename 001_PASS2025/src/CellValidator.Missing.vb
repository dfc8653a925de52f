Partial Module CellValidator

    ''' <summary>
    ''' Resolves a name to its column number in the form's sheet: the first column whose label
    ''' matches it without case; 0 when none does (ReadCellInteger then raises its error).
    ''' </summary>
    Private Function FindColumnNumber(ByVal name As String, ByVal form As PASS_2025.SpreadsheetFrm) As Integer
        If form Is Nothing Then Return 0
        Dim sheet As SheetData = form._sheetData
        If sheet Is Nothing OrElse sheet.UpperLabels Is Nothing Then Return 0
        For i As Integer = 1 To Math.Min(sheet.ColumnCount, UBound(sheet.UpperLabels))
            If sheet.UpperLabels(i) = UCase(Trim(name)) Then Return i
        Next
        Return 0
    End Function

End Module
