Partial Class BarsFrm

    ''' <summary>
    ''' A colour picked from the border button's list (the list index shifted by one, as for the
    ''' fill button) becomes the bar's border colour (an ARGB integer).
    ''' </summary>
    Private Sub SplitBut_ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim borderColor As Color = Color.FromArgb(_barType.BorderColor)
        ButtonImages.SelectColor(BorderSplitButton.SelectedIndex + ConstantTable2.ConstantHashValue(1), BorderSplitButton, borderColor)
        _barType.BorderColor = borderColor.ToArgb
        zvoidupdate()
    End Sub

    ''' <summary>The border button's custom entry: the colour chooser sets the border colour.</summary>
    Private Sub SplitBut_CustomButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonImages.PickColorInto(BorderSplitButton, _barType.BorderColor, _customColor)
        zvoidupdate()
    End Sub

    ''' <summary>
    ''' The fill-kind radios: only the radio being checked redraws, so a switch redraws once.
    ''' </summary>
    Private Sub zUpdateCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked Then zvoidupdate()
    End Sub

End Class
