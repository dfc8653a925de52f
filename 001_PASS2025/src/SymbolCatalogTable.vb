''' <summary>
''' Two symbol lists saved to the settings (GlobalState.SymbolCatalog), each with its count.
''' </summary>
Friend Structure SymbolCatalogTable
    Public PrimaryCount As Integer
    Public SecondaryCount As Integer
    Public PrimarySymbols() As SymbolStructure
    Public SecondarySymbols() As SymbolStructure
End Structure
