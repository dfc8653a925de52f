' Wraps standard Windows Forms controls so each one starts with a shared default font from
' DefaultFonts instead of taking its parent's font, and tells the designer when that font has been
' changed. Every class that has a font repeats one pattern: the constructor sets the base font,
' the Font override maps Nothing back to that font and repaints, and ShouldSerializeFont and
' ResetFont let the designer leave the font out or restore it. Text-entry, list and tab controls
' use DefaultFonts.myBoxFont, while buttons, labels, check boxes, radio buttons, group boxes and
' menu strips use DefaultFonts.myFont. TextBoxNC adds left and right interior margins applied
' through a TextBoxMarginCustomise. TextBoxWatermarkNC builds on TextBoxNC to paint hint text
' while the box is empty, by switching ControlStyles.UserPaint on and off.
Imports System.ComponentModel

Public Class ComboBoxNC
    Inherits ComboBox
    ''' <summary>
    ''' Default font written as text for the DefaultValue attribute, which the property grid uses to
    ''' decide whether Font shows as changed; the font actually applied comes from DF.
    ''' </summary>
    Const DFString As String = "Tahoma, 8pt"
    ''' <summary>
    ''' One Font instance per class, given to every control of that class; it is both the starting
    ''' font and the fallback when Font is set to Nothing.
    ''' </summary>
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    Sub New()
        ' Setting the base font explicitly gives the control its own font, so it does not follow
        ' the font of the form or container it is placed on.
        MyBase.Font = DF
    End Sub

    <Category("Appearance"), _
    DefaultValue(GetType(System.Drawing.Font), DFString), _
    Description("The font for the combobox.")>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
            ' Nothing is mapped to DF, so clearing the font restores the shared font rather than
            ' the parent's font.
            If Value Is Nothing Then
                Value = DF
            End If
            MyBase.Font = Value
            ' Refresh repaints at once, so the new font shows without waiting for another
            ' invalidation.
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Hides the Shared Control.DefaultFont inside this class, so ShouldSerializeFont and ResetFont
    ''' compare against and restore DF, not the system default font.
    ''' </summary>
    Private Shared ReadOnly Property DefaultFont() As Font
        Get
            Return DF
        End Get
    End Property

    ''' <summary>
    ''' The designer finds ShouldSerializeFont and ResetFont by name; returning False when the font
    ''' equals DF keeps Font out of the generated designer code, so the control picks up DF from its
    ''' constructor at run time.
    ''' </summary>
    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        ' Goes through the Font setter, so the control is also refreshed.
        Font = DefaultFont
    End Sub
End Class

''' <summary>
''' Text box with the shared box font plus left and right interior margins; the margin values are
''' kept here and passed on to a TextBoxMarginCustomise once one exists.
''' </summary>
Public Class TextBoxNC
    Inherits TextBox
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    Private _InteriorMarginLeft As Integer = 0    'Left Interior Margin
    Private _InteriorMarginRight As Integer = 0    'Right Interior Margin

    ''' <summary>
    ''' Created by AttachHandle; HandleAttached records whether it exists, so the margin setters
    ''' know whether to create it or only update it.
    ''' </summary>
    Private TB_Margin As TextBoxMarginCustomise
    Private HandleAttached As Boolean

    Sub New()
        MyBase.Font = DF
    End Sub

    <Category("Appearance"), _
    DefaultValue(GetType(System.Drawing.Font), DFString), _
    Description("The font for the TextBox.")>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

    <Category("Interior Margins"), _
    DefaultValue(0), _
    Description("The Left Interior Margin")>
    Public Property InteriorMarginLeft As Integer
        Get
            Return _InteriorMarginLeft
        End Get
        Set(ByVal Value As Integer)
            ' Math.Abs keeps margins non-negative, so setting -5 stores 5.
            _InteriorMarginLeft = Math.Abs(Value)
            ' Before a customiser exists, AttachHandle creates one with both current margins;
            ' after that only setMargin is called, always with both values, so the other side
            ' keeps its setting.
            If HandleAttached = False Then
                AttachHandle() 'Sets margin customiser and margins
            Else
                TB_Margin.setMargin(_InteriorMarginLeft, _InteriorMarginRight)
            End If
            Me.Refresh()
        End Set
    End Property

    <Category("Interior Margins"), _
    DefaultValue(0), _
    Description("The Right Interior Margin")>
    Public Property InteriorMarginRight As Integer
        Get
            Return _InteriorMarginRight
        End Get
        Set(ByVal Value As Integer)
            ' Same flow as InteriorMarginLeft: the value is made non-negative and both margins are
            ' sent together.
            _InteriorMarginRight = Math.Abs(Value)
            If HandleAttached = False Then
                AttachHandle() 'Sets margin customiser and margins
            Else
                TB_Margin.setMargin(_InteriorMarginLeft, _InteriorMarginRight)
            End If
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new customiser and attaches it to this text box with the current margins,
    ''' replacing any earlier TB_Margin; it is called by the margin setters, OnCreateControl and the
    ''' watermark constructor that takes text.
    ''' </summary>
    Friend Sub AttachHandle()
        TB_Margin = New TextBoxMarginCustomise
        TB_Margin.Attach(Me, _InteriorMarginLeft, _InteriorMarginRight)
        HandleAttached = True
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Attaching after the base creation step applies margins that were set before the control
        ' was created.
        AttachHandle() 'Sets margin customiser and margins
    End Sub

End Class


''' <summary>
''' Shows hint text while the box is empty: Watermark_Toggle turns ControlStyles.UserPaint on so
''' that OnPaint draws the hint, and turns it off so the native text box draws its own text.
''' </summary>
Public Class TextBoxWatermarkNC
    Inherits TextBoxNC
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    <System.ComponentModel.Description("The text for the watermark.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue("Watermark...")> _
    Public Property WatermarkText() As String
        Get
            Return _watermarkText
        End Get
        Set(ByVal value As String)
            _watermarkText = value
            ' Invalidate only queues a repaint; the change becomes visible on the next paint while
            ' UserPaint is on.
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("The color of the watermark.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "SystemColors.ControlDark")> _
    Public Property WatermarkColor() As System.Drawing.Color
        Get
            Return _watermarkColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _watermarkColor = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("The vertical spacing for the watermark.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue(1)> _
    Public Property WatermarkVerticalPadding() As Integer
        Get
            Return _watermarkVerticalPadding
        End Get
        Set(ByVal value As Integer)
            _watermarkVerticalPadding = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("The horizontal spacing for the watermark.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue(0)> _
    Public Property WatermarkHorizontalPadding() As Integer
        Get
            Return _watermarkHorizontalPadding
        End Get
        Set(ByVal value As Integer)
            _watermarkHorizontalPadding = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("The font for the watermark.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Font), DFString)> _
    Public Property WatermarkFont() As System.Drawing.Font
        Get
            Return _watermarkFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _watermarkFont = value
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Whether or not to hide the watermark when the control received focus.")> _
    <System.ComponentModel.Category("Watermark Properties")> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property WatermarkHideOnFocus() As Boolean
        Get
            Return _watermarkHideOnFocus
        End Get
        Set(ByVal value As Boolean)
            _watermarkHideOnFocus = value
            Invalidate()
        End Set
    End Property

    Private _watermarkColor As System.Drawing.Color = System.Drawing.SystemColors.ControlDark
    Private _watermarkText As String = "Watermark..."
    Private _watermarkHideOnFocus As Boolean = True

    Private _watermarkVerticalPadding As Integer = 1
    Private _watermarkHorizontalPadding As Integer = 0

    ''' <summary>
    ''' Left as Nothing, which makes OnPaint fall back to the control's Font.
    ''' </summary>
    Private _watermarkFont As System.Drawing.Font

    ''' <summary>
    ''' True for the parameterless constructor, which the designer uses; only then does
    ''' OnVisibleChanged re-evaluate the watermark at run time.
    ''' </summary>
    Private FromDesigner As Boolean = True

    Public Sub New()
        MyBase.New()
        AddWatermarkEvents()
    End Sub

    Public Sub New(ByVal inWatermarkText As String)
        MyBase.New()
        FromDesigner = False 'Control is being added to form by user
        ' Attaching here, before the control is created, applies the margins at once instead of
        ' waiting for OnCreateControl, which attaches again later.
        AttachHandle()       ' SET MARGINS ETC. - Normally its done when control is ready for Paint etc
        Me._watermarkText = inWatermarkText  'done here so that we get the new setting
        AddWatermarkEvents()
    End Sub

    Private Sub AddWatermarkEvents()
        ' These three events cover every change the toggle depends on: text typed or cleared, and
        ' focus gained or lost when the hint hides on focus.
        AddHandler TextChanged, AddressOf Me.Watermark_Toggle
        AddHandler LostFocus, AddressOf Me.Watermark_Toggle
        AddHandler GotFocus, AddressOf Me.Watermark_Toggle
    End Sub

    Private Sub Watermark_Toggle()
        ' An empty hint turns UserPaint off, so the native text box draws its own text.
        If _watermarkText = "" Then
            DisableWaterMark()
            Exit Sub
        End If

        ' Worked case: with the text empty, WatermarkHideOnFocus True and the box focused, the
        ' hint is turned off; when focus leaves, LostFocus runs this again and turns it back on.
        If (Me.Text.Length <= 0) Then
            If (_watermarkHideOnFocus And Focused = True) Then
                DisableWaterMark()
            Else
                EnableWaterMark()
            End If
        Else
            DisableWaterMark()
        End If
    End Sub

    Private Sub EnableWaterMark()
        ' Refresh repaints at once, so OnPaint draws the hint as soon as it is enabled.
        SetStyle(ControlStyles.UserPaint, True)
        Refresh()
    End Sub

    Private Sub DisableWaterMark()
        ' Unlike EnableWaterMark, this does not force an immediate repaint.
        SetStyle(ControlStyles.UserPaint, False)
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' In design mode the watermark is evaluated once when the control is created, so the
        ' designer shows the hint.
        If DesignMode() Then
            Watermark_Toggle()
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim wmFont As System.Drawing.Font

        If _watermarkFont Is Nothing Then
            wmFont = Font
        Else
            wmFont = _watermarkFont
        End If

        Using wmBrush As New System.Drawing.SolidBrush(_watermarkColor)
            ' The hint starts at x = InteriorMarginLeft + horizontal padding - 1 and y = vertical
            ' padding; with a left margin of 4 and the default paddings of 0 and 1, it is drawn at
            ' (3, 1).
            e.Graphics.DrawString(_watermarkText, wmFont, _
            wmBrush, New System.Drawing.Point( _
            InteriorMarginLeft + _watermarkHorizontalPadding - 1, _watermarkVerticalPadding))
        End Using

        ' The base call comes after the hint is drawn, so Paint event handlers draw on top of it.
        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        ' Skipped in the designer, which OnCreateControl covers, for controls built with the text
        ' constructor, and while the control is disposing.
        If Not DesignMode And FromDesigner And Not Disposing Then
            Watermark_Toggle()
        End If
        MyBase.OnVisibleChanged(e)
    End Sub

End Class

''' <summary>
''' Tab control with the shared box font, using the same font pattern as ComboBoxNC.
''' </summary>
Public Class TabControlNC
    Inherits TabControl
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

''' <summary>
''' NumericUpDown with the shared box font, using the same font pattern.
''' </summary>
Public Class SpinBoxNC
    Inherits NumericUpDown
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    Public Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

''' <summary>
''' Button with DefaultFonts.myFont, using the same font pattern plus control over focus cues.
''' </summary>
Public Class ButtonNC
    Inherits Button
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

    Protected Overrides ReadOnly Property ShowFocusCues() As Boolean
        Get
            ' Flat buttons never draw the focus rectangle; all other styles keep the base
            ' behaviour.
            If FlatStyle = FlatStyle.Flat Then
                Return False
            Else
                Return MyBase.ShowFocusCues
            End If
        End Get
    End Property
End Class


Public Class CheckBoxNC
    Inherits CheckBox
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

Public Class LabelNC
    Inherits Label
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

''' <summary>
''' List box with the shared box font; item handling is left entirely to ListBox.
''' </summary>
Public Class ListBoxNC
    Inherits ListBox
    Const DFString As String = "Tahoma, 8pt"
    Shared ReadOnly DF As Font = DefaultFonts.myBoxFont

    'out of keeping to do handling of items from the designer
    'for example: ListBoxNC.Items.Add("Item")  
    'and many other 'Items' handled by listbox already.

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
            If Value Is Nothing Then
                Value = DF
            End If
            MyBase.Font = Value
            Refresh()
        End Set
    End Property

    Private Shared ReadOnly Property DefaultFont() As Font
        Get
            Return DF
        End Get
    End Property

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

''' <summary>
''' Menu strip with DefaultFonts.myFont; the Font setter refreshes the whole strip.
''' </summary>
Public Class MenuStripNC
    Inherits MenuStrip
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

Public Class RadioButtonNC
    Inherits RadioButton
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont

    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class

Public Class PictureBoxNC
    Inherits PictureBox

    'nothing here for now

End Class

''' <summary>
''' Group box with DefaultFonts.myFont, using the same font pattern.
''' </summary>
Public Class GroupBoxNC
    Inherits GroupBox
    Const DFString As String = "Tahoma, 7.6pt"
    Shared ReadOnly DF As Font = DefaultFonts.myFont


    Sub New()
        MyBase.Font = DF
    End Sub

    <DefaultValue(GetType(System.Drawing.Font), DFString)>
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Drawing.Font)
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

    Public Function ShouldSerializeFont() As Boolean
        Return Not Font.Equals(DefaultFont)
    End Function

    Public Sub ResetFont()
        Font = DefaultFont
    End Sub

End Class
