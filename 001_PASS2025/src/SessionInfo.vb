''' <summary>
''' The running session (GlobalState.Session): Usage records which procedures were opened.
''' </summary>
Friend Class SessionInfo
    Public ReadOnly Usage As New UsageLog
End Class
