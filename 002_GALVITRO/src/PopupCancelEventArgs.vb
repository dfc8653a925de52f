''' <summary>
''' Event arguments for a popup closing or being cancelled. Both carry the popup form. The cancel
''' variant also holds a cursor location and a writable Cancel flag that starts False.
''' </summary>
Public Class PopupClosedEventArgs
  Inherits EventArgs
  Private m_popup As Form = Nothing

  Public ReadOnly Property Popup() As Form
    Get
      Return m_popup
    End Get
  End Property

  Public Sub New(ByVal popup As Form)
    m_popup = popup
  End Sub
End Class
Public Class PopupCancelEventArgs
  Inherits EventArgs
  Private m_cancel As Boolean = False
  Private m_bykeyboard As Integer
  Private location As Point
  Private m_popup As Form = Nothing

  Public Sub New(ByVal popup As Form, ByVal location As Point)
    m_popup = popup
    Me.location = location
    m_cancel = False
  End Sub

  Public ReadOnly Property Popup() As Form
    Get
      Return m_popup
    End Get
  End Property

  Public ReadOnly Property CursorLocation() As Point
    Get
      Return location
    End Get
  End Property

  ''' <summary>
  ''' The helper hands the filter's instance on to its own handlers unchanged, so a value set here
  ''' lands on that same object.
  ''' </summary>
  Public Property Cancel() As Boolean
    Get
      Return m_cancel
    End Get
    Set(ByVal value As Boolean)
      m_cancel = value
    End Set
  End Property
End Class
