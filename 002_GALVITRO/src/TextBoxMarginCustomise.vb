Imports System.Runtime.InteropServices

''' <summary>
''' Sets the inner left and right margins of a text box (EM_SETMARGINS). The margins are sent
''' again whenever the window is (re)created or the font changes, because both reset them. Where
''' the text box is not a native edit window (Mono) there is no such message, and the margins are
''' kept but not applied.
''' </summary>
Friend Class TextBoxMarginCustomise
    Private Const EM_SETMARGINS As Integer = &HD3
    Private Const EC_LEFTMARGIN As Integer = 1
    Private Const EC_RIGHTMARGIN As Integer = 2

    <DllImport("user32", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal handle As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' False under Mono, whose text boxes are drawn by managed code, and after the first failed
    ''' call.
    ''' </summary>
    Private Shared NativeMargins As Boolean = (Type.GetType("Mono.Runtime") Is Nothing)

    Private WithEvents TB As TextBox
    Private MarginLeft As Integer
    Private MarginRight As Integer

    Public Sub Attach(ByVal tb As TextBox, ByVal left As Integer, ByVal right As Integer)
        Me.TB = tb
        setMargin(left, right)
    End Sub

    Public Sub setMargin(ByVal left As Integer, ByVal right As Integer)
        MarginLeft = left
        MarginRight = right
        ApplyMargins()
    End Sub

    Private Sub TB_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles TB.HandleCreated, TB.FontChanged
        ApplyMargins()
    End Sub

    Private Sub ApplyMargins()
        If Not NativeMargins OrElse TB Is Nothing OrElse Not TB.IsHandleCreated Then
            Return
        End If
        ' lParam carries the left margin in the low word and the right margin in the high word.
        Dim lParam As Integer = (MarginRight << 16) Or (MarginLeft And &HFFFF)
        Try
            SendMessage(TB.Handle, EM_SETMARGINS, New IntPtr(EC_LEFTMARGIN Or EC_RIGHTMARGIN), New IntPtr(lParam))
        Catch ex As DllNotFoundException
            NativeMargins = False
        Catch ex As EntryPointNotFoundException
            NativeMargins = False
        End Try
    End Sub
End Class
