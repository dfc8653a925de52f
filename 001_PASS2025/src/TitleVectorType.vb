' Wraps a string array T, so an array of these records, as in TitleArrayType.A, forms rows of
' strings whose lengths are independent of each other.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure TitleVectorType
        Dim T() As String
    End Structure
End Module
