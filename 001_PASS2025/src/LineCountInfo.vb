''' <summary>
''' Count of the line entries in use (GlobalState.LineEntryInfo.ajhn).
''' </summary>
Friend Structure LineCountInfo
    Public ajhn As Integer
End Structure
