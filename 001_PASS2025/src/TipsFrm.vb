''' <summary>
''' Tips window, shown once the main window is up when the options choose it
''' (PASSFrm.RunStartupSequence). It opens beside the main window and does not block it.
''' </summary>
Public Class TipsFrm
    Inherits System.Windows.Forms.Form

    Public Shared Sub ShowTips()
        Dim tips As New TipsFrm
        tips.StartPosition = FormStartPosition.CenterScreen
        tips.Show()
    End Sub

End Class
