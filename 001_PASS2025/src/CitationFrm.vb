''' <summary>
''' Modal dialog that closes on its OK button; ShowCitation shows it, then disposes it once it
''' closes.
''' </summary>
Public Class CitationFrm
    Private formFlag As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf CitationFrm_Load
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Friend Sub ShowCitation()
        ShowDialog()
        Dispose()
    End Sub

End Class
