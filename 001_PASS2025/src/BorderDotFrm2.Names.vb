Partial Class BorderDotFrm2

    ''' <summary>
    ''' Every edit sets _hasChanges before calling ResetForm.
    ''' </summary>
    Private Sub ComboBoxNC9_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        _hasChanges = True
        ResetForm()
    End Sub

    Private Sub SplitButton2_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        _hasChanges = True
        ResetForm()
    End Sub

    ''' <summary>
    ''' Only a confirmed colour sets _hasChanges; cancelling the dialog leaves it and the form
    ''' untouched.
    ''' </summary>
    Private Sub BorderDotFrm_CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then
            _hasChanges = True
            ResetForm()
        End If
    End Sub

    ''' <summary>
    ''' Lays out the drop-down before it opens; senders that are not a SplitButton are ignored.
    ''' </summary>
    Private Sub BorderDotFrm_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
