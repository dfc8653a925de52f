''' <summary>
''' Supplies 1-based dense linear-algebra helpers: an upper-triangular Cholesky factorisation that
''' also returns a log-determinant and sign, wrappers that turn that factor into a lower-triangular
''' one, products of a lower-triangular or full matrix with a vector, and builders that form every
''' combination of several weight vectors with text labels. FactorAndSolve and
''' FactorAndCopyTranspose both call CholeskyFactor first and then reshape its upper factor. Arrays
''' are sized with ReDim(n) and filled from index 1, so element 0 and row/column 0 stay unused. The
''' routines share no state and return results only through ByRef parameters.
''' </summary>
Module MatrixOperations
    Public Sub FactorAndSolve(ByRef size As Integer, ByRef source(,) As Double, ByRef result(,) As Double, ByRef factor(,) As Double, ByRef tolerance As Double)
        ' The literal sign, log-determinant and status arguments are passed ByRef as temporaries,
        ' so those outputs never reach the caller and only the factor is kept.
        Call CholeskyFactor(size, source, factor, tolerance, 0.0#, 0.0#, 0)
        ' Both dimensions are size because the Cholesky factor is square.
        Call MatrixOps.TransposeMatrix(size, size, factor, result)
    End Sub

    Public Sub FactorAndCopyTranspose(ByRef size As Integer, ByRef source(,) As Double, ByRef lower(,) As Double, ByRef tolerance As Double, ByRef sign As Double, ByRef logDet As Double, ByRef status As Integer)
        Dim col, row As Integer

        Dim upper(,) As Double

        ' With no rows, lower is returned exactly as the caller passed it, not resized.
        If size <= 0 Then Exit Sub

        ' ReDim zero-fills, so the strict upper triangle of lower stays 0 after the copy below.
        ReDim lower(size, size)

        Call CholeskyFactor(size, source, upper, tolerance, sign, logDet, status)

        ' CholeskyFactor sets a nonzero status only for a 1x1 input whose single entry is not
        ' positive, so for larger sizes the copy always runs.
        If status = 0 Then
            For col = 1 To size
                For row = col To size
                    ' Transposing the upper factor U gives L with L*L^T equal to the source.
                    lower(row, col) = upper(col, row)
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds U with U^T*U equal to source, reading only the diagonal and upper triangle of source;
    ''' rows whose pivot is too small are left as zero rows and left out of logDet, which sums the
    ''' logs of the accepted pivots.
    ''' </summary>
    Public Sub CholeskyFactor(ByRef size As Integer, ByRef source(,) As Double, ByRef upper(,) As Double, ByRef tolerance As Double, ByRef sign As Double, ByRef logDet As Double, ByRef status As Integer)
        ' The ReDim zero-fills U, so the lower triangle and any skipped row stay 0 without further
        ' writes.
        ReDim upper(size, size)

        status = 0
        logDet = 0.0#

        ' Sign is not touched when size is zero or negative.
        If size <= 0 Then Exit Sub

        ' A 1x1 matrix bypasses the tolerance test and instead fails with status 1 whenever its
        ' entry is zero or negative.
        If size = 1 Then
            If source(1, 1) > 0.0# Then
                sign = Math.Sign(source(1, 1))
                logDet = Math.Log(source(1, 1))
                upper(1, 1) = Math.Sqrt(Math.Abs(source(1, 1)))
                Exit Sub
            Else
                status = 1
                logDet = 0.0#
                sign = Math.Sign(source(1, 1))
                Exit Sub
            End If
        End If

        Dim row, col, inner As Integer

        Dim thresholds() As Double
        Dim pivot As Double

        ReDim thresholds(size)

        ' The cut-off is relative for large diagonals and absolute for small ones: with tolerance
        ' 1e-10, a diagonal of 4 gives 4e-10, while a diagonal of 0 gives 1e-10.
        For row = 1 To size
            If source(row, row) < tolerance Then
                thresholds(row) = tolerance
            Else
                thresholds(row) = tolerance * source(row, row)
            End If
        Next

        pivot = source(1, 1)

        ' A rejected first pivot leaves row 1 zero, so it adds nothing to the later subtractions.
        If pivot <= thresholds(1) Then
            If pivot >= 0.0# Then sign = 1.0# Else sign = -1.0#
            For col = 1 To size
                upper(1, col) = 0.0#
            Next
        Else
            ' Example: source {{4,2},{2,3}} gives U(1,1)=2 and U(1,2)=1; row 2 then has pivot
            ' 3-1=2, so U(2,2)=sqrt(2) and logDet=ln4+ln2=ln8, the log of the determinant 12-4.
            logDet += Math.Log(pivot)
            If pivot >= 0.0# Then sign = 1.0# Else sign = -1.0#
            upper(1, 1) = Math.Sqrt(Math.Abs(pivot))
            For col = 2 To size
                upper(1, col) = source(1, col) / upper(1, 1)
            Next
        End If

        For row = 2 To size

            pivot = source(row, row)

            ' The raw diagonal is tested first; subtracting squares can only lower it, so a
            ' diagonal already at or below the threshold cannot pass after reduction and the inner
            ' loop is skipped.
            If pivot > thresholds(row) Then
                For inner = 1 To row - 1
                    pivot -= upper(inner, row) * upper(inner, row)
                Next
                ' Each U(row,col) is the source entry minus the dot product of earlier rows in
                ' columns row and col, divided by the new diagonal.
                If pivot > thresholds(row) Then
                    logDet += Math.Log(pivot)
                    If pivot < 0.0# Then sign = -sign
                    upper(row, row) = Math.Sqrt(Math.Abs(pivot))
                    For col = row + 1 To size
                        pivot = source(row, col)
                        For inner = 1 To row - 1
                            pivot -= upper(inner, row) * upper(inner, col)
                        Next
                        upper(row, col) = pivot / upper(row, row)
                    Next
                Else
                    ' A rejected pivot still flips sign when negative, even though its row stays
                    ' zero.
                    If pivot < 0.0# Then sign = -sign
                End If
            Else
                If pivot < 0.0# Then sign = -sign
            End If

        Next
    End Sub
    Public Sub BuildGridLabels(ByRef count1 As Integer, ByRef weights1() As Double, ByRef count2 As Integer, ByRef weights2() As Double, ByRef count3 As Integer, ByRef weights3() As Double, ByRef count4 As Integer, ByRef weights4() As Double, ByRef total As Integer, ByRef products() As Double, ByRef labels() As String)
        Dim level1, level2, level3, level4, index As Integer
        Dim weight2, weight1, weight3 As Double

        ' A zero count makes total 0, so no entries are filled.
        total = count1 * count2 * count3 * count4
        ReDim products(total), labels(total)

        index = 0

        For level1 = 1 To count1
            weight1 = weights1(level1)
            For level2 = 1 To count2
                weight2 = weights2(level2)
                For level3 = 1 To count3
                    weight3 = weights3(level3)
                    For level4 = 1 To count4
                        ' Level4 varies fastest, so index runs in row-major order over the four
                        ' levels.
                        index += 1
                        products(index) = weight1 * weight2 * weight3 * weights4(level4)
                        ' Integer levels convert implicitly to text, and only factors with more
                        ' than one level appear in the label; counts 2,1,3,1 at levels 2,1,3,1
                        ' give "2-3".
                        If count1 > 1 Then labels(index) = level1
                        If count2 > 1 Then
                            ' Fresh ReDim entries are Nothing, which Len treats as length 0, so
                            ' the first included level is written without a leading dash; if every
                            ' count is 1 the label stays empty.
                            If Len(labels(index)) > 0 Then
                                labels(index) += "-" & level2
                            Else
                                labels(index) = level2
                            End If
                        End If
                        If count3 > 1 Then
                            If Len(labels(index)) > 0 Then
                                labels(index) += "-" & level3
                            Else
                                labels(index) = level3
                            End If
                        End If
                        If count4 > 1 Then
                            If Len(labels(index)) > 0 Then
                                labels(index) += "-" & level4
                            Else
                                labels(index) = level4
                            End If
                        End If
                    Next
                Next
            Next
        Next

    End Sub
    Public Sub BuildPairLabels(ByRef count1 As Integer, ByRef weights1() As Double, ByRef count2 As Integer, ByRef weights2() As Double, ByRef total As Integer, ByRef products() As Double, ByRef labels() As String)

        Dim level2, level1, index As Integer
        Dim weight1 As Double

        total = count1 * count2
        ReDim labels(total), products(total)

        index = 0

        For level1 = 1 To count1
            weight1 = weights1(level1)
            For level2 = 1 To count2
                index += 1
                products(index) = weight1 * weights2(level2)
                ' Unlike the four-factor builder, both levels always appear, in the form "2: 3".
                labels(index) = level1 & ": " & level2
            Next
        Next

    End Sub
    Public Sub BuildTensorLabels(ByRef count1 As Integer, ByRef weights1() As Double, ByRef count2 As Integer, ByRef weights2() As Double, ByRef count3 As Integer, ByRef weights3() As Double, ByRef total As Integer, ByRef products() As Double, ByRef labels() As String)

        Dim level1, level2, level3, index As Integer
        Dim weight1, weight2, weight3 As Double

        total = count1 * count2 * count3
        ReDim products(total), labels(total)

        index = 0

        For level1 = 1 To count1
            weight1 = weights1(level1)
            For level2 = 1 To count2
                weight2 = weights2(level2)
                For level3 = 1 To count3
                    weight3 = weights3(level3)
                    index += 1
                    products(index) = weight1 * weight2 * weight3
                    ' All three levels are always joined, even when a count is 1.
                    labels(index) = level1 & "-" & level2 & "-" & level3
                Next
            Next
        Next

    End Sub
    Public Sub MultiplyLowerTriangular(ByRef size As Integer, ByRef lower(,) As Double, ByRef vector() As Double, ByRef result() As Double)
        If size < 1 Then Exit Sub
        ' ReDim zeroes result so each row sum starts from 0; with size below 1 result keeps its
        ' prior contents.
        ReDim result(size)
        Dim row, col As Integer
        For row = 1 To size
            ' Only entries on or below the diagonal are read, so values above it in lower have no
            ' effect.
            For col = 1 To row
                result(row) = result(row) + lower(row, col) * vector(col)
            Next
        Next
    End Sub
    Public Sub MultiplySparseTranspose(ByRef mode As Integer, ByRef rowCount As Integer, ByRef colCount As Integer, ByRef vector() As Double, ByRef matrix(,) As Double, ByRef resultCount As Integer, ByRef result() As Double)
        Dim entry, outer As Integer
        Dim position, nonZeroCount As Integer
        Dim nonZero() As Integer
        Dim total As Double

        ' Mode 0 computes matrix transposed times vector (vector indexed by rows); any other mode
        ' computes matrix times vector (vector indexed by columns).
        If mode = 0 Then
            resultCount = colCount
            ReDim nonZero(rowCount)
            ReDim result(resultCount)
            nonZeroCount = 0
            ' Indices of nonzero vector entries are gathered once so that each output sum skips
            ' zero terms; for vector (0,3) in mode 0, result(j) is matrix(2,j)*3.
            For position = 1 To rowCount
                If vector(position) <> 0.0# Then
                    nonZeroCount = nonZeroCount + 1
                    nonZero(nonZeroCount) = position
                End If
            Next
            For outer = 1 To colCount
                total = 0.0#
                For entry = 1 To nonZeroCount
                    position = nonZero(entry)
                    total = total + matrix(position, outer) * vector(position)
                Next
                result(outer) = total
            Next
        Else
            resultCount = rowCount
            ReDim nonZero(colCount)
            ReDim result(resultCount)
            nonZeroCount = 0
            For position = 1 To colCount
                If vector(position) <> 0.0# Then
                    nonZeroCount = nonZeroCount + 1
                    nonZero(nonZeroCount) = position
                End If
            Next
            For outer = 1 To rowCount
                total = 0.0#
                For entry = 1 To nonZeroCount
                    position = nonZero(entry)
                    total = total + matrix(outer, position) * vector(position)
                Next
                result(outer) = total
            Next
        End If
    End Sub
End Module
