''' <summary>
''' User settings shared by the colour dialogs (GlobalState.Settings). The colour slots 1 to 20
''' hold ARGB values; slot 0 is not used.
''' </summary>
Friend Class UserSettings
    Public SkipSave As Boolean
    Public SuppressShow As Boolean
    Public SavedColors(20) As Integer
    Public SliceColors(20) As Integer
End Class
