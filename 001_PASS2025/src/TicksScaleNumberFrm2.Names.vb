Imports GALVITRO

Partial Class TicksScaleNumberFrm2

    ''' <summary>
    ''' Every edit marks the dialog changed and redraws the axis with the settings. Changes made
    ''' while the boxes are first filled (UseUnmodified False) only fill them.
    ''' </summary>
    Private Sub ApplyEdit()
        If Not UseUnmodified Then Exit Sub
        _isModified = True
        SetGhostReset1()
    End Sub

    Private Sub ComboBoxNC_Leave1(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit()
    End Sub

    Private Sub ComboBoxNC_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit()
    End Sub

    Private Sub NumericUpDownNC_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is ScaleSpinBox Then _tickCount = CInt(ScaleSpinBox.Value)
        ApplyEdit()
    End Sub

    Private Sub TextBoxNC_Leave(ByVal sender As Object, ByVal e As EventArgs)
        ApplyEdit()
    End Sub

End Class
