''' <summary>
''' Turns a block of means read from a spreadsheet into a four-factor table of cell values, marginal
''' means and deviations from the grand mean, and separately offers a range-scaling helper for a
''' single vector. BuildModelMatrix runs in a fixed order: read the sheet into Matrix_Renamed,
''' spread each cell into Mean and Cnt, turn the sums into averages, subtract the grand mean, then
''' call AdjustTermMeans once per term. The column layout crosses terms 1 and 2, and the row layout
''' crosses terms 3 and 4. Both use the same index formulas as BuildComboMeans, so the two stay
''' aligned.
''' </summary>
Module ModelMatrixBuilder

    Public Sub NormalizeValues(ByRef NRowFilt As Integer, ByRef C() As Double, ByRef CN As Double, ByRef D() As Double)

        ' *************************************************************
        ' *****  SCALE VALUES BY THEIR RANGE AND CENTER ON THE MEAN  **
        ' *************************************************************
        If NRowFilt >= 1 Then

            Dim m As Integer
            ' Arrays are 1-based here, so slot 0 of D is allocated but never written. When
            ' NRowFilt is below 1, the whole block is skipped and neither D nor CN changes.
            ReDim D(NRowFilt)
            ' The scan starts from table constants rather than from C(1), so the extremes found
            ' are taken over the data and these two starting values.
            Dim MinC As Double = ConstantTable2.ConstantKeyValue(207)
            Dim MaxC As Double = ConstantTable2.ConstantKeyValue(9)
            Dim SumD As Double

            For m = 1 To NRowFilt
                If MinC > C(m) Then
                    MinC = C(m)
                End If
                If MaxC < C(m) Then
                    MaxC = C(m)
                End If
            Next m

            ' When every value is equal, the range is zero and dividing by it would fail. CN is
            ' reported as 0 and every D is 0 instead.
            If MaxC = MinC Then
                CN = 0
                For m = 1 To NRowFilt
                    D(m) = 0
                Next m
                Return
            End If

            CN = MaxC - MinC

            SumD = 0
            For m = 1 To NRowFilt
                ' Dividing by the range and then subtracting the mean of the quotients gives (C(m)
                ' - mean C) / range. Example: C = 2, 4, 6 with MinC 2 and MaxC 6 gives CN 4 and
                ' quotients 0.5, 1, 1.5. Their mean is 1, so D = -0.5, 0, 0.5.
                D(m) = C(m) / CN
                SumD += D(m)
            Next m

            Dim MeanD As Double = SumD / NRowFilt
            For m = 1 To NRowFilt
                D(m) = D(m) - MeanD
            Next m

        End If

    End Sub

    Public Sub BuildModelMatrix(ByRef MxM As MixedModelTypes.MxM_Type, ByRef Sheet As PASS_2025.SpreadsheetFrm)

        Dim NumCols As Integer
        Dim Cell As SpreadFormats.ValueType
        Dim VarNos() As Integer = Nothing
        Dim Col, Row As Integer
        Dim Value As Double
        Dim L1, L2, L3, L4 As Integer
        Dim t As Integer

        With MxM.Mdl

            ' *************************************************************
            ' *****  READ THE MEANS FROM THE SHEET  ***********************
            ' *************************************************************
            PageRangeParser.ParseRanges(0, .MeansIn, NumCols, VarNos, Sheet)
            ' Each mean column parsed from the sheet must map to one design column; otherwise the
            ' cell index below would read the wrong data or run past VarNos.
            If NumCols <> .NumCols Then
                Err.Description = "The number of mean columns does not match the design."
                Err.Raise(ConstantTable2.ConstantHashValue(766))
            End If

            ' Index 0 in both dimensions is allocated but left at zero, so real data starts at (1,
            ' 1).
            ReDim .Matrix_Renamed(.NumCols, .NumRows)
            Cell.InternalType = 0
            .Matrix_Renamed(0, 0) = 0
            For Row = 1 To .NumRows
                Cell.Row = Row
                For Col = 1 To .NumCols
                    Cell.VarNo = VarNos(Col)
                    Value = CDbl(SpreadsheetNative.GetValue(Cell, Sheet))
                    ' A cell equal to the same table constant that seeds MaxC in NormalizeValues
                    ' is stored as 0.
                    If Value = ConstantTable2.ConstantKeyValue(9) Then
                        Value = 0
                    End If
                    .Matrix_Renamed(Col, Row) = Value
                Next Col
            Next Row

            ' *************************************************************
            ' *****  CELL AND MARGINAL SUMS AND COUNTS  *******************
            ' *************************************************************
            ReDim .Mean(.Term(1).NumLevels, .Term(2).NumLevels, .Term(3).NumLevels, .Term(4).NumLevels)
            ReDim .Cnt(.Term(1).NumLevels, .Term(2).NumLevels, .Term(3).NumLevels, .Term(4).NumLevels)

            For L1 = 1 To .Term(1).NumLevels
                For L2 = 1 To .Term(2).NumLevels
                    ' Columns run through term 2 fastest within term 1. Example: with 3 levels of
                    ' term 2, L1 = 2 and L2 = 1 give column 4. Rows use the same pattern for terms
                    ' 3 and 4.
                    Col = L2 + (L1 - 1) * .Term(2).NumLevels
                    For L3 = 1 To .Term(3).NumLevels
                        For L4 = 1 To .Term(4).NumLevels
                            Row = L4 + (L3 - 1) * .Term(4).NumLevels

                            .Mean(L1, L2, L3, L4) = .Matrix_Renamed(Col, Row)
                            ' Each cell value is added to all fifteen entries where one or more of
                            ' its indices are replaced by 0. This includes the grand total at
                            ' (0,0,0,0), so every margin collects the cells that share its nonzero
                            ' indices.
                            .Mean(0, 0, 0, 0) = .Mean(0, 0, 0, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, 0, 0, 0) = .Mean(L1, 0, 0, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(0, L2, 0, 0) = .Mean(0, L2, 0, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(0, 0, L3, 0) = .Mean(0, 0, L3, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(0, 0, 0, L4) = .Mean(0, 0, 0, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, L2, 0, 0) = .Mean(L1, L2, 0, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, 0, L3, 0) = .Mean(L1, 0, L3, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, 0, 0, L4) = .Mean(L1, 0, 0, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(0, L2, L3, 0) = .Mean(0, L2, L3, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(0, L2, 0, L4) = .Mean(0, L2, 0, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(0, 0, L3, L4) = .Mean(0, 0, L3, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, L2, L3, 0) = .Mean(L1, L2, L3, 0) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, L2, 0, L4) = .Mean(L1, L2, 0, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(L1, 0, L3, L4) = .Mean(L1, 0, L3, L4) + .Mean(L1, L2, L3, L4)
                            .Mean(0, L2, L3, L4) = .Mean(0, L2, L3, L4) + .Mean(L1, L2, L3, L4)

                            ' Cnt is never incremented for full cells, which have all four indices
                            ' nonzero. Those cells stay single values, and the averaging step
                            ' skips them by its index test.
                            .Cnt(0, 0, 0, 0) = .Cnt(0, 0, 0, 0) + 1
                            .Cnt(L1, 0, 0, 0) = .Cnt(L1, 0, 0, 0) + 1
                            .Cnt(0, L2, 0, 0) = .Cnt(0, L2, 0, 0) + 1
                            .Cnt(0, 0, L3, 0) = .Cnt(0, 0, L3, 0) + 1
                            .Cnt(0, 0, 0, L4) = .Cnt(0, 0, 0, L4) + 1
                            .Cnt(L1, L2, 0, 0) = .Cnt(L1, L2, 0, 0) + 1
                            .Cnt(L1, 0, L3, 0) = .Cnt(L1, 0, L3, 0) + 1
                            .Cnt(L1, 0, 0, L4) = .Cnt(L1, 0, 0, L4) + 1
                            .Cnt(0, L2, L3, 0) = .Cnt(0, L2, L3, 0) + 1
                            .Cnt(0, L2, 0, L4) = .Cnt(0, L2, 0, L4) + 1
                            .Cnt(0, 0, L3, L4) = .Cnt(0, 0, L3, L4) + 1
                            .Cnt(L1, L2, L3, 0) = .Cnt(L1, L2, L3, 0) + 1
                            .Cnt(L1, L2, 0, L4) = .Cnt(L1, L2, 0, L4) + 1
                            .Cnt(L1, 0, L3, L4) = .Cnt(L1, 0, L3, L4) + 1
                            .Cnt(0, L2, L3, L4) = .Cnt(0, L2, L3, L4) + 1
                        Next L4
                    Next L3
                Next L2
            Next L1

            ' *************************************************************
            ' *****  MARGINAL MEANS  **************************************
            ' *************************************************************
            For L1 = 0 To .Term(1).NumLevels
                For L2 = 0 To .Term(2).NumLevels
                    For L3 = 0 To .Term(3).NumLevels
                        For L4 = 0 To .Term(4).NumLevels
                            ' Only margins with a nonzero count are divided, so a margin with no
                            ' cells stays 0 instead of dividing by zero. Example: levels 2, 2, 1,
                            ' 1 with cell values 1, 2, 3, 4 give a grand mean of 10/4 = 2.5 and
                            ' Mean(1,0,0,0) = (1+2)/2 = 1.5.
                            If (L1 = 0 Or L2 = 0 Or L3 = 0 Or L4 = 0) AndAlso .Cnt(L1, L2, L3, L4) > 0 Then
                                .Mean(L1, L2, L3, L4) = .Mean(L1, L2, L3, L4) / .Cnt(L1, L2, L3, L4)
                            End If
                        Next L4
                    Next L3
                Next L2
            Next L1

            ' *************************************************************
            ' *****  DEVIATIONS FROM THE GRAND MEAN  **********************
            ' *************************************************************
            .BaselineMean = .Mean(0, 0, 0, 0)
            For L1 = 0 To .Term(1).NumLevels
                For L2 = 0 To .Term(2).NumLevels
                    For L3 = 0 To .Term(3).NumLevels
                        For L4 = 0 To .Term(4).NumLevels
                            If L1 + L2 + L3 + L4 > 0 Then
                                .Mean(L1, L2, L3, L4) = .Mean(L1, L2, L3, L4) - .BaselineMean
                            End If
                        Next L4
                    Next L3
                Next L2
            Next L1

        End With

        ' AdjustTermMeans reads the deviations above, so it must run last.
        For t = 1 To 15
            MeanEffectAdjuster.AdjustTermMeans(t, MxM)
        Next t

    End Sub

End Module
