''' <summary>
''' Procedure filter (GlobalState.ActiveProcedureFilter): when swj is not set, the ids listed in sws are checked.
''' </summary>
Friend Class ProcedureFilter
    Public swj As Boolean
    Public ReadOnly sws As New List(Of Integer)
End Class
