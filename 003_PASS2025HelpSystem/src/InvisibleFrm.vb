Public Class InvisibleFrm

    Private Sub InvisibleFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Visible = False
        txtReceive.Text = "(Empty)"

    End Sub

    Private Sub txtReceive_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtReceive.TextChanged

        'This interacts with HelpDisplayFrm or HelpSearchFrm
        If txtReceive.Text = "(Empty)" Then
            'It intially gets initialized to "(empty)"
        ElseIf txtReceive.Text = "Close" Then
            ' When not started from RENLEVO, "Close" is ignored and the text stays "Close".
            If GloStartedFromRENLEVO Then
                HelpDisplayFrm.Hide()
                ' Lets pending window messages run so the hide takes effect before the form is
                ' closed.
                Application.DoEvents()
                HelpDisplayFrm.Close()
            End If
        Else
            'assume it's a bookmark
            HelpDisplayFrm.DisplayBookmark(txtReceive.Text)
            BringFormToFront(HelpDisplayFrm)
            HelpDisplayFrm.Activate()
            ' Resetting re-fires TextChanged into the no-op branch, and lets the same bookmark
            ' arriving twice still change the text.
            txtReceive.Text = "(Empty)"
        End If
    End Sub

End Class
