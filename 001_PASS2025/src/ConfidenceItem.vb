' Holds one entry of a ConfidenceBlock's DBTables array: a two-dimensional TableData matrix, a
' label and count, scalar settings, variable names and a ColValues vector.
Partial Friend Module SampleSizeCalc
    Public Structure ConfidenceItem
        Dim TableData(,) As Double
        Dim ItemLabel As String
        Dim ItemValue As Double
        Dim ItemCount As Integer
        Dim Miss As Double
        Dim DepVar As String
        Dim NumVars As Integer
        Dim NI As Double
        Dim K As Double
        Dim M As Double
        Dim Scale As Double
        Dim VarName As String
        Dim ColValues() As Double
    End Structure
End Module
