Partial Public Class PopupWindowHelperMessageFilter

    Implements IMessageFilter

    ' Fields
    Private _owner As PopupWindowHelper = Nothing
    Private _popupForm As Form = Nothing

    Public Event PopupCancel As PopupCancelEventHandler

    Public Sub New(ByVal owner As PopupWindowHelper)
        _owner = owner
    End Sub

    Public Property Popup() As Form
        Get
            Return _popupForm
        End Get
        Set(ByVal value As Form)
            _popupForm = value
        End Set
    End Property

    ' Methods
    Private Sub CheckPointInsidePopup()
        ' Cursor.Position and a top-level form's Bounds are both in screen coordinates. Popup must
        ' be set before this runs.
        Dim point As Point = Cursor.Position
        If Not Popup.Bounds.Contains(point) Then
            OnCancelPopup(New PopupCancelEventArgs(_popupForm, point))
        End If
    End Sub

    ''' <summary>
    ''' A handler that sets e.Cancel keeps the popup open. Otherwise it is closed and then cleared.
    ''' </summary>
    Protected Sub OnCancelPopup(ByVal e As PopupCancelEventArgs)
        RaiseEvent PopupCancel(Me, e)
        If Not e.Cancel Then
            _owner.ClosePopup()
            _popupForm = Nothing
        End If
    End Sub

End Class
