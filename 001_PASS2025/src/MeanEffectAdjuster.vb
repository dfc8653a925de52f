''' <summary>
''' Rewrites stored cell means so that each cell involving two or more factors loses the mean of
''' each lower-order term it contains, and records level labels and a normalized copy of each term's
''' means. AdjustTermMeans handles one term at a time, chosen by TermPtr: 1 to 4 are single factors,
''' 5 to 10 pairs, 11 to 14 triples and 15 all four factors, whose factor numbers come from the
''' term's Factor array. For each term with more than one level it reads the term's cells out of
''' Mdl.Mean and passes them to ModelMatrixBuilder.NormalizeValues. For terms below the four-way
''' one, it then subtracts each level's cell from every higher-order cell that shares that level.
''' The subtraction changes Mdl.Mean in place, so the order in which callers pass terms decides what
''' later terms read.
''' </summary>
Module MeanEffectAdjuster

    ''' <summary>
    ''' Mdl.Mean is indexed by four factor positions, and index 0 in a position leaves that factor
    ''' out of the cell. A term with one level or fewer is left untouched. Every branch rebuilds the
    ''' term's Lab array, so labels from an earlier call are discarded.
    ''' </summary>
    Public Sub AdjustTermMeans(ByRef TermPtr As Integer, ByRef MxModel As MixedModelTypes.MxM_Type)
        Dim lev4 As Object
        Dim i1, i2, i3, i4 As Integer
        Dim Means() As Double
        Dim m, n, r, k, x As Integer
        Dim NL1, NL2, NL3, NL4 As Integer
        Dim Idx() As Integer
        Dim F1, F2, F3, F4 As Integer
        Dim Sel() As Integer

        Select Case TermPtr
            ' Single-factor term: the term number is also the factor position, so F1 = TermPtr
            ' indexes both Idx and Sel.
            Case 1 To 4
                With MxModel.Mdl.Term(TermPtr)
                    If .NumLevels > 1 Then
                        F1 = TermPtr
                        ' The Lab and Means arrays are used from index 1, and slot 0 stays empty.
                        ' Idx and Sel are used from index 1 to 4, one slot per factor position.
                        .Lab = New String(.NumLevels) {}
                        Means = New Double(.NumLevels) {}
                        Idx = New Integer(4) {}
                        For n = 1 To .NumLevels
                            .Lab(n) = CStr(n)
                            Idx(TermPtr) = n
                            ' Only this term's position is set; the other three stay 0 from the
                            ' fresh allocation, so the read gets the term's own marginal cell, for
                            ' example Mean(2,0,0,0) for factor 1 at level 2.
                            Means(n) = MxModel.Mdl.Mean(Idx(1), Idx(2), Idx(3), Idx(4))
                        Next n
                        ' Means is a copy taken before any subtraction below, so the values handed
                        ' to NormalizeValues are the stored cells as they were on entry.
                        ModelMatrixBuilder.NormalizeValues(.NumLevels, Means, .DDiff(1), .Pattern)
                        Sel = New Integer(4) {}
                        NL1 = MxModel.Mdl.Term(1).NumLevels
                        NL2 = MxModel.Mdl.Term(2).NumLevels
                        NL3 = MxModel.Mdl.Term(3).NumLevels
                        NL4 = MxModel.Mdl.Term(4).NumLevels
                        ' A factor with a single level is treated like an absent one, so the loops
                        ' below only visit its 0 index. Otherwise the loops run 0 to NumLevels,
                        ' covering both "factor left out" and every level.
                        If NL1 = 1 Then NL1 = 0
                        If NL2 = 1 Then NL2 = 0
                        If NL3 = 1 Then NL3 = 0
                        If NL4 = 1 Then NL4 = 0
                        For n = 1 To .NumLevels
                            Sel(F1) = n
                            For i1 = 0 To NL1
                                Idx(1) = i1
                                For i2 = 0 To NL2
                                    Idx(2) = i2
                                    For i3 = 0 To NL3
                                        Idx(3) = i3
                                        For i4 = 0 To NL4
                                            Idx(4) = i4
                                            ' In VB a True comparison converts to -1, so the sum
                                            ' is minus the count of nonzero indices and Abs gives
                                            ' that count. With > 1, only interaction cells
                                            ' qualify. Example: factor 1 has 3 levels, factor 2
                                            ' has 2 and the others have 1. For n = 2, cells
                                            ' (2,1,0,0) and (2,2,0,0) each lose Mean(2,0,0,0).
                                            If Sel(F1) = Idx(F1) AndAlso Math.Abs((i1 > 0) + (i2 > 0) + (i3 > 0) + (i4 > 0)) > 1 Then
                                                ' The cell subtracted, Mean(Sel), has exactly one
                                                ' nonzero index and so never meets the test. It
                                                ' therefore keeps its value while it is being
                                                ' subtracted from the others.
                                                MxModel.Mdl.Mean(i1, i2, i3, i4) = MxModel.Mdl.Mean(i1, i2, i3, i4) - MxModel.Mdl.Mean(Sel(1), Sel(2), Sel(3), Sel(4))
                                            End If
                                        Next i4
                                    Next i3
                                Next i2
                            Next i1
                        Next n
                    End If
                End With

            ' Two-way term: the levels of Factor(1) and Factor(2) are walked with the first factor
            ' outermost, numbering the cells x = 1, 2, … in that order.
            Case 5 To 10
                With MxModel.Mdl.Term(TermPtr)
                    If .NumLevels > 1 Then
                        Means = New Double(.NumLevels) {}
                        Idx = New Integer(4) {}
                        Sel = New Integer(4) {}
                        .Lab = New String(.NumLevels) {}
                        F1 = .Factor(1)
                        F2 = .Factor(2)
                        x = 0
                        For m = 1 To MxModel.Mdl.Term(F1).NumLevels
                            For r = 1 To MxModel.Mdl.Term(F2).NumLevels
                                x = x + 1
                                ' Labels join the level numbers with no separator, so level 2 of
                                ' the first factor and level 3 of the second give "23".
                                .Lab(x) = m & "" & r
                                Idx(F1) = m
                                Idx(F2) = r
                                ' x runs up to the product of the two factors' level counts, so
                                ' the term's NumLevels must be at least that product or Means and
                                ' Lab are indexed past their end.
                                Means(x) = MxModel.Mdl.Mean(Idx(1), Idx(2), Idx(3), Idx(4))
                            Next r
                        Next m
                        ModelMatrixBuilder.NormalizeValues(.NumLevels, Means, .DDiff(1), .Pattern)
                        Sel = New Integer(4) {}
                        NL1 = MxModel.Mdl.Term(1).NumLevels
                        NL2 = MxModel.Mdl.Term(2).NumLevels
                        NL3 = MxModel.Mdl.Term(3).NumLevels
                        NL4 = MxModel.Mdl.Term(4).NumLevels
                        If NL1 = 1 Then NL1 = 0
                        If NL2 = 1 Then NL2 = 0
                        If NL3 = 1 Then NL3 = 0
                        If NL4 = 1 Then NL4 = 0
                        For m = 1 To MxModel.Mdl.Term(F1).NumLevels
                            Sel(F1) = m
                            For r = 1 To MxModel.Mdl.Term(F2).NumLevels
                                Sel(F2) = r
                                For i1 = 0 To NL1
                                    Idx(1) = i1
                                    For i2 = 0 To NL2
                                        Idx(2) = i2
                                        For i3 = 0 To NL3
                                            Idx(3) = i3
                                            For i4 = 0 To NL4
                                                Idx(4) = i4
                                                ' The cell must match both selected levels and
                                                ' involve more than two factors. Each three- or
                                                ' four-factor cell loses the pair cell, which has
                                                ' exactly two nonzero indices and so stays unchanged
                                                ' during its own loop.
                                                If Sel(F1) = Idx(F1) And Sel(F2) = Idx(F2) AndAlso Math.Abs((i1 > 0) + (i2 > 0) + (i3 > 0) + (i4 > 0)) > 2 Then
                                                    MxModel.Mdl.Mean(i1, i2, i3, i4) = MxModel.Mdl.Mean(i1, i2, i3, i4) - MxModel.Mdl.Mean(Sel(1), Sel(2), Sel(3), Sel(4))
                                                End If
                                            Next i4
                                        Next i3
                                    Next i2
                                Next i1
                            Next r
                        Next m
                    End If
                End With

            ' Three-way term: same pattern as the pair case with a third factor, with labels such
            ' as "121" and means ordered with Factor(1) outermost.
            Case 11 To 14
                With MxModel.Mdl.Term(TermPtr)
                    If .NumLevels > 1 Then
                        Means = New Double(.NumLevels) {}
                        Idx = New Integer(4) {}
                        Sel = New Integer(4) {}
                        .Lab = New String(.NumLevels) {}
                        F1 = .Factor(1)
                        F2 = .Factor(2)
                        F3 = .Factor(3)
                        x = 0
                        For m = 1 To MxModel.Mdl.Term(F1).NumLevels
                            For r = 1 To MxModel.Mdl.Term(F2).NumLevels
                                For k = 1 To MxModel.Mdl.Term(F3).NumLevels
                                    x = x + 1
                                    .Lab(x) = m & "" & r & "" & k
                                    Idx(F1) = m
                                    Idx(F2) = r
                                    Idx(F3) = k
                                    Means(x) = MxModel.Mdl.Mean(Idx(1), Idx(2), Idx(3), Idx(4))
                                Next k
                            Next r
                        Next m
                        ModelMatrixBuilder.NormalizeValues(.NumLevels, Means, .DDiff(1), .Pattern)
                        Sel = New Integer(4) {}
                        NL1 = MxModel.Mdl.Term(1).NumLevels
                        NL2 = MxModel.Mdl.Term(2).NumLevels
                        NL3 = MxModel.Mdl.Term(3).NumLevels
                        NL4 = MxModel.Mdl.Term(4).NumLevels
                        If NL1 = 1 Then NL1 = 0
                        If NL2 = 1 Then NL2 = 0
                        If NL3 = 1 Then NL3 = 0
                        If NL4 = 1 Then NL4 = 0
                        For m = 1 To MxModel.Mdl.Term(F1).NumLevels
                            Sel(F1) = m
                            For r = 1 To MxModel.Mdl.Term(F2).NumLevels
                                Sel(F2) = r
                                For k = 1 To MxModel.Mdl.Term(F3).NumLevels
                                    Sel(F3) = k
                                    For i1 = 0 To NL1
                                        Idx(1) = i1
                                        For i2 = 0 To NL2
                                            Idx(2) = i2
                                            For i3 = 0 To NL3
                                                Idx(3) = i3
                                                For i4 = 0 To NL4
                                                    Idx(4) = i4
                                                    ' Only a cell with all four indices nonzero passes >
                                                    ' 3, so this pass adjusts only four-factor cells
                                                    ' that match the three selected levels.
                                                    If Sel(F1) = Idx(F1) And Sel(F2) = Idx(F2) And Sel(F3) = Idx(F3) AndAlso Math.Abs((i1 > 0) + (i2 > 0) + (i3 > 0) + (i4 > 0)) > 3 Then
                                                        MxModel.Mdl.Mean(i1, i2, i3, i4) = MxModel.Mdl.Mean(i1, i2, i3, i4) - MxModel.Mdl.Mean(Sel(1), Sel(2), Sel(3), Sel(4))
                                                    End If
                                                Next i4
                                            Next i3
                                        Next i2
                                    Next i1
                                Next k
                            Next r
                        Next m
                    End If
                End With

            ' Four-way term: only labels and the normalized means are produced. No cell can have
            ' more than four nonzero indices, so there is no higher-order cell to adjust.
            Case 15
                With MxModel.Mdl.Term(TermPtr)
                    If .NumLevels > 1 Then
                        Means = New Double(.NumLevels) {}
                        Idx = New Integer(4) {}
                        Sel = New Integer(4) {}
                        .Lab = New String(.NumLevels) {}
                        F1 = .Factor(1)
                        F2 = .Factor(2)
                        F3 = .Factor(3)
                        F4 = .Factor(4)
                        x = 0
                        For m = 1 To MxModel.Mdl.Term(F1).NumLevels
                            For r = 1 To MxModel.Mdl.Term(F2).NumLevels
                                For k = 1 To MxModel.Mdl.Term(F3).NumLevels
                                    ' lev4 is declared Object, so the loop variable is late-bound;
                                    ' CInt below converts it before it is used as an index.
                                    For lev4 = 1 To MxModel.Mdl.Term(F4).NumLevels
                                        x = x + 1
                                        .Lab(x) = m & "" & r & "" & k & "" & lev4
                                        Idx(F1) = m
                                        Idx(F2) = r
                                        Idx(F3) = k
                                        Idx(F4) = CInt(lev4)
                                        Means(x) = MxModel.Mdl.Mean(Idx(1), Idx(2), Idx(3), Idx(4))
                                    Next lev4
                                Next k
                            Next r
                        Next m
                        ModelMatrixBuilder.NormalizeValues(.NumLevels, Means, .DDiff(1), .Pattern)
                    End If
                End With
        End Select
    End Sub

End Module
