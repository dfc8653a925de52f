''' <summary>
''' Carries the popup form to PopupShown handlers once the helper's height animation stops.
''' </summary>
Public Class PopupShownEventArgs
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
