''' <summary>
''' Count of the line entries in use (GlobalState.ajst.ajhn).
''' </summary>
Friend Structure LineCountInfo
    Public ajhn As Integer
End Structure
