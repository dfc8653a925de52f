''' <summary>
''' Display scaling state (GlobalState.DisplaySettings).
''' </summary>
Friend Structure DisplayOptions
    Public IsScaled As Boolean
    Public UseLargeFonts As Boolean
End Structure
