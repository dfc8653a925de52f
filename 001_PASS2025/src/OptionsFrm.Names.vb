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

    ''' <summary>
    ''' Fills the window from the kept settings (GlobalState.Settings.OptionValues, under each
    ''' control's Tag), then wires the change handlers the binders name.
    ''' </summary>
    Private Sub OptionsFrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        CreatingDialog = True
        For Each box As Control In TaggedControls(Me)
            Dim kept As Object = Nothing
            If Not GlobalState.Settings.OptionValues.TryGetValue(CStr(box.Tag), kept) Then Continue For
            If TypeOf box Is CheckBox Then
                DirectCast(box, CheckBox).Checked = CBool(kept)
            ElseIf TypeOf box Is SpinBoxNC Then
                Dim value As Double
                ClampSpinBoxDouble(DirectCast(box, SpinBoxNC), CDbl(kept), value)
            ElseIf TypeOf box Is ComboBox AndAlso CInt(kept) < DirectCast(box, ComboBox).Items.Count Then
                DirectCast(box, ComboBox).SelectedIndex = CInt(kept)
            ElseIf TypeOf box Is TextBox Then
                box.Text = CStr(kept)
            End If
        Next
        ConfirmExitCheck.Checked = GlobalState.Settings.ConfirmExit
        CreatingDialog = False
        For Each box As Control In TaggedControls(Me)
            If TypeOf box Is CheckBox Then AddHandler DirectCast(box, CheckBox).CheckedChanged, AddressOf OptionButton_Click
            If TypeOf box Is ComboBox Then AddHandler DirectCast(box, ComboBox).SelectedIndexChanged, AddressOf OtherNumberSystem_Changed
        Next
        RefreshDependentStates()
        OptionsChanged = False
    End Sub

    ''' <summary>OK keeps every tagged control's value (and the exit question's choice) and closes with OK.</summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        For Each box As Control In TaggedControls(Me)
            If TypeOf box Is CheckBox Then
                GlobalState.Settings.OptionValues(CStr(box.Tag)) = DirectCast(box, CheckBox).Checked
            ElseIf TypeOf box Is SpinBoxNC Then
                GlobalState.Settings.OptionValues(CStr(box.Tag)) = CDbl(DirectCast(box, SpinBoxNC).Value)
            ElseIf TypeOf box Is ComboBox Then
                GlobalState.Settings.OptionValues(CStr(box.Tag)) = DirectCast(box, ComboBox).SelectedIndex
            ElseIf TypeOf box Is TextBox Then
                GlobalState.Settings.OptionValues(CStr(box.Tag)) = box.Text
            End If
        Next
        GlobalState.Settings.ConfirmExit = ConfirmExitCheck.Checked
        DialogResult = DialogResult.OK
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Shared Iterator Function TaggedControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            If TypeOf child.Tag Is String AndAlso CStr(child.Tag) <> "" Then Yield child
            For Each inner As Control In TaggedControls(child)
                Yield inner
            Next
        Next
    End Function

    Private Sub CustomButtonClickedNC(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then OptionsChanged = True
    End Sub

End Class
