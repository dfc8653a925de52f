Partial Class BorderDTraceFrm

    Private Sub LineChange(ByVal sender As Object, ByVal e As EventArgs)
        CheckChange()
    End Sub

    Private Sub SplitButton_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        CheckChange()
    End Sub

    Private Sub SplitButton_CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then CheckChange()
    End Sub

    Private Sub SplitButton_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
