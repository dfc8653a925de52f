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

    ''' <summary>The writer of run notes into the report (PanelFrm, after a run on a panel changed by hand).</summary>
    Friend ReadOnly Property Notes As OutputNotes
        Get
            If _notes Is Nothing Then _notes = New OutputNotes(Me)
            Return _notes
        End Get
    End Property
    Private _notes As OutputNotes

    ''' <summary>
    ''' Writes the notes box of a procedure's panel (GlobalState.PanelContainers) at the end of the
    ''' report; kind 1 starts it on a new line.
    ''' </summary>
    Friend NotInheritable Class OutputNotes
        Private ReadOnly _owner As OutputFrm
        Friend Sub New(ByVal owner As OutputFrm)
            _owner = owner
        End Sub
        Friend Sub Write(ByVal kind As Integer, ByVal procId As Integer)
            If GlobalState.PanelContainers Is Nothing OrElse procId < 0 OrElse procId > UBound(GlobalState.PanelContainers) Then Return
            Dim panel As PanelFrm = TryCast(GlobalState.PanelContainers(procId), PanelFrm)
            If panel Is Nothing Then Return
            Dim noteText As String = RichTextFormatter.GetTaggedText(panel.RichTextBox_Notes)
            _owner.textControl1.Text &= If(kind = 1, vbCrLf, "") & noteText
        End Sub
    End Class

End Class
