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
    End Sub

End Class
