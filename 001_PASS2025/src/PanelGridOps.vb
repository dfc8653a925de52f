' Turns a set of up to six factors into group settings, an effect grid, cell means and row and
' column labels for a panel layout. multiAnalysis treats every nonempty subset of the six factors
' as a group. It labels and sizes each group, then passes it to LoadContrast or
' SampleSizeCalc.LoadPanelParams. Only the group at index ConstantTable2.ConstantHashValue(24)
' takes the LoadContrast path and is retained. With SkipMode 0 that group's size is resolved,
' spread as signed effects over EffectGrid and summed into CellMeans: one row per combination of
' factors 1-3 and one cell per combination of factors 4-6. BuildContrastMatrix separately switches
' factor 4 on or off, builds its normalized contrast matrix and updates CellCount and TimeFactors,
' while errors travel through the shared ErrorMessage string.
Imports System.Math

Module PanelGridOps

    ''' <summary>
    ''' Works on MultiData in place and expects FactorCount, the six X entries, GroupCount and
    ''' CellCount to be set already. Groups must hold index 63 because grp runs up to 63. On any
    ''' error, ErrorMessage is left nonempty and the later outputs are not built.
    ''' </summary>
    Private Sub multiAnalysis(ByRef PanelObj() As PassStructures.PanelObjType, ByRef MultiData As SampleSizeCalc.PowerWorkspace, ByRef PullParam As PASS_2025.PanelFrm)
        Dim p As Integer
        Dim grp As Integer

        ' CellMeans is filled from index 1 in both directions, by row group and by cell; row 0 and
        ' column 0 stay zero.
        ReDim MultiData.CellMeans(MultiData.GroupCount, MultiData.CellCount)
        Dim rfg As Integer = MultiData.BaseFactors + MultiData.TimeFactors  '-> not used

        ' The six nested binary loops count grp from 0 to 63, so each group number is a six-bit
        ' mask of factors; group 0, the empty set, is skipped.
        grp = -1
        MultiData.ResultCount = 0

        'Build the factor pattern and the label of each group
        Dim p0 As Integer = 0
        Dim p1 As Integer = 0
        Dim p2 As Integer = 0
        Dim p3 As Integer = 0
        Dim p4 As Integer = 0
        Dim p5 As Integer = 0
        For p0 = 0 To 1
            For p1 = 0 To 1
                For p2 = 0 To 1
                    For p3 = 0 To 1
                        For p4 = 0 To 1
                            For p5 = 0 To 1
                                grp += 1
                                If grp > 0 Then
                                    With MultiData.Groups(grp)
                                        ' Flags(1) takes the fastest loop, so Flags(p) is bit p-1
                                        ' of grp: grp 5 (binary 000101) flags factors 1 and 3.
                                        ' Flags(0) is a placeholder so that factors index from 1.
                                        .Flags = {0, p5, p4, p3, p2, p1, p0}
                                        For p = 1 To MultiData.FactorCount
                                            If .Flags(p) > 0 Then
                                                ' Flagged factor labels are joined with ';' in
                                                ' factor order, so grp 5 gets factor 1's label, ';',
                                                ' then factor 3's label; flagged factors above
                                                ' FactorCount are ignored.
                                                If Len(.Detail.Label) = 0 Then
                                                    .Detail.Label += MultiData.X(p).ColLabel
                                                Else
                                                    .Detail.Label += ";" + MultiData.X(p).ColLabel
                                                End If
                                            End If
                                        Next
                                    End With
                                End If
                            Next
                        Next
                    Next
                Next
            Next
        Next

        ' Second pass over the same 63 masks: Flags is rebuilt identically, and this time each
        ' group is sized and loaded.
        grp = -1
        MultiData.ResultCount = 0
        Dim Ith0 As Integer = 0
        Dim Ith1 As Integer = 0
        Dim Ith2 As Integer = 0
        Dim Ith3 As Integer = 0
        Dim Ith4 As Integer = 0
        Dim Ith5 As Integer = 0
        Dim Ith6 As Integer = 0
        For Ith0 = 0 To 1
            For Ith1 = 0 To 1
                For Ith2 = 0 To 1
                    For Ith3 = 0 To 1
                        For Ith4 = 0 To 1
                            For Ith5 = 0 To 1
                                grp += 1
                                If grp > 0 Then
                                    With MultiData.Groups(grp)
                                        .Flags = {0, Ith5, Ith4, Ith3, Ith2, Ith1, Ith0}
                                        .Detail.ObsCount = 0
                                        .Detail.CellProduct = 1
                                        ' ObsCount counts the flagged factors and CellProduct
                                        ' multiplies their level counts. Factors 1 and 3 with 3
                                        ' and 4 levels give ObsCount 2 and CellProduct 12.
                                        For p = 1 To MultiData.FactorCount
                                            If .Flags(p) > 0 Then
                                                If MultiData.X(p).ColValue > 1 Then
                                                    .Detail.ObsCount += 1
                                                    .Detail.CellProduct *= MultiData.X(p).ColValue
                                                Else
                                                    ' A flagged factor with one level or fewer voids the
                                                    ' whole group: both values drop to 0, so the group
                                                    ' is not loaded below.
                                                    .Detail.ObsCount = 0
                                                    .Detail.CellProduct = 0
                                                    Exit For
                                                End If
                                            End If
                                        Next
                                        If .Detail.ObsCount > 0 Then
                                            ' Only the group whose index equals
                                            ' ConstantTable2.ConstantHashValue(24) goes to
                                            ' LoadContrast; every other usable group goes to
                                            ' SampleSizeCalc.LoadPanelParams. Both receive the
                                            ' group ByRef and report errors through
                                            ' MultiData.ErrorMessage.
                                            If grp = ConstantTable2.ConstantHashValue(24) Then
                                                LoadContrast(4, MultiData.Alpha, MultiData.PooledSD, PanelObj, MultiData.Groups(ConstantTable2.ConstantHashValue(24)), MultiData.SkipMode, MultiData.ErrorMessage)
                                            Else
                                                SampleSizeCalc.LoadPanelParams(grp, MultiData.Alpha, MultiData.PooledSD, PanelObj, MultiData.Groups(grp), MultiData.SkipMode, MultiData.ErrorMessage)
                                            End If
                                            If Len(MultiData.ErrorMessage) > 0 Then Exit Sub    ' Exit on error condition
                                        End If
                                    End With
                                End If
                            Next
                        Next
                    Next
                Next
            Next
        Next

        ' The bounds cover just the group loaded by LoadContrast, and it is retained only if it
        ' had a usable factor set.
        For grp = ConstantTable2.ConstantHashValue(24) To ConstantTable2.ConstantHashValue(24)
            If MultiData.Groups(grp).Detail.ObsCount > 0 Then
                MultiData.RetainedCount += 1
                SampleSizeCalc.RecRetained(grp, MultiData)
            End If
        Next

        Dim ln As Integer
        Dim anID As Integer
        Dim nOpen As Integer
        ' Only SkipMode 0 builds the effect grid and cell means; any other value leaves CellMeans
        ' as freshly dimensioned zeros and builds just the labels.
        If MultiData.SkipMode = 0 Then
            For ln = 1 To 1
                nOpen = 0
                For grp = ConstantTable2.ConstantHashValue(24) To ConstantTable2.ConstantHashValue(24)
                    With MultiData.Groups(grp).Detail
                        ' Mode 1 with Sign 0 marks a group whose size is still relative to the
                        ' group named by Bucket, scaled by Magnitude. LoadContrast sets Sign 1, so
                        ' a group it loaded without error counts as resolved and is skipped here.
                        If .Mode = 1 AndAlso .Sign = 0 Then
                            nOpen += 1
                            anID = .Bucket
                            ' A group that points at itself, or at a Mode 0 group, cannot be
                            ' resolved and aborts with an error.
                            If anID = grp Then
                                MultiData.ErrorMessage = "RLM " + MultiData.Groups(grp).Detail.Label + " = 0. Improbable value. Aborting."
                                Exit Sub
                            ElseIf MultiData.Groups(anID).Detail.Mode = 0 Then
                                MultiData.ErrorMessage = "Variance predicted for " + MultiData.Groups(anID).Detail.Label + " according to " + MultiData.Groups(grp).Detail.Label + " prohibited. Aborting."
                                Exit Sub
                            ElseIf MultiData.Groups(anID).Detail.Sign <> 1 Then
                                .Bucket = MultiData.Groups(anID).Detail.Bucket
                                .Magnitude *= MultiData.Groups(anID).Detail.Magnitude
                            Else
                                ' A resolved target yields an absolute size equal to its AbsValue
                                ' times this group's Magnitude, and the group is then marked
                                ' resolved.
                                .AbsValue = MultiData.Groups(anID).Detail.AbsValue * .Magnitude
                                .Direction = 0
                                .Sign = 1
                            End If
                        End If
                    End With
                Next
                ' Stops as soon as a pass finds no open groups.
                If nOpen = 0 Then Exit For
            Next

            ' Copies each resolved Mode 1 size into StepSize, which scales the effects below.
            For grp = ConstantTable2.ConstantHashValue(24) To ConstantTable2.ConstantHashValue(24)
                With MultiData.Groups(grp).Detail
                    If .Mode = 1 And .Sign = 1 Then
                        .StepSize = .AbsValue
                    End If
                End With
            Next

            ' Each axis runs from 0 to that factor's level count, and index 0 on an axis means the
            ' factor is not involved.
            ReDim MultiData.EffectGrid(MultiData.X(1).ColValue, MultiData.X(2).ColValue, MultiData.X(3).ColValue, MultiData.X(4).ColValue, MultiData.X(5).ColValue, MultiData.X(6).ColValue)
            For grp = ConstantTable2.ConstantHashValue(24) To ConstantTable2.ConstantHashValue(24)
                With MultiData.Groups(grp)
                    If .Detail.Mode = 1 Then
                        ' Unflagged factors are pinned to index 0 and flagged ones start at level
                        ' 1. The nested loops therefore visit exactly the grid cells of this
                        ' group's factor combination.
                        For p = 1 To MultiData.FactorCount
                            If .Flags(p) = 0 Then
                                MultiData.X(p).LoopStart = 0
                            Else
                                MultiData.X(p).LoopStart = 1
                            End If
                        Next
                        Dim sRLM As Double = Sqrt(.Detail.CellProduct / ConstantTable2.ConstantKeyValue(8) / .Detail.ObsCount) * .Detail.StepSize
                        Dim Comp(MultiData.FactorCount) As Integer
                        ' Each upper bound is Flags(p) * ColValue, which gives 0 To 0 for an
                        ' unflagged factor and 1 To ColValue for a flagged one.
                        For Ith1 = MultiData.X(1).LoopStart To .Flags(1) * MultiData.X(1).ColValue
                            Comp(1) = Ith1
                            For Ith2 = MultiData.X(2).LoopStart To .Flags(2) * MultiData.X(2).ColValue
                                Comp(2) = Ith2
                                For Ith3 = MultiData.X(3).LoopStart To .Flags(3) * MultiData.X(3).ColValue
                                    Comp(3) = Ith3
                                    For Ith4 = MultiData.X(4).LoopStart To .Flags(4) * MultiData.X(4).ColValue
                                        Comp(4) = Ith4
                                        For Ith5 = MultiData.X(5).LoopStart To .Flags(5) * MultiData.X(5).ColValue
                                            Comp(5) = Ith5
                                            For Ith6 = MultiData.X(6).LoopStart To .Flags(6) * MultiData.X(6).ColValue
                                                Comp(6) = Ith6
                                                ' flg counts the components at level 2. Levels 0 and
                                                ' 1 leave it unchanged, and any level above 2 sets
                                                ' it to -1 and ends the scan.
                                                Dim flg As Integer = 0
                                                For p = 1 To MultiData.FactorCount
                                                    Select Case Comp(p)
                                                        Case 0, 1
                                                        Case 2
                                                            flg += 1
                                                        Case Else
                                                            flg = -1
                                                            If flg <> 0 Then Exit For
                                                    End Select
                                                Next
                                                ' Cells that use only levels 0-2 get ±sRLM, with the
                                                ' sign set by how many level-2 entries they have.
                                                ' (1,1) and (2,2) get -sRLM, (1,2) gets +sRLM and
                                                ' (3,1) gets 0.
                                                If flg > -1 Then
                                                    If flg Mod 2 = 0 Then
                                                        MultiData.EffectGrid(Ith1, Ith2, Ith3, Ith4, Ith5, Ith6) = -sRLM
                                                    Else
                                                        MultiData.EffectGrid(Ith1, Ith2, Ith3, Ith4, Ith5, Ith6) = sRLM
                                                    End If
                                                Else
                                                    MultiData.EffectGrid(Ith1, Ith2, Ith3, Ith4, Ith5, Ith6) = 0.0#
                                                End If
                                            Next
                                        Next
                                    Next
                                Next
                            Next
                        Next
                    End If
                End With
            Next

            Dim Ith0X As Integer
            Dim p0X As Integer

            ' RV_ records the level of each of the six factors for every row group and cell. Rows
            ' enumerate factors 1-3 and cells enumerate factors 4-6, with factors 3 and 6 varying
            ' fastest.
            Dim RV_(MultiData.GroupCount, MultiData.CellCount, MultiData.FactorCount) As Integer
            grp = 0
            ' Loops start at ColIndex. A factor with ColIndex 1, as BuildContrastMatrix sets for
            ' an active factor 4, runs through levels 1 to ColValue, while ColIndex 0 with
            ' ColValue 0 yields the single level 0.
            For p0X = MultiData.X(1).ColIndex To MultiData.X(1).ColValue
                For p1 = MultiData.X(2).ColIndex To MultiData.X(2).ColValue
                    For p2 = MultiData.X(3).ColIndex To MultiData.X(3).ColValue
                        grp += 1
                        p3 = 0
                        For p4 = MultiData.X(4).ColIndex To MultiData.X(4).ColValue
                            For p5 = MultiData.X(5).ColIndex To MultiData.X(5).ColValue
                                For p6 = MultiData.X(6).ColIndex To MultiData.X(6).ColValue
                                    p3 += 1
                                    RV_(grp, p3, 1) = p0X
                                    RV_(grp, p3, 2) = p1
                                    RV_(grp, p3, 3) = p2
                                    RV_(grp, p3, 4) = p4
                                    RV_(grp, p3, 5) = p5
                                    RV_(grp, p3, 6) = p6
                                Next
                            Next
                        Next
                    Next
                Next
            Next
            ' A cell mean sums EffectGrid over every subset of the cell's levels, since each
            ' factor's index is either 0 or its level. With two active factors at levels (2,1),
            ' the terms on those axes are (0,0), (2,0), (0,1) and (2,1).
            For Ith0X = 1 To MultiData.GroupCount
                For th = 1 To MultiData.CellCount
                    Dim Sub1AOV As Double = 0.0#
                    For p0X = 0 To MultiData.X(1).ColIndex
                        Ith0 = p0X * RV_(Ith0X, th, 1)
                        For p1 = 0 To MultiData.X(2).ColIndex
                            Ith1 = p1 * RV_(Ith0X, th, 2)
                            For p2 = 0 To MultiData.X(3).ColIndex
                                Ith2 = p2 * RV_(Ith0X, th, 3)
                                For p4 = 0 To MultiData.X(4).ColIndex
                                    Ith4 = p4 * RV_(Ith0X, th, 4)
                                    For p5 = 0 To MultiData.X(5).ColIndex
                                        Ith5 = p5 * RV_(Ith0X, th, 5)
                                        For p6 = 0 To MultiData.X(6).ColIndex
                                            Ith6 = p6 * RV_(Ith0X, th, 6)
                                            Sub1AOV += MultiData.EffectGrid(Ith0, Ith1, Ith2, Ith4, Ith5, Ith6)
                                        Next
                                    Next
                                Next
                            Next
                        Next
                    Next
                    MultiData.CellMeans(Ith0X, th) = Sub1AOV
                Next
            Next
        End If

        'Row labels from the first three factors
        MultiData.RowLabelCount = 1
        ' Multiplies only the level counts above 1, so the count matches the number of labels
        ' generated below and stays 1 when no factor qualifies.
        For p = 1 To 3
            If MultiData.X(p).ColValue > 1 Then MultiData.RowLabelCount *= MultiData.X(p).ColValue
        Next
        ReDim MultiData.RowLabels(MultiData.RowLabelCount)
        ' Counts below 1 are raised to 1 so that each loop runs once and a single-level factor
        ' adds nothing to the label.
        Dim Lv1 As Integer = MultiData.X(1).ColValue
        If Lv1 < 1 Then Lv1 = 1
        Dim Lv2 As Integer = MultiData.X(2).ColValue
        If Lv2 < 1 Then Lv2 = 1
        Dim Lv3 As Integer = MultiData.X(3).ColValue
        If Lv3 < 1 Then Lv3 = 1

        Dim pfx1, pfx2, pfx3 As String
        ' Each label part is a factor label's first character plus the level number. Factors
        ' labelled Dose (3 levels) and Arm (2 levels) with a single-level third factor give D1A1,
        ' D1A2, D2A1, and so on.
        If Lv1 > 1 Then pfx1 = Left$(MultiData.X(1).ColLabel, 1) Else pfx1 = ""
        If Lv2 > 1 Then pfx2 = Left$(MultiData.X(2).ColLabel, 1) Else pfx2 = ""
        If Lv3 > 1 Then pfx3 = Left$(MultiData.X(3).ColLabel, 1) Else pfx3 = ""
        Dim cnt As Integer = 0
        ' Trim turns the integer level into unpadded text; factor 3 varies fastest, in the same
        ' nesting order as the RV_ rows.
        For p0 = 1 To Lv1
            Dim ss As String
            If Lv1 > 1 Then
                ss = Trim(p0)
            Else
                ss = ""
            End If
            For p1 = 1 To Lv2
                Dim pss As String
                If Lv2 > 1 Then
                    pss = Trim(p1)
                Else
                    pss = ""
                End If
                For p2 = 1 To Lv3
                    Dim tss As String
                    If Lv3 > 1 Then
                        tss = Trim(p2)
                    Else
                        tss = ""
                    End If
                    cnt += 1
                    MultiData.RowLabels(cnt) = pfx1 + ss + pfx2 + pss + pfx3 + tss
                Next
            Next
        Next

        'Column labels from the remaining factors
        MultiData.ColumnLabelCount = 1
        ' Column labels follow the row-label scheme for factors 4 to 6, in the same nesting order
        ' as the cells of RV_.
        For p = 4 To MultiData.FactorCount
            If MultiData.X(p).ColValue > 1 Then MultiData.ColumnLabelCount *= MultiData.X(p).ColValue
        Next
        ReDim MultiData.ColumnLabels(MultiData.ColumnLabelCount)
        Lv1 = MultiData.X(4).ColValue
        If Lv1 < 1 Then Lv1 = 1
        Lv2 = MultiData.X(5).ColValue
        If Lv2 < 1 Then Lv2 = 1
        Lv3 = MultiData.X(6).ColValue
        If Lv3 < 1 Then Lv3 = 1
        If Lv1 > 1 Then pfx1 = Left$(MultiData.X(4).ColLabel, 1) Else pfx1 = ""
        If Lv2 > 1 Then pfx2 = Left$(MultiData.X(5).ColLabel, 1) Else pfx2 = ""
        If Lv3 > 1 Then pfx3 = Left$(MultiData.X(6).ColLabel, 1) Else pfx3 = ""
        cnt = 0
        For p0 = 1 To Lv1
            Dim ss As String
            If Lv1 > 1 Then
                ss = Trim(p0)
            Else
                ss = ""
            End If
            For p1 = 1 To Lv2
                Dim pss As String
                If Lv2 > 1 Then
                    pss = Trim(p1)
                Else
                    pss = ""
                End If
                For p2 = 1 To Lv3
                    Dim tss As String
                    If Lv3 > 1 Then
                        tss = Trim(p2)
                    Else
                        tss = ""
                    End If
                    cnt += 1
                    MultiData.ColumnLabels(cnt) = pfx1 + ss + pfx2 + pss + pfx3 + tss
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' A factor 4 with fewer than 2 levels is switched off (ColValue 0, ColIndex 0). Otherwise its
    ''' level count multiplies CellCount, TimeFactors rises by one, ColIndex becomes 1 and a
    ''' (levels-1) by levels contrast matrix is built.
    ''' </summary>
    Private Sub BuildContrastMatrix(ByRef MultiData As SampleSizeCalc.PowerWorkspace)
        Dim i, j As Integer
        Dim vsm As Double
        With MultiData.X(4)
            If .ColValue < 2 Then .ColValue = 0
            .ColIndex = 0
            If .ColValue > 0 Then
                MultiData.CellCount *= .ColValue
                MultiData.TimeFactors += 1
                .ColIndex = 1
                .MatrixCols = .ColValue
                .MatrixRows = .ColValue - 1
                ' The matrix is used from index 1; row 0, column 0 and the cells left of each
                ' diagonal stay 0 from the ReDim.
                ReDim .Matrix(.MatrixRows, .MatrixCols)
                ' Normalized contrast rows
                For i = 1 To .MatrixRows
                    vsm = 0.0#
                    ' Row i has -(MatrixCols - i) on the diagonal and 1 in each later column, so
                    ' every row sums to zero. With 3 levels the rows are (-2,1,1) and (0,-1,1).
                    For j = i To .MatrixCols
                        If i = j Then
                            .Matrix(i, j) = -(.MatrixCols - j)
                        Else
                            .Matrix(i, j) = 1.0#
                        End If
                        vsm += .Matrix(i, j) * .Matrix(i, j)
                    Next
                    ' Each row is divided by its length, giving (-2,1,1)/√6 and (0,-1,1)/√2. The
                    ' rows are mutually orthogonal, because an earlier row is 1 wherever a later
                    ' row is nonzero and the later row sums to zero.
                    vsm = Sqrt(Abs(vsm))
                    For j = i To .MatrixCols
                        .Matrix(i, j) /= vsm
                    Next
                Next
            Else
                ' An inactive factor gets the 1 by 1 matrix holding 1.
                .MatrixCols = 1
                .MatrixRows = 1
                ReDim .Matrix(.MatrixRows, .MatrixCols)
                .Matrix(1, 1) = 1.0#
            End If
        End With
    End Sub


    ''' <summary>
    ''' Builds one group's contrast coefficients and their spread from panel inputs, but only for a
    ''' single-factor group (ObsCount 1, so Mode 1) when SkipMode is 0. multiAnalysis sends only
    ''' groups whose flagged factor has more than one level, so LevelCount is then at least 2. An
    ''' error ends the call early without marking the group resolved.
    ''' </summary>
    Private Sub LoadContrast(ByVal Th As Integer, ByVal AlPh As Double, ByVal SDsp As Double _
                    , ByRef PanelObj() As PassStructures.PanelObjType, ByRef GroupItem As SampleSizeCalc.PanelState _
                    , ByRef SkipMode As Integer, ByRef ErrMsg As String)

        GroupItem.Detail.Alpha = AlPh
        GroupItem.Scale = SDsp
        ' Contrast holds one coefficient per level in 1..LevelCount, with their sum, and later
        ' their mean, in element 0.
        GroupItem.LevelCount = GroupItem.Detail.CellProduct
        If GroupItem.Detail.ObsCount = 1 Then GroupItem.Detail.Mode = 1 Else GroupItem.Detail.Mode = 0
        If SkipMode = 0 AndAlso GroupItem.Detail.Mode = 1 Then
            ' PanelObj(2) picks the source: 0 for typed coefficients, 1 for evenly spaced values
            ' from a start to an end, 2 for a start and a fixed step. Any other value leaves every
            ' coefficient at 0, so StepSize ends at 0 before the threshold check.
            GroupItem.ObjCount = PanelObj(2).ValueArray(0)
            ReDim GroupItem.Contrast(GroupItem.LevelCount)
            Select Case GroupItem.ObjCount
                Case 0
                    GroupItem.ContrastText = PanelObj(6).ValueArray(0)
                    ' The text is trimmed and upper-cased, then split into words, and u counts the
                    ' words found; at least two are required.
                    Dim ContCoef As String = UCase(Trim(PanelObj(6).ValueArray(0)))
                    Dim Ctrs() As String
                    Dim u As Integer = DelimitedTextParser.ParseWordsInString(ContCoef, Ctrs)
                    If u < 2 Then
                        ErrMsg = "The contrast '" & ContCoef & "' is too short. Aborting."
                        Exit Sub
                    End If
                    GroupItem.Contrast(0) = 0.0#
                    ' Words beyond LevelCount are ignored, and missing levels repeat the last
                    ' coefficient given. For example, '1 -1' over 4 levels gives 1, -1, -1, -1
                    ' with sum -2.
                    For I = 1 To GroupItem.LevelCount
                        If I <= u Then
                            Dim numErr As Integer
                            NumericHelpers.GetNumberOrDefault(Ctrs(I), GroupItem.Contrast(I), numErr)
                            If numErr <> 0 Then
                                ErrMsg = "The contrast '" & ContCoef & "' is not numeric. Aborting."
                                Exit Sub
                            End If
                        Else
                            GroupItem.Contrast(I) = GroupItem.Contrast(u)
                        End If
                        GroupItem.Contrast(0) += GroupItem.Contrast(I)
                    Next
                Case 1
                    Dim Npoly As Double
                    Npoly = PanelObj(ConstantTable2.ConstantHashValue(146)).ValueArray(0)
                    Dim Nend As Double = PanelObj(ConstantTable2.ConstantHashValue(248)).ValueArray(0)
                    GroupItem.ContrastText = "" & PanelObj(ConstantTable2.ConstantHashValue(146)).ValueArray(0) & " " & PanelObj(ConstantTable2.ConstantHashValue(248)).ValueArray(0)
                    ' The spacing makes the last level reach the end value: start 0 and end 3 over
                    ' 4 levels give an increment of 1 and coefficients 0, 1, 2, 3.
                    Dim Increment As Double = (Nend - Npoly) / (GroupItem.LevelCount - 1)
                    GroupItem.Contrast(0) = Npoly
                    GroupItem.Contrast(1) = Npoly
                    ' tempVar keeps the untruncated running value, so truncation does not build up
                    ' from level to level. Contrast(0) starts at Npoly because level 1 holds the
                    ' start value.
                    Dim tempVar As Double = Npoly
                    For l = 2 To GroupItem.LevelCount
                        tempVar += Increment
                        GroupItem.Contrast(l) = NumericHelpers.TruncateToDecimals(tempVar, 4)
                        GroupItem.Contrast(0) += GroupItem.Contrast(l)
                    Next
                Case 2
                    Dim Npoly As Double
                    Npoly = PanelObj(ConstantTable2.ConstantHashValue(251)).ValueArray(0)
                    Dim Nstep As Double = PanelObj(ConstantTable2.ConstantHashValue(214)).ValueArray(0)
                    GroupItem.ContrastText = "" & PanelObj(ConstantTable2.ConstantHashValue(251)).ValueArray(0) & " " & PanelObj(ConstantTable2.ConstantHashValue(214)).ValueArray(0)
                    ' A zero step would make every coefficient equal, with zero spread, so it is
                    ' rejected before any filling.
                    If Nstep = 0.0# Then
                        ErrMsg = "Capacity of polynomial set redefined to constant. { Aborting. } End Sub"
                        Exit Sub
                    End If
                    GroupItem.Contrast(0) = Npoly
                    GroupItem.Contrast(1) = Npoly
                    ' Npoly accumulates the step without truncation; start 1 and step 0.5 over 3
                    ' levels give 1, 1.5, 2.
                    For Ith2 = 2 To GroupItem.LevelCount
                        Npoly += Nstep
                        GroupItem.Contrast(Ith2) = NumericHelpers.TruncateToDecimals(Npoly, 4)
                        GroupItem.Contrast(0) += GroupItem.Contrast(Ith2)
                    Next Ith2
            End Select
            GroupItem.Contrast(0) = GroupItem.Contrast(0) / GroupItem.LevelCount
            GroupItem.Detail.StepSize = 0
            Dim delta As Double

            ' StepSize becomes the root mean square deviation from the mean, dividing by
            ' LevelCount. For 0,1,2,3 (mean 1.5) the squared deviations total 5, so StepSize =
            ' √(5/4) ≈ 1.118.
            For p = 1 To GroupItem.LevelCount
                delta = GroupItem.Contrast(p) - GroupItem.Contrast(0)
                GroupItem.Detail.StepSize += delta * delta
            Next
            GroupItem.Detail.StepSize = Sqrt(Abs(GroupItem.Detail.StepSize / GroupItem.LevelCount))
            GroupItem.Detail.AbsValue = GroupItem.Detail.StepSize
            ' Direction keeps the contrast source. Sign 1 makes multiAnalysis treat the group as
            ' resolved and copy AbsValue into StepSize.
            GroupItem.Detail.Direction = GroupItem.ObjCount
            GroupItem.Detail.Sign = 1
            ' Coefficients whose spread falls below ConstantKeyValue(40) are rejected; the group
            ' is already marked resolved when this error is set.
            If GroupItem.Detail.StepSize < ConstantTable2.ConstantKeyValue(40) Then
                ErrMsg = "Expected Standard Error (SD) is too small. Aborting."
            End If
        End If
    End Sub
End Module
