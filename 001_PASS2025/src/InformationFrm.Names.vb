''' <summary>The message window's Load handler and the detail call ShowMessage makes.</summary>
Partial Public Class InformationFrm

    ''' <summary>
    ''' Sets the window up for one message and shows it modally: title, message, picture, the
    ''' "do not show again" box and the buttons. Xpos/Ypos place it (both 0: centred on
    ''' ParentForm). checkBoxId receives 1 when the box was ticked.
    ''' </summary>
    Friend Sub ShowInformationDetail(ByVal Title As String, ByVal Message As String, ByVal IconPicture As System.Drawing.Bitmap, ByVal Xpos As Integer, ByVal Ypos As Integer, ByVal ParentForm As Form, ByVal NoShowAgain As Boolean, ByRef checkBoxId As Integer, ByVal checkBoxText As String, ByVal MessageBoxButtons1 As MessageBoxButtons)
        Text = Title
        RichTextBox_Notes.Text = Message
        IconPictureBox.Image = IconPicture
        _showCheckBox = NoShowAgain
        _checkBoxText = checkBoxText
        _buttons = MessageBoxButtons1
        _parentForm = ParentForm
        If Xpos <> 0 OrElse Ypos <> 0 Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(Xpos, Ypos)
        ElseIf ParentForm IsNot Nothing Then
            StartPosition = FormStartPosition.CenterParent
        Else
            StartPosition = FormStartPosition.CenterScreen
        End If
        If ParentForm IsNot Nothing AndAlso Not ParentForm.IsDisposed Then
            ShowDialog(ParentForm)
        Else
            ShowDialog()
        End If
        checkBoxId = If(_doNotShowAgain, 1, 0)
    End Sub

    ''' <summary>
    ''' Shows the "do not show again" box only when asked for, with its text; a single-button
    ''' message (OK) hides NoButton.
    ''' </summary>
    Private Sub InformationFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        DoNotShowCheckBox.Visible = _showCheckBox
        If _checkBoxText IsNot Nothing Then DoNotShowCheckBox.Text = _checkBoxText
        DoNotShowCheckBox.Checked = False
        NoButton.Visible = (_buttons <> MessageBoxButtons.OK)
        AcceptButton = YesButton
        RichTextBox_Notes.ReadOnly = True
        YesButton.Select()
    End Sub

End Class
