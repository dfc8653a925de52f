Partial Public Class OutputFrm

    ''' <summary>The caption the window had before a file name was added to it.</summary>
    Private _baseTitle As String

    ''' <summary>
    ''' Brings the report window up: shown when hidden, restored when minimized, then activated.
    ''' The two report windows of the start (GlobalState.OutputForm and DocumentView) are created
    ''' hidden and come up through this call.
    ''' </summary>
    Public Sub ShowOutputFrm()
        If IsDisposed Then Return
        If Not Visible Then Show()
        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        Activate()
    End Sub

    ''' <summary>
    ''' Shows the name of the document the window saves to after its first caption, as
    ''' "caption - name"; without a file name the first caption stays alone.
    ''' </summary>
    Private Sub UpdateWindowTitle()
        If _baseTitle Is Nothing Then _baseTitle = Text
        Dim fileName As String = Nothing
        If documentHandler IsNot Nothing Then fileName = documentHandler.FileName
        If String.IsNullOrEmpty(fileName) Then
            Text = _baseTitle
        Else
            Text = _baseTitle & " - " & IO.Path.GetFileName(fileName)
        End If
    End Sub

End Class
