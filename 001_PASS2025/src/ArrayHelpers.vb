' Provides routines that grow grids and arrays, a rule that settles a test's alternative direction
' from two values, and the DropoutType structure that gathers N values and report wording,
' followed by plain data structures for bins, axes, chart styles, series and regression. The grid
' routines treat arrays as 1-based. EnsureObjectGridCapacity and EnsureStringGridCapacity work out
' a new upper bound and pass it to ResizeObjectGrid or ResizeStringGrid, which reallocate the grid
' and copy the cells that overlap. DropoutType stores N values through its Add overloads only
' while ShowDropoutReport is True, and turns its settings into report definition lines through
' WriteDefinitions. Non-numeric inputs in DropoutType become the value
' ConstantTable2.ConstantKeyValue(9), which then passes through sums and adjustments unchanged.
Imports PASS_2025.Enums

Module ArrayHelpers

    ''' <summary>
    ''' Reallocates grid with upper bounds rowCount and colCount, then copies each cell whose row
    ''' and column are at least 1 and lie within both the old and new bounds. Row 0 and column 0 are
    ''' never copied and come back as Nothing. Example: an old grid bounded 5 by 3, resized to 10 by
    ''' 2, keeps rows 1 to 5 in columns 1 to 2. A Nothing grid is simply allocated.
    ''' </summary>
    Public Sub ResizeObjectGrid(ByVal rowCount As Integer, ByVal colCount As Integer, ByRef grid As Object(,))
        If grid Is Nothing Then
            ReDim grid(rowCount, colCount)
        Else
            Dim row As Integer
            Dim oldGrid(,) As Object
            ' row first holds the old row bound, then is reused as the counter of the copy loop.
            row = grid.GetUpperBound(0)
            Dim lastCol As Integer
            lastCol = grid.GetUpperBound(1)
            ' The old contents are kept in oldGrid because ReDim without Preserve gives grid a
            ' fresh, empty array. ReDim Preserve could not be used here, because it can only
            ' change the last dimension of a multi-dimensional array.
            oldGrid = grid.Clone
            ReDim grid(rowCount, colCount)
            ' Each axis is clamped to the smaller of its old and new bounds, so the copy stays
            ' inside both arrays when the grid shrinks.
            rowCount = NumericHelpers.MinInt(row, rowCount)
            lastCol = NumericHelpers.MinInt(lastCol, colCount)
            For row = 1 To rowCount
                For col As Integer = 1 To lastCol
                    grid(row, col) = oldGrid(row, col)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as ResizeObjectGrid, but for String cells. Cells outside the copied
    ''' range, including row 0 and column 0, are Nothing rather than empty strings.
    ''' </summary>
    Public Sub ResizeStringGrid(ByVal rowCount As Integer, ByVal colCount As Integer, ByRef grid As String(,))
        If grid Is Nothing Then
            ReDim grid(rowCount, colCount)
        Else
            Dim row As Integer
            Dim oldGrid(,) As String
            row = grid.GetUpperBound(0)
            Dim lastCol As Integer
            lastCol = grid.GetUpperBound(1)
            oldGrid = grid.Clone
            ReDim grid(rowCount, colCount)
            rowCount = NumericHelpers.MinInt(row, rowCount)
            lastCol = NumericHelpers.MinInt(lastCol, colCount)
            For row = 1 To rowCount
                For col As Integer = 1 To lastCol
                    grid(row, col) = oldGrid(row, col)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Grows grid only when row or col lies past its current upper bound, and adds rowStep or
    ''' colStep only to the axis that overflowed. Example: a grid bounded 100 by 100, given row 150,
    ''' col 40 and the default steps, is resized to 200 by 100. A Nothing grid counts as bounds 0 by
    ''' 0, so a first call with row 5 and col 3 allocates 100 by 100.
    ''' </summary>
    Public Sub EnsureObjectGridCapacity(ByVal row As Integer, ByVal col As Integer, ByRef grid(,) As Object, Optional ByVal rowStep As Integer = 100, Optional ByVal colStep As Integer = 100)

        Dim lastRow As Integer = 0
        Dim lastCol As Integer = 0

        If grid IsNot Nothing Then
            lastRow = grid.GetUpperBound(0)
            lastCol = grid.GetUpperBound(1)
        End If

        ' Or and And do not short-circuit, but both sides are plain comparisons, so the outcome
        ' matches OrElse and AndAlso.
        If row > lastRow Or col > lastCol Then

            ' An Integer compared with Nothing is tested against 0. A step of 0 therefore grows
            ' that axis exactly to the requested index: col 130 against a bound of 100 gives a
            ' column bound of 130.
            If colStep = Nothing Then colStep = col - lastCol
            If rowStep = Nothing Then rowStep = row - lastRow

            If row > lastRow And col > lastCol Then
                ' When both axes overflowed, a single reallocation grows both. The two branches
                ' below keep the axis that still fits at its current bound.
                ResizeObjectGrid(lastRow + rowStep, lastCol + colStep, grid)
            ElseIf row > lastRow Then
                ResizeObjectGrid(lastRow + rowStep, lastCol, grid)
            ElseIf col > lastCol Then
                ResizeObjectGrid(lastRow, lastCol + colStep, grid)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The String counterpart of EnsureObjectGridCapacity, with the same growth rule, resizing
    ''' through ResizeStringGrid.
    ''' </summary>
    Public Sub EnsureStringGridCapacity(ByVal row As Integer, ByVal col As Integer, ByRef grid(,) As String, Optional ByVal rowStep As Integer = 100, Optional ByVal colStep As Integer = 100)

        Dim lastRow As Integer = 0
        Dim lastCol As Integer = 0

        If grid IsNot Nothing Then
            lastRow = grid.GetUpperBound(0)
            lastCol = grid.GetUpperBound(1)
        End If

        If row > lastRow Or col > lastCol Then

            ' Here too a step of 0 means grow exactly to the requested row or column.
            If colStep = Nothing Then colStep = col - lastCol
            If rowStep = Nothing Then rowStep = row - lastRow

            If row > lastRow And col > lastCol Then
                ResizeStringGrid(lastRow + rowStep, lastCol + colStep, grid)
            ElseIf row > lastRow Then
                ResizeStringGrid(lastRow + rowStep, lastCol, grid)
            ElseIf col > lastCol Then
                ResizeStringGrid(lastRow, lastCol + colStep, grid)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Extends items with ReDim Preserve, so existing elements keep their positions. The new upper
    ''' bound is the old bound plus growBy: a bound of 100 becomes 200 when index is 101. A Nothing
    ''' array counts as bound 0, so the first growth gives it growBy plus one elements.
    ''' </summary>
    Public Sub EnsureObjectArrayCapacity(ByVal index As Integer, ByRef items() As Object, Optional ByVal growBy As Integer = 100)
        Dim upper As Integer = 0
        If items IsNot Nothing Then
            upper = items.GetUpperBound(0)
        End If
        If index > upper Then
            ReDim Preserve items(upper + growBy)
        End If
    End Sub

    ''' <summary>
    ''' Combines a requested direction with the order of value1 and value2. TwoSided stays TwoSided,
    ''' a request that agrees with the order is kept, and a request that opposes it becomes
    ''' TwoSided. Upper agrees when value1 is greater than value2; Lower agrees otherwise. Example:
    ''' value1 3 and value2 5 give TwoSided for Upper and Lower for Lower. Any other direction value
    ''' is replaced by the direction the values imply.
    ''' </summary>
    Public Function ResolveAlternativeDirection(ByVal value1 As Double, ByVal value2 As Double, ByVal direction As _AltHypoDirection2) As _AltHypoDirection2
        If direction = _AltHypoDirection2.TwoSided Then Return _AltHypoDirection2.TwoSided
        If value1 > value2 Then
            If direction = _AltHypoDirection2.Lower Then Return _AltHypoDirection2.TwoSided
            Return _AltHypoDirection2.Upper
        End If
        ' Reached when value1 is not greater than value2, so equal values are handled as if value1
        ' were the smaller.
        If direction = _AltHypoDirection2.Upper Then Return _AltHypoDirection2.TwoSided

        Return _AltHypoDirection2.Lower
    End Function

    <Serializable()>
    Partial Public Structure DropoutType

        ''' <summary>
        ''' ProcType chooses the wording in WriteDefinitions, where the values 0 to 9 are handled.
        ''' </summary>
        Private ProcType As Integer
        Private ShowDropoutReport As Boolean

        ''' <summary>
        ''' When RatesEqual is True, WriteDefinitions uses one shared symbol for both groups.
        ''' Otherwise each group's symbol has Grp1String or Grp2String appended.
        ''' </summary>
        Private RatesEqual As Boolean
        ''' <summary>
        ''' Percent1 adjusts a single N and the first N of a pair; Percent2 adjusts the second N of
        ''' a pair. Both are applied through AdjustForDropout.
        ''' </summary>
        Private Percent1 As Double
        Private Percent2 As Double

        Private ShowDefinitions As Boolean
        ''' <summary>
        ''' The SolvingFor flags switch off the duplicate checks in the Add overloads and choose
        ''' between the fragments WriteDefinitions uses.
        ''' </summary>
        Private SolvingForN1 As Boolean
        Private SolvingForN2 As Boolean
        ''' <summary>
        ''' NCount is the number of entries stored in N. Entries occupy column indexes 1 to NCount:
        ''' row 1 holds the first N, row 2 the second, and row 3 the total.
        ''' </summary>
        Private NCount As Integer
        Private N(,) As Double

        ''' <summary>
        ''' NString and DString replace placeholder tokens in the definition lines; for per-group
        ''' tokens, Grp1String or Grp2String is appended to them.
        ''' </summary>
        Private NString As String
        Private DString As String

        Private Grp1String As String
        Private Grp2String As String

        Private NumGroupItems As Integer
        Private GroupItems() As Double
        Private GroupSet() As Integer
        Private NumGroupSets As Integer
        Private GroupSetTotalN() As String
        Private GroupSetAveN() As String

        Private ShowAverageN As Boolean  'Show average N in dropout report?

        Private GroupNamePrefix As String

        ''' <summary>
        ''' Forwards its arguments to InitializeFields, passing 0 or an empty string in the
        ''' positions this overload does not take.
        ''' </summary>
        Friend Sub Configure(ByVal procTypeValue As Int32, ByVal value1 As Object, ByVal value2 As Object, ByVal setting1 As Int32, ByVal setting2 As Int32, ByVal setting3 As Int32, ByVal percent As Double, ByVal items() As Double, Optional ByVal nLabel As String = "Ni", Optional ByVal dLabel As String = "Di", Optional ByVal showDefs As Boolean = True, Optional ByVal prefix As String = "")

            InitializeFields(procTypeValue, value1, 0, value2, 0, 0, setting1, setting2, 0, setting3, percent, items, nLabel, dLabel, "", "", showDefs, prefix)

        End Sub

        ''' <summary>
        ''' Records one N value while the dropout report is on. Unless SolvingForN1 is set, a value
        ''' already present in row 1 of N is skipped, so each distinct N is listed once. When
        ''' solving for N1, every call appends, repeats included. N must already have room for the
        ''' new column, because nothing here grows it.
        ''' </summary>
        Friend Sub Add(ByVal inN As Object)

            If ShowDropoutReport = False Then Return
            'added N value to array

            Dim testN As Double
            Dim i As Int32
            Dim Add2Array As Boolean

            Add2Array = True

            ' A non-numeric input is stored as ConstantTable2.ConstantKeyValue(9), so all such
            ' inputs match one another in the duplicate check.
            If IsNumeric(inN) = True Then
                testN = inN
            Else
                testN = ConstantTable2.ConstantKeyValue(9)
            End If

            If SolvingForN1 = False Then
                For i = 1 To NCount
                    If testN = N(1, i) Then
                        Add2Array = False
                        Exit For
                    End If
                Next
            End If

            If Add2Array = True Then 'add to array

                ' NCount is raised before the store, so the first entry goes to column 1.
                NCount += 1
                N(1, NCount) = testN

            End If

        End Sub

        ''' <summary>
        ''' Records a pair of N values with their sum in row 3. Example: 10 and 12 are stored with a
        ''' total of 22. A second call with 10 and 12 is skipped unless either solving flag is set.
        ''' If either input is non-numeric, the total is the marker value rather than a sum that
        ''' includes it.
        ''' </summary>
        Friend Sub Add(ByVal inN1 As Object, ByVal inN2 As Object)


            If ShowDropoutReport = False Then Return
            'added N value to array

            Dim testN1, testN2, testTotN As Double
            Dim i As Int32
            Dim Add2Array As Boolean

            Add2Array = True

            If IsNumeric(inN1) = True Then
                testN1 = inN1
            Else
                testN1 = ConstantTable2.ConstantKeyValue(9)
            End If

            If IsNumeric(inN2) = True Then
                testN2 = inN2
            Else
                testN2 = ConstantTable2.ConstantKeyValue(9)
            End If

            If testN1 = ConstantTable2.ConstantKeyValue(9) Or testN2 = ConstantTable2.ConstantKeyValue(9) Then
                testTotN = ConstantTable2.ConstantKeyValue(9)
            Else
                testTotN = testN1 + testN2
            End If

            ' The duplicate check runs only when neither N1 nor N2 is being solved for.
            If (SolvingForN1 Or SolvingForN2) = False Then
                For i = 1 To NCount
                    If testN1 = N(1, i) And testN2 = N(2, i) Then
                        Add2Array = False
                        Exit For
                    End If
                Next
            End If

            If Add2Array = True Then 'add to array

                NCount += 1

                N(1, NCount) = testN1
                N(2, NCount) = testN2
                N(3, NCount) = testTotN

            End If

        End Sub

        ''' <summary>
        ''' Works like the two-value Add, but takes the total from inNt instead of summing.
        ''' Duplicates are still judged on N1 and N2 alone, so a repeated pair with a different
        ''' total is dropped and the first total is kept.
        ''' </summary>
        Friend Sub Add(ByVal inN1 As Object, ByVal inN2 As Object, ByVal inNt As Object)

            If ShowDropoutReport = False Then Return
            'added N value to array

            Dim testN1, testN2, testTotN As Double
            Dim i As Int32
            Dim Add2Array As Boolean

            Add2Array = True

            If IsNumeric(inN1) = True Then
                testN1 = inN1
            Else
                testN1 = ConstantTable2.ConstantKeyValue(9)
            End If

            If IsNumeric(inN2) = True Then
                testN2 = inN2
            Else
                testN2 = ConstantTable2.ConstantKeyValue(9)
            End If

            If IsNumeric(inNt) = True Then
                testTotN = inNt
            Else
                testTotN = ConstantTable2.ConstantKeyValue(9)
            End If

            If (SolvingForN1 Or SolvingForN2) = False Then
                For i = 1 To NCount
                    If testN1 = N(1, i) And testN2 = N(2, i) Then
                        Add2Array = False
                        Exit For
                    End If

                Next
            End If

            If Add2Array = True Then 'add to array

                NCount += 1
                N(1, NCount) = testN1
                N(2, NCount) = testN2
                N(3, NCount) = testTotN


            End If

        End Sub

        ''' <summary>
        ''' Applies Percent1 in mode 0, which rounds the adjusted value up. The result goes out
        ''' through adjusted and value is left unchanged. A non-numeric input yields the marker
        ''' value.
        ''' </summary>
        Private Sub AdjustN(ByRef value As Object, ByRef adjusted As Double)

            If (IsNumeric(value) = True) Then
                adjusted = AdjustForDropout(CDbl(value), Percent1, 0)
            Else
                adjusted = ConstantTable2.ConstantKeyValue(9)
            End If

        End Sub

        ''' <summary>
        ''' Adjusts each value with its own percent in mode 0 and adds the results into total. If
        ''' either side ends up as the marker, total is the marker and no sum is formed. A numeric
        ''' input equal to the marker passes through AdjustForDropout unchanged, so it too forces a
        ''' marker total.
        ''' </summary>
        Private Sub AdjustNPair(ByRef value1 As Object, ByRef value2 As Object, ByRef adjusted1 As Double, ByRef adjusted2 As Double, ByRef total As Double)

            If IsNumeric(value1) = True Then
                adjusted1 = AdjustForDropout(CDbl(value1), Percent1, 0)
            Else
                adjusted1 = ConstantTable2.ConstantKeyValue(9)
            End If

            If IsNumeric(value2) = True Then
                adjusted2 = AdjustForDropout(CDbl(value2), Percent2, 0)
            Else
                adjusted2 = ConstantTable2.ConstantKeyValue(9)
            End If

            If adjusted1 = ConstantTable2.ConstantKeyValue(9) Or adjusted2 = ConstantTable2.ConstantKeyValue(9) Then
                total = ConstantTable2.ConstantKeyValue(9)
                Return
            End If

            total = adjusted1 + adjusted2

        End Sub

        ''' <summary>
        ''' Builds the definition lines for the dropout report and passes them to
        ''' ArgumentPacker.AddDefinitions; it does nothing when ShowDefinitions is off. lines(0)
        ''' always gets the same heading. The first Select picks the N and D wording from ProcType.
        ''' The second builds lines(1) to lines(lastLine) from string-table fragments and then
        ''' replaces placeholder tokens in each of those lines.
        ''' </summary>
        Private Sub WriteDefinitions(ByRef report As PassStructures.HeType)

            If ShowDefinitions = False Then Return

            Dim lastLine As Int32
            ' lastLine is the highest index passed on to AddDefinitions. Cases 4 and 7 raise it to
            ' 6 and enlarge lines to match.
            lastLine = 4
            Dim lines(lastLine) As String

            Dim ps, pss As String
            Dim nstr, dstr As String
            Dim Stype As Int32
            Dim i As Int32

            lines(0) = StringTable.GetString(2409653)


            Stype = ProcType

            ' For a ProcType outside 0 to 9, neither Select matches: nstr, dstr and lines(1) to
            ' lines(4) stay Nothing, and only the heading carries text.
            Select Case Stype
                Case 0, 1, 4, 8, 9
                    nstr = StringTable.GetString(2416026)
                    dstr = nstr

                Case 2, 3, 7
                    nstr = StringTable.GetString(2416016)
                    dstr = StringTable.GetString(2416064)

                Case 5
                    nstr = StringTable.GetString(2416141)
                    dstr = StringTable.GetString(2414732)

                Case 6
                    nstr = StringTable.GetString(2435068)
                    dstr = StringTable.GetString(2435038)

            End Select

            Select Case Stype
                Case 0, 2, 5, 6
                    lines(1) = StringTable.GetString(2433066)
                    ' In this group only SolvingForN1 picks the fragment; cases 1, 3 and 8 also
                    ' consult SolvingForN2.
                    If SolvingForN1 = True Then
                        lines(2) = StringTable.GetString(2433328) & nstr & StringTable.GetString(2433464) & dstr & StringTable.GetString(2433537)

                        lines(3) = StringTable.GetString(2433910)
                        lines(3) += StringTable.GetString(2431159)
                    Else
                        lines(2) = StringTable.GetString(2433328) & nstr & StringTable.GetString(2431579) & dstr & StringTable.GetString(2433537)

                        lines(3) = StringTable.GetString(2431945)
                        lines(3) += StringTable.GetString(2431159)

                    End If
                    lines(3) += StringTable.GetString(2430182)

                    lines(4) = StringTable.GetString(2430787)

                    ' The loop starts at 1, so the heading in lines(0) is never searched for
                    ' tokens.
                    For i = 1 To lastLine
                        lines(i) = Replace(lines(i), StringTable.GetString(2430863), NString)
                        lines(i) = Replace(lines(i), StringTable.GetString(2430851), DString)
                    Next


                Case 1, 3

                    ' With equal rates, ps and pss are the same string-table entry. Otherwise they
                    ' are that entry with the group-1 and group-2 suffixes, and lines(1) takes a
                    ' different fragment.
                    If RatesEqual = True Then
                        ps = StringTable.GetString(2430855)
                        pss = ps
                        lines(1) = StringTable.GetString(2433066)
                    Else
                        ps = StringTable.GetString(2430855) + Grp1String
                        pss = StringTable.GetString(2430855) + Grp2String
                        lines(1) = StringTable.GetString(2430964)

                    End If

                    If SolvingForN1 = True Or SolvingForN2 = True Then
                        lines(2) = StringTable.GetString(2429151) & nstr & StringTable.GetString(2429212) & dstr & StringTable.GetString(2433537)

                        lines(3) = StringTable.GetString(2454952)
                        lines(3) += StringTable.GetString(2455292)
                    Else
                        lines(2) = StringTable.GetString(2429151) & nstr & StringTable.GetString(2455387) & dstr & StringTable.GetString(2433537)
                        lines(3) = StringTable.GetString(2453535)
                        lines(3) += StringTable.GetString(2455292)

                    End If
                    lines(3) += StringTable.GetString(2430182)

                    lines(4) = StringTable.GetString(2453883)

                    ' Each Replace works on the output of the one before, so their order matters.
                    ' Text inserted by an earlier call can be matched by a later token, and a
                    ' token that contains another token must be replaced first to survive intact.
                    For i = 1 To lastLine
                        lines(i) = Replace(lines(i), StringTable.GetString(2448573), NString & Grp1String)
                        lines(i) = Replace(lines(i), StringTable.GetString(2448562), DString & Grp2String)
                        lines(i) = Replace(lines(i), StringTable.GetString(2430863), NString)
                        lines(i) = Replace(lines(i), StringTable.GetString(2448559), NString & Grp2String)
                        lines(i) = Replace(lines(i), StringTable.GetString(2449026), DString & Grp1String)
                        lines(i) = Replace(lines(i), StringTable.GetString(2430851), DString)
                        lines(i) = Replace(lines(i), StringTable.GetString(2468785), pss)
                        lines(i) = Replace(lines(i), StringTable.GetString(2468855), ps)
                    Next

                Case 4, 7
                    ' These ProcTypes need two more lines; ReDim Preserve keeps the heading
                    ' already stored in lines(0).
                    lastLine = 6
                    ReDim Preserve lines(lastLine)

                    ' When ShowAverageN is off, lines(1) stays Nothing but is still passed on,
                    ' since it lies within the lastLine range.
                    If ShowAverageN = True Then
                        lines(1) = StringTable.GetString(2468816)
                    End If

                    lines(2) = StringTable.GetString(2466816)

                    lines(3) = StringTable.GetString(2433066)
                    If SolvingForN1 = True Then
                        lines(4) = StringTable.GetString(2467054) & nstr & StringTable.GetString(2433464) & dstr & StringTable.GetString(2433537)
                        lines(5) = StringTable.GetString(2462746)
                        lines(5) += StringTable.GetString(2431159)
                    Else
                        lines(4) = StringTable.GetString(2467054) & nstr & StringTable.GetString(2431579) & dstr & StringTable.GetString(2433537)
                        lines(5) = StringTable.GetString(2463122)
                        lines(5) += StringTable.GetString(2431159)
                    End If
                    lines(5) += StringTable.GetString(2430182)

                    lines(6) = StringTable.GetString(2463420)

                    For i = 1 To lastLine
                        lines(i) = Replace(lines(i), StringTable.GetString(2430863), NString)
                        lines(i) = Replace(lines(i), StringTable.GetString(2430851), DString)

                    Next

                Case 8

                    lines(1) = StringTable.GetString(2433066)

                    If SolvingForN1 = True Or SolvingForN2 = True Then
                        lines(2) = StringTable.GetString(2463475) & nstr & StringTable.GetString(2461949) & dstr & StringTable.GetString(2462041)

                        lines(3) = StringTable.GetString(2462115)

                        lines(3) += StringTable.GetString(2462373)

                    Else


                        lines(2) = StringTable.GetString(2463475) & nstr & StringTable.GetString(2484287) & dstr & StringTable.GetString(2462041)

                        lines(3) = StringTable.GetString(2484468)

                        lines(3) += StringTable.GetString(2462373)

                    End If

                    lines(3) += StringTable.GetString(2484626)

                    lines(4) = StringTable.GetString(2484757)

                    For i = 1 To lastLine
                        ' Case 8 inserts lower-case forms of NString and DString for some tokens
                        ' and the plain forms for others. It also replaces one token with the
                        ' entry that cases 1 and 3 use as the shared symbol when RatesEqual is
                        ' True.
                        lines(i) = Replace(lines(i), StringTable.GetString(2448573), LCase(NString))
                        lines(i) = Replace(lines(i), StringTable.GetString(2430863), NString)
                        lines(i) = Replace(lines(i), StringTable.GetString(2468855), StringTable.GetString(2430855))
                        lines(i) = Replace(lines(i), StringTable.GetString(2449026), LCase(DString))
                        lines(i) = Replace(lines(i), StringTable.GetString(2430851), DString)


                    Next

                Case 9

                    ' Case 9 ignores the SolvingFor flags and the stored NString, DString and
                    ' group strings; every token is replaced by a fixed string-table entry.
                    lines(1) = StringTable.GetString(2433066)

                    lines(2) = StringTable.GetString(2429151) & nstr & StringTable.GetString(2455387) & dstr & StringTable.GetString(2433537)

                    lines(3) = StringTable.GetString(2453535)
                    lines(3) += StringTable.GetString(2455292)
                    lines(3) += StringTable.GetString(2484880)

                    lines(4) = StringTable.GetString(2485002)

                    For i = 1 To lastLine
                        lines(i) = Replace(lines(i), StringTable.GetString(2448573), StringTable.GetString(2485123))
                        lines(i) = Replace(lines(i), StringTable.GetString(2468785), StringTable.GetString(2483372))
                        lines(i) = Replace(lines(i), StringTable.GetString(2430863), StringTable.GetString(2483365))
                        lines(i) = Replace(lines(i), StringTable.GetString(2430851), StringTable.GetString(2487084))
                        lines(i) = Replace(lines(i), StringTable.GetString(2448562), StringTable.GetString(2480959))
                        lines(i) = Replace(lines(i), StringTable.GetString(2468855), StringTable.GetString(2499220))
                        lines(i) = Replace(lines(i), StringTable.GetString(2449026), StringTable.GetString(2499208))
                        lines(i) = Replace(lines(i), StringTable.GetString(2448559), StringTable.GetString(2499211))

                    Next


            End Select

            ' lastLine goes along with lines, so AddDefinitions receives the highest index in use:
            ' 4, or 6 for cases 4 and 7.
            ArgumentPacker.AddDefinitions(lastLine, lines, report)


        End Sub

        ''' <summary>
        ''' Sets Line1a of the page title directly, then has ArgumentPacker.SetTreeReportTitle set
        ''' the tree title from a fixed string-table entry, with an empty string and 0 as the other
        ''' arguments.
        ''' </summary>
        Private Sub SetReportTitle(ByVal title As String, ByRef report As PassStructures.HeType)

            report.PageTitleSettings.Line1a = title

            ArgumentPacker.SetTreeReportTitle(StringTable.GetString(2568339), "", 0, report)

        End Sub

        ''' <summary>
        ''' Returns value unchanged when it equals the marker, or when percent is not strictly
        ''' between ConstantKeyValue(5) and ConstantKeyValue(10). Mode 0 divides value by
        ''' ConstantKeyValue(0) minus percent over ConstantKeyValue(10) and rounds up; mode 1
        ''' multiplies by that same factor and rounds down. Any other mode returns Nothing, which
        ''' becomes 0 as a Double.
        ''' </summary>
        Private Function AdjustForDropout(ByVal value As Double, ByVal percent As Double, ByVal mode As Int32) As Double
            ' And evaluates all three comparisons every time; the combined result is the same as
            ' with AndAlso.
            If (value <> ConstantTable2.ConstantKeyValue(9) And percent > ConstantTable2.ConstantKeyValue(5) And percent < ConstantTable2.ConstantKeyValue(10)) = False Then Return value
            Select Case mode
                Case 0
                    Return Math.Ceiling(value / (ConstantTable2.ConstantKeyValue(0) - percent / ConstantTable2.ConstantKeyValue(10)))

                Case 1
                    Return Math.Floor(value * (ConstantTable2.ConstantKeyValue(0) - percent / ConstantTable2.ConstantKeyValue(10)))

                Case Else
                    Return Nothing
            End Select
        End Function

    End Structure

    ''' <summary>
    ''' Marked Serializable, like DropoutType, so .NET serializers can write it; all of its fields
    ''' are plain Doubles.
    ''' </summary>
    <Serializable()>
    Public Structure BinDataType
        Public Count As Double
        Public Cum As Double
        Public Lower As Double
        Public Midpoint As Double
        Public Upper As Double
        Public GroupCum As Double
        Public GroupCumBefore As Double
    End Structure

    Public Structure LabelInfo
        Public FirstValue As Integer
        Public SecondValue As Integer
        ''' <summary>
        ''' Index is Int16, so assigning a value above 32767 raises an overflow.
        ''' </summary>
        Public Index As Int16
        Public IndexString As String
    End Structure

    Public Structure TestParameters
        Public Alpha As Double
        Public N As Integer
        Public Trials As Integer
        ''' <summary>
        ''' P and Q are Integer, unlike the Double fields Alpha, Beta and X, so any fractional value
        ''' assigned to them is rounded to a whole number.
        ''' </summary>
        Public P As Integer
        Public Q As Integer
        Public X As Double
        Public Beta As Double
        Public Delta As Double
        Public Rounds As Integer
    End Structure

    ''' <summary>
    ''' In a new value, the arrays here start as Nothing and must be allocated before use. Copying
    ''' the structure copies only the array references, so the copy and the original share the same
    ''' label, factor, value-type and level arrays.
    ''' </summary>
    Public Structure AxisSettings
        Public MinValue As Double
        Public MaxValue As Double
        Public Title As String
        Public G As Integer
        Public RowLabels() As String
        Public ColumnLabels() As String
        Public Spacing As Double
        Public LabelCount As Integer
        Public Increment As Double
        Public Setting1 As Integer
        Public Setting2 As Integer
        Public Setting3 As Integer
        Public Setting4 As Integer
        Public Setting5 As Integer
        Public Setting6 As Integer
        Public Setting7 As Integer
        Public Setting8 As Integer
        Public Setting9 As Integer
        Public Setting10 As Integer
        Public Setting11 As Integer
        Public Setting12 As Integer
        Public Setting13 As Integer
        Public V As Integer
        Public Setting14 As Integer
        Public Setting15 As Integer
        Public FactorTypes() As PassStructures.FactorType
        Public FactorCount As Integer
        Public ValueTypeCount As Integer
        Public ValueTypes() As SpreadFormats.ValueType
        Public LevelNames() As String
    End Structure

    ''' <summary>
    ''' Three lists, each paired with a count. Unlike FillSet and GradientSet, this structure has no
    ''' alias properties, so callers use the fields directly.
    ''' </summary>
    Public Structure LineFormatSet
        Public FirstCount As Int32
        Public SecondCount As Int32
        Public ThirdCount As Int32
        Public LinesA() As ChartModel.LineFormatStructure
        Public LinesB() As ChartModel.LineFormatStructure
        Public LinesC() As ChartModel.LineFormatStructure
    End Structure

    ''' <summary>
    ''' Has the same shape as LineFormatSet, holding symbol lists instead of line formats.
    ''' </summary>
    Public Structure SymbolSet
        Public FirstCount As Int32
        Public SecondCount As Int32
        Public ThirdCount As Int32
        Public SymbolsA() As ChartModel.SymbolStructure
        Public SymbolsB() As ChartModel.SymbolStructure
        Public SymbolsC() As ChartModel.SymbolStructure
    End Structure

    ''' <summary>
    ''' The fill catalog behind the fill buttons (GlobalState.ButtonLayout): three lists of preset
    ''' fills, each used from index 1 to its count. ChartSerializer.InitFillStyles fills the first
    ''' list in BlueFills and sizes the second and third in FillsA and FillsB. The callers reach
    ''' the same lists and counts under several names; the properties below are those names.
    ''' </summary>
    Public Structure FillSet
        ''' <summary>
        ''' Through the alias properties below, FirstCount pairs with BlueFills, SecondCount with
        ''' FillsA and ThirdCount with FillsB. FillsC has no alias.
        ''' </summary>
        Public FirstCount As Int32
        Public SecondCount As Int32
        Public ThirdCount As Int32
        Public FillsA() As ChartModel.FillStructure
        Public FillsB() As ChartModel.FillStructure
        Public FillsC() As ChartModel.FillStructure
        Public BlueFills() As ChartModel.FillStructure

        ''' <summary>
        ''' Fills, PrimaryFills, PrimaryItems and FirstGroupItems all read and write BlueFills, so a
        ''' set through any one of them is seen through the others. Since FillSet is a structure, a
        ''' set made on a copy changes only that copy.
        ''' </summary>
        Public Property Fills() As ChartModel.FillStructure()
            Get
                Return BlueFills
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                BlueFills = value
            End Set
        End Property
        Public Property PrimaryFills() As ChartModel.FillStructure()
            Get
                Return BlueFills
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                BlueFills = value
            End Set
        End Property
        Public Property PrimaryItems() As ChartModel.FillStructure()
            Get
                Return BlueFills
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                BlueFills = value
            End Set
        End Property
        Public Property FirstGroupItems() As ChartModel.FillStructure()
            Get
                Return BlueFills
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                BlueFills = value
            End Set
        End Property
        ''' <summary>
        ''' SecondaryFills, SecondaryItems and SecondGroupItems all share FillsA.
        ''' </summary>
        Public Property SecondaryFills() As ChartModel.FillStructure()
            Get
                Return FillsA
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                FillsA = value
            End Set
        End Property
        Public Property SecondaryItems() As ChartModel.FillStructure()
            Get
                Return FillsA
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                FillsA = value
            End Set
        End Property
        Public Property SecondGroupItems() As ChartModel.FillStructure()
            Get
                Return FillsA
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                FillsA = value
            End Set
        End Property
        ''' <summary>
        ''' TertiaryItems and ThirdGroupItems both share FillsB.
        ''' </summary>
        Public Property TertiaryItems() As ChartModel.FillStructure()
            Get
                Return FillsB
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                FillsB = value
            End Set
        End Property
        Public Property ThirdGroupItems() As ChartModel.FillStructure()
            Get
                Return FillsB
            End Get
            Set(ByVal value As ChartModel.FillStructure())
                FillsB = value
            End Set
        End Property
        ''' <summary>
        ''' Each count has two names for one field: PrimaryCount and FirstGroupCount for FirstCount,
        ''' SecondaryCount and SecondGroupCount for SecondCount, and TertiaryCount and
        ''' ThirdGroupCount for ThirdCount.
        ''' </summary>
        Public Property PrimaryCount() As Int32
            Get
                Return FirstCount
            End Get
            Set(ByVal value As Int32)
                FirstCount = value
            End Set
        End Property
        Public Property FirstGroupCount() As Int32
            Get
                Return FirstCount
            End Get
            Set(ByVal value As Int32)
                FirstCount = value
            End Set
        End Property
        Public Property SecondaryCount() As Int32
            Get
                Return SecondCount
            End Get
            Set(ByVal value As Int32)
                SecondCount = value
            End Set
        End Property
        Public Property SecondGroupCount() As Int32
            Get
                Return SecondCount
            End Get
            Set(ByVal value As Int32)
                SecondCount = value
            End Set
        End Property
        Public Property TertiaryCount() As Int32
            Get
                Return ThirdCount
            End Get
            Set(ByVal value As Int32)
                ThirdCount = value
            End Set
        End Property
        Public Property ThirdGroupCount() As Int32
            Get
                Return ThirdCount
            End Get
            Set(ByVal value As Int32)
                ThirdCount = value
            End Set
        End Property
    End Structure

    Public Structure ColorSettings
        Public ForeColor As System.Drawing.Color
        Public BackColor As System.Drawing.Color
        Public Width As Int32
        Public Height As Int32
        Public Depth As Int32
        ''' <summary>
        ''' These arrays start as Nothing in a new value, and copies of the structure share them.
        ''' </summary>
        Public Values1() As Int32
        Public Values2() As Int32
        Public Values3() As Int32
    End Structure

    ''' <summary>
    ''' The gradient catalog behind the gradient buttons (GlobalState.GradientCatalog): three lists
    ''' of preset gradients, each used from index 1 to its count, under the names the callers use.
    ''' </summary>
    Public Structure GradientSet
        Public FirstCount As Int32
        Public SecondCount As Int32
        Public ThirdCount As Int32
        Public GradientsA() As ChartModel.GradientStructure
        Public GradientsB() As ChartModel.GradientStructure
        Public GradientsC() As ChartModel.GradientStructure

        ''' <summary>
        ''' Gradients, PrimaryGradients and PrimaryItems all map to GradientsA. The secondary names
        ''' map to GradientsB and TertiaryItems to GradientsC, and the counts are paired the same
        ''' way.
        ''' </summary>
        Public Property Gradients() As ChartModel.GradientStructure()
            Get
                Return GradientsA
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsA = value
            End Set
        End Property
        Public Property PrimaryGradients() As ChartModel.GradientStructure()
            Get
                Return GradientsA
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsA = value
            End Set
        End Property
        Public Property PrimaryItems() As ChartModel.GradientStructure()
            Get
                Return GradientsA
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsA = value
            End Set
        End Property
        Public Property SecondaryGradients() As ChartModel.GradientStructure()
            Get
                Return GradientsB
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsB = value
            End Set
        End Property
        Public Property SecondaryItems() As ChartModel.GradientStructure()
            Get
                Return GradientsB
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsB = value
            End Set
        End Property
        Public Property TertiaryItems() As ChartModel.GradientStructure()
            Get
                Return GradientsC
            End Get
            Set(ByVal value As ChartModel.GradientStructure())
                GradientsC = value
            End Set
        End Property
        Public Property PrimaryCount() As Int32
            Get
                Return FirstCount
            End Get
            Set(ByVal value As Int32)
                FirstCount = value
            End Set
        End Property
        Public Property SecondaryCount() As Int32
            Get
                Return SecondCount
            End Get
            Set(ByVal value As Int32)
                SecondCount = value
            End Set
        End Property
        Public Property TertiaryCount() As Int32
            Get
                Return ThirdCount
            End Get
            Set(ByVal value As Int32)
                ThirdCount = value
            End Set
        End Property
    End Structure

    Public Structure SeriesCollection
        ''' <summary>
        ''' Count is kept separately from the length of Items; nothing here keeps the two in step.
        ''' </summary>
        Public Count As Integer
        Public Items() As SeriesPoint
    End Structure

    Public Structure SeriesPoint
        Public N As Integer
        ''' <summary>
        ''' Samples are stored as Single, so values taken from Double sources lose precision.
        ''' </summary>
        Public Samples() As Single
    End Structure

    Public Structure RegressionData
        Public Coefficients() As Double
        Public StandardErrors() As Double
        ''' <summary>
        ''' ParamCount and ObservationCount are stored separately from the array lengths, and this
        ''' structure does not check them against those lengths.
        ''' </summary>
        Public ParamCount As Int32
        Public ObservationCount As Int32
        Public Tolerance As Double
        Public U() As Double
        Public X() As Double
    End Structure

End Module
