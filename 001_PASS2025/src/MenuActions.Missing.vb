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

    ''' <summary>
    ''' A procedure picked from a ribbon list menu: it goes to the top of the main window's recent
    ''' list (an entry with the same Tag moves up instead of being repeated) and its window opens.
    ''' The item's Tag must convert to an Integer procedure id.
    ''' </summary>
    Public Sub RibbonListMenuItemAdd(ByVal item As ToolStripMenuItem)
        Dim procId As Integer = CInt(item.Tag)
        Dim recent As ContextMenuStrip = FormRegistry.AppState.MainForm.RecentList
        If recent IsNot Nothing Then
            For i As Integer = recent.Items.Count - 1 To 0 Step -1
                If recent.Items(i).Tag IsNot Nothing AndAlso IsNumeric(recent.Items(i).Tag) AndAlso CInt(recent.Items(i).Tag) = procId Then
                    recent.Items.RemoveAt(i)
                End If
            Next
            Dim entry As New ToolStripMenuItem(item.Text)
            entry.Tag = procId
            AddHandler entry.Click, AddressOf ActivateCurrentMenuItem
            recent.Items.Insert(0, entry)
        End If
        Application.DoEvents()
        FormNavigator.ShowWaitCursor()
        FormNavigator.OpenPanelForm(procId)
    End Sub

End Module
