''' <summary>
''' Prepares a multi-group comparison that uses lower and upper margins, then computes power for
''' each group against the first. LoadSetParameters loads scalars, set means, SD and the margins DL
''' and DU from one table column into the detail record. BuildTreatmentGroups expands sets into
''' groups and applies the alpha adjustment. For each comparison it calls PowerCalculations3 for a
''' variance-ratio pair, then for a bound that uses the margins, and records the trial power.
''' FindMinimum and AdvanceEstimate are search helpers: a minimum scan and the next integer estimate
''' within a bracket.
''' </summary>
Module PowerCalculatorAlt

    ''' <summary>
    ''' Copies one column of values into detail: Power, Alpha, NBase, N, PSet for rows from
    ''' ConstantHashValue(15) to MaxSets, SD, and finally DL and DU. selector and counter restart at
    ''' ConstantHashValue(0), and both limits at ConstantKeyValue(9). The column must hold every row
    ''' the loop reaches plus the DL and DU rows, or a read raises an index error.
    ''' </summary>
    Private Sub LoadSetParameters(ByRef selector As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef firstLimit As Double, ByRef secondLimit As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef values As Double(,))
        Dim lastSet As Integer
        Dim setIndex As Integer
        Dim stepState As Integer
        Dim finalState As Integer
        Dim dispatchState As Integer
        selector = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' L0 mixes stepState, and the dispatcher at L1 maps the result onto one of the load steps
        ' L4 to L14.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(833)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(1009)
        Select Case dispatchState
            Case -153
                ' A matching stepState jumps to its load step. Other values fall to L17, which
                ' resets dispatchState and tries again.
                Select Case stepState
                    Case -152
                        GoTo L4
                    Case -151
                        GoTo L5
                    Case -150
                        GoTo L6
                    Case -149
                        GoTo L7
                    Case -148
                        GoTo L8
                    Case -147
                        GoTo L9
                    Case -146
                        GoTo L10
                    Case -145
                        GoTo L11
                    Case -144
                        GoTo L12
                    Case -143
                        GoTo L13
                    Case -142
                        GoTo L14
                End Select
                GoTo L17
            Case -152
                GoTo L3
            Case -151
                GoTo L0
        End Select
L2:
        dispatchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo L1
L3:
        stepState = SampleSizeCalculator2.SelectConstant(71)
        dispatchState = -6
        GoTo L1
L4:
        secondLimit = ConstantTable2.ConstantKeyValue(9)
        ' The next state comes from Support.ValueSource.SeedKey, not a literal, so that call
        ' decides the step after this one.
        stepState = Support.ValueSource.SeedKey(80)
        GoTo L0
L5:
        ' lastSet is fixed here, and the copy loop ignores any later change to MaxSets.
        lastSet = detail.MaxSets
        stepState = -2
        GoTo L0
L6:
        ' PSet's upper bound is MaxSets plus ConstantHashValue(1) minus one. It must be allocated
        ' before the copy loop writes.
        detail.PSet = New Double(detail.MaxSets + ConstantTable2.ConstantHashValue(1) - 1) {}
        stepState = -5
        GoTo L0
L7:
        ' firstLimit and secondLimit both get ConstantKeyValue(9), so no limit survives from an
        ' earlier load.
        firstLimit = ConstantTable2.ConstantKeyValue(9)
        stepState = -6
        GoTo L0
L8:
        ' Set means start at row ConstantHashValue(15); rows below it are not copied into PSet.
        setIndex = ConstantTable2.ConstantHashValue(15)
        stepState = -32
        GoTo L0
L9:
        detail.Power = values(ConstantTable2.ConstantHashValue(1), column)
        stepState = -3
        GoTo L0
L10:
        detail.NBase = values(ConstantTable2.ConstantHashValue(7), column)
        stepState = -8
        GoTo L0
L11:
        detail.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
        stepState = -29
        GoTo L0
L12:
        ' counter restarts on every load.
        counter = ConstantTable2.ConstantHashValue(0)
        stepState = -7
        GoTo L0
L13:
        detail.N = values(ConstantTable2.ConstantHashValue(12), column)
        stepState = -4
        GoTo L0
L14:
        ' Row k of the column becomes PSet(k). An empty range copies nothing and leaves PSet at
        ' its zeroed allocation.
        While setIndex <= lastSet
            detail.PSet(setIndex) = values(setIndex, column)
            setIndex += ConstantTable2.ConstantHashValue(1)
        End While
        ' SD is read after the set means; the margin reads follow.
        detail.SD = values(ConstantTable2.ConstantHashValue(26), column)
        GoTo L16
L15:
        finalState = finalState Xor ConstantTable2.ConstantHashValue(28)
        ' finalState steps through the DL read, then the DU read, then returns. An unmatched value
        ' falls through to L16 and is re-seeded.
        Select Case finalState
            Case -142
                ' DL and DU are both passed to DeriveSecondaryBound by BuildTreatmentGroups.
                detail.DL = values(ConstantTable2.ConstantHashValue(64), column)
                finalState = -28
                GoTo L15
            Case -141
                detail.DU = values(ConstantTable2.ConstantHashValue(68), column)
                GoTo L18
            Case -140
                Return
        End Select
L16:
        finalState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo L15
L17:
        dispatchState = -5
        GoTo L1
L18:
        finalState = -30
        GoTo L15
    End Sub

    ''' <summary>
    ''' Expands sets into per-group rows, adjusts alpha, and derives power with the margins DL and
    ''' DU for each group after the baseline at ConstantHashValue(1). Needs NGroups, SDset, PSet,
    ''' SD, Alpha, DL and DU in detail, and an element ConstantHashValue(0) in settings.T. Output
    ''' goes to detail.PowerCalc.
    ''' </summary>
    Private Sub BuildTreatmentGroups(ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim rowIndex As Integer
        Dim labelIndex As Integer
        Dim lastSet As Integer
        Dim setIndex As Integer
        Dim groupMean, firstSD, groupSD, firstN, groupN, degreesFreedom, upperMargin, lowerMargin, ratioA, ratioB As Double
        Dim groupTotal As Integer
        Dim setLabels As String()
        Dim groupIndex As Integer
        Dim labels As String()
        Dim groupsInSet, memberIndex, bonferroniOption, groupCount, comparisonIndex As Integer
        Dim baseMean As Double
        Dim stepState, dispatchState As Integer
        groupTotal = ConstantTable2.ConstantHashValue(15)
        ' ComputeNiDistribution must fill Ni before it is summed below.
        ButtonSetLoader.ComputeNiDistribution(groupTotal, detail)
        ' N becomes ConstantKeyValue(5) plus the sum of Ni over all groups, replacing the value
        ' loaded from the table. Example: Ni of 10, 10 and 15 add 35.
        detail.N = ConstantTable2.ConstantKeyValue(5)
        groupTotal = detail.NumGroups
        groupIndex = ConstantTable2.ConstantHashValue(1)
        While groupIndex <= groupTotal
            detail.N += detail.Ni(groupIndex)
            groupIndex += ConstantTable2.ConstantHashValue(1)
        End While
        ' Label table indexed by set position. Unassigned slots stay Nothing and concatenate as
        ' empty text.
        labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(256920)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(256981)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(256973)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(255036)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(255029)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(254465)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(254467)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(254469)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(254646)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(254632)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(254634)
        ' Both names refer to one array.
        setLabels = labels
        GoTo L3
L0:
        ' Allocation and counter set-up steps run in the order the mixed dispatchState gives. Each
        ' per-group array is sized NumGroups plus ConstantHashValue(1).
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(1009)
        Select Case dispatchState
            Case -143
                detail.SDi = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = -28
                GoTo L0
            Case -142
                lastSet = detail.MaxSets
                dispatchState = -27
                GoTo L0
            Case -141
                detail.P = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = -30
                GoTo L0
            Case -140
                detail.SetLab = New String(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The next dispatch value comes from TrialBoundsThree.GetCaseValue rather than a
                ' literal.
                dispatchState = TrialBoundsThree.GetCaseValue(94)
                GoTo L0
            Case -139
                ' rowIndex is advanced before each write, so the first row lands one step past
                ' this value.
                rowIndex = ConstantTable2.ConstantHashValue(0)
                dispatchState = -32
                GoTo L0
            Case -138
                setIndex = ConstantTable2.ConstantHashValue(15)
                dispatchState = -22
                GoTo L0
            Case -137
                detail.Gcnt = New Integer(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                dispatchState = -25
                GoTo L0
            Case -136
                ' labelIndex starts at -1 and is advanced once per set before use.
                labelIndex = -1
                dispatchState = -31
                GoTo L0
            Case -135
                ' Each set k adds NGroups(k) rows. Each row gets the set mean, SD × SDset(k) (2.0
                ' × 0.5 gives 1.0), the set size in Gcnt, and the set label, with the member
                ' number appended when the set has more than ConstantHashValue(1) groups. The row
                ' total must fit the NumGroups-based arrays.
                While setIndex <= lastSet
                    labelIndex += ConstantTable2.ConstantHashValue(1)
                    If detail.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                        ' The count only grows here, adding to any value already in detail.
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
                ' PowerCalc is rebuilt on each call, so earlier results are lost.
                detail.PowerCalc = New Double(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
                bonferroniOption = settings.BonferroniOption
                ' Option 0 keeps Alpha, option 1 divides by NumGroups less ConstantHashValue(1),
                ' and option 2 divides by BonferroniValue (0.10 / 4 gives 0.025). Other options
                ' leave settings.AdjAlpha unchanged before it is copied to detail.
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
                ' Compares groups ConstantHashValue(2) to NumGroups with the baseline at
                ' ConstantHashValue(1). The inner loop exits when the mixed state reaches -138.
                While comparisonIndex <= groupCount
                    baseMean = detail.P(ConstantTable2.ConstantHashValue(1))
                    ' The seed is recomputed for every group, so each comparison replays the same
                    ' steps.
                    stepState = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
                    Do
                        stepState = stepState Xor ConstantTable2.ConstantHashValue(56)
                        Select Case stepState
                            Case -138
                                Exit Do
                            Case -151
                                ' The trial's PowerTrial is stored as this group's power.
                                detail.PowerCalc(comparisonIndex) = settings.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
                                stepState = -18
                            Case -150
                                Math.Sqrt(firstSD * firstSD / firstN + groupSD * groupSD / groupN)
                                stepState = -13
                            Case -149
                                ' ComputeVarianceRatio turns the adjusted alpha, sizes, df and
                                ' both SDs into ratioA and ratioB. DeriveSecondaryBound later
                                ' receives these.
                                PowerCalculations3.ComputeVarianceRatio(detail.AdjAlpha, groupN, firstN, degreesFreedom, ratioA, ratioB, groupSD, firstSD)
                                stepState = -19
                            Case -148
                                ' The margins are copied from detail for each comparison, so every
                                ' group uses the same DL and DU.
                                upperMargin = detail.DU
                                stepState = -11
                            Case -147
                                lowerMargin = detail.DL
                                stepState = -14
                            Case -146
                                ' df is the combined size less ConstantKeyValue(8). With 20 and 25
                                ' that is 45 less the constant.
                                degreesFreedom = firstN + groupN - ConstantTable2.ConstantKeyValue(8)
                                stepState = -12
                            Case -145
                                groupSD = detail.SDi(comparisonIndex)
                                stepState = -22
                            Case -144
                                firstSD = detail.SDi(ConstantTable2.ConstantHashValue(1))
                                stepState = -9
                            Case -143
                                groupMean = detail.P(comparisonIndex)
                                stepState = -24
                            Case -142
                                firstN = detail.Ni(ConstantTable2.ConstantHashValue(1))
                                stepState = -21
                            Case -141
                                groupN = detail.Ni(comparisonIndex)
                                stepState = -10
                            Case -140
                                ' ActAlpha is reset to ConstantKeyValue(9) before each comparison
                                ' finishes.
                                settings.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                ' SeedKey supplies the next state for this step.
                                stepState = Support.ValueSource.SeedKey(83)
                            Case -139
                                ' DeriveSecondaryBound combines the ratios, df, means, margins,
                                ' SDs and sizes with the trial's BetaTrial and PowerTrial.
                                ' PowerTrial is the field the recording step reads.
                                PowerCalculations3.DeriveSecondaryBound(detail.AdjAlpha, ratioA, ratioB, degreesFreedom, groupMean, baseMean, lowerMargin, upperMargin, groupSD, firstSD, groupN, firstN, settings.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, settings.T(ConstantTable2.ConstantHashValue(0)).PowerTrial)
                                stepState = -20
                            Case Else
                                ' Unknown states re-seed from the same ComputeSelectorCode value
                                ' instead of exiting.
                                stepState = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
                        End Select
                    Loop
                    comparisonIndex += ConstantTable2.ConstantHashValue(1)
                End While
                Return
        End Select
L3:
        dispatchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo L0
    End Sub

    ''' <summary>
    ''' Returns in minimum the smallest of values(ConstantHashValue(2)) to values(upperIndex),
    ''' starting from ConstantKeyValue(0) as the candidate. Only strictly smaller entries replace
    ''' the candidate, so if none is below it, or upperIndex is below the start index, the starting
    ''' value is returned. Example: 7.2, 3.3 and 5.0 under a larger start give 3.3.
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
        stepState = stepState Xor ConstantTable2.ConstantHashValue(28)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(1009)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(59)
        Select Case dispatchState
            Case -144
                Select Case branchState
                    Case -144
                        GoTo L5
                    Case -143
                        GoTo L6
                    Case -142
                        GoTo L7
                End Select
                GoTo L10
            Case -143
                GoTo L4
            Case -142
                GoTo L1
        End Select
L3:
        dispatchState = TrialBoundsThree.GetCaseValue(86)
        GoTo L2
L4:
        branchState = SampleSizeCalculator2.SelectConstant(71)
        dispatchState = -24
        GoTo L2
L5:
        stepState = ConstantTable2.ConstantHashValue(1)
        branchState = -31
        GoTo L1
L6:
        ' Each case sets one loop bound and picks the next step through L0; the scan itself runs
        ' at L8.
        Select Case stepState
            Case 144
                index = ConstantTable2.ConstantHashValue(2)
                stepState = 2
                GoTo L0
            Case 145
                ' upperIndex is read once into lastIndex.
                lastIndex = upperIndex
                stepState = 0
                GoTo L0
            Case 146
                GoTo L8
            Case Else
                branchState = -29
                GoTo L1
        End Select
L7:
        GoTo L0
L8:
        ' Equal values keep the first one found. A NaN entry never wins the < test.
        While index <= lastIndex
            If values(index) < minimum Then
                minimum = values(index)
            End If
            index += ConstantTable2.ConstantHashValue(1)
        End While
        Return
L10:
        dispatchState = -21
        GoTo L2
    End Sub

    ''' <summary>
    ''' Advances iteration and writes the next integer trial value into estimate. When the
    ''' incremented count equals ConstantHashValue(1), estimate is ConstantKeyValue(19). Otherwise
    ''' the bracket gap selects a tiered step from lower or a truncated midpoint. lower can be
    ''' changed; upper is not.
    ''' </summary>
    Private Sub AdvanceEstimate(ByRef iteration As Integer, ByRef lower As Double, ByRef upper As Double,
     ByRef estimate As Double)
        Dim iterationCopy As Integer
        Dim gap As Double
        Dim stepState As Integer
        Dim boundState As Integer
        Dim dispatchState As Integer
        ' The counter is advanced first, so the test below sees the count including this call.
        iteration += ConstantTable2.ConstantHashValue(1)
        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(57)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(309)
        Select Case dispatchState
            Case 152
                GoTo L3
            Case 153
                Select Case stepState
                    Case 141
                        GoTo L4
                    Case 142
                        GoTo L5
                    Case 143
                        GoTo L6
                    Case 144
                        GoTo L7
                End Select
                dispatchState = 20
                GoTo L1
            Case 154
                GoTo L0
        End Select
L2:
        dispatchState = ConstantTable2.ConstantHashValue(41)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(66)
        dispatchState = 22
        GoTo L1
L4:
        iterationCopy = iteration
        stepState = 24
        GoTo L0
L5:
        ' This branch sets estimate from the constant alone, without reading the bracket.
        estimate = ConstantTable2.ConstantKeyValue(19)
        stepState = ConstantTable2.ConstantHashValue(6)
        GoTo L0
L6:
        ' Any other count takes the bracket path at L8.
        If iterationCopy <> ConstantTable2.ConstantHashValue(1) Then
            GoTo L8
        End If
        stepState = 25
        GoTo L0
L7:
        Return
L8:
        ' gap uses the bounds as passed in, before any adjustment.
        gap = upper - lower
        GoTo L10
L9:
        boundState = boundState Xor ConstantTable2.ConstantHashValue(1146)
        Select Case boundState
            Case 148
                ' A gap no greater than ConstantKeyValue(0) leads to the steps that close the
                ' bracket and substitute a fixed gap.
                If Not (gap <= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L12
                End If
                boundState = 1
                GoTo L9
            Case 149
                ' lower takes upper, so the bracket has zero width.
                lower = upper
                boundState = 2
                GoTo L9
            Case 150
                GoTo L11
        End Select
L10:
        boundState = ConstantTable2.ConstantHashValue(0)
        GoTo L9
L11:
        ' The measured gap is replaced by ConstantKeyValue(5) for the tier tests.
        gap = ConstantTable2.ConstantKeyValue(5)
L12:
        ' The first tier whose threshold gap exceeds sets estimate to lower plus gap times its
        ' multiplier, cut toward zero by Fix. For example, 7.8 becomes 7 and -1.2 becomes -1.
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
        ' With no tier matched, estimate is (lower + upper) / ConstantKeyValue(8), truncated.
        estimate = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
    End Sub

End Module
