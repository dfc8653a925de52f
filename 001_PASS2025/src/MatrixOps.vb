' Provides 1-based dense matrix arithmetic (products, Kronecker products, quadratic forms, traces,
' in-place Gauss-Jordan inversion sweeps and a symmetric eigen solver), plus value structures that
' carry matrix data, table contents and print layout settings. The numeric routines index from 1:
' arrays they allocate have upper bound n, and element 0 in each dimension is left unused. Many
' routines take their sizes ByRef and allocate their own result arrays, while CopyMatrixRows,
' ScaleAndAddMatrix, EliminatePivot and ApplyRowSort write into arrays the caller supplies.
' ComputeSymmetricQuadratic and DecomposeLU rely on the inversion sweeps, and
' ComputeEigenDecomposition runs ReduceToTridiagonal, then RotateEigenvectors, then sorts the
' eigenpairs. Long loops call WindowHelpers.HighlightSelectionRed at fixed intervals.
Partial Module MatrixOps

    ''' <summary>
    ''' Holds a row-major grid of doubles together with its stated size; ColumnCount and RowCount
    ''' are plain fields, so nothing ties them to the actual bounds of Values.
    ''' </summary>
    <Serializable> Public Structure MatrixType : Implements ICloneable

        'Class for a 2-dimensional array
        Public ColumnCount As Integer        'Number of columns
        Public RowCount As Integer           'Number of rows
        Public Values(,) As Double           'Values [row, column]

        ''' <summary>
        ''' Returns a boxed copy whose Values array is a separate array, so changing an element of
        ''' the copy leaves the original untouched; a Nothing array stays Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim ret As MatrixType
            ret.ColumnCount = ColumnCount
            ret.RowCount = RowCount
            If Values IsNot Nothing Then ret.Values = DirectCast(Values.Clone(), Double(,))
            Return ret
        End Function

    End Structure

    ''' <summary>
    ''' Extra print options kept alongside MatPrintType; Clone gives the copy its own arrays, while
    ''' its strings are shared, which is harmless because .NET strings are immutable.
    ''' </summary>
    <Serializable> Public Structure MatPrintExtraType : Implements ICloneable
        Public ColumnJustifyType As Integer
        Public ColumnWidthType As Integer
        Public CustomColumnWidths() As Single
        Public RowLabelPrintFlag As Integer
        Public NumRowLabels As Integer
        Public Procedure As Integer
        Public RowLabels() As String
        Public RowLabelsTitle1 As String
        Public RowLabelsTitle0 As String
        Public NotInTree As Boolean

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim ret As MatPrintExtraType
            ret.ColumnJustifyType = ColumnJustifyType
            ret.ColumnWidthType = ColumnWidthType
            ret.NumRowLabels = NumRowLabels
            ret.Procedure = Procedure
            ret.RowLabelPrintFlag = RowLabelPrintFlag
            ' Both arrays are copied only when present, so a Nothing array stays Nothing in the
            ' clone instead of becoming an empty array.
            If CustomColumnWidths IsNot Nothing Then ret.CustomColumnWidths = DirectCast(CustomColumnWidths.Clone(), Single())
            If RowLabels IsNot Nothing Then ret.RowLabels = DirectCast(RowLabels.Clone(), String())
            ret.RowLabelsTitle1 = RowLabelsTitle1
            ret.RowLabelsTitle0 = RowLabelsTitle0
            ret.NotInTree = NotInTree
            Return ret
        End Function

    End Structure

    ''' <summary>
    ''' Layout and text settings for printing one matrix section; the many Integer fields hold modes
    ''' or 0/nonzero switches whose meaning is set by the printing code that reads them.
    ''' </summary>
    <Serializable> Public Structure MatPrintType : Implements ICloneable

        Public BoldHeaders As Integer
        Public BoldRowLabels As Integer
        Public BoldColumnLabels As Integer
        Public CFlag As Integer
        Public ColFormat() As String
        Public ColHead() As String
        Public ColumnHeading As String
        Public FirstColumnHeadingCol As Integer
        Public CornerText1 As String
        Public CornerText2 As String
        Public CornerText3 As String
        Public CornerText4 As String
        Public CornerText5 As String
        Public DataRuler As PassStructures.RulerType
        Public DoubleRule As Integer
        Public DoubleSpace As Integer
        Public FixedColumn As Integer
        Public FixedColumnFormat As String
        Public FixedColumnLabel1 As String
        Public FixedColumnLabel2 As String
        Public Footer1 As String
        Public Footer2 As String
        Public Footer3 As String
        Public Footer4 As String
        Public Footer5 As String
        Public Footer6 As String
        Public BottomInfo1_1 As String
        Public BottomInfo1_2 As String
        Public BottomInfo1_3 As String
        Public BottomInfo1_4 As String
        Public BottomInfo1_5 As String
        Public BottomInfo1_6 As String
        Public BottomInfo2_1 As String
        Public BottomInfo2_2 As String
        Public BottomInfo2_3 As String
        Public BottomInfo2_4 As String
        Public BottomInfo2_5 As String
        Public BottomInfo2_6 As String
        Public LabelRuler As PassStructures.RulerType
        Public MatFormat As Integer
        Public MaxColumns As Integer
        Public MaxRows As Integer
        Public NumColumns As Integer
        Public NumHeaders As Integer
        Public NumRows As Integer
        Public Page As PassStructures.PageTitleType
        Public PrintedTitle As Integer
        Public RowsPerCell As Integer
        Public SectionTitle As String
        Public SectionSubTitle As String
        Public SectionTreeTitleAdd As String
        Public SkipTotal As Integer
        Public SkipRowTotal As Integer
        Public SkipColumnTotal As Integer
        Public SkipBlankLineAfterTitle As Integer
        Public SwitchRC As Integer
        Public UnderlineHeaders As Integer
        Public UnderlineNextToLast As Integer
        Public HideColumnHeaders As Integer
        Public IgnoreColumnHeaderWidths As Integer

        ''' <summary>
        ''' Copies every field by value, gives the clone its own ColFormat and ColHead arrays, and
        ''' clones the two rulers and the page title through their own Clone methods.
        ''' </summary>
        Friend Function Clone() As Object
            Dim ret As MatPrintType
            ret.BoldHeaders = BoldHeaders
            ret.BoldRowLabels = BoldRowLabels
            ret.BoldColumnLabels = BoldColumnLabels
            ret.CFlag = CFlag
            If ColFormat IsNot Nothing Then ret.ColFormat = DirectCast(ColFormat.Clone(), String())
            If ColHead IsNot Nothing Then ret.ColHead = DirectCast(ColHead.Clone(), String())
            ret.ColumnHeading = ColumnHeading
            ret.FirstColumnHeadingCol = FirstColumnHeadingCol
            ret.CornerText1 = CornerText1
            ret.CornerText2 = CornerText2
            ret.CornerText3 = CornerText3
            ret.CornerText4 = CornerText4
            ret.CornerText5 = CornerText5
            ret.DataRuler = DirectCast(DataRuler.Clone(), PassStructures.RulerType)
            ret.DoubleRule = DoubleRule
            ret.DoubleSpace = DoubleSpace
            ret.FixedColumn = FixedColumn
            ret.FixedColumnFormat = FixedColumnFormat
            ret.FixedColumnLabel1 = FixedColumnLabel1
            ret.FixedColumnLabel2 = FixedColumnLabel2
            ret.Footer1 = Footer1
            ret.Footer2 = Footer2
            ret.Footer3 = Footer3
            ret.Footer4 = Footer4
            ret.Footer5 = Footer5
            ret.Footer6 = Footer6
            ret.BottomInfo1_1 = BottomInfo1_1
            ret.BottomInfo1_2 = BottomInfo1_2
            ret.BottomInfo1_3 = BottomInfo1_3
            ret.BottomInfo1_4 = BottomInfo1_4
            ret.BottomInfo1_5 = BottomInfo1_5
            ret.BottomInfo1_6 = BottomInfo1_6
            ret.BottomInfo2_1 = BottomInfo2_1
            ret.BottomInfo2_2 = BottomInfo2_2
            ret.BottomInfo2_3 = BottomInfo2_3
            ret.BottomInfo2_4 = BottomInfo2_4
            ret.BottomInfo2_5 = BottomInfo2_5
            ret.BottomInfo2_6 = BottomInfo2_6
            ret.LabelRuler = DirectCast(LabelRuler.Clone(), PassStructures.RulerType)
            ret.MatFormat = MatFormat
            ret.MaxColumns = MaxColumns
            ret.MaxRows = MaxRows
            ret.NumColumns = NumColumns
            ret.NumHeaders = NumHeaders
            ret.NumRows = NumRows
            ret.Page = DirectCast(Page.Clone(), PassStructures.PageTitleType)
            ret.PrintedTitle = PrintedTitle
            ret.RowsPerCell = RowsPerCell
            ret.SectionTitle = SectionTitle
            ret.SectionSubTitle = SectionSubTitle
            ret.SectionTreeTitleAdd = SectionTreeTitleAdd
            ret.SkipBlankLineAfterTitle = SkipBlankLineAfterTitle
            ret.SkipTotal = SkipTotal
            ret.SkipRowTotal = SkipRowTotal
            ret.SkipColumnTotal = SkipColumnTotal
            ret.SwitchRC = SwitchRC
            ret.UnderlineHeaders = UnderlineHeaders
            ret.UnderlineNextToLast = UnderlineNextToLast
            ret.HideColumnHeaders = HideColumnHeaders
            ret.IgnoreColumnHeaderWidths = IgnoreColumnHeaderWidths
            Return ret
        End Function

        ''' <summary>
        ''' Satisfies ICloneable by forwarding to the Friend Clone, so both entry points return the
        ''' same kind of copy.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Me.Clone()
        End Function

    End Structure

    ''' <summary>
    ''' Describes a table made of ItemCount blocks; each block's cell grid and labels sit in
    ''' Cells(1..ItemCount), and the shared row and column labels sit in RowValues and ColumnLabels.
    ''' </summary>
    Public Structure TableData
        Public ItemCount As Integer
        Public MaxRow As Integer
        Public MaxColumn As Integer
        Public Title As String
        Public ColumnLabels() As Object
        Public ShowTitle As Boolean
        Public Caption As String
        Public RowValues() As Object
        Public ShowRowLabels As Boolean
        Public Notes() As String
        Public ShowNotes As Boolean
        Public Flagged As Boolean
        Public Cells() As TableCell
        Public Visible As Boolean
        Public Enabled As Boolean
        Public Locked As Boolean
        Public Left As Integer
        Public Top As Integer
        Public Width As Integer
        Public Height As Integer
        Public Padding As Integer
        Public Margin As Integer
        Public Footer As String
        Public HasFooter As Boolean
        Public Header As String
        Public Subtitle As String
        Public Label As String
        Public Rank As Integer
        Public Labels() As String
        Public Level As Integer
        Public Names() As String

        ''' <summary>
        ''' Allocates all label and cell arrays with upper bounds items, rows and columns, so
        ''' element 0 exists but is not filled by the loop.
        ''' </summary>
        Public Sub Initialize(ByVal items As Integer, ByVal rows As Integer, ByVal columns As Integer)
            Dim i As Integer

            ItemCount = items
            MaxRow = rows
            MaxColumn = columns
            RowValues = New Object(MaxRow) {}
            ColumnLabels = New Object(MaxColumn) {}
            ' Cells(0) is allocated but skipped by the loop below, so its arrays stay Nothing;
            ' PrintRows also starts at 1.
            Cells = New TableCell(ItemCount) {}
            ' Because TableCell is a structure, Cells(i).Values assigns straight into the array
            ' element rather than into a copy.
            For i = 1 To ItemCount
                Cells(i).Values = New Object(MaxRow, MaxColumn) {}
                Cells(i).RowValues = New Object(MaxRow) {}
                Cells(i).ColumnValues = New Object(MaxColumn) {}
            Next i
        End Sub
    End Structure

    ''' <summary>
    ''' One block of a table: a row-by-column grid of values plus per-row and per-column values and
    ''' a free Tag.
    ''' </summary>
    Public Structure TableCell
        Public Values(,) As Object
        Public RowValues() As Object
        Public ColumnValues() As Object
        Public Tag As Object
    End Structure

    ''' <summary>
    ''' Maps (row, column) to a running index in a packed lower triangle: for row &gt;= column it is
    ''' row(row-1)/2 + column, and the two arguments are swapped otherwise, so (4, 2) and (2, 4)
    ''' both give (16 - 4) / 2 + 2 = 8 and (1, 1) gives 1.
    ''' </summary>
    Public Sub ComputeBandBounds(ByRef row As Integer, ByRef column As Integer, ByRef blockIndex As Integer,
                                 ByRef offset As Integer)
        'Position of element (row, column) in a packed triangular store split into blocks
        Dim index As Integer

        If row >= column Then
            index = (row * row - row) \ 2 + column
        Else
            index = (column * column - column) \ 2 + row
        End If
        ' The block number is the floor of index over the table divisor; when that quotient is 0
        ' the offset comes out as index + 1 and blockIndex becomes 1 after the increment below.
        blockIndex = CInt(Int(index / ConstantTable2.ConstantKeyValue(657)))
        offset = index + 1 - blockIndex * ConstantTable2.ConstantHashValue(4713)
        blockIndex = blockIndex + 1
    End Sub

    ''' <summary>
    ''' Computes the same packed triangular index, block number and offset as ComputeBandBounds.
    ''' </summary>
    Public Sub ComputeRangeLimits(ByRef row As Integer, ByRef column As Integer, ByRef blockIndex As Integer,
                                  ByRef offset As Integer)
        Dim index As Integer

        If row >= column Then
            index = (row * row - row) \ 2 + column
        Else
            index = (column * column - column) \ 2 + row
        End If
        blockIndex = CInt(Int(index / ConstantTable2.ConstantKeyValue(657)))
        offset = index + 1 - blockIndex * ConstantTable2.ConstantHashValue(4713)
        blockIndex = blockIndex + 1
        ' For any block after the first the offset is replaced by the fixed table value instead of
        ' the computed position.
        If blockIndex > 1 Then
            offset = ConstantTable2.ConstantHashValue(4713)
        End If
    End Sub

    ''' <summary>
    ''' Copies the diagonal and, for each i, the pairs (i, j) and (j, i) with j &gt; i into a
    ''' freshly allocated target; target(j, i) uses j up to m as a row index, so m must not exceed
    ''' n.
    ''' </summary>
    Public Sub CopySymmetricMatrix(ByRef n As Integer, ByRef m As Integer, ByRef source(,) As Double,
                                   ByRef target(,) As Double)
        Dim i, j As Integer

        target = New Double(n, m) {}
        For i = 1 To n
            target(i, i) = source(i, i)
            For j = i + 1 To m
                target(i, j) = source(i, j)
                target(j, i) = source(j, i)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Copies the rectangle of rows firstRow..lastRow and columns firstColumn..lastColumn into
    ''' target, which must already be allocated with at least those bounds.
    ''' </summary>
    Public Sub CopyMatrixRows(ByRef firstRow As Integer, ByRef lastRow As Integer, ByRef firstColumn As Integer,
                              ByRef lastColumn As Integer, ByRef source(,) As Double, ByRef target(,) As Double,
                              ByRef clearSmall As Integer)
        Dim i, j As Integer

        If clearSmall = 0 Then
            For i = firstRow To lastRow
                ' Every row whose number is a multiple of the table value triggers a call to
                ' HighlightSelectionRed during long copies.
                If i Mod ConstantTable2.ConstantHashValue(451) = 0 Then
                    WindowHelpers.HighlightSelectionRed()
                End If
                For j = firstColumn To lastColumn
                    target(i, j) = source(i, j)
                Next j
            Next i
        Else
            For i = firstRow To lastRow
                If i Mod ConstantTable2.ConstantHashValue(451) = 0 Then
                    WindowHelpers.HighlightSelectionRed()
                End If
                For j = firstColumn To lastColumn
                    ' When clearSmall is nonzero, entries with magnitude below
                    ' GlobalState.ZeroTolerance are set to 0.0 in source itself before copying, so
                    ' the caller's source array is changed too.
                    If Math.Abs(source(i, j)) < GlobalState.ZeroTolerance Then
                        source(i, j) = 0.0
                    End If
                    target(i, j) = source(i, j)
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Resets every field of mp, not only the column formats, by deep-copying a default-valued
    ''' MatPrintType.
    ''' </summary>
    Public Sub ResetColumnFormat(ByRef mp As MatPrintType)
        Dim blank As MatPrintType

        mp = DirectCast(WindowHelpers.DeepCopy(blank), MatPrintType)
        ' Leaves ColFormat with eleven elements, indices 0 through 10, all Nothing.
        ReDim mp.ColFormat(10)
    End Sub

    ''' <summary>
    ''' Divides the page width left after the row label width and both margins by columns, subtracts
    ''' 1 and truncates, clamping negatives to 0; with page width 100, label width 20 and margins 5
    ''' and 5, columns = 8 gives Int(70 / 8 - 1) = Int(7.75) = 7.
    ''' </summary>
    Public Function ComputeColumnCount(ByRef leftSpace As Integer, ByRef columns As Integer,
                                       ByRef rightSpace As Integer) As Integer
        Dim count As Integer

        count = CInt(Int((GlobalState.ViewState.PageWidth - GlobalState.ViewState.RowLabelWidth - leftSpace - rightSpace) / columns) - 1.0)
        If count < 0 Then count = 0
        Return count
    End Function

    ''' <summary>
    ''' Passes each block 1..ItemCount, together with the table-wide title, caption and labels, to
    ''' PrintTableBlock, along with the same cells array and print settings every time.
    ''' </summary>
    Friend Sub PrintRows(ByVal table As TableData, ByRef cells(,) As Object, ByRef mp As MatPrintType)
        'Place the text of each table block into the document
        Dim i As Integer

        For i = 1 To table.ItemCount
            PrintTableBlock(i, table.MaxRow, table.MaxColumn, table.Cells(i).Values,
                            table.Flagged, table.Cells(i).RowValues, table.Cells(i).ColumnValues, table.Cells(i).Tag,
                            table.Caption, table.RowValues, table.Title, table.ColumnLabels,
                            cells, mp)
        Next i
    End Sub

    ''' <summary>
    ''' Builds a two-entry ruler whose tab 0 is derived from the outer edges of columns
    ''' firstColumn..lastColumn, and returns the span's width, rightEdge - leftEdge.
    ''' </summary>
    Public Function ComputeColumnSpan(ByVal firstColumn As Integer, ByVal lastColumn As Integer,
                                      ByVal widths() As Single, ByRef labelOffset As Integer,
                                      ByRef source As PassStructures.RulerType, ByRef target As PassStructures.RulerType,
                                      ByRef mp As MatPrintType) As Double
        Dim startTab, endTab, startWidth, endWidth As Integer
        Dim leftEdge, rightEdge As Single

        target.NumItems = 2
        target.TabPositions = New Single(2) {}
        target.Style = New Integer(2) {}
        ' Source tabs are numbered from the span's first column; a positive labelOffset shifts
        ' both the tab numbers and the widths() indices up by one to skip a label column.
        If labelOffset <= 0 Then
            startTab = 0
            endTab = startTab + lastColumn - firstColumn
            startWidth = firstColumn
            endWidth = lastColumn
        Else
            startTab = 1
            endTab = startTab + lastColumn - firstColumn
            startWidth = firstColumn + 1
            endWidth = lastColumn + 1
        End If

        ' Style 0 or 1 means the tab marks the column's left edge; style 2 means it marks the
        ' right edge, so the column width is subtracted. Any other style leaves leftEdge at 0.
        Select Case source.Style(startTab)
            Case 0, 1
                leftEdge = source.TabPositions(startTab)
            Case 2
                leftEdge = source.TabPositions(startTab) - widths(startWidth)
        End Select

        ' The right edge mirrors the left: a left-anchored end column adds its width, and a
        ' right-anchored one uses its tab directly; other styles leave rightEdge at 0.
        Select Case source.Style(endTab)
            Case 0, 1
                rightEdge = source.TabPositions(endTab) + widths(endWidth)
            Case 2
                rightEdge = source.TabPositions(endTab)
        End Select

        ' Tab 0 is the sum of the two edges divided by a table constant, and it is given style 3;
        ' tabs 1 and 2 and their styles keep their default zero values.
        target.TabPositions(0) = (leftEdge + rightEdge) / ConstantTable2.ConstantSingleValue(3)
        target.Style(0) = 3
        Return rightEdge - leftEdge
    End Function

    ''' <summary>
    ''' Applies ScaleUp to the value from GetAdjustedTime and narrows the result to Single.
    ''' </summary>
    Public Function GetScaledTime(ByVal adjust As Boolean) As Single
        Return CSng(ScaleUp(GetAdjustedTime(adjust)))
    End Function

    ''' <summary>
    ''' Starts from the default spacing minus 1 and, when adjust is True, adds a fixed table value.
    ''' </summary>
    Public Function GetAdjustedTime(ByVal adjust As Boolean) As Single
        Dim value As Single

        value = CSng(ArgumentPacker.GetDefaultSpacing() - 1.0)
        If adjust Then
            value = CSng(value + ConstantTable2.ConstantKeyValue(11))
        End If
        Return value
    End Function

    ''' <summary>
    ''' ScaleUp and ScaleDown multiply and divide by the same table value, so each undoes the other
    ''' apart from rounding.
    ''' </summary>
    Public Function ScaleUp(ByVal value As Double) As Double
        Return value * ConstantTable2.ConstantKeyValue(658)
    End Function

    Public Function ScaleDown(ByVal value As Double) As Double
        Return value / ConstantTable2.ConstantKeyValue(658)
    End Function

    ''' <summary>
    ''' Sizes are A n1 x n2 and B n2 x n3 for mode 0; for any other mode A is n1 x n2, B is n1 x n3
    ''' and the result is n2 x n3. The result is newly allocated, so its zeros are the starting
    ''' sums.
    ''' </summary>
    Public Sub MultiplyMatrices(ByRef mode As Integer, ByRef n1 As Integer, ByRef n2 As Integer, ByRef n3 As Integer,
                                ByRef matA(,) As Double, ByRef matB(,) As Double, ByRef result(,) As Double)
        'mode 0: result = A B; otherwise result = A' B
        Dim i, j, k As Integer

        If mode = 0 Then
            result = New Double(n1, n3) {}
            For i = 1 To n1
                For j = 1 To n3
                    For k = 1 To n2
                        result(i, j) = result(i, j) + matA(i, k) * matB(k, j)
                    Next k
                Next j
            Next i
        Else
            result = New Double(n2, n3) {}
            For i = 1 To n2
                For j = 1 To n3
                    For k = 1 To n1
                        result(i, j) = result(i, j) + matA(k, i) * matB(k, j)
                    Next k
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Computes the same products as MultiplyMatrices for both modes, summing into a local before
    ''' each single store and filling the result one column at a time; mode 0 is the plain product A
    ''' B.
    ''' </summary>
    Public Sub MultiplyTransposedLeft(ByRef mode As Integer, ByRef n1 As Integer, ByRef n2 As Integer, ByRef n3 As Integer,
                                      ByRef matA(,) As Double, ByRef matB(,) As Double, ByRef result(,) As Double)
        Dim i, j, k As Integer, sum As Double

        If mode = 0 Then
            result = New Double(n1, n3) {}
            For j = 1 To n3
                For i = 1 To n1
                    sum = 0.0
                    For k = 1 To n2
                        sum += matA(i, k) * matB(k, j)
                    Next k
                    result(i, j) = sum
                Next i
            Next j
        Else
            result = New Double(n2, n3) {}
            For j = 1 To n3
                For i = 1 To n2
                    sum = 0.0
                    For k = 1 To n1
                        sum += matA(k, i) * matB(k, j)
                    Next k
                    result(i, j) = sum
                Next i
            Next j
        End If
    End Sub

    ''' <summary>
    ''' A is m x n and weights m x m; each element sums A(y, i) * W(k, y) * A(k, j) over y and k,
    ''' which is A' W' A and equals A' W A when W is symmetric.
    ''' </summary>
    Public Sub ComputeSymmetricProduct(ByRef sign As Integer, ByRef m As Integer, ByRef n As Integer,
                                       ByRef matA(,) As Double, ByRef weights(,) As Double, ByRef result(,) As Double)
        'result = A' W A, filled symmetrically
        Dim i, j, k, y As Integer, value, sum As Double

        result = New Double(n, n) {}
        For i = 1 To n
            ' Only j >= i is computed and then mirrored, so the result is symmetric even when W is
            ' not.
            For j = i To n
                sum = 0.0
                For y = 1 To m
                    value = matA(y, i)
                    ' Any y with A(y, i) = 0 contributes nothing, so its whole inner loop over k
                    ' is skipped.
                    If value = 0.0 Then Continue For
                    For k = 1 To m
                        sum += value * matA(k, j) * weights(k, y)
                    Next k
                Next y
                ' A sign of -1 stores the negated product; any other value stores it as is.
                If sign = -1 Then
                    result(i, j) = -sum
                Else
                    result(i, j) = sum
                End If
                result(j, i) = result(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Computes the same symmetric product as ComputeSymmetricProduct; the only difference is that,
    ''' when n exceeds a table value, HighlightSelectionRed is called once per outer row.
    ''' </summary>
    Public Sub ComputeSymmetricProductPanel(ByRef sign As Integer, ByRef m As Integer, ByRef n As Integer,
                                            ByRef matA(,) As Double, ByRef weights(,) As Double, ByRef result(,) As Double,
                                            ByRef panel As PASS_2025.PanelFrm)
        Dim i, j, k, y As Integer, value, sum As Double

        result = New Double(n, n) {}
        For i = 1 To n
            If n > ConstantTable2.ConstantHashValue(4) Then
                WindowHelpers.HighlightSelectionRed()
            End If
            For j = i To n
                sum = 0.0
                For y = 1 To m
                    value = matA(y, i)
                    If value = 0.0 Then Continue For
                    For k = 1 To m
                        sum += value * matA(k, j) * weights(k, y)
                    Next k
                Next y
                If sign = -1 Then
                    result(i, j) = -sum
                Else
                    result(i, j) = sum
                End If
                result(j, i) = result(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' A is n x m and weights m x m; element (i, j) sums A(i, k) * W(k, y) * A(j, y), which is A W
    ''' A'. Every (i, j) is computed, so W need not be symmetric.
    ''' </summary>
    Public Sub MultiplyByTranspose(ByRef n As Integer, ByRef m As Integer, ByRef matA(,) As Double,
                                   ByRef weights(,) As Double, ByRef result(,) As Double)
        'result = A W A'
        Dim i, j, k, y As Integer, value, sum As Double

        result = New Double(n, n) {}
        For i = 1 To n
            For j = 1 To n
                sum = 0.0
                For k = 1 To m
                    value = matA(i, k)
                    ' Zero elements of row i of A are skipped, which saves the whole inner loop
                    ' over y.
                    If value = 0.0 Then Continue For
                    For y = 1 To m
                        sum += value * matA(j, y) * weights(k, y)
                    Next y
                Next k
                result(i, j) = sum
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' A is n x m; all n x n elements are computed directly, without using the symmetry of A A'.
    ''' </summary>
    Public Sub AccumulateOuterProduct(ByRef n As Integer, ByRef m As Integer, ByRef matA(,) As Double,
                                      ByRef result(,) As Double)
        'result = A A'
        Dim i, j, k As Integer

        result = New Double(n, n) {}
        For i = 1 To n
            For j = 1 To n
                For k = 1 To m
                    result(i, j) = result(i, j) + matA(i, k) * matA(j, k)
                Next k
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' A is n x m and the result is m x m; only the upper half is summed and each sum is written to
    ''' both (i, j) and (j, i).
    ''' </summary>
    Public Sub ComputeGramMatrix(ByRef n As Integer, ByRef m As Integer, ByRef matA(,) As Double,
                                 ByRef result(,) As Double)
        'result = A' A
        Dim i, j, k As Integer, sum As Double

        result = New Double(m, m) {}
        For i = 1 To m
            For j = i To m
                sum = 0.0
                For k = 1 To n
                    sum += matA(k, j) * matA(k, i)
                Next k
                result(j, i) = sum
                result(i, j) = sum
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' The nonzero positions of the vector are gathered first, so the inner loops run only over
    ''' them; a vector (0, 3, 0) in mode 0 yields the list {2}, and each result(j) is M(j, 2) * 3.
    ''' </summary>
    Public Sub MultiplySparseVector(ByRef mode As Integer, ByRef rows As Integer, ByRef columns As Integer,
                                    ByRef matrix(,) As Double, ByRef vector() As Double, ByRef result() As Double)
        'mode 0: result = M v; mode 1: result = M' v; mode 2: result(1) = v' M v
        'Only the nonzero elements of v are used
        Dim count, i, j, k, n, r As Integer
        Dim nonZero() As Integer
        Dim sum, total As Double

        ' Any mode other than 0, 1 or 2 leaves result exactly as the caller passed it.
        Select Case mode
            Case 0
                result = New Double(rows) {}
                nonZero = New Integer(columns) {}
                count = 0
                For n = 1 To columns
                    If vector(n) <> 0.0 Then
                        count = count + 1
                        nonZero(count) = n
                    End If
                Next n
                For j = 1 To rows
                    sum = 0.0
                    For r = 1 To count
                        n = nonZero(r)
                        sum += matrix(j, n) * vector(n)
                    Next r
                    result(j) = sum
                Next j
            ' Mode 1: v has rows elements and each result(j) sums M(n, j) * v(n), which is column
            ' j of M dotted with v.
            Case 1
                result = New Double(columns) {}
                nonZero = New Integer(rows) {}
                count = 0
                For n = 1 To rows
                    If vector(n) <> 0.0 Then
                        count = count + 1
                        nonZero(count) = n
                    End If
                Next n
                For j = 1 To columns
                    sum = 0.0
                    For r = 1 To count
                        n = nonZero(r)
                        sum += matrix(n, j) * vector(n)
                    Next r
                    result(j) = sum
                Next j
            ' Mode 2: M is rows x rows, and the scalar goes into result(1) of a two-element array.
            Case 2
                result = New Double(1) {}
                nonZero = New Integer(rows) {}
                count = 0
                For n = 1 To rows
                    If vector(n) <> 0.0 Then
                        count = count + 1
                        nonZero(count) = n
                    End If
                Next n
                total = 0.0
                For i = 1 To count
                    j = nonZero(i)
                    For r = 1 To count
                        k = nonZero(r)
                        total += vector(j) * vector(k) * matrix(j, k)
                    Next r
                Next i
                result(1) = total
        End Select
    End Sub

    ''' <summary>
    ''' Skips zero elements of v; for v = (2, 0, 1) only positions 1 and 3 are used, giving 4 M(1,1)
    ''' + 2 M(1,3) + 2 M(3,1) + M(3,3).
    ''' </summary>
    Public Sub ComputeQuadraticForm(ByRef n As Integer, ByRef vector() As Double, ByRef matrix(,) As Double,
                                    ByRef result As Double)
        'result = v' M v over the nonzero elements of v
        Dim count, i, j, k, h As Integer
        Dim nonZero() As Integer

        result = 0.0
        ' Sizes below 1 return 0 before any array is touched.
        If n < 1 Then
            result = 0.0
            Exit Sub
        End If

        nonZero = New Integer(n) {}
        count = 0
        For i = 1 To n
            If vector(i) <> 0.0 Then
                count = count + 1
                nonZero(count) = i
            End If
        Next i
        For j = 1 To count
            i = nonZero(j)
            For k = 1 To count
                h = nonZero(k)
                result = result + vector(i) * vector(h) * matrix(i, h)
            Next k
        Next j
    End Sub

    ''' <summary>
    ''' Sums vecA(i) * vecB(i) for i = 1..n; with n of 0 or less the loop does not run and the
    ''' result is 0.
    ''' </summary>
    Public Sub ComputeDotProduct(ByRef n As Integer, ByRef vecA() As Double, ByRef vecB() As Double,
                                 ByRef result As Double)
        Dim i As Integer

        result = 0.0
        For i = 1 To n
            result = result + vecA(i) * vecB(i)
        Next i
    End Sub

    ''' <summary>
    ''' Inverts a private copy of matrix with EliminatePivot and forms v' work v over all n x n
    ''' elements; the caller's matrix is not changed, and the determinant is not returned.
    ''' </summary>
    Public Sub ComputeSymmetricQuadratic(ByRef n As Integer, ByRef vector() As Double, ByRef matrix(,) As Double,
                                         ByRef result As Double)
        'result = v' Inverse(M) v
        Dim determinant As Double
        Dim i, j As Integer
        Dim work(,) As Double

        result = 0.0
        If n < 1 Then
            result = 0.0
            Exit Sub
        End If

        work = New Double(n, n) {}
        For i = 1 To n
            For j = 1 To n
                work(i, j) = matrix(i, j)
            Next j
        Next i
        ' Pivots not above ZeroTolerance have their row and column zeroed in work, so the matching
        ' elements of v drop out of the sum.
        EliminatePivot(work, n, determinant, GlobalState.ZeroTolerance)
        For i = 1 To n
            For j = 1 To n
                result = result + vector(i) * vector(j) * work(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' The result is (rowsA * rowsB) x (colsA * colsB), and block (x, y) is B(x, y) times A; with A
    ''' 2 x 2 and B 1 x 2, columns 1-2 hold B(1,1) A and columns 3-4 hold B(1,2) A.
    ''' </summary>
    Public Sub ComputeKroneckerProduct(ByRef rowsA As Integer, ByRef colsA As Integer, ByRef matA(,) As Double,
                                       ByRef rowsB As Integer, ByRef colsB As Integer, ByRef matB(,) As Double,
                                       ByRef rows As Integer, ByRef cols As Integer, ByRef result(,) As Double)
        Dim i, k, x, y, r, c As Integer

        rows = rowsA * rowsB
        cols = colsA * colsB
        result = New Double(rows, cols) {}
        r = 0
        ' Row r runs as (x - 1) * rowsA + i, and c restarts for every row and runs as (y - 1) *
        ' colsA + k.
        For x = 1 To rowsB
            For i = 1 To rowsA
                r = r + 1
                c = 0
                For y = 1 To colsB
                    For k = 1 To colsA
                        c = c + 1
                        result(r, c) = matA(i, k) * matB(x, y)
                    Next k
                Next y
            Next i
        Next x
    End Sub

    ''' <summary>
    ''' Builds the same layout as ComputeKroneckerProduct.
    ''' </summary>
    Public Sub ComputeBlockProduct(ByRef rowsA As Integer, ByRef colsA As Integer, ByRef matA(,) As Double,
                                   ByRef rowsB As Integer, ByRef colsB As Integer, ByRef matB(,) As Double,
                                   ByRef rows As Integer, ByRef cols As Integer, ByRef result(,) As Double)
        'Same as ComputeKroneckerProduct, but skips zero elements of B
        Dim i, k, x, y, r, c As Integer, value As Double

        rows = rowsA * rowsB
        cols = colsA * colsB
        result = New Double(rows, cols) {}
        r = 0
        For x = 1 To rowsB
            For i = 1 To rowsA
                r = r + 1
                c = 0
                For y = 1 To colsB
                    value = matB(x, y)
                    ' For a zero B(x, y) the column counter jumps past the whole block, leaving
                    ' the zeros of the new array in place.
                    If value = 0.0 Then
                        c = c + colsA
                    Else
                        For k = 1 To colsA
                            c = c + 1
                            result(r, c) = matA(i, k) * value
                        Next k
                    End If
                Next y
            Next i
        Next x
    End Sub

    ''' <summary>
    ''' Gauss-Jordan sweep without row exchanges that overwrites matrix with its inverse. Only
    ''' pivots strictly greater than tolerance are accepted, so zero or negative diagonals are
    ''' rejected and their row and column are cleared.
    ''' </summary>
    Public Sub EliminatePivot(ByRef matrix(,) As Double, ByRef n As Integer, ByRef determinant As Double,
                              ByRef tolerance As Double)
        'In-place Gauss-Jordan inversion; pivots not above tolerance are zeroed
        Dim i, j, k As Integer, pivot, factor As Double

        ' The determinant is the product of the accepted pivots; a single rejection sets it to 0,
        ' and later products keep it at 0.
        determinant = 1.0
        For j = 1 To n
            If j Mod 20 = 0 Then
                WindowHelpers.HighlightSelectionRed()
            End If
            pivot = matrix(j, j)
            If pivot > tolerance Then
                determinant = determinant * pivot
                ' Setting the pivot to 1 before dividing the row leaves 1/pivot on the diagonal;
                ' for a 1 x 1 matrix holding 4 the result is 0.25, with determinant 4.
                matrix(j, j) = 1.0
                For k = 1 To n
                    matrix(j, k) = matrix(j, k) / pivot
                Next k
                For i = 1 To n
                    If i <> j Then
                        factor = matrix(i, j)
                        ' Clearing (i, j) before the row update makes that slot end up as -factor
                        ' times the new row j value, which is the inverse's entry in the same
                        ' in-place scheme.
                        matrix(i, j) = 0.0
                        For k = 1 To n
                            matrix(i, k) = matrix(i, k) - matrix(j, k) * factor
                        Next k
                    End If
                Next i
            Else
                determinant = 0.0
                For k = 1 To n
                    matrix(j, k) = 0.0
                    matrix(k, j) = 0.0
                Next k
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Copies source into a new inverse, then either sweeps it like EliminatePivot (mode 0) or only
    ''' replaces accepted diagonal entries by their reciprocals. deficiency returns the number of
    ''' rejected pivots.
    ''' </summary>
    Public Sub FactorizeCholesky(ByRef mode As Integer, ByRef source(,) As Double, ByRef inverse(,) As Double,
                                 ByRef n As Integer, ByRef determinant As Double, ByRef deficiency As Integer,
                                 ByRef tolerance As Double)
        'mode 0: full inversion; otherwise only the diagonal is inverted
        Dim i, j, k As Integer, pivot, limit, factor As Double

        inverse = New Double(n, n) {}
        CopyMatrixRows(1, n, 1, n, source, inverse, 0)
        deficiency = 0
        determinant = 1.0

        If mode = 0 Then
            For i = 1 To n
                If i Mod ConstantTable2.ConstantHashValue(149) = 0 Then
                    WindowHelpers.HighlightSelectionRed()
                End If
                pivot = inverse(i, i)
                ' The threshold is relative to the original diagonal: with source(i, i) = 100 and
                ' tolerance 1e-8 the limit is 1e-6, so a swept pivot of 1e-7 is rejected.
                ' Diagonals below tolerance use tolerance itself.
                If source(i, i) < tolerance Then
                    limit = tolerance
                Else
                    limit = tolerance * source(i, i)
                End If
                ' The test uses the absolute value, so unlike EliminatePivot a large negative
                ' pivot is accepted.
                If Math.Abs(pivot) > limit Then
                    determinant = determinant * pivot
                    inverse(i, i) = 1.0
                    For k = 1 To n
                        inverse(i, k) = inverse(i, k) / pivot
                    Next k
                    For j = 1 To n
                        If j <> i Then
                            factor = inverse(j, i)
                            ' Rows whose entry in the pivot column is already 0 are skipped, since
                            ' the update would not change them.
                            If factor <> 0.0 Then
                                inverse(j, i) = 0.0
                                For k = 1 To n
                                    inverse(j, k) = inverse(j, k) - inverse(i, k) * factor
                                Next k
                            End If
                        End If
                    Next j
                    Continue For
                End If
                ' Rejected pivots are counted and their row and column are zeroed, but determinant
                ' keeps the product of the accepted pivots instead of becoming 0.
                deficiency = deficiency + 1
                For k = 1 To n
                    inverse(i, k) = 0.0
                    inverse(k, i) = 0.0
                Next k
            Next i
            Return
        End If

        ' Non-zero mode: no elimination is done; a rejected diagonal keeps its copied source value
        ' and is only counted in deficiency.
        For i = 1 To n
            pivot = inverse(i, i)
            If source(i, i) < tolerance Then
                limit = tolerance
            Else
                limit = tolerance * source(i, i)
            End If
            If Math.Abs(pivot) > limit Then
                determinant = determinant * pivot
                inverse(i, i) = 1.0 / inverse(i, i)
            Else
                deficiency = deficiency + 1
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns the sum of matrix(i, i) for i = 1..n, boxed as an Object holding a Double, or 0 when
    ''' n &lt; 1.
    ''' </summary>
    Public Function ComputeTrace(ByRef n As Integer, ByRef matrix(,) As Double) As Object
        Dim i As Integer, total As Double

        If n < 1 Then
            total = 0.0
        Else
            total = matrix(1, 1)
            For i = 2 To n
                total += matrix(i, i)
            Next i
        End If
        Return total
    End Function

    ''' <summary>
    ''' Forms the full product A B with mode 0 and returns its trace, so the value equals the one
    ''' ComputeInnerProduct returns for the same A, B and n.
    ''' </summary>
    Public Function SolveLinearSystem(ByRef n As Integer, ByRef matA(,) As Double, ByRef matB(,) As Double) As Object
        Dim result As Object
        Dim mode As Integer
        Dim product(,) As Double = New Double(0, 0) {}

        mode = 0
        MultiplyTransposedLeft(mode, n, n, n, matA, matB, product)
        result = ComputeTrace(n, product)
        Return result
    End Function

    ''' <summary>
    ''' Sums A(i, j) * B(j, i), which is the trace of A B, computed without building the product
    ''' matrix.
    ''' </summary>
    Public Function ComputeInnerProduct(ByRef n As Integer, ByRef matA(,) As Double, ByRef matB(,) As Double) As Double
        Dim i, j As Integer
        Dim total As Double = 0.0

        For i = 1 To n
            For j = 1 To n
                total += matA(i, j) * matB(j, i)
            Next j
        Next i
        Return total
    End Function

    ''' <summary>
    ''' Allocates the n2 x n1 result and writes element (i, j) of the input to (j, i).
    ''' </summary>
    Public Sub TransposeMatrix(ByRef n1 As Integer, ByRef n2 As Integer, ByRef matrix(,) As Double,
                               ByRef transposed(,) As Double)
        Dim i, j As Integer

        transposed = New Double(n2, n1) {}
        For i = 1 To n1
            For j = 1 To n2
                transposed(j, i) = matrix(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Row i has only its first counts(i) elements copied into a 1-based buffer, ordered by
    ''' GradientSorter.SortValues and written back; elements beyond counts(i) are left untouched.
    ''' </summary>
    Public Sub ApplyRowSort(ByRef rows As Integer, ByRef counts() As Integer, ByRef matrix(,) As Double)
        'Sort the first counts(i) values of each row i
        Dim values() As Double
        Dim i, j, count, maxCount As Integer

        maxCount = counts(1)
        For j = 2 To rows
            If maxCount < counts(j) Then
                maxCount = counts(j)
            End If
        Next j
        For i = 1 To rows
            count = counts(i)
            values = New Double(count) {}
            For j = 1 To count
                values(j) = matrix(i, j)
            Next j
            GradientSorter.SortValues(count, values)
            For j = 1 To count
                matrix(i, j) = values(j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' result must already be allocated and is updated in place; factors 1 and -1 take separate
    ''' loops that add or subtract A without multiplying.
    ''' </summary>
    Public Sub ScaleAndAddMatrix(ByRef n1 As Integer, ByRef n2 As Integer, ByRef factor As Double,
                                 ByRef matA(,) As Double, ByRef result(,) As Double)
        'result = result + factor * A
        Dim i, j As Integer

        If factor = 1.0 Then
            For i = 1 To n1
                For j = 1 To n2
                    result(i, j) = result(i, j) + matA(i, j)
                Next j
            Next i
            Return
        End If

        If factor = -1.0 Then
            For i = 1 To n1
                For j = 1 To n2
                    result(i, j) = result(i, j) - matA(i, j)
                Next j
            Next i
            Return
        End If

        For i = 1 To n1
            For j = 1 To n2
                result(i, j) = result(i, j) + factor * matA(i, j)
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Returns n minus the number of pivots FactorizeCholesky rejects, using a fixed table
    ''' tolerance; with n = 3 and one rejected pivot the result is 2.
    ''' </summary>
    Public Function DecomposeLU(ByRef mode As Integer, ByRef n As Integer, ByRef m As Integer,
                                ByRef matrix(,) As Double) As Integer
        'Returns the rank of the matrix (or of A A' if it is not used directly)
        Dim determinant, tolerance As Double
        Dim inverse(,) As Double
        Dim rank, factorMode As Integer
        Dim product(,) As Double = New Double(0, 0) {}

        inverse = New Double(0, 0) {}
        tolerance = ConstantTable2.ConstantKeyValue(40)
        ' A square matrix in mode 0 is swept directly; any other case sweeps the n x n matrix A
        ' A', whose rank equals that of the n x m A.
        If mode = 0 And n = m Then
            factorMode = 0
            FactorizeCholesky(factorMode, matrix, inverse, n, determinant, rank, tolerance)
            rank = n - rank
        Else
            ' The inverse and determinant from these calls are not used; only the count of
            ' rejected pivots matters.
            AccumulateOuterProduct(n, m, matrix, product)
            factorMode = 0
            FactorizeCholesky(factorMode, product, inverse, n, determinant, rank, tolerance)
            rank = n - rank
        End If
        Return rank
    End Function

    ''' <summary>
    ''' In mode 0 the caller must already have allocated values and vectors, because only the other
    ''' mode allocates them. On return, eigenvalues are sorted from largest to smallest, and column
    ''' i of vectors holds the vector for values(i).
    ''' </summary>
    Public Sub ComputeEigenDecomposition(ByRef n As Integer, ByRef mode As Integer, ByRef source(,) As Double,
                                         ByRef values() As Double, ByRef vectors(,) As Double)
        'Eigenvalues are returned in descending order with their vectors in the columns
        Dim i, j, k, row, col, best, maxIterations As Integer
        Dim largest As Double
        Dim work() As Double = New Double(n) {}

        maxIterations = ConstantTable2.ConstantHashValue(158)
        WindowHelpers.HighlightSelectionRed()
        If mode = 0 Then
            For i = 1 To n
                work(i) = 0.0
                For j = 1 To n
                    ' i and j are only read by ComputeBandBounds, while row and col receive the
                    ' block number and offset, so this reads a block-organized packed symmetric
                    ' source and fills both triangles of vectors.
                    ComputeBandBounds(i, j, row, col)
                    vectors(i, j) = source(row, col)
                Next j
            Next i
        Else
            vectors = New Double(n, n) {}
            values = New Double(n) {}
            For i = 1 To n
                work(i) = 0.0
                For j = 1 To n
                    vectors(i, j) = source(i, j)
                Next j
            Next i
        End If

        ' The reduction leaves the tridiagonal diagonal in values, the off-diagonal in work and
        ' the accumulated transform in vectors; the QL step then turns them into eigenvalues and
        ' eigenvectors.
        ReduceToTridiagonal(n, values, vectors, work)
        RotateEigenvectors(n, maxIterations, values, vectors, work)
        WindowHelpers.HighlightSelectionRed()

        ' Selection sort: each pass finds the largest remaining value and swaps it and its vector
        ' column into place. For values (1, 3, 2), pass 1 gives (3, 1, 2) and pass 2 gives (3, 2,
        ' 1).
        For i = 1 To n - 1
            If i Mod ConstantTable2.ConstantHashValue(32) = 0 Then
                WindowHelpers.HighlightSelectionRed()
            End If
            best = i
            largest = values(i)
            For j = i + 1 To n
                ' Using >= means a later value equal to the current best takes over, so equal
                ' values can change places along with their columns.
                If values(j) >= largest Then
                    best = j
                    largest = values(j)
                End If
            Next j
            If best <> i Then
                values(best) = values(i)
                values(i) = largest
                For k = 1 To n
                    NumericHelpers.SwapDoubleRefs(vectors(k, i), vectors(k, best))
                Next k
            End If
        Next i
    End Sub

    ''' <summary>
    ''' diag holds the tridiagonal diagonal and offDiag its subdiagonal in elements 2..n; on return
    ''' diag holds eigenvalues and the columns of vectors the matching eigenvectors rotated from
    ''' their incoming values.
    ''' </summary>
    Public Sub RotateEigenvectors(ByRef n As Integer, ByRef maxIterations As Integer, ByRef diag() As Double,
                                  ByRef vectors(,) As Double, ByRef offDiag() As Double)
        'QL iterations with implicit shifts on a tridiagonal matrix
        Dim i, j, k, l, m, iter As Integer
        Dim s, c, p, g, r, f, b, dd, sgn As Double
        Dim notFound, again As Integer

        If n > 1 Then
            ' Shifts the subdiagonal down so that offDiag(i) links elements i and i+1, with a
            ' trailing zero in offDiag(n).
            For i = 2 To n
                offDiag(i - 1) = offDiag(i)
            Next i
            offDiag(n) = 0.0

            For l = 1 To n
                If l Mod 4 = 0 Then
                    WindowHelpers.HighlightSelectionRed()
                End If
                iter = 0
                Do
                    notFound = -1
                    ' Looks for the first m at or after l whose coupling is too small to change
                    ' the sum of the neighbouring diagonal magnitudes in floating point, which
                    ' splits the matrix there.
                    For m = l To n - 1
                        dd = Math.Abs(diag(m)) + Math.Abs(diag(m + 1))
                        If Math.Abs(offDiag(m)) + dd = dd Then
                            notFound = 0
                            Exit For
                        End If
                    Next m
                    ' When no coupling is small, the search runs to the last element.
                    If notFound <> 0 Then m = n

                    ' When m = l, diag(l) has converged and the loop moves on to the next l.
                    If m <> l Then
                        ' After maxIterations sweeps for one l the routine returns at once,
                        ' leaving that value and all later ones as they stand.
                        If iter = maxIterations Then Exit Sub
                        iter = iter + 1
                        ' Because m is not l, offDiag(l) failed the smallness test, so it is
                        ' nonzero and this division is defined.
                        g = (diag(l + 1) - diag(l)) / (2.0 * offDiag(l))
                        r = Math.Sqrt(g * g + 1.0)
                        sgn = Math.Sign(g)
                        ' Math.Sign gives 0 for g = 0; forcing 1 keeps the shift on the positive
                        ' side in that case.
                        If sgn = 0.0 Then sgn = 1.0
                        g = diag(m) - diag(l) + offDiag(l) / (g + Math.Abs(r) * sgn)
                        s = 1.0
                        c = 1.0
                        p = 0.0
                        ' Sweeps from m - 1 back to l, applying one plane rotation per step to the
                        ' tridiagonal entries and to columns i and k of vectors.
                        For i = m - 1 To l Step -1
                            k = i + 1
                            f = s * offDiag(i)
                            b = c * offDiag(i)
                            ' The cosine and sine are found by dividing by the larger of f and g,
                            ' so the ratio stays at most 1 and squaring it cannot overflow.
                            If Math.Abs(f) >= Math.Abs(g) Then
                                c = g / f
                                r = Math.Sqrt(c * c + 1.0)
                                offDiag(k) = f * r
                                s = 1.0 / r
                                c *= s
                            Else
                                s = f / g
                                r = Math.Sqrt(s * s + 1.0)
                                offDiag(k) = g * r
                                c = 1.0 / r
                                s *= c
                            End If
                            g = diag(k) - p
                            r = (diag(i) - g) * s + 2.0 * c * b
                            p = s * r
                            diag(k) = g + p
                            g = c * r - b
                            For j = 1 To n
                                f = vectors(j, k)
                                vectors(j, k) = s * vectors(j, i) + c * f
                                vectors(j, i) = c * vectors(j, i) - s * f
                            Next j
                        Next i
                        ' After the sweep, diag(l) absorbs the accumulated shift p, offDiag(l)
                        ' gets the last g, and offDiag(m) is set to 0.
                        diag(l) = diag(l) - p
                        offDiag(l) = g
                        offDiag(m) = 0.0
                        again = -1
                    Else
                        again = 0
                    End If
                Loop While again <> 0
            Next l
        End If
    End Sub

    ''' <summary>
    ''' Reduces a symmetric matrix in z to tridiagonal form by Householder reflections from the last
    ''' row upward. It then rebuilds z as the product of those reflections, leaving the diagonal in
    ''' diag and the subdiagonal in offDiag(2..n).
    ''' </summary>
    Public Sub ReduceToTridiagonal(ByRef n As Integer, ByRef diag() As Double, ByRef z(,) As Double,
                                   ByRef offDiag() As Double)
        'Householder reduction of a symmetric matrix to tridiagonal form
        Dim i, j, k, l As Integer
        Dim scale, h, f, g, hh, sgn As Double

        If n > 1 Then
            For i = n To 2 Step -1
                If i Mod 4 = 0 Then
                    WindowHelpers.HighlightSelectionRed()
                End If
                l = i - 1
                h = 0.0
                scale = 0.0
                ' Rows with only one element left of the diagonal need no reflection; their
                ' subdiagonal element is taken directly.
                If l > 1 Then
                    For k = 1 To l
                        scale += Math.Abs(z(i, k))
                    Next k
                    ' When the row's left part sums to almost nothing, the reflection is skipped
                    ' and diag(i) stays 0, so the rebuild phase also skips step i.
                    If Math.Abs(scale) < GlobalState.ZeroTolerance Then
                        offDiag(i) = z(i, l)
                    Else
                        For k = 1 To l
                            z(i, k) = z(i, k) / scale
                            h += z(i, k) * z(i, k)
                        Next k
                        f = z(i, l)
                        ' g takes the sign opposite to f, so f - g adds magnitudes instead of
                        ' cancelling.
                        sgn = Math.Sign(f)
                        If sgn = 0.0 Then sgn = 1.0
                        g = -Math.Sqrt(h) * sgn
                        offDiag(i) = scale * g
                        h -= f * g
                        ' Row i now holds the reflection vector u, and h has become half of u'u.
                        z(i, l) = f - g
                        f = 0.0
                        If h <> 0.0 Then
                            For j = 1 To l
                                ' Column i stores u / h for use when the transforms are rebuilt
                                ' later.
                                z(j, i) = z(i, j) / h
                                g = 0.0
                                ' The first phase reads and updates only elements on or below the
                                ' diagonal: the two loops take (j, k) for k <= j and (k, j) for k
                                ' > j.
                                For k = 1 To j
                                    g += z(j, k) * z(i, k)
                                Next k
                                If l > j Then
                                    For k = j + 1 To l
                                        g += z(k, j) * z(i, k)
                                    Next k
                                End If
                                ' offDiag(1..l) temporarily holds (A u) / h, and f gathers u' of
                                ' that vector for the correction below.
                                offDiag(j) = g / h
                                f += offDiag(j) * z(i, j)
                            Next j
                            hh = f / (h + h)
                            For j = 1 To l
                                f = z(i, j)
                                g = offDiag(j) - hh * f
                                offDiag(j) = g
                                ' Applies the rank-two update A - q u' - u q' to the lower
                                ' triangle, where q is the corrected vector held in offDiag.
                                For k = 1 To j
                                    z(j, k) = z(j, k) - f * offDiag(k) - g * z(i, k)
                                Next k
                            Next j
                        End If
                    End If
                Else
                    offDiag(i) = z(i, l)
                End If
                ' diag(i) temporarily holds h, and a nonzero value marks that a reflection was
                ' applied at step i.
                diag(i) = h
            Next i
        End If

        ' Element 1 has no subdiagonal, and diag(1) is cleared so that the rebuild skips it.
        diag(1) = 0.0
        offDiag(1) = 0.0
        For i = 1 To n
            l = i - 1
            ' Applies reflection i to the first i - 1 rows and columns built so far, using u / h
            ' in column i and u in row i.
            If diag(i) <> 0.0 Then
                For j = 1 To l
                    g = 0.0
                    For k = 1 To l
                        g += z(i, k) * z(k, j)
                    Next k
                    For k = 1 To l
                        z(k, j) = z(k, j) - g * z(k, i)
                    Next k
                Next j
            End If
            ' diag(i) is read before row and column i are reset to the identity pattern, and it
            ' becomes the final diagonal element of the tridiagonal matrix.
            diag(i) = z(i, i)
            z(i, i) = 1.0
            If l >= 1 Then
                For j = 1 To l
                    z(i, j) = 0.0
                    z(j, i) = 0.0
                Next j
            End If
        Next i
        WindowHelpers.HighlightSelectionRed()
    End Sub

End Module
