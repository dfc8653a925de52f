' Builds group-sequential stopping boundaries for every entry of ListData and every effect size in
' it, and records the nominal significance and probability totals per stage. BuildStageBoundaries
' drives the work. It takes its stage count, sides, alpha, skip list and spending settings from
' the entry at ConstantTable2.ConstantHashValue(0), which also serves as the template that later
' entries copy their effect sizes and drifts from. Spending-function boundaries go through
' ComputeStageSpending, then ComputeBoundaryDeltas, which calls ComputeCumulativeSpend and
' ComputeSpentFraction, and then drift search and probability assembly. User-entered bounds are
' copied directly. Arrays are resized and filled through ByRef parameters, so the caller's fields
' receive the results.
Option Strict Off
Option Explicit On

Partial Module BoundaryCalculator

    ''' <summary>
    ''' Computes boundaries and stage probabilities for each ListData entry and each effect size,
    ''' writing the results into the Del records of each entry. Entries after the base entry first
    ''' get their effect sizes, drifts and report id copied from the base entry, so that entry must
    ''' be fully set up before the call.
    ''' </summary>
    Sub BuildStageBoundaries(ByRef ListData() As LookType, ByRef PanelFrmTemp As PanelFrm)

        Dim BoundCap As Double
        Dim NumGrid As Integer
        Dim SpendTotal As Double
        Dim PowerLevel As Double
        Dim PhiS As Double
        Dim NDel As Integer
        Dim NStages As Integer
        Dim ZsWork As Double
        Dim MaxNStages As Integer
        Dim StagesSkip As Integer

        ' NStages is the base entry's stage count and is used to find the final cumulative spend.
        ' MaxNStages bounds the outer loop over entries.
        NStages = ListData(ConstantTable2.ConstantHashValue(0)).NumStages
        MaxNStages = ListData(ConstantTable2.ConstantHashValue(0)).NumStagesData

        ' Fixed bound value given to a side or stage that is not meant to stop the trial, for
        ' example skipped stages and the unused side of a one-directional test.
        Dim BndForUseInStopEqn As Double = ConstantTable2.ConstantKeyValue(20)

        For J As Integer = ConstantTable2.ConstantHashValue(0) To MaxNStages
            With ListData(J)

                'initialize information arrays local to procedure
                Dim BoundSpendInc() As Double = DirectCast(.InfoPropsAct.Clone(), Double())
                ' Sized from the base entry's stage count and passed to ComputeStageSpending as
                ' InfoCum, which fills it from InfoInc only when SubID is 0.
                Dim BoundSpendCum(ListData(ConstantTable2.ConstantHashValue(0)).NumStages) As Double

                'compute boundary values
                '-------------------------------------------------
                If .BoundaryEfficacySpending.BoundarySpec = 0 Then

                    'Boundary Input is Spending Function

                    'compute spending function amounts
                    For K As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages

                        ' ZsWork is reset for every stage and is replaced by FuncCust(K) only when
                        ' FuncID selects the custom function. Any other function ignores it.
                        ZsWork = ConstantTable2.ConstantKeyValue(5)

                        If .BoundaryEfficacySpending.FuncID = ConstantTable2.ConstantHashValue(6) Then
                            ZsWork = .BoundaryEfficacySpending.FuncCustom(K)
                        End If

                        ' A skipped stage spends nothing new, so its cumulative amount equals the
                        ' previous stage's. Checking the skip list first keeps
                        ' ComputeSpentFraction from being called for that stage.
                        If .BoundaryEfficacySpending.NumSkipped > ConstantTable2.ConstantHashValue(0) Then

                            'check to see if stage is skipped
                            StagesSkip = ConstantTable2.ConstantHashValue(0)
                            For u As Integer = ConstantTable2.ConstantHashValue(1) To .BoundaryEfficacySpending.NumSkipped
                                If K = .BoundaryEfficacySpending.Skipped(u) Then
                                    StagesSkip = ConstantTable2.ConstantHashValue(1)
                                    Exit For
                                End If
                            Next

                            If StagesSkip = ConstantTable2.ConstantHashValue(1) Then
                                'stage skipped, carry cumulative alpha spent forward

                                If K > ConstantTable2.ConstantHashValue(1) Then
                                    .BoundaryEfficacySpending.LoSpentCum(K) = .BoundaryEfficacySpending.LoSpentCum(K - ConstantTable2.ConstantHashValue(1))
                                Else
                                    ' A skipped first stage has no earlier cumulative amount to
                                    ' carry, so it gets ConstantTable2.ConstantKeyValue(5).
                                    .BoundaryEfficacySpending.LoSpentCum(K) = ConstantTable2.ConstantKeyValue(5)
                                End If

                            Else

                                'stage not skipped, compute cumulative alpha spent
                                .BoundaryEfficacySpending.LoSpentCum(K) = ComputeSpentFraction(.BoundaryEfficacySpending.FuncID, ListData(ConstantTable2.ConstantHashValue(0)).Sides, .TestAlpha, BoundSpendInc(K), .BoundaryEfficacySpending.FuncParm, ZsWork)

                            End If

                        Else

                            'compute cumulative alpha spent
                            .BoundaryEfficacySpending.LoSpentCum(K) = ComputeSpentFraction(.BoundaryEfficacySpending.FuncID, ListData(ConstantTable2.ConstantHashValue(0)).Sides, .TestAlpha, BoundSpendInc(K), .BoundaryEfficacySpending.FuncParm, ZsWork)

                        End If

                    Next K

                    ' This runs as a separate loop because every stage divides by
                    ' LoSpentCum(NStages), which is known only after the first loop has filled
                    ' every stage.
                    For K As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages

                        'share of total alpha spent through stage K
                        ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), .BoundaryEfficacySpending.LoSpentPctCum(K), .BoundaryEfficacySpending.LoSpentCum(K), .BoundaryEfficacySpending.LoSpentCum(NStages))

                        'convert cumulative alpha to incremental alpha
                        ComputeIncrementalPct(ConstantTable2.ConstantHashValue(1), .BoundaryEfficacySpending.LoSpentInc(K), .BoundaryEfficacySpending.LoSpentCum(K), .BoundaryEfficacySpending.LoSpentCum(K - ConstantTable2.ConstantHashValue(1)))

                        'share of total alpha spent at stage K
                        ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), .BoundaryEfficacySpending.LoSpentPctInc(K), .BoundaryEfficacySpending.LoSpentInc(K), .BoundaryEfficacySpending.LoSpentCum(NStages))

                    Next K

                End If
                '-------------------------------------------------
                'Boundary Values computed


                'boundary spending amounts for each effect size
                '------------------------------------------------------------------------
                If J > ConstantTable2.ConstantHashValue(0) Then
                    ' Entries after the base entry take their effect-size count and report id from
                    ' the base entry. The ReDim without Preserve then discards this entry's old
                    ' Del records before they are refilled below.
                    .NumDels = ListData(ConstantTable2.ConstantHashValue(0)).NumDels
                    .iDelRptId = ListData(ConstantTable2.ConstantHashValue(0)).iDelRptId

                    ReDim .Del(.NumDels)

                End If

                ' The effect-size count always comes from the base entry, so every entry has the
                ' same number of Del records.
                NDel = ListData(ConstantTable2.ConstantHashValue(0)).NumDels

                For JDel As Integer = ConstantTable2.ConstantHashValue(1) To NDel

                    If J > ConstantTable2.ConstantHashValue(0) Then
                        ' The entry-level Drift is copied from the base entry on each pass. The
                        ' Del-level Drift and Delta copied just below seed each effect size before
                        ' any search.
                        .Drift = ListData(ConstantTable2.ConstantHashValue(0)).Drift
                        .NumDels = ListData(ConstantTable2.ConstantHashValue(0)).NumDels

                    End If

                    With .Del(JDel)

                        If J > ConstantTable2.ConstantHashValue(0) Then
                            .Drift = ListData(ConstantTable2.ConstantHashValue(0)).Del(JDel).Drift
                            .Delta = ListData(ConstantTable2.ConstantHashValue(0)).Del(JDel).Delta

                        End If

                        ' New arrays are made for each effect size because ComputeStageSpending
                        ' resizes and writes these through ByRef. Reused arrays would keep values
                        ' from the previous effect size.
                        ReDim .ProbabilityDensity(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)
                        ReDim .QPos(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)
                        ReDim .QNeg(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)
                        ReDim .EffectiveBoundLow(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)
                        ReDim .EffectiveBoundUp(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)

                        ' These work values are reset for each effect size because the callees can
                        ' overwrite them through ByRef. For example, ComputeBoundaryDeltas
                        ' replaces a non-positive BoundCap, and ComputeStageSpending overwrites
                        ' SpendTotal.
                        BoundCap = ConstantTable2.ConstantKeyValue(9)
                        NumGrid = ConstantTable2.ConstantHashValue(158)
                        SpendTotal = ConstantTable2.ConstantKeyValue(5)
                        PowerLevel = ConstantTable2.ConstantKeyValue(11)
                        PhiS = ConstantTable2.ConstantKeyValue(5)

                        Dim NumToRedim As Integer

                        Dim BoundsAreTwoSpecified As Boolean

                        ' The choice between spending-function bounds and user-entered bounds uses
                        ' the base entry's BoundarySpec, while the spending block above uses entry
                        ' J's own BoundarySpec.
                        If ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.BoundarySpec = 0 Then
                            BoundsAreTwoSpecified = False
                        Else
                            BoundsAreTwoSpecified = True
                        End If

                        '_________________________________________
                        If Not BoundsAreTwoSpecified Then

                            Dim Nin As Integer = ConstantTable2.ConstantHashValue(12)
                            ' Uses the base entry's alpha, sides, skip list and spending function,
                            ' entry J's own information fractions in BoundSpendInc, and this
                            ' effect size's Drift. EffectiveBoundLow, EffectiveBoundUp,
                            ' ProbabilityDensity, QPos and QNeg are filled in place, and the drift
                            ' search result is written back into .Drift.
                            ComputeStageSpending(Nin, ListData(ConstantTable2.ConstantHashValue(0)).NumStages, ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.NumSkipped, ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Skipped, ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID, ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm, ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncCustom, ConstantTable2.ConstantHashValue(0), BoundCap, NumGrid, ListData(ConstantTable2.ConstantHashValue(0)).TestAlpha, SpendTotal, PowerLevel, ListData(ConstantTable2.ConstantHashValue(0)).Sides, PhiS, .Drift, BoundSpendInc, BoundSpendCum, .EffectiveBoundLow, .EffectiveBoundUp, .ProbabilityDensity, .QPos, .QNeg, ConstantTable2.ConstantKeyValue(103), ConstantTable2.ConstantKeyValue(206), PanelFrmTemp)
                        Else

                            ' User-entered bounds are copied stage by stage. Each stage is first
                            ' checked against the skip list the same way as in the spending
                            ' computation.
                            For JB As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages
                                'Bounds are specified by user
                                StagesSkip = ConstantTable2.ConstantHashValue(0)

                                If ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.NumSkipped > ConstantTable2.ConstantHashValue(0) Then
                                    NumToRedim = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.NumSkipped

                                    For JQ As Integer = ConstantTable2.ConstantHashValue(1) To NumToRedim
                                        If JB = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Skipped(JQ) Then
                                            StagesSkip = ConstantTable2.ConstantHashValue(1)
                                            Exit For
                                        End If
                                    Next JQ
                                End If


                                If StagesSkip = 0 Then
                                    Select Case ListData(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
                                        Case 0
                                            ' The orientation for every stage is decided by the
                                            ' sign of the final stage's entered value, compared
                                            ' with ConstantTable2.ConstantKeyValue(5). The other
                                            ' side of each stage is set to its mirror image.
                                            If ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.ZsEntered(ListData(ConstantTable2.ConstantHashValue(0)).NumStages) > ConstantTable2.ConstantKeyValue(5) Then
                                                'E>0 Efficacy boundary at current stage >0
                                                .EffectiveBoundUp(JB) = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.ZsEntered(JB)
                                                .EffectiveBoundLow(JB) = -.EffectiveBoundUp(JB)
                                            Else
                                                'E<0 Efficacy boundary at current stage <0
                                                .EffectiveBoundLow(JB) = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.ZsEntered(JB)
                                                .EffectiveBoundUp(JB) = -.EffectiveBoundLow(JB)
                                            End If
                                        Case 1        'T<0 Type I boundary at current stage <0
                                            .EffectiveBoundLow(JB) = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.ZsEntered(JB)
                                            .EffectiveBoundUp(JB) = -.EffectiveBoundLow(JB)
                                        Case 2        'T>0 Type I boundary at current stage >0
                                            .EffectiveBoundUp(JB) = ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.ZsEntered(JB)
                                            .EffectiveBoundLow(JB) = -.EffectiveBoundUp(JB)
                                    End Select
                                Else

                                    ' A skipped stage gets the non-stopping bound on both sides,
                                    ' so it cannot end the trial.
                                    .EffectiveBoundUp(JB) = BndForUseInStopEqn
                                    .EffectiveBoundLow(JB) = -BndForUseInStopEqn

                                End If

                            Next JB


                        End If

                        '_________________________________________

                        ReDim .PowerSpend(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)

                        ReDim .AlphaNom(ListData(ConstantTable2.ConstantHashValue(0)).NumStages)

                        ' Makes the bound pair one-directional for AlternativeHypo 1 and 2. Case 0
                        ' keeps both sides as computed.
                        Select Case ListData(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
                            Case 1

                                For I As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages

                                    ' The order matters here. The lower bound must take the
                                    ' negated upper bound before the upper bound is overwritten
                                    ' with the non-stopping value.
                                    .EffectiveBoundLow(I) = -.EffectiveBoundUp(I)
                                    .EffectiveBoundUp(I) = BndForUseInStopEqn
                                Next

                            Case 2
                                For I As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages

                                    ' For AlternativeHypo 2 only the upper bound can stop the
                                    ' trial, so the lower side is pushed out to the negated
                                    ' non-stopping value.
                                    .EffectiveBoundLow(I) = -BndForUseInStopEqn
                                Next
                            Case 0

                        End Select

                        For I As Integer = ConstantTable2.ConstantHashValue(1) To ListData(ConstantTable2.ConstantHashValue(0)).NumStages

                            Select Case ListData(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
                                Case 0
                                    ' The two-sided nominal level adds the tail beyond the upper
                                    ' bound to the tail beyond the lower bound. Abs lets both
                                    ' tails be taken from StandardNormalCdf in the same way.
                                    .AlphaNom(I) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.EffectiveBoundUp(I)) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(System.Math.Abs(.EffectiveBoundLow(I)))
                                Case 1
                                    .AlphaNom(I) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(System.Math.Abs(.EffectiveBoundLow(I)))
                                Case 2
                                    .AlphaNom(I) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.EffectiveBoundUp(I))
                            End Select

                            ' PowerSpend is built only for spending-function bounds. With
                            ' user-entered bounds, QPos and QNeg are never filled, and PowerSpend
                            ' keeps the default values from its ReDim.
                            If ListData(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.BoundarySpec = 0 Then

                                If I = ConstantTable2.ConstantHashValue(1) Then

                                    .PowerSpend(I) = .QPos(I) + .QNeg(I)

                                Else

                                    ' Running total of QPos plus QNeg. For per-stage sums of 0.1,
                                    ' 0.2 and 0.3, PowerSpend becomes 0.1, 0.3 and 0.6.
                                    .PowerSpend(I) = .PowerSpend(I - ConstantTable2.ConstantHashValue(1)) + .QPos(I) + .QNeg(I)

                                End If

                            End If

                        Next I


                    End With

                Next JDel

            End With

        Next J


    End Sub

    ''' <summary>
    ''' Computes the boundaries for one effect size and then the stage probabilities. When FuncID is
    ''' at least ConstantTable2.ConstantHashValue(0), BL and BU are rebuilt from the spending
    ''' function by ComputeBoundaryDeltas; otherwise their current contents are used. CalcMode minus
    ''' ConstantTable2.ConstantHashValue(2) selects one of two paths: case 0 searches for the Drift
    ''' that reaches PowerLevel, and case 1 keeps the given Drift. In both cases UP and UN are
    ''' filled under that drift. PD and SpendTotal are filled last from a second AssembleSystem pass
    ''' that uses ConstantTable2.ConstantKeyValue(5) as the drift.
    ''' </summary>
    Sub ComputeStageSpending(ByRef CalcMode As Integer, ByRef NumStag As Integer, ByRef NumSkip As Integer, ByRef SkipArr() As Integer, ByRef FuncID As Integer, ByRef FuncParm As Double, ByRef FuncCust() As Double, ByRef SubID As Integer, ByRef BoundCap As Double, ByRef NumGrid As Integer, ByRef ALPHA As Double, ByRef SpendTotal As Double, ByRef PowerLevel As Double, ByRef Tail As Double, ByRef PhiS As Double, ByRef Drift As Double, ByRef InfoInc() As Double, ByRef InfoCum() As Double, ByRef BL() As Double, ByRef BU() As Double, ByRef PD() As Double, ByRef UP() As Double, ByRef UN() As Double, ByRef MinSpend As Double, ByRef SearchParm As Double, ByRef frmPnlTemp As PanelFrm)

        Dim WorkValue2 As Double
        Dim WorkValue1 As Double
        Dim ZPower As Double
        Dim SpendWork() As Double
        Dim UpperProbs() As Double
        Dim LowerProbs() As Double

        ' Receives the first array output of the AssembleSystem calls on the drift paths and is
        ' not read afterwards.
        Dim ZscoreNow(NumStag) As Double

        ' UP, UN and PD are ByRef, so these ReDims replace the caller's arrays, such as QPos, QNeg
        ' and ProbabilityDensity.
        ReDim UP(NumStag)
        ReDim UN(NumStag)
        ReDim PD(NumStag)
        ReDim SpendWork(NumStag)

        ' ZPower is ConstantTable2.ConstantKeyValue(0) minus PowerLevel. It gives both the
        ' starting drift and the target passed to RegulaFalsiSearch.
        ZPower = ConstantTable2.ConstantKeyValue(0) - PowerLevel

        If FuncID >= ConstantTable2.ConstantHashValue(0) Then

            If SubID = 0 Then
                For K As Integer = ConstantTable2.ConstantHashValue(1) To NumStag
                    ' When SubID is 0 the cumulative information is taken directly from InfoInc.
                    ' The incoming InfoInc values are therefore treated as cumulative fractions.
                    InfoCum(K) = InfoInc(K)
                Next
            End If

            ' The argument order maps SpendWork to SpendCum and PD to SpendInc, so PD briefly
            ' holds the incremental spend until the ReDim further down.
            ComputeBoundaryDeltas(NumStag, NumSkip, SkipArr, ALPHA, InfoInc, InfoCum, Tail, FuncID, FuncParm, FuncCust, BoundCap, SpendWork, PD, BL, BU, NumGrid, MinSpend, frmPnlTemp)

        End If

        Select Case CalcMode - ConstantTable2.ConstantHashValue(2)
            Case 0

                ' This is the starting drift for the search: the final bound plus
                ' StandardNormalQuantile(ZPower), divided by the square root of the last look's
                ' information. A zero InfoInc(NumStag) makes it infinite or NaN, because Double
                ' division does not throw.
                Drift = (BU(NumStag) + ApproximationMath.StandardNormalQuantile(ZPower)) / Math.Sqrt(InfoInc(NumStag))

                ' RegulaFalsiSearch refines Drift in place from the starting value. Because Drift
                ' is ByRef, the result reaches the caller's Del record.
                RegulaFalsiSearch(NumStag, InfoInc, BL, BU, ZPower, Drift, NumGrid, SearchParm, frmPnlTemp)
                AssembleSystem(NumStag, InfoInc, BL, BU, Drift, ZscoreNow, UP, UN, WorkValue1, WorkValue2, frmPnlTemp)
            Case 1

                ' With a fixed drift, no search is done, and UP and UN come straight from the
                ' given Drift.
                AssembleSystem(NumStag, InfoInc, BL, BU, Drift, ZscoreNow, UP, UN, WorkValue1, WorkValue2, frmPnlTemp)

        End Select

        'stopping probabilities under zero drift
        Dim StageProbs(NumStag) As Double

        ReDim UpperProbs(NumStag)
        ReDim LowerProbs(NumStag)

        ' In this call LowerProbs takes the slot that ZscoreNow takes on the drift paths,
        ' StageProbs takes UP's slot, and UpperProbs takes UN's slot.
        AssembleSystem(NumStag, InfoInc, BL, BU, ConstantTable2.ConstantKeyValue(5), LowerProbs, StageProbs, UpperProbs, WorkValue1, WorkValue2, frmPnlTemp)

        ' This ReDim discards the incremental spend that ComputeBoundaryDeltas left in PD, so PD
        ' ends up holding only the sums built below.
        ReDim PD(NumStag)

        SpendTotal = ConstantTable2.ConstantKeyValue(5)

        For K As Integer = ConstantTable2.ConstantHashValue(1) To NumStag

            ' Each stage's PD is the sum of the two per-stage arrays from the pass above, and
            ' SpendTotal is their running total over all stages.
            PD(K) = StageProbs(K) + UpperProbs(K)

            SpendTotal = SpendTotal + PD(K)

        Next K


    End Sub


    ''' <summary>
    ''' Turns spending amounts into upper and lower boundaries stage by stage. The first stage is
    ''' solved directly. Each later stage is solved against a grid of values carried forward from
    ''' the earlier stages, through FillInterpolatedGrid, RefineRootBracket, EvaluateKernelIntegral
    ''' and UpdateCoefficients. Whenever BoundCap clips a bound, the spend at that stage is
    ''' recomputed from the clipped bound. The next stage's increment is then re-derived from the
    ''' cumulative path, so the amount not spent moves forward to that stage.
    ''' </summary>
    Sub ComputeBoundaryDeltas(ByRef NumStag As Integer, ByRef NumSkip As Integer, ByRef SkipArr() As Integer, ByRef ALPHA As Double, ByRef InfoInc() As Double, ByRef InfoCum() As Double, ByRef Tail As Double, ByRef FuncID As Integer, ByRef FuncParm As Double, ByRef FuncCust() As Double, ByRef BoundCap As Double, ByRef SpendCum() As Double, ByRef SpendInc() As Double, ByRef BL() As Double, ByRef BU() As Double, ByRef NumGrid As Integer, ByRef MinSpend As Double, ByRef frmPnlTemp As PanelFrm)
        'fill boundaries and grid arrays stage by stage

        Dim MaxNSkipInfo As Integer = ConstantTable2.ConstantHashValue(149)

        ' Info is the grid step. GridCount is the span between the scaled bounds divided by Info
        ' times the stage's GridScale.
        Dim Info As Double = ConstantTable2.ConstantKeyValue(55)

        Dim GridScale(NumStag) As Double
        Dim BoundScale(NumStag) As Double
        ' The grid starts with ConstantTable2.ConstantHashValue(149) plus one slots and grows
        ' whenever a stage needs more points.
        Dim Grid(MaxNSkipInfo) As Double
        Dim LowScaled(NumStag) As Double
        Dim UpScaled(NumStag) As Double
        Dim GridCount(NumStag) As Integer

        Dim u As Double

        u = ConstantTable2.ConstantKeyValue(27)

        ' A non-positive cap is replaced by -u, so the BoundCap comparisons below always have a
        ' value to clip against.
        If BoundCap <= ConstantTable2.ConstantKeyValue(5) Then

            BoundCap = -u
        End If

        ' Fills SpendCum and SpendInc from the spending function. It must run before any bound is
        ' solved, because each stage's bound is derived from SpendInc.
        ComputeCumulativeSpend(FuncID, FuncParm, FuncCust, NumStag, NumSkip, SkipArr, ALPHA, Tail, InfoInc, SpendCum, SpendInc, MinSpend)

        ' GridScale and BoundScale are derived from InfoCum and convert between bounds and their
        ' scaled form on the grid.
        ComputeSqrtFactors(NumStag, InfoCum, GridScale, BoundScale)

        'keep the spending at the first stage between 0 and 1
        If SpendInc(ConstantTable2.ConstantHashValue(1)) < ConstantTable2.ConstantKeyValue(5) Or SpendInc(ConstantTable2.ConstantHashValue(1)) > ConstantTable2.ConstantKeyValue(0) Then
            SpendInc(ConstantTable2.ConstantHashValue(1)) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), SpendInc(ConstantTable2.ConstantHashValue(1)))
            SpendInc(ConstantTable2.ConstantHashValue(1)) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), SpendInc(ConstantTable2.ConstantHashValue(1)))
        End If

        ' The first stage is split three ways. When the stage spends nothing, the bound is set to
        ' -u. When it spends everything, the bound is ConstantTable2.ConstantKeyValue(5).
        ' Otherwise the bound is the StandardNormalQuantile of ConstantTable2.ConstantKeyValue(0)
        ' minus SpendInc/Tail.
        If SpendInc(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5) Then

            BU(ConstantTable2.ConstantHashValue(1)) = -u

            ' After clipping, the first stage's spend is recomputed from the capped bound. The
            ' second stage's increment becomes SpendCum at stage two minus this reduced cumulative
            ' amount, so the leftover spend goes to stage two.
            If BU(ConstantTable2.ConstantHashValue(1)) > BoundCap Then
                BU(ConstantTable2.ConstantHashValue(1)) = BoundCap
                SpendInc(ConstantTable2.ConstantHashValue(1)) = Tail * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(BU(ConstantTable2.ConstantHashValue(1))))
                SpendCum(ConstantTable2.ConstantHashValue(1)) = SpendInc(ConstantTable2.ConstantHashValue(1))
                If NumStag > ConstantTable2.ConstantHashValue(1) Then
                    SpendInc(ConstantTable2.ConstantHashValue(2)) = SpendCum(ConstantTable2.ConstantHashValue(2)) - SpendCum(ConstantTable2.ConstantHashValue(1))
                End If
            End If

            UpScaled(ConstantTable2.ConstantHashValue(1)) = BU(ConstantTable2.ConstantHashValue(1)) * GridScale(ConstantTable2.ConstantHashValue(1))

        ElseIf SpendInc(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(0) Then

            BU(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
            UpScaled(ConstantTable2.ConstantHashValue(1)) = BU(ConstantTable2.ConstantHashValue(1)) * GridScale(ConstantTable2.ConstantHashValue(1))

        Else

            ' SpendInc is divided by Tail because ComputeCumulativeSpend multiplied the spend by
            ' Tail, and each side receives only its share.
            BU(ConstantTable2.ConstantHashValue(1)) = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - SpendInc(ConstantTable2.ConstantHashValue(1)) / Tail)

            If BU(ConstantTable2.ConstantHashValue(1)) > BoundCap Then
                BU(ConstantTable2.ConstantHashValue(1)) = BoundCap
                SpendInc(ConstantTable2.ConstantHashValue(1)) = Tail * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(BU(ConstantTable2.ConstantHashValue(1))))
                SpendCum(ConstantTable2.ConstantHashValue(1)) = SpendInc(ConstantTable2.ConstantHashValue(1))
                If NumStag > ConstantTable2.ConstantHashValue(1) Then
                    SpendInc(ConstantTable2.ConstantHashValue(2)) = SpendCum(ConstantTable2.ConstantHashValue(2)) - SpendCum(ConstantTable2.ConstantHashValue(1))
                End If
            End If

            UpScaled(ConstantTable2.ConstantHashValue(1)) = BU(ConstantTable2.ConstantHashValue(1)) * GridScale(ConstantTable2.ConstantHashValue(1))

        End If

        ' When Tail equals ConstantTable2.ConstantKeyValue(0), the lower bound is fixed at u
        ' instead of mirroring the upper bound.
        If Tail = ConstantTable2.ConstantKeyValue(0) Then
            BL(ConstantTable2.ConstantHashValue(1)) = u
            LowScaled(ConstantTable2.ConstantHashValue(1)) = BL(ConstantTable2.ConstantHashValue(1)) * GridScale(ConstantTable2.ConstantHashValue(1))
        Else
            BL(ConstantTable2.ConstantHashValue(1)) = -BU(ConstantTable2.ConstantHashValue(1))
            LowScaled(ConstantTable2.ConstantHashValue(1)) = -UpScaled(ConstantTable2.ConstantHashValue(1))
        End If

        ' Int truncates before ConstantTable2.ConstantKeyValue(0) is added. For example, a span of
        ' 4.1 grid steps counts as 4 before that addition.
        GridCount(ConstantTable2.ConstantHashValue(1)) = CInt(Int((UpScaled(ConstantTable2.ConstantHashValue(1)) - LowScaled(ConstantTable2.ConstantHashValue(1))) / (Info * GridScale(ConstantTable2.ConstantHashValue(1)))) + ConstantTable2.ConstantKeyValue(0))

        ' Grows Grid with Preserve so that the points already stored for earlier stages are kept.
        If MaxNSkipInfo < GridCount(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantHashValue(1) Then
            MaxNSkipInfo = GridCount(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantHashValue(1)
            ReDim Preserve Grid(MaxNSkipInfo)
        End If

        ' A progress note is written to the notes box for every stage from
        ' ConstantTable2.ConstantHashValue(2) onward.
        For Stage As Integer = ConstantTable2.ConstantHashValue(2) To NumStag

            RichTextFormatter.InsertTaggedText(frmPnlTemp.RichTextBox_Notes, StringTable.GetString(1421391) & Stage)

            If Stage = ConstantTable2.ConstantHashValue(2) Then
                ' The grid is seeded only once, from the first stage's scaled bounds.
                ' UpdateCoefficients advances it for each later stage.
                FillInterpolatedGrid(LowScaled(ConstantTable2.ConstantHashValue(1)), UpScaled(ConstantTable2.ConstantHashValue(1)), GridScale(ConstantTable2.ConstantHashValue(1)), Grid, GridCount)
            End If

            'keep the spending at this stage between 0 and 1
            If SpendInc(Stage) < ConstantTable2.ConstantKeyValue(5) Or SpendInc(Stage) > ConstantTable2.ConstantKeyValue(0) Then
                SpendInc(Stage) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), SpendInc(Stage))
                SpendInc(Stage) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), SpendInc(Stage))
            End If

            ' Any spend below MinSpend, including a spend of exactly zero, takes the -u branch. A
            ' clipped bound then recomputes the spend through EvaluateKernelIntegral over the
            ' previous stage's grid.
            If SpendInc(Stage) < MinSpend Then

                BU(Stage) = -u

                If BU(Stage) > BoundCap Then
                    BU(Stage) = BoundCap
                    SpendInc(Stage) = Tail * EvaluateKernelIntegral(BU(Stage) * BoundScale(Stage), Grid, GridCount(Stage - ConstantTable2.ConstantHashValue(1)), LowScaled(Stage - ConstantTable2.ConstantHashValue(1)), UpScaled(Stage - ConstantTable2.ConstantHashValue(1)), Info, GridScale(Stage), NumGrid)
                    SpendCum(Stage) = SpendInc(Stage) + SpendCum(Stage - ConstantTable2.ConstantHashValue(1))
                    If NumStag > Stage Then
                        SpendInc(Stage + ConstantTable2.ConstantHashValue(1)) = SpendCum(Stage + ConstantTable2.ConstantHashValue(1)) - SpendCum(Stage)
                    End If
                End If

                UpScaled(Stage) = BU(Stage) * BoundScale(Stage)

            ElseIf SpendInc(Stage) = ConstantTable2.ConstantKeyValue(0) Then

                BU(Stage) = ConstantTable2.ConstantKeyValue(5)
                UpScaled(Stage) = BU(Stage) * GridScale(Stage)

            Else

                ' RefineRootBracket is given the per-side target SpendInc(Stage)/Tail and leaves
                ' the scaled upper bound in UpScaled(Stage). Dividing that by BoundScale(Stage)
                ' gives BU.
                RefineRootBracket(Grid, GridCount, Stage, Info, SpendInc(Stage) / Tail, GridScale(Stage), LowScaled, UpScaled, NumGrid)

                BU(Stage) = UpScaled(Stage) / BoundScale(Stage)

                ' This uses the same capping rule as stage one: the stage spend is recomputed from
                ' the grid and the leftover is pushed into the next stage's increment.
                If BU(Stage) > BoundCap Then
                    BU(Stage) = BoundCap
                    SpendInc(Stage) = Tail * EvaluateKernelIntegral(BU(Stage) * BoundScale(Stage), Grid, GridCount(Stage - ConstantTable2.ConstantHashValue(1)), LowScaled(Stage - ConstantTable2.ConstantHashValue(1)), UpScaled(Stage - ConstantTable2.ConstantHashValue(1)), Info, GridScale(Stage), NumGrid)
                    SpendCum(Stage) = SpendInc(Stage) + SpendCum(Stage - ConstantTable2.ConstantHashValue(1))
                    If NumStag > Stage Then
                        SpendInc(Stage + ConstantTable2.ConstantHashValue(1)) = SpendCum(Stage + ConstantTable2.ConstantHashValue(1)) - SpendCum(Stage)
                    End If
                End If

                UpScaled(Stage) = BU(Stage) * BoundScale(Stage)

            End If

            ' The lower side mirrors the upper side unless Tail equals
            ' ConstantTable2.ConstantKeyValue(0), in which case it stays fixed at u.
            If Tail = ConstantTable2.ConstantKeyValue(0) Then
                LowScaled(Stage) = u * BoundScale(Stage)
                BL(Stage) = u
            Else
                LowScaled(Stage) = -UpScaled(Stage)
                BL(Stage) = -BU(Stage)
            End If

            GridCount(Stage) = CInt(Int((UpScaled(Stage) - LowScaled(Stage)) / (Info * GridScale(Stage))) + ConstantTable2.ConstantKeyValue(0))

            If MaxNSkipInfo < GridCount(Stage) + ConstantTable2.ConstantHashValue(1) Then
                MaxNSkipInfo = GridCount(Stage) + ConstantTable2.ConstantHashValue(1)
                ReDim Preserve Grid(MaxNSkipInfo)
            End If

            ' The last stage has no next stage to prepare for, so UpdateCoefficients is not called
            ' for it.
            If Stage <> NumStag Then
                UpdateCoefficients(LowScaled, UpScaled, Stage, GridScale(Stage), Info, Grid, GridCount)
            End If

        Next Stage


    End Sub

    ''' <summary>
    ''' Fills the cumulative and incremental spend for each stage from ComputeSpentFraction. Skipped
    ''' stages carry the previous cumulative amount forward. Increments are clamped and any
    ''' increment below MinSpend is set to ConstantTable2.ConstantKeyValue(5).
    ''' </summary>
    Sub ComputeCumulativeSpend(ByRef FuncID As Integer, ByRef FuncParm As Double, ByRef FuncCust() As Double, ByRef NumStag As Integer, ByRef NumSkip As Integer, ByRef SkipArr() As Integer, ByRef ALPHA As Double, ByRef Tail As Double, ByRef InfoInc() As Double, ByRef SpendCum() As Double, ByRef SpendInc() As Double, ByRef MinSpend As Double)
        'cumulative and incremental alpha spent at each stage

        Dim ZsWork As Double
        Dim StagesSkip As Integer

        For K As Integer = ConstantTable2.ConstantHashValue(1) To NumStag

            ZsWork = ConstantTable2.ConstantKeyValue(5)

            If FuncID = ConstantTable2.ConstantHashValue(6) Then
                ZsWork = FuncCust(K)
            End If

            ' StagesSkip is reset only inside this branch. When NumSkip is not above
            ' ConstantTable2.ConstantHashValue(0), StagesSkip keeps its initial default for every
            ' stage.
            If NumSkip > ConstantTable2.ConstantHashValue(0) Then

                'check to see if stage is skipped
                StagesSkip = ConstantTable2.ConstantHashValue(0)

                For u As Integer = ConstantTable2.ConstantHashValue(1) To NumSkip
                    If K = SkipArr(u) Then
                        StagesSkip = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                Next

                If StagesSkip = ConstantTable2.ConstantHashValue(1) Then
                    If K > ConstantTable2.ConstantHashValue(1) Then
                        SpendCum(K) = SpendCum(K - ConstantTable2.ConstantHashValue(1))
                    Else
                        SpendCum(K) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Else
                    ' Tail is passed as the Sides argument, so ComputeSpentFraction returns the
                    ' spend for one side, and the multiplication below scales it back up.
                    SpendCum(K) = ComputeSpentFraction(FuncID, Tail, ALPHA, InfoInc(K), FuncParm, ZsWork)
                End If

            Else

                SpendCum(K) = ComputeSpentFraction(FuncID, Tail, ALPHA, InfoInc(K), FuncParm, ZsWork)

            End If

            ' A carried-forward cumulative value was already multiplied by Tail at its own stage,
            ' so skipped stages are not multiplied again.
            If StagesSkip <> ConstantTable2.ConstantHashValue(1) Then
                SpendCum(K) = Tail * SpendCum(K)
            End If

            ' Increments are differences of consecutive cumulative values. A skipped stage
            ' therefore gets an increment equal to the difference between equal values.
            If K <> ConstantTable2.ConstantHashValue(1) Then
                SpendInc(K) = SpendCum(K) - SpendCum(K - ConstantTable2.ConstantHashValue(1))
            Else
                SpendInc(K) = SpendCum(ConstantTable2.ConstantHashValue(1))
            End If

            'keep the incremental spending between 0 and 1
            If SpendInc(K) < ConstantTable2.ConstantKeyValue(5) Or SpendInc(K) > ConstantTable2.ConstantKeyValue(0) Then
                SpendInc(K) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), SpendInc(K))
                SpendInc(K) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), SpendInc(K))
            End If

            ' Increments below MinSpend are dropped here. ComputeBoundaryDeltas then treats that
            ' stage with its -u branch.
            If SpendInc(K) < MinSpend Then
                SpendInc(K) = ConstantTable2.ConstantKeyValue(5)
            End If

        Next K

    End Sub

    ''' <summary>
    ''' Returns the cumulative alpha spent at InfoFrac for the spending function chosen by FuncID.
    ''' Cases 0 and 2 to 6 scale by the per-side alpha, case 1 has its own formula, and case 7
    ''' returns CustomValue as given. Any other FuncID returns Spent's Double default.
    ''' </summary>
    Function ComputeSpentFraction(ByVal FuncID As Integer, ByVal Sides As Double, ByVal Alpha As Double, ByVal InfoFrac As Double, ByVal FuncParm As Double, ByVal CustomValue As Double) As Double
        'alpha spent by the spending function at the given information fraction

        Dim Spent As Double
        Dim Numerator As Double
        Dim Denominator As Double

        ' The per-side share of alpha. For example, Alpha 0.05 with Sides 2 gives 0.025.
        Dim AlphaPerSide As Double = Alpha / Sides

        Select Case FuncID
            Case 0
                ' When FuncParm equals ConstantTable2.ConstantKeyValue(5), the spend is linear in
                ' InfoFrac. Otherwise it is a ratio of two exponential terms in FuncParm, which
                ' avoids a zero denominator at that value.
                If FuncParm = ConstantTable2.ConstantKeyValue(5) Then
                    Spent = AlphaPerSide * InfoFrac
                Else
                    Numerator = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-FuncParm * InfoFrac)
                    Denominator = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-FuncParm)
                    Spent = AlphaPerSide * Numerator / Denominator
                End If
            Case 2
                Spent = AlphaPerSide * Math.Log(ConstantTable2.ConstantKeyValue(0) + (Math.Exp(ConstantTable2.ConstantKeyValue(0)) - ConstantTable2.ConstantKeyValue(0)) * InfoFrac)
            Case 1
                Spent = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - AlphaPerSide / ConstantTable2.ConstantKeyValue(8)) / Math.Sqrt(InfoFrac)))
            Case 3
                ' Linear spend. With Alpha 0.05, Sides 2 and InfoFrac 0.5, this gives 0.025 times
                ' 0.5, which is 0.0125.
                Spent = AlphaPerSide * InfoFrac
            Case 4
                Spent = AlphaPerSide * InfoFrac ^ ConstantTable2.ConstantKeyValue(33)
            Case 5
                Spent = AlphaPerSide * InfoFrac ^ ConstantTable2.ConstantKeyValue(8)
            Case 6
                ' Power-family spend with the caller's exponent. With Alpha 0.05, Sides 1,
                ' InfoFrac 0.25 and FuncParm 2, this gives 0.05 times 0.0625, which is 0.003125.
                Spent = AlphaPerSide * InfoFrac ^ FuncParm
            Case 7
                ' The custom value is returned without the per-side scaling, and callers such as
                ' ComputeCumulativeSpend still multiply it by Tail afterwards.
                Spent = CustomValue
        End Select

        Return Spent

    End Function

    ''' <summary>
    ''' Writes either a scaled ratio (Mode 0) or a difference (Mode
    ''' ConstantTable2.ConstantHashValue(1)) of Current and Reference into Result. Inputs that fail
    ''' the guards get ConstantTable2.ConstantKeyValue(9), and any other Mode leaves Result
    ''' unchanged.
    ''' </summary>
    Sub ComputeIncrementalPct(ByVal Mode As Integer, ByRef Result As Double, ByRef Current As Double, ByRef Reference As Double)

        Select Case Mode
            Case 0
                'ratio of current amount to reference amount
                If Reference > ConstantTable2.ConstantKeyValue(5) And Current >= ConstantTable2.ConstantKeyValue(5) Then
                    ' The guard requires Reference to be above ConstantTable2.ConstantKeyValue(5),
                    ' so the division never uses a Reference at or below it. The ratio is then
                    ' scaled by ConstantTable2.ConstantKeyValue(10).
                    Result = ConstantTable2.ConstantKeyValue(10) * Current / Reference
                Else
                    Result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case ConstantTable2.ConstantHashValue(1)
                'difference between current amount and reference amount
                If Reference >= ConstantTable2.ConstantKeyValue(5) And Current >= ConstantTable2.ConstantKeyValue(5) Then
                    ' For this mode Reference may equal ConstantTable2.ConstantKeyValue(5),
                    ' because no division happens and only the subtraction is needed.
                    Result = Current - Reference
                Else
                    Result = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

    End Sub
End Module
