' Keeps the form's current color consistent between its RGB and HSL forms as the user steps hue or
' saturation, types into the three spin boxes, or switches between RGB and HSL entry. The paths
' that change the color update one model in _currentColor, derive the other through
' ColorConverter, write the result back to the spin boxes through UpdateNumericFields, and then
' call SaveCustomColor. The hue and saturation steps also slide four marker controls one pixel per
' unit, so their offset follows the value, while typed input repositions the selectors instead.
' FirstRadioButton decides whether the spin boxes mean R, G, B or H, S, L, so
' RefreshControlsFromColor reloads their values and labels whenever it changes.
Partial Public Class ColorChooserFrm
    Inherits Form

    ''' <summary>
    ''' Steps hue up one unit and moves the four markers right one pixel to match. At the limit from
    ''' NumericConstants.GetValue(953), hue wraps down by that same amount and the markers move left
    ''' by it, so marker offset and hue stay in step. For example, with a limit of N, a hue of N
    ''' becomes 0.
    ''' </summary>
    Private Sub AnimateHueForward()
        Dim rgbValue As Color
        If _currentColor.H < NumericConstants.GetValue(953) Then
            ResultSwatch.Left = ResultSwatch.Left + 1
            SecondaryColorBox.Left = SecondaryColorBox.Left + 1
            PrimaryColorBox.Left = PrimaryColorBox.Left + 1
            PreviewColorBox.Left = PreviewColorBox.Left + 1
            _currentColor.H = _currentColor.H + 1
        Else
            ResultSwatch.Left = ResultSwatch.Left - NumericConstants.GetValue(953)
            SecondaryColorBox.Left = SecondaryColorBox.Left - NumericConstants.GetValue(953)
            PrimaryColorBox.Left = PrimaryColorBox.Left - NumericConstants.GetValue(953)
            PreviewColorBox.Left = PreviewColorBox.Left - NumericConstants.GetValue(953)
            _currentColor.H = _currentColor.H - NumericConstants.GetValue(953)
        End If
        ' RGB is rebuilt from the new hue with saturation and lightness unchanged. The spin boxes,
        ' the saturation preview and the saved custom color are then refreshed, in that order.
        rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
        _currentColor.R = rgbValue.R
        _currentColor.G = rgbValue.G
        _currentColor.B = rgbValue.B
        UpdateNumericFields()
        DrawSaturationPreview(_currentColor.H, _currentColor.S)
        SaveCustomColor()
    End Sub

    ''' <summary>
    ''' Mirrors AnimateHueForward. At hue 0 it wraps up to the limit and shifts the markers right by
    ''' the same amount; otherwise it steps down one.
    ''' </summary>
    Private Sub AnimateHueBackward()
        Dim rgbValue As Color
        If _currentColor.H > 0 Then
            ResultSwatch.Left = ResultSwatch.Left - 1
            SecondaryColorBox.Left = SecondaryColorBox.Left - 1
            PrimaryColorBox.Left = PrimaryColorBox.Left - 1
            PreviewColorBox.Left = PreviewColorBox.Left - 1
            _currentColor.H = _currentColor.H - 1
        Else
            ResultSwatch.Left = ResultSwatch.Left + NumericConstants.GetValue(953)
            SecondaryColorBox.Left = SecondaryColorBox.Left + NumericConstants.GetValue(953)
            PrimaryColorBox.Left = PrimaryColorBox.Left + NumericConstants.GetValue(953)
            PreviewColorBox.Left = PreviewColorBox.Left + NumericConstants.GetValue(953)
            _currentColor.H = _currentColor.H + NumericConstants.GetValue(953)
        End If
        rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
        _currentColor.R = rgbValue.R
        _currentColor.G = rgbValue.G
        _currentColor.B = rgbValue.B
        UpdateNumericFields()
        DrawSaturationPreview(_currentColor.H, _currentColor.S)
        SaveCustomColor()
    End Sub

    ''' <summary>
    ''' Saturation does not wrap: at the limit this does nothing, not even a redraw. Markers move up
    ''' as saturation rises, so higher saturation sits nearer the top.
    ''' </summary>
    Private Sub AnimateSaturationIncrease()
        Dim rgbValue As Color = Nothing
        If _currentColor.S < NumericConstants.GetValue(953) Then
            ResultSwatch.Top = ResultSwatch.Top - 1
            SecondaryColorBox.Top = SecondaryColorBox.Top - 1
            PrimaryColorBox.Top = PrimaryColorBox.Top - 1
            PreviewColorBox.Top = PreviewColorBox.Top - 1
            _currentColor.S = _currentColor.S + 1
            rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
            _currentColor.R = rgbValue.R
            _currentColor.G = rgbValue.G
            _currentColor.B = rgbValue.B
            UpdateNumericFields()
            DrawSaturationPreview(_currentColor.H, _currentColor.S)
            SaveCustomColor()
        End If
    End Sub

    ''' <summary>
    ''' Stops at 0 without wrapping, moving the markers down one pixel per unit lost.
    ''' </summary>
    Private Sub AnimateSaturationDecrease()
        Dim rgbValue As Color = Nothing
        If _currentColor.S > 0 Then
            ResultSwatch.Top = ResultSwatch.Top + 1
            SecondaryColorBox.Top = SecondaryColorBox.Top + 1
            PrimaryColorBox.Top = PrimaryColorBox.Top + 1
            PreviewColorBox.Top = PreviewColorBox.Top + 1
            _currentColor.S = _currentColor.S - 1
            rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
            _currentColor.R = rgbValue.R
            _currentColor.G = rgbValue.G
            _currentColor.B = rgbValue.B
            UpdateNumericFields()
            DrawSaturationPreview(_currentColor.H, _currentColor.S)
            SaveCustomColor()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every ValueChanged of the three boxes, including changes made from code by
    ''' UpdateNumericFields. Only a change in a focused box is read back into the color.
    ''' </summary>
    Private Sub OnValueInputTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedSpinBox.ValueChanged, GreenSpinBox.ValueChanged, BlueSpinBox.ValueChanged
        Dim hslValue As ColorConverter.HslColor = Nothing
        Dim rgbValue As Color = Nothing
        ' _colorSlot5 acts as a counter. Once it is nonzero it increments on each change and
        ' returns to 0 on reaching GetValue(7); at 0, the swatches are redrawn.
        ' RefreshControlsFromColor sets it to 1, so the writes that follow a mode switch skip
        ' RenderSwatches until the counter wraps.
        If _colorSlot5 > 0 Then
            _colorSlot5 = _colorSlot5 + 1
        Else
            RenderSwatches()
        End If
        If _colorSlot5 >= NumericConstants.GetValue(7) Then
            _colorSlot5 = 0
        End If
        If CType(sender, NumericUpDown).Focused Then
            If FirstRadioButton.Checked Then
                ' In RGB mode the first box clamps: the value from GetValue(156) is pulled to the
                ' limit and -1 is pulled to 0.
                If RedSpinBox.Value = NumericConstants.GetValue(156) Then
                    RedSpinBox.Value = NumericConstants.GetValue(953)
                End If
                If RedSpinBox.Value = -1D Then
                    RedSpinBox.Value = 0D
                End If
                _currentColor.R = CInt(RedSpinBox.Value)
                _currentColor.G = CInt(GreenSpinBox.Value)
                _currentColor.B = CInt(BlueSpinBox.Value)
                hslValue = ColorConverter.ColorToHsl(_currentColor.R, _currentColor.G, _currentColor.B)
                _currentColor.H = hslValue.H
                _currentColor.S = hslValue.S
                _currentColor.L = hslValue.L
            Else
                ' In HSL mode this box holds hue, so its edges wrap instead: GetValue(156) becomes
                ' 0 and -1 becomes the limit, making typed hue circular like the hue steps.
                If RedSpinBox.Value = NumericConstants.GetValue(156) Then
                    RedSpinBox.Value = 0D
                End If
                If RedSpinBox.Value = -1D Then
                    RedSpinBox.Value = NumericConstants.GetValue(953)
                End If
                _currentColor.H = CInt(RedSpinBox.Value)
                _currentColor.S = CInt(GreenSpinBox.Value)
                _currentColor.L = CInt(BlueSpinBox.Value)
                rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
                _currentColor.R = rgbValue.R
                _currentColor.G = rgbValue.G
                _currentColor.B = rgbValue.B
            End If
            ' With both models updated, the fields, selector markers and lightness slider are
            ' repositioned from _currentColor, and _colorSlot3 is set to -1 before saving.
            UpdateNumericFields()
            PositionSelectors()
            PositionLightnessSlider()
            _colorSlot3 = -1
            SaveCustomColor()
        End If
    End Sub

    ''' <summary>
    ''' Mouse-down on the first box sets _animationStep from GetValue(6) and refreshes the selector
    ''' display. The green and blue handlers do the same with their own step values, the blue one on
    ''' Click rather than MouseDown.
    ''' </summary>
    Private Sub OnChooserStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedSpinBox.MouseDown
        _animationStep = NumericConstants.GetValue(6)
        ResetSelectorColors()
        UpdateSelectionView()
    End Sub

    Private Sub OnMoveStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenSpinBox.MouseDown
        _animationStep = 8
        ResetSelectorColors()
        UpdateSelectionView()
    End Sub

    Private Sub OnResetStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueSpinBox.Click
        _animationStep = NumericConstants.GetValue(25)
        ResetSelectorColors()
        UpdateSelectionView()
    End Sub

    ''' <summary>
    ''' On leaving any box, all three boxes are clamped to the range 0 through the GetValue(953)
    ''' limit, including those not edited. The color is then rebuilt from them as in
    ''' OnValueInputTick, but with no focus check and no hue wrap.
    ''' </summary>
    Private Sub OnValuesValidated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedSpinBox.LostFocus, GreenSpinBox.LostFocus, BlueSpinBox.LostFocus
        Dim hslValue As ColorConverter.HslColor = Nothing
        Dim rgbValue As Color = Nothing
        If RedSpinBox.Value > NumericConstants.GetValue(953) Then
            RedSpinBox.Value = NumericConstants.GetValue(953)
        End If
        If GreenSpinBox.Value > NumericConstants.GetValue(953) Then
            GreenSpinBox.Value = NumericConstants.GetValue(953)
        End If
        If BlueSpinBox.Value > NumericConstants.GetValue(953) Then
            BlueSpinBox.Value = NumericConstants.GetValue(953)
        End If
        If RedSpinBox.Value < 0D Then
            RedSpinBox.Value = 0D
        End If
        If GreenSpinBox.Value < 0D Then
            GreenSpinBox.Value = 0D
        End If
        If BlueSpinBox.Value < 0D Then
            BlueSpinBox.Value = 0D
        End If
        If FirstRadioButton.Checked Then
            _currentColor.R = CInt(RedSpinBox.Value)
            _currentColor.G = CInt(GreenSpinBox.Value)
            _currentColor.B = CInt(BlueSpinBox.Value)
            hslValue = ColorConverter.ColorToHsl(_currentColor.R, _currentColor.G, _currentColor.B)
            _currentColor.H = hslValue.H
            _currentColor.S = hslValue.S
            _currentColor.L = hslValue.L
        Else
            _currentColor.H = CInt(RedSpinBox.Value)
            _currentColor.S = CInt(GreenSpinBox.Value)
            _currentColor.L = CInt(BlueSpinBox.Value)
            rgbValue = ColorConverter.HslToColor(_currentColor.H, _currentColor.S, _currentColor.L)
            _currentColor.R = rgbValue.R
            _currentColor.G = rgbValue.G
            _currentColor.B = rgbValue.B
        End If
        UpdateNumericFields()
        PositionSelectors()
        PositionLightnessSlider()
        SaveCustomColor()
    End Sub

    ''' <summary>
    ''' Switching mode loads the other model's stored values into the boxes, swaps the label texts
    ''' and realigns the boxes. These writes re-enter OnValueInputTick, which changes the color only
    ''' when a box has focus; setting _colorSlot5 to 1 first stops them from redrawing the swatches.
    ''' </summary>
    Private Sub RefreshControlsFromColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstRadioButton.CheckedChanged
        _colorSlot5 = 1
        _animationStep = 6
        If FirstRadioButton.Checked Then
            RedSpinBox.Value = _currentColor.R
            GreenSpinBox.Value = _currentColor.G
            BlueSpinBox.Value = _currentColor.B
            FifthLabel.Text = StringTable.GetString(2423421)
            SixthLabel.Text = StringTable.GetString(2423402)
            SeventhLabel.Text = StringTable.GetString(2423337)
            ' All three boxes line up 3 pixels right of the reference label: SixthLabel in RGB
            ' mode, SeventhLabel in HSL mode.
            BlueSpinBox.Left = SixthLabel.Right + 3
            RedSpinBox.Left = BlueSpinBox.Left
            GreenSpinBox.Left = BlueSpinBox.Left
        Else
            RedSpinBox.Value = _currentColor.H
            GreenSpinBox.Value = _currentColor.S
            BlueSpinBox.Value = _currentColor.L
            FifthLabel.Text = StringTable.GetString(2422253)
            SixthLabel.Text = StringTable.GetString(2423608)
            SeventhLabel.Text = StringTable.GetString(2422242)
            BlueSpinBox.Left = SeventhLabel.Right + 3
            RedSpinBox.Left = BlueSpinBox.Left
            GreenSpinBox.Left = BlueSpinBox.Left
        End If
        ' If the aligned boxes overrun MainPanel, the form widens by the overflow plus a margin
        ' from GetValue(15). Nothing here narrows it again.
        If BlueSpinBox.Right > MainPanel.Width Then
            Me.Width = Me.Width + (BlueSpinBox.Right - MainPanel.Width + NumericConstants.GetValue(15))
        End If
    End Sub

    ''' <summary>
    ''' Shows the current color in whichever model the radio button selects. Each assignment that
    ''' changes a value raises ValueChanged and so re-enters OnValueInputTick.
    ''' </summary>
    Private Sub UpdateNumericFields()
        If FirstRadioButton.Checked Then
            RedSpinBox.Value = _currentColor.R
            GreenSpinBox.Value = _currentColor.G
            BlueSpinBox.Value = _currentColor.B
        Else
            RedSpinBox.Value = _currentColor.H
            GreenSpinBox.Value = _currentColor.S
            BlueSpinBox.Value = _currentColor.L
        End If
    End Sub
End Class
