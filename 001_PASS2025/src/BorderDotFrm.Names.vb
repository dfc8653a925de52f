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

    ''' <summary>
    ''' Called after a format dialog opened from this one has stored its result in _fillSettings or _lineGroups:
    ''' this piece keeps no record of which setting that dialog edits, so the plot is redrawn
    ''' from the current settings (BorderDotFrm2 restores by its edit index first).
    ''' </summary>
    Public Sub GhostReset()
        ApplyPlotTypeSettings()
    End Sub

End Class
