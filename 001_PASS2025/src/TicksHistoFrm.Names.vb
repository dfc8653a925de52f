Imports GALVITRO

Partial Class TicksHistoFrm

    ''' <summary>
    ''' Changes made while the dialog is filled in are ignored; afterwards each one marks the
    ''' dialog changed and redraws the histogram frame with the settings.
    ''' </summary>
    Private Sub ApplyEdit(ByVal sender As Object)
        If Not Initialized Then Exit Sub
        If sender Is BinSpinBox2 Then BinCount = CInt(BinSpinBox2.Value)
        If sender Is TickCountSpinBox2 Then MajorTicks = CInt(TickCountSpinBox2.Value)
        IsDirty = True
        GhostResetTicksHisto()
    End Sub

    Private Sub PropertyComboBoxList_Leave(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit(sender)
    End Sub

    Private Sub ComboBoxList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit(sender)
    End Sub

    Private Sub PropertySpinBoxNC_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit(sender)
    End Sub

    Private Sub PropertyTextBoxNC_Leave(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit(sender)
    End Sub

End Class
