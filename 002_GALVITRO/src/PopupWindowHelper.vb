' Shows a borderless form as an owned drop-down next to an anchor control, grows it to full height
' on a timer, and closes it when the application loses activation. The constructor fixes the
' screen position from the sizes of the control and the popup. ShowPopup subclasses the owner
' window, installs the message filter and shows the popup parked off-screen at 10 px tall. The
' popup's Load starts a 10 ms timer, whose ticks move the popup into place, grow it and then raise
' PopupShown. ClosePopup undoes this setup, clears both form references and raises PopupClosed, so
' each helper serves a single show.
Imports System.Runtime.InteropServices
Public Delegate Sub PopupShownEventHandler(ByVal sender As Object, ByVal e As PopupShownEventArgs)
Public Delegate Sub PopupClosedEventHandler(ByVal sender As Object, ByVal e As PopupClosedEventArgs)
Public Delegate Sub PopupCancelEventHandler(ByVal sender As Object, ByVal e As PopupCancelEventArgs)

Public Class PopupWindowHelper
    Inherits NativeWindow
    Private Const WM_ACTIVATE As Integer = 6
    Private Const WM_ACTIVATEAPP As Integer = 28
    Private Const WM_NCACTIVATE As Integer = 134
    Private Const KEYEVENTF_KEYUP As Integer = 2
    <DllImport("user32", EntryPoint:="SendMessage", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SendMessage(ByVal handle As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function
    <DllImport("user32", EntryPoint:="PostMessage", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function PostMessage(ByVal handle As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function
    <DllImport("user32", EntryPoint:="keybd_event", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
    End Sub
    Private WithEvents filter As PopupWindowHelperMessageFilter = Nothing
    Private WithEvents m_popup As Form = Nothing
    Private m_owner As Form = Nothing
    ''' <summary>
    ''' True from ShowPopup until ClosePopup. It gates the handling in WndProc and lets the body of
    ''' ClosePopup run only once.
    ''' </summary>
    Private popupShowing As Boolean = False
    Private skipClose As Boolean = False
    Public Event PopupShown As PopupShownEventHandler
    Public Event PopupClosed As PopupClosedEventHandler
    Public Event PopupCancel As PopupCancelEventHandler
    Private tm As Timer = New Timer()
    Private FinalHeight As Integer
    Private m_control As Control
    Private ParentCtrlLocation As Point
    Friend PopupLocation As Point
    Private PopupVisible As Boolean
    Friend AnimateUpward As Boolean
    Friend m_animationspeed As Integer
    Public Sub ShowPopup()
        ' Subclasses the owner's window so WndProc below sees its activation messages.
        Me.AssignHandle(m_owner.Handle)
        Application.DoEvents()
        AddHandler m_popup.Load, AddressOf Form_Load
        Application.AddMessageFilter(filter)
        ' Parked far off-screen so the form isn't seen at its default place before the first tick
        ' moves it.
        m_popup.Location = New Point(10000, 10000)
        m_popup.StartPosition = FormStartPosition.Manual
        m_owner.AddOwnedForm(m_popup)
        m_popup.FormBorderStyle = FormBorderStyle.None
        FinalHeight = m_popup.Height
        ' Set before Show and Activate, so activation messages sent to the owner during those
        ' calls already get WndProc's handling.
        popupShowing = True
        m_popup.Height = 10
        m_popup.Show()
        m_popup.Activate()
        filter.Popup = m_popup
    End Sub
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs)
        Try
            tm.Enabled = True
            tm.Interval = 10
            AddHandler tm.Tick, AddressOf AnimatePopup
        Catch ex As Exception
            tm.Enabled = False
        End Try
    End Sub
    Private Sub AnimatePopup()
        Try
            If m_popup IsNot Nothing Then
                If Not PopupVisible Then
                    m_popup.Location = PopupLocation
                    PopupVisible = True
                End If
                If m_popup.Height < FinalHeight Then
                    ' Math.Max keeps the popup growing even when the speed is zero or negative.
                    ' Growing from 10 px toward 200 at speed 40, the heights run 50, 90, 130, 170,
                    ' then 210 clamped to 200, which also stops the timer.
                    Dim currentheight As Integer = m_popup.Size.Height + Math.Max(m_animationspeed, 1)
                    If currentheight > FinalHeight Then
                        currentheight = FinalHeight
                        tm.Enabled = False
                    End If
                    If AnimateUpward Then
                        ' Growing upward keeps the bottom edge where the computed position puts
                        ' it, so the top edge climbs as the height grows.
                        m_popup.SetBounds( _
                         PopupLocation.X, _
                         PopupLocation.Y + FinalHeight - currentheight, _
                         m_popup.Size.Width, _
                         currentheight)
                    Else
                        m_popup.SetBounds( _
                         PopupLocation.X, _
                         PopupLocation.Y, _
                         m_popup.Size.Width, _
                         currentheight)
                    End If
                Else
                    tm.Enabled = False
                End If
                ' Raised once, on the tick that stops the timer, whether by clamping or by finding
                ' the height already full.
                If Not tm.Enabled Then
                    OnPopupShown(New PopupShownEventArgs(m_popup))
                End If
            Else
                tm.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If popupShowing Then
            If m.Msg = WM_NCACTIVATE Then
                ' A zero wParam asks the owner to draw its caption inactive, as when the popup
                ' takes focus. Sending 1 redraws it active, so the owner still looks focused while
                ' the popup is open.
                If m.WParam.Equals(IntPtr.Zero) Then
                    ' Without user32 (Mono) the owner's caption is simply left as it is.
                    Try
                        SendMessage(Me.Handle, WM_NCACTIVATE, 1, IntPtr.Zero)
                    Catch ex As DllNotFoundException
                    End Try
                End If
            ElseIf m.Msg = WM_ACTIVATEAPP Then
                ' A zero wParam here means activation is passing to a window of another
                ' application.
                If m.WParam.Equals(IntPtr.Zero) Then
                    ClosePopup()
                    Try
                        ' m.HWnd is used because ClosePopup has just released the handle. The
                        ' posted message lets the owner's caption show as inactive afterwards.
                        PostMessage(m.HWnd, WM_NCACTIVATE, 0, IntPtr.Zero)
                    Catch ex As DllNotFoundException
                    End Try
                End If
            End If
        End If
    End Sub
    Public Sub ClosePopup()
        If popupShowing Then
            skipClose = False
            m_owner.RemoveOwnedForm(m_popup)
            ' Cleared before Close because Close raises Closed, whose handler calls back into this
            ' method, and the guard then returns at once.
            popupShowing = False
            m_popup.Close()
            Application.RemoveMessageFilter(filter)
            m_owner.Activate()
            Me.ReleaseHandle()
            ' Kept locally so the event still carries the form after the field is cleared.
            ' Clearing a WithEvents field also unhooks m_popup_Closed.
            Dim closedPopup As Form = m_popup
            m_popup = Nothing
            m_owner = Nothing
            Application.DoEvents()
            OnPopupClosed(New PopupClosedEventArgs(closedPopup))
        End If
    End Sub
    Protected Sub OnPopupShown(ByVal e As PopupShownEventArgs)
        RaiseEvent PopupShown(Me, e)
    End Sub
    Protected Sub OnPopupClosed(ByVal e As PopupClosedEventArgs)
        RaiseEvent PopupClosed(Me, e)
    End Sub
    Protected Sub OnPopupCancel(ByVal e As PopupCancelEventArgs)
        RaiseEvent PopupCancel(Me, e)
    End Sub
    Public Sub New(ByRef ParentCtrl As Control, ByRef ParentFrm As Form, ByRef PopupFrm As Form, ByVal AnimationSpeed As Integer)
        filter = New PopupWindowHelperMessageFilter(Me)
        m_control = ParentCtrl
        m_owner = ParentFrm
        m_popup = PopupFrm
        ' A speed of 0 becomes 40 pixels per tick. Placement is computed here, so the popup's size
        ' at construction time decides it.
        m_animationspeed = If(AnimationSpeed = 0, 40, AnimationSpeed)
        Call GetPopupLocation()
    End Sub
    Private Sub m_popup_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles m_popup.Closed
        ClosePopup()
    End Sub
    Private Sub filter_PopupCancel(ByVal sender As Object, ByVal e As PopupCancelEventArgs) Handles filter.PopupCancel
        OnPopupCancel(e)
    End Sub
    Private Sub GetPopupLocation()
        Dim screens As Screen()
        Dim CorrectScreen As Integer
        Dim PopupPosFromToolTip As Point
        PopupPosFromToolTip.Y = m_control.Height
        ' The anchor point relative to the control is its bottom edge, shifted 1 px right for a
        ' Button and 2 px left and 2 px up for a TextBox.
        If TypeOf m_control Is Button Then
            PopupPosFromToolTip.X = 1
        Else
            If TypeOf m_control Is TextBox Then
                PopupPosFromToolTip.X = -2
                PopupPosFromToolTip.Y -= 2
            Else
                PopupPosFromToolTip.X = 0
            End If
        End If
        ParentCtrlLocation = m_control.PointToScreen(PopupPosFromToolTip)
        PopupLocation = m_control.PointToScreen(PopupPosFromToolTip)

        ' get the correct screen sizes, this handle when there is multiple screens configurations....
        screens = Screen.AllScreens
        Dim ii As Integer
        Dim UpperBound As Integer = screens.GetUpperBound(0)

        ' Picks the screen whose bounds, edges included, contain the cursor. If none does,
        ' CorrectScreen stays 0.
        For ii = 0 To UpperBound
            If (System.Windows.Forms.Cursor.Position.X <= screens(ii).Bounds.Right) AndAlso _
                 (System.Windows.Forms.Cursor.Position.X >= screens(ii).Bounds.Left) AndAlso _
                 (System.Windows.Forms.Cursor.Position.Y >= screens(ii).Bounds.Top) AndAlso _
                 (System.Windows.Forms.Cursor.Position.Y <= screens(ii).Bounds.Bottom) _
                   Then
                CorrectScreen = ii
                Exit For
            End If
        Next
        ' test if the PopupWindow is out of screen, on the bottom of the screen....
        If (PopupLocation.Y + m_popup.Height) > (screens(CorrectScreen).WorkingArea.Bottom - 2) Then
            ' Flips the popup above the control with a 2 px gap. A control at screen Y 900 and 20
            ' px tall gives Y 920. With a 200 px popup and a working-area bottom of 1040, 1120
            ' exceeds 1038, so Y becomes 920 - 200 - 20 - 2 = 698.
            PopupLocation.Y = PopupLocation.Y - m_popup.Height - m_control.Height - 2
            If PopupLocation.Y < (screens(CorrectScreen).WorkingArea.Top + 2) Then
                PopupLocation.Y = screens(CorrectScreen).WorkingArea.Bottom - m_popup.Height - 2
            End If
        End If
        ' test if the PopupWindow is out of screen, on the right side of the screen....
        If (PopupLocation.X + m_popup.Width) > (screens(CorrectScreen).WorkingArea.Right - 2) Then
            ' Right-aligns the popup 2 px inside the working area, then pins it 2 px inside the
            ' left edge when it is too wide to fit.
            PopupLocation.X = screens(CorrectScreen).WorkingArea.Right - 2 - m_popup.Width
            If PopupLocation.X < (screens(CorrectScreen).WorkingArea.Left + 2) Then
                PopupLocation.X = screens(CorrectScreen).WorkingArea.Left + 2
            End If
        End If
        ' True only when the popup ended up above the anchor point, which makes AnimatePopup grow
        ' it upward.
        AnimateUpward = (PopupLocation.Y < ParentCtrlLocation.Y)
    End Sub
End Class
