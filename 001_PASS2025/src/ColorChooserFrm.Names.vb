''' <summary>The colour chooser's accept step, which its apply button and double-clicks call but no piece wrote.</summary>
Partial Public Class ColorChooserFrm

    ''' <summary>
    ''' Builds the dialog around MyColor: layout, basic, recent and custom swatches (recent before
    ''' custom), the spectrum, markers, slider and fields at MyColor, and the wheel's spins at its
    ''' colour before they may redraw it. Cancelled stays True unless ApplyColor accepts.
    ''' </summary>
    Private Sub ColorChooserFrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim hsl As ColorConverter.HslColor = ColorConverter.ColorToHsl(MyColor.R, MyColor.G, MyColor.B)
        Cancelled = True
        ApplyLayout()
        InitBasicColorBoxes()
        InitRecentColorBoxes()
        InitCustomColorBoxes()
        DrawSwatchBackground(PrimarySwatch)
        _currentColor.R = MyColor.R
        _currentColor.G = MyColor.G
        _currentColor.B = MyColor.B
        _currentColor.H = hsl.H
        _currentColor.S = hsl.S
        _currentColor.L = hsl.L
        UpdateNumericFields()
        PositionSelectors()
        PositionLightnessSlider()
        ResetSelectorColors()
        UpdateSelectionView()
        SaveCustomColor()
        hsl = ColorConverter.ColorToHsl(ColorConverter.DefaultColor.R, ColorConverter.DefaultColor.G, ColorConverter.DefaultColor.B)
        ChannelSpin3.Value = hsl.H
        ChannelSpin2.Value = hsl.S
        ChannelSpin1.Value = hsl.L
        ColorWheelLoadFlag = True
    End Sub

    ''' <summary>
    ''' Accepts the colour shown in FirstSwatch (SaveCustomColor keeps it there): MyColor takes it,
    ''' Cancelled is cleared and the dialog closes, so PickColor and PickColorInto read the pick.
    ''' </summary>
    Private Sub ApplyColor()
        MyColor = FirstSwatch.BackColor
        Cancelled = False
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
