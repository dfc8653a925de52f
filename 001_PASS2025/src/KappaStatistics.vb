''' <summary>
''' Computes kappa agreement statistics from a square table of counts, and confidence limits for a
''' kappa detail record. LoadDataMatrix reads the selected spreadsheet columns into a 1-based square
''' matrix whose row and column 0 stay zero. ComputeKappaVariance uses that layout, writing marginal
''' totals into row and column 0 before it derives observed and chance agreement, kappa and two
''' standard errors. FillKappaDetail loads one results column into a detail record. For each test
''' type, the fields it sets are the ones UpdateKappaDetail reads for that type to get the standard
''' error before it builds limits around kappa.
''' </summary>
Friend Module KappaStatistics

    ''' <summary>
    ''' Uses row 0 and column 0 of counts for marginal totals and overwrites whatever they held;
    ''' categories run from 1 to NumCategories. Example: counts 20,5 / 10,15 give diagonal 0.7, chance term
    ''' 0.5*0.6 + 0.5*0.4 = 0.5, Kappa (0.7 - 0.5)/0.5 = 0.4.
    ''' </summary>
    Public Sub ComputeKappaVariance(ByVal counts(,) As Double, ByRef stats As ReportModels.ParamSet)
        Dim offDiagSum As Double, diagSum As Double, kappaComplement As Double
        Dim lastCategory As Integer, category As Integer
        ' Proportions keep the layout of counts, so props(i,0) is row i's marginal proportion and
        ' props(0,j) is column j's.
        Dim props(stats.NumCategories, stats.NumCategories) As Double
        Dim total As Double
        Dim row, col As Integer
        Dim cellValue As Double
        Dim denominator As Double
        Dim other As Integer
        Dim diagTerm, offTerm, correction As Double

        'Zero the marginal row and column
        For row = 0 To stats.NumCategories
            counts(row, 0) = 0.0
            counts(0, row) = 0.0
        Next row
        'Accumulate row, column and grand totals into row and column 0
        For col = 1 To stats.NumCategories
            For row = 1 To stats.NumCategories
                ' Only the totals use magnitudes; the cells themselves are left as given.
                cellValue = Math.Abs(counts(row, col))
                counts(row, 0) += cellValue
                counts(0, col) += cellValue
                counts(0, 0) += cellValue
            Next row
        Next col
        'counts(0,0) now contains the sum of all elements of the matrix
        total = counts(0, 0)
        stats.ChanceAgreement = 0.0
        stats.ObservedAgreement = 0.0
        stats.Kappa = 0.0
        ' With no positive total, Kappa, ObservedAgreement and ChanceAgreement are zero but KappaStdError and KappaNullStdError keep their
        ' earlier values.
        If Not total > 0.0 Then Exit Sub
        ' Index 0 is included so the margins are turned into proportions as well.
        For col = 0 To stats.NumCategories
            For row = 0 To stats.NumCategories
                props(row, col) = counts(row, col) / total
            Next row
        Next col
        'Sum of diagonal proportions
        For row = 1 To stats.NumCategories
            stats.ObservedAgreement += props(row, row)
        Next row
        'Scalar product of the marginal totals
        For row = 1 To stats.NumCategories
            stats.ChanceAgreement += props(0, row) * props(row, 0)
        Next row
        ' A ChanceAgreement of 1 or more would make the denominator zero or negative, so that case
        ' skips to the end, where kappa and both errors are zeroed.
        If stats.ChanceAgreement < 1.0 Then
            denominator = 1.0 - stats.ChanceAgreement
            stats.Kappa = (stats.ObservedAgreement - stats.ChanceAgreement) / denominator
            offDiagSum = 0.0
            diagSum = 0.0
            kappaComplement = 1.0 - stats.Kappa
            lastCategory = stats.NumCategories
            ' Each diagonal cell adds p(i,i) times [1 − (row margin + column margin)(1 − kappa)]
            ' squared. Each off-diagonal cell p(other,category) adds its weight times [(row margin
            ' of category + column margin of other)(1 − kappa)] squared. In the summary example
            ' the diagonal sum is 0.4×0.34² + 0.3×0.46² ≈ 0.1097 and the off-diagonal sum is
            ' 0.2×0.54² + 0.1×0.66² ≈ 0.1019.
            For category = 1 To lastCategory
                For other = 1 To stats.NumCategories
                    If other = category Then
                        diagTerm = 1.0 - (props(category, 0) + props(0, category)) * kappaComplement
                        diagSum += props(category, category) * diagTerm * diagTerm
                    Else
                        offTerm = (props(category, 0) + props(0, other)) * kappaComplement
                        offDiagSum += props(other, category) * offTerm * offTerm
                    End If
                Next other
            Next category
            ' The correction is [kappa − pe(1 − kappa)] squared; in the example 0.4 − 0.5×0.6 =
            ' 0.1 gives 0.01.
            correction = stats.Kappa - stats.ChanceAgreement * kappaComplement
            correction *= correction
            ' The example gives sqrt(0.1097 + 0.1019 − 0.01) / 0.5 ≈ 0.898. The table total enters
            ' only through the proportions, and Math.Abs keeps a slightly negative sum from
            ' producing NaN.
            stats.KappaStdError = Math.Sqrt(Math.Abs(diagSum + offDiagSum - correction)) / denominator
            If denominator = 0.0 Then
                stats.KappaNullStdError = 0.0
                Exit Sub
            End If
            ' In the example this is sqrt(0.7×0.3)/0.5 ≈ 0.917.
            stats.KappaNullStdError = Math.Sqrt(Math.Abs(stats.ObservedAgreement * (1.0 - stats.ObservedAgreement))) / denominator
            Exit Sub
        End If
        stats.Kappa = 0.0
        stats.KappaStdError = 0.0
        stats.KappaNullStdError = 0.0
    End Sub

    ''' <summary>
    ''' Derives SE according to TestType, and for type 1 also PE and SD, then sets the limits and
    ''' their width WTrial from Kappa, SE and CC according to Sides; other TestType or Sides values
    ''' leave those fields untouched.
    ''' </summary>
    Public Sub UpdateKappaDetail(ByRef detail As PowerTypes.KappaDetailType)
        Dim zValue As Double
        Dim denominator As Double
        Dim complement As Double
        Dim groupProps() As Double
        Dim groupIndex As Integer
        Select Case detail.TestType
            Case 0
                detail.SE = detail.SD / Math.Sqrt(Math.Abs(detail.N))
            Case 1
                ' Type 1 inverts kappa = (po − pe)/(1 − pe) to pe = (po − kappa)/(1 − kappa); for
                ' example, PO 0.7 and Kappa 0.4 give PE 0.5 and SD sqrt(0.21)/0.5 ≈ 0.917.
                denominator = 1.0 - detail.Kappa
                If denominator <> 0.0 Then
                    detail.PE = (detail.PO - detail.Kappa) / denominator
                    If detail.PE > 0.0 Then
                        complement = 1.0 - detail.PE
                        detail.SD = Math.Sqrt(detail.PO * (1.0 - detail.PO)) / complement
                        ' With N of zero or less, SD is used as SE without scaling.
                        If detail.N > 0.0 Then
                            detail.SE = detail.SD / Math.Sqrt(detail.N)
                        Else
                            detail.SE = detail.SD
                        End If
                    Else
                        ' When Kappa is 1 or the derived PE is not positive, PE and SD get
                        ' ConstantKeyValue(9) and SE keeps its earlier value.
                        detail.PE = ConstantTable2.ConstantKeyValue(9)
                        detail.SD = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    detail.PE = ConstantTable2.ConstantKeyValue(9)
                    detail.SD = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                ReDim groupProps(detail.NumGroups)
                ReDim groupProps(detail.NumGroups)
                ' PropSet is 1-based, so index 0 of the copy stays zero.
                For groupIndex = 1 To detail.NumGroups
                    groupProps(groupIndex) = detail.PropSet(groupIndex)
                Next groupIndex
                detail.SD = KappaSolver.ComputeResidual(detail.Kappa, groupProps, detail.NumGroups, detail.PO, detail.PE)
                detail.SE = detail.SD / Math.Sqrt(detail.N)
            Case 3
                detail.SE = detail.SD / Math.Sqrt(Math.Abs(detail.N))
        End Select
        'Set up limits according to sides value
        Select Case detail.Sides
            Case 0
                ' Two-sided limits split the remaining probability between the tails, so CC 0.95
                ' gives level 0.975; Math.Abs keeps z positive whichever tail the quantile falls
                ' in.
                Dim level As Double = (detail.CC + 1.0) / 2.0
                zValue = Math.Abs(ApproximationMath.StandardNormalQuantile(level))
                detail.CI.UpperCL = detail.Kappa + zValue * detail.SE
                detail.CI.LowerCL = detail.Kappa - zValue * detail.SE
                ' Here WTrial is the full interval width; the one-sided cases below use the
                ' distance from Kappa instead.
                detail.WTrial = detail.CI.UpperCL - detail.CI.LowerCL
            Case 1
                'Upper limit
                zValue = Math.Abs(ApproximationMath.StandardNormalQuantile(detail.CC))
                detail.CI.UpperCL = detail.Kappa + zValue * detail.SE
                ' With only an upper limit, z comes from CC directly and the lower limit gets
                ' ConstantKeyValue(49).
                detail.CI.LowerCL = ConstantTable2.ConstantKeyValue(49)
                detail.WTrial = detail.CI.UpperCL - detail.Kappa
            Case 2
                'Lower limit
                zValue = Math.Abs(ApproximationMath.StandardNormalQuantile(detail.CC))
                ' With only a lower limit, the upper limit is fixed at 1, the largest value kappa
                ' can take.
                detail.CI.UpperCL = 1.0
                detail.CI.LowerCL = detail.Kappa - zValue * detail.SE
                detail.WTrial = detail.Kappa - detail.CI.LowerCL
        End Select
    End Sub

    ''' <summary>
    ''' Returns the matrix size, or 0 after calling ShowWorkspace with an empty string and setting message.
    ''' </summary>
    Public Function LoadDataMatrix(ByRef kt As PowerTypes.KappaType, ByRef matrix(,) As Double, ByRef names() As String, ByRef message As String, ByRef panel As PASS_2025.PanelFrm) As Integer
        Dim cell As SpreadFormats.ValueType
        Dim diffCount As Integer, rowCount As Integer
        Dim columnSum As Double
        Dim position As Integer
        Dim variable As Integer, dataRow As Integer
        Dim cellValue As Double
        With kt.Term
            .List = kt.Propstr
            ' Strips every occurrence of a fixed StringTable text from the list before it is
            ' parsed as column ranges.
            TextFormatter.RemoveAll(.List, StringTable.GetString(1941509))
            If SpreadsheetNative.GetNonEmptyColumnCount(panel.ColumnDataSheet) = 0 Then
                SpreadsheetNative.ShowWorkspace(panel, "")
                message = StringTable.GetString(1941511)
                Return 0
            End If
            position = 0
            ' Fills NumDDiffs with the number of selected columns and VarNum with their 1-based
            ' column numbers.
            PageRangeParser.ParseRanges(position, .List, .NumDDiffs, .VarNum, panel.ColumnDataSheet)
            diffCount = .NumDDiffs
            ReDim .DDiff(diffCount)
            ReDim names(diffCount)
            cell.InternalType = 0
            rowCount = SpreadsheetNative.GetNonEmptyRowCount(panel.ColumnDataSheet)
            ' The table is square, one row per selected column, so the sheet needs at least that
            ' many non-empty rows.
            If diffCount > rowCount Then
                SpreadsheetNative.ShowWorkspace(panel, "")
                message = StringTable.GetString(1941601)
                Return 0
            End If
            ReDim matrix(diffCount, diffCount)
            For variable = 1 To diffCount
                cell.VarNo = .VarNum(variable)
                'Get variable name
                names(variable) = SpreadsheetNative.GetColumnLabel(cell.VarNo, panel.ColumnDataSheet)
                columnSum = 0.0
                ' Only the first diffCount rows of each column are read; cells equal to
                ' ConstantKeyValue(9) count as zero, and values are stored as magnitudes.
                For dataRow = 1 To diffCount
                    cell.Row = dataRow
                    cellValue = CDbl(SpreadsheetNative.ReadWorkspaceCell(cell, panel.ColumnDataSheet))
                    If cellValue = ConstantTable2.ConstantKeyValue(9) Then
                        cellValue = 0.0
                    End If
                    cellValue = Math.Abs(cellValue)
                    columnSum += cellValue
                    ' The sheet column sets the first index and the sheet row the second, so the
                    ' matrix is the transpose of the sheet block.
                    matrix(variable, dataRow) = cellValue
                Next dataRow
                ' An all-zero column stops the load, and the message puts that column's name
                ' between two StringTable texts.
                If columnSum = 0.0 Then
                    SpreadsheetNative.ShowWorkspace(panel, "")
                    message = StringTable.GetString(1941819) & names(variable) & StringTable.GetString(1941903)
                    Return 0
                End If
            Next variable
            Return .NumDDiffs
        End With
    End Function

    ''' <summary>
    ''' Resets counter and errorFlag to 0 and copies one column of results into detail for
    ''' kt.TestType; rows 3, 4 and 5 always supply CC, W and Kappa, and the other rows are located
    ''' through ConstantTable2.ConstantHashValue.
    ''' </summary>
    Public Sub FillKappaDetail(ByRef counter As Integer, ByRef errorFlag As Integer, ByRef column As Integer, ByRef valueA As Double, ByRef valueB As Double, ByRef detail As PowerTypes.KappaDetailType, ByRef results(,) As Double, ByRef kt As PowerTypes.KappaType, ByRef rowIndex As Integer)
        Dim selectedTest As Integer
        Dim groupIndex As Integer
        counter = 0
        errorFlag = 0
        detail.N = results(ConstantTable2.ConstantHashValue(2), column)
        ' Raising N to at least 1 keeps the sqrt(N) scaling in UpdateKappaDetail from dividing by
        ' zero or taking the root of a negative number.
        If detail.N < 1.0 Then
            detail.N = 1.0
        End If
        detail.CC = results(3, column)
        detail.W = results(4, column)
        selectedTest = kt.TestType
        ' Each case loads what UpdateKappaDetail reads for the same type: SD for 0, PO for 1, the
        ' group proportions for 2, and SD for 3, which also gets PE and PO.
        Select Case selectedTest
            Case 0
                detail.Kappa = results(5, column)
                detail.SD = results(ConstantTable2.ConstantHashValue(24), column)
            Case 1
                detail.Kappa = results(5, column)
                detail.PO = results(ConstantTable2.ConstantHashValue(8), column)
            Case 2
                ' The group count flows from detail into kt, and row rowIndex of PropVals becomes
                ' the 1-based PropSet.
                kt.numgroups = detail.NumGroups
                ReDim detail.PropSet(detail.NumGroups)
                For groupIndex = 1 To detail.NumGroups
                    detail.PropSet(groupIndex) = detail.PropVals(rowIndex, groupIndex)
                Next groupIndex
                detail.Kappa = results(5, column)
            Case 3
                detail.Kappa = results(5, column)
                detail.PE = results(ConstantTable2.ConstantHashValue(6), column)
                detail.PO = results(ConstantTable2.ConstantHashValue(8), column)
                detail.SD = results(ConstantTable2.ConstantHashValue(24), column)
        End Select
        ' Both outputs always leave with ConstantKeyValue(9).
        valueA = ConstantTable2.ConstantKeyValue(9)
        valueB = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
