Partial Class BorderDTraceFrm2

    ''' <summary>
    ''' Combo changes and colour entries share one path, GenerateDisplay, with no per-control
    ''' handling.
    ''' </summary>
    Private Sub BorderDTraceFrm_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        GenerateDisplay()
    End Sub

    Private Sub BorderDTraceFrm_SplitButton_Colors_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        GenerateDisplay()
    End Sub

    ''' <summary>
    ''' Regenerates only for a confirmed colour; a cancelled dialog returns False and changes
    ''' nothing.
    ''' </summary>
    Private Sub BorderDTraceFrm_SplitButtonColors_CustomButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then GenerateDisplay()
    End Sub

    ''' <summary>
    ''' Senders that are not a SplitButton are ignored.
    ''' </summary>
    Private Sub BorderDTraceFrm_SplitButton_Colors_GetWindowReady(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
