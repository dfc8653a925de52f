Partial Class TickmarksFrm

    ''' <summary>
    ''' The fill-kind radios (fill, solid, none). Like the position radios, only the radio being
    ''' checked redraws, and nothing happens before FirstTimeHere is set.
    ''' </summary>
    Private Sub FillTypeRadioCheckedChanged(ByVal sender As Object, ByVal myevent As EventArgs)
        If FirstTimeHere = True Then
            If CType(sender, RadioButton).Checked = True Then
                LoadDrawingBox()
            End If
        End If
    End Sub

End Class
