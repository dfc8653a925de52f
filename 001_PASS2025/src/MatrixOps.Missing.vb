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

    ''' <summary>
    ''' Places table block index into the cell grid. Each block takes maxRow + 3 grid rows: its
    ''' heading (tag, else the caption, marked with "*" when the table is flagged; the title
    ''' heads the first block), its column labels (the block's own, else the table's), then one row
    ''' per value row, led by the block's row label, else the table's. Column 0 holds the labels.
    ''' cells grows to fit, keeping what earlier blocks wrote, and mp.NumRows and mp.NumColumns
    ''' follow the grid.
    ''' </summary>
    Friend Sub PrintTableBlock(ByVal index As Integer, ByVal maxRow As Integer, ByVal maxColumn As Integer, ByVal values(,) As Object,
                               ByVal flagged As Boolean, ByVal rowValues() As Object, ByVal columnValues() As Object, ByVal tag As Object,
                               ByVal caption As String, ByVal tableRowValues() As Object, ByVal title As String, ByVal columnLabels() As Object,
                               ByRef cells(,) As Object, ByRef mp As MatPrintType)
        Dim blockRows As Integer = maxRow + 3
        Dim top As Integer = (index - 1) * blockRows
        Dim lastRow As Integer = top + blockRows - 1
        Dim r As Integer, c As Integer

        If cells Is Nothing Then
            ReDim cells(lastRow, maxColumn)
        ElseIf cells.GetUpperBound(0) < lastRow Or cells.GetUpperBound(1) < maxColumn Then
            Dim grown(Math.Max(lastRow, cells.GetUpperBound(0)), Math.Max(maxColumn, cells.GetUpperBound(1))) As Object
            For r = 0 To cells.GetUpperBound(0)
                For c = 0 To cells.GetUpperBound(1)
                    grown(r, c) = cells(r, c)
                Next c
            Next r
            cells = grown
        End If

        Dim heading As String
        If tag IsNot Nothing AndAlso CStr(tag) <> "" Then heading = CStr(tag) Else heading = caption
        If flagged Then heading = "*" & heading
        If index = 1 AndAlso title <> "" Then heading = title & If(heading <> "", " " & heading, "")
        cells(top, 0) = heading

        For c = 1 To maxColumn
            If columnValues IsNot Nothing AndAlso c <= columnValues.GetUpperBound(0) Then
                cells(top + 1, c) = columnValues(c)
            ElseIf columnLabels IsNot Nothing AndAlso c <= columnLabels.GetUpperBound(0) Then
                cells(top + 1, c) = columnLabels(c)
            End If
        Next c

        For r = 1 To maxRow
            If rowValues IsNot Nothing AndAlso r <= rowValues.GetUpperBound(0) Then
                cells(top + 1 + r, 0) = rowValues(r)
            ElseIf tableRowValues IsNot Nothing AndAlso r <= tableRowValues.GetUpperBound(0) Then
                cells(top + 1 + r, 0) = tableRowValues(r)
            End If
            If values IsNot Nothing AndAlso r <= values.GetUpperBound(0) Then
                For c = 1 To Math.Min(maxColumn, values.GetUpperBound(1))
                    cells(top + 1 + r, c) = values(r, c)
                Next c
            End If
        Next r

        mp.NumRows = cells.GetUpperBound(0)
        mp.NumColumns = cells.GetUpperBound(1)
    End Sub

End Module
