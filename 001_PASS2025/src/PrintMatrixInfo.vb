' Pairs a MatrixOps.MatPrintType value with row names, a row count and a Cells matrix.
Partial Friend Module SampleSizeCalc
    Public Structure PrintMatrixInfo
        Dim PrintSpec As MatrixOps.MatPrintType
        Dim RowNames() As String
        Dim RowCount As Integer

        Dim Cells(,) As Double
    End Structure
End Module
