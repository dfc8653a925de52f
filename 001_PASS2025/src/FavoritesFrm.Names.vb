''' <summary>The favourites window's Load handler, which its constructor attaches.</summary>
Partial Public Class FavoritesFrm

    ''' <summary>
    ''' Lists the favourite procedures of GlobalState.FavoriteItems by title; ProcNum(i) holds the
    ''' procedure id of list entry i. An entry is a procedure id, or a title that is looked up.
    ''' </summary>
    Private Sub FavoritesFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim ids As New List(Of Integer)
        FavoritesList.Items.Clear()
        If GlobalState.FavoriteItems IsNot Nothing Then
            For Each entry As String In GlobalState.FavoriteItems
                If String.IsNullOrEmpty(entry) OrElse Trim(entry) = "" Then Continue For
                Dim procId As Integer = -1
                Dim title As String = Trim(entry)
                If IsNumeric(title) Then
                    procId = CInt(title)
                    If GlobalState.Procedures IsNot Nothing AndAlso procId >= 0 AndAlso procId <= GlobalState.Procedures.GetUpperBound(0) Then
                        title = GlobalState.Procedures(procId).Title
                    End If
                ElseIf GlobalState.Procedures IsNot Nothing Then
                    For index As Integer = 0 To GlobalState.Procedures.GetUpperBound(0)
                        If GlobalState.Procedures(index).Title = title Then
                            procId = index
                            Exit For
                        End If
                    Next
                End If
                FavoritesList.Items.Add(title)
                ids.Add(procId)
            Next
        End If
        ProcNum = ids.ToArray()
        If FavoritesList.Items.Count > 0 Then FavoritesList.SelectedIndex = 0

        ' The procedures that can be added: the catalogue, in id order.
        DetailList.Items.Clear()
        _catalogueIds.Clear()
        For id As Integer = 1 To GlobalState.Procedures.GetUpperBound(0)
            If String.IsNullOrEmpty(GlobalState.Procedures(id).Title) Then Continue For
            DetailList.Items.Add(GlobalState.Procedures(id).Title)
            _catalogueIds.Add(id)
        Next
    End Sub

    ''' <summary>The procedure id of each DetailList entry.</summary>
    Private ReadOnly _catalogueIds As New List(Of Integer)

    ''' <summary>Adds the procedure chosen in DetailList to the favourites (once).</summary>
    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrimaryButton.Click
        Dim index As Integer = DetailList.SelectedIndex
        If index < 0 Then Exit Sub
        Dim procId As Integer = _catalogueIds(index)
        If ProcNum.Contains(procId) Then Exit Sub
        FavoritesList.Items.Add(DetailList.Items(index))
        ProcNum = ProcNum.Concat({procId}).ToArray()
        FavoritesList.SelectedIndex = FavoritesList.Items.Count - 1
    End Sub

    ''' <summary>
    ''' The list goes back to GlobalState.FavoriteItems when the window closes: slot 0 unused, then
    ''' one procedure id per entry, which the main window's Favorites list reads.
    ''' </summary>
    Private Sub SaveFavorites(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim items(ProcNum.Length) As String
        For i As Integer = 0 To ProcNum.Length - 1
            items(i + 1) = CStr(ProcNum(i))
        Next
        GlobalState.FavoriteItems = items
    End Sub

End Class
