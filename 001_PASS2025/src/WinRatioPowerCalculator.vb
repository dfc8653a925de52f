' Converts one input column and per-set stratum tables into per-stratum vectors, computes the
' power of a stratified win-ratio comparison from them, splits totals into whole units, and
' proposes the next value for an iterative search. ConvertWinRatioInputs sizes each vector to
' NumStrata + ConstantHashValue(1) entries, fills stratum sizes through AllocateProportionally,
' then maps each stratum's SetId to its set's ratio, probabilities, weight and label.
' ComputeWinRatioPower reads those vectors, keeps totals in slot ConstantHashValue(0), and writes
' PowerTrial. AllocateProportionally ends with AdjustAllocation. NextSearchValue counts iterations
' and moves within lowerValue and upperValue.
Partial Module WinRatioPowerCalculator
    ''' <summary>
    ''' Reads the scalar inputs from fixed rows of the column, allocates the per-stratum arrays,
    ''' fills stratum and group sizes according to SolveFor and the allocation flags, and converts
    ''' each stratum's set parameters. The arrays must exist before AllocatePopulation or
    ''' AllocateSample writes them, and Ptie must be read before the stratum loop, which uses it in
    ''' both probability formulas. iterations, lowerValue and upperValue are reset here; they are
    ''' the same kinds of values NextSearchValue updates.
    ''' </summary>
    Private Sub ConvertWinRatioInputs(ByRef status As Integer, ByRef iterations As Integer, ByRef column As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef strata As PowerTypes.WinRatioStrataType, ByRef detail As PowerTypes.WinRatioStrataDetailType, ByRef inputMatrix As Double(,))
        Dim labelCounter As Integer
        Dim solveFor As Integer
        Dim lastStratum As Integer
        Dim stratum As Integer
        Dim labels As String()
        Dim percents As Double()
        Dim split As Double()
        Dim stratumIndex As Integer
        Dim setIndex As Integer
        Dim inputStep As Integer
        Dim loopStep As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo SelectInput
DispatchInput:
        inputStep = inputStep Xor ConstantTable2.ConstantHashValue(633)
        Select Case inputStep
            Case -173
                detail.NhK = inputMatrix(ConstantTable2.ConstantHashValue(7), column)
                GoTo ReadTies
            Case -172
                ' SolveFor equal to ConstantHashValue(1) builds stratum sizes from the population
                ' settings, ConstantHashValue(12) only sets sample allocation weights, and any
                ' other value skips both and keeps the step sequence going.
                If solveFor = ConstantTable2.ConstantHashValue(1) Then
                    GoTo AllocatePopulation
                End If
                If solveFor = ConstantTable2.ConstantHashValue(12) Then
                    GoTo AllocateSample
                End If
                inputStep = -24
                GoTo DispatchInput
            Case -171
                ' Each vector has NumStrata + ConstantHashValue(1) elements so strata can be
                ' indexed up to NumStrata with a leading slot spare; ComputeWinRatioPower stores
                ' totals in slot ConstantHashValue(0).
                detail.vNh = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                detail.vN1 = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                inputStep = -32
                GoTo DispatchInput
            Case -170
                detail.SampleAllocVector = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                detail.vSC = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                inputStep = -17
                GoTo DispatchInput
            Case -169
                detail.vN2 = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                detail.vWR = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                inputStep = -21
                GoTo DispatchInput
            Case -168
                detail.vWt = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                solveFor = strata.SolveFor
                inputStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                GoTo DispatchInput
            Case -167
                detail.PctN1 = inputMatrix(ConstantTable2.ConstantHashValue(15), column)
                detail.KpKw = inputMatrix(ConstantTable2.ConstantHashValue(6), column)
                inputStep = -20
                GoTo DispatchInput
            Case -166
                detail.Alpha = inputMatrix(ConstantTable2.ConstantHashValue(2), column)
                detail.N = inputMatrix(ConstantTable2.ConstantHashValue(12), column)
                inputStep = -28
                GoTo DispatchInput
            Case -165
                detail.AltHypo = strata.AltHypo
                detail.SetLab = New String(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                inputStep = -30
                GoTo DispatchInput
            Case -164
                detail.vPW = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                detail.vPL = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                inputStep = -31
                GoTo DispatchInput
            Case -163
                iterations = ConstantTable2.ConstantHashValue(0)
                lowerValue = ConstantTable2.ConstantKeyValue(9)
                inputStep = -23
                GoTo DispatchInput
            Case -162
                upperValue = ConstantTable2.ConstantKeyValue(9)
                detail.Power = inputMatrix(ConstantTable2.ConstantHashValue(1), column)
                inputStep = -19
                GoTo DispatchInput
            Case -161
                GoTo BuildLabels
        End Select
SelectInput:
        inputStep = TrialBoundsThree.GetCaseValue(86)
        GoTo DispatchInput
AllocatePopulation:
        ' InAllocP 0 gives every stratum the same size NhK; 1 takes each stratum's size from its
        ' set's sNh; 2 splits N with equal weights, so sizes come out nearly equal; 3 splits N in
        ' proportion to each set's sSA. Any other value leaves vNh as allocated. Cases 2 and 3
        ' pass vNh ByRef, so AllocateProportionally replaces the array rather than filling the
        ' earlier one.
        Select Case detail.InAllocP
            Case 0
                detail.Nh = New Double(detail.NumStrata + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.vNh(stratumIndex) = detail.NhK
                Next
            Case 1
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.vNh(stratumIndex) = strata.sNh(CInt(detail.SetId(stratumIndex)))
                Next
            Case 2
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.SampleAllocVector(stratumIndex) = ConstantTable2.ConstantKeyValue(0)
                Next
                AllocateProportionally(detail.NumStrata, detail.N, detail.SampleAllocVector, detail.vNh)
            Case 3
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.SampleAllocVector(stratumIndex) = strata.sSA(CInt(detail.SetId(stratumIndex)))
                Next
                AllocateProportionally(detail.NumStrata, detail.N, detail.SampleAllocVector, detail.vNh)
        End Select
        ' Only the ratio between the two percent entries matters, because AllocateProportionally
        ' divides each weight by their sum; entries in the ratio 2:3 with a stratum size of 25
        ' give group sizes 10 and 15.
        percents = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
        percents(ConstantTable2.ConstantHashValue(1)) = detail.PctN1
        percents(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(10) - detail.PctN1
        split = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
        ' Each stratum is split on its own, so rounding leftovers are settled inside that stratum
        ' and, for a whole-number vNh, vN1 plus vN2 add back to it exactly.
        For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
            AllocateProportionally(ConstantTable2.ConstantHashValue(2), detail.vNh(stratumIndex), percents, split)
            detail.vN1(stratumIndex) = split(ConstantTable2.ConstantHashValue(1))
            detail.vN2(stratumIndex) = split(ConstantTable2.ConstantHashValue(2))
        Next
        GoTo BuildLabels
AllocateSample:
        ' Only the sample allocation weights are set here: equal weights for InAllocN 0, or each
        ' set's sSA for ConstantHashValue(1); vNh is not filled on this path.
        Select Case detail.InAllocN
            Case 0
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.SampleAllocVector(stratumIndex) = ConstantTable2.ConstantKeyValue(0)
                Next
            Case ConstantTable2.ConstantHashValue(1)
                For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
                    detail.SampleAllocVector(stratumIndex) = strata.sSA(CInt(detail.SetId(stratumIndex)))
                Next
        End Select
BuildLabels:
        ' Labels are indexed by set id, so SetId values must fall inside this array; slots given
        ' no text here stay Nothing, which concatenates as empty.
        labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(2304685)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(2304657)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(2304659)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(2302659)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(2302934)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(2306221)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(2306223)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(2306299)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(2306290)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(2306548)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(2306515)
        GoTo SelectLoop
DispatchLoop:
        loopStep = loopStep Xor ConstantTable2.ConstantHashValue(208)
        Select Case loopStep
            Case -170
                labelCounter = ConstantTable2.ConstantHashValue(0)
                loopStep = -21
                GoTo DispatchLoop
            Case -169
                stratum = ConstantTable2.ConstantHashValue(1)
                loopStep = -22
                GoTo DispatchLoop
            Case -168
                lastStratum = detail.NumStrata
                loopStep = -28
                GoTo DispatchLoop
            Case -167
                GoTo CheckStratum
        End Select
SelectLoop:
        loopStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo DispatchLoop
ConvertStratum:
        ' SetId links a stratum to its set, and every per-set table in strata is read at that
        ' index, so strata in the same set share their parameters.
        setIndex = CInt(detail.SetId(stratum))
        detail.vSC(stratum) = strata.sSC(setIndex)
        detail.SetLab(stratum) = labels(setIndex)
        ' When the set's sSC exceeds ConstantKeyValue(0) each stratum gets a running number after
        ' its set label; the counter restarts only at the stratum recorded in FirstStrataInSet, so
        ' strata of one set are numbered in the order they appear from there.
        If strata.sSC(setIndex) > ConstantTable2.ConstantKeyValue(0) Then
            If detail.FirstStrataInSet(setIndex) = stratum Then
                labelCounter = ConstantTable2.ConstantHashValue(0)
            End If
            labelCounter += ConstantTable2.ConstantHashValue(1)
            detail.SetLab(stratum) &= labelCounter.ToString()
        End If
        ' InWR 0 starts from a given win ratio, optionally scaled by KpKw, and derives loss then
        ' win probability; InWR ConstantHashValue(1) starts from a given win probability and
        ' derives loss probability and the ratio. In both, vPW + vPL + Ptie equals
        ' ConstantKeyValue(0). Any other InWR leaves the three entries at the zeros New Double
        ' supplied.
        Select Case strata.InWR
            Case 0
                Select Case strata.KWRFlag
                    Case 0
                        detail.vWR(stratum) = strata.sWR(setIndex)
                    Case ConstantTable2.ConstantHashValue(1)
                        detail.vWR(stratum) = strata.sWR(setIndex) * detail.KpKw
                End Select
                detail.vPL(stratum) = (ConstantTable2.ConstantKeyValue(0) - detail.Ptie) / (ConstantTable2.ConstantKeyValue(0) + detail.vWR(stratum))
                detail.vPW(stratum) = ConstantTable2.ConstantKeyValue(0) - detail.Ptie - detail.vPL(stratum)
            Case ConstantTable2.ConstantHashValue(1)
                Select Case strata.KPwinFlag
                    Case 0
                        detail.vPW(stratum) = strata.sPW(setIndex)
                    Case ConstantTable2.ConstantHashValue(1)
                        detail.vPW(stratum) = strata.sPW(setIndex) * detail.KpKw
                End Select
                detail.vPL(stratum) = ConstantTable2.ConstantKeyValue(0) - detail.Ptie - detail.vPW(stratum)
                ' The ratio is formed only when vPL differs from ConstantKeyValue(5); otherwise
                ' vWR takes that constant. Out-of-range probabilities are not rejected here;
                ' ComputeWinRatioPower counts them in BoundaryCheck.
                If detail.vPL(stratum) <> ConstantTable2.ConstantKeyValue(5) Then
                    detail.vWR(stratum) = detail.vPW(stratum) / detail.vPL(stratum)
                Else
                    detail.vWR(stratum) = ConstantTable2.ConstantKeyValue(5)
                End If
        End Select
        ' Weights are ConstantKeyValue(0) for every stratum or taken per set from sWt; any other
        ' InWts leaves zero weights, which drop the stratum out of every weighted sum in
        ' ComputeWinRatioPower.
        Select Case strata.InWts
            Case 0
                detail.vWt(stratum) = ConstantTable2.ConstantKeyValue(0)
            Case ConstantTable2.ConstantHashValue(1)
                detail.vWt(stratum) = strata.sWt(setIndex)
        End Select
        stratum += ConstantTable2.ConstantHashValue(1)
        GoTo CheckStratum
ReadTies:
        ' Ptie is read inside the input sequence because both probability formulas in
        ' ConvertStratum subtract it.
        detail.Ptie = inputMatrix(ConstantTable2.ConstantHashValue(8), column)
        inputStep = -18
        GoTo DispatchInput
CheckStratum:
        ' The loop runs from the stratum value set in the loop setup up to lastStratum; if
        ' NumStrata is below that start, no stratum is converted.
        If stratum <= lastStratum Then
            GoTo ConvertStratum
        End If
    End Sub

    ''' <summary>
    ''' Splits total across count entries in proportion to weights using whole units: each entry
    ''' first gets the floor of its exact share, then leftover units go one at a time to the entry
    ''' whose exact share exceeds its allocation most. allocation is replaced by a new array, slot
    ''' ConstantHashValue(0) gets the sum of the entries, and AdjustAllocation runs last. With total
    ''' 10 and three equal weights the floors are 3, 3, 3 and the leftover unit goes to the first
    ''' entry, giving 4, 3, 3.
    ''' </summary>
    Private Sub AllocateProportionally(ByVal count As Integer, ByVal total As Double, ByRef weights As Double(), ByRef allocation As Double())
        Dim exactTotal As Double
        Dim assignedTotal As Double
        Dim lastIndex As Integer
        Dim index As Integer
        Dim bestIndex As Integer
        Dim lastCandidate As Integer
        Dim candidate As Integer
        Dim weightSum As Double
        Dim shares As Double()
        Dim exact As Double()
        Dim weightIndex As Integer
        Dim shareIndex As Integer
        Dim extraIndex As Integer
        Dim bestGap As Double
        Dim gap As Double
        Dim sumIndex As Integer
        Dim setupStep As Integer
        Dim roundStep As Integer
        Dim searchStep As Integer

        ' A count below ConstantHashValue(1) returns without touching allocation; a single entry
        ' receives the whole total with no rounding.
        If count >= ConstantTable2.ConstantHashValue(1) Then
            If count = ConstantTable2.ConstantHashValue(1) Then
                allocation = New Double(ConstantTable2.ConstantHashValue(2) - 1) {}
                allocation(ConstantTable2.ConstantHashValue(1)) = total
                Return
            End If
            weightSum = ConstantTable2.ConstantKeyValue(5)
            For weightIndex = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                weightSum += weights(weightIndex)
            Next
            ' A weight sum equal to ConstantKeyValue(5) yields a fresh zero-filled array, and
            ' neither the remainder pass nor AdjustAllocation runs.
            If weightSum = ConstantTable2.ConstantKeyValue(5) Then
                allocation = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
                Return
            End If
            shares = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
            For shareIndex = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                ' Shares are normalised by the weight sum, so the caller's weights need not add to
                ' any particular value; weights in ratio 1:3 give shares 0.25 and 0.75.
                shares(shareIndex) = weights(shareIndex) / weightSum
            Next
            exact = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
            GoTo SelectSetup
DispatchSetup:
            setupStep = setupStep Xor ConstantTable2.ConstantHashValue(681)
            Select Case setupStep
                Case -178
                    exactTotal = ConstantTable2.ConstantKeyValue(5)
                    setupStep = -28
                    GoTo DispatchSetup
                Case -177
                    index = ConstantTable2.ConstantHashValue(1)
                    setupStep = -27
                    GoTo DispatchSetup
                Case -176
                    lastIndex = count
                    setupStep = -7
                    GoTo DispatchSetup
                Case -175
                    allocation = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
                    setupStep = -8
                    GoTo DispatchSetup
                Case -174
                    assignedTotal = ConstantTable2.ConstantKeyValue(5)
                    setupStep = -26
                    GoTo DispatchSetup
                Case -173
                    GoTo RoundShares
            End Select
SelectSetup:
            setupStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            GoTo DispatchSetup
RoundShares:
            ' For each entry the exact amount is total times its share, its floor becomes the
            ' starting allocation, and assignedTotal collects the floors; the loop bounds come
            ' from index and lastIndex set in the setup sequence.
            For index = index To lastIndex Step ConstantTable2.ConstantHashValue(1)
                exact(index) = total * shares(index)
                GoTo SelectRound
DispatchRound:
                roundStep = roundStep Xor ConstantTable2.ConstantHashValue(218)
                Select Case roundStep
                    Case -178
                        Continue For
                    Case -183
                        roundStep = -26
                        GoTo DispatchRound
                    Case -182
                        roundStep = -29
                        GoTo DispatchRound
                    Case -181
                        allocation(index) = Math.Floor(exact(index))
                        roundStep = SampleSizeCalculator2.SelectConstant(81)
                        GoTo DispatchRound
                    Case -180
                        exactTotal += exact(index)
                        roundStep = -25
                        GoTo DispatchRound
                    Case -179
                        assignedTotal += allocation(index)
                        roundStep = -28
                        GoTo DispatchRound
                End Select
SelectRound:
                roundStep = TrialBoundsThree.GetCaseValue(103)
                GoTo DispatchRound
            Next
            ' CInt rounds total - assignedTotal to the nearest whole number, so a fractional total
            ' can round the count of extra units; each pass hands out one unit.
            For extraIndex = ConstantTable2.ConstantHashValue(1) To CInt(total - assignedTotal) Step ConstantTable2.ConstantHashValue(1)
                bestGap = ConstantTable2.ConstantHashValue(0) - count
                GoTo SelectSearch
DispatchSearch:
                searchStep = searchStep Xor ConstantTable2.ConstantHashValue(53)
                Select Case searchStep
                    Case 170
                        lastCandidate = count
                        searchStep = ConstantTable2.ConstantHashValue(15)
                        GoTo DispatchSearch
                    Case 171
                        candidate = ConstantTable2.ConstantHashValue(1)
                        searchStep = 3
                        GoTo DispatchSearch
                    Case 172
                        bestIndex = ConstantTable2.ConstantHashValue(0)
                        searchStep = 4
                        GoTo DispatchSearch
                    Case 173
                        GoTo FindLargestGap
                End Select
SelectSearch:
                searchStep = ConstantTable2.ConstantHashValue(2)
                GoTo DispatchSearch
FindLargestGap:
                ' Strict > gives a tie to the earliest entry, and an entry that just received a
                ' unit has a smaller gap, so units spread across entries instead of piling on one.
                For candidate = candidate To lastCandidate Step ConstantTable2.ConstantHashValue(1)
                    gap = exact(candidate) - allocation(candidate)
                    If gap > bestGap Then
                        bestGap = gap
                        bestIndex = candidate
                    End If
                Next
                ' If no gap beat the starting bestGap, bestIndex stays at ConstantHashValue(0) and
                ' the unit goes to entry ConstantHashValue(1), so every leftover unit is still
                ' placed.
                If bestIndex > ConstantTable2.ConstantHashValue(0) Then
                    allocation(bestIndex) += ConstantTable2.ConstantKeyValue(0)
                Else
                    allocation(ConstantTable2.ConstantHashValue(1)) += ConstantTable2.ConstantKeyValue(0)
                End If
            Next
            ' The total is recomputed from the rounded entries, so it matches what was handed out
            ' rather than the requested total.
            allocation(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            For sumIndex = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                allocation(ConstantTable2.ConstantHashValue(0)) += allocation(sumIndex)
            Next
            ' AdjustAllocation only moves units between entries, so the total just stored stays
            ' correct.
            AdjustAllocation(count, allocation, weights)
        End If
    End Sub

    ''' <summary>
    ''' Computes a stratified win-ratio power: each stratum's win and loss probabilities are
    ''' weighted by vWt times vNh, the pooled ratio is winSum / lossSum, and its logarithm scaled by
    ''' logVariance is compared with a critical value chosen by AltHypo. logVariance combines a
    ''' tie-and-allocation factor from Ptie and the pooled group fraction with the weight factor
    ''' varianceSum / sizeSum squared. Any failed precondition exits through Done, leaving
    ''' PowerTrial as the summary sequence last set it.
    ''' </summary>
    Private Sub ComputeWinRatioPower(ByRef strata As PowerTypes.WinRatioStrataType, ByRef detail As PowerTypes.WinRatioStrataDetailType)
        Dim zAlpha As Double
        Dim groupFraction As Double
        Dim tieFactor As Double
        Dim allocationFactor As Double
        Dim winSum As Double
        Dim lossSum As Double
        Dim varianceSum As Double
        Dim sizeSum As Double
        Dim varianceFactor As Double
        Dim probability As Double
        Dim stratumIndex As Integer
        Dim weightFactor As Double
        Dim logVariance As Double
        Dim zStatistic As Double
        Dim upperArgument As Double
        Dim lowerArgument As Double
        Dim lowerBound As Double
        Dim upperBound As Double
        Dim lowerTail As Double
        Dim twoSidedProbability As Double
        Dim stratumStep As Integer
        Dim summaryStep As Integer
        Dim skipPower As Integer

        ' Offset 0 takes the quantile of the complement of alpha, offset 1 of alpha itself, offset
        ' 2 of the complement of alpha divided by ConstantKeyValue(8); any other AltHypo leaves
        ' zAlpha at zero.
        Select Case detail.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 1
                zAlpha = ApproximationMath.StandardNormalQuantile(detail.Alpha)
            Case 0
                probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
                zAlpha = ApproximationMath.StandardNormalQuantile(probability)
            Case 2
                probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        End Select
        ' Slot ConstantHashValue(0) of the size vectors accumulates totals, so it is cleared
        ' first; otherwise a repeated call would add onto earlier totals.
        detail.vNh(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        detail.vN1(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        detail.vN2(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        winSum = ConstantTable2.ConstantKeyValue(5)
        lossSum = ConstantTable2.ConstantKeyValue(5)
        varianceSum = ConstantTable2.ConstantKeyValue(5)
        sizeSum = ConstantTable2.ConstantKeyValue(5)
        detail.BoundaryCheck = ConstantTable2.ConstantHashValue(0)
        For stratumIndex = ConstantTable2.ConstantHashValue(1) To detail.NumStrata Step ConstantTable2.ConstantHashValue(1)
            ' Each stratum whose vPL, and separately whose vPW, fails the range comparison against
            ' ConstantKeyValue(5) and ConstantKeyValue(0) adds one to BoundaryCheck; any nonzero
            ' count later stops the power calculation.
            If If(Not (detail.vPL(stratumIndex) <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or If(Not (detail.vPL(stratumIndex) >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                detail.BoundaryCheck += ConstantTable2.ConstantHashValue(1)
            End If
            If If(Not (detail.vPW(stratumIndex) <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or If(Not (detail.vPW(stratumIndex) >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                detail.BoundaryCheck += ConstantTable2.ConstantHashValue(1)
            End If
            detail.vN1(ConstantTable2.ConstantHashValue(0)) += detail.vN1(stratumIndex)
            GoTo StartStratumSums
DispatchStratumSums:
            stratumStep = stratumStep Xor ConstantTable2.ConstantHashValue(636)
            Select Case stratumStep
                Case 186
                    Continue For
                Case 180
                    ' varianceSum adds vWt squared times vNh cubed and sizeSum adds vWt times vNh
                    ' squared; one stratum with weight 1 and size 10 gives 1000 and 100, so the
                    ' weight factor is 1000 / 100 / 100 = 0.1.
                    varianceSum += detail.vWt(stratumIndex) * detail.vWt(stratumIndex) * detail.vNh(stratumIndex) * detail.vNh(stratumIndex) * detail.vNh(stratumIndex)
                    stratumStep = 6
                    GoTo DispatchStratumSums
                Case 181
                    detail.vN2(ConstantTable2.ConstantHashValue(0)) += detail.vN2(stratumIndex)
                    stratumStep = 8
                    GoTo DispatchStratumSums
                Case 182
                    sizeSum += detail.vWt(stratumIndex) * detail.vNh(stratumIndex) * detail.vNh(stratumIndex)
                    stratumStep = 10
                    GoTo DispatchStratumSums
                Case 183
                    ' lossSum and winSum weight each stratum's probability by vWt times vNh, so
                    ' larger strata count more; the pooled win ratio is their quotient.
                    lossSum += detail.vWt(stratumIndex) * detail.vNh(stratumIndex) * detail.vPL(stratumIndex)
                    stratumStep = 4
                    GoTo DispatchStratumSums
                Case 184
                    detail.vNh(ConstantTable2.ConstantHashValue(0)) += detail.vNh(stratumIndex)
                    stratumStep = ConstantTable2.ConstantHashValue(25)
                    GoTo DispatchStratumSums
                Case 185
                    winSum += detail.vWt(stratumIndex) * detail.vNh(stratumIndex) * detail.vPW(stratumIndex)
                    stratumStep = 7
                    GoTo DispatchStratumSums
            End Select
StartStratumSums:
            stratumStep = ConstantTable2.ConstantHashValue(15)
            GoTo DispatchStratumSums
        Next
        ' N is replaced by the sum of stratum sizes, so after this call it reflects the rounded
        ' allocation rather than the value read from the matrix.
        detail.N = detail.vNh(ConstantTable2.ConstantHashValue(0))
        GoTo StartSummary
DispatchSummary:
        summaryStep = summaryStep Xor ConstantTable2.ConstantHashValue(191)
        Select Case summaryStep
            Case 171
                If detail.BoundaryCheck = 0 Then
                    GoTo BoundsPassed
                End If
                summaryStep = 6
                GoTo DispatchSummary
            Case 172
                ' allocationFactor uses the pooled fraction in group 1 and the non-tie
                ' probability; it is zero when groupFraction is zero, for example with an empty
                ' group 1, and the positivity check below then skips the power.
                allocationFactor = ConstantTable2.ConstantKeyValue(51) * groupFraction * (ConstantTable2.ConstantKeyValue(0) - groupFraction) * (ConstantTable2.ConstantKeyValue(0) - detail.Ptie)
                summaryStep = 25
                GoTo DispatchSummary
            Case 173
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                summaryStep = ConstantTable2.ConstantHashValue(7)
                GoTo DispatchSummary
            Case 174
                varianceFactor = ConstantTable2.ConstantKeyValue(9)
                summaryStep = 5
                GoTo DispatchSummary
            Case 175
                tieFactor = ConstantTable2.ConstantKeyValue(50) * (ConstantTable2.ConstantKeyValue(0) + detail.Ptie)
                summaryStep = 24
                GoTo DispatchSummary
            Case 176
                detail.vWR(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(9)
                summaryStep = 31
                GoTo DispatchSummary
            Case 177
                ' The pooled fraction is the share of all group-1 subjects across strata; a zero
                ' size total makes it NaN or infinite, and comparisons with NaN then fail the
                ' checks below.
                groupFraction = detail.vN1(ConstantTable2.ConstantHashValue(0)) / detail.vNh(ConstantTable2.ConstantHashValue(0))
                summaryStep = 27
                GoTo DispatchSummary
            Case 178
                skipPower = 1
                GoTo CheckSkip
        End Select
StartSummary:
        summaryStep = ConstantTable2.ConstantHashValue(66)
        GoTo DispatchSummary
BoundsPassed:
        skipPower = 0
CheckSkip:
        ' A nonzero BoundaryCheck sets skipPower, so strata with out-of-range probabilities leave
        ' PowerTrial as the summary sequence set it.
        If skipPower <> 0 Then
            GoTo Done
        End If
        ' Each guard sends failing intermediates to Done before they reach a division, Math.Log or
        ' Math.Sqrt; comparisons with NaN are false, so NaN inputs exit here too.
        If Not (sizeSum * sizeSum > ConstantTable2.ConstantKeyValue(5) And allocationFactor > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Done
        End If
        varianceFactor = tieFactor / allocationFactor
        weightFactor = ConstantTable2.ConstantKeyValue(9)
        weightFactor = varianceSum / sizeSum / sizeSum
        If Not (varianceFactor > ConstantTable2.ConstantKeyValue(5) And weightFactor > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Done
        End If
        ' logVariance is the product of the tie-and-allocation factor and the weight factor; its
        ' square root scales the log ratio into zStatistic.
        logVariance = varianceFactor * weightFactor
        If Not (lossSum > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Done
        End If
        detail.vWR(ConstantTable2.ConstantHashValue(0)) = winSum / lossSum
        If Not (detail.vWR(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo Done
        End If
        ' For example, a pooled ratio whose natural log is 1 with logVariance 0.04 gives
        ' zStatistic 1 / 0.2 = 5.
        zStatistic = Math.Log(detail.vWR(ConstantTable2.ConstantHashValue(0))) / Math.Sqrt(logVariance)
        Select Case detail.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' Offset 0 takes the upper tail beyond zAlpha - zStatistic and offset 1 the lower
                ' tail below it; a larger zStatistic raises the first result and lowers the
                ' second.
                upperArgument = zAlpha - zStatistic
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperArgument)
                Return
            Case 1
                lowerArgument = zAlpha - zStatistic
                detail.PowerTrial = ApproximationMath.StandardNormalCdf(lowerArgument)
                Return
            Case 2
                ' Two-sided power is the probability outside the interval from -zAlpha -
                ' zStatistic to zAlpha - zStatistic; the width is twice zAlpha, so the bounds come
                ' out reversed exactly when zAlpha is negative, which is when the call below runs.
                lowerBound = -zAlpha - zStatistic
                upperBound = zAlpha - zStatistic
                If upperBound < lowerBound Then
                    NumericHelpers.SwapDoubleRefs(upperBound, lowerBound)
                End If
                lowerTail = ApproximationMath.StandardNormalCdf(lowerBound)
                twoSidedProbability = ApproximationMath.StandardNormalCdf(upperBound) - lowerTail
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - twoSidedProbability
            Case Else
                ' Any other AltHypo returns without writing PowerTrial.
                Return
        End Select
Done:
    End Sub

    ''' <summary>
    ''' Produces the next trial value for an iterative search. It first increments iterations; when
    ''' the count equals ConstantHashValue(1) it picks a starting value from mode alone, otherwise
    ''' it steps between lowerValue and upperValue. The caller has to move lowerValue or upperValue
    ''' after judging each trial, since this routine only reads them, apart from collapsing
    ''' lowerValue onto upperValue when the interval is small.
    ''' </summary>
    Private Sub NextSearchValue(ByRef mode As Integer, ByRef iterations As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef scale As Double, ByRef nextValue As Double)
        Dim iterationCopy As Integer
        Dim modeCopy As Integer
        Dim width As Double
        Dim selector As Integer
        Dim router As Integer
        Dim widthStep As Integer
        Dim modeIsZero As Integer

        iterations += ConstantTable2.ConstantHashValue(1)
        GoTo StartSelector
NextSelector:
        selector = selector Xor ConstantTable2.ConstantHashValue(53)
        GoTo ResetRouter
Route:
        router = router Xor ConstantTable2.ConstantHashValue(678)
        Select Case router
            Case 177
                Select Case selector
                    Case -170
                        GoTo CheckFirstIteration
                    Case -169
                        GoTo CopyIterations
                    Case -168
                        GoTo CheckMode
                    Case -167
                        GoTo CopyMode
                    Case -166
                        GoTo ClearModeFlag
                End Select
                GoTo RetryRoute
            Case 178
                GoTo StartSelector
            Case 179
                GoTo NextSelector
        End Select
ResetRouter:
        router = ConstantTable2.ConstantHashValue(7)
        GoTo Route
StartSelector:
        selector = SampleSizeCalculator2.SelectConstant(78)
        router = 6
        GoTo Route
CheckFirstIteration:
        ' iterationCopy is taken after the increment, so the count tested includes the current
        ' call.
        If iterationCopy <> ConstantTable2.ConstantHashValue(1) Then
            GoTo NarrowInterval
        End If
        selector = Support.ValueSource.SeedKey(74)
        GoTo NextSelector
CopyIterations:
        iterationCopy = iterations
        selector = -8
        GoTo NextSelector
CheckMode:
        If modeCopy = 0 Then
            GoTo SetModeFlag
        End If
        selector = -12
        GoTo NextSelector
CopyMode:
        modeCopy = mode
        selector = -10
        GoTo NextSelector
ClearModeFlag:
        modeIsZero = 0
        GoTo ApplyMode
SetModeFlag:
        modeIsZero = 1
ApplyMode:
        ' Mode 0 yields ConstantKeyValue(106), mode ConstantHashValue(1) yields
        ' ConstantKeyValue(219) times scale, and any other mode returns with nextValue unchanged.
        If modeIsZero = 0 Then
            If modeCopy <> ConstantTable2.ConstantHashValue(1) Then
                Return
            End If
        Else
            nextValue = ConstantTable2.ConstantKeyValue(106)
            Return
        End If
        nextValue = ConstantTable2.ConstantKeyValue(219) * scale
        Return
NarrowInterval:
        ' A width at or below ConstantKeyValue(0) collapses the interval: lowerValue takes
        ' upperValue and width is cleared, so the step rules below see the cleared width.
        width = upperValue - lowerValue
        GoTo StartWidth
DispatchWidth:
        widthStep = widthStep Xor ConstantTable2.ConstantHashValue(52)
        Select Case widthStep
            Case 175
                lowerValue = upperValue
                widthStep = 28
                GoTo DispatchWidth
            Case 176
                If Not (width <= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo StepWidth
                End If
                widthStep = 2
                GoTo DispatchWidth
            Case 177
                GoTo ResetWidth
        End Select
StartWidth:
        widthStep = ConstantTable2.ConstantHashValue(102)
        GoTo DispatchWidth
ResetWidth:
        width = ConstantTable2.ConstantKeyValue(5)
StepWidth:
        ' Wider intervals step from lowerValue by a fixed fraction of the width, one fraction per
        ' threshold band; narrower ones fall back to the midpoint. Fix truncates toward zero, so
        ' 12.5 becomes 12 and -2.5 becomes -2, keeping every trial a whole number.
        If width > ConstantTable2.ConstantKeyValue(42) Then
            nextValue = Fix(lowerValue + width * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If width > ConstantTable2.ConstantKeyValue(44) Then
            nextValue = Fix(lowerValue + width * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If Not (width > ConstantTable2.ConstantKeyValue(46)) Then
            GoTo Midpoint
        End If
        nextValue = Fix(lowerValue + width * ConstantTable2.ConstantKeyValue(47))
        Return
RetryRoute:
        router = 7
        GoTo Route
Midpoint:
        nextValue = Fix((lowerValue + upperValue) / ConstantTable2.ConstantKeyValue(8))
    End Sub

    ''' <summary>
    ''' Final pass of AllocateProportionally: every entry whose weight is positive but which was
    ''' rounded to zero takes one unit from the largest entry that can spare one, so each weighted
    ''' stratum keeps at least one subject. allocation(0) holds the total and is not changed.
    ''' </summary>
    Private Sub AdjustAllocation(ByVal count As Integer, ByRef allocation As Double(), ByRef weights As Double())
        Dim index As Integer, donor As Integer
        For index = 1 To count
            ' An entry qualifies when its weight is positive and it holds less than one unit;
            ' entries with zero weight may stay empty.
            If weights(index) > 0.0 AndAlso allocation(index) < 1.0 Then
                donor = 0
                For candidate As Integer = 1 To count
                    ' Only entries above one unit can donate, so a donor never falls below one,
                    ' and strict > gives ties to the lowest index. With 5, 0, 0 and all weights
                    ' positive, the second entry takes from the first (4, 1, 0), then the third
                    ' does too (3, 1, 1).
                    If allocation(candidate) > 1.0 AndAlso (donor = 0 OrElse allocation(candidate) > allocation(donor)) Then donor = candidate
                Next candidate
                ' With no entry above one unit the routine stops at once, leaving this entry and
                ' any later empty ones as they are.
                If donor = 0 Then Exit Sub
                allocation(donor) -= 1.0
                allocation(index) += 1.0
            End If
        Next index
    End Sub

End Module
