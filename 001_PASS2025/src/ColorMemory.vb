''' <summary>
''' Recent and custom colours of the colour chooser (GlobalState.VM), as ARGB values.
''' pmaxrecentc and pmaxcustomc are the last slots in use.
''' </summary>
Friend Structure ColorMemory
    Public RecentColorValues() As Integer
    Public CustomColorValues() As Integer
    Public pmaxrecentc As Integer
    Public pmaxcustomc As Integer
End Structure
