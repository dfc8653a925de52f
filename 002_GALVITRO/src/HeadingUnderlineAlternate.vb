' Paints a heading: a line of text with a horizontal rule underneath, and sizes its own height to
' fit. The Label field is never placed on the control; it only stores the text, font and colour
' that OnPaint draws with TextRenderer. Each property setter refreshes the control, so changes are
' painted at once.
Imports System.ComponentModel

Public Class HeadingUnderlineAlternate
    Inherits Control

    Public Label As New Label
    Const DFString As String = "Tahoma, 7.6pt, style=Bold"
    Shared ReadOnly DF As Font = DefaultFonts.mySmallLabelFont

    Sub New()
        Label.Text = "MyLabel"
        Label.Font = DF
        Label.ForeColor = DefaultProperties.myLabelColor
    End Sub

    Private sLineColor As Color = DefaultProperties.mySeparatorLineColor

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        'Draw label and line
        Dim G As Graphics = pe.Graphics
        ' The text is drawn starting three pixels left of the control's origin.
        TextRenderer.DrawText(G, LabelText, LabelFont, New Point(-3, 0), LabelColor)
        ' The measured height is converted to Integer, so 13.8 becomes 14, which puts the line at
        ' y = 16 and sets the control height to 17.
        Dim L As Integer = G.MeasureString(LabelText, LabelFont).Height
        Dim aPen As Pen
        If Me.Enabled Then
            aPen = New Pen(sLineColor)
        Else
            aPen = New Pen(Color.LightGray)
        End If
        pe.Graphics.DrawLine(aPen, 0, L + 2, Me.Width, L + 2)
        aPen.Dispose()
        ' Height is reset on every paint, keeping the control exactly one pixel taller than the
        ' line's position.
        Me.Height = L + 3
    End Sub

    <Category("My Properties"), _
     Description("The label text.")>
    Public Property LabelText() As String
        Get
            Return Label.Text
        End Get
        Set(ByVal sText As String)
            Label.Text = sText
            Me.Refresh()
        End Set
    End Property

    <Description("The font for the label."), _
     DefaultValue(GetType(System.Drawing.Font), DFString), _
     Category("My Properties")>
    Public Property LabelFont() As Font
        Get
            Return Label.Font
        End Get
        Set(ByVal Value As Drawing.Font)
            If Value Is Nothing Then
                Value = DF
            End If
            Label.Font = Value
            Me.Refresh()
        End Set
    End Property

    <Category("My Properties"), _
     DefaultValue(GetType(Color), "0, 21, 110"), _
     Description("The panel label forecolor.")>
    Public Property LabelColor() As Color
        Get
            Return Label.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' For a Color, = Nothing compares against the empty colour, so assigning Color.Empty
            ' restores the default label colour.
            If Value = Nothing Then
                Value = DefaultProperties.myLabelColor
            End If
            Label.ForeColor = Value
            Me.Refresh()
        End Set
    End Property

    <Category("My Properties"), _
     DefaultValue(GetType(Color), "164, 190, 244"), _
     Description("The panel line color.")>
    Public Property LineColor() As Color
        Get
            Return sLineColor
        End Get
        Set(ByVal Color As System.Drawing.Color)
            ' As with LabelColor, an empty colour falls back to the default separator colour.
            If Color = Nothing Then
                Color = DefaultProperties.mySeparatorLineColor
            End If
            sLineColor = Color
            Me.Refresh()
        End Set
    End Property

End Class
