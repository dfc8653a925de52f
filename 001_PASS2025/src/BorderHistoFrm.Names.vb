Partial Class BorderHistoFrm

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        _hasChanges = True
        ApplyChanges()
    End Sub

    Private Sub Button_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        _hasChanges = True
        ApplyChanges()
    End Sub

    Private Sub Button_CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then
            _hasChanges = True
            ApplyChanges()
        End If
    End Sub

    Private Sub Button_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
