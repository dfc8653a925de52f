Imports GALVITRO

Partial Class OptionsFrm

    ''' <summary>
    ''' True once the user has changed any option since the dialog was filled in.
    ''' </summary>
    Friend OptionsChanged As Boolean

    ''' <summary>
    ''' Brings the enabled state of the dependent controls in line with the choices they depend on.
    ''' </summary>
    Private Sub RefreshDependentStates()
        UpdateBiaeEnabled()
        UpdateCheckBoundControls()
        UpdateDependentControls()
    End Sub

    Private Sub OptionButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CreatingDialog Then Exit Sub
        OptionsChanged = True
        RefreshDependentStates()
    End Sub

    ''' <summary>
    ''' A spin box or check box changed: the option is marked changed, the font preview is redrawn
    ''' and the dependent controls are enabled or disabled.
    ''' </summary>
    Private Sub AnyValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CreatingDialog Then Exit Sub
        OptionsChanged = True
        RefreshFontLabel()
        RefreshDependentStates()
    End Sub

    ''' <summary>
    ''' A number typed into a text box is accepted when it parses; otherwise the box is cleared of
    ''' the characters that are not part of a number.
    ''' </summary>
    Private Sub NumericTextBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CreatingDialog Then Exit Sub
        Dim box As TextBox = TryCast(sender, TextBox)
        If box Is Nothing Then Exit Sub
        Dim value As Double
        If box.Text.Trim().Length > 0 AndAlso Not Double.TryParse(box.Text, value) Then
            Dim kept As New System.Text.StringBuilder()
            For Each ch As Char In box.Text
                If Char.IsDigit(ch) OrElse ch = "."c OrElse ch = ","c OrElse ch = "-"c Then kept.Append(ch)
            Next
            box.Text = kept.ToString()
            box.SelectionStart = box.Text.Length
        End If
        OptionsChanged = True
    End Sub

    Private Sub OtherNumberSystem_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If CreatingDialog Then Exit Sub
        OptionsChanged = True
        RefreshDependentStates()
    End Sub

    Private Sub ButtonClickedNC(ByVal sender As Object, ByVal e As EventArgs)
        If CreatingDialog Then Exit Sub
        OptionsChanged = True
    End Sub

    Private Sub CustomButtonClickedNC(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then OptionsChanged = True
    End Sub

End Class
