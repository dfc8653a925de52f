Imports GALVITRO

Partial Class ToolbarPopupFrm

    Private Sub ConfirmButton_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs)
        ' As in the other dialogs, the help window is told through WindowMessenger.
        WindowMessenger.SendText("", NumericConstants.ConstantHashValue(0))
    End Sub

    ''' <summary>
    ''' Puts the choices back to their starting state: no extra button, the default button colour.
    ''' </summary>
    Private Sub ResetButton_Click(sender As Object, e As EventArgs)
        EnableCheckBox.Checked = False
        EnableDisableAtInterval()
        ButtonColor = Color.FromArgb(-1)
        SplitAddButton.Tag = ButtonColor
        SplitAddButton.Invalidate()
    End Sub

    Private Sub splButtonSave_ButtonClicked(sender As Object, e As EventArgs)
        Dim button As SplitButton = TryCast(sender, SplitButton)
        If button IsNot Nothing AndAlso TypeOf button.Tag Is Color Then ButtonColor = CType(button.Tag, Color)
    End Sub

    Private Sub splButtonSave_GetWindowReady(sender As Object, e As EventArgs)
        PlotDialogSupport.PrepareDropDown(sender)
    End Sub

    Private Sub splButtonSave_CustomButtonClicked(sender As Object, e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then
            ButtonColor = CType(CType(sender, SplitButton).Tag, Color)
        End If
    End Sub

    ''' <summary>
    ''' The drop-down window took the focus; it goes back to the button that opened it.
    ''' </summary>
    Private Sub splButtonSave_DropDownClosed(sender As Object, e As EventArgs)
        Me.Activate()
        Dim c As Control = TryCast(sender, Control)
        If c IsNot Nothing Then c.Focus()
    End Sub

End Class
