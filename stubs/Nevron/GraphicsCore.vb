' Plain stand-in for the Nevron Chart renderer (graphics part): lengths, points, sizes, margins and
' the style records (stroke, fill, font, text, frame, light model) that the program builds in
' ChartStyler. They are data holders that keep what is set on them; NChartControl reads them when
' it draws. Written from the callers' usage only. Enum values that the program passes through
' CType(<constant>, Enum) are accepted whatever their number; unknown values draw as the default.

Imports System.Drawing.Drawing2D

Namespace Nevron

    ''' <summary>Horizontal alignment of text (values 0, 1 and 2 are used).</summary>
    Public Enum HorzAlign
        Left = 0
        Center = 1
        Right = 2
    End Enum

End Namespace

Namespace Nevron.GraphicsCore

    ''' <summary>Absolute measuring units of an NLength.</summary>
    Public Enum NGraphicsUnit
        Pixel = 0
        Point = 1
    End Enum

    ''' <summary>Relative measuring units of an NLength.</summary>
    Public Enum NRelativeUnit
        ParentPercentage = 0
    End Enum

    ''' <summary>A length with its unit: pixels, points or a percentage of the parent.</summary>
    <Serializable>
    Public Structure NLength
        Private ReadOnly _value As Single
        Private ReadOnly _unit As NGraphicsUnit
        Private ReadOnly _relative As Boolean

        ''' <summary>A length in points.</summary>
        Public Sub New(value As Single)
            Me.New(value, NGraphicsUnit.Point)
        End Sub

        Public Sub New(value As Single, unit As NGraphicsUnit)
            _value = value
            _unit = unit
            _relative = False
        End Sub

        Public Sub New(value As Single, unit As NRelativeUnit)
            _value = value
            _unit = NGraphicsUnit.Pixel
            _relative = True
        End Sub

        Public ReadOnly Property Value As Single
            Get
                Return _value
            End Get
        End Property

        ''' <summary>The absolute unit; meaningless when IsRelative.</summary>
        Public ReadOnly Property GraphicsUnit As NGraphicsUnit
            Get
                Return _unit
            End Get
        End Property

        ''' <summary>True for a percentage of the parent.</summary>
        Public ReadOnly Property IsRelative As Boolean
            Get
                Return _relative
            End Get
        End Property

        ''' <summary>The length in pixels; parentExtent is the size a percentage refers to.</summary>
        Public Function ToPixels(parentExtent As Single, dpi As Single) As Single
            If _relative Then Return _value * parentExtent / 100.0F
            If _unit = NGraphicsUnit.Point Then Return _value * dpi / 72.0F
            Return _value
        End Function

        Public Overrides Function ToString() As String
            If _relative Then Return _value.ToString(Globalization.CultureInfo.InvariantCulture) & "%"
            Return _value.ToString(Globalization.CultureInfo.InvariantCulture) & If(_unit = NGraphicsUnit.Point, "pt", "px")
        End Function
    End Structure

    ''' <summary>A point given by two lengths.</summary>
    <Serializable>
    Public Structure NPointL
        Public Sub New(x As NLength, y As NLength)
            Me.X = x
            Me.Y = y
        End Sub
        Public Property X As NLength
        Public Property Y As NLength
    End Structure

    ''' <summary>A size given by two lengths.</summary>
    <Serializable>
    Public Structure NSizeL
        Public Sub New(width As NLength, height As NLength)
            Me.Width = width
            Me.Height = height
        End Sub
        Public Property Width As NLength
        Public Property Height As NLength
    End Structure

    ''' <summary>Four margins given by lengths (left, top, right, bottom).</summary>
    <Serializable>
    Public Structure NMarginsL
        Public Sub New(left As NLength, top As NLength, right As NLength, bottom As NLength)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub
        Public Property Left As NLength
        Public Property Top As NLength
        Public Property Right As NLength
        Public Property Bottom As NLength
    End Structure

    ''' <summary>Dash pattern of a stroke.</summary>
    Public Enum LinePattern
        Solid = 0
        Dot = 1
        Dash = 2
        DashDot = 3
        DashDotDot = 4
    End Enum

    ''' <summary>Pen data: width, colour and dash pattern.</summary>
    <Serializable>
    Public Class NStrokeStyle
        Public Sub New()
            Width = New NLength(1.0F, NGraphicsUnit.Pixel)
            Color = Color.Black
            Pattern = LinePattern.Solid
            Factor = 1
        End Sub

        ''' <summary>
        ''' Width, colour and pattern. The two integers (the program passes 0 and 1) are kept as
        ''' PatternFactor and PatternScale and do not change the drawing.
        ''' </summary>
        Public Sub New(width As NLength, color As Color, pattern As LinePattern, patternFactor As Integer, patternScale As Integer)
            Me.Width = width
            Me.Color = color
            Me.Pattern = pattern
            Me.Factor = patternFactor
            Me.Scale = patternScale
        End Sub

        Public Property Width As NLength
        Public Property Color As Color
        Public Property Pattern As LinePattern
        Public Property Factor As Integer
        Public Property Scale As Integer

        ''' <summary>A GDI+ pen for this stroke, or Nothing when nothing would show.</summary>
        Public Function CreatePen(dpi As Single) As Pen
            Dim w = Width.ToPixels(0, dpi)
            If w <= 0 OrElse Color.A = 0 Then Return Nothing
            Dim p As New Pen(Color, Math.Max(1.0F, w))
            Select Case Pattern
                Case LinePattern.Dot : p.DashStyle = DashStyle.Dot
                Case LinePattern.Dash : p.DashStyle = DashStyle.Dash
                Case LinePattern.DashDot : p.DashStyle = DashStyle.DashDot
                Case LinePattern.DashDotDot : p.DashStyle = DashStyle.DashDotDot
                Case Else : p.DashStyle = DashStyle.Solid
            End Select
            Return p
        End Function
    End Class

    ''' <summary>Brush data: one colour with a transparency.</summary>
    <Serializable>
    Public Class NColorFillStyle
        Private _color As Color
        Private _transparency As Integer

        Public Sub New()
            Me.New(Color.White)
        End Sub

        Public Sub New(color As Color)
            _color = color
        End Sub

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
            End Set
        End Property

        ''' <summary>0 (opaque) to 100 (invisible); out-of-range values are clamped.</summary>
        Public ReadOnly Property TransparencyPercent As Integer
            Get
                Return _transparency
            End Get
        End Property

        Public Sub SetTransparencyPercent(percent As Integer)
            _transparency = Math.Max(0, Math.Min(100, percent))
        End Sub

        ''' <summary>The colour with the transparency applied to its alpha.</summary>
        Public Function GetEffectiveColor() As Color
            Dim a = CInt(Math.Round(_color.A * (100 - _transparency) / 100.0))
            Return Color.FromArgb(Math.Max(0, Math.Min(255, a)), _color)
        End Function
    End Class

    ''' <summary>Font data: family name, size in points and style.</summary>
    <Serializable>
    Public Class NFontStyle
        Public Sub New()
            Me.New("Arial", 9.0F, System.Drawing.FontStyle.Regular)
        End Sub

        Public Sub New(name As String, emSize As Single, style As System.Drawing.FontStyle)
            Me.Name = name
            Me.EmSize = emSize
            Me.Style = style
        End Sub

        Public Property Name As String
        Public Property EmSize As Single
        Public Property Style As System.Drawing.FontStyle

        ''' <summary>A GDI+ font; falls back to the generic sans-serif family.</summary>
        Public Function CreateFont() As Font
            Dim size = If(EmSize > 0, EmSize, 9.0F)
            Try
                Return New Font(If(String.IsNullOrEmpty(Name), "Arial", Name), size, Style, System.Drawing.GraphicsUnit.Point)
            Catch ex As ArgumentException
                Return New Font(FontFamily.GenericSansSerif, size, Style, System.Drawing.GraphicsUnit.Point)
            End Try
        End Function
    End Class

    ''' <summary>Alignment settings of a text.</summary>
    <Serializable>
    Public Class NStringFormatStyle
        Public Property HorzAlign As Nevron.HorzAlign = Nevron.HorzAlign.Center
    End Class

    ''' <summary>Text data: fill, font, orientation (degrees) and alignment.</summary>
    <Serializable>
    Public Class NTextStyle
        Public Property FillStyle As NColorFillStyle = New NColorFillStyle(Color.Black)
        Public Property FontStyle As NFontStyle = New NFontStyle()
        Public Property Orientation As Single
        Public Property StringFormatStyle As NStringFormatStyle = New NStringFormatStyle()
    End Class

    ''' <summary>Bevel of a frame border.</summary>
    Public Enum FrameBevelStyle
        None = 0
        Raised = 1
        Lowered = 2
    End Enum

    ''' <summary>A frame with an outer and an inner bevelled border.</summary>
    <Serializable>
    Public Class NStandardFrameStyle
        Public Property OuterBevelStyle As FrameBevelStyle
        Public Property InnerBevelStyle As FrameBevelStyle
        Public Property OuterBorderWidth As NLength
        Public Property InnerBorderWidth As NLength
        Public Property InnerBorderColor As Color = Color.Gray
    End Class

    ''' <summary>The preset lighting arrangements (the program picks one of 15).</summary>
    Public Enum PredefinedLightModel
        None = 0
        Preset1 = 1
        Preset2 = 2
        Preset3 = 3
        Preset4 = 4
        Preset5 = 5
        Preset6 = 6
        Preset7 = 7
        Preset8 = 8
        Preset9 = 9
        Preset10 = 10
        Preset11 = 11
        Preset12 = 12
        Preset13 = 13
        Preset14 = 14
    End Enum

    ''' <summary>Lighting of a 3-D chart: a preset and an ambient colour.</summary>
    <Serializable>
    Public Class NLightModel
        Public Sub New()
        End Sub

        Public ReadOnly Property PredefinedModel As PredefinedLightModel

        Public Sub SetPredefinedLightModel(model As PredefinedLightModel)
            _PredefinedModel = model
        End Sub

        Public Property GlobalAmbientLight As Color = Color.FromArgb(255, 64, 64, 64)
    End Class

End Namespace
