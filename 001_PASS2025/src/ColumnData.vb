' Holds one data column for the X arrays of PowerWorkspace and GeeResultState: a Matrix, a label,
' its column index, first and last rows, and integer ColType and ColValue fields.
Partial Friend Module SampleSizeCalc
    Public Structure ColumnData
        Dim Matrix(,) As Double
        Dim ColLabel As String
        Dim ColIndex As Integer
        Dim FirstRow As Integer
        Dim LastRow As Integer
        Dim ColType As Integer
        Dim ColValue As Integer
    End Structure
End Module
