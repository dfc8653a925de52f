''' <summary>
''' Draws a heading: a bold label at the top-left and, beneath it, a one-pixel line across the full
''' width that turns light grey when the panel is disabled. DisplayRectangle starts below that band,
''' using the label height plus 3 scaled by ScaleValueY, so children laid out in the panel stay
''' under the heading. Label text, font and color and the line color are properties that repaint on
''' change, and scrolling is kept off.
''' </summary>
Public Class PanelHeadingUnderlineTop
  Inherits System.Windows.Forms.Panel

  Private Label As New Label
  Private sLineColor As Color = DefaultProperties.mySeparatorLineColor
  Private sLabelHeight As Integer

  Public Sub New()

    ' This removes the flicker when the form is resized.
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    Me.SetStyle(ControlStyles.ResizeRedraw, True)
    Me.SetStyle(ControlStyles.UserPaint, True)
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    Me.UpdateStyles()
    ' setup the label
    Label.AutoSize = True
    Label.BackColor = Color.Transparent
    Label.Text = "MyHeadingUnderlineLabel"
    Label.Font = DF2
    Label.ForeColor = DefaultProperties.myLabelColor

    Label.Location = New Point(-3, 0)
    Me.Controls.Add(Label)
    MyBase.Font = DF
    ' Read after the font is assigned, since the auto-sized label's height depends on it.
    sLabelHeight = Label.Height + 3
  End Sub

  Const DFString As String = "Tahoma, 7.6pt"
  Const DFString2 As String = "Tahoma, 7.6pt, style=Bold"

  Private Shared ReadOnly DF As System.Drawing.Font = DefaultFonts.myFont
  Private Shared ReadOnly DF2 As System.Drawing.Font = DefaultFonts.mySmallLabelFont

  Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
    MyBase.OnPaint(pe)

    ' The inset is recomputed only in the designer, so a LabelFont change made there moves the
    ' content area. At run time the constructor's value stays.
    If Me.DesignMode Then
      Label.Location = New Point(-3, 0)
      sLabelHeight = Label.Height + 3
    End If

    Dim pen As Pen
    If Me.Enabled Then
      pen = New Pen(sLineColor)
    Else
      pen = New Pen(Color.LightGray)
    End If
    ' The line sits at Label.Height + 2. With a 13 px label it is drawn at y 15, and the unscaled
    ' inset of 16 starts the content on the next row.
    pe.Graphics.DrawLine(pen, 0, Label.Height + 2, Me.Width, Label.Height + 2)
    pen.Dispose()

  End Sub
  ' create a new displayrectangle based on the label height but don't change the winformdesigner
  Public Overrides ReadOnly Property DisplayRectangle() As System.Drawing.Rectangle
    Get
      ' With a base rectangle of (0, 0, 200, 100), an inset of 16 and no DPI scaling, this returns
      ' (1, 16, 198, 83), taking one pixel off each side and off the bottom.
      Dim r As Rectangle = MyBase.DisplayRectangle
      ' customized display rectangle is returned here.
      Return New Rectangle(r.Left + 1, MyBase.DisplayRectangle.Top + ScaleValueY(sLabelHeight), MyBase.DisplayRectangle.Width - 2, MyBase.DisplayRectangle.Height - ScaleValueY(sLabelHeight) - 1)
    End Get
  End Property

  ''' <summary>
  ''' Hidden from the property grid. The getter returns Nothing, which is False for a Boolean, and
  ''' the setter ignores its value and keeps scrolling off.
  ''' </summary>
  <System.ComponentModel.Browsable(False)> _
  Overrides Property AutoScroll() As Boolean
    Get
      Return Nothing
    End Get
    Set(ByVal Value As Boolean)
      MyBase.AutoScroll = False
    End Set
  End Property

  <System.ComponentModel.Category("My Properties"), System.ComponentModel.Description("The label text.")> _
  Property LabelText() As String
    Get
      Return Label.Text
    End Get
    Set(ByVal Value As String)
      Label.Text = Value
      Me.Refresh()
    End Set
  End Property

  <System.ComponentModel.Category("My Properties"), System.ComponentModel.Description("The font for the label."), System.ComponentModel.DefaultValue(GetType(Font), DFString2)> _
  Property LabelFont() As Font
    Get
      Return Label.Font
    End Get
    Set(ByVal Value As Font)
      If Value Is Nothing Then
        Value = DF2
      End If
      Label.Font = Value
      Me.Refresh()
    End Set
  End Property

  <System.ComponentModel.Category("My Properties"), System.ComponentModel.Description("The panel label forecolor."), System.ComponentModel.DefaultValue(GetType(Color), "0, 21, 110")> _
  Property LabelColor() As Color
    Get
      Return Label.ForeColor
    End Get
    Set(ByVal Value As Color)
      ' Nothing is Color.Empty for a Color, so an empty value restores the shared label color.
      ' LineColor below does the same with the separator color.
      If Value = Nothing Then
        Value = DefaultProperties.myLabelColor
      End If
      Label.ForeColor = Value
      Me.Refresh()
    End Set
  End Property

  <System.ComponentModel.Category("My Properties"), System.ComponentModel.Description("The panel line color."), System.ComponentModel.DefaultValue(GetType(Color), "164, 190, 244")> _
  Property LineColor() As Color
    Get
      Return sLineColor
    End Get
    Set(ByVal Value As Color)
      If Value = Nothing Then
        Value = DefaultProperties.mySeparatorLineColor
      End If
      sLineColor = Value
      Me.Refresh()
    End Set
  End Property
  <System.ComponentModel.Category("Appearance"), System.ComponentModel.Description("The font for the panel."), _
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
  ''' The designer calls this and ResetFont by name, and leaves out of designer code a font equal in
  ''' value to DF.
  ''' </summary>
  Function ShouldSerializeFont() As Boolean
    Return Not Font.Equals(DefaultFont)
  End Function
  Sub ResetFont()
    Font = DefaultFont
  End Sub
End Class
