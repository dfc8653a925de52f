Imports GALVITRO

Partial Class SaveGradientFrm

    Private Sub SaveGradientFrm_Load(sender As Object, e As EventArgs)
        _selectedIndex = 1
        PopulateSelectedGradientArray()
    End Sub

    ''' <summary>
    ''' Stores the gradient of the fill being edited in the selected slot and closes.
    ''' </summary>
    Private Sub ConfirmButton_Click(sender As Object, e As EventArgs)

        If _selectedIndex < 1 OrElse _selectedIndex > 20 Then Return

        GlobalState.GradientCatalog.Gradients(_selectedIndex) = _fillSettings.Gradient
        FillStructureChange(2, _swatches(_selectedIndex), GlobalState.GradientCatalog.Gradients(_selectedIndex))

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

End Class
