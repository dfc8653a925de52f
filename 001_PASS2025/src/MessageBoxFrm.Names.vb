''' <summary>
''' The set-up and showing of the program's message dialog, which MessageBoxHelper calls but no
''' piece wrote. OkButton answers OK or Yes, YesButton No, CancelButton Cancel (see their handlers).
''' </summary>
Partial Public Class MessageBoxFrm

    ''' <summary>Takes the text, caption, buttons, icon and default button of the message.</summary>
    Friend Sub dhl(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton)
        TxtMainInstruction = text
        RichTextBox_Notes.Text = text
        Me.Text = caption
        _buttons = buttons
        MessageBoxIcon = icon
        _defaultButton = defaultButton
        Dim yesNo As Boolean = (buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel)
        YesButton.Visible = yesNo
        CancelButton.Visible = (buttons = MessageBoxButtons.OKCancel OrElse buttons = MessageBoxButtons.YesNoCancel)
        Select Case icon
            Case MessageBoxIcon.Error : IconPicture.Image = SystemIcons.Error.ToBitmap()
            Case MessageBoxIcon.Warning : IconPicture.Image = SystemIcons.Warning.ToBitmap()
            Case MessageBoxIcon.Question : IconPicture.Image = SystemIcons.Question.ToBitmap()
            Case MessageBoxIcon.Information : IconPicture.Image = SystemIcons.Information.ToBitmap()
        End Select
    End Sub

    ''' <summary>Shows the dialog modally with the default button focused; DialogResult holds the answer.</summary>
    Friend Sub dhr()
        Select Case _defaultButton
            Case MessageBoxDefaultButton.Button2 : ActiveControl = If(YesButton.Visible, CType(YesButton, Control), CancelButton)
            Case MessageBoxDefaultButton.Button3 : ActiveControl = CancelButton
            Case Else : ActiveControl = OkButton
        End Select
        ShowDialog()
    End Sub

End Class
