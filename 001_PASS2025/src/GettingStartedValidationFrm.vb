''' <summary>
''' A form whose constructor builds its controls and wires GettingStartedValidationFrm_Load to Load.
''' FirstButton opens ReportHelpers.ShowSecondaryDialog, and SecondButton opens
''' ReportHelpers.ShowPrimaryDialog, so the pairing is crossed.
''' </summary>
Public Class GettingStartedValidationFrm
    Dim formFlag As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf GettingStartedValidationFrm_Load
    End Sub

    Private Sub GettingStartedValidationFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub FirstButton_Click(sender As Object, e As EventArgs) Handles FirstButton.Click
        Call ReportHelpers.ShowSecondaryDialog()
    End Sub

    Private Sub SecondButton_Click(sender As Object, e As EventArgs) Handles SecondButton.Click
        Call ReportHelpers.ShowPrimaryDialog()
    End Sub
End Class
