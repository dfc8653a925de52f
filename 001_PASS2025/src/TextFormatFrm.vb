''' <summary>
''' Lets the user edit a text line's color, font name, font size and transparency, writing each
''' change into _textLine and then calling UpdatePreview. Color choices from the split button or the
''' picker are added to the recent colors before being stored back as an ARGB integer. The font and
''' transparency handlers return early until FormLoaded is set.
''' </summary>
Public Class TextFormatFrm
    Friend _lastIndex As Integer

    Public FormLoaded As Boolean

    Friend _textLine As ChartModel.TextLineStructure
    Friend _originalColor As Integer

    Public Cancelled As Boolean

    Friend _pendingText As String

    Friend _retainedValue As Integer
    Friend _isDirty As Boolean

    Private _colorOption As Integer

    Private Sub ColorButton_ColorSelected(a As Object, b As EventArgs)
        ' The color is stored as an ARGB integer, so it is turned into a Color for the picker and
        ' back with ToArgb afterwards.
        Dim temp_Color As Color = Color.FromArgb(_textLine.Color)

        ButtonImages.SelectColor(CType(a, GALVITRO2.SplitButton).SelectedIndex + ConstantTable2.ConstantHashValue(1), ColorSplitButton, temp_Color)
        ShapeDataIo.AddRecentColor(temp_Color)
        _textLine.Color = temp_Color.ToArgb
        UpdatePreview()
    End Sub
    Private Sub ColorButton_DropDownOpening(a As Object, b As EventArgs)
        ButtonImages.RefreshColorMenu(ColorSplitButton)
    End Sub
    Private Sub ColorButton_MoreColors(a As Object, b As EventArgs)
        Dim temp_Color As Color = Color.FromArgb(_textLine.Color)

        ButtonImages.PickColor(ColorSplitButton, temp_Color, _colorOption)
        ShapeDataIo.AddRecentColor(temp_Color)
        _textLine.Color = temp_Color.ToArgb
        UpdatePreview()
    End Sub

    Public Sub GhostReset()
        ' Only the color is restored here; font and transparency edits stay as they are.
        _textLine.Color = _originalColor
        UpdatePreview()
    End Sub

    Private Sub FontNameComboBox_SelectedValueChanged(a As Object, b As EventArgs)
        ' Skips changes fired while the controls are being filled before load finishes.
        If FormLoaded = False Then Exit Sub

        _textLine.Font.FontName = FontNameComboBox.Text
        UpdatePreview()

    End Sub
    Private Sub FontSizeSpinBox_ValueChanged(a As Object, b As EventArgs)
        If FormLoaded = False Then Exit Sub

        ' CInt rounds half to even, so a spin value of 10.5 becomes 10 and 11.5 becomes 12.
        _textLine.Font.Size = CInt(CType(FontSizeSpinBox, NumericUpDown).Value)
        UpdatePreview()

    End Sub
    Private Sub TransparencySpinBox_ValueChanged(a As Object, b As EventArgs)
        If FormLoaded = False Then Exit Sub

        _textLine.Transparency = CInt(CType(TransparencySpinBox, NumericUpDown).Value)
        UpdatePreview()
    End Sub
    Private Sub ClearHelp_Validating(a As Object, b As System.ComponentModel.CancelEventArgs)
        Dim NewHelpText As String = ""

        ' Sends an empty string so any help text shown is cleared when this control validates.
        WindowMessenger.SendText(NewHelpText, ConstantTable2.ConstantHashValue(0))
    End Sub
End Class
