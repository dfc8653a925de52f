''' <summary>
''' A panel that docks to fill its parent and paints double-buffered. It takes its back color and
''' padding from DefaultProperties and its font from DefaultFonts.myFont. The Dock, Font and
''' BackColor overrides pass the value to the base panel and repaint at once. Font and BackColor
''' fall back to the shared defaults when given Nothing or an empty color. The ShouldSerialize and
''' Reset pairs let the designer leave out or restore values that equal those defaults.
''' </summary>
Public Class PanelFormBack
    Inherits System.Windows.Forms.Panel

    Public Sub New()
        ' This removes the flicker when the form is resized.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' ResizeRedraw makes every resize invalidate the whole panel, not just the newly exposed
        ' strip.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        MyBase.BackColor = DBC
        Me.Padding = DefaultProperties.myFormPadding
        MyBase.Dock = DockStyle.Fill
        MyBase.Font = DF
    End Sub

    ''' <summary>
    ''' Attribute arguments must be constants, so the default font is restated here as text
    ''' describing the same font as DF.
    ''' </summary>
    Const DFString As String = "Tahoma, 7.6pt"
    Const DBCString As String = "WhiteSmoke"

    Private Shared ReadOnly DF As System.Drawing.Font = DefaultFonts.myFont
    Private Shared ReadOnly DBC As System.Drawing.Color = DefaultProperties.myFormBackColor

    <System.ComponentModel.DefaultValue(GetType(DockStyle), "Fill")> _
    Overrides Property Dock() As DockStyle
        Get
            Return MyBase.Dock
        End Get
        Set(ByVal Value As DockStyle)
            MyBase.Dock = Value
            Me.Refresh()
        End Set
    End Property
    Private Shared ReadOnly Property DefaultDock() As DockStyle
        Get
            Return DockStyle.Fill
        End Get
    End Property

    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.Description("The font for the panel."), _
    System.ComponentModel.DefaultValue(GetType(Font), DFString)> _
    Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            If Value Is Nothing Then
                Value = DF
            End If
            MyBase.Font = Value
            Me.Refresh()
        End Set
    End Property
    Private Shared ReadOnly Property DefaultFont() As Font
        Get
            Return DF
        End Get
    End Property
    Function ShouldSerializeFont() As Boolean
        ' The designer finds this method and ResetFont by their names. Font.Equals compares font
        ' values, so a font equal to DF is not written to designer code.
        Return Not Font.Equals(DefaultFont)
    End Function
    Sub ResetFont()
        Font = DefaultFont
    End Sub
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.Description("The backcolor for the form."), System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), DBCString)> _
    Overrides Property BackColor() As Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Drawing.Color)

            ' For a Color, Nothing is the default value Color.Empty, so an empty color falls back
            ' to DBC.
            If Value = Nothing Then
                Value = DBC
            End If
            MyBase.BackColor = Value
            Me.Refresh()
        End Set
    End Property
    Private ReadOnly Property DefaultBackColor() As Drawing.Color
        Get
            Return DBC
        End Get
    End Property
    Function ShouldSerializeBackColor() As Boolean
        Return Not BackColor.Equals(DefaultBackColor)
    End Function
    Sub ResetBackColor()
        BackColor = DefaultBackColor
    End Sub
End Class
