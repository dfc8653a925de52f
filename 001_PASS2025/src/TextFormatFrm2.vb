' Lets the user restyle one chart text line: the color buttons, font name box and size and
' transparency spinners each write their value into TextLine and then call GhostUpdate.
' OriginalColor holds the color to restore through GhostReset. FormLoaded must be set after the
' controls are filled, because the font and transparency handlers ignore changes until it is true.
Imports GALVITRO2

Public Class TextFormatFrm2

    '*********************************************
    '*** Public Variables for Permanent Storage up here
    Friend _selectionIndex As Integer
    Public FormLoaded As Boolean
    Friend TextLine As ChartModel.TextLineStructure
    Friend OriginalColor As Integer
    Public Cancelled As Boolean
    Friend _fontName As String
    Friend _fontSize As Integer
    Friend _isBold As Boolean
    Private ColorCount As Integer

    Private Sub ButtonSplit2_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim myButt As Button
        ' The current text color is passed in, and whatever myColor holds after the call is stored
        ' in TextLine.Color and the recent colors.
        Dim myColor As Color = Color.FromArgb(TextLine.Color)

        ' SelectColor receives a one-based position, so the first menu entry (SelectedIndex 0) is
        ' passed as 1.
        Dim colorIndex As Integer = CType(sender, GALVITRO2.SplitButton).SelectedIndex + 1
        myButt = ColorButton
        ButtonImages.SelectColor(colorIndex, myButt, myColor)
        ' The button travels through a Button variable and is cast back to SplitButton before it
        ' is reassigned.
        ColorButton = CType(myButt, GALVITRO2.SplitButton)
        TextLine.Color = myColor.ToArgb
        ShapeDataIo.AddRecentColor(myColor)
        GhostUpdate()

    End Sub

    Private Sub ButtonSplit1_SplitButtonClicked(sender As Object, e As EventArgs)
        Dim CT1 As GALVITRO2.SplitButton

        CT1 = ColorButton
        ButtonImages.ShowColorMenu(CT1)
        ColorButton = CT1
    End Sub

    Private Sub ButtonSplit4_ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim myButt As Button
        Dim myColor As Color = Color.FromArgb(TextLine.Color)

        myButt = ColorButton
        ButtonImages.PickColor(myButt, myColor, ColorCount)
        ColorButton = CType(myButt, GALVITRO2.SplitButton)
        TextLine.Color = myColor.ToArgb
        ShapeDataIo.AddRecentColor(myColor)
        GhostUpdate()

    End Sub

    ''' <summary>
    ''' Only the color is restored here, from OriginalColor; font and transparency edits are kept.
    ''' </summary>
    Public Sub GhostReset()
        '*** Reset to original settings if cancel
        TextLine.Color = OriginalColor
        GhostUpdate()

    End Sub

    Private Sub FontFamilyCmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If FormLoaded Then
            TextLine.Font.FontName = DirectCast(FontNameBox, ComboBox).Text
            GhostUpdate()
        End If
    End Sub

    Private Sub FontSizeNum_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If FormLoaded Then
            ' Convert.ToInt32 rounds a Decimal to the nearest even integer, so 10.5 becomes 10.
            TextLine.Font.Size = Convert.ToInt32(DirectCast(FontSizeSpin, NumericUpDown).Value)
            GhostUpdate()
        End If
    End Sub

    Private Sub TransNum_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If FormLoaded Then
            TextLine.Transparency = Convert.ToInt32(DirectCast(TransparencySpin, NumericUpDown).Value)
            GhostUpdate()
        End If
    End Sub

End Class
