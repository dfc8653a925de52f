''' <summary>
''' The registration window's handlers, which its constructor attaches. Activation goes through
''' DoActivation (the activation window), which cannot pass without the licence device library
''' or server; these handlers never mark the program as licensed.
''' </summary>
Partial Public Class RegistrationFrm

    Private Sub RegistrationFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        IsClosing = False
        IsActivating = False
        LicenseKeyBox2.Text = ""
        ActivateButton.Enabled = False
        StatusLabel.Text = ""
    End Sub

    Private Sub RegistrationFrm_Shown(ByVal sender As Object, ByVal e As EventArgs)
        LicenseKeyBox2.Select()
    End Sub

    ''' <summary>While an activation is running the window stays open.</summary>
    Private Sub RegistrationFrm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If IsActivating AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Return
        End If
        IsClosing = True
    End Sub

    Private Sub RegistrationFrm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        IsActivating = False
    End Sub

    ''' <summary>The activate button is usable only with a key typed in.</summary>
    Private Sub LicenseKeyBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ActivateButton.Enabled = Trim(LicenseKeyBox2.Text) <> ""
    End Sub

    Private Sub SupportLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim target As Object = If(e.Link IsNot Nothing, e.Link.LinkData, Nothing)
        If target Is Nothing OrElse CStr(target) = "" Then target = SupportLinkLabel.Text
        Try
            Process.Start(CStr(target))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Action, Cancel and Activate share this handler: Cancel closes the window; Action and
    ''' Activate start the activation window for the typed key.
    ''' </summary>
    Private Sub ActionButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is CancelButton Then
            DialogResult = DialogResult.Cancel
            Close()
            Return
        End If
        If Trim(LicenseKeyBox2.Text) = "" Then
            LicenseKeyBox2.Select()
            Return
        End If
        IsActivating = True
        Activating = True
        Try
            DoActivation(sender Is ActivateButton)
        Finally
            IsActivating = False
            Activating = False
        End Try
    End Sub

End Class
