''' <summary>
''' Sets up the term lists of a mixed model and rebuilds per-combination cell means from the
''' baseline and term effects. InitTermDefinitions copies the active design terms into Fixed at step
''' 0; on any later step it fills Random(0) or Random(1), depending on RandomType. BuildComboMeans
''' reads BaselineMean and each active term's PatternExt and DDiffCombo from MxM.Mdl. It writes the
''' means, groups and row and column level labels for one combination, using the cell layout
''' BuildModelMatrix uses. AccumulateProjection is independent of both: it forms one correlated
''' random draw around a mean vector.
''' </summary>
Module ModelTermSetup

    Public Sub InitTermDefinitions(ByRef StepNum As Integer, ByRef MxM As MixedModelTypes.MxM_Type)

        ' ************************************************************
        If StepNum = 0 Then

            ' copy from MODEL to FIXED model
            MxM.Fixed.NumTerms = MxM.Mdl.NumTerms
            ' Terms is sized for every design term, but only the first cnt slots are filled.
            ' NumTerms is overwritten with cnt at the end, so later readers see only active terms.
            ReDim MxM.Fixed.Terms(MxM.Mdl.NumTerms)

            Dim cnt As Integer = 0
            For t As Integer = 1 To MxM.Mdl.NumTerms

                ' if term is in model
                If MxM.Mdl.Term(t).Active = 1 Then

                    ' increment fixed term counter
                    cnt += 1
                    If cnt = 1 Then
                        MxM.Fixed.OutModel = MxM.Mdl.Term(t).Label
                    Else
                        ' Active term labels are joined in term order with " + ", so terms 1 and 3
                        ' active give "label1 + label3".
                        MxM.Fixed.OutModel = MxM.Fixed.OutModel & " + " & MxM.Mdl.Term(t).Label
                    End If

                    With MxM.Fixed.Terms(cnt)
                        .Name = MxM.Mdl.Term(t).Label

                        ' allocate vars to number of factors
                        .NumVars = MxM.Mdl.Term(t).NumFactors
                        ReDim .Vars(.NumVars)

                        For f As Integer = 1 To .NumVars

                            ' get factor code
                            Dim FactorCode As Integer = MxM.Mdl.Term(t).Factor(f)

                            ' fill fields in FIXED structure
                            .Vars(f).VarName = MxM.Mdl.Term(FactorCode).Label
                            .Vars(f).VarNo = FactorCode
                            .Vars(f).InternalType = 2

                        Next f
                    End With

                End If

            Next t

            ' number of terms actually in the model
            MxM.Fixed.NumTerms = cnt

        ElseIf (If(MxM.RandomType = 0, 0, 1)) = 0 Then

            ' no random effects
            MxM.Random(0).NumTerms = 0
            ReDim MxM.Random(0).Terms(MxM.Random(0).NumTerms)

        Else

            ' single random term "NONE" with one factor
            MxM.Random(1).NumTerms = 1
            ReDim MxM.Random(1).Terms(MxM.Random(1).NumTerms)
            MxM.Random(1).OutModel = "NONE"
            With MxM.Random(1).Terms(1)
                .Name = "NONE"
                .NumVars = 1
                ReDim .Vars(.NumVars)

                .Vars(1).VarName = "NONE"
                .Vars(1).VarNo = 5
                .Vars(1).InternalType = 2

            End With
        End If

    End Sub

    Public Sub BuildComboMeans(ByRef Model As Integer, ByRef MxM As MixedModelTypes.MxM_Type)

        ' *************************************************************
        ' *****  MEANS AND GROUPS FOR THIS MODEL COMBINATION  *********
        ' *************************************************************
        ReDim MxM.Mdl.Combo(Model).Mean(MxM.Mdl.NumRows, MxM.Mdl.NumCols)
        ReDim MxM.Mdl.Combo(Model).Group(MxM.Mdl.NumCols)
        ReDim MxM.Mdl.ColLevel(MxM.Mdl.NumCols)

        ' *************************************************************
        ' *****  COLUMN AND ROW LEVELS  *******************************
        ' *************************************************************
        For ColsLoop As Integer = 0 To MxM.Mdl.NumCols
            ReDim MxM.Mdl.ColLevel(ColsLoop).Level(2)
        Next ColsLoop

        ReDim MxM.Mdl.RowLevel(MxM.Mdl.NumRows)
        For row As Integer = 0 To MxM.Mdl.NumRows
            ReDim MxM.Mdl.RowLevel(row).Level(2)
        Next row

        Dim count As Integer = 0
        Dim x As Double
        Dim GrpLevel As Integer
        For j As Integer = 1 To MxM.Mdl.Term(1).NumLevels

            For f As Integer = 1 To MxM.Mdl.Term(2).NumLevels

                ' The same column formula as BuildModelMatrix, so column ii here holds the same
                ' cell as column ii there.
                Dim ii As Integer = f + (j - 1) * MxM.Mdl.Term(2).NumLevels
                Dim GrpInd As Integer = MxM.Mdl.GrpFactor
                ' GrpFactor 1 groups columns by the term 1 level and 2 by the term 2 level; any
                ' other value puts every column in group 1.
                Select Case GrpInd
                    Case 1
                        GrpLevel = j
                    Case 2
                        GrpLevel = f
                    Case Else
                        GrpLevel = 1
                End Select
                MxM.Mdl.Combo(Model).Group(ii) = GrpLevel

                For k As Integer = 1 To MxM.Mdl.Term(3).NumLevels

                    For i As Integer = 1 To MxM.Mdl.Term(4).NumLevels

                        Dim mm As Integer = i + (k - 1) * MxM.Mdl.Term(4).NumLevels
                        ' RowLevel is rewritten with the same values for every column, so only the
                        ' final pass matters.
                        MxM.Mdl.RowLevel(mm).Level(1) = k
                        MxM.Mdl.RowLevel(mm).Level(2) = i

                        ' *************************************************************
                        ' *****  MEAN = BASELINE PLUS EFFECTS OF ACTIVE TERMS   *******
                        ' *************************************************************
                        x = MxM.Mdl.BaselineMean
                        ' count increases once per cell in loop order, with term 1 slowest and
                        ' term 4 fastest. Example: with 2 levels of term 2, 1 of term 3 and 2 of
                        ' term 4, column ii = 2 uses count 3 and 4. PatternExt must be laid out in
                        ' that order.
                        count = count + 1
                        For t As Integer = 1 To 15
                            If MxM.Mdl.Term(t).Active = 1 Then
                                ' Each active term adds its pattern value for this cell, scaled by
                                ' that term's difference for this combination. Inactive terms
                                ' contribute nothing, so with no active terms every mean equals
                                ' BaselineMean.
                                x = x + MxM.Mdl.Term(t).PatternExt(count) * MxM.Mdl.Term(t).DDiffCombo(Model)
                            End If
                        Next t

                        MxM.Mdl.Combo(Model).Mean(mm, ii) = x

                    Next i
                Next k

                MxM.Mdl.ColLevel(ii).Level(0) = GrpLevel
                MxM.Mdl.ColLevel(ii).Level(1) = j
                MxM.Mdl.ColLevel(ii).Level(2) = f

            Next f

        Next j

    End Sub

    Public Sub AccumulateProjection(ByRef N As Integer, ByRef Means() As Double, ByRef Combos As Double(,), ByRef FinalMean() As Double)

        ' draws a normal vector, transforms it by the lower triangular matrix and adds the means

        If N >= 1 Then

            ' Draws is 1-based like the other vectors, so slot 0 is unused. When N is below 1,
            ' FinalMean is not touched.
            Dim Draws(N) As Double

            For r As Integer = 1 To N
                Draws(r) = DistributionSampling.RandomNormal(1)
            Next r

            MatrixOperations.MultiplyLowerTriangular(N, Combos, Draws, FinalMean)

            For r As Integer = 1 To N
                ' The means are added after the multiplication, so they shift the result without
                ' being scaled by Combos.
                FinalMean(r) = FinalMean(r) + Means(r)
            Next r

        End If

    End Sub

End Module
