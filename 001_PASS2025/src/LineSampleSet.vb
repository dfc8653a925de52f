''' <summary>
''' Sample lines of the saved-line slots (GlobalState.LineSettings).
''' </summary>
Friend Structure LineSampleSet
    Public LinesSample() As ChartModel.LineFormatStructure
End Structure
