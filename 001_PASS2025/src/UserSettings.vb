''' <summary>
''' User settings shared by the colour dialogs (GlobalState.Settings). The colour slots 1 to 20
''' hold ARGB values; slot 0 is not used.
''' </summary>
Friend Class UserSettings
    Public SkipSave As Boolean
    Public SuppressShow As Boolean
    Public SavedColors(20) As Integer
    Public SliceColors(20) As Integer
    ''' <summary>The exit question is asked (OptionsFrm's ConfirmExitCheck; ExitWindowFrm's "don't ask again" clears it).</summary>
    Public ConfirmExit As Boolean = True
    ''' <summary>The options window's values, under each control's Tag (OptionsFrm OK keeps them).</summary>
    Public OptionValues As New Dictionary(Of String, Object)
End Class
