Partial Module ButtonSetLoader

    ''' <summary>
    ''' Puts the status line into slot slot of lines once the rest of the list is built
    ''' (BuildOptionList, LoadMessages): in mode 0 the slot takes the message that LookupMessage
    ''' gives for statusCode. LookupMessage gives "" for a number it does not list. Any other mode
    ''' leaves the list as it is.
    ''' </summary>
    Private Sub WriteStatusLine(ByVal mode As Integer, ByVal statusCode As Integer, ByVal slot As Integer, ByRef lines() As String)
        If mode <> 0 Then Exit Sub
        lines(slot) = LookupMessage(statusCode)
    End Sub

End Module
