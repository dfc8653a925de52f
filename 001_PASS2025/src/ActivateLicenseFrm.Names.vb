''' <summary>
''' The activation window's Load handler, which its constructor attaches. The activation asks the
''' licence device library; where that library is missing (as on every machine without it) the
''' attempt fails and nothing about the licence changes.
''' </summary>
Partial Public Class ActivateLicenseFrm

    ''' <summary>True only when the device answered the activation with success (code 0).</summary>
    Friend ReadOnly Property ActivationSucceeded() As Boolean
        Get
            Return ActivationFinished AndAlso _activationCode = 0
        End Get
    End Property

    Private _activationCode As Integer = -1

    Private Sub ActivateLicenseFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        IsWorking = True
        ActivationFinished = False
        ProgressIndicator.Style = ProgressBarStyle.Marquee
        Try
            _activationCode = NativeLicenseInterop.NativeLicenseApi.OpenDeviceChecked()
        Catch ex As Exception
            ' DllNotFoundException, EntryPointNotFoundException and the like: no device library.
            _activationCode = -1
            StatusLabel.Text = ex.Message
        End Try
        If _activationCode <> 0 AndAlso StatusLabel.Text = "" Then
            StatusLabel.Text = CStr(_activationCode)
        End If
        ProgressIndicator.Style = ProgressBarStyle.Blocks
        ProgressIndicator.Value = ProgressIndicator.Minimum
        ActivationFinished = True
        IsWorking = False
        ' A failed activation keeps the licence data the caller passed in (_licenseClient).
    End Sub

End Class
