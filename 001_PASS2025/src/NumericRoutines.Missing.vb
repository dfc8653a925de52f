Partial Module NumericRoutines

    ''' <summary>
    ''' Builds the information matrix of the points order(1..count): element (row, col), stored
    ''' at (col - 1) * size + row as DecomposeLu reads it, is the sum over those points of
    ''' data(row, point) * data(col, point). stride is the column count DecomposeLu is given.
    ''' </summary>
    Public Sub BuildSubsetMatrix(ByRef count As Integer, ByRef size As Integer, ByRef stride As Integer, ByRef data(,) As Double, ByRef work() As Double, ByRef order() As Integer)
        Dim sum As Double
        For col As Integer = 1 To size
            For row As Integer = 1 To size
                sum = 0
                For k As Integer = 1 To count
                    sum = sum + data(row, order(k)) * data(col, order(k))
                Next k
                work((col - 1) * size + row) = sum
            Next row
        Next col
    End Sub

End Module
