Partial Module CellValidator
    ''' <summary>
    ''' Numeric cell text is converted directly, and other text is resolved through FindColumnNumber. CInt
    ''' rounds fractions half to even. A result of 0 raises an error whose description includes the
    ''' cell text.
    ''' </summary>
    Public Function ReadCellInteger(ByRef form As PASS_2025.SpreadsheetFrm) As Integer
        Dim modelNumber, kind As Integer
        Dim cellText As String

        cellText = PanelDataHelper.GetDisplayString(GlobalState.AppSettings.aibx(GlobalState.AppSettings.aibe).Cells(ConstantTable2.ConstantHashValue(2)))
        If (IsNumeric(cellText)) Then
            kind = 0
        Else
            kind = 1
        End If
        If kind = 0 Then
            modelNumber = CInt(cellText)
        Else
            modelNumber = CInt(FindColumnNumber(cellText, form))
        End If
        If modelNumber = 0 Then
            Err.Description = StringTable.GetString(2485533) & cellText
            Err.Raise(ConstantTable2.ConstantHashValue(766))
        End If
        ReadCellInteger = modelNumber
    End Function
End Module
