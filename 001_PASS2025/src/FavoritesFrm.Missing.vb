Partial Public Class FavoritesFrm

    ''' <summary>
    ''' Opens the list as a dialog (FormRegistry.AppState.ItemListForm); the window is disposed
    ''' when it closes, so the slot makes a new one on the next call.
    ''' </summary>
    Friend Sub ShowItemList()
        ShowDialogAndDispose()
    End Sub

End Class
