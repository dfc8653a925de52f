Partial Module MenuActions

    ''' <summary>
    ''' Opens a help topic by number. The number is the topic's bookmark in the help viewer: it is
    ''' sent as text through WindowMessenger.SendText, which hands it to a running viewer or starts
    ''' the viewer with the bookmark as its argument (the viewer looks the bookmark up in its
    ''' index and opens search when it is not found).
    ''' </summary>
    Public Sub OpenTopic(ByVal topic As Integer)
        Dim bookmark As String = CStr(topic)
        WindowMessenger.SendText(bookmark, 0)
    End Sub

    ' The form files name the same topic opener in their own words.
    Public Sub ShowHelpTopic(ByVal topic As Integer)
        OpenTopic(topic)
    End Sub

    Public Sub OpenFAQ(ByVal topic As Integer)
        OpenTopic(topic)
    End Sub

    Public Sub RunCommand(ByVal topic As Integer)
        OpenTopic(topic)
    End Sub

End Module
