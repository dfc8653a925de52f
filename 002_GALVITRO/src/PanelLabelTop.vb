''' <summary>
''' A fill-docked, auto-scrolling panel with a large label at a fixed point near its top. Its
''' DisplayRectangle begins below a band as tall as the label plus twice its top margin, so contents
''' are placed beneath the label. The band height lives in sTopLabelHeight. It is set in the
''' constructor, refreshed on design-time paints, and scaled by ScaleValueY when the content area is
''' computed. The label properties and the panel's own font, back color, dock and scrolling fall
''' back to shared defaults and repaint on change.
''' </summary>
Public Class PanelLabelTop
  Inherits System.Windows.Forms.Panel

  Private TopLabel As New Label
  Private sShowBorder As Boolean = True
  Private sLabelLocation As Point = DefaultProperties.myBigLabelLocation
  ''' <summary>
  ''' The label's top margin above it plus the same margin again below it. For a label at Y 5 with
  ''' height 19, this gives 2 * 5 + 19 = 29.
  ''' </summary>
  Private sTopLabelHeight As Integer

  Public Sub New()

    ' This removes the flicker when the form is resized.
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    Me.SetStyle(ControlStyles.ResizeRedraw, True)
    Me.SetStyle(ControlStyles.UserPaint, True)
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    Me.UpdateStyles()
    ' setup the label
    TopLabel.AutoSize = True
    TopLabel.BackColor = Color.Transparent
    TopLabel.Text = "MyTopLabel"
    TopLabel.Font = DF2
    TopLabel.ForeColor = DefaultProperties.myLabelColor
    TopLabel.Location = sLabelLocation
    Me.Controls.Add(TopLabel)
    MyBase.BackColor = DefaultProperties.myPanelBackColor
    MyBase.Font = DF
    MyBase.Dock = DockStyle.Fill
    MyBase.AutoScroll = True
    sTopLabelHeight = 2 * sLabelLocation.Y + TopLabel.Height
  End Sub

  Const DFString As String = "Tahoma, 7.6pt"
  Const DFString2 As String = "Tahoma, 12pt"

  Private Shared ReadOnly DF As System.Drawing.Font = DefaultFonts.myFont
  Private Shared ReadOnly DF2 As System.Drawing.Font = DefaultFonts.myBigLabelFont

  Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
    MyBase.OnPaint(pe)
    ' Every paint puts the label back at sLabelLocation, so any other move of it lasts only until
    ' the next paint.
    TopLabel.Location = sLabelLocation
    ' Recomputed only in the designer. At run time the constructor's band height stays even if
    ' LabelFont changes.
    If Me.DesignMode Then
      sTopLabelHeight = 2 * sLabelLocation.Y + TopLabel.Height
    End If
  End Sub

  ' Create a new displayrectangle based on the label height but don't change the winformdesigner.
  Public Overrides ReadOnly Property DisplayRectangle() As System.Drawing.Rectangle
    Get
      ' The Integer overload of ScaleValueY is used here. At 96 DPI against the 120 designed for,
      ' the factor is 1.03 * 0.8 = 0.824, so a band of 29 becomes CInt(23.896) = 24, and a base
      ' height of 200 leaves 200 - 24 - 1 = 175.
      Dim r As Rectangle = MyBase.DisplayRectangle
      ' customized display rectangle is returned here.
      Return New Rectangle(r.Left + 1, MyBase.DisplayRectangle.Top + ScaleValueY(sTopLabelHeight), MyBase.DisplayRectangle.Width - 2, MyBase.DisplayRectangle.Height - ScaleValueY(sTopLabelHeight) - 1)
    End Get
  End Property

  <System.ComponentModel.Description("The label text."), System.ComponentModel.Category("My Properties")> _
  Property LabelText() As String
    Get
      Return TopLabel.Text
    End Get
    Set(ByVal Value As String)
      TopLabel.Text = Value
      Me.Refresh()
    End Set
  End Property

  <System.ComponentModel.Description("The font for the panel label."), System.ComponentModel.Category("My Properties"), System.ComponentModel.DefaultValue(GetType(Font), DFString2)> _
  Property LabelFont() As Font
    Get
      Return TopLabel.Font
    End Get
    Set(ByVal Value As Font)
      If Value Is Nothing Then
        Value = DF2
      End If
      TopLabel.Font = Value
      Me.Refresh()
    End Set
  End Property

  <System.ComponentModel.Category("My Properties"), System.ComponentModel.Description("The panel label forecolor."), System.ComponentModel.DefaultValue(GetType(Color), "0, 21, 110")> _
  Property LabelColor() As Color
    Get
      Return TopLabel.ForeColor
    End Get
    Set(ByVal Value As Color)
      ' Nothing is Color.Empty for a Color, so an empty value restores the shared label color.
      ' BackColor below does the same with the panel color.
      If Value = Nothing Then
        Value = DefaultProperties.myLabelColor
      End If
      TopLabel.ForeColor = Value
      Me.Refresh()
    End Set
  End Property
  <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "White")> _
  Overrides Property BackColor() As Drawing.Color
    Get
      Return MyBase.BackColor
    End Get
    Set(ByVal Value As Drawing.Color)
      If Value = Nothing Then
        Value = DefaultProperties.myPanelBackColor
      End If
      MyBase.BackColor = Value
      Me.Refresh()
    End Set
  End Property
  <System.ComponentModel.Category("Appearance"), _
  System.ComponentModel.Description("The font for the panel."), _
  System.ComponentModel.DefaultValue(GetType(Font), DFString)> _
   Overrides Property Font() As Font
    Get
      Return MyBase.Font
    End Get
    Set(ByVal value As Font)
      If value Is Nothing Then
        value = DF
      End If
      MyBase.Font = value
      Me.Refresh()
    End Set
  End Property
  Private Shared ReadOnly Property DefaultFont() As Font
    Get
      Return DF
    End Get
  End Property
  ''' <summary>
  ''' The designer calls this and ResetFont by name, and serializes only a font that differs in
  ''' value from DF.
  ''' </summary>
  Function ShouldSerializeFont() As Boolean
    Return Not Font.Equals(DefaultFont)
  End Function
  Sub ResetFont()
    Font = DefaultFont
  End Sub
  ''' <summary>
  ''' The default values True and Fill match what the constructor sets, so the designer writes
  ''' AutoScroll and Dock only when they are changed.
  ''' </summary>
  <System.ComponentModel.DefaultValue(True)> _
  Overrides Property AutoScroll() As Boolean
    Get
      Return MyBase.AutoScroll
    End Get
    Set(ByVal Value As Boolean)
      MyBase.AutoScroll = Value
    End Set
  End Property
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
End Class
