' Runs a two-step check on the wrapped spreadsheet form. BuildValidationReport produces a report
' and a cancel flag, and ApplyValidation runs on that report only when nothing was cancelled. A
' confirmation message box appears only if ApplyValidation reports that the result was applied.
Partial Friend NotInheritable Class SheetValidator
    Private _sheetForm As PASS_2025.SpreadsheetFrm

    Public Sub New(ByRef sheetForm As PASS_2025.SpreadsheetFrm)
        _sheetForm = sheetForm
    End Sub

    Friend Sub ValidateAndReport()
        Dim report As String
        Dim cancelled As Boolean
        BuildValidationReport(report, cancelled)
        Dim applied As Boolean
        If Not cancelled Then
            ApplyValidation(report, applied)
            If applied Then
                LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2590226), CType(ConstantTable2.ConstantHashValue(0), MsgBoxStyle), StringTable.GetString(2590375))
            End If
        End If
    End Sub
End Class
