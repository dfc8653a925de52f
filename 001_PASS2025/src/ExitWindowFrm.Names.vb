''' <summary>The exit question's handlers, which its constructor attaches.</summary>
Partial Public Class ExitWindowFrm

    ''' <summary>True when the user ticked the box not to be asked again; the caller reads it after close.</summary>
    Friend ReadOnly Property DontAskAgain() As Boolean
        Get
            Return _flag
        End Get
    End Property

    ''' <summary>Starts with the box clear, no answer given (_result 0, the Cancel answer) and OK focused.</summary>
    Private Sub ExitWindowFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        _result = NumericConstants.IntValue(0)
        ' The designer gives the question and its buttons no text.
        Text = "Exit PASS"
        MessageLabel.Text = "Save the settings of the open procedure windows before exiting?"
        ConfirmButton.Text = "Yes"
        NoButton.Text = "No"
        CancelButton.Text = "Cancel"
        DontAskCheckBox.Text = "Don't ask again"
        DontAskCheckBox.Checked = False
        _flag = False
        AcceptButton = ConfirmButton
        ConfirmButton.Select()
    End Sub

    Private Sub DontAskCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        _flag = DontAskCheckBox.Checked
    End Sub

End Class
