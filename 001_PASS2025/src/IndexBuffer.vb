''' <summary>
''' A code list with its last index (GlobalState.MainBuffer, AuxBuffer, SymbolShapeCodes); the
''' owner sizes X with ReDim X(N).
''' </summary>
Friend Structure IndexBuffer
    Public N As Integer
    Public X() As Integer
End Structure
