Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D

''' <summary>
''' Small painters for the option and style dialogs: colour and fill swatches on split buttons and
''' the line samples of the saved-line list.
''' </summary>
Module StyleApplier

    ''' <summary>
    ''' Shows colour as a swatch on the button face. mode -1 fills the whole face; any other mode
    ''' leaves a one-pixel frame in the button's border colour.
    ''' </summary>
    Public Sub SetButtonColor(ByVal mode As Integer, ByRef button As GALVITRO2.SplitButton, ByVal color As Color)
        If button Is Nothing Then Exit Sub
        Dim w As Integer = Math.Max(button.Width - 8, 4)
        Dim h As Integer = Math.Max(button.Height - 8, 4)
        Dim swatch As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(swatch)
            g.Clear(Color.White)
            Using brush As New SolidBrush(color)
                If mode = -1 Then
                    g.FillRectangle(brush, 0, 0, w, h)
                Else
                    g.FillRectangle(brush, 1, 1, w - 2, h - 2)
                End If
            End Using
            g.DrawRectangle(Pens.Gray, 0, 0, w - 1, h - 1)
        End Using
        button.Image = swatch
    End Sub

    ''' <summary>The toolbar's colour buttons use the same swatch as SetButtonColor.</summary>
    Public Sub ApplyButtonStyle(ByVal mode As Integer, ByRef button As GALVITRO2.SplitButton, ByVal color As Color)
        SetButtonColor(mode, button, color)
    End Sub

    ''' <summary>
    ''' Shows a fill on its split button: kind 0 is the solid colour of the fill with its alpha.
    ''' mode is passed on as the swatch mode of SetButtonColor.
    ''' </summary>
    Public Sub InitiateFills(ByVal mode As Integer, ByVal kind As Integer, ByRef button As GALVITRO2.SplitButton, ByRef fill As ChartModel.FillStructure)
        SetButtonColor(mode, button, fill.SolidColor)
    End Sub

    ''' <summary>
    ''' Called when a split button's drop-down window is about to open: lays the window out the way
    ''' the plot windows do, so the colour window stays open while its values go to other windows.
    ''' </summary>
    Public Sub SendMessageToWindow(ByRef button As GALVITRO2.SplitButton)
        ButtonImages.SetupSplitButtonLayout(button)
    End Sub

    ''' <summary>
    ''' Draws a saved line into image: a white picture of the box's size with a frame of
    ''' frameColor frameWidth pixels wide (the list's normal, hot and selected states), and the
    ''' line across the middle in the format's colour and transparency, lineWidth pixels wide,
    ''' dashed by its Style.
    ''' </summary>
    Public Sub LineSample(ByVal height As Integer, ByVal width As Integer, ByVal lineWidth As Integer, ByVal frameColor As Color, ByVal frameWidth As Integer, ByRef lineFormat As ChartModel.LineFormatStructure, ByRef image As Image)
        Dim bmp As New Bitmap(Math.Max(width, 1), Math.Max(height, 1))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim lineColor As Color = Color.FromArgb(PlotDrawingHelpers.TransparencyToAlpha(lineFormat.Transparency), lineFormat.Fill.SolidColor)
            Using pen As New Pen(lineColor, Math.Max(lineWidth, 1) + 1)
                pen.DashStyle = CType(Math.Abs(lineFormat.Style.Pattern.PatternChoice) Mod 5, DashStyle)
                Dim y As Integer = bmp.Height \ 2
                g.DrawLine(pen, 8, y, bmp.Width - 8, y)
            End Using
            If frameWidth > 0 Then
                Using framePen As New Pen(frameColor, frameWidth)
                    framePen.Alignment = PenAlignment.Inset
                    g.DrawRectangle(framePen, 0, 0, bmp.Width - 1, bmp.Height - 1)
                End Using
            End If
        End Using
        image = bmp
    End Sub

End Module
