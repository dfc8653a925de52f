' Holds Num and an array A of TitleVectorType records, each with its own string array, which
' together form a two-level table of strings.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure TitleArrayType
        Dim Num As Integer
        Dim A() As TitleVectorType
    End Structure
End Module
