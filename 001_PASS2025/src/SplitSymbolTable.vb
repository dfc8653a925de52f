''' <summary>
''' Symbol lists of the split-button drop-downs (GlobalState.SplitSymbols): three lists, each with
''' its count.
''' </summary>
Friend Structure SplitSymbolTable
    Public NIBT2 As Integer
    Public NIBi2 As Integer
    Public NIBo2 As Integer
    Public CBRTB2() As SymbolStructure
    Public CBRiBT2() As SymbolStructure
    Public CBRoBT2() As SymbolStructure
End Structure
