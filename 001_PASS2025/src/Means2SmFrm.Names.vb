Partial Class Means2SmFrm

    ''' <summary>
    ''' Sizes both sheets, clears the text boxes and sets the help tags; edits recalculate only
    ''' once SheetPopulated is set at the end.
    ''' </summary>
    Private Sub Means2SmFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SheetPopulated = False
        SheetPopulate(MainSheet)
        SheetPopulate(SecondarySheet)
        ClearTextBoxes()
        SetupSpreadTags()
        SheetPopulated = True
        UpdateResults()
        IsInitialized = True
    End Sub

    ''' <summary>
    ''' Each column of the data sheet is one sample. The result sheet gets, per sample, its count,
    ''' mean and standard deviation (rows 0 to 2, one column per sample); with two or more
    ''' samples, row 4 holds the difference of the first two means, the pooled standard deviation
    ''' and the standard error of the difference. Numbers are rounded to VariableSigDig decimals.
    ''' </summary>
    Private Sub UpdateResults()

        If Not SheetPopulated Then Exit Sub

        Dim columns As Integer = MainSheet.NonEmptyColumnCount
        Dim rows As Integer = MainSheet.NonEmptyRowCount
        Dim digits As Integer = GlobalState.VariableSigDig
        If digits < 0 OrElse digits > 15 Then digits = 4

        SpreadsheetNative.Clear_Worksheet(SecondarySheet)
        If columns <= 0 OrElse rows <= 0 Then Exit Sub

        Dim count(columns - 1) As Integer
        Dim mean(columns - 1) As Double
        Dim sd(columns - 1) As Double

        For c As Integer = 0 To columns - 1
            Dim sum As Double = 0.0
            Dim values As New List(Of Double)
            For r As Integer = 0 To rows - 1
                Dim cell As Object = MainSheet.GetValue(r, c)
                If cell IsNot Nothing AndAlso IsNumeric(cell) Then
                    Dim v As Double = CDbl(cell)
                    values.Add(v)
                    sum += v
                End If
            Next
            count(c) = values.Count
            If count(c) > 0 Then mean(c) = sum / count(c)
            If count(c) > 1 Then
                Dim ss As Double = 0.0
                For Each v As Double In values
                    ss += (v - mean(c)) * (v - mean(c))
                Next
                sd(c) = Math.Sqrt(ss / (count(c) - 1))
            End If
        Next

        If SecondarySheet.ColumnCount < Math.Max(columns, 3) Then SecondarySheet.ColumnCount = Math.Max(columns, 3)
        If SecondarySheet.RowCount < 5 Then SecondarySheet.RowCount = 5

        For c As Integer = 0 To columns - 1
            SecondarySheet.SetValue(0, c, count(c))
            If count(c) > 0 Then SecondarySheet.SetValue(1, c, Math.Round(mean(c), digits))
            If count(c) > 1 Then SecondarySheet.SetValue(2, c, Math.Round(sd(c), digits))
        Next

        If columns >= 2 AndAlso count(0) > 0 AndAlso count(1) > 0 Then
            Dim diff As Double = mean(0) - mean(1)
            SecondarySheet.SetValue(4, 0, Math.Round(diff, digits))
            Dim dof As Integer = count(0) + count(1) - 2
            If dof > 0 Then
                Dim pooled As Double = Math.Sqrt(((count(0) - 1) * sd(0) * sd(0) + (count(1) - 1) * sd(1) * sd(1)) / dof)
                SecondarySheet.SetValue(4, 1, Math.Round(pooled, digits))
                SecondarySheet.SetValue(4, 2, Math.Round(pooled * Math.Sqrt(1.0 / count(0) + 1.0 / count(1)), digits))
            End If
        End If

    End Sub

End Class
