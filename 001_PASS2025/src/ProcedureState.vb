''' <summary>
''' Open/load state of one procedure or tool window (GlobalState.ProcedureStates, ProcStates,
''' FormStates, Form_Info, ProcedureItems, PANEL_INFO). 0 means closed or not loaded.
''' </summary>
Friend Structure ProcedureState
    Public Opened As Integer
    Public LoadState As Integer
    Public IsOpen As Integer
    Public State As Integer
    Public Status As Integer
End Structure
