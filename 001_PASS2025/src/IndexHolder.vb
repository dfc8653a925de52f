' Wraps an Integer array so that each cell of MultiFactorState.J can hold its own list of indices.
Partial Friend Module SampleSizeCalc
    Public Structure IndexHolder
        Dim Indices() As Integer

    End Structure
End Module
