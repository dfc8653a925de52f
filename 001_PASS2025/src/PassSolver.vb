''' <summary>
''' Solves a two-group power and sample-size problem whose group scores come from ROC-style
''' parameters (FPR1, FPR2, B1, B2, CorrP, CorrN). RunCurrentPass and the nonzero phases of
''' ApplyCorrection copy their inputs into a values array with a shared slot layout and pass it to
''' NumericalMethods.SearchRoot, then read power back from one slot. Phase 0 of ApplyCorrection
''' computes a closed-form sample size and checks it with CheckBoundary, which returns power for
''' given sizes. UpdateThreshold computes alpha from power in the same way, and ComputeRatios turns
''' one column of a results table into group counts and their ratio. Each method steps through
''' integer state variables that are XORed with table values and matched by Select Case, so step
''' order depends on those table values.
''' </summary>
Module PassSolver

    Public Sub RunCurrentPass(ByRef solveFor As Integer,
                              ByRef nullValue As Double,
                              ByRef altValue As Double,
                              ByRef n1 As Double,
                              ByRef n2 As Double,
                              ByRef ratio As Double,
                              ByRef alpha As Double,
                              ByRef power As Double,
                              ByRef altHypo As Integer,
                              ByRef b1 As Double,
                              ByRef b2 As Double,
                              ByRef corrP As Double,
                              ByRef corrN As Double,
                              ByRef fpr1 As Double,
                              ByRef fpr2 As Double,
                              ByRef dataType As Integer,
                              ByRef maxIters As Integer,
                              ByRef panel As PASS_2025.PanelFrm)
        Dim stepValue As Double
        Dim limitValue As Double
        Dim selector As Integer
        Dim startValue As Double
        ' The array length and every slot index come from ConstantTable2.ConstantHashValue.
        ' ApplyCorrection builds an array of the same length and writes each input to the same
        ' slot index, so both methods hand SearchRoot the same layout.
        Dim values(ConstantTable2.ConstantHashValue(68) - 1) As Double
        Dim state As Integer
        Dim firstState As Integer
        Dim secondState As Integer
        GoTo L1
L0:
        ' Each pass XORs state with a fixed table value before matching. The literal a case
        ' assigns is therefore a pre-XOR value: the next case reached is that literal XOR
        ' ConstantHashValue(61), which must be kept in mind when adding or moving a case.
        state = state Xor ConstantTable2.ConstantHashValue(61)
        Select Case state
            Case 182
                ' limitValue is set only in this case, and all four search branches pass it to
                ' SearchRoot as their limit.
                limitValue = ConstantTable2.ConstantKeyValue(29)
                GoTo L10
            Case 183
                values(ConstantTable2.ConstantHashValue(25)) = b1
                state = 15
                GoTo L0
            Case 184
                ' solveFor is offset by ConstantHashValue(1), so four consecutive codes pick the
                ' four branches. Any other code leaves this inner Select, sets state 121 and lets
                ' the dispatcher continue, so no search runs from here.
                Select Case selector - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L5
                    Case 2
                        GoTo L8
                    Case 3
                        GoTo L9
                End Select
                state = 121
                GoTo L0
            Case 185
                values(ConstantTable2.ConstantHashValue(12)) = n1
                state = 13
                GoTo L0
            Case 186
                values(ConstantTable2.ConstantHashValue(6)) = power
                state = 114
                GoTo L0
            Case 187
                values(ConstantTable2.ConstantHashValue(15)) = ratio
                state = 112
                GoTo L0
            Case 188
                values(ConstantTable2.ConstantHashValue(7)) = n2
                state = 10
                GoTo L0
            Case 189
                values(ConstantTable2.ConstantHashValue(18)) = fpr2
                state = 113
                GoTo L0
            Case 190
                values(ConstantTable2.ConstantHashValue(4)) = b2
                state = 119
                GoTo L0
            Case 191
                ' The working copy of solveFor; solveFor itself is never changed by this method.
                selector = solveFor
                state = 9
                GoTo L0
            Case 192
                ' dataType and altHypo are Integers that are widened to Double to fit the array,
                ' which holds only Doubles.
                values(ConstantTable2.ConstantHashValue(67)) = dataType
                state = 7
                GoTo L0
            Case 193
                values(ConstantTable2.ConstantHashValue(8)) = alpha
                state = 11
                GoTo L0
            Case 194
                values(ConstantTable2.ConstantHashValue(2)) = altValue
                state = 8
                GoTo L0
            Case 195
                values(ConstantTable2.ConstantHashValue(24)) = altHypo
                state = 6
                GoTo L0
            Case 196
                values(ConstantTable2.ConstantHashValue(48)) = fpr1
                state = 12
                GoTo L0
            Case 197
                values(ConstantTable2.ConstantHashValue(1)) = nullValue
                state = 115
                GoTo L0
            Case 198
                values(ConstantTable2.ConstantHashValue(3)) = corrP
                state = ConstantTable2.ConstantHashValue(17)
                GoTo L0
            Case 199
                values(ConstantTable2.ConstantHashValue(31)) = corrN
                state = 117
                GoTo L0
            Case 200
                ' Reaching this case ends the method without a search, leaving every ByRef
                ' argument as it came in.
                Exit Sub
        End Select
L1:
        ' Entry point of the main dispatcher; the first case run is this seed XOR
        ' ConstantHashValue(61).
        state = ConstantTable2.ConstantHashValue(810)
        GoTo L0
L2:
        ' Branch for offset 0: the search result is written to nullValue. It starts from a fixed
        ' table value and uses a step proportional to altValue.
        startValue = ConstantTable2.ConstantKeyValue(1174)
        GoTo L4
L3:
        ' This nested dispatcher uses its own XOR key (ConstantHashValue(637)) and its own state
        ' variable, so its case literals are not comparable with those of the main dispatcher.
        firstState = firstState Xor ConstantTable2.ConstantHashValue(637)
        Select Case firstState
            Case -173
                power = values(ConstantTable2.ConstantHashValue(26))
                firstState = Support.ValueSource.SeedKey(76)
                GoTo L3
            Case -172
                ' SearchRoot receives the filled values array. Power is taken afterwards from slot
                ' ConstantHashValue(26), which none of the copy steps above write.
                nullValue = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(0), startValue, stepValue, limitValue, values, maxIters, panel)
                firstState = -21
                GoTo L3
            Case -171
                ' The step scales with the alternative value. Branch L8 uses the same factor on
                ' nullValue, so the two branches mirror each other.
                stepValue = altValue * ConstantTable2.ConstantKeyValue(81)
                firstState = -20
                GoTo L3
            Case -170
                Exit Sub
        End Select
L4:
        ' The nested dispatcher is seeded from HypothesisSolverA rather than from ConstantTable2.
        firstState = HypothesisSolverA.MapCodeToValue(113)
        GoTo L3
L5:
        ' Branch for offset 1: here the start point scales with altValue and the step is a fixed
        ' table value, which is the reverse of branch L2.
        startValue = altValue * ConstantTable2.ConstantKeyValue(1175)
        GoTo L7
L6:
        secondState = secondState Xor ConstantTable2.ConstantHashValue(61)
        Select Case secondState
            Case -184
                nullValue = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(0), startValue, stepValue, limitValue, values, maxIters, panel)
                secondState = -8
                GoTo L6
            Case -183
                power = values(ConstantTable2.ConstantHashValue(26))
                secondState = Support.ValueSource.SeedKey(90)
                GoTo L6
            Case -182
                stepValue = ConstantTable2.ConstantKeyValue(96)
                secondState = -7
                GoTo L6
            Case -181
                Exit Sub
        End Select
L7:
        ' Seeds secondState, which is then XORed with the same key as the main dispatcher
        ' (ConstantHashValue(61)).
        secondState = Support.ValueSource.SeedKey(88)
        GoTo L6
L8:
        ' Branch for offset 2 runs straight through without a dispatcher. It solves for altValue
        ' from a fixed start, with the step scaled by nullValue.
        startValue = ConstantTable2.ConstantKeyValue(1174)
        stepValue = nullValue * ConstantTable2.ConstantKeyValue(81)
        ' The first argument here is ConstantHashValue(25), while the nullValue branches pass
        ' ConstantHashValue(24). That argument differs between branches that write different
        ' outputs.
        altValue = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(0), startValue, stepValue, limitValue, values, maxIters, panel)
        power = values(ConstantTable2.ConstantHashValue(26))
        Exit Sub
L9:
        ' Branch for offset 3 mirrors L5 for altValue: the start scales with nullValue and the
        ' step is fixed.
        startValue = nullValue * ConstantTable2.ConstantKeyValue(1175)
        stepValue = ConstantTable2.ConstantKeyValue(96)
        altValue = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(0), startValue, stepValue, limitValue, values, maxIters, panel)
        power = values(ConstantTable2.ConstantHashValue(26))
        Exit Sub
L10:
        ' Returns to the main dispatcher after limitValue is set; state 14 is again XORed before
        ' matching.
        state = 14
        GoTo L0
    End Sub

    ''' <summary>
    ''' Reads rows 1, 2, 7 and 12 of one table column into the row outputs and reads roc.UseR. It
    ''' then derives groupCount1, groupCount2 and countRatio in one of three modes, clamps both
    ''' counts from below, sets complement from rowValue7, and writes the same table value into
    ''' firstResult and secondResult. table must have at least as many rows as the largest row index
    ''' used, and column must be in range.
    ''' </summary>
    Public Sub ComputeRatios(ByRef phase As Integer, ByRef status As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef rowValue1 As Double, ByRef rowValue2 As Double, ByRef rowValue12 As Double, ByRef rowValue7 As Double, ByRef groupCount1 As Double, ByRef groupCount2 As Double, ByRef countRatio As Double, ByRef table(,) As Double, ByRef complement As Double, ByRef roc As PowerTypes.PassROC2Type)
        Dim useR As Integer
        Dim rowState As Integer
        Dim dispatchState As Integer
        Dim finishState As Integer
        ' phase is an output here; it is reset to ConstantHashValue(0) on every call.
        phase = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' After each row step, rowState is XORed, and then L2 re-seeds dispatchState from
        ' SeedKey(88). The next row step is therefore picked by rowState alone, through the inner
        ' Select in case -182.
        rowState = rowState Xor ConstantTable2.ConstantHashValue(633)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(61)
        Select Case dispatchState
            Case -182
                Select Case rowState
                    Case -171
                        GoTo L4
                    Case -170
                        GoTo L5
                    Case -169
                        GoTo L6
                    Case -168
                        GoTo L7
                    Case -167
                        GoTo L8
                    Case -166
                        GoTo L9
                    Case -165
                        GoTo L10
                    Case -164
                        GoTo L11
                End Select
                ' A rowState with no matching row step sends control to L16, which sets
                ' dispatchState to -6 and dispatches again.
                GoTo L16
            Case -181
                GoTo L3
            Case -180
                GoTo L0
        End Select
L2:
        dispatchState = Support.ValueSource.SeedKey(88)
        GoTo L1
L3:
        ' The first row step comes from SampleSizeCalculator2.SelectConstant(71); later steps
        ' follow the literals each step assigns.
        rowState = SampleSizeCalculator2.SelectConstant(71)
        dispatchState = -3
        GoTo L1
L4:
        ' status is cleared on every call before any counts are derived.
        status = ConstantTable2.ConstantHashValue(0)
        rowState = -31
        GoTo L0
L5:
        rowValue1 = table(ConstantTable2.ConstantHashValue(1), column)
        rowState = -17
        GoTo L0
L6:
        rowValue7 = table(ConstantTable2.ConstantHashValue(7), column)
        rowState = -18
        GoTo L0
L7:
        rowValue2 = table(ConstantTable2.ConstantHashValue(2), column)
        rowState = -19
        GoTo L0
L8:
        ' useR must be read before the L10 step runs, because L10 selects its mode on this local
        ' copy.
        useR = roc.UseR
        rowState = -20
        GoTo L0
L9:
        rowValue12 = table(ConstantTable2.ConstantHashValue(12), column)
        rowState = -32
        GoTo L0
L10:
        ' Mode 0 reads both counts from rows 15 and 8. Mode 1 reads a count from row 15 and a
        ' ratio from row 8. Mode 2 reads a total from row 15 and a share from row 8. Any other
        ' code returns to the row dispatcher with rowState -21.
        Select Case useR
            Case 0
                groupCount1 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column))
                If groupCount1 < ConstantTable2.ConstantKeyValue(0) Then
                    groupCount1 = ConstantTable2.ConstantKeyValue(0)
                End If
                groupCount2 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(8), column))
                ' The clamp on groupCount1 is applied before this division, so the ratio uses the
                ' clamped count.
                countRatio = groupCount2 / groupCount1
                GoTo L13
            Case 1
                groupCount1 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column))
                If groupCount1 < ConstantTable2.ConstantKeyValue(0) Then
                    groupCount1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' With 40 in row 15 and 1.5 in row 8, groupCount2 comes from rounding 60. Math.Abs
                ' makes a negative stored ratio still give a nonnegative count.
                groupCount2 = Math.Abs(NumericHelpers.RoundHalfAway(groupCount1 * table(ConstantTable2.ConstantHashValue(8), column)))
                ' In mode 1, countRatio is the stored row-8 value, not groupCount2 / groupCount1,
                ' so rounding can make the two disagree slightly.
                countRatio = table(ConstantTable2.ConstantHashValue(8), column)
                GoTo L13
            Case 2
                GoTo L12
            Case Else
                rowState = -21
                GoTo L0
        End Select
L11:
        GoTo L13
L12:
        ' The total is rounded, then the share is applied. Group 2 is whatever remains of the
        ' rounded total after group 1, so together the two counts keep that total.
        groupCount1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column)) * table(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)))
        If groupCount1 < ConstantTable2.ConstantKeyValue(0) Then
            groupCount1 = ConstantTable2.ConstantKeyValue(0)
        End If
        groupCount2 = Math.Abs(NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column)) - groupCount1)
        ' Built from the unrounded row-8 share rather than from the rounded counts, so it can
        ' differ slightly from groupCount2 / groupCount1.
        countRatio = (ConstantTable2.ConstantKeyValue(10) - table(ConstantTable2.ConstantHashValue(8), column)) / table(ConstantTable2.ConstantHashValue(8), column)
L13:
        ' This clamp is shared by all three modes; only groupCount1 has a per-mode clamp.
        If groupCount2 < ConstantTable2.ConstantKeyValue(0) Then
            groupCount2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' complement is ConstantKeyValue(0) minus the row-7 value and is computed in every mode.
        complement = ConstantTable2.ConstantKeyValue(0) - rowValue7
        GoTo L15
L14:
        finishState = finishState Xor ConstantTable2.ConstantHashValue(62)
        Select Case finishState
            Case 177
                ' ConstantKeyValue(9) is the same value ApplyCorrection writes into n1, n2 and
                ' ratio when it finds no usable size, so both results carry that value on return.
                secondResult = ConstantTable2.ConstantKeyValue(9)
                finishState = 1
                GoTo L14
            Case 178
                firstResult = ConstantTable2.ConstantKeyValue(9)
                GoTo L17
            Case 179
                Exit Sub
        End Select
L15:
        finishState = ConstantTable2.ConstantHashValue(0)
        GoTo L14
L16:
        dispatchState = -6
        GoTo L1
L17:
        finishState = 3
        GoTo L14
    End Sub

    ''' <summary>
    ''' Phase 0 computes n1 from a normal approximation, n2 as Int(ratio * n1), and checks power
    ''' with CheckBoundary. Phase ConstantHashValue(1) fills a values array and searches for n1; the
    ''' other accepted phase searches for n2. A phase outside zero and ConstantHashValue(1) through
    ''' twice that value returns at once with every argument unchanged.
    ''' </summary>
    Public Sub ApplyCorrection(ByRef phase As Integer, ByRef nullValue As Double, ByRef altValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef roc As PowerTypes.PassROC2Type, ByRef panel As PASS_2025.PanelFrm)
        Dim trialPower As Double
        Dim constraintFlag As Integer
        Dim zBeta As Double
        Dim betaComplement As Double
        Dim altScore As Double
        Dim nullScore As Double
        Dim nullSpread As Double
        Dim zAlpha As Double
        Dim altSpread As Double
        Dim values(ConstantTable2.ConstantHashValue(68) - 1) As Double
        Dim state As Integer
        Dim selectState As Integer
        Dim phaseValue As Integer = phase
        ' Only a zero phase takes the closed-form branch; every other accepted phase falls through
        ' to the search code after End If.
        If phaseValue <> 0 Then
            If phaseValue < ConstantTable2.ConstantHashValue(1) OrElse phaseValue > ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) Then
                Exit Sub
            End If
        Else
            ' Both hypothesis values are mapped through ComputeBoundedValue with the same FPR
            ' pair, and the spreads below are computed from these mapped scores.
            nullScore = ModelFormulas.ComputeBoundedValue(nullValue, roc.FPR1, roc.FPR2)
            altScore = ModelFormulas.ComputeBoundedValue(altValue, roc.FPR1, roc.FPR2)
            ' The null spread passes nullScore and B1 twice, and the alternative spread passes
            ' both scores with B1 and B2. CheckBoundary and UpdateThreshold repeat this pattern.
            nullSpread = ModelFormulas.ComputeRootMeasure(roc.DataType, nullScore, nullScore, ratio, roc.B1, roc.B1, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, constraintFlag, panel)
            altSpread = ModelFormulas.ComputeRootMeasure(roc.DataType, nullScore, altScore, ratio, roc.B1, roc.B2, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, constraintFlag, panel)
            ' The inner If yields 1 when nullSpread exceeds ConstantKeyValue(5), and a NaN spread
            ' also yields 1, because Not (NaN <= x) is True. The Or operands all have no side
            ' effects, so evaluation order does not matter.
            If If(Not (nullSpread <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or altSpread < ConstantTable2.ConstantKeyValue(5) Or nullScore = altScore Then
                ' Unusable spreads or equal scores give both sizes the ConstantKeyValue(9) value,
                ' and power is left unchanged.
                n1 = ConstantTable2.ConstantKeyValue(9)
                n2 = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If
            ' zAlpha depends on both alpha and the hypothesis code, so the sidedness enters the
            ' size formula only through this value.
            zAlpha = OptionMath.EvaluateNormalizedLog(alpha, roc.AltHypo)
            GoTo L1
L0:
            ' This phase-0 dispatcher uses ConstantHashValue(52) as its key; its case literals
            ' follow the same XOR rule as the other dispatchers.
            state = state Xor ConstantTable2.ConstantHashValue(52)
            Select Case state
                Case 177
                    n1 = n1 + ConstantTable2.ConstantKeyValue(0)
                    state = 23
                    GoTo L0
                Case 178
                    ' When the checked trialPower does not exceed the requested power, that
                    ' trialPower replaces power and the method returns. Otherwise the dispatcher
                    ' continues with state 28.
                    If Not (trialPower > power) Then
                        GoTo L2
                    End If
                    state = 28
                    GoTo L0
                Case 179
                    ' Int floors, so with ratio 1.5 and n1 221, n2 becomes Int(331.5) = 331.
                    n2 = Int(ratio * n1)
                    state = 25
                    GoTo L0
                Case 180
                    CheckBoundary(nullValue, altValue, n1, n2, ratio, alpha, trialPower, roc.AltHypo, roc.B1, roc.B2, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, roc.DataType, roc.MaxIters, panel)
                    state = 31
                    GoTo L0
                Case 181
                    zBeta = ApproximationMath.StandardNormalQuantile(betaComplement)
                    state = 21
                    GoTo L0
                Case 182
                    ' Squares the value from the case below, which removes its sign, and floors
                    ' it. If the sum in that case is 1.484 and the score difference is -0.1, n1 is
                    ' -14.84 before this step and Int(220.2256) = 220 after it.
                    n1 = Int(n1 * n1)
                    state = ConstantTable2.ConstantHashValue(107)
                    GoTo L0
                Case 183
                    CheckBoundary(nullValue, altValue, n1, n2, ratio, alpha, power, roc.AltHypo, roc.B1, roc.B2, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, roc.DataType, roc.MaxIters, panel)
                    state = 22
                    GoTo L0
                Case 184
                    ' The numerator is the weighted sum of the two spreads, with zAlpha and zBeta
                    ' as weights. This needs zBeta from case 181 and the scores and spreads
                    ' computed above, which the dispatcher must run first.
                    n1 = (zAlpha * nullSpread + zBeta * altSpread) / (nullScore - altScore)
                    state = 27
                    GoTo L0
                Case 185
                    ' betaComplement is formed from the requested power, and case 181 turns it
                    ' into zBeta.
                    betaComplement = ConstantTable2.ConstantKeyValue(0) - power
                    state = 24
                    GoTo L0
                Case 186
                    n2 = Int(ratio * n1)
                    state = 26
                    GoTo L0
                Case 187
                    Exit Sub
            End Select
L1:
            state = ConstantTable2.ConstantHashValue(65)
            GoTo L0
L2:
            ' The returned power is the one CheckBoundary computed for the final n1 and n2, not
            ' the requested target.
            power = trialPower
            Exit Sub
        End If
        ' Nonzero phases copy the inputs into the same slot indices that RunCurrentPass uses. Slot
        ' ConstantHashValue(26) is read after the search and is never written here.
        values(ConstantTable2.ConstantHashValue(1)) = nullValue
        GoTo L4
L3:
        selectState = selectState Xor ConstantTable2.ConstantHashValue(633)
        Select Case selectState
            Case -171
                If Not (values(ConstantTable2.ConstantHashValue(26)) > power) Then
                    GoTo L5
                End If
                selectState = -21
                GoTo L3
            Case -170
                values(ConstantTable2.ConstantHashValue(3)) = roc.CorrP
                selectState = -22
                GoTo L3
            Case -169
                ratio = n2 / n1
                selectState = -19
                GoTo L3
            Case -168
                ' The n1 search uses GlobalState.StepSize and fixed table values for start and
                ' limit, not the caller's sizes.
                n1 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), GlobalState.StepSize, ConstantTable2.ConstantKeyValue(0), values, roc.MaxIters, panel)
                selectState = -48
                GoTo L3
            Case -167
                values(ConstantTable2.ConstantHashValue(12)) = n1
                selectState = -46
                GoTo L3
            Case -166
                CheckBoundary(nullValue, altValue, n1, n2, ratio, alpha, power, roc.AltHypo, roc.B1, roc.B2, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, roc.DataType, roc.MaxIters, panel)
                selectState = -35
                GoTo L3
            Case -165
                values(ConstantTable2.ConstantHashValue(18)) = roc.FPR2
                selectState = -24
                GoTo L3
            Case -164
                n1 = n1 + ConstantTable2.ConstantKeyValue(0)
                selectState = -32
                GoTo L3
            Case -163
                values(ConstantTable2.ConstantHashValue(31)) = roc.CorrN
                selectState = -45
                GoTo L3
            Case -162
                ' Any accepted phase other than ConstantHashValue(1) jumps to L7 and searches for
                ' n2 instead of n1.
                If phase <> ConstantTable2.ConstantHashValue(1) Then
                    GoTo L7
                End If
                selectState = -17
                GoTo L3
            Case -161
                values(ConstantTable2.ConstantHashValue(67)) = roc.DataType
                selectState = -23
                GoTo L3
            Case -160
                values(ConstantTable2.ConstantHashValue(6)) = power
                ' The next selectState comes from ConstantTable.SelectConstant, a different table
                ' from ConstantTable2.
                selectState = ConstantTable.SelectConstant(162)
                GoTo L3
            Case -159
                values(ConstantTable2.ConstantHashValue(24)) = roc.AltHypo
                selectState = -34
                GoTo L3
            Case -158
                values(ConstantTable2.ConstantHashValue(4)) = roc.B2
                selectState = -31
                GoTo L3
            Case -157
                values(ConstantTable2.ConstantHashValue(2)) = altValue
                selectState = -18
                GoTo L3
            Case -156
                values(ConstantTable2.ConstantHashValue(48)) = roc.FPR1
                selectState = -20
                GoTo L3
            Case -155
                values(ConstantTable2.ConstantHashValue(7)) = n2
                selectState = -33
                GoTo L3
            Case -154
                values(ConstantTable2.ConstantHashValue(8)) = alpha
                selectState = -41
                GoTo L3
            Case -153
                ratio = n2 / n1
                selectState = -30
                GoTo L3
            Case -152
                values(ConstantTable2.ConstantHashValue(15)) = ratio
                selectState = -47
                GoTo L3
            Case -151
                values(ConstantTable2.ConstantHashValue(25)) = roc.B1
                selectState = -43
                GoTo L3
            Case -150
                GoTo L6
        End Select
L4:
        selectState = PASS_2025.ShapeFrm2.ComputeSelectorCode(120)
        GoTo L3
L5:
        ' When the searched power does not exceed the target, it is returned as power without any
        ' adjustment to n1.
        power = values(ConstantTable2.ConstantHashValue(26))
L6:
        ' An n1 that does not exceed ConstantKeyValue(5) is replaced, together with ratio, by the
        ' ConstantKeyValue(9) value.
        If n1 > ConstantTable2.ConstantKeyValue(5) Then
            ratio = n2 / n1
            Exit Sub
        End If
        n1 = ConstantTable2.ConstantKeyValue(9)
        ratio = ConstantTable2.ConstantKeyValue(9)
        Exit Sub
L7:
        ' The n2 search keeps the caller's n1 fixed, so ratio is recomputed from the new n2.
        n2 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), GlobalState.StepSize, ConstantTable2.ConstantKeyValue(0), values, roc.MaxIters, panel)
        ratio = n2 / n1
        ' If the searched power exceeds the target, n2 is stepped by ConstantKeyValue(0) and
        ' CheckBoundary recomputes power for the new ratio. Otherwise power is taken from the
        ' array slot.
        If values(ConstantTable2.ConstantHashValue(26)) > power Then
            n2 = n2 + ConstantTable2.ConstantKeyValue(0)
            ratio = n2 / n1
            CheckBoundary(nullValue, altValue, n1, n2, ratio, alpha, power, roc.AltHypo, roc.B1, roc.B2, roc.CorrP, roc.CorrN, roc.FPR1, roc.FPR2, roc.DataType, roc.MaxIters, panel)
        Else
            power = values(ConstantTable2.ConstantHashValue(26))
        End If
        ' Mirrors the n1 test: an n2 at or below ConstantKeyValue(5) is replaced, together with
        ' ratio, by the ConstantKeyValue(9) value.
        If n2 > ConstantTable2.ConstantKeyValue(5) Then
            ratio = n2 / n1
            Exit Sub
        End If
        n2 = ConstantTable2.ConstantKeyValue(9)
        ratio = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes power for sample size n1 and allocation ratio from the mapped scores and spreads.
    ''' n2 is not read; group sizes enter only through n1 and ratio. Inputs that fail the spread or
    ''' score checks give power = ConstantKeyValue(0).
    ''' </summary>
    Public Sub CheckBoundary(ByRef nullValue As Double, ByRef altValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef altHypo As Integer, ByRef b1 As Double, ByRef b2 As Double, ByRef corrP As Double, ByRef corrN As Double, ByRef fpr1 As Double, ByRef fpr2 As Double, ByRef dataType As Integer, ByRef maxIters As Integer, ByRef panel As PASS_2025.PanelFrm)
        Dim nullScore As Double
        Dim nullSpread As Double
        Dim altSpread As Double
        Dim altScore As Double
        ' zAlpha is computed at declaration, before any dispatcher step, so it depends only on the
        ' incoming alpha and altHypo.
        Dim zAlpha As Double = OptionMath.EvaluateNormalizedLog(alpha, altHypo)
        Dim statistic As Double
        Dim stepState As Integer
        Dim finalState As Integer
        Dim dispatchState As Integer
        Dim passFlag As Integer
        GoTo L3
L0:
        ' stepState is XORed with ConstantHashValue(191), and L2 then re-seeds dispatchState from
        ' TrialBoundsThree before matching.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(191)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(633)
        Select Case dispatchState
            Case -182
                GoTo L3
            Case -181
                Select Case stepState
                    Case 176
                        GoTo L4
                    Case 177
                        GoTo L5
                    Case 178
                        GoTo L6
                    Case 179
                        GoTo L7
                    Case 180
                        GoTo L8
                    Case 181
                        GoTo L9
                End Select
                dispatchState = -3
                GoTo L1
            Case -180
                GoTo L0
        End Select
L2:
        dispatchState = TrialBoundsThree.GetCaseValue(87)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(8)
        dispatchState = -5
        GoTo L1
L4:
        ' maxIters is passed where ApplyCorrection's phase 0 passes constraintFlag; this is the
        ' same argument position of ComputeRootMeasure.
        nullSpread = ModelFormulas.ComputeRootMeasure(dataType, nullScore, nullScore, ratio, b1, b1, corrP, corrN, fpr1, fpr2, maxIters, panel)
        stepState = 0
        GoTo L0
L5:
        altScore = ModelFormulas.ComputeBoundedValue(altValue, fpr1, fpr2)
        stepState = 4
        GoTo L0
L6:
        nullScore = ModelFormulas.ComputeBoundedValue(nullValue, fpr1, fpr2)
        stepState = 5
        GoTo L0
L7:
        ' passFlag becomes 1 only when the nullSpread flag differs from ConstantHashValue(0) and
        ' the two scores differ. As in ApplyCorrection, a NaN nullSpread sets the flag to 1.
        If Not (If(Not (nullSpread <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or nullScore = altScore) Then
            GoTo L10
        End If
        stepState = 1
        GoTo L0
L8:
        altSpread = ModelFormulas.ComputeRootMeasure(dataType, nullScore, altScore, ratio, b1, b2, corrP, corrN, fpr1, fpr2, maxIters, panel)
        stepState = 7
        GoTo L0
L9:
        passFlag = 0
        GoTo L11
L10:
        passFlag = 1
L11:
        ' A failed check sets power to ConstantKeyValue(0) without computing a statistic.
        If passFlag = 0 Then
            power = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If
        If altSpread > ConstantTable2.ConstantKeyValue(5) Then
            ' Math.Abs makes the statistic independent of which score is larger, so altHypo
            ' affects power only through zAlpha. With a difference of 0.1, n1 of 220 and zAlpha *
            ' nullSpread of 0.98, the statistic is 1.4832 - 0.98 = 0.5032 before the division.
            statistic = Math.Abs(nullScore - altScore) * Math.Sqrt(n1) - zAlpha * nullSpread
            GoTo L13
L12:
            finalState = finalState Xor ConstantTable2.ConstantHashValue(53)
            Select Case finalState
                Case -179
                    ' Uses the statistic after case -178 has divided it by altSpread. With
                    ' altSpread 0.6, 0.5032 becomes 0.8387 and power is ConstantKeyValue(0) minus
                    ' the normal CDF at 0.8387.
                    power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
                    finalState = -31
                    GoTo L12
                Case -178
                    statistic /= altSpread
                    finalState = -29
                    GoTo L12
                Case -177
                    Exit Sub
            End Select
L13:
            finalState = SampleSizeCalculator2.SelectConstant(81)
            GoTo L12
        End If
        power = ConstantTable2.ConstantKeyValue(0)
    End Sub

    ''' <summary>
    ''' Computes alpha from power for size n1, as the mirror of CheckBoundary. zBeta replaces
    ''' zAlpha, the statistic subtracts zBeta * altSpread and is divided by nullSpread, and the
    ''' validity check tests altSpread instead of nullSpread. n2 is not read.
    ''' </summary>
    Public Sub UpdateThreshold(ByRef nullValue As Double, ByRef altValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef altHypo As Integer, ByRef b1 As Double, ByRef b2 As Double, ByRef corrP As Double, ByRef corrN As Double, ByRef fpr1 As Double, ByRef fpr2 As Double, ByRef dataType As Integer, ByRef maxIters As Integer, ByRef panel As PASS_2025.PanelFrm)
        Dim nullScore As Double
        Dim nullSpread As Double
        Dim zBeta As Double
        Dim altSpread As Double
        Dim altScore As Double
        Dim statistic As Double
        ' betaValue is fixed at entry from the incoming power, and zBeta is derived from it at L7.
        Dim betaValue As Double = ConstantTable2.ConstantKeyValue(0) - power
        Dim stepState As Integer
        Dim finalState As Integer
        Dim dispatchState As Integer
        Dim passFlag As Integer
        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(637)
        GoTo L2
L1:
        ' The outer dispatcher here XORs with ConstantHashValue(208), and L2 re-seeds it from
        ' ConstantHashValue(8) after each step.
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(208)
        Select Case dispatchState
            Case 180
                GoTo L3
            Case 181
                Select Case stepState
                    Case 180
                        GoTo L4
                    Case 181
                        GoTo L5
                    Case 182
                        GoTo L6
                    Case 183
                        GoTo L7
                    Case 184
                        GoTo L8
                    Case 185
                        GoTo L9
                    Case 186
                        GoTo L10
                End Select
                dispatchState = 7
                GoTo L1
            Case 182
                GoTo L0
        End Select
L2:
        dispatchState = ConstantTable2.ConstantHashValue(8)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(67)
        dispatchState = 5
        GoTo L1
L4:
        nullScore = ModelFormulas.ComputeBoundedValue(nullValue, fpr1, fpr2)
        stepState = ConstantTable2.ConstantHashValue(0)
        GoTo L0
L5:
        nullSpread = ModelFormulas.ComputeRootMeasure(dataType, nullScore, nullScore, ratio, b1, b1, corrP, corrN, fpr1, fpr2, maxIters, panel)
        stepState = 14
        GoTo L0
L6:
        altSpread = ModelFormulas.ComputeRootMeasure(dataType, nullScore, altScore, ratio, b1, b2, corrP, corrN, fpr1, fpr2, maxIters, panel)
        stepState = 1
        GoTo L0
L7:
        zBeta = ApproximationMath.StandardNormalQuantile(betaValue)
        stepState = 12
        GoTo L0
L8:
        altScore = ModelFormulas.ComputeBoundedValue(altValue, fpr1, fpr2)
        stepState = 13
        GoTo L0
L9:
        ' Same test as in CheckBoundary, but on altSpread. A NaN altSpread sets the flag to 1, and
        ' equal scores send control to the passFlag = 0 path.
        If Not (If(Not (altSpread <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or nullScore = altScore) Then
            GoTo L11
        End If
        stepState = 2
        GoTo L0
L10:
        passFlag = 0
        GoTo L12
L11:
        passFlag = 1
L12:
        ' A failed check sets alpha to ConstantKeyValue(0) and skips the statistic.
        If passFlag = 0 Then
            alpha = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If
        If nullSpread > ConstantTable2.ConstantKeyValue(5) Then
            ' Uses the absolute score difference, so the result does not depend on which
            ' hypothesis value is larger.
            statistic = Math.Abs(nullScore - altScore) * Math.Sqrt(n1) - zBeta * altSpread
            GoTo L14
L13:
            finalState = finalState Xor ConstantTable2.ConstantHashValue(271)
            Select Case finalState
                Case 173
                    ' The division by nullSpread must come before case 175 or 747 evaluates the
                    ' CDF.
                    statistic /= nullSpread
                    finalState = ConstantTable2.ConstantHashValue(1)
                    GoTo L13
                Case 174
                    ' Only the hypothesis code ConstantHashValue(1) takes the single-tail value in
                    ' case 175; every other code jumps to L15.
                    If altHypo <> ConstantTable2.ConstantHashValue(1) Then
                        GoTo L15
                    End If
                    finalState = 0
                    GoTo L13
                Case 175
                    alpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
                    finalState = 31
                    GoTo L13
                Case 176
                    Exit Sub
            End Select
L14:
            finalState = ConstantTable2.ConstantHashValue(2)
            GoTo L13
L15:
            ' Other hypothesis codes multiply the same tail value by ConstantKeyValue(8).
            alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic))
            Exit Sub
        End If
        ' A nullSpread at or below ConstantKeyValue(5) gives alpha = ConstantKeyValue(0) without
        ' computing a statistic.
        alpha = ConstantTable2.ConstantKeyValue(0)
    End Sub

End Module
