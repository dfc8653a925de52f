''' <summary>
''' Sample symbols of the saved-symbol slots (GlobalState.PlotSettings).
''' </summary>
Friend Structure SymbolSampleSet
    Public SymbolAnsiSJIS() As ChartModel.SymbolStructure
End Structure
