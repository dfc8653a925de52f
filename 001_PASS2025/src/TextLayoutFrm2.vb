''' <summary>
''' A form for editing one text line's layout. Each value-change handler copies its control's value
''' into the slot of _textLineSettings picked by LayType, then calls ApplySettings to send the
''' structure and _layoutIndex to PlotStyleSetters.ApplyTextLine. While _allowUpdate is False, those
''' handlers return before writing, so controls can be filled without feeding back.
''' ApplyHeightByLayout sizes the form from _layoutType.
''' </summary>
Public Class TextLayoutFrm2
    Friend _isLoaded As Boolean
    Friend _layoutIndex As Integer
    Friend _layoutRow As Integer
    Friend _layoutType As Integer
    Friend _textLineSettings As ChartModel.TextLineStructure
    Friend _selectedText As String
    Friend _selectedIndex, _selectedValue As Integer
    ''' <summary>
    ''' Every value-change handler checks this gate. It is also passed to ApplyTextLine on each
    ''' apply.
    ''' </summary>
    Dim _allowUpdate As Boolean
    Private Sub ShiftVerticalSpin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftVerticalSpin.ValueChanged
        If _allowUpdate = False Then Exit Sub
        ' Each setting is an array indexed by LayType, so only the entry for the current layout
        ' type changes and the other types keep their values.
        _textLineSettings.ShiftV(_textLineSettings.LayType) = Me.ShiftVerticalSpin.Value
        ApplySettings()
    End Sub
    Private Sub ShiftHorizontalSpin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftHorizontalSpin.ValueChanged
        If _allowUpdate = False Then Exit Sub
        _textLineSettings.ShiftH(_textLineSettings.LayType) = Me.ShiftHorizontalSpin.Value
        ApplySettings()
    End Sub
    Private Sub RotationSpin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotationSpin.ValueChanged
        If _allowUpdate = False Then Exit Sub
        ' RotationCombo writes this same Rotation slot, so whichever control changed last sets the
        ' stored rotation.
        _textLineSettings.Rotation(_textLineSettings.LayType) = Me.RotationSpin.Value
        ApplySettings()
    End Sub
    Private Sub MarginAboveSpin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginAboveSpin.ValueChanged
        If _allowUpdate = False Then Exit Sub
        _textLineSettings.MarginAbove(_textLineSettings.LayType) = Me.MarginAboveSpin.Value
        ApplySettings()
    End Sub
    Private Sub MarginBelowSpin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginBelowSpin.ValueChanged
        If _allowUpdate = False Then Exit Sub
        _textLineSettings.MarginBelow(_textLineSettings.LayType) = Me.MarginBelowSpin.Value
        ApplySettings()
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' This handler does not check _allowUpdate, so closing always works.
        MyBase.Close()
    End Sub
    Private Sub HortAlignCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HortAlignCombo.SelectedIndexChanged
        If _allowUpdate = False Then Exit Sub
        ' The stored value is the item's position in the list, so reordering the combo's items
        ' changes what a saved alignment means.
        _textLineSettings.HortAlign(_textLineSettings.LayType) = Me.HortAlignCombo.SelectedIndex
        ApplySettings()
    End Sub
    Private Sub RotationCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotationCombo.SelectedIndexChanged
        If _allowUpdate = False Then Exit Sub
        _textLineSettings.Rotation(_textLineSettings.LayType) = Me.RotationCombo.SelectedIndex
        ApplySettings()
    End Sub
    Private Sub ApplySettings()
        ' The whole structure is sent, not just the changed field, so each apply carries every
        ' layout type's current values.
        PlotStyleSetters.ApplyTextLine(_allowUpdate, _layoutIndex, _textLineSettings)
    End Sub
    Private Sub LocationHText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationHText.TextChanged
        If _allowUpdate = False Then Exit Sub
        ' TextChanged fires on every keystroke, so each typed character writes the text and
        ' triggers a full apply.
        _textLineSettings.LocationH(_textLineSettings.LayType) = Me.LocationHText.Text
        ApplySettings()
    End Sub
    Private Sub LocationVText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationVText.TextChanged
        If _allowUpdate = False Then Exit Sub
        _textLineSettings.LocationV(_textLineSettings.LayType) = Me.LocationVText.Text
        ApplySettings()
    End Sub
    Friend Sub ApplyHeightByLayout()
        ' Types n and n+10 share a height, and 15 gets the short form. For example, 11 gives
        ' ScaleValue(1245). A value not listed leaves Height unchanged.
        Select Case _layoutType
            Case 0, 10
                Me.Height = NumericConstants.ScaleValue(1361)
            Case 1, 11
                Me.Height = NumericConstants.ScaleValue(1245)
            Case 2, 12
                Me.Height = NumericConstants.ScaleValue(1245)
            Case 3, 13
                Me.Height = NumericConstants.ScaleValue(1245)
            Case 4, 14
                Me.Height = NumericConstants.ScaleValue(1245)
            Case 15
                Me.Height = NumericConstants.ScaleValue(268)
            Case 16
                Me.Height = NumericConstants.ScaleValue(1245)
        End Select
    End Sub
End Class
