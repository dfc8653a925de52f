''' <summary>
''' Dialog for choosing an example settings file for one problem set. Confirming, by the OK button
''' or by double-clicking the list, turns the selected list entry into a file name and a full path
''' under the program's Settings folder, exposed through ResultPath and moutputFilename. Cancel only
''' sets the Cancel result.
''' </summary>
Public Class ExampleSettingsFilesFrm

  Private mbOKClicked As Boolean
  Private msIdTitle As String
  Private miIdNum As Integer
  Private miListID As Integer
  Private maListIdFiles() As String
  Friend ResultPath As String
  Friend moutputFilename As String


  Public Sub New(IdNum As Integer)

    AddHandler HelpButtonClicked, AddressOf ExampleSettingsFilesFrm_HelpButtonClicked

    Call FillListStart()

    ReDim maListIdFiles(0 To 0)
    msIdTitle = "Select Examples settings to load for Problem Set " & IdNum
    miIdNum = IdNum
    AddHandler Load, AddressOf ExampleSettingsFilesFrm_Load
  End Sub

  Private Sub ButtonNC2_Click(sender As Object, e As EventArgs) Handles OkButton.Click
    ' The array is read one slot past the list index, so list item 0 maps to element 1, and no
    ' selection (index -1) reads element 0.
    moutputFilename = maListIdFiles(ItemList.SelectedIndex + 1)
    ResultPath = GlobalState.ProgramFolder & iSlash & "Settings" & iSlash & moutputFilename

    DialogResult = DialogResult.OK
    Me.Close()
  End Sub

  Private Sub ButtonNC3_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
    DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub ExampleSettingsFilesFrm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs)
    Dim sHelpFile As String = Help_Files_Folder & "_InfoWindows Help.chm"
    Dim Help_Number As Integer = 0
    Call WindowMessenger.SendText(sHelpFile, Help_Number)
  End Sub

  Private Sub LBox_Prefs_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ItemList.DoubleClick
    ' Double-click reuses the OK handler, so both routes set the same results.
    Call OkButton.PerformClick()
  End Sub
End Class
