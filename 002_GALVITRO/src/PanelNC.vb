''' <summary>
''' A double-buffered panel with no drawing of its own. Its only change from the base panel is its
''' default font, DefaultFonts.myFont. Passing Nothing restores that font, and the ShouldSerialize
''' and Reset pair keeps it out of designer code while unchanged.
''' </summary>
Public Class PanelNC
  Inherits System.Windows.Forms.Panel

  Public Sub New()
    ' This removes the flicker when the form is resized.
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    Me.SetStyle(ControlStyles.ResizeRedraw, True)
    Me.SetStyle(ControlStyles.UserPaint, True)
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    Me.UpdateStyles()
    MyBase.Font = DF
  End Sub
  ''' <summary>
  ''' The font of DF as constant text, because the DefaultValue attribute needs a constant.
  ''' </summary>
  Const DFString As String = "Tahoma, 7.6pt"


  Private Shared ReadOnly DF As System.Drawing.Font = DefaultFonts.myFont

  <System.ComponentModel.DefaultValue(GetType(Font), DFString)> _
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
  Function ShouldSerializeFont() As Boolean
    Return Not Font.Equals(DefaultFont)
  End Function
  Sub ResetFont()
    Font = DefaultFont
  End Sub
End Class
