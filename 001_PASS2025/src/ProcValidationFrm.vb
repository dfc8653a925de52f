' Holds a form's list-entry type, whose ToString returns Text so list controls display it, plus
' state fields and handlers for a progress bar and an export button. UpdateProgress sets
' ValidationProgress to len by first overshooting by ConstantHashValue(1) and stepping back,
' temporarily raising Maximum when len already equals it so the overshoot stays in range, then
' calls DoEvents so pending window messages are processed. The export handler fetches a text by
' numeric id from StringTable and passes it to WindowMessenger.SendText.
Partial Public Class ProcValidationFrm
#Region " Data Structures "

   Private Structure ListEntry
      Dim Text As String
      Dim Weight As Integer
      Public Overrides Function ToString() As String
         Return Text
      End Function
   End Structure

#End Region

#Region " Variables "

   Private IsDataLoaded As Boolean
   Friend IsValidated As Boolean
   Private DisplayedOutput As String
   Private FileNameOld As String

#End Region

#Region " Subroutines and Functions "

   Friend Sub UpdateProgress(ByVal len As Integer)
      If len = ValidationProgress.Maximum Then
         ValidationProgress.Maximum = len + NumericConstants.ConstantHashValue(1)
         ValidationProgress.Value = len + NumericConstants.ConstantHashValue(1)
         ValidationProgress.Maximum = len
         ValidationProgress.Value = len
      Else
         ValidationProgress.Value = len + NumericConstants.ConstantHashValue(1)
         ValidationProgress.Value = len
      End If
      System.Windows.Forms.Application.DoEvents()
   End Sub

#End Region

   '************************************************************
   Private Sub FooterPanel_Click(sender As Object, e As EventArgs)
      HeadingPanel.Focus()
   End Sub
   '************************************************************

   Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
      Dim message As String = StringTable.GetString(1591569)
      WindowMessenger.SendText(message, NumericConstants.ConstantHashValue(0))
   End Sub
End Class
