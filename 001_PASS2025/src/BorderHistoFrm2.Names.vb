Partial Class BorderHistoFrm2

    Private Sub Any_ComboBoxSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        PlotData()
    End Sub

    ''' <summary>
    ''' An entry of a fill or frame drop-down was taken: the preview is redrawn with it.
    ''' </summary>
    Private Sub SplitLoadFromFrame(ByVal sender As Object, ByVal e As EventArgs)
        PlotData()
    End Sub

    Private Sub SplitGhostLoad(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then PlotData()
    End Sub

    Private Sub GetReadyForSelection(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

End Class
