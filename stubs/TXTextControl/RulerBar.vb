' Small working replacement of the TX Text Control library for this project (PASS 2025).
' RulerBar: a horizontal ruler in inches (eighths, halves and numbered inches), drawn at screen resolution.

Namespace TXTextControl

    ''' <summary>
    ''' Draws only a fixed inch scale at screen DPI, unlike the TX Text Control RulerBar, which also
    ''' shows the indent and tab markers of the paragraphs of a bound text control and lets the user
    ''' drag them.
    ''' </summary>
    Public Class RulerBar
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Height = 25
            BackColor = SystemColors.Control
            Font = New Font("Arial", 7.0F)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim perInch As Single = g.DpiX
            Dim x0 As Single = perInch * 0.25F
            g.FillRectangle(Brushes.White, x0, 3, Width - x0 * 2, Height - 6)
            Dim i As Integer = 0
            While x0 + i * perInch / 8 < Width - x0
                Dim x As Single = x0 + i * perInch / 8
                Dim len As Single = If(i Mod 8 = 0, Height - 8, If(i Mod 4 = 0, 6, 3))
                If i Mod 8 = 0 AndAlso i > 0 Then
                    Dim s As String = (i \ 8).ToString()
                    Dim sz = g.MeasureString(s, Font)
                    g.DrawString(s, Font, Brushes.Black, x - sz.Width / 2, (Height - sz.Height) / 2)
                ElseIf i Mod 8 <> 0 Then
                    g.DrawLine(Pens.Gray, x, Height / 2.0F - len / 2, x, Height / 2.0F + len / 2)
                End If
                i += 1
            End While
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub
    End Class

End Namespace
