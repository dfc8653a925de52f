''' <summary>
''' Usage record of the session. FormNavigator logs each procedure the first time it is opened.
''' </summary>
Friend Class UsageLog
    Private ReadOnly _entries As New List(Of KeyValuePair(Of Integer, Integer))

    Public Sub LogProcedure(ByVal kind As Integer, ByVal procId As Integer)
        _entries.Add(New KeyValuePair(Of Integer, Integer)(kind, procId))
    End Sub

    ''' <summary>The procedures logged, the latest first, each once (the main window's Recent list).</summary>
    Public Function RecentProcedures() As List(Of Integer)
        Dim ids As New List(Of Integer)
        For i As Integer = _entries.Count - 1 To 0 Step -1
            If Not ids.Contains(_entries(i).Value) Then ids.Add(_entries(i).Value)
        Next
        Return ids
    End Function
End Class
