Partial Class BorderDotFrm

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        _isChanged = True
        ApplyPlotTypeSettings()
    End Sub

    Private Sub SplitButton_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        _isChanged = True
        ApplyPlotTypeSettings()
    End Sub

    Private Sub SplitButton_CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then
            _isChanged = True
            ApplyPlotTypeSettings()
        End If
    End Sub

    Private Sub SplitButton_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
