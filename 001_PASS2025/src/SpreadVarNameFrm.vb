' Lets the user rename one spreadsheet column's variable. OK validates the trimmed text with
' SpreadsheetNative.CheckVariableInput, using the sheet data held in SpreadSheet. It stores the
' result in VarNames at ColNum, then closes the form and refreshes the spreadsheet names.
Partial Public Class SpreadVarNameFrm
    Dim formActivated As Boolean
    Dim ColNum As Integer
    Dim VarNames() As String
    Dim SpreadSheet As SpreadsheetFrm

    Private Sub SpreadVarNameFrm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Selecting the whole name first means typing replaces it rather than appending.
        NameTextBox.SelectAll()
        NameTextBox.Focus()
    End Sub

    Private Sub SpreadVarNameFrm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim messageText As String = StringTable.GetString(2318007)
        ' Runs on every close, whether through OK or Cancel.
        WindowMessenger.SendText(messageText, NumericConstants.ConstantHashValue(0))
    End Sub

    Private Sub AcceptCode() Handles OkButton.Click
        'accept variable name changes 
        VarNames(ColNum) = SpreadsheetNative.CheckVariableInput(Trim(NameTextBox.Text), ColNum, SpreadSheet._sheetData.Sheet1Ppf, SpreadSheet._sheetData.ReleasePPFDia)
        Me.Close()
        ' Pending messages, including the close, are processed before the spreadsheet names are
        ' updated.
        Application.DoEvents()
        UpdateSpreadsheetNames()
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub InitTextBoxName()
        'initialize the current textbox
        WindowHelpers.SetFocusTextBox(ReferenceTextBox, NumericConstants.ConstantHashValue(1))
    End Sub
End Class
