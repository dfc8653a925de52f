''' <summary>The validation start window's Load handler, which its constructor attaches.</summary>
Partial Public Class GettingStartedValidationFrm

    ''' <summary>Both choices start enabled and the first one focused.</summary>
    Private Sub GettingStartedValidationFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        FirstButton.Enabled = True
        SecondButton.Enabled = True
        FirstButton.Select()
        formFlag = True
    End Sub

End Class
