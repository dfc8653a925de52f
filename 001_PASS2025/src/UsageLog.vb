''' <summary>
''' Usage record of the session. FormNavigator logs each procedure the first time it is opened.
''' </summary>
Friend Class UsageLog
    Private ReadOnly _entries As New List(Of KeyValuePair(Of Integer, Integer))

    Public Sub LogProcedure(ByVal kind As Integer, ByVal procId As Integer)
        _entries.Add(New KeyValuePair(Of Integer, Integer)(kind, procId))
    End Sub
End Class
