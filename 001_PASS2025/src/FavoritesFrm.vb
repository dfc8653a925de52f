''' <summary>
''' A modal dialog for reordering and pruning the favourites list, where each entry in FavoritesList
''' is paired by position with ProcNum. The remove and move-up handlers edit both together so the
''' pairing holds.
''' </summary>
Public Class FavoritesFrm
    Public ProcNum() As Integer

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf FavoritesFrm_Load
    End Sub


    Private Sub cmdRemoveProc_Click(sender As Object, e As EventArgs) Handles RemoveButton.Click
        '	Sub to remove highlighted procedures from procedure list (not from file)

        Dim ProcIdx As Integer

        ProcIdx = FavoritesList.SelectedIndex
        If ProcIdx = -1 Then Exit Sub
        FavoritesList.Items.RemoveAt(ProcIdx)
        ' Drop the ProcNum entry at the removed position so later entries shift down one, as the
        ' list items do.
        ProcNum = ProcNum.Where(Function(id, index) index <> ProcIdx).ToArray()
        ' Select the item that slid into the freed slot, or the new last item if the last was
        ' removed; an emptied list keeps no selection.
        If FavoritesList.Items.Count > ProcIdx Then
            FavoritesList.SelectedIndex = ProcIdx
        Else
            If FavoritesList.Items.Count > 0 Then FavoritesList.SelectedIndex = FavoritesList.Items.Count - 1
        End If
    End Sub


    Private Sub cmdMoveUp_Click(sender As Object, e As EventArgs) Handles MoveUpButton.Click
        '	Sub to move the highlighted procedure one place up the list, its ProcNum with it

        Dim ProcIdx As Integer

        ProcIdx = FavoritesList.SelectedIndex
        ' An index of 0 cannot move up, and -1 means nothing is selected.
        If ProcIdx < 1 Then Exit Sub
        FavoritesList.Items.Insert(ProcIdx - 1, FavoritesList.Items(ProcIdx))
        ' The insert pushed the original down one, so it now sits at ProcIdx + 1. For example,
        ' moving index 3 inserts a copy at 2 and removes index 4.
        FavoritesList.Items.RemoveAt(ProcIdx + 1)
        NumericHelpers.SwapInts(ProcNum(ProcIdx - 1), ProcNum(ProcIdx))
        FavoritesList.SelectedIndex = ProcIdx - 1
    End Sub


    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Friend Sub ShowDialogAndDispose()


        ShowDialog()

        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        Call Dispose()

    End Sub

End Class
