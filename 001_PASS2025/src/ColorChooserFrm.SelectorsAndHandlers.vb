' Part of a color chooser form that connects clicks, spin boxes, tabs and a color list to a shared
' current color. Picks from the wheel image or the color list convert RGB to HSL through
' ColorConverter and store both forms in _currentColor. They then refresh the numeric fields, move
' the selector boxes and lightness button, and save a custom color. Spin-box edits go the other
' way: H, S and L are turned back into RGB in _numericColor and ColorConverter.DefaultColor, then
' the hue pie is redrawn, but only while ColorWheelLoadFlag is True. Many handlers just set
' _animationStep, and RenderSwatches builds outline bitmaps that are placed on swatch boxes
' according to _colorSlot4.
Partial Public Class ColorChooserFrm
    Inherits Form

    ''' <summary>
    ''' Places four selector boxes around a point offset from PrimarySwatch. The horizontal offset
    ''' grows with _currentColor.H and the vertical offset shrinks as _currentColor.S grows, so
    ''' higher saturation moves the boxes up. Each box adds its own small offsets to form a cross
    ''' around that point. H and S must already be updated before this is called.
    ''' </summary>
    Private Sub PositionSelectors()

        ResultSwatch.Top = PrimarySwatch.Location.Y + NumericConstants.ConstantHashValue(953) - _currentColor.S - NumericConstants.ConstantHashValue(25)
        ResultSwatch.Left = PrimarySwatch.Location.X + _currentColor.H - NumericConstants.ConstantHashValue(1)

        SecondaryColorBox.Top = PrimarySwatch.Location.Y + NumericConstants.ConstantHashValue(953) - _currentColor.S - NumericConstants.ConstantHashValue(1)
        SecondaryColorBox.Left = PrimarySwatch.Location.X + _currentColor.H - NumericConstants.ConstantHashValue(25)

        PrimaryColorBox.Top = PrimarySwatch.Location.Y + NumericConstants.ConstantHashValue(953) - _currentColor.S + NumericConstants.ConstantHashValue(15)
        PrimaryColorBox.Left = PrimarySwatch.Location.X + _currentColor.H - NumericConstants.ConstantHashValue(1)

        PreviewColorBox.Top = PrimarySwatch.Location.Y + NumericConstants.ConstantHashValue(953) - _currentColor.S - NumericConstants.ConstantHashValue(1)
        PreviewColorBox.Left = PrimarySwatch.Location.X + _currentColor.H + NumericConstants.ConstantHashValue(15)

        ' Redraws the saturation preview with the same H and S that were used to position the
        ' boxes.
        DrawSaturationPreview(_currentColor.H, _currentColor.S)


    End Sub
    ''' <summary>
    ''' PickButton.Top falls as _currentColor.L rises, so higher lightness moves the button up; L
    ''' must be set first.
    ''' </summary>
    Private Sub PositionLightnessSlider()
        PickButton.Top = NumericConstants.ConstantHashValue(953) - _currentColor.L
    End Sub


    Private Sub OnSliderChangedRefresh(sender As Object, e As EventArgs) Handles OkButton.Click
        ApplyColor()
    End Sub


    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so Dispose runs only after the user is done with
    ''' it. The selectors are whitened and the view redrawn before the dialog opens.
    ''' </summary>
    Private Sub OnMoreColorsClick(sender As Object, e As EventArgs) Handles MoreColorsButton.Click

        _animationStep = NumericConstants.ConstantHashValue(121)

        ResetSelectorColors()
        UpdateSelectionView()

        FormRegistry.AppState.MoreColorsDialog.ShowDialog()
        FormRegistry.AppState.MoreColorsDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Copies FirstSwatch's color into ColorConverter.DefaultColor and loads its HSL values into
    ''' the spin boxes. NumericUpDown throws if a value lies outside Minimum..Maximum, so each
    ''' converted value must fit its box.
    ''' </summary>
    Private Sub OnLoadControlValues(sender As Object, e As EventArgs) Handles LoadValuesButton.Click
        Dim hsl As ColorConverter.HslColor

        _animationStep = NumericConstants.ConstantHashValue(31)

        ColorConverter.DefaultColor = FirstSwatch.BackColor
        hsl = ColorConverter.ColorToHsl(ColorConverter.DefaultColor.R, ColorConverter.DefaultColor.G, ColorConverter.DefaultColor.B)

        ' Each assignment that changes a value raises ValueChanged, which calls ApplyHslToRgb.
        ' Because the boxes are set in order H, S, L, the earlier calls see a partly updated set
        ' of values until all three are written.
        ChannelSpin3.Value = CDec(hsl.H)
        ChannelSpin2.Value = CDec(hsl.S)
        ChannelSpin1.Value = CDec(hsl.L)

        DrawHuePie()
    End Sub

    ''' <summary>
    ''' CInt rounds a fractional spin value to the nearest integer, with halves going to the even
    ''' number, before it is stored in ColorConverter.Counter and the pie is redrawn.
    ''' </summary>
    Private Sub ApplySwatchCount(sender As Object, e As EventArgs) Handles AlphaSpinBox.ValueChanged
        ColorConverter.Counter = CInt(AlphaSpinBox.Value)
        DrawHuePie()
    End Sub

    ''' <summary>
    ''' Only records an animation step; no color state changes here.
    ''' </summary>
    Private Sub OnBasicPanelEnter(sender As Object, e As EventArgs) Handles AlphaSpinBox.MouseDown
        _animationStep = NumericConstants.ConstantHashValue(3)
    End Sub

    ''' <summary>
    ''' As with the more-colors dialog, the dialog is modal and is disposed once it returns.
    ''' </summary>
    Private Sub OnCustomColorsClick(sender As Object, e As EventArgs) Handles CustomColorsButton.Click
        _animationStep = NumericConstants.ConstantHashValue(26)

        FormRegistry.AppState.CustomColorsDialog.ShowDialog()
        FormRegistry.AppState.CustomColorsDialog.Dispose()
    End Sub

    Private Sub OnHueChangedRefresh(sender As Object, e As EventArgs) Handles PrimarySwatch.DoubleClick
        ApplyColor()
    End Sub

    Private Sub OnSaturationChangedRefresh(sender As Object, e As EventArgs) Handles SecondarySwatch.DoubleClick
        ApplyColor()
    End Sub

    ''' <summary>
    ''' Hit-tests a circle centred at (Width/k, Width/k) with radius Width/k, where k is
    ''' ConstantKeyValue(8). Width is used for both axes, so the test assumes a square box, and
    ''' clicks in the corners outside the circle are ignored.
    ''' </summary>
    Private Sub OnColorWheelMouseDown(sender As Object, e As MouseEventArgs) Handles ColorSampleBox.Click
        Dim hsl As ColorConverter.HslColor

        If Math.Sqrt((e.X - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) * (e.X - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) + (e.Y - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) * (e.Y - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8))) <
            ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8) Then

            ' The click coordinates are used directly as bitmap coordinates, so the image must
            ' line up pixel for pixel with ColorSampleBox.
            Dim Selected_Color As Color = CType(ColorSampleBox.Image, Bitmap).GetPixel(e.X, e.Y)

            hsl = New ColorConverter.HslColor()
            hsl = ColorConverter.ColorToHsl(Selected_Color.R, Selected_Color.G, Selected_Color.B)

            ' RGB and HSL are written together so that both forms of _currentColor describe the
            ' same picked color.
            _currentColor.R = Selected_Color.R
            _currentColor.G = Selected_Color.G
            _currentColor.B = Selected_Color.B

            _currentColor.H = hsl.H
            _currentColor.S = hsl.S
            _currentColor.L = hsl.L

            ' Order matters: the fields are refreshed first, then PositionSelectors uses H and S,
            ' then PositionLightnessSlider uses L.
            UpdateNumericFields()
            PositionSelectors()
            PositionLightnessSlider()

            ' This path resets _colorSlot3 to -1 before SaveCustomColor; the color-list pick path
            ' does not.
            _colorSlot3 = -1

            SaveCustomColor()
        End If

    End Sub


    ''' <summary>
    ''' Uses the same circle test as a single click, so double-clicks outside the wheel do not apply
    ''' a color.
    ''' </summary>
    Private Sub OnColorWheelMouseMove(sender As Object, e As MouseEventArgs) Handles ColorSampleBox.DoubleClick
        If Math.Sqrt((e.X - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) * (e.X - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) + (e.Y - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8)) * (e.Y - ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8))) <
           ColorSampleBox.Width / NumericConstants.ConstantKeyValue(8) Then

            ApplyColor()
        End If
    End Sub

    ''' <summary>
    ''' Every bitmap is sized from the first basic or recent box. Each rectangle is drawn at (0,0)
    ''' with size Width-1 by Height-1 because DrawRectangle covers one extra pixel; a 20-pixel box
    ''' gets an outline over pixels 0 through 19.
    ''' </summary>
    Private Sub RenderSwatches()

        Dim b1 = New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)
        Dim g1 = Graphics.FromImage(b1)
        Dim b2 = New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)
        Dim g2 = Graphics.FromImage(b2)
        Dim g3 = New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)

        Dim g3Graphics = Graphics.FromImage(g3)

        Dim g4 = New Bitmap(RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width, RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height)
        Dim g5 = Graphics.FromImage(g4)

        Dim g6 = New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)
        Dim g7 = Graphics.FromImage(g6)

        Dim g8 = New Bitmap(BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width, BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height)
        Dim g9 = Graphics.FromImage(g8)

        ' The pens differ in color; p4 takes its width from a different constant than the other
        ' three.
        Dim p1 = New Pen(Color.White, NumericConstants.ConstantSingleValue(0))
        Dim p2 = New Pen(Color.LightGray, NumericConstants.ConstantSingleValue(0))
        Dim p3 = New Pen(Color.Black, NumericConstants.ConstantSingleValue(0))

        Dim p4 = New Pen(Color.Black, NumericConstants.ConstantSingleValue(20))

        g1.DrawRectangle(p4, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
        g2.DrawRectangle(p4, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

        g3Graphics.DrawRectangle(p3, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
        g5.DrawRectangle(p3, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), RecentColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))

        g7.DrawRectangle(p2, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
        g9.DrawRectangle(p1, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))
        g3Graphics.DrawRectangle(p3, NumericConstants.ConstantHashValue(0), NumericConstants.ConstantHashValue(0), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Width - NumericConstants.ConstantHashValue(1), BasicColorsPB(NumericConstants.ConstantHashValue(1)).Height - NumericConstants.ConstantHashValue(1))


        ' All basic boxes are cleared first, then one index range gets the g3 outline and the
        ' PicBox and RecentColorsPB boxes are cleared. The loops below then mark only the selected
        ' slot.
        For i = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(164)
            BasicColorsPB(i).Image = Nothing
        Next i

        For i = NumericConstants.ConstantHashValue(356) To NumericConstants.ConstantHashValue(141)
            BasicColorsPB(i).Image = g3
        Next i

        For i = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            PicBox(i).Image = Nothing
            RecentColorsPB(i).Image = Nothing
        Next i


        ' Only the basic box whose index equals _colorSlot4 is changed. Its bitmap depends on
        ' which range or listed index _colorSlot4 falls in, and every other box keeps the image
        ' set by the earlier loops.
        For i = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(164)

            If i = _colorSlot4 Then

                Select Case _colorSlot4

                    Case NumericConstants.ConstantHashValue(356) To NumericConstants.ConstantHashValue(141)
                        BasicColorsPB(i).Image = g6


                    Case NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(25), NumericConstants.ConstantHashValue(68) To NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(88) To NumericConstants.ConstantHashValue(30), NumericConstants.ConstantHashValue(10) To NumericConstants.ConstantHashValue(20), NumericConstants.ConstantHashValue(110), NumericConstants.ConstantHashValue(119), NumericConstants.ConstantHashValue(170), NumericConstants.ConstantHashValue(146)


                        BasicColorsPB(i).Image = g3


                    Case Else
                        BasicColorsPB(i).Image = g8


                End Select
            End If

        Next i


        ' A single _colorSlot4 value can address a PicBox or a recent box by subtracting an
        ' offset. For example, with offset c, _colorSlot4 = c + 3 highlights PicBox(3).
        For i = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            If i = _colorSlot4 - NumericConstants.ConstantHashValue(164) Then
                PicBox(i).Image = g4
            End If
        Next i

        For i = NumericConstants.ConstantHashValue(1) To NumericConstants.ConstantHashValue(65)
            If i = _colorSlot4 - NumericConstants.ConstantHashValue(817) Then
                RecentColorsPB(i).Image = g4
            End If
        Next i

        ' Graphics objects, pens and the unassigned bitmaps are disposed here. g3, g4, g6 and g8
        ' are kept because picture boxes may still display them.
        g1.Dispose()
        g2.Dispose()
        g3Graphics.Dispose()
        g5.Dispose()
        g7.Dispose()
        g9.Dispose()
        b1.Dispose()
        b2.Dispose()
        p1.Dispose()
        p2.Dispose()
        p3.Dispose()
        p4.Dispose()

    End Sub

    Private Sub ResetSelectorColors()

        ResultSwatch.BackColor = Color.White
        PrimaryColorBox.BackColor = Color.White
        SecondaryColorBox.BackColor = Color.White
        PreviewColorBox.BackColor = Color.White
    End Sub

    Private Sub SetSelectorsBlack()

        ResultSwatch.BackColor = Color.Black
        PrimaryColorBox.BackColor = Color.Black
        SecondaryColorBox.BackColor = Color.Black
        PreviewColorBox.BackColor = Color.Black
    End Sub

    Private Sub UpdateSelectionView()
        DrawGrayPolygon()
    End Sub

    ''' <summary>
    ''' A value equal to the upper constant wraps to 0, and -1 wraps to the top value; the spin
    ''' box's Minimum and Maximum must allow both for these checks to fire. Setting Value here
    ''' raises ValueChanged again, so ApplyHslToRgb runs in the nested call and once more
    ''' afterwards.
    ''' </summary>
    Private Sub OnHueWrapAround(sender As Object, e As EventArgs) Handles ChannelSpin3.ValueChanged

        If ChannelSpin3.Value = NumericConstants.ConstantHashValue(156) Then ChannelSpin3.Value = 0
        If ChannelSpin3.Value = -1 Then ChannelSpin3.Value = NumericConstants.ConstantHashValue(953)

        ApplyHslToRgb()
    End Sub

    Private Sub OnHslValueChanged(sender As Object, e As EventArgs) Handles ChannelSpin2.ValueChanged
        ApplyHslToRgb()
    End Sub

    Private Sub OnHslValueChangedAlt(sender As Object, e As EventArgs) Handles ChannelSpin1.ValueChanged
        ApplyHslToRgb()
    End Sub

    ''' <summary>
    ''' While ColorWheelLoadFlag is not True, spin-box edits are ignored entirely. Otherwise the
    ''' spin H, S and L values become an RGB color, stored in _numericColor and
    ''' ColorConverter.DefaultColor before the pie is redrawn.
    ''' </summary>
    Private Sub ApplyHslToRgb()

        If ColorWheelLoadFlag = True Then
            Dim Selected_Color As Color
            Selected_Color = ColorConverter.HslToColor(CDbl(ChannelSpin3.Value), CDbl(ChannelSpin2.Value), CDbl(ChannelSpin1.Value))

            _numericColor.R = Selected_Color.R
            _numericColor.G = Selected_Color.G
            _numericColor.B = Selected_Color.B

            ColorConverter.DefaultColor = Color.FromArgb(_numericColor.R, _numericColor.G, _numericColor.B)

            DrawHuePie()


        End If


    End Sub

    Private Sub OnBasicTabEnter(sender As Object, e As EventArgs) Handles ChannelSpin3.MouseDown
        _animationStep = NumericConstants.ConstantHashValue(48)
    End Sub

    Private Sub OnRecentTabEnter(sender As Object, e As EventArgs) Handles ChannelSpin2.MouseDown
        _animationStep = NumericConstants.ConstantHashValue(18)
    End Sub

    Private Sub OnCustomTabEnter(sender As Object, e As EventArgs) Handles ChannelSpin1.MouseDown
        _animationStep = NumericConstants.ConstantHashValue(67)
    End Sub

    ''' <summary>
    ''' SelectedIndex is zero-based and offset by the constant c, so index 0 gives c and index 2
    ''' gives c+2. No selection (-1) or a fifth tab matches no case and leaves the state unchanged.
    ''' Only the first and fourth tabs whiten the selectors and redraw the view.
    ''' </summary>
    Private Sub OnTabSelectedIndexChanged(sender As Object, e As EventArgs) Handles ColorTabs.SelectedIndexChanged
        _colorSlot2 = ColorTabs.SelectedIndex + NumericConstants.ConstantHashValue(1)

        Select Case _colorSlot2
            Case NumericConstants.ConstantHashValue(1)
                _animationStep = NumericConstants.ConstantHashValue(1)
                ResetSelectorColors()
                UpdateSelectionView()
            Case NumericConstants.ConstantHashValue(1) + 1
                _animationStep = NumericConstants.ConstantHashValue(120)
            Case NumericConstants.ConstantHashValue(1) + 2
                _animationStep = NumericConstants.ConstantHashValue(12)
            Case NumericConstants.ConstantHashValue(1) + 3
                _animationStep = NumericConstants.ConstantHashValue(4)
                ResetSelectorColors()
                UpdateSelectionView()
        End Select

    End Sub

    ''' <summary>
    ''' Both reset buttons redraw the selection view and then whiten the selectors.
    ''' </summary>
    Private Sub OnPanelResetA(sender As Object, e As EventArgs) Handles ResetButtonA.Click
        UpdateSelectionView()
        ResetSelectorColors()
    End Sub

    Private Sub OnPanelResetB(sender As Object, e As EventArgs) Handles ResetButtonB.Click
        UpdateSelectionView()
        ResetSelectorColors()
    End Sub

    ''' <summary>
    ''' Works like a wheel pick: RGB and HSL go into _currentColor, then the fields, selectors and
    ''' slider are refreshed and a custom color is saved.
    ''' </summary>
    Private Sub OnColorPicked(sender As Object, e As EventArgs) Handles ColorList.SelectedIndexChanged
        Dim hsl As New ColorConverter.HslColor

        hsl = ColorConverter.ColorToHsl(ColorList.SelectedColor.R, ColorList.SelectedColor.G, ColorList.SelectedColor.B)

        _currentColor.R = ColorList.SelectedColor.R
        _currentColor.G = ColorList.SelectedColor.G
        _currentColor.B = ColorList.SelectedColor.B

        _currentColor.H = hsl.H
        _currentColor.S = hsl.S
        _currentColor.L = hsl.L

        UpdateNumericFields()
        PositionSelectors()
        PositionLightnessSlider()

        SaveCustomColor()
    End Sub

    Private Sub OnHoverEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorList.Enter
        _animationStep = NumericConstants.ConstantHashValue(86)
    End Sub

    Private Sub OnAcceptClick(sender As Object, e As System.EventArgs) Handles ColorList.DoubleClick
        ApplyColor()
    End Sub


End Class
