Imports FarPoint.Win.Spread

Partial Class KappaFrm

    ''' <summary>
    ''' Sizes and clears both sheets, clears the text boxes, sets the help tags, fills the data
    ''' sheet from the stored matrix and works out the first result. Cell edits recalculate only
    ''' after this, when TF_Formatting is True.
    ''' </summary>
    Private Sub KappaFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TF_Formatting = False
        Private_Sheet_Size(DataSheet)
        Private_Sheet_Size(EditSheet)
        Private_Clear_Input_Boxes()
        Private_Set_Help_Tags()
        Private_Fill_FpSpread_Notes_Selected()
        TF_Formatting = True
        Private_Calculate_Sets()
        IsReady = True
    End Sub

    ''' <summary>
    ''' Kappa from the agreement matrix on the data sheet: rows are the first rater's categories,
    ''' columns the second rater's, cells the counts. The result sheet gets the cell proportions
    ''' with the row totals in the extra column and the column totals in the extra row; the last
    ''' row holds the observed agreement, the agreement expected by chance, kappa, its standard
    ''' error under the null hypothesis and its standard error in general.
    ''' </summary>
    Private Sub Private_Calculate_Sets()

        Private_Fill_Matrix()

        Dim n As Integer = GlobalState.Data_Matrix.Row_Count
        SpreadsheetNative.Clear_Worksheet(EditSheet)
        If n <= 0 Then Exit Sub

        ' counts(i, j), categories 1..n; row 0 and column 0 hold the totals.
        Dim counts(n, n) As Double
        Dim total As Double = 0.0
        For i As Integer = 1 To n
            For j As Integer = 1 To n
                Dim v As Double = GlobalState.Data_Matrix.X(i, j)
                If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then v = 0.0
                v = Math.Abs(v)
                counts(i, j) = v
                counts(i, 0) += v
                counts(0, j) += v
                total += v
            Next
        Next
        counts(0, 0) = total
        If Not total > 0.0 Then Exit Sub

        Dim p(n, n) As Double
        For i As Integer = 0 To n
            For j As Integer = 0 To n
                p(i, j) = counts(i, j) / total
            Next
        Next

        Dim observed As Double = 0.0
        Dim chance As Double = 0.0
        For i As Integer = 1 To n
            observed += p(i, i)
            chance += p(i, 0) * p(0, i)
        Next

        Dim kappa As Double = 0.0
        Dim seNull As Double = 0.0
        Dim seKappa As Double = 0.0
        If chance < 1.0 Then
            Dim denom As Double = 1.0 - chance
            kappa = (observed - chance) / denom

            ' Standard error under kappa = 0.
            Dim sumNull As Double = 0.0
            For i As Integer = 1 To n
                sumNull += p(i, 0) * p(0, i) * (p(i, 0) + p(0, i))
            Next
            seNull = Math.Sqrt(Math.Abs(chance + chance * chance - sumNull) / total) / denom

            ' Standard error of the estimate (Fleiss, Cohen and Everitt).
            Dim diagSum As Double = 0.0
            Dim offSum As Double = 0.0
            Dim oneMinusK As Double = 1.0 - kappa
            For i As Integer = 1 To n
                Dim d As Double = 1.0 - (p(i, 0) + p(0, i)) * oneMinusK
                diagSum += p(i, i) * d * d
                For j As Integer = 1 To n
                    If j <> i Then
                        Dim o As Double = p(0, i) + p(j, 0)
                        offSum += p(i, j) * o * o
                    End If
                Next
            Next
            Dim corr As Double = kappa - chance * oneMinusK
            seKappa = Math.Sqrt(Math.Abs(diagSum + oneMinusK * oneMinusK * offSum - corr * corr) / total) / denom
        End If

        ' Result sheet: proportions, totals, then the summary row.
        If EditSheet.RowCount < n + 2 Then EditSheet.RowCount = n + 2
        If EditSheet.ColumnCount < Math.Max(n + 1, 5) Then EditSheet.ColumnCount = Math.Max(n + 1, 5)
        For i As Integer = 1 To n
            For j As Integer = 1 To n
                EditSheet.SetValue(i - 1, j - 1, Math.Round(p(i, j), 4))
            Next
            EditSheet.SetValue(i - 1, n, Math.Round(p(i, 0), 4))
            EditSheet.SetValue(n, i - 1, Math.Round(p(0, i), 4))
        Next
        EditSheet.SetValue(n, n, Math.Round(p(0, 0), 4))
        EditSheet.SetValue(n + 1, 0, Math.Round(observed, 4))
        EditSheet.SetValue(n + 1, 1, Math.Round(chance, 4))
        EditSheet.SetValue(n + 1, 2, Math.Round(kappa, 4))
        EditSheet.SetValue(n + 1, 3, Math.Round(seNull, 4))
        EditSheet.SetValue(n + 1, 4, Math.Round(seKappa, 4))

    End Sub

End Class
