Partial Class BorderBoxFrm2

    ''' <summary>
    ''' Combo changes and button entries alike rebuild the form through FillTheForm.
    ''' </summary>
    Private Sub OnComboSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        FillTheForm()
    End Sub

    Private Sub OnButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        FillTheForm()
    End Sub

    ''' <summary>
    ''' The form is rebuilt only when the colour dialog is confirmed; cancelling changes nothing.
    ''' </summary>
    Private Sub OnCustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then FillTheForm()
    End Sub

    Private Sub OnGetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
