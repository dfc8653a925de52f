' Groups a ConfidenceItem array with the block's label, index, procedure and variable names,
' counts and a BlockDeviation vector; ResultBlock embeds one as its Block field.
Partial Friend Module SampleSizeCalc
    Public Structure ConfidenceBlock
        Dim DBTables() As ConfidenceItem
        Dim BlockLabel As String
        Dim BlockIndex As Integer
        Dim ProcName As String
        Dim NumItems As Integer
        Dim DepVar As String
        Dim FactorVar As String
        Dim NumGrps As Integer
        Dim BlockValue As Double
        Dim BlockDeviation() As Double
    End Structure
End Module
