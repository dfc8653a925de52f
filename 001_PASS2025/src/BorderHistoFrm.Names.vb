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

    ''' <summary>
    ''' Called after a format dialog opened from this one has stored its result in _fill or _lineGroups:
    ''' this piece keeps no record of which setting that dialog edits, so the plot is redrawn
    ''' from the current settings (BorderHistoFrm2 restores by its edit index first).
    ''' </summary>
    Public Sub GhostReset()
        ApplyChanges()
    End Sub

End Class
