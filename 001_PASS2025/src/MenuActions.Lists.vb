Imports GALVITRO

''' <summary>
''' The main window's procedure lists that SelectRecentItem, OnCurrentsDropDownChanged and
''' SelectFavoriteItem click by position: RecentList (the procedures opened this session, the
''' latest first), CurrentsList (the procedure windows now open) and FavoritesList
''' (GlobalState.FavoriteItems). Each is filled from that record just before it is shown.
''' </summary>
Partial Module MenuActions

    ''' <summary>
    ''' Fills list with one entry per catalogued procedure of ids, captioned with its catalogue
    ''' title; a click opens the procedure's window or brings it forward (ActivateCurrentMenuItem).
    ''' The drop-down button that shows the list gets the same entries in the same order.
    ''' </summary>
    Friend Sub FillProcedureList(ByVal list As ContextMenuStrip, ByVal button As DropDownButtonOrange, ByVal ids As IEnumerable(Of Integer))
        list.Items.Clear()
        Dim texts As New List(Of String)
        For Each id As Integer In ids
            If id <= 0 OrElse id > GlobalState.Procedures.GetUpperBound(0) OrElse String.IsNullOrEmpty(GlobalState.Procedures(id).Title) Then Continue For
            Dim entry As New ToolStripMenuItem(GlobalState.Procedures(id).Title)
            entry.Tag = id
            AddHandler entry.Click, AddressOf ActivateCurrentMenuItem
            list.Items.Add(entry)
            texts.Add(entry.Text)
        Next
        button.ButtonCount = texts.Count
        button.ButtonTextString = String.Join(";", texts)
    End Sub

    ''' <summary>The procedure windows now open (FormNavigator.OpenPanelForm's open states), in id order.</summary>
    Friend Function CurrentProcedures() As List(Of Integer)
        Dim ids As New List(Of Integer)
        For id As Integer = 1 To GlobalState.ProcedureCount
            If GlobalState.ProcedureStates(id).Opened <> 0 AndAlso GlobalState.PanelForms(id) IsNot Nothing Then ids.Add(id)
        Next
        Return ids
    End Function

    ''' <summary>
    ''' The favourite procedure ids: GlobalState.FavoriteItems(1) to its end, slot 0 unused (the
    ''' bound SelectFavoriteItem takes).
    ''' </summary>
    Friend Function FavoriteProcedures() As List(Of Integer)
        Dim ids As New List(Of Integer)
        If GlobalState.FavoriteItems Is Nothing Then Return ids
        For i As Integer = 1 To GlobalState.FavoriteItems.GetUpperBound(0)
            If IsNumeric(GlobalState.FavoriteItems(i)) Then ids.Add(CInt(GlobalState.FavoriteItems(i)))
        Next
        Return ids
    End Function

End Module
