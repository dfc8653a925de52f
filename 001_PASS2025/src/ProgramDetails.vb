''' <summary>
''' Edition of the running program (GlobalState.ProgramInfo).
''' </summary>
Friend Structure ProgramDetails
    Public PassVersion As PassV
End Structure
