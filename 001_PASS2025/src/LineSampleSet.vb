''' <summary>
''' Sample lines of the saved-line slots (GlobalState.LineSettings).
''' </summary>
Friend Structure LineSampleSet
    Public LinesSample() As LineStructure
End Structure
