''' <summary>
''' Builds the matrices and index tables that a linear and mixed model fit needs. BuildTermTest
''' turns one term into the row-normalized hypothesis matrix L for its F test. CollectDesignRow
''' produces one case's fixed row, or its sparse random-effect rows. BuildRandomEffectMatrices
''' expands those sparse rows and multiplies them by each group's design. The other routines fill
''' permutation covariance matrices, draw random row pairs, map parameters between unconstrained and
''' constrained scales, and size the model's index and band tables.
''' </summary>
Module TermTestBuilder
    Public Sub BuildTermTest(ByRef TermIdx As Integer, ByRef Mdl As LinearModelTypes.MdlModelType)
        'Compute L matrix for one test

        Dim FOrder As Integer
        Dim Raw As Double(,)
        Dim ColIdx As Integer
        Dim RowIdx As Integer
        Dim ContinueFlag As Integer
        Dim VarIdx As Integer
        Dim VecIdx As Integer
        Dim Parms As Integer
        Dim NumCont As Integer
        Dim Scale As Double

        ' An out-of-range term index is not an error: the term's L is left as a 0 by 0 matrix and
        ' nothing else is touched.
        If (TermIdx < 1) Or (TermIdx > Mdl.NumTerms) Then
            ContinueFlag = 0
        Else
            ContinueFlag = 1
        End If
        If ContinueFlag = 0 Then
            With Mdl.Terms(TermIdx).Test0.L
                .Nrows = 0
                .NCols = 0
            End With
            Exit Sub
        End If

        'get numerator matrix for f test
        MatrixHelpers.InitializeTestMatrices(Mdl.Terms(TermIdx).Test0, Mdl.H, Mdl.Vars)
        With Mdl.Terms(TermIdx).Test0
            .Name = Mdl.Terms(TermIdx).NameCase
            For FOrder = 1 To Mdl.Terms(TermIdx).V.NumClassVars
                VarIdx = Mdl.Terms(TermIdx).V.ClassVarId(FOrder)
                VecIdx = MixedModelCalc.FindIndexOf(Mdl.H.NumMuCols, VarIdx, Mdl.H.VarId)
                With .C.Details(VecIdx)
                    .Nrows = Mdl.Vars(VarIdx).NumMixedContrasts
                    .NCols = Mdl.Vars(VarIdx).NumLevels
                    MatrixHelpers.CopyMatrixBlock(.Nrows, .NCols, Mdl.Vars(VarIdx).MixedContrast, _
                             Mdl.Terms(TermIdx).Test0.L.Nrows, Mdl.Terms(TermIdx).Test0.L.NCols, .X)
                End With
            Next FOrder
            If Mdl.Terms(TermIdx).V.NumClassVars > 0 Then
                ' Raw receives the combined contrast matrix sized by L.Nrows and L.NCols. It is
                ' then combined with H.DMat so that L.X ends up with one column per H degree of
                ' freedom.
                MatrixHelpers.BuildContrastMatrix(Mdl.NoInt, .C, .L.Nrows, .L.NCols, Raw)
                With .L
                    Parms = 0
                    MatrixOps.MultiplyTransposedLeft(Parms, .Nrows, .NCols, Mdl.H.NumDfs, Raw, Mdl.H.DMat, .X)
                    .NCols = Mdl.H.NumDfs
                    ' When the term has continuous variables, only columns that belong to this
                    ' term are kept and every other column of L is zeroed. For a pure class term,
                    ' the columns of degree-of-freedom groups that involve any continuous variable
                    ' are zeroed instead.
                    If Mdl.Terms(TermIdx).V.NumContinuousVars > 0 Then
                        Parms = Mdl.NumXs
                        For ColIdx = 1 To Parms
                            Dim StartPos As Integer = 0
                            If TermHelpers.ColumnInTerm(StartPos, TermIdx, ColIdx, Mdl) = 0 Then
                                For RowIdx = 1 To .Nrows
                                    .X(RowIdx, ColIdx) = 0.0
                                Next RowIdx
                            End If
                        Next ColIdx
                    Else
                        For ColIdx = 1 To Mdl.NumXs
                            If Mdl.DfGroups(ColIdx).V.NumContinuousVars > 0 Then
                                For RowIdx = 1 To .Nrows
                                    .X(RowIdx, ColIdx) = 0.0
                                Next RowIdx
                            End If
                        Next ColIdx
                    End If
                End With
            Else
                ' With no class variables, the test has a single row over all H degrees of
                ' freedom.
                .L.Nrows = 1
                .L.NCols = Mdl.H.NumDfs
                ReDim .L.X(.L.Nrows, .L.NCols)
                NumCont = Mdl.Terms(TermIdx).V.NumContinuousVars
                ' A column gets weight 1/NumLevels when its group has exactly the term's number of
                ' continuous variables and all of them match. For example, a matching group with 3
                ' levels gets 1/3.
                For ColIdx = 1 To Mdl.NumXs
                    If Mdl.DfGroups(ColIdx).V.NumContinuousVars = NumCont Then
                        Dim MatchPos As Integer = 0
                        If NumCont = TermHelpers.CountMatchingVars(MatchPos, Mdl.DfGroups(ColIdx).V.ContinuousVarId, _
                               Mdl.Terms(TermIdx).V.ContinuousVarId) Then
                            Scale = 1.0 / Mdl.DfGroups(ColIdx).V.NumLevels
                            .L.X(1, ColIdx) = Scale
                        End If
                    End If
                Next ColIdx
                ' The term's first degree-of-freedom column is set to 1 after the averaging
                ' weights, so it overrides any weight placed there.
                .L.X(1, Mdl.Terms(TermIdx).DfList(1)) = 1.0
            End If
        End With
        ' Each row is divided by its largest absolute entry, so the row's largest magnitude
        ' becomes 1. For example, (0.5, -2, 1) becomes (0.25, -1, 0.5). All-zero rows and rows
        ' whose peak is already 1 are left as they are.
        With Mdl.Terms(TermIdx).Test0.L
            For RowIdx = 1 To .Nrows
                Scale = 0.0
                For ColIdx = 1 To .NCols
                    If Scale < Math.Abs(.X(RowIdx, ColIdx)) Then
                        Scale = Math.Abs(.X(RowIdx, ColIdx))
                    End If
                Next
                If (Scale <> 0.0) And (Scale <> 1.0) Then
                    For ColIdx = 1 To .NCols
                        .X(RowIdx, ColIdx) = .X(RowIdx, ColIdx) / Scale
                    Next
                End If
            Next
        End With
    End Sub

    Public Sub AllocatePermutationMatrices(ByRef Model As MixedModelTypes.MxM_PoolType)
        Dim PermIdx As Integer
        Dim Repeat As Integer
        Dim NumRepeat As Integer
        Dim Level As Integer
        Dim Pattern As Integer
        Dim Work As Double(,)
        Dim Det As Double
        Dim Rank As Integer
        Dim StartCol As Integer

        ' ROKay starts at 1 and drops to 0 on the first permutation whose factorization gives a
        ' negative determinant. Processing stops there, so later permutations are not built.
        Model.ROKay = 1
        With Model
            For PermIdx = 1 To .NumPerms
                ' ReDim gives each permutation a fresh RDim by RDim matrix. Each repeated factor
                ' then adds its contribution from the group level that this permutation selects.
                ReDim .Perm(PermIdx).PermutationMatrix(.RDim, .RDim)
                NumRepeat = .NumRepeated
                For Repeat = 1 To NumRepeat
                    Level = .Perm(PermIdx).PermutationGroups(Repeat)
                    Pattern = .ParmR(Repeat).RepeatedGroups(Level).Pattern
                    ModelEstimation.AccumulateRandomMatrix(.RDim, Pattern, .Perm(PermIdx), .ParmR(Repeat).RepeatedGroups(Level))
                Next Repeat
                ' Cholesky factorization is run only when the R structure is not entirely
                ' diagonal. Diagonal matrices are accepted without a determinant check.
                If .RAllDiag = 0 Then
                    StartCol = 0
                    MatrixOps.FactorizeCholesky(StartCol, .Perm(PermIdx).PermutationMatrix, Work, .RDim, Det, Rank, .Azero)
                    If Det < 0.0 Then
                        .ROKay = 0
                        Exit Sub
                    End If
                End If
            Next PermIdx
        End With
    End Sub

    ''' <summary>
    ''' M is the row count, and both excluded row numbers are never returned while an acceptable
    ''' draw occurs within the attempt limit. Each search takes at most NTms draws. If none
    ''' succeeds, the last draw is returned as it is.
    ''' </summary>
    Public Sub DrawRandomPair(ByRef M As Integer, ByRef ExcludeRow As Integer, ByRef ExcludeRowEq As Integer, _
               ByRef VRow As Integer, ByRef VRow2 As Integer)
        ' randomly selects two rows other than the excluded rows

        Dim NTms As Integer = ConstantTable2.ConstantHashValue(149)
        Dim i As Integer
        Dim FirstRow As Integer
        Dim SecondRow As Integer

        ' Below the threshold count, both outputs are set to row 1 without any drawing.
        If M < ConstantTable2.ConstantHashValue(7) Then
            VRow = 1
            VRow2 = 1
            Exit Sub
        End If
        For i = 1 To NTms
            ' Int(u*M)+1 maps a unit draw onto rows 1..M. For example, M=10 and u=0.37 gives
            ' Int(3.7)+1 = 4.
            FirstRow = CInt(Int(PseudoRandom.NextUnitValue() * M) + 1.0)
            If FirstRow <> ExcludeRow Then
                If FirstRow <> ExcludeRowEq Then
                    Exit For
                End If
            End If
        Next i
        ' The second row must also differ from the first row chosen, so the pair is distinct when
        ' the search succeeds.
        For i = 1 To NTms
            SecondRow = CInt(Int(PseudoRandom.NextUnitValue() * M) + 1.0)
            If SecondRow <> ExcludeRow Then
                If SecondRow <> ExcludeRowEq Then
                    If SecondRow <> FirstRow Then
                        Exit For
                    End If
                End If
            End If
        Next i
        VRow = FirstRow
        VRow2 = SecondRow
    End Sub

    ''' <summary>
    ''' Param=0 maps an unconstrained Theta onto the constrained scale, and any other Param maps a
    ''' constrained value back. Constrnt selects the transform: 0 correlation, 1 probability, 2
    ''' positive value, 3 identity, 4 non-negative value. Bound caps Theta before exponentiation,
    ''' and inputs at or beyond a range edge map to plus or minus Bound.
    ''' </summary>
    Public Function ApplyLinkFunction _
   (ByRef Constrnt As Integer, ByRef Param As Integer, ByRef Theta As Double) As Double
        Dim Result As Double
        Dim Prob As Double
        Dim Corr As Double
        Dim Work As Double
        Dim ExpTheta As Double
        Dim Value As Double
        Dim Bound As Double = ConstantTable2.ConstantKeyValue(101)

        Select Case Constrnt
            Case 0
                If Param = 0 Then
                    Work = Theta
                    If Work > Bound Then
                        Work = Bound
                    End If
                    ExpTheta = Math.Exp(Work)
                    ' (e^t-1)/(e^t+1) lies strictly inside (-1,1) and equals tanh(t/2). Its
                    ' inverse below is log((1+r)/(1-r)), so r=0.5 gives log 3 ≈ 1.0986, and that
                    ' value maps back to 2/4 = 0.5.
                    Corr = (ExpTheta - 1.0) / (ExpTheta + 1.0)
                    Result = Corr
                Else
                    Corr = Theta
                    If Corr <= -1.0 Then
                        Work = -Bound
                    ElseIf Corr >= 1.0 Then
                        Work = Bound
                    Else
                        Work = Math.Log((1.0 + Corr) / (1.0 - Corr))
                    End If
                    Result = Work
                End If
            Case 1
                If Param = 0 Then
                    Work = Theta
                    If Work > Bound Then
                        Work = Bound
                    End If
                    ExpTheta = Math.Exp(Work)
                    ' The logistic function gives values in (0,1), with t=0 giving 0.5. The
                    ' inverse is the log-odds, so p=0.75 gives log 3.
                    Prob = ExpTheta / (ExpTheta + 1.0)
                    Result = Prob
                Else
                    Prob = Theta
                    If Prob <= 0.0 Then
                        Work = -Bound
                    ElseIf Prob >= 1.0 Then
                        Work = Bound
                    Else
                        Work = Math.Log(Prob / (1.0 - Prob))
                    End If
                    Result = Work
                End If
            Case 2
                If Param = 0 Then
                    Work = Theta
                    If Work > Bound Then
                        Work = Bound
                    End If
                    Value = Math.Exp(Work)
                    Result = Value
                Else
                    Value = Theta
                    If Value <= 0.0 Then
                        ' A non-positive value cannot be logged, so a fixed value from the
                        ' constant table is returned instead.
                        Work = ConstantTable2.ConstantKeyValue(673)
                    Else
                        Work = Math.Log(Value)
                    End If
                    Result = Work
                End If
            Case 3
                Result = Theta
            Case 4
                ' Negative input is replaced by a constant-table value, and the absolute value is
                ' returned, so the result is never negative.
                If Theta < 0.0 Then
                    Value = ConstantTable2.ConstantKeyValue(58)
                Else
                    Value = Theta
                End If
                Result = Math.Abs(Value)
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Sample.ZrList must already hold the sparse random rows that CollectDesignRow builds with
    ''' IOpt=1. XR is redimensioned to NumRandom by the largest NumGU, so models with fewer groups
    ''' leave trailing cells unset.
    ''' </summary>
    Public Sub BuildRandomEffectMatrices(ByRef Model As MixedModelTypes.MxM_Type, ByRef Sample As MixedModelTypes.MxM_SDataType, _
    ByRef XR As MatrixOps.MatrixType(,))
        Dim Dense As Double(,)
        Dim IR As Integer
        Dim GU As Integer
        Dim Obs As Integer
        Dim Entry As Integer
        Dim NumCols As Integer
        Dim NumGU As Integer
        Dim Ni As Integer = Sample.ObservationCount
        Dim MaxGR As Integer = 0

        For IR = 1 To Model.NumRandom
            NumGU = Model.GR(IR).NumGU
            If MaxGR < NumGU Then
                MaxGR = NumGU
            End If
        Next IR
        ReDim XR(Model.NumRandom, MaxGR)
        For IR = 1 To Model.NumRandom
            NumGU = Model.GR(IR).NumGU
            NumCols = Model.MdlR(IR).NumXs
            ' Dense is freshly allocated for each random model, so entries absent from the sparse
            ' row stay zero. RowIndices are 1-based positions among that model's active columns,
            ' which keeps them within NumCols.
            ReDim Dense(Ni, NumCols)
            For Obs = 1 To Ni
                With Sample.ZrList(Obs).HRows(IR)
                    For Entry = 1 To .RowCount
                        Dense(Obs, .RowIndices(Entry)) = .ZValues(Entry)
                    Next Entry
                End With
            Next Obs
            For GU = 1 To NumGU
                ' Each group's result is Dense multiplied by that group design's transpose, giving
                ' an observation-by-group-column matrix.
                MatrixOps.MultiplyByTranspose(Ni, NumCols, Dense, Model.GR(IR).GroupDesigns(GU).Values, XR(IR, GU).Values)
            Next GU
        Next IR
    End Sub

    Public Sub CollectDesignRow(ByRef IOpt As Integer, ByRef CaseIdx As Integer, _
        ByRef Mdl As MixedModelTypes.MxM_Type, ByRef XC As Double(), ByRef ZR As MixedModelTypes.MxM_ZrType)
        'IOpt indicates how the model is to be used
        'IOpt=0 builds the row of the fixed model
        'IOpt=1 builds the rows of the random models and keeps their nonzero values in ZR

        Dim NumXs As Integer
        Dim Product As Double
        Dim DF As Integer
        Dim Var As Integer
        Dim VarIdx As Integer
        Dim ContrastValue As Double
        Dim IvR As Integer
        Dim DFV As Integer
        Dim CH As Integer
        Dim Kept As Integer

        Select Case IOpt
            Case 0
                NumXs = 0
                ' XC keeps one slot past NumXs, filled with the response X(0). Inactive groups are
                ' skipped without consuming a slot, so the active columns are packed from 1.
                ReDim XC(Mdl.MdlF.NumXs + 1)
                With Mdl.MdlF
                    For DF = 1 To .NumXs
                        If .DfGroups(DF).Active <> 1 Then
                            Continue For
                        End If
                        NumXs = NumXs + 1
                        ' A group with no variables is the intercept column and gets 1. Otherwise
                        ' the column value is the product over its variables. Continuous variables
                        ' (one level or fewer) contribute their raw value, and class variables
                        ' contribute the contrast entry for the group's level and the case's
                        ' category.
                        If .DfGroups(DF).NumVars = 0 Then
                            XC(NumXs) = 1.0
                        Else
                            For Var = 1 To .DfGroups(DF).NumVars
                                VarIdx = .DfGroups(DF).VarId(Var)
                                If .Vars(VarIdx).NumLevels <= 1 Then
                                    If Var = 1 Then
                                        Product = Mdl.Raw(CaseIdx).X(VarIdx)
                                    Else
                                        Product = Product * Mdl.Raw(CaseIdx).X(VarIdx)
                                    End If
                                Else
                                    ' Category codes are stored offset by MR.VarOffset, so the
                                    ' variable index is shifted before reading the case's
                                    ' category.
                                    ContrastValue = .Vars(VarIdx).Contrast(.DfGroups(DF).Lvl(Var), _
                                            Mdl.Raw(CaseIdx).i(VarIdx - Mdl.MR.VarOffset))
                                    If Var = 1 Then
                                        Product = ContrastValue
                                    Else
                                        Product = Product * ContrastValue
                                    End If
                                End If
                            Next Var
                            XC(NumXs) = Product
                        End If
                    Next DF
                    XC(.NumXs + 1) = Mdl.Raw(CaseIdx).X(0)
                End With
            Case 1
                ' NumXs is not reset between random models, so XC holds all random models' columns
                ' back to back. It is sized from nz.
                NumXs = 0
                ReDim XC(Mdl.nz + 1)
                ReDim ZR.HRows(Mdl.NumRandom)
                For IvR = 1 To Mdl.NumRandom
                    DFV = Mdl.MdlR(IvR).NumXs
                    ReDim ZR.HRows(IvR).ZValues(DFV)
                    ReDim ZR.HRows(IvR).RowIndices(DFV)
                    CH = 0
                    Kept = 0
                    With Mdl.MdlR(IvR)
                        For DF = 1 To DFV
                            If .DfGroups(DF).Active <> 1 Then
                                Continue For
                            End If
                            NumXs = NumXs + 1
                            ' CH counts active columns within this random model only, and it
                            ' becomes the stored RowIndices value for nonzero products.
                            CH = CH + 1
                            If .DfGroups(DF).NumVars = 0 Then
                                XC(NumXs) = 1.0
                            Else
                                For Var = 1 To .DfGroups(DF).NumVars
                                    VarIdx = .DfGroups(DF).VarId(Var)
                                    If .Vars(VarIdx).NumLevels <= 1 Then
                                        If Var = 1 Then
                                            Product = Mdl.Raw(CaseIdx).X(VarIdx)
                                        Else
                                            Product = Product * Mdl.Raw(CaseIdx).X(VarIdx)
                                        End If
                                    Else
                                        ContrastValue = .Vars(VarIdx).Contrast(.DfGroups(DF).Lvl(Var), _
                                                Mdl.Raw(CaseIdx).i(VarIdx - Mdl.MR.VarOffset))
                                        If Var = 1 Then
                                            Product = ContrastValue
                                        Else
                                            Product = Product * ContrastValue
                                        End If
                                    End If
                                Next Var
                                ' Only nonzero products are stored, and RowCount is updated as
                                ' they are kept. The arrays are then trimmed to Kept entries. An
                                ' intercept column (no variables) writes 1 to XC but is not
                                ' recorded in the sparse row.
                                If Product <> 0.0 Then
                                    Kept = Kept + 1
                                    ZR.HRows(IvR).ZValues(Kept) = Product
                                    ZR.HRows(IvR).RowIndices(Kept) = CH
                                    ZR.HRows(IvR).RowCount = Kept
                                End If
                                XC(NumXs) = Product
                            End If
                        Next DF
                    End With
                    ReDim Preserve ZR.HRows(IvR).ZValues(Kept)
                    ReDim Preserve ZR.HRows(IvR).RowIndices(Kept)
                Next IvR
        End Select
    End Sub

    Public Sub InitializeIndexTables(ByRef Model As MixedModelTypes.MxM_Type, ByRef Panel As PASS_2025.PanelFrm)
        Dim i As Integer
        Dim ColIdx As Integer
        Dim RowIdx As Object
        Dim Lower As Integer
        Dim Upper As Integer

        With Model.MR
            ' A nonzero NoInt adds one column. For example, NumXs=4 with NoInt=1 gives NumCols=5,
            ' LastIndex=4, IndexCount=5 and IndexList holding 1 through 5.
            If .BaseModel.NoInt = 0 Then
                .NumCols = .BaseModel.NumXs
            Else
                .NumCols = .BaseModel.NumXs + 1
            End If

            .LastIndex = .NumCols - 1
            .UpperIndex = .LastIndex
            .CovDim = .NumCols
            .IndexCount = .UpperIndex + 1
            ReDim .IndexList(.IndexCount)

            For i = 1 To .IndexCount
                .IndexList(i) = i
            Next i

            MatrixOps.ComputeRangeLimits(.NumCols, .NumCols, .RangeStart, .RangeEnd)
            ReDim .BandLimitTable(.NumCols, .NumCols)
            ReDim .BandStartTable(.NumCols, .NumCols)
            ' Both band tables cover indices 0 through NumCols in each dimension. They store the
            ' lower and upper bounds that ComputeBandBounds returns for every column and row pair.
            For ColIdx = 0 To .NumCols
                For RowIdx = 0 To .NumCols
                    MatrixOps.ComputeBandBounds(ColIdx, RowIdx, Lower, Upper)
                    .BandStartTable(ColIdx, RowIdx) = Lower
                    .BandLimitTable(ColIdx, RowIdx) = Upper
                Next RowIdx
            Next ColIdx
        End With
    End Sub
End Module
