' Runs a sample-size search over a shared ProbabilityState. SearchSampleSize picks a trial size
' from the gap between a lower and an upper bound and loads it into ValuesF and ValuesG, evenly or
' through AllocateUnits. UpdateVariance then computes per-entry shares, a variance total built on
' squared WeightsB terms, ScaleV, ShapeW and LevelX, which are recorded in a BinInfo and logged
' through LogWriter.WriteBinLog. BalanceCounts shifts single units into matching slots, and
' SetInStraColType loads table constants into a record. Each method steps through labelled blocks
' chosen by XORing a key with a table value, so those values set the order.
Partial Module SolverStepsPrimary

    ''' <summary>
    ''' Sets iSetLb, then assigns iPh, iKh, iSN, iCh, iMh and iRh from fixed ConstantHashValue
    ''' entries as the keyed dispatch reaches each case. Case 180 is the only return, and whether it
    ''' is reached depends on the XOR results. The record is ByRef, so the caller's copy is updated.
    ''' </summary>
    Private Sub SetInStraColType(ByRef InStraClos As PassStructures.InStraClusType)
        Dim caseKey As Integer, branchKey As Integer, stateKey As Integer
        InStraClos.iSetLb = ConstantTable2.ConstantHashValue(160)
        GoTo 10005
10000:
        ' caseKey is XORed with a table value here before the branch chain is reloaded, so the
        ' literal seeds 17, 16, 22, 19 and 13 become case numbers only after this step.
        caseKey = caseKey Xor ConstantTable2.ConstantHashValue(117)
        GoTo 10004
10001:
        branchKey = branchKey Xor ConstantTable2.ConstantHashValue(526)
        GoTo 10003
10002:
        stateKey = stateKey Xor ConstantTable2.ConstantHashValue(526)
        ' stateKey -171 dispatches on branchKey, -170 reloads branchKey from the table, and -169
        ' XORs branchKey again. Other values fall through to reload stateKey from
        ' TrialBoundsThree.GetCaseValue.
        Select Case stateKey
            Case -171
                Select Case branchKey
                    Case 165
                        GoTo 10005
                    Case 166
                        GoTo 10006
                    Case 167
                        GoTo 10007
                End Select
                ' A branchKey outside 165 to 167 sets stateKey to -2 and goes through the XOR
                ' again, retrying the dispatch.
                GoTo 10008
            Case -170
                GoTo 10004
            Case -169
                GoTo 10001
        End Select
10003:
        stateKey = TrialBoundsThree.GetCaseValue(97)
        GoTo 10002
10004:
        branchKey = ConstantTable2.ConstantHashValue(18)
        stateKey = -1
        GoTo 10002
10005:
        ' Entry after iSetLb: caseKey is seeded from the table and branchKey with 15 before the
        ' first XOR.
        caseKey = ConstantTable2.ConstantHashValue(64)
        branchKey = 15
        GoTo 10001
10006:
        ' Each field case stores one constant and reseeds caseKey before control goes back through
        ' label 10000. Case 179 leaves through 10009 with seed 13.
        Select Case caseKey
            Case 174
                InStraClos.iPh = ConstantTable2.ConstantHashValue(158)
                caseKey = 17
                GoTo 10000
            Case 175
                InStraClos.iKh = ConstantTable2.ConstantHashValue(316)
                caseKey = 16
                GoTo 10000
            Case 176
                InStraClos.iSN = ConstantTable2.ConstantHashValue(116)
                caseKey = ConstantTable2.ConstantHashValue(31)
                GoTo 10000
            Case 177
                InStraClos.iCh = ConstantTable2.ConstantHashValue(137)
                caseKey = 22
                GoTo 10000
            Case 178
                InStraClos.iMh = ConstantTable2.ConstantHashValue(306)
                caseKey = 19
                GoTo 10000
            Case 179
                InStraClos.iRh = ConstantTable2.ConstantHashValue(191)
                GoTo 10009
            Case 180
                Return
            ' An unmatched caseKey reseeds branchKey with 13 and re-enters the chain instead of
            ' failing, so the method ends only when the table values lead to 180.
            Case Else
                branchKey = 13
                GoTo 10001
        End Select
10007:
        GoTo 10000
10008:
        stateKey = -2
        GoTo 10002
10009:
        caseKey = 13
        GoTo 10000
    End Sub

    ''' <summary>
    ''' Builds per-entry shares from WeightsC and ValuesF, then a weighted variance total whose
    ''' square root becomes ScaleV. LevelX becomes the absolute value of the normal quantile ShapeW
    ''' times ScaleV. Indices run from ConstantHashValue(1) to FlagA, and the ConstantHashValue(0)
    ''' slot of each array is a running total.
    ''' </summary>
    Private Sub UpdateVariance(ByRef state As PowerTypes.ProbabilityState)
        Dim lastIndex As Integer = 0, index As Integer = 0
        Dim varianceFactor As Double = 0
        Dim idx As Integer
        Dim zInput As Double
        Dim innerKey As Integer, stepKey As Integer, finalKey As Integer
        ' The ValuesI total starts at ConstantKeyValue(5) and gains each product WeightsC(idx) *
        ' ValuesF(idx).
        state.ValuesI(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
            state.ValuesI(idx) = state.WeightsC(idx) * state.ValuesF(idx)
            state.ValuesI(ConstantTable2.ConstantHashValue(0)) += state.ValuesI(idx)
        Next
        ' A new ValuesH array on every call means shares from an earlier pass cannot leak in. It
        ' holds FlagA + ConstantHashValue(1) elements, because New Double(n - 1) gives n.
        state.ValuesH = New Double(state.FlagA + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Without a total above ConstantKeyValue(5) no share is written and ValuesH stays zero.
        ' Products 3 and 1 that build a total of 4 give shares 0.75 and 0.25.
        If state.ValuesI(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
            For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
                state.ValuesH(idx) = state.ValuesI(idx) / state.ValuesI(ConstantTable2.ConstantHashValue(0))
            Next
        End If
        ' ValuesJ starts as a new zeroed array, so the per-entry terms and the total are built
        ' from scratch.
        state.ValuesJ = New Double(state.FlagA + ConstantTable2.ConstantHashValue(1) - 1) {}
        GoTo 10005
10000:
        ' The stepKey cases reset the total slots of WeightsB, WeightsC, WeightsD, ValuesF and
        ' ValuesJ to ConstantKeyValue(5) and set index and lastIndex. Case 181 runs the loop and
        ' never returns here, so a reset counts only if it comes before it.
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(262)
        Select Case stepKey
            Case 174
                index = ConstantTable2.ConstantHashValue(1)
                stepKey = 18
                GoTo 10000
            Case 175
                state.WeightsC(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 21
                GoTo 10000
            Case 176
                state.WeightsB(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 8
                GoTo 10000
            Case 177
                state.ValuesF(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 23
                GoTo 10000
            Case 178
                state.WeightsD(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = 19
                GoTo 10000
            Case 179
                lastIndex = state.FlagA
                stepKey = 9
                GoTo 10000
            Case 180
                state.ValuesJ(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                stepKey = ConstantTable2.ConstantHashValue(65)
                GoTo 10000
            Case 181
                ' Each entry from index to lastIndex starts with WeightsB(index) squared as its
                ' ValuesJ term, before the inner keyed steps divide and scale it and add it to the
                ' totals.
                For index = index To lastIndex Step ConstantTable2.ConstantHashValue(1)
                    state.ValuesJ(index) = state.WeightsB(index) * state.WeightsB(index)
                    GoTo 10002
10001:
                    ' innerKey picks the next per-entry step. Case 177 alone moves to the next
                    ' index through Continue For; the other cases set a literal or table seed for
                    ' the next XOR.
                    innerKey = innerKey Xor ConstantTable2.ConstantHashValue(527)
                    Select Case innerKey
                        Case 177
                            Continue For
                        Case 168
                            state.WeightsC(ConstantTable2.ConstantHashValue(0)) += state.WeightsC(index) * state.ValuesG(index)
                            innerKey = ConstantTable2.ConstantHashValue(6)
                            GoTo 10001
                        Case 169
                            ' The factor applied here is whatever varianceFactor holds at this
                            ' point, so the order of cases 176 (reset), 173 (addition) and 169
                            ' decides each entry's multiplier.
                            state.ValuesJ(index) *= varianceFactor
                            innerKey = 2
                            GoTo 10001
                        Case 170
                            ' Exponentiation binds before multiplication: ValuesH(index) ^
                            ' ConstantKeyValue(8) is computed first, then multiplied by
                            ' ValuesJ(index) and added to the total.
                            state.ValuesJ(ConstantTable2.ConstantHashValue(0)) += state.ValuesJ(index) * state.ValuesH(index) ^ ConstantTable2.ConstantKeyValue(8)
                            innerKey = 24
                            GoTo 10001
                        Case 171
                            state.ValuesF(ConstantTable2.ConstantHashValue(0)) += state.ValuesF(index)
                            innerKey = 5
                            GoTo 10001
                        Case 172
                            state.WeightsB(ConstantTable2.ConstantHashValue(0)) += state.WeightsB(index) * state.ValuesH(index)
                            innerKey = 1
                            GoTo 10001
                        Case 173
                            ' WeightsD(index) ^ ConstantKeyValue(8) is evaluated first,
                            ' ConstantKeyValue(0) is added, and the sum is scaled by ValueE and
                            ' WeightsC(index).
                            varianceFactor += state.ValueE * state.WeightsC(index) * (state.WeightsD(index) ^ ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(0))
                            innerKey = 0
                            GoTo 10001
                        Case 174
                            state.WeightsD(ConstantTable2.ConstantHashValue(0)) += state.WeightsD(index) * state.ValuesG(index)
                            innerKey = 3
                            GoTo 10001
                        Case 175
                            ' A zero product of ValuesF and WeightsC makes this Double division
                            ' give Infinity or NaN instead of an exception, and that value carries
                            ' into the total and ScaleV.
                            state.ValuesJ(index) /= (state.ValuesF(index) * state.WeightsC(index))
                            innerKey = 25
                            GoTo 10001
                        Case 176
                            ' This reset gives each entry that reaches it a fresh varianceFactor
                            ' of ConstantKeyValue(0) minus ValueE.
                            varianceFactor = ConstantTable2.ConstantKeyValue(0) - state.ValueE
                            innerKey = 4
                            GoTo 10001
                    End Select
10002:
                    ' Every index starts the inner chain from the same table seed, not from the
                    ' innerKey left by the previous index.
                    innerKey = ConstantTable2.ConstantHashValue(8)
                    GoTo 10001
                Next
                ' Abs avoids NaN from the square root of a negative total. A total of 0.09 gives
                ' ScaleV 0.3.
                state.ScaleV = Math.Sqrt(Math.Abs(state.ValuesJ(ConstantTable2.ConstantHashValue(0))))
                GoTo 10004
10003:
                ' finalKey runs the closing steps: -168 computes ShapeW, -167 sets LevelX, -166
                ' returns, and -169 only reseeds.
                finalKey = finalKey Xor ConstantTable2.ConstantHashValue(262)
                Select Case finalKey
                    Case -169
                        finalKey = -1
                        GoTo 10003
                    Case -168
                        ' zInput subtracts the complement of OffsetU, divided by
                        ' ConstantKeyValue(8), from ConstantKeyValue(0); ShapeW is the standard
                        ' normal quantile at zInput.
                        zInput = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - state.OffsetU) / ConstantTable2.ConstantKeyValue(8)
                        state.ShapeW = ApproximationMath.StandardNormalQuantile(zInput)
                        finalKey = SampleSizeCalculator2.SelectConstant(70)
                        GoTo 10003
                    Case -167
                        ' With ScaleV never negative, the absolute value of ShapeW keeps LevelX
                        ' non-negative. ShapeW = -2 and ScaleV = 0.3 give LevelX 0.6.
                        state.LevelX = Math.Abs(state.ShapeW) * state.ScaleV
                        finalKey = -3
                        GoTo 10003
                    Case -166
                        Return
                End Select
10004:
                finalKey = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
                GoTo 10003
        End Select
10005:
        ' Starts the keyed section after ValuesH and ValuesJ are ready.
        stepKey = ConstantTable2.ConstantHashValue(120)
        GoTo 10000
    End Sub

    ''' <summary>
    ''' Visits each slot from ConstantHashValue(1) to count. Where a slot equals
    ''' ConstantKeyValue(5), it moves ConstantKeyValue(0) into it from the largest-valued other slot
    ''' among those with the fewest moves, and counts one move for each side. The ByRef array is
    ''' changed in place for the caller.
    ''' </summary>
    Private Sub BalanceCounts(ByVal count As Integer, ByRef values As Double())
        Dim lastSlot As Integer = 0, slot As Integer = 0
        Dim bestValue As Double = 0
        Dim lastCandidate As Integer = 0, candidate As Integer = 0
        ' A new Integer array starts every move count at zero, and the counts last only for this
        ' call.
        Dim counts As Integer() = New Integer(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim minCount As Integer, chosen As Integer, m As Integer
        Dim adjustKey As Integer, entryKey As Integer, searchKey As Integer
        GoTo 10001
10000:
        ' The entryKey cases set lastSlot and slot before reaching the loop test at 10010, which
        ' reads both.
        entryKey = entryKey Xor ConstantTable2.ConstantHashValue(49)
        Select Case entryKey
            Case -174
                lastSlot = count
                GoTo 10009
            Case -173
                slot = ConstantTable2.ConstantHashValue(1)
                entryKey = -1
                GoTo 10000
            Case -172
                GoTo 10010
        End Select
10001:
        entryKey = SampleSizeCalculator2.SelectConstant(78)
        GoTo 10000
10002:
        ' The Double is compared for exact equality, so only slots holding exactly
        ' ConstantKeyValue(5) take part.
        If values(slot) = ConstantTable2.ConstantKeyValue(5) Then
            ' minCount falls from the ConstantHashValue(541) ceiling to the lowest count over all
            ' slots. If every count were above the ceiling, no candidate could match it.
            minCount = ConstantTable2.ConstantHashValue(541)
            For m = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                If counts(m) < minCount Then
                    minCount = counts(m)
                End If
            Next
            ' chosen stays at ConstantHashValue(0) unless a donor is found, and the later > test
            ' relies on that.
            chosen = ConstantTable2.ConstantHashValue(0)
            GoTo 10004
10003:
            ' searchKey sets lastCandidate, bestValue and the first candidate before case 169
            ' starts the scan.
            searchKey = searchKey Xor ConstantTable2.ConstantHashValue(233)
            Select Case searchKey
                Case 166
                    lastCandidate = count
                    searchKey = 12
                    GoTo 10003
                Case 167
                    bestValue = ConstantTable2.ConstantKeyValue(5)
                    searchKey = ConstantTable2.ConstantHashValue(2)
                    GoTo 10003
                Case 168
                    candidate = ConstantTable2.ConstantHashValue(1)
                    searchKey = 13
                    GoTo 10003
                Case 169
                    GoTo 10005
            End Select
10004:
            searchKey = ConstantTable2.ConstantHashValue(12)
            GoTo 10003
10005:
            ' The matched slot is skipped as its own donor, and strict > gives ties to the lowest
            ' index. With counts 0, 0, 1 and values 4, 9, 20 (all above the starting bestValue and
            ' ConstantKeyValue(0)), only the first two qualify and the second is chosen.
            For candidate = candidate To lastCandidate Step ConstantTable2.ConstantHashValue(1)
                If candidate <> slot Then
                    ' And evaluates both comparisons, and AndAlso then requires the candidate's
                    ' count to equal minCount.
                    If values(candidate) > bestValue And values(candidate) > ConstantTable2.ConstantKeyValue(0) AndAlso counts(candidate) = minCount Then
                        chosen = candidate
                        bestValue = values(candidate)
                    End If
                End If
            Next
            ' If no donor qualified, the slot and all counts are left unchanged.
            If chosen > ConstantTable2.ConstantHashValue(0) Then
                values(slot) += ConstantTable2.ConstantKeyValue(0)
                GoTo 10007
10006:
                ' adjustKey takes ConstantKeyValue(0) from the donor and raises its count, so the
                ' same donor waits until the other slots match its count.
                adjustKey = adjustKey Xor ConstantTable2.ConstantHashValue(116)
                Select Case adjustKey
                    Case 174
                        values(chosen) -= ConstantTable2.ConstantKeyValue(0)
                        adjustKey = 15
                        GoTo 10006
                    Case 175
                        counts(chosen) += ConstantTable2.ConstantHashValue(1)
                        adjustKey = 16
                        GoTo 10006
                    Case 176
                        GoTo 10008
                End Select
10007:
                adjustKey = ConstantTable2.ConstantHashValue(18)
                GoTo 10006
10008:
                ' Raising the receiver's count keeps it out of the donor pool for later slots
                ' while others still have fewer moves.
                counts(slot) += ConstantTable2.ConstantHashValue(1)
            End If
        End If
        ' slot advances whether or not a move happened, so each slot is examined once, in index
        ' order.
        slot += ConstantTable2.ConstantHashValue(1)
        GoTo 10010
10009:
        entryKey = -8
        GoTo 10000
10010:
        ' The method repeats from 10002 until slot passes lastSlot.
        If slot <= lastSlot Then
            GoTo 10002
        End If
    End Sub

    ''' <summary>
    ''' Repeats passes that derive a trial size from trialBin's bounds, fill ValuesF and ValuesG
    ''' according to IndexT, run UpdateVariance, record the size, LevelX and LevelY in trialBin, and
    ''' log it. Passes continue while keepSearching stays non-zero.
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
        ' The local trialBin is a new record for each call, with bounds starting at
        ' ConstantKeyValue(0) and GlobalState.UpperLimit.
        FormNavigator.ClampToRange(trialBin.RangeSetting)
        trialBin.BinCount = ConstantTable2.ConstantHashValue(1)
        trialBin.LowerBound = ConstantTable2.ConstantKeyValue(0)
        trialBin.UpperBound = GlobalState.UpperLimit
        trialBin.IterationCount = ConstantTable2.ConstantHashValue(0)
        Do
            ' IterationCount counts passes and is logged with the record.
            trialBin.IterationCount += ConstantTable2.ConstantHashValue(1)
            GoTo 10001
10000:
            ' The entryKey cases take the gap between the bounds. A gap above ConstantKeyValue(0)
            ' goes directly to the size rules at 10003; otherwise UpperBound can be copied into
            ' LowerBound and control goes to 10002.
            entryKey = entryKey Xor ConstantTable2.ConstantHashValue(527)
            Select Case entryKey
                Case -172
                    stepSize = trialBin.UpperBound - trialBin.LowerBound
                    entryKey = -1
                    GoTo 10000
                Case -171
                    trialBin.LowerBound = trialBin.UpperBound
                    entryKey = -2
                    GoTo 10000
                Case -170
                    If Not (stepSize <= ConstantTable2.ConstantKeyValue(0)) Then
                        GoTo 10003
                    End If
                    entryKey = -4
                    GoTo 10000
                Case -169
                    GoTo 10002
            End Select
10001:
            entryKey = TrialBoundsThree.GetCaseValue(97)
            GoTo 10000
10002:
            ' After the bounds close, stepSize becomes ConstantKeyValue(5) and execution falls
            ' straight into the size rules.
            stepSize = ConstantTable2.ConstantKeyValue(5)
10003:
            ' Gaps above thresholds ConstantKeyValue 42, 44 or 46 use fractions 43, 45 or 47 of
            ' the gap added to LowerBound; smaller gaps use the midpoint. Fix drops the fractional
            ' part toward zero, so 7.9 becomes 7.
            If stepSize > ConstantTable2.ConstantKeyValue(42) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(43))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(44) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(45))
            ElseIf stepSize > ConstantTable2.ConstantKeyValue(46) Then
                trialSize = Fix(trialBin.LowerBound + stepSize * ConstantTable2.ConstantKeyValue(47))
            Else
                trialSize = Fix((trialBin.LowerBound + trialBin.UpperBound) / ConstantTable2.ConstantKeyValue(8))
            End If
            ' IndexT 0 fills every entry with the same size, and ConstantHashValue(1) delegates to
            ' AllocateUnits; other values skip the fill.
            Select Case state.IndexT
                Case 0
                    ' The ValuesF total is reset and then gains the shared size once per entry,
                    ' ending as the size times the entries reached.
                    sharedValue = trialSize
                    state.ValuesF(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                    For idx = ConstantTable2.ConstantHashValue(1) To state.FlagA Step ConstantTable2.ConstantHashValue(1)
                        state.ValuesF(idx) = sharedValue
                        GoTo 10005
10004:
                        ' fillKey orders adding to the ValuesF total (170) and setting
                        ' ValuesG(idx) to ConstantKeyValue(0) / FlagA (171), and moves to the next
                        ' entry at 172.
                        fillKey = fillKey Xor ConstantTable2.ConstantHashValue(238)
                        Select Case fillKey
                            Case 172
                                Continue For
                            Case 170
                                state.ValuesF(ConstantTable2.ConstantHashValue(0)) += sharedValue
                                fillKey = 14
                                GoTo 10004
                            Case 171
                                state.ValuesG(idx) = ConstantTable2.ConstantKeyValue(0) / state.FlagA
                                fillKey = 9
                                GoTo 10004
                        End Select
10005:
                        fillKey = ConstantTable2.ConstantHashValue(67)
                        GoTo 10004
                    Next
                Case ConstantTable2.ConstantHashValue(1)
                    ' CInt converts the already truncated trial size. trialSize then takes
                    ' unitCount back, so the recorded size matches unitCount after AllocateUnits.
                    unitCount = CInt(trialSize)
                    AllocateUnits(state.FlagA, unitCount, state.ValuesG, state.ValuesF)
                    trialSize = unitCount
            End Select
            ' UpdateVariance follows the fill, so the recorded LevelX comes from this pass's
            ' arrays.
            UpdateVariance(state)
            GoTo 10009
10008:
            ' finishKey records CurrentSize, Weight and Power, logs through WriteBinLog, clears
            ' unitCount, and evaluates the stop test in case 167.
            finishKey = finishKey Xor ConstantTable2.ConstantHashValue(218)
            Select Case finishKey
                Case 166
                    trialBin.CurrentSize = trialSize
                    finishKey = 2
                    GoTo 10008
                Case 167
                    ' CInt(True) is -1, and masking with &HFFFFFFFF turns it into 4294967295;
                    ' StopFlag is ORed in before the mask. If the result does not exceed the
                    ' masked table value, control goes to 10010 and another pass starts.
                    If Not ((CLng(CInt(If(trialBin.LowerBound = trialBin.UpperBound, 1L, 0L) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL)) Or trialBin.StopFlag) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL)) Then
                        GoTo 10010
                    End If
                    finishKey = 6
                    GoTo 10008
                Case 168
                    unitCount = ConstantTable2.ConstantHashValue(0)
                    finishKey = 1
                    GoTo 10008
                Case 169
                    trialBin.Weight = state.LevelX
                    finishKey = 12
                    GoTo 10008
                Case 170
                    trialBin.Power = state.LevelY
                    finishKey = 3
                    GoTo 10008
                Case 171
                    LogWriter.WriteBinLog(unitCount, trialBin, panel)
                    finishKey = 13
                    GoTo 10008
                Case 172
                    ' Continue Do goes to the Loop While test, and with keepSearching at 0 the
                    ' loop ends.
                    keepSearching = 0
                    Continue Do
            End Select
10009:
            finishKey = ConstantTable2.ConstantHashValue(0)
            GoTo 10008
10010:
            ' keepSearching = 1 sends Loop While into another pass with the same trialBin.
            keepSearching = 1
        Loop While keepSearching <> 0
    End Sub

End Module
