Partial Module MatrixOps

    ''' <summary>
    ''' True when the symmetric matrix in matrix(1..n, 1..n) is positive definite: its Cholesky
    ''' factorisation finds a positive pivot in every row. matrix is not changed.
    ''' </summary>
    Public Function IsPositiveDefinite(ByVal n As Integer, ByVal matrix(,) As Double) As Boolean
        Dim lower(n, n) As Double
        Dim sum As Double
        For i As Integer = 1 To n
            For j As Integer = 1 To i
                sum = matrix(i, j)
                For k As Integer = 1 To j - 1
                    sum -= lower(i, k) * lower(j, k)
                Next k
                If i = j Then
                    If sum <= 0.0 Then Return False
                    lower(i, i) = Math.Sqrt(sum)
                Else
                    lower(i, j) = sum / lower(j, j)
                End If
            Next j
        Next i
        Return True
    End Function

End Module
