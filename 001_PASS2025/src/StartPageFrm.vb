''' <summary>
''' Start page, shown once the main window is up when the options choose it
''' (PASSFrm.RunStartupSequence). It opens beside the main window and does not block it.
''' </summary>
Public Class StartPageFrm
    Inherits System.Windows.Forms.Form

    Public Shared Sub ShowStartPage()
        Dim page As New StartPageFrm
        page.StartPosition = FormStartPosition.CenterScreen
        page.Show()
    End Sub

End Class
