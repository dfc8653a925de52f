Imports System.ComponentModel

''' <summary>
''' Caption followed on the same line by a separator line that runs to the right edge. Caption
''' text, font and colours are those of HeadingUnderlineAlternate; LineStyle sets the dash style
''' of the line.
''' </summary>
Public Class HeadingLine
    Inherits HeadingUnderlineAlternate

    Private sLineStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        Dim G As Graphics = pe.Graphics
        TextRenderer.DrawText(G, LabelText, LabelFont, New Point(-3, 0), LabelColor)
        Dim textSize As Size = TextRenderer.MeasureText(LabelText, LabelFont)
        Dim y As Integer = textSize.Height \ 2
        Using aPen As New Pen(If(Me.Enabled, LineColor, Color.LightGray))
            aPen.DashStyle = sLineStyle
            G.DrawLine(aPen, textSize.Width, y, Me.Width, y)
        End Using
    End Sub

    <Category("My Properties"), _
     DefaultValue(GetType(Drawing2D.DashStyle), "Solid"), _
     Description("The dash style of the line.")>
    Public Property LineStyle() As Drawing2D.DashStyle
        Get
            Return sLineStyle
        End Get
        Set(ByVal Value As Drawing2D.DashStyle)
            sLineStyle = Value
            Me.Refresh()
        End Set
    End Property

End Class
