''' <summary>
''' Builds the matrices for a stepped layout of clusters and works out the variance components for a
''' two-group comparison. CreateDesignMatrix gives each cluster a step code and passes the codes to
''' CreateTreatmentMatrix, which turns them into a 0/1 grid of clusters by periods.
''' ExpandObservations and CreateCovarianceMatrix both walk a grid row by row and skip cells equal
''' to ConstantTable2.ConstantKeyValue(9), so row i of the expanded matrix lines up with row and
''' column i of the covariance matrix. ComputeVarianceComponents stands apart and fills the
''' difference and variance fields of the ByRef record.
''' </summary>
Module DesignMatrices
    Private Function CreateDesignMatrix(ByVal steps As Integer, ByVal clustersPerStep As Integer) As Double(,)

        Dim position As Integer
        Dim stepCode As Integer
        Dim stepIndex As Integer
        Dim cluster As Integer

        ' The upper bound is steps * clustersPerStep, so index 0 stays at zero and the codes sit
        ' at indexes 1 through that bound; CreateTreatmentMatrix relies on this 1-based layout.
        Dim codes(steps * clustersPerStep) As Integer

        position = 0

        stepCode = 0

        ' Each step gets clustersPerStep consecutive positions that share one code, so steps = 2
        ' and clustersPerStep = 2 give the array 0, 1, 1, 2, 2.
        For stepIndex = 1 To steps

            stepCode = stepCode + 1

            For cluster = 1 To clustersPerStep

                position = position + 1

                codes(position) = stepCode

            Next

        Next

        CreateDesignMatrix = CreateTreatmentMatrix(steps, codes)

    End Function


    ''' <summary>
    ''' Turns 1-based step codes into a matrix with one row per code and steps + 1 columns, where a
    ''' cell becomes 1 once the column number passes the row's code.
    ''' </summary>
    Private Function CreateTreatmentMatrix(ByVal steps As Integer, ByVal codes() As Integer) As Double(,)

        Dim row As Integer
        Dim column As Integer
        Dim columnCount As Integer       ' the number of columns in the output matrix
        Dim rowCount As Integer          ' the number of rows in the output matrix

        rowCount = codes.GetUpperBound(0)  'the upper bound of the input array, giving the number of rows
        columnCount = steps + 1
        Dim matrix(rowCount - 1, columnCount - 1) As Double  'declare the output matrix
        ' The sort covers index 0 too, but step codes of 1 or more keep the zero placeholder
        ' first, so rows 1 onward still read the codes; the caller's array is reordered as well.
        Array.Sort(codes)             'sort the input array so that the rows are in step order

        'step through each row
        For row = 1 To rowCount
            'step through each column
            For column = 1 To columnCount

                ' With steps = 2 (three columns), code 1 gives 0, 1, 1 and code 2 gives 0, 0, 1;
                ' any code of at least 1 keeps column 1 at 0, and any code no greater than steps
                ' sets the last column to 1.
                If column > codes(row) Then
                    'the column lies after the row's step
                    matrix(row - 1, column - 1) = 1

                Else
                    'the column lies at or before the row's step
                    matrix(row - 1, column - 1) = 0

                End If
            Next
        Next

        CreateTreatmentMatrix = matrix

    End Function

    ''' <summary>
    ''' Turns each observed cell into one row: column 0 holds the cell value and columns 1 to
    ''' columnCount hold a one-hot marker of the period it came from.
    ''' </summary>
    Private Function ExpandObservations(ByVal design(,) As Double) As Double(,)

        Dim rowCount As Integer
        Dim columnCount As Integer
        Dim observed As Integer
        Dim row As Integer
        Dim column As Integer
        Dim target As Integer
        Dim indicator As Integer

        rowCount = design.GetUpperBound(0) + 1

        columnCount = design.GetUpperBound(1) + 1

        observed = 0

        ' The first pass only counts the cells that differ from the ConstantKeyValue(9) marker, so
        ' the output can be sized; if no cell qualifies, the output has no rows.
        For row = 1 To rowCount

            For column = 1 To columnCount

                If design(row - 1, column - 1) <> ConstantTable2.ConstantKeyValue(9) Then

                    observed = observed + 1

                End If

            Next

        Next

        Dim expanded(observed - 1, columnCount) As Double

        target = 0

        For row = 1 To rowCount

            For column = 1 To columnCount

                If design(row - 1, column - 1) <> ConstantTable2.ConstantKeyValue(9) Then

                    expanded(target, 0) = design(row - 1, column - 1)

                    ' In a 3-period design, a cell from period 2 with value 1 becomes the row 1,
                    ' 0, 1, 0.
                    For indicator = 1 To columnCount

                        If column = indicator Then

                            expanded(target, indicator) = 1

                        Else

                            expanded(target, indicator) = 0

                        End If

                    Next

                    target = target + 1

                End If

            Next

        Next

        ExpandObservations = expanded

    End Function

    ''' <summary>
    ''' Builds a block-diagonal matrix with one block per design row. Each block is as large as that
    ''' row's count of observed cells, holds diagonal on its main diagonal and offDiagonal
    ''' everywhere else inside it, and every cell outside the blocks stays 0.
    ''' </summary>
    Private Function CreateCovarianceMatrix(ByVal design(,) As Double, ByVal diagonal As Double, ByVal offDiagonal As Double) As Double(,)

        Dim rowCount As Integer
        Dim columnCount As Integer
        Dim observed As Integer
        Dim row As Integer
        Dim col As Integer
        Dim blockStart As Integer
        Dim blockEnd As Integer
        Dim cluster As Integer
        Dim period As Integer
        Dim other As Integer
        Dim column As Integer

        rowCount = design.GetUpperBound(0) + 1

        columnCount = design.GetUpperBound(1) + 1

        observed = 0

        For cluster = 1 To rowCount

            For column = 1 To columnCount

                If design(cluster - 1, column - 1) <> ConstantTable2.ConstantKeyValue(9) Then

                    observed = observed + 1

                End If

            Next

        Next

        Dim result(observed - 1, observed - 1) As Double

        row = 0

        col = 0

        blockStart = 0

        blockEnd = 0

        ' This pass visits cells in the same order as the count pass and ExpandObservations, which
        ' is what makes result row i belong to expanded row i.
        For cluster = 1 To rowCount

            For period = 1 To columnCount

                If design(cluster - 1, period - 1) <> ConstantTable2.ConstantKeyValue(9) Then

                    ' Each observed period starts again at the block's first column, so all rows
                    ' of a block span the same columns.
                    col = blockStart

                    For other = 1 To columnCount

                        If design(cluster - 1, other - 1) <> ConstantTable2.ConstantKeyValue(9) Then

                            If period = other Then

                                result(row, col) = diagonal

                            Else

                                result(row, col) = offDiagonal

                            End If

                            col = col + 1

                            ' blockEnd records, through NumericHelpers.MaxInt, how far the current
                            ' block reaches; a cluster with no observed cells leaves it unchanged,
                            ' so the next block starts at the same place.
                            blockEnd = NumericHelpers.MaxInt(col, blockEnd)

                        End If

                    Next

                    row = row + 1

                End If

            Next

            ' Example: clusters with 2 and 3 observed periods give a 5 by 5 result, where rows 0–1
            ' use columns 0–1 and rows 2–4 use columns 2–4.
            blockStart = blockEnd

        Next

        CreateCovarianceMatrix = result

    End Function

    ''' <summary>
    ''' Picks the two group values and a variance according to the outcome type, then splits that
    ''' variance into a between-cluster part (Tau_Squared) and a within-cluster part
    ''' (SigmaW_Squared), writing everything back through values. An unmatched ProcType or
    ''' VarianceCalcType leaves first, second and variance at 0.
    ''' </summary>
    Public Sub ComputeVarianceComponents(ByVal inputs As PowerTypes.SWCRTInType, ByRef values As PowerTypes.SWCRTType)

        'COMMENTS: Common subroutine that calculates the differences, variances, tau^2, and sigma^2

        'Dimension variables
        Dim first As Double
        Dim second As Double
        Dim variance As Double

        Select Case inputs.ProcType

            Case 0

                'Group Means
                first = values.M1
                second = values.M2

                'Convert back to variance units
                variance = values.Sigma1 ^ 2

            Case 1

                'Group Proportions
                first = values.P1
                second = values.P2

                Select Case inputs.VarianceCalcType

                    Case 0

                        'Singh Approximation
                        variance = values.P2 * (1 - values.P2)

                    Case 1

                        'Average
                        variance = ((values.P1 + values.P2) / 2 * (1 - (values.P1 + values.P2) / 2))

                    ' Mean of the two groups' p(1 - p) values: P1 = 0.2 and P2 = 0.4 give (0.16 +
                    ' 0.24) / 2 = 0.2.
                    Case 2

                        variance = ((values.P2 * (1 - values.P2)) + (values.P1 * (1 - values.P1))) / 2

                End Select

            Case 2

                'Group Rates
                first = values.R1
                second = values.R2

                Select Case inputs.VarianceCalcType

                    Case 0
                        'Singh Approximation
                        variance = second

                    Case 1
                        'Average
                        variance = (first + second) / 2

                    ' Squares the mean of the square roots: R1 = 4 and R2 = 9 give ((2 + 3) / 2)^2
                    ' = 6.25.
                    Case 2
                        'Transform Back
                        variance = (((Math.Sqrt(first) + Math.Sqrt(second)) / 2) ^ 2)

                End Select

        End Select


        'Calculate the Difference

        values.Diff = first - (second)

        Select Case inputs.VarianceUsageType

            ' Usage 0 treats the variance as the total SigmaY_Squared and derives the parts from
            ' it, while usage 1 treats it as the within-cluster part and builds the total from the
            ' parts.
            Case 0

                values.SigmaY_Squared = variance

                Select Case inputs.ClustVarCalcType

                    ' Example: SigmaY_Squared = 4 and ICC = 0.05 give Tau_Squared = 0.2 and
                    ' SigmaW_Squared = 3.8.
                    Case 0

                        'Calculate the Tau^2 (Between-Cluster Variance)
                        values.Tau_Squared = values.SigmaY_Squared * values.ICC

                        'Calculate the Sigma_k^2 and the Coefficient of Variation

                        values.SigmaW_Squared = values.SigmaY_Squared - values.Tau_Squared

                        ' COV is the between-cluster standard deviation relative to the second
                        ' group's value, and a zero second value gets the ConstantKeyValue(9)
                        ' marker in place of a division; with second = 10 the example gives
                        ' sqrt(0.2) / 10 ≈ 0.0447.
                        If second = 0 Then
                            values.COV = ConstantTable2.ConstantKeyValue(9)
                        Else
                            values.COV = Math.Sqrt(values.Tau_Squared) / (second)
                        End If

                    ' Here COV is an input: Tau_Squared = (second * COV)^2, and ICC is recomputed
                    ' to agree with that split. Because Tau_Squared + SigmaW_Squared equals
                    ' SigmaY_Squared, ICC comes out as Tau_Squared / SigmaY_Squared.
                    Case 1

                        'Calculate the group Tau^2 (Between-Cluster Variance)
                        values.Tau_Squared = second * second * (values.COV * values.COV)

                        values.SigmaW_Squared = values.SigmaY_Squared - values.Tau_Squared

                        'Calculate the adjusted ICC
                        values.ICC = values.Tau_Squared / (values.Tau_Squared + values.SigmaW_Squared)

                End Select

            Case 1

                values.SigmaW_Squared = variance

                Select Case inputs.ClustVarCalcType

                    ' ICC must be below 1 for a finite result. SigmaW_Squared = 3.8 and ICC = 0.05
                    ' give Tau_Squared = 0.05 * 3.8 / 0.95 = 0.2 and a total of 4, which is the
                    ' usage 0 example run in reverse.
                    Case 0

                        'Calculate the group Tau^2
                        values.Tau_Squared = values.ICC * values.SigmaW_Squared / (1 - values.ICC)

                        'Calculate the Coefficient of Variation
                        If second = 0 Then
                            values.COV = ConstantTable2.ConstantKeyValue(9)
                        Else
                            values.COV = Math.Sqrt(values.Tau_Squared) / (second)
                        End If

                    ' Tau_Squared comes from COV in the same way as in usage 0, and the ICC then
                    ' follows from it and the given within-cluster variance.
                    Case 1

                        'Calculate the group Tau^2 and ICC
                        values.Tau_Squared = second * second * (values.COV * values.COV)

                        values.ICC = values.Tau_Squared / (values.Tau_Squared + values.SigmaW_Squared)

                End Select

                'Calculate the Total Variation
                values.SigmaY_Squared = values.Tau_Squared + values.SigmaW_Squared

        End Select

    End Sub

End Module
