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

    ' Mouse-down messages, client and non-client area (standard Win32 ids).
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const WM_MBUTTONDOWN As Integer = &H207
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const WM_NCRBUTTONDOWN As Integer = &HA4
    Private Const WM_NCMBUTTONDOWN As Integer = &HA7

    ' Methods
    ''' <summary>
    ''' A mouse press outside the shown popup cancels it. The message itself is never eaten, so the
    ''' press still reaches the control it was meant for.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If _popupForm IsNot Nothing Then
            Select Case m.Msg
                Case WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_MBUTTONDOWN, WM_NCLBUTTONDOWN, WM_NCRBUTTONDOWN, WM_NCMBUTTONDOWN
                    CheckPointInsidePopup()
            End Select
        End If
        Return False
    End Function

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
