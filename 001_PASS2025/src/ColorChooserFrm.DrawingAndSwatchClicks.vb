' Draws the color chooser's bitmaps and handles clicks on its three swatch groups: basic colors,
' custom picture boxes and recent colors. Each drawing routine builds a new Bitmap sized to its
' target control, paints it with GDI+ and assigns it to that control's image or background. Each
' click handler finds the sender in its 1-based control array and ignores index 0 or a sender that
' isn't found. It then loads the color, draws a selection frame on that swatch and records the
' group and slot in _colorSlot3. Basic and custom loads fill both the RGB and HSL fields of
' _currentColor before the numeric fields, selectors, slider and FirstSwatch refresh from it.
Option Strict Off
Option Explicit On

Partial Public Class ColorChooserFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints a 157 by 157 hue and saturation field at a fixed third HSL component of 120. Column i
    ''' is the first HslToColor argument, which DrawHuePie also uses as hue and wraps at 156. Row j
    ''' is the second argument, flipped so that j = 0 sits at the bottom.
    ''' </summary>
    Private Sub DrawSwatchBackground(ByRef btn As PictureBox)
        Dim bm As New Bitmap(btn.Width, btn.Height)
        Using g As Graphics = Graphics.FromImage(bm)
            With g

                Dim p1 As New Pen(Color.Black, 1)
                Dim i As Integer, j As Integer

                For i = 0 To 156
                    For j = 0 To 156
                        p1.Color = ColorConverter.HslToColor(i, j, 120)
                        ' Each cell is a two-pixel vertical stroke, so j = 0 covers rows 156 to
                        ' 157 and j = 156 covers rows 0 to 1, which fills the field with no gaps.
                        .DrawLine(p1, i, 156 - j, i, 156 - j + 1)
                    Next
                Next
                p1.Dispose()

            End With
        End Using
        btn.BackgroundImage = bm
    End Sub

    ''' <summary>
    ''' Paints the preview strip with horizontal bands in which only the third HslToColor argument
    ''' varies, from 0 at the bottom to 156 at the top. The two parameters are held fixed as the
    ''' first two arguments.
    ''' </summary>
    Private Sub DrawSaturationPreview(ByVal SatVal As Double, ByVal LumVal As Double)

        Dim bm As New Bitmap(SecondarySwatch.Width, SecondarySwatch.Height)
        Using g As Graphics = Graphics.FromImage(bm)
            With g

                Dim p1 As New Pen(Color.Black, 1)
                Dim j As Integer

                For j = 0 To 156
                    p1.Color = ColorConverter.HslToColor(SatVal, LumVal, j)
                    ' With y = 157 - j, j = 0 lands on row 157 and j = 156 on row 1, and each band
                    ' spans the full strip width starting at x = 1.
                    .DrawLine(p1, 1, 156 - j + 1, SecondarySwatch.Width, 156 - j + 1)
                Next
                p1.Dispose()

            End With
        End Using
        SecondarySwatch.BackgroundImage = bm
    End Sub

    ''' <summary>
    ''' Draws the left-pointing triangle with vertices (2,9), (13,2) and (13,16), filled light gray
    ''' with a black outline. It replaces the button's image rather than drawing over it.
    ''' </summary>
    Private Sub DrawGrayPolygon()

        Dim Bmp As New Bitmap(PickButton.Width, PickButton.Height)
        Using G1 As Graphics = Graphics.FromImage(Bmp)
            With G1

                Dim p1 As New Pen(Color.Black, 1)
                Dim grdbrush As SolidBrush
                Dim P() As Point

                grdbrush = New SolidBrush(Color.LightGray)

                ReDim P(2)

                P(0).X = 2
                P(0).Y = 9
                P(1).X = 13
                P(1).Y = 2
                P(2).X = 13
                P(2).Y = 16
                .FillPolygon(grdbrush, P)
                .DrawPolygon(p1, P)
                p1.Dispose()
                grdbrush.Dispose()

            End With
        End Using
        PickButton.BackColor = Color.Transparent
        PickButton.Image = Bmp
    End Sub

    ''' <summary>
    ''' Draws the same triangle as DrawGrayPolygon, but with a black fill.
    ''' </summary>
    Private Sub DrawBlackPolygon()

        Dim Bmp As New Bitmap(PickButton.Width, PickButton.Height)
        Using G1 As Graphics = Graphics.FromImage(Bmp)
            With G1

                Dim p1 As New Pen(Color.Black, 1)
                Dim grdbrush As SolidBrush
                Dim P() As Point

                grdbrush = New SolidBrush(Color.Black)

                ReDim P(2)

                P(0).X = 2
                P(0).Y = 9
                P(1).X = 13
                P(1).Y = 2
                P(2).X = 13
                P(2).Y = 16
                .FillPolygon(grdbrush, P)
                .DrawPolygon(p1, P)
                p1.Dispose()
                grdbrush.Dispose()

            End With
        End Using
        PickButton.BackColor = Color.Transparent
        PickButton.Image = Bmp
    End Sub

    ''' <summary>
    ''' Draws a ring of AlphaSpinBox.Value slices with hues evenly stepped from
    ''' ColorConverter.DefaultColor, then overlays a white disc with a smaller disc of the base
    ''' color inside it. All arrays are 1-based and slot 0 stays unused; the code expects at least
    ''' one section.
    ''' </summary>
    Private Sub DrawHuePie()

        Dim StartAngles() As Integer
        Dim Sweep As Double
        Dim SweepAngle As Integer, Sections As Integer
        Dim BaseColor As Color
        Dim CenterBrush As SolidBrush
        Dim HueStep As Double

        Dim Bmp As New Bitmap(ColorSampleBox.Width, ColorSampleBox.Height)
        Using G1 As Graphics = Graphics.FromImage(Bmp)

            Dim WhiteBrush As New SolidBrush(Color.White)

            BaseColor = ColorConverter.DefaultColor
            Sections = CInt(AlphaSpinBox.Value)
            Sweep = 360 / Sections
            SweepAngle = CInt(Sweep)
            StartAngles = New Integer(Sections) {}
            ' GDI+ measures angles clockwise from the positive x axis, so 270 points straight up
            ' and the first slice is centred on the top.
            StartAngles(1) = CInt(270 - Sweep / 2)

            For i As Integer = 2 To Sections
                ' With 6 sections the sweep is 60, giving start angles 240, 300, 360, 420→60, 120
                ' and 180. A value of exactly 360 is kept because it is equivalent to 0.
                StartAngles(i) = CInt(270 - Sweep / 2 + (i - 1) * Sweep)
                If StartAngles(i) > 360 Then
                    StartAngles(i) = StartAngles(i) - 360
                End If
            Next

            Dim Hues(Sections) As Integer
            Dim Hsl As ColorConverter.HslColor = ColorConverter.ColorToHsl(BaseColor.R, BaseColor.G, BaseColor.B)
            Dim Saturation As Integer = Hsl.S
            Dim Luminance As Integer = Hsl.L
            Hues(1) = Hsl.H
            ' Hues are on a 0–156 scale and wrap by subtracting 156. For example, with base hue
            ' 140 and 6 sections the step is 26, so the second hue is 166, which wraps to 10.
            HueStep = 156 / Sections

            For i As Integer = 2 To Sections
                Hues(i) = CInt(Hues(i - 1) + HueStep)
                If Hues(i) > 156 Then
                    Hues(i) = Hues(i) - 156
                End If
            Next

            Dim SectionColors(Sections) As Color
            SectionColors(1) = BaseColor
            For i As Integer = 2 To Sections
                SectionColors(i) = ColorConverter.HslToColor(Hues(i), Saturation, Luminance)
            Next

            ' The shared ColorTable is replaced on every redraw and sized to this section count,
            ' so other readers see only the latest slice colors, at indexes 1 to Sections.
            ColorConverter.ColorTable = New Color(Sections) {}
            For i As Integer = 1 To Sections
                ColorConverter.ColorTable(i) = SectionColors(i)
            Next

            Dim Brushes(Sections) As SolidBrush
            If Sections > 2 Then
                For i As Integer = 1 To Sections
                    Brushes(i) = New SolidBrush(SectionColors(i))
                    ' With more than two slices, rounding of the start angles and the sweep can
                    ' leave thin unpainted wedges. Widening each slice by one degree makes
                    ' neighbours overlap instead.
                    G1.FillPie(Brushes(i), 0, 0, ColorSampleBox.Width, ColorSampleBox.Height, StartAngles(i), SweepAngle + 1)
                Next
            Else
                For i As Integer = 1 To Sections
                    Brushes(i) = New SolidBrush(SectionColors(i))
                    G1.FillPie(Brushes(i), 0, 0, ColorSampleBox.Width, ColorSampleBox.Height, StartAngles(i), SweepAngle)
                Next
            End If

            ' The white disc spans the middle half of the box, and the base-color disc is inset 2
            ' pixels inside it, leaving a white ring.
            G1.FillEllipse(WhiteBrush, CInt(ColorSampleBox.Width / 4), CInt(ColorSampleBox.Width / 4), CInt(ColorSampleBox.Width / 2), CInt(ColorSampleBox.Width / 2))

            CenterBrush = New SolidBrush(BaseColor)
            G1.FillEllipse(CenterBrush, CInt(ColorSampleBox.Width / 4) + 2, CInt(ColorSampleBox.Width / 4) + 2, CInt(ColorSampleBox.Width / 2) - 4, CInt(ColorSampleBox.Width / 2) - 4)
            CenterBrush.Dispose()
            WhiteBrush.Dispose()
            For i As Integer = 1 To Sections
                Brushes(i).Dispose()
            Next

        End Using
        ColorSampleBox.Image = Bmp
    End Sub

    ''' <summary>
    ''' This handler does not call ResetSelectorColors or UpdateSelectionView, unlike the other two
    ''' swatch handlers.
    ''' </summary>
    Private Sub BasicColorsPB_Click(sender As Object, e As EventArgs)

        Me.RenderSwatches()

        Dim Index As Integer = Array.IndexOf(BasicColorsPB, sender)
        Dim BMP As Bitmap
        Dim G As Graphics
        Dim p As Pen

        ' IndexOf returns -1 for an unknown sender, and slot 0 of the array is unused, so both
        ' cases stop here.
        If Index < 1 Then Exit Sub

        Me.SelectBasicColor(Index)

        BMP = New Bitmap(BasicColorsPB(1).Width, BasicColorsPB(1).Height)

        G = Graphics.FromImage(BMP)
        p = New Pen(Color.Black, 1.5)

        With G
            .DrawRectangle(p, 2, 2, BasicColorsPB(1).Width - 4, BasicColorsPB(1).Height - 4)
        End With
        G.Dispose()
        p.Dispose()

        ' Basic-color selections store the raw index in _colorSlot3. The other groups add 30
        ' (custom) or 20 (recent), so that clicking PicBox(3), for example, stores 33.
        Me._colorSlot3 = Index
        Me._animationStep = 2

        BasicColorsPB(Index).Image = BMP

        BasicColorsPB(Index).Focus()

    End Sub

    Private Sub OnBasicColorsChanged(sender As Object, e As EventArgs)
        Me.ApplyColor()
    End Sub

    Private Sub PicBox_Click(sender As Object, e As EventArgs)

        Me.RenderSwatches()
        Me.ResetSelectorColors()
        Me.UpdateSelectionView()

        ' The common refresh steps at the top of this handler run even if the sender is then
        ' rejected.
        Dim Index As Integer = Array.IndexOf(PicBox, sender)
        Dim BMP As Bitmap
        Dim G As Graphics
        Dim p As Pen

        If Index < 1 Then Exit Sub

        Me.LoadColorFromPicBox(Index)

        BMP = New Bitmap(Me.PicBox(1).Width, Me.PicBox(1).Height)

        G = Graphics.FromImage(BMP)
        p = New Pen(Color.Black, 1.5)

        G.DrawRectangle(p, 2, 2, PicBox(1).Width - 4, PicBox(1).Height - 4)
        G.Dispose()
        p.Dispose()

        Me._colorSlot3 = Index + 30
        Me._animationStep = 10

        Me.PicBox(Index).Image = BMP

        PicBox(Index).Focus()
    End Sub

    Private Sub OnPicBoxChanged(sender As Object, e As EventArgs)
        Me.ApplyColor()
    End Sub

    Private Sub RecentColorsPB_Click(sender As Object, e As EventArgs)

        Me.RenderSwatches()
        Me.ResetSelectorColors()
        Me.UpdateSelectionView()

        Dim ColorIndex As Integer = Array.IndexOf(RecentColorsPB, sender)
        Dim BMP As Bitmap
        Dim G As Graphics
        Dim p As Pen

        If ColorIndex < 1 Then Exit Sub

        Me.ApplyRecentColor(ColorIndex)

        ' The frame bitmap is sized from PicBox(1) rather than from the clicked recent swatch.
        BMP = New Bitmap(Me.PicBox(1).Width, Me.PicBox(1).Height)

        G = Graphics.FromImage(BMP)
        p = New Pen(Color.Black, 1.5)

        G.DrawRectangle(p, 2, 2, PicBox(1).Width - 4, PicBox(1).Height - 4)
        G.Dispose()
        p.Dispose()

        Me._colorSlot3 = ColorIndex + 20
        Me._animationStep = 18

        Me.RecentColorsPB(ColorIndex).Image = BMP

        RecentColorsPB(ColorIndex).Focus()
    End Sub

    Private Sub OnRecentColorsChanged(sender As Object, e As EventArgs)
        Me.ApplyColor()
    End Sub

    ''' <summary>
    ''' Copies the RGB values of BasicColors(Index) and their HSL conversion into _currentColor, so
    ''' both representations agree before any dependent control reads them. SaveCustomColor runs
    ''' last because it reads the fully updated _currentColor.
    ''' </summary>
    Private Sub SelectBasicColor(ByVal Index As Integer)

        Dim rgbb As ColorConverter.HslColor

        rgbb = ColorConverter.ColorToHsl(BasicColors(Index).R, BasicColors(Index).G, BasicColors(Index).B)

        _currentColor.R = BasicColors(Index).R
        _currentColor.G = BasicColors(Index).G
        _currentColor.B = BasicColors(Index).B
        _currentColor.H = rgbb.H
        _currentColor.S = rgbb.S
        _currentColor.L = rgbb.L

        Call UpdateNumericFields()
        Call PositionSelectors()
        Call PositionLightnessSlider()
        Call SaveCustomColor()
    End Sub

    ''' <summary>
    ''' FromArgb with three components gives an opaque color. ToArgb packs alpha, red, green and
    ''' blue into a single Integer before it is handed on together with the _isLoading flag.
    ''' </summary>
    Private Sub SaveCustomColor()
        FirstSwatch.BackColor = Color.FromArgb(_currentColor.R, _currentColor.G, _currentColor.B)
        PlotDrawingHelpers.ApplyFormatValue(_isLoading, ColorSlot6, FirstSwatch.BackColor.ToArgb())
    End Sub

    ''' <summary>
    ''' Mirrors SelectBasicColor, but the color source is the BackColor of the clicked PicBox, and
    ''' the same update order is kept.
    ''' </summary>
    Private Sub LoadColorFromPicBox(ByVal Index As Integer)

        Dim rgbb As ColorConverter.HslColor

        rgbb = ColorConverter.ColorToHsl(PicBox(Index).BackColor.R, PicBox(Index).BackColor.G, PicBox(Index).BackColor.B)

        _currentColor.R = PicBox(Index).BackColor.R
        _currentColor.G = PicBox(Index).BackColor.G
        _currentColor.B = PicBox(Index).BackColor.B
        _currentColor.H = rgbb.H
        _currentColor.S = rgbb.S
        _currentColor.L = rgbb.L

        Call UpdateNumericFields()
        Call PositionSelectors()
        Call PositionLightnessSlider()
        Call SaveCustomColor()
    End Sub

End Class
