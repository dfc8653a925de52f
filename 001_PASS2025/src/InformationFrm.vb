' Shows a custom message dialog with an optional "do not show again" check box and two buttons
' whose results depend on the requested MessageBoxButtons style. Each Friend function creates a
' fresh InformationFrm, passes its arguments to ShowInformationDetail, reads the DialogResult and
' disposes the form. This happens only when TrialState is 0; otherwise nothing is shown and None
' is returned. Closing the dialog by any route copies the check box state into _doNotShowAgain.
Imports System.Windows.Forms

Public Class InformationFrm

    Private _showCheckBox As Boolean
    Private _parentForm As Form
    Friend _doNotShowAgain As Boolean
    Friend _buttons As MessageBoxButtons
    Private _checkBoxText As String

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf InformationFrm_Load
    End Sub

#Region "Acceptable Methods"
    ''' <summary>
    ''' Example: with TrialState 0 and the OK style, pressing the Yes button returns OK; with
    ''' TrialState 1 the call returns None at once.
    ''' </summary>
    Friend Function ShowMessage(ByVal Title As String, ByVal Message As String, ByRef IconPicture As System.Drawing.Bitmap, ByVal Xpos As Integer, ByVal Ypos As Integer, ByRef ParentForm As Form, Optional ByVal NoShowAgain As Boolean = False, Optional ByRef checkBoxId As Integer = 0, Optional ByVal checkBoxText As String = "&Do not show this message again", Optional ByVal MessageBoxButtons1 As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
        Dim returnvalue As DialogResult
        If GlobalState.AppSettings.TrialState = 0 Then
            Dim InformationFrm1 As New InformationFrm
            InformationFrm1.ShowInformationDetail(Title, Message, IconPicture, Xpos, Ypos, ParentForm, NoShowAgain, checkBoxId, checkBoxText, MessageBoxButtons1)
            ' The result is read before Dispose, because the instance cannot be used afterwards.
            returnvalue = InformationFrm1.DialogResult
            InformationFrm1.Dispose()
        Else
            returnvalue = Windows.Forms.DialogResult.None
        End If
        Return returnvalue
    End Function
    Friend Function ShowMessageWithIcon(ByVal Title As String, ByVal Message As String, ByRef IconPicture As System.Drawing.Icon, ByVal Xpos As Integer, ByVal Ypos As Integer, ByRef ParentForm As Form, Optional ByVal NoShowAgain As Boolean = False, Optional ByRef checkBoxId As Integer = 0, Optional ByVal checkBoxText As String = "&Do not show this message again", Optional ByVal MessageBoxButtons1 As MessageBoxButtons = MessageBoxButtons.OK) As DialogResult
        Dim returnvalue As DialogResult
        If GlobalState.AppSettings.TrialState = 0 Then
            Dim InformationFrm1 As New InformationFrm
            ' Works like ShowMessage, except that the Icon is converted to a Bitmap with ToBitmap
            ' before it is passed on.
            InformationFrm1.ShowInformationDetail(Title, Message, IconPicture.ToBitmap, Xpos, Ypos, ParentForm, NoShowAgain, checkBoxId, checkBoxText, MessageBoxButtons1)
            returnvalue = InformationFrm1.DialogResult
            InformationFrm1.Dispose()
        Else
            returnvalue = Windows.Forms.DialogResult.None
        End If
        Return returnvalue
    End Function
#End Region

    Private Sub InformationFrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' FormClosing fires for the buttons' Close calls and for the window's own close box, so
        ' the check box state is kept however the dialog ends.
        Me._doNotShowAgain = Me.DoNotShowCheckBox.Checked

    End Sub

    Private Sub YesButton_Click(sender As Object, e As EventArgs) Handles YesButton.Click
        ' Only YesNo maps to Yes; every other style, YesNoCancel included, gives OK.
        If Me._buttons = MessageBoxButtons.YesNo Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub NoButton_Click(sender As Object, e As EventArgs) Handles NoButton.Click
        ' Mirrors the Yes button: No under YesNo, Cancel under every other style.
        If Me._buttons = MessageBoxButtons.YesNo Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub
End Class
