''' <summary>
''' Turns one column of a numeric parameter table into a multi-group power setup, then evaluates
''' each group against the first. LoadSetParameters copies scalar inputs and per-set means into the
''' detail record. BuildTreatmentGroups expands sets into individual groups and adjusts alpha, then
''' hands sizes, SDs and means for each later group to PowerSolver5 and records the power.
''' FindMinimum and AdvanceEstimate are search helpers: one finds the smallest array entry, the
''' other proposes the next integer estimate inside a lower/upper bracket. Each routine chooses its
''' next step through XOR-mixed state variables.
''' </summary>
Module PowerCalculator23

    ''' <summary>
    ''' Fills detail from column column of values. Power, Alpha, NBase and N come from fixed rows,
    ''' PSet takes rows from the start row through MaxSets, and SD is read last. selector and
    ''' counter restart at the ConstantHashValue(0) entry, and both limits are set to
    ''' ConstantKeyValue(9), so nothing carries over from an earlier column. values must have a row
    ''' for every index the copy loop reaches, or the read raises an index error.
    ''' </summary>
    Private Sub LoadSetParameters(ByRef selector As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef firstLimit As Double,
     ByRef secondLimit As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef values As Double(,))
        Dim lastSet As Integer
        Dim setIndex As Integer
        ' stepState names the next load step. branchState and dispatchState decide whether control
        ' reaches the step table at L6 or is mixed again.
        Dim stepState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer
        ' selector is overwritten on entry, so whatever the caller passed in is discarded.
        selector = ConstantTable2.ConstantHashValue(0)
        GoTo L5
L0:
        ' Each pass through L0 mixes stepState with a table constant, and the mixed value picks
        ' the next case of the step table.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(57)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(472)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(57)
        ' dispatchState routes control: one value enters the branchState switch that can reach L6,
        ' and the others loop back to re-seed branchState or dispatchState.
        Select Case dispatchState
            Case 144
                Select Case branchState
                    Case -153
                        GoTo L5
                    Case -152
                        GoTo L6
                    Case -151
                        GoTo L7
                End Select
                GoTo L8
            Case 145
                GoTo L4
            Case 146
                GoTo L1
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(6)
        GoTo L2
L4:
        branchState = SampleSizeCalculator2.SelectConstant(78)
        dispatchState = 5
        GoTo L2
L5:
        stepState = ConstantTable2.ConstantHashValue(4)
        branchState = -8
        GoTo L1
L6:
        ' Each case performs one load step, then assigns the stepState that selects the following
        ' step after mixing at L0.
        Select Case stepState
            Case 154
                ' PSet gets an upper bound of MaxSets plus ConstantHashValue(1) minus one. It must
                ' exist before the copy loop writes into it.
                detail.PSet = New Double(detail.MaxSets + ConstantTable2.ConstantHashValue(1) - 1) {}
                stepState = 52
                GoTo L0
            Case 155
                detail.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
                stepState = 9
                GoTo L0
            Case 156
                detail.NBase = values(ConstantTable2.ConstantHashValue(7), column)
                stepState = 13
                GoTo L0
            Case 157
                ' counter restarts from the ConstantHashValue(0) entry on every load.
                counter = ConstantTable2.ConstantHashValue(0)
                stepState = 55
                GoTo L0
            Case 158
                detail.N = values(ConstantTable2.ConstantHashValue(12), column)
                stepState = 11
                GoTo L0
            Case 159
                ' Both limits receive the same ConstantKeyValue(9) value.
                secondLimit = ConstantTable2.ConstantKeyValue(9)
                stepState = ConstantTable2.ConstantHashValue(5)
                GoTo L0
            Case 160
                firstLimit = ConstantTable2.ConstantKeyValue(9)
                stepState = 8
                GoTo L0
            Case 161
                ' setIndex starts at the ConstantHashValue(15) row, so rows below it are never
                ' read as set means.
                setIndex = ConstantTable2.ConstantHashValue(15)
                stepState = 51
                GoTo L0
            Case 162
                detail.Power = values(ConstantTable2.ConstantHashValue(1), column)
                stepState = 12
                GoTo L0
            Case 163
                ' lastSet is captured once, so the loop does not see later changes to MaxSets.
                lastSet = detail.MaxSets
                stepState = 54
                GoTo L0
            Case 164
                ' Row index equals set index: values(k, column) becomes PSet(k) for each k from
                ' the start row to MaxSets. If MaxSets is below the start row, nothing is copied
                ' and PSet keeps the zeros from its allocation.
                While setIndex <= lastSet
                    detail.PSet(setIndex) = values(setIndex, column)
                    setIndex += ConstantTable2.ConstantHashValue(1)
                End While
                GoTo L9
            Case Else
                ' An unexpected stepState re-seeds branchState and goes back through the
                ' dispatcher instead of failing.
                branchState = -10
                GoTo L1
        End Select
L7:
        GoTo L0
L8:
        dispatchState = 6
        GoTo L2
L9:
        ' SD is read after the PSet loop. BuildTreatmentGroups multiplies each set's SDset factor
        ' by this value.
        detail.SD = values(ConstantTable2.ConstantHashValue(26), column)
    End Sub

    ''' <summary>
    ''' Expands treatment sets into groups, sets the adjusted alpha, and computes power for each
    ''' group against the group at ConstantHashValue(1). Needs detail.NGroups, SDset, PSet, SD,
    ''' Alpha and MaxSets filled, and settings.T must have an element at ConstantHashValue(0).
    ''' Results go to detail.PowerCalc, indexed by group.
    ''' </summary>
    Private Sub BuildTreatmentGroups(ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim rowIndex As Integer
        Dim labelIndex As Integer
        Dim auxValue1 As Double
        Dim auxValue2 As Double
        Dim lastSet As Integer
        Dim setIndex As Integer
        Dim groupMean, firstSD, groupSD, firstN, groupN, degreesFreedom, resultA, resultB, resultC, outValue1, outValue2, pooledSD, effectSize As Double
        Dim trialOption As Integer
        Dim groupTotal As Integer
        Dim setLabels As String()
        Dim groupIndex As Integer
        Dim labels As String()
        Dim groupsInSet, memberIndex, bonferroniOption, groupCount, comparisonIndex As Integer
        Dim baseMean As Double
        Dim groupOption, stepState, dispatchState As Integer
        groupTotal = ConstantTable2.ConstantHashValue(15)
        ' Ni must be filled by ComputeNiDistribution before the sum below reads it.
        ButtonSetLoader.ComputeNiDistribution(groupTotal, detail)
        ' N is rebuilt as ConstantKeyValue(5) plus the sum of Ni over groups ConstantHashValue(1)
        ' to NumGroups, which replaces the N read by LoadSetParameters. Example: Ni of 20, 25 and
        ' 30 add 75 to the starting value.
        detail.N = ConstantTable2.ConstantKeyValue(5)
        groupTotal = detail.NumGroups
        groupIndex = ConstantTable2.ConstantHashValue(1)
        While groupIndex <= groupTotal
            detail.N += detail.Ni(groupIndex)
            groupIndex += ConstantTable2.ConstantHashValue(1)
        End While
        ' Label table indexed by set position. Slots not assigned here stay Nothing; VB's & treats
        ' Nothing as an empty string, so a group in such a set is labelled with only its member
        ' number.
        labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(229843)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(230012)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(230116)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(230091)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(230193)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(230195)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(230197)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(230199)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(230185)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(230187)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(230210)
        ' setLabels refers to the same array as labels; no copy is made.
        setLabels = labels
        GoTo L3
L0:
        ' Allocation steps run in the order the mixed dispatchState dictates. Each per-group array
        ' is sized NumGroups plus ConstantHashValue(1), so group indices up to that size minus one
        ' are valid.
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(833)
        Select Case dispatchState
            Case 148
                setIndex = ConstantTable2.ConstantHashValue(15)
                dispatchState = 14
                GoTo L0
            Case 149
                detail.P = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = 10
                GoTo L0
            Case 150
                detail.Gcnt = New Integer(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = 8
                GoTo L0
            Case 151
                ' labelIndex starts at -1 and is advanced once per set before use.
                labelIndex = -1
                dispatchState = 9
                GoTo L0
            Case 152
                detail.SDi = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = 4
                GoTo L0
            Case 153
                ' rowIndex is advanced before each write, so the first group row lands one
                ' increment past this value.
                rowIndex = ConstantTable2.ConstantHashValue(0)
                dispatchState = ConstantTable2.ConstantHashValue(6)
                GoTo L0
            Case 154
                detail.SetLab = New String(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = 5
                GoTo L0
            Case 155
                lastSet = detail.MaxSets
                dispatchState = 6
                GoTo L0
            Case 156
                ' Each set k adds NGroups(k) consecutive group rows. Each row copies the set mean
                ' PSet(k), scales SD by SDset(k) (1.5 × 2.0 gives 3.0), and stores the set size in
                ' Gcnt. The member number is appended to the label when the set holds more than
                ' ConstantHashValue(1) groups. The NGroups totals must fit in the arrays sized
                ' from NumGroups.
                While setIndex <= lastSet
                    labelIndex += ConstantTable2.ConstantHashValue(1)
                    If detail.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                        ' MultipleTreatmentSets is only incremented here, never reset, so it adds
                        ' to whatever count detail already holds.
                        detail.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
                    End If
                    groupsInSet = detail.NGroups(setIndex)
                    memberIndex = ConstantTable2.ConstantHashValue(1)
                    While memberIndex <= groupsInSet
                        rowIndex += ConstantTable2.ConstantHashValue(1)
                        detail.P(rowIndex) = detail.PSet(setIndex)
                        detail.SDi(rowIndex) = detail.SDset(setIndex) * detail.SD
                        detail.SetLab(rowIndex) = setLabels(labelIndex + ConstantTable2.ConstantHashValue(1))
                        If detail.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                            detail.SetLab(rowIndex) &= memberIndex.ToString()
                        End If
                        detail.Gcnt(rowIndex) = detail.NGroups(setIndex)
                        memberIndex += ConstantTable2.ConstantHashValue(1)
                    End While
                    setIndex += ConstantTable2.ConstantHashValue(1)
                End While
                ' PowerCalc is reallocated on every call, discarding earlier results.
                detail.PowerCalc = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                bonferroniOption = settings.BonferroniOption
                ' Option 0 keeps Alpha, option 1 divides it by NumGroups less
                ' ConstantHashValue(1), and option 2 divides it by BonferroniValue (0.05 / 5 gives
                ' 0.01). Any other option leaves settings.AdjAlpha unchanged, and that value is
                ' still copied into detail.
                Select Case bonferroniOption
                    Case 0
                        settings.AdjAlpha = detail.Alpha
                    Case 1
                        settings.AdjAlpha = detail.Alpha / (detail.NumGroups - ConstantTable2.ConstantHashValue(1))
                    Case 2
                        settings.AdjAlpha = detail.Alpha / settings.BonferroniValue
                End Select
                detail.AdjAlpha = settings.AdjAlpha
                groupCount = detail.NumGroups
                comparisonIndex = ConstantTable2.ConstantHashValue(2)
                ' Each group from ConstantHashValue(2) to NumGroups is compared with the baseline
                ' group at ConstantHashValue(1). The inner Do loop runs one comparison and exits
                ' when the mixed state reaches 159.
                While comparisonIndex <= groupCount
                    baseMean = detail.P(ConstantTable2.ConstantHashValue(1))
                    ' Re-seeding per group makes every comparison replay the same step sequence.
                    stepState = ConstantTable2.ConstantHashValue(120)
                    Do
                        stepState = stepState Xor ConstantTable2.ConstantHashValue(309)
                        Select Case stepState
                            Case 159
                                Exit Do
                            Case 146
                                ' Standard error of the mean difference, sqrt(s1²/n1 + s2²/n2).
                                ' With both SDs 1.0 and both sizes 25: sqrt(0.04 + 0.04) ≈ 0.283.
                                pooledSD = Math.Sqrt(firstSD * firstSD / firstN + groupSD * groupSD / groupN)
                                stepState = 27
                            Case 147
                                firstSD = detail.SDi(ConstantTable2.ConstantHashValue(1))
                                stepState = 17
                            Case 148
                                trialOption = ConstantTable2.ConstantHashValue(0)
                                stepState = 21
                            Case 149
                                ' Degrees of freedom are the two sample sizes combined, less
                                ' ConstantKeyValue(8).
                                degreesFreedom = firstN + groupN - ConstantTable2.ConstantKeyValue(8)
                                stepState = 30
                            Case 150
                                ' The trial's PowerTrial, as it stands after the solver steps,
                                ' becomes this group's reported power.
                                detail.PowerCalc(comparisonIndex) = settings.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
                                stepState = 19
                            Case 151
                                groupOption = ConstantTable2.ConstantHashValue(0)
                                trialOption = ConstantTable2.ConstantHashValue(0)
                                ' groupOption and trialOption are zeroed just before the call, so
                                ' SolveEffectSize starts from the same option values on every
                                ' comparison.
                                PowerSolver5.SolveEffectSize(detail.AdjAlpha, auxValue2, groupN, firstN, degreesFreedom, resultA, resultB, resultC, groupSD, firstSD, pooledSD, settings.AltHypo, groupOption, trialOption)
                                stepState = 16
                            Case 152
                                ' ActAlpha is reset to ConstantKeyValue(9) for each comparison.
                                settings.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                stepState = 26
                            Case 153
                                groupOption = ConstantTable2.ConstantHashValue(0)
                                ' SolveSampleSize receives the trial's BetaTrial and PowerTrial
                                ' along with the means, df, sizes, effect size and SDs. PowerTrial
                                ' is the field the later step reads back.
                                PowerSolver5.SolveSampleSize(trialOption, groupMean, baseMean, degreesFreedom, groupN, firstN, effectSize, groupSD, firstSD, auxValue1, resultA, resultB, resultC, pooledSD, settings.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, settings.T(ConstantTable2.ConstantHashValue(0)).PowerTrial, outValue1, outValue2, settings.AltHypo, groupOption)
                                stepState = 20
                            Case 154
                                groupMean = detail.P(comparisonIndex)
                                stepState = ConstantTable2.ConstantHashValue(9)
                            Case 155
                                firstN = detail.Ni(ConstantTable2.ConstantHashValue(1))
                                stepState = 18
                            Case 156
                                ' Standardised difference: (0.60 - 0.50) / 0.20 gives 0.5. A
                                ' pooledSD of zero gives a non-finite Double, not an exception.
                                effectSize = (groupMean - baseMean) / pooledSD
                                stepState = 24
                            Case 157
                                groupSD = detail.SDi(comparisonIndex)
                                stepState = 23
                            Case 158
                                groupN = detail.Ni(comparisonIndex)
                                stepState = 25
                            ' An unrecognised state restarts mixing from ConstantHashValue(120)
                            ' instead of leaving the loop.
                            Case Else
                                stepState = ConstantTable2.ConstantHashValue(120)
                        End Select
                    Loop
                    comparisonIndex += ConstantTable2.ConstantHashValue(1)
                End While
                ' Leaves after all comparisons; the allocation steps run once per call.
                Return
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(3)
        GoTo L0
    End Sub

    ''' <summary>
    ''' Scans values from index ConstantHashValue(2) up to upperIndex and returns the smallest entry
    ''' in minimum. The starting candidate is ConstantKeyValue(0), and an entry replaces the
    ''' candidate only when strictly smaller. So if no entry is below it, or the range is empty,
    ''' that starting value comes back. Example: entries 4.0, 2.5 and 3.1 under a larger start give
    ''' 2.5.
    ''' </summary>
    Private Sub FindMinimum(ByRef values As Double(), ByRef upperIndex As Integer, ByRef minimum As Double)
        Dim lastIndex As Integer
        Dim index As Integer
        Dim stepState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer
        minimum = ConstantTable2.ConstantKeyValue(0)
        GoTo L5
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(505)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(1009)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(57)
        Select Case dispatchState
            Case 153
                GoTo L4
            Case 154
                Select Case branchState
                    Case -140
                        GoTo L5
                    Case -139
                        GoTo L6
                    Case -138
                        GoTo L7
                End Select
                dispatchState = 14
                GoTo L2
            Case 155
                GoTo L1
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(48)
        GoTo L2
L4:
        branchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        dispatchState = 12
        GoTo L2
L5:
        stepState = ConstantTable2.ConstantHashValue(9)
        branchState = -27
        GoTo L1
L6:
        Select Case stepState
            Case 146
                ' upperIndex is copied once, so later changes to it do not alter this scan.
                lastIndex = upperIndex
                stepState = 30
                GoTo L0
            Case 147
                index = ConstantTable2.ConstantHashValue(2)
                stepState = 25
                GoTo L0
            Case 148
                ' Strict < keeps the first of equal minima. A NaN entry never compares lower, so
                ' it never becomes the minimum.
                While index <= lastIndex
                    If values(index) < minimum Then
                        minimum = values(index)
                    End If
                    index += ConstantTable2.ConstantHashValue(1)
                End While
                Return
            Case Else
                branchState = -25
                GoTo L1
        End Select
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Advances iteration and writes the next integer trial value into estimate from the bracket
    ''' lower to upper. When the incremented count equals ConstantHashValue(1), estimate becomes
    ''' ConstantKeyValue(19) and the bracket is ignored. Otherwise the gap between the bounds picks
    ''' a tier. lower may be changed here; upper never is.
    ''' </summary>
    Private Sub AdvanceEstimate(ByRef iteration As Integer, ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        Dim iterationCopy As Integer
        Dim gap As Double
        Dim stepState As Integer
        Dim boundState As Integer
        Dim dispatchState As Integer
        ' The counter is advanced before the test, so the comparison sees the count including this
        ' call.
        iteration += ConstantTable2.ConstantHashValue(1)
        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(309)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(525)
        Select Case dispatchState
            Case 144
                GoTo L3
            Case 145
                Select Case stepState
                    Case 142
                        GoTo L4
                    Case 143
                        GoTo L5
                    Case 144
                        GoTo L6
                    Case 145
                        GoTo L7
                End Select
                dispatchState = 5
                GoTo L1
            Case 146
                GoTo L0
        End Select
L2:
        dispatchState = ConstantTable2.ConstantHashValue(7)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(2)
        dispatchState = 7
        GoTo L1
L4:
        iterationCopy = iteration
        stepState = 3
        GoTo L0
L5:
        ' Any count other than ConstantHashValue(1) goes to the bracket calculation at L8.
        If iterationCopy <> ConstantTable2.ConstantHashValue(1) Then
            GoTo L8
        End If
        stepState = 28
        GoTo L0
L6:
        estimate = ConstantTable2.ConstantKeyValue(19)
        stepState = 29
        GoTo L0
L7:
        Return
L8:
        ' gap is measured before any bound adjustment.
        gap = upper - lower
        GoTo L10
L9:
        boundState = boundState Xor ConstantTable2.ConstantHashValue(28)
        Select Case boundState
            Case 140
                ' When gap is at most ConstantKeyValue(0), the bracket is closed onto upper.
                lower = upper
                boundState = 30
                GoTo L9
            Case 141
                If Not (gap <= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L12
                End If
                boundState = 28
                GoTo L9
            Case 142
                GoTo L11
        End Select
L10:
        boundState = ConstantTable2.ConstantHashValue(102)
        GoTo L9
L11:
        ' With the bracket closed, gap is replaced by ConstantKeyValue(5), so the tier tests see
        ' that value instead of the measured one.
        gap = ConstantTable2.ConstantKeyValue(5)
L12:
        ' Tiers are tested from the first threshold down. The first one gap exceeds sets estimate
        ' to lower plus gap times that tier's multiplier. Fix drops the fraction toward zero, so
        ' 12.9 gives 12 and -3.7 gives -3.
        If gap > ConstantTable2.ConstantKeyValue(42) Then
            estimate = Fix(lower + gap * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(44) Then
            estimate = Fix(lower + gap * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(46) Then
            estimate = Fix(lower + gap * ConstantTable2.ConstantKeyValue(47))
            Return
        End If
        ' When no tier applies, estimate is (lower + upper) divided by ConstantKeyValue(8),
        ' truncated the same way.
        estimate = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
    End Sub

End Module
