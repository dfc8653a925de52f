''' <summary>
''' The program's texts stay hidden: every spelling returns a placeholder made only from the id,
''' "s" followed by the id, so the same id always gives the same text and different ids give
''' different texts. GetInteger returns the id itself.
''' </summary>
Module StringTable

    Friend Function GetString(ByVal id As Integer) As String
        Return Placeholder(id)
    End Function
    Friend Function GetText(ByVal id As Integer) As String
        Return Placeholder(id)
    End Function
    Friend Function Lookup(ByVal id As Integer) As String
        Return Placeholder(id)
    End Function
    Friend Function LookupText(ByVal id As Integer) As String
        Return Placeholder(id)
    End Function
    Friend Function GetInteger(ByVal id As Integer) As Integer
        Return id
    End Function

    Private Function Placeholder(ByVal id As Integer) As String
        Return "s" & id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
