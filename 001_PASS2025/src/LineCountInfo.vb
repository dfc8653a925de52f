''' <summary>
''' Count of the line entries in use (GlobalState.LineEntryInfo.LinesInUse).
''' </summary>
Friend Structure LineCountInfo
    Public LinesInUse As Integer
End Structure
