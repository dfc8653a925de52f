Partial Class TickmarksFrm2

    ''' <summary>
    ''' The style radios. Like the position radios, only the radio being checked redraws, and
    ''' nothing happens while GraphFill is False.
    ''' </summary>
    Private Sub TickStyle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If GraphFill Then
            If CType(sender, RadioButton).Checked = True Then
                DrawGraph()
            End If
        End If
    End Sub

End Class
