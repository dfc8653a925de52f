''' <summary>The constructor the spreadsheet window calls (New AddRowsColsFrm(Me)), which no piece wrote.</summary>
Partial Public Class AddRowsColsFrm

    ''' <summary>The rows and columns are added to the sheet of the window that opened the dialog.</summary>
    Friend Sub New(ByVal sheet As SpreadsheetFrm)
        InitializeComponent()
        sourcess = sheet
    End Sub

End Class
