' Runs a sample-size search over a shared ProbabilityState. SearchSampleSize proposes a trial size
' from the gap between two bounds and spreads it over the state's entries, either evenly or
' through AllocateUnits. It then calls UpdateVariance, which turns WeightsB, WeightsC, WeightsD,
' ValuesF, ValuesG and ValueE into a variance total, ScaleV, ShapeW and LevelX; these go into a
' BinInfo record that is passed to LogWriter.WriteBinLog. BalanceCounts moves single units into
' slots that hold a table constant, and SetInStraColType fills a record from table constants. In
' each method a key is XORed with a table value and a Select Case picks the next block, so step
' order follows those table values.
Partial Module SolverStepsAlternate

    ''' <summary>
    ''' Sets iSetLb first, then runs a keyed state machine that assigns iCh, iMh, iRh, iSN, iKh and
    ''' iPh from fixed ConstantHashValue entries. Which case runs next, and when case 173 returns,
    ''' depends on the results of XORing caseKey, branchKey and stateKey with table entries. The
    ''' record is ByRef, so the caller's structure receives the fields.
    ''' </summary>
    Private Sub SetInStraColType(ByRef InStraClos As PassStructures.InStraClusType)
        Dim caseKey As Integer, branchKey As Integer, stateKey As Integer
        InStraClos.iSetLb = ConstantTable2.ConstantHashValue(160)
        GoTo 10006
10000:
        ' Folds caseKey with a table value before branchKey is reloaded, so the literals set in
        ' the field cases (12, 6, 10, 13, 9) become the next case number only after this XOR.
        caseKey = caseKey Xor ConstantTable2.ConstantHashValue(11)
        GoTo 10004
10001:
        branchKey = branchKey Xor ConstantTable2.ConstantHashValue(53)
        GoTo 10003
10002:
        stateKey = stateKey Xor ConstantTable2.ConstantHashValue(53)
        ' stateKey chooses the route. 160 dispatches on branchKey, 161 reloads branchKey from
        ' ComputeSelectorCode, and 162 XORs branchKey again. Any other value falls through to the
        ' block below, which reloads stateKey from the table.
        Select Case stateKey
            Case 160
                Select Case branchKey
                    Case -166
                        GoTo 10005
                    Case -165
                        GoTo 10006
                    Case -164
                        GoTo 10007
                End Select
                ' A branchKey outside -166 to -164 sets stateKey to 15 and comes back through the
                ' XOR, so the dispatch is retried instead of left.
                GoTo 10008
            Case 161
                GoTo 10004
            Case 162
                GoTo 10001
        End Select
10003:
        stateKey = ConstantTable2.ConstantHashValue(18)
        GoTo 10002
10004:
        branchKey = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        stateKey = 12
        GoTo 10002
10005:
        ' Each field case stores one table value and sets caseKey to a new seed, which label 10000
        ' XORs before control returns here through the branch chain. Case 172 leaves through 10009
        ' with seed 8, and only case 173 ends the method.
        Select Case caseKey
            Case 167
                InStraClos.iCh = ConstantTable2.ConstantHashValue(137)
                caseKey = 12
                GoTo 10000
            Case 168
                InStraClos.iMh = ConstantTable2.ConstantHashValue(306)
                caseKey = 6
                GoTo 10000
            Case 169
                InStraClos.iRh = ConstantTable2.ConstantHashValue(191)
                caseKey = 10
                GoTo 10000
            Case 170
                InStraClos.iSN = ConstantTable2.ConstantHashValue(116)
                caseKey = 13
                GoTo 10000
            Case 171
                InStraClos.iKh = ConstantTable2.ConstantHashValue(316)
                caseKey = 9
                GoTo 10000
            Case 172
                InStraClos.iPh = ConstantTable2.ConstantHashValue(158)
                GoTo 10009
            Case 173
                Return
            ' An unmatched caseKey raises no error. branchKey is reseeded to -11 and the chain is
            ' entered again, so the method ends only when the table values lead to 173.
            Case Else
                branchKey = -11
                GoTo 10001
        End Select
10006:
        ' Entry after iSetLb: caseKey is seeded from the table and branchKey with -14 before the
        ' first XOR round.
        caseKey = ConstantTable2.ConstantHashValue(3)
        branchKey = -14
        GoTo 10001
10007:
        GoTo 10000
10008:
        stateKey = 15
        GoTo 10002
10009:
        caseKey = 8
        GoTo 10000
    End Sub

    ''' <summary>
    ''' Derives per-entry shares and a weighted variance total from the state's arrays. It sets
    ''' ScaleV to the square root of that total's magnitude, and LevelX to the absolute value of
    ''' ShapeW times ScaleV, where ShapeW is a standard normal quantile taken from OffsetU. Entries
    ''' run from index ConstantHashValue(1) to FlagA, and the ConstantHashValue(0) slot of each
    ''' array holds a running total.
    ''' </summary>
    Private Sub UpdateVariance(ByRef state As PowerTypes.ProbabilityState)
        Dim lastIndex As Integer = 0, index As Integer = 0
        Dim varianceFactor As Double = 0
        Dim idx As Integer
        Dim zInput As Double
        Dim innerKey As Integer, stepKey As Integer, finalKey As Integer
        ' Each ValuesI entry is WeightsC(idx) * ValuesF(idx), and the total slot adds them onto
        ' ConstantKeyValue(5).
        state.ValuesI(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
            state.ValuesI(idx) = state.WeightsC(idx) * state.ValuesF(idx)
            state.ValuesI(ConstantTable2.ConstantHashValue(0)) += state.ValuesI(idx)
        Next
        ' ValuesH is reallocated on every call, so shares from an earlier pass never survive. New
        ' Double(n - 1) gives n elements, here FlagA + ConstantHashValue(1).
        state.ValuesH = New Double(state.FlagA + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Shares are written only when the total exceeds ConstantKeyValue(5). Otherwise ValuesH
        ' stays all zero, which also zeroes the ValuesH-weighted sums below. For products 2 and 6
        ' that build a total of 8, the shares are 0.25 and 0.75.
        If state.ValuesI(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
            For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
                state.ValuesH(idx) = state.ValuesI(idx) / state.ValuesI(ConstantTable2.ConstantHashValue(0))
            Next
        End If
        ' ValuesJ is also reallocated, so its total slot and per-entry terms start from zero
        ' before the keyed steps fill them.
        state.ValuesJ = New Double(state.FlagA + ConstantTable2.ConstantHashValue(1) - 1) {}
        GoTo 10005
10000:
        ' stepKey's cases reset the total slots of WeightsB, WeightsC, WeightsD, ValuesF and
        ' ValuesJ to ConstantKeyValue(5), and set index and lastIndex. Case 169 runs the per-entry
        ' loop and never comes back to this dispatch, so a reset takes effect only if it runs
        ' before 169.
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(233)
        Select Case stepKey
            Case 162
                state.WeightsB(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 7
                GoTo 10000
            Case 163
                state.WeightsC(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 3
                GoTo 10000
            Case 164
                index = ConstantTable2.ConstantHashValue(1)
                stepKey = ConstantTable2.ConstantHashValue(48)
                GoTo 10000
            Case 165
                lastIndex = state.FlagA
                stepKey = 0
                GoTo 10000
            Case 166
                state.ValuesF(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 6
                GoTo 10000
            Case 167
                state.WeightsD(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 12
                GoTo 10000
            Case 168
                state.ValuesJ(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 1
                GoTo 10000
            Case 169
                ' Runs from index up to lastIndex (FlagA). Each pass first sets ValuesJ(index) to
                ' WeightsB(index) * (ConstantKeyValue(0) - WeightsB(index)); the inner keyed steps
                ' then scale that value and add to the weighted totals.
                For index = index To lastIndex Step ConstantTable2.ConstantHashValue(1)
                    state.ValuesJ(index) = state.WeightsB(index) * (ConstantTable2.ConstantKeyValue(0) - state.WeightsB(index))
                    GoTo 10002
10001:
                    ' innerKey chooses the per-entry step. -153 is the only exit, and it moves to
                    ' the next index through Continue For; every other step sets a seed whose XOR
                    ' selects the step after it.
                    innerKey = innerKey Xor ConstantTable2.ConstantHashValue(53)
                    Select Case innerKey
                        Case -153
                            Continue For
                        Case -162
                            ' Uses varianceFactor as it stands when this step runs, so this step's
                            ' place relative to the reset (-159) and the addition (-156) decides
                            ' which factor the entry gets.
                            state.ValuesJ(index) *= varianceFactor
                            innerKey = -53
                            GoTo 10001
                        Case -161
                            state.WeightsB(ConstantTable2.ConstantHashValue(0)) += state.WeightsB(index) * state.ValuesH(index)
                            innerKey = -52
                            GoTo 10001
                        Case -160
                            ' Dividing a Double by a zero product of ValuesF and WeightsC throws
                            ' no exception. It yields Infinity or NaN, which then flows into the
                            ' ValuesJ total and ScaleV.
                            state.ValuesJ(index) /= (state.ValuesF(index) * state.WeightsC(index))
                            innerKey = -49
                            GoTo 10001
                        Case -159
                            ' varianceFactor restarts at ConstantKeyValue(0) minus ValueE for each
                            ' entry that reaches this step, so nothing carries over from the
                            ' previous index.
                            varianceFactor = ConstantTable2.ConstantKeyValue(0) - state.ValueE
                            innerKey = -54
                            GoTo 10001
                        Case -158
                            state.WeightsC(ConstantTable2.ConstantHashValue(0)) += state.WeightsC(index) * state.ValuesG(index)
                            innerKey = -51
                            GoTo 10001
                        Case -157
                            state.WeightsD(ConstantTable2.ConstantHashValue(0)) += state.WeightsD(index) * state.ValuesG(index)
                            innerKey = -56
                            GoTo 10001
                        Case -156
                            ' ^ binds tighter than *, so WeightsD(index) is raised to
                            ' ConstantKeyValue(8) first, ConstantKeyValue(0) is added, and the sum
                            ' is multiplied by ValueE and WeightsC(index).
                            varianceFactor += state.ValueE * state.WeightsC(index) * (state.WeightsD(index) ^ ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(0))
                            innerKey = -16
                            GoTo 10001
                        Case -155
                            state.ValuesF(ConstantTable2.ConstantHashValue(0)) += state.ValuesF(index)
                            ' The next inner key comes from Support.ValueSource.SeedKey rather
                            ' than a literal, so the step that follows the ValuesF total depends
                            ' on that call.
                            innerKey = Support.ValueSource.SeedKey(83)
                            GoTo 10001
                        Case -154
                            ' Only ValuesH(index) is raised to ConstantKeyValue(8). The result is
                            ' multiplied by ValuesJ(index) and added to the total slot.
                            state.ValuesJ(ConstantTable2.ConstantHashValue(0)) += state.ValuesJ(index) * state.ValuesH(index) ^ ConstantTable2.ConstantKeyValue(8)
                            innerKey = -55
                            GoTo 10001
                    End Select
10002:
                    ' Each index enters the inner chain with a fresh key from
                    ' ConstantTable.SelectConstant, instead of the final innerKey left by the
                    ' previous index.
                    innerKey = ConstantTable.SelectConstant(150)
                    GoTo 10001
                Next
                ' Abs keeps Math.Sqrt from returning NaN when the total is negative. A total of
                ' 0.04 or -0.04 gives ScaleV 0.2.
                state.ScaleV = Math.Sqrt(Math.Abs(state.ValuesJ(ConstantTable2.ConstantHashValue(0))))
                GoTo 10004
10003:
                ' finalKey orders the closing steps: compute ShapeW from OffsetU, set LevelX, and
                ' return at -163; -165 only reseeds.
                finalKey = finalKey Xor ConstantTable2.ConstantHashValue(236)
                Select Case finalKey
                    Case -166
                        ' The absolute value of ShapeW times a non-negative ScaleV keeps LevelX
                        ' non-negative. With ShapeW = -1.5 and ScaleV = 0.2, LevelX is 0.3.
                        state.LevelX = Math.Abs(state.ShapeW) * state.ScaleV
                        finalKey = -2
                        GoTo 10003
                    Case -165
                        finalKey = -1
                        GoTo 10003
                    Case -164
                        ' zInput is ConstantKeyValue(0) minus the complement of OffsetU divided by
                        ' ConstantKeyValue(8), and ShapeW is the standard normal quantile at that
                        ' point.
                        zInput = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - state.OffsetU) / ConstantTable2.ConstantKeyValue(8)
                        state.ShapeW = ApproximationMath.StandardNormalQuantile(zInput)
                        finalKey = -7
                        GoTo 10003
                    Case -163
                        Return
                End Select
10004:
                finalKey = SampleSizeCalculator2.SelectConstant(84)
                GoTo 10003
        End Select
10005:
        ' Entry to the keyed section, once ValuesH and ValuesJ have been built.
        stepKey = ConstantTable2.ConstantHashValue(2)
        GoTo 10000
    End Sub

    ''' <summary>
    ''' Handles each slot from ConstantHashValue(1) to count whose value equals ConstantKeyValue(5).
    ''' For such a slot it finds the other slot with the largest value above ConstantKeyValue(0)
    ''' among the slots with the fewest moves, shifts ConstantKeyValue(0) from that donor into the
    ''' slot, and records one move for each. values is ByRef, so the caller's array is changed in
    ''' place.
    ''' </summary>
    Private Sub BalanceCounts(ByVal count As Integer, ByRef values As Double())
        Dim lastSlot As Integer = 0, slot As Integer = 0
        Dim bestValue As Double = 0
        Dim lastCandidate As Integer = 0, candidate As Integer = 0
        ' counts is a new Integer array, so every slot starts with zero moves, and it exists only
        ' for this call.
        Dim counts As Integer() = New Integer(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim minCount As Integer, chosen As Integer, m As Integer
        Dim adjustKey As Integer, entryKey As Integer, searchKey As Integer
        GoTo 10001
10000:
        ' The entryKey cases set slot and lastSlot and then jump to the loop test at 10010, so
        ' both must be set before that test reads them.
        entryKey = entryKey Xor ConstantTable2.ConstantHashValue(53)
        Select Case entryKey
            Case -169
                slot = ConstantTable2.ConstantHashValue(1)
                GoTo 10009
            Case -168
                lastSlot = count
                entryKey = -7
                GoTo 10000
            Case -167
                GoTo 10010
        End Select
10001:
        entryKey = SampleSizeCalculator2.SelectConstant(77)
        GoTo 10000
10002:
        ' Exact equality on a Double: only slots holding exactly ConstantKeyValue(5) are refilled,
        ' and a value that differs only by rounding is skipped.
        If values(slot) = ConstantTable2.ConstantKeyValue(5) Then
            ' minCount starts at the ConstantHashValue(541) ceiling and drops to the smallest
            ' count among all slots, including the one being filled. If every count is above the
            ' ceiling, minCount stays at the ceiling and no candidate can match.
            minCount = ConstantTable2.ConstantHashValue(541)
            For m = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                If counts(m) < minCount Then
                    minCount = counts(m)
                End If
            Next
            ' chosen starts at ConstantHashValue(0), so the later test chosen > that value shows
            ' whether any donor was found.
            chosen = ConstantTable2.ConstantHashValue(0)
            GoTo 10004
10003:
            ' searchKey sets bestValue, lastCandidate and the first candidate, and case 165 starts
            ' the scan.
            searchKey = searchKey Xor ConstantTable2.ConstantHashValue(526)
            Select Case searchKey
                Case 162
                    bestValue = ConstantTable2.ConstantKeyValue(5)
                    searchKey = 11
                    GoTo 10003
                Case 163
                    lastCandidate = count
                    searchKey = ConstantTable2.ConstantHashValue(31)
                    GoTo 10003
                Case 164
                    candidate = ConstantTable2.ConstantHashValue(1)
                    searchKey = 13
                    GoTo 10003
                Case 165
                    GoTo 10005
            End Select
10004:
            searchKey = ConstantTable2.ConstantHashValue(4)
            GoTo 10003
10005:
            ' Strict > keeps the first of equal values, so ties go to the lowest index, and the
            ' slot being filled is never a donor. With counts 2, 1, 1 only the second and third
            ' slots qualify; if their values are 5 and 7, and both exceed the starting bestValue
            ' and ConstantKeyValue(0), the third is chosen.
            For candidate = candidate To lastCandidate Step ConstantTable2.ConstantHashValue(1)
                If candidate <> slot Then
                    ' And evaluates both of its sides, and AndAlso then adds the fewest-moves
                    ' test. A donor must beat the best value so far, exceed ConstantKeyValue(0)
                    ' and hold the minimum count.
                    If values(candidate) > bestValue And values(candidate) > ConstantTable2.ConstantKeyValue(0) AndAlso counts(candidate) = minCount Then
                        chosen = candidate
                        bestValue = values(candidate)
                    End If
                End If
            Next
            ' When no donor qualifies, the slot keeps its value and its count, and the scan moves
            ' on.
            If chosen > ConstantTable2.ConstantHashValue(0) Then
                values(slot) += ConstantTable2.ConstantKeyValue(0)
                GoTo 10007
10006:
                ' adjustKey completes the move: it takes ConstantKeyValue(0) from the donor and
                ' raises the donor's count, so that donor cannot give again until the other slots
                ' reach its count.
                adjustKey = adjustKey Xor ConstantTable2.ConstantHashValue(50)
                Select Case adjustKey
                    Case -162
                        values(chosen) -= ConstantTable2.ConstantKeyValue(0)
                        adjustKey = -13
                        GoTo 10006
                    Case -161
                        counts(chosen) += ConstantTable2.ConstantHashValue(1)
                        adjustKey = -52
                        GoTo 10006
                    Case -160
                        GoTo 10008
                End Select
10007:
                adjustKey = SampleSizeCalculator2.SelectConstant(82)
                GoTo 10006
10008:
                ' The receiving slot's count also rises, which lifts it above minCount, so it is
                ' not picked as a donor for the next matched slot unless the other slots catch up.
                counts(slot) += ConstantTable2.ConstantHashValue(1)
            End If
        End If
        ' slot advances on every pass, matched or not, so each slot is visited once in order, and
        ' a slot filled earlier can later serve as a donor.
        slot += ConstantTable2.ConstantHashValue(1)
        GoTo 10010
10009:
        entryKey = -9
        GoTo 10000
10010:
        ' Loop test: control returns to 10002 while slot is within lastSlot, and the method ends
        ' once slot passes it.
        If slot <= lastSlot Then
            GoTo 10002
        End If
    End Sub

    ''' <summary>
    ''' Each pass of the Do loop derives a trial size from trialBin's bounds and loads it into
    ''' ValuesF (and ValuesG) according to IndexT. It then runs UpdateVariance, stores the size,
    ''' weight and power in trialBin, and logs the record, repeating while keepSearching is
    ''' non-zero.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef state As PowerTypes.ProbabilityState, ByRef panel As PASS_2025.PanelFrm)
        Dim trialBin As StatModels.BinInfo
        Dim stepSize As Double = 0
        Dim unitCount As Integer = 0
        Dim trialSize As Double
        Dim sharedValue As Double
        Dim idx As Integer
        Dim entryKey As Integer, fillKey As Integer, finishKey As Integer
        Dim keepSearching As Integer
        ' trialBin is a local structure, so each call starts a new record. LowerBound starts at
        ' ConstantKeyValue(0) and UpperBound at GlobalState.UpperLimit.
        FormNavigator.ClampToRange(trialBin.RangeSetting)
        trialBin.BinCount = ConstantTable2.ConstantHashValue(1)
        trialBin.LowerBound = ConstantTable2.ConstantKeyValue(0)
        trialBin.UpperBound = GlobalState.UpperLimit
        trialBin.IterationCount = ConstantTable2.ConstantHashValue(0)
        Do
            ' IterationCount rises once per pass and travels with the record that is handed to
            ' WriteBinLog.
            trialBin.IterationCount += ConstantTable2.ConstantHashValue(1)
            GoTo 10001
10000:
            ' entryKey computes stepSize as the gap between the bounds. A gap above
            ' ConstantKeyValue(0) goes straight to the size rules; otherwise the steps that copy
            ' UpperBound into LowerBound and reach 10002 can run.
            entryKey = entryKey Xor ConstantTable2.ConstantHashValue(52)
            Select Case entryKey
                Case 165
                    stepSize = trialBin.UpperBound - trialBin.LowerBound
                    entryKey = 11
                    GoTo 10000
                Case 166
                    If Not (stepSize <= ConstantTable2.ConstantKeyValue(0)) Then
                        GoTo 10003
                    End If
                    entryKey = 10
                    GoTo 10000
                Case 167
                    trialBin.LowerBound = trialBin.UpperBound
                    entryKey = ConstantTable2.ConstantHashValue(15)
                    GoTo 10000
                Case 168
                    GoTo 10002
            End Select
10001:
            entryKey = ConstantTable2.ConstantHashValue(24)
            GoTo 10000
10002:
            ' A closed gap sets stepSize to ConstantKeyValue(5) and falls through into the size
            ' rules with no jump.
            stepSize = ConstantTable2.ConstantKeyValue(5)
10003:
            ' The gap picks one of three fractions (ConstantKeyValue 43, 45, 47) for gaps above
            ' the thresholds 42, 44 and 46, tested in that order; smaller gaps use the midpoint of
            ' the bounds. Fix truncates toward zero, so 12.7 becomes 12 and -3.5 becomes -3.
            If stepSize > ConstantTable2.ConstantKeyValue(42) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(43))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(44) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(45))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(46) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(47))
            Else
                trialSize = Fix((trialBin.LowerBound + trialBin.UpperBound) / ConstantTable2.ConstantKeyValue(8))
            End If
            ' IndexT picks the fill. 0 gives every entry the same size, ConstantHashValue(1) hands
            ' the total to AllocateUnits, and any other value leaves ValuesF and ValuesG as they
            ' were.
            Select Case state.IndexT
                Case 0
                    ' In the equal mode, the ValuesF total slot is reset and then grows by the
                    ' size for each entry, so it ends as the trial size times the number of
                    ' entries reached.
                    sharedValue = trialSize
                    state.ValuesF(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                    For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
                        state.ValuesF(idx) = sharedValue
                        GoTo 10005
10004:
                        ' fillKey orders the per-entry steps: add to the ValuesF total and set
                        ' ValuesG(idx) to ConstantKeyValue(0) / FlagA as an equal share. -166
                        ' moves on to the next entry.
                        fillKey = fillKey Xor ConstantTable2.ConstantHashValue(527)
                        Select Case fillKey
                            Case -166
                                Continue For
                            Case -168
                                state.ValuesG(idx) = ConstantTable2.ConstantKeyValue(0) / state.FlagA
                                fillKey = -13
                                GoTo 10004
                            Case -167
                                state.ValuesF(ConstantTable2.ConstantHashValue(0)) += sharedValue
                                fillKey = -15
                                GoTo 10004
                        End Select
10005:
                        fillKey = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
                        GoTo 10004
                    Next
                Case ConstantTable2.ConstantHashValue(1)
                    ' CInt only converts the already truncated size. trialSize is reassigned from
                    ' unitCount after AllocateUnits, so the recorded size follows unitCount as the
                    ' call leaves it.
                    unitCount = CInt(trialSize)
                    AllocateUnits(state.FlagA, unitCount, state.ValuesG, state.ValuesF)
                    trialSize = unitCount
            End Select
            ' UpdateVariance has to run after the fill, so that LevelX reflects this pass's
            ' ValuesF and ValuesG.
            UpdateVariance(state)
            GoTo 10009
10008:
            ' finishKey stores CurrentSize, takes Weight from LevelX and Power from LevelY, calls
            ' WriteBinLog, clears unitCount, and runs the stop test at 167.
            finishKey = finishKey Xor ConstantTable2.ConstantHashValue(527)
            Select Case finishKey
                Case 163
                    trialBin.Weight = state.LevelX
                    finishKey = 1
                    GoTo 10008
                Case 164
                    LogWriter.WriteBinLog(unitCount, trialBin, panel)
                    finishKey = 14
                    GoTo 10008
                Case 165
                    trialBin.Power = state.LevelY
                    finishKey = 10
                    GoTo 10008
                Case 166
                    unitCount = ConstantTable2.ConstantHashValue(0)
                    finishKey = 13
                    GoTo 10008
                Case 167
                    ' CInt turns True into -1, and the &HFFFFFFFF mask turns -1 into 4294967295;
                    ' StopFlag is ORed in before masking. When the masked result does not exceed
                    ' the masked table value, the pass goes to 10010 with keepSearching set and
                    ' the loop repeats.
                    If Not ((CLng(CInt(If(trialBin.LowerBound = trialBin.UpperBound, 1L, 0L) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL)) Or trialBin.StopFlag) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL)) Then
                        GoTo 10010
                    End If
                    finishKey = 0
                    GoTo 10008
                Case 168
                    trialBin.CurrentSize = trialSize
                    finishKey = ConstantTable2.ConstantHashValue(67)
                    GoTo 10008
                Case 169
                    ' Clearing keepSearching and using Continue Do jumps to the Loop While test,
                    ' which then ends the loop.
                    keepSearching = 0
                    Continue Do
            End Select
10009:
            finishKey = ConstantTable2.ConstantHashValue(31)
            GoTo 10008
10010:
            ' Setting keepSearching to 1 makes Loop While start another pass on the same trialBin,
            ' whose IterationCount rises again.
            keepSearching = 1
        Loop While keepSearching <> 0
    End Sub

End Module
