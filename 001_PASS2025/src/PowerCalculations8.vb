''' <summary>
''' Fills a power-calculation detail record and turns it into per-group power figures, each
''' comparing one group's proportion with a reference group's. LoadDetailValues copies one column of
''' a Value matrix into the detail record cd. ComputeTrialPowers expands the sets in cd into one
''' slot per group and computes power for every group from index ConstantHashValue(2) through
''' cd.NumGroups against the group at ConstantHashValue(1). ComputeGroupPower does the same
''' expansion but computes power for a single group. FindMinimum scans an array for a minimum, and
''' ComputeBoundary rounds a boundary from a min/max range. Most steps run inside dispatch loops
''' where a state variable is XORed with table values, each case does one step and names the next
''' state, and unmatched states restart the loop; cd and cntl are passed ByRef, so every write lands
''' in the caller's records.
''' </summary>
Module PowerCalculations8

    ''' <summary>
    ''' Copies column j of Value into cd: each scalar field is read from a fixed row picked by a
    ''' ConstantHashValue index, and PSet takes rows ConstantHashValue(15) through cd.MaxSets. The
    ''' ByRef outputs TrialNum, cntl_var, Alpha and Power are not read from Value; they are reset to
    ''' table constants. cd.MaxSets must already be set, because it sizes PSet and bounds the copy,
    ''' and Value must have those rows and column j.
    ''' </summary>
    Private Sub LoadDetailValues(ByRef TrialNum As Integer, ByRef cntl_var As Integer, ByRef j As Integer, ByRef Alpha As Double, ByRef Power As Double, ByRef cd As PowerTypes.MCcntlPropDetailType, ByRef Value As Double(,))
        Dim i As Integer
        Dim ub As Integer
        Dim lb As Integer
        Dim branch As Integer
        Dim route As Integer

        TrialNum = ConstantTable2.ConstantHashValue(0)
        lb = ConstantTable2.ConstantHashValue(120)
        ' route selects the outer case, branch the middle one and lb the actual step; after each
        ' step lb is XORed with ConstantHashValue(215) to name the next step.
        branch = -32
        branch = branch Xor ConstantTable2.ConstantHashValue(833)
        route = ConstantTable2.ConstantHashValue(65)
        Do
            route = route Xor ConstantTable2.ConstantHashValue(105)
            Select Case route
                Case 154
                    branch = SampleSizeCalculator2.SelectConstant(71)
                    route = 19
                Case 155
                    Select Case branch
                        Case -144
                            Select Case lb
                                Case 141
                                    Power = ConstantTable2.ConstantKeyValue(9)
                                    lb = 25
                                Case 142
                                    ' cd.DU and cd.DL, read here and in case 153, are the upper
                                    ' and lower bounds that the power routines subtract from the
                                    ' observed difference.
                                    cd.DU = Value(ConstantTable2.ConstantHashValue(64), j)
                                    lb = 23
                                Case 143
                                    i = ConstantTable2.ConstantHashValue(15)
                                    lb = ConstantTable2.ConstantHashValue(121)
                                Case 144
                                    ' cd.N and cd.KTot are both read from row
                                    ' ConstantHashValue(12), so they start out equal;
                                    ' ComputeTrialPowers and ComputeGroupPower later reseed KTot
                                    ' and rebuild it from Ki.
                                    cd.N = Value(ConstantTable2.ConstantHashValue(12), j)
                                    lb = 31
                                Case 145
                                    cd.KBase = Value(ConstantTable2.ConstantHashValue(7), j)
                                    lb = 21
                                Case 146
                                    cd.Alpha = Value(ConstantTable2.ConstantHashValue(2), j)
                                    lb = 26
                                Case 147
                                    cd.ICC = Value(ConstantTable2.ConstantHashValue(68), j)
                                    lb = 27
                                Case 148
                                    cd.KTot = Value(ConstantTable2.ConstantHashValue(12), j)
                                    lb = 30
                                Case 149
                                    ' ReDim without Preserve discards any earlier PSet contents
                                    ' and gives the array an upper bound of cd.MaxSets +
                                    ' ConstantHashValue(1) - 1.
                                    ReDim cd.PSet(cd.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
                                    lb = 24
                                Case 150
                                    ub = cd.MaxSets
                                    lb = 1
                                Case 151
                                    ' cd.Power comes from the matrix, while the separate ByRef
                                    ' Power argument is set to ConstantKeyValue(9) in case 141;
                                    ' the two are not linked.
                                    cd.Power = Value(ConstantTable2.ConstantHashValue(1), j)
                                    lb = 28
                                Case 152
                                    cntl_var = ConstantTable2.ConstantHashValue(0)
                                    lb = 20
                                Case 153
                                    cd.DL = Value(ConstantTable2.ConstantHashValue(10), j)
                                    lb = 18
                                Case 154
                                    Alpha = ConstantTable2.ConstantKeyValue(9)
                                    lb = 3
                                Case 155
                                    ' NBase copies KBase as it stands when this case runs, so it
                                    ' matches the column's KBase row only if case 145 has already
                                    ' run.
                                    cd.NBase = cd.KBase
                                    lb = 0
                                Case 156
                                    cd.M = Value(ConstantTable2.ConstantHashValue(26), j)
                                    lb = 29
                                Case 157
                                    ' Copies rows i through ub of column j into PSet, one per set,
                                    ' and then leaves the Sub. This is the dispatch's only exit,
                                    ' so i and ub must already hold their values from cases 143
                                    ' and 150 when it runs; if i starts above ub nothing is
                                    ' copied.
                                    Do While i <= ub
                                        cd.PSet(i) = Value(i, j)
                                        i = i + ConstantTable2.ConstantHashValue(1)
                                    Loop
                                    Exit Sub
                                Case Else
                                    ' An unrecognised step restarts the whole dispatch from its
                                    ' initial branch and route values.
                                    branch = -29
                                    branch = branch Xor ConstantTable2.ConstantHashValue(833)
                                    route = ConstantTable2.ConstantHashValue(65)
                                    Continue Do
                            End Select
                            lb = lb Xor ConstantTable2.ConstantHashValue(215)
                            branch = SampleSizeCalculator2.SelectConstant(71)
                            route = 19
                        Case -143
                            lb = ConstantTable2.ConstantHashValue(120)
                            branch = -32
                            branch = branch Xor ConstantTable2.ConstantHashValue(833)
                            route = ConstantTable2.ConstantHashValue(65)
                        Case -142
                            lb = lb Xor ConstantTable2.ConstantHashValue(215)
                            branch = SampleSizeCalculator2.SelectConstant(71)
                            route = 19
                        Case Else
                            route = 21
                    End Select
                Case 156
                    branch = branch Xor ConstantTable2.ConstantHashValue(833)
                    route = ConstantTable2.ConstantHashValue(65)
                Case Else
                    route = ConstantTable2.ConstantHashValue(65)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Builds per-group arrays from the set definitions in cd and stores each group's power in
    ''' cd.PowerCalc. It also writes cntl.AdjAlpha and cd.AdjAlpha, and it overwrites
    ''' cntl.T(cntl.WhichTest) for every group, so after return that entry holds the last group's
    ''' result. cd.NumGroups, MaxSets, NGroups, PSet, MSet, M, ICC, DU and DL must be filled before
    ''' the call.
    ''' </summary>
    Private Sub ComputeTrialPowers(ByRef cntl As PowerTypes.MCcntlPropType, ByRef cd As PowerTypes.MCcntlPropDetailType)
        Dim i As Integer
        Dim g As Integer
        Dim trialIndex As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim setIndex As Integer
        Dim j As Integer
        Dim groupCount As Integer
        Dim lb As Integer
        Dim lb2 As Integer
        Dim rootMode As Integer
        Dim lastGroup As Integer
        Dim Midvar As Integer
        Dim argValue As Double
        Dim NumBosses As Double
        Dim DownBosses As Double
        Dim Aalpha As Double
        Dim Talpha As Double
        Dim Mubar As Double
        Dim Phiprime As Double
        Dim Phisq As Double
        Dim Deltaprime As Double
        Dim Deltasq As Double
        Dim LSol As Double
        Dim ThisDelta As Double
        Dim ThisP As Double
        Dim ThisMDif As Double
        Dim ThisNSubI As Double
        Dim Deltaback As Double
        Dim Deltavar As Double
        Dim Temp3 As Double
        Dim Temp1 As Double
        Dim RefLSol As Double
        Dim UpLSol As Double
        Dim LowRefSol As Double
        Dim LowUpSol As Double

        ' NBase is refreshed from KBase before ComputeNiDistribution runs, and cd.Ni is read right
        ' after, so Ki takes whatever per-group counts that call leaves in cd.Ni.
        cd.NBase = cd.KBase
        i = ConstantTable2.ConstantHashValue(15)
        ButtonSetLoader.ComputeNiDistribution(i, cd)
        ' KTot is seeded with ConstantKeyValue(5), the same value that later floors the power, and
        ' then accumulates every Ki. Ki is reallocated without Preserve, so old per-group counts
        ' are dropped.
        cd.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim cd.Ki(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        i = cd.NumGroups
        g = ConstantTable2.ConstantHashValue(1)
        Do While g <= i
            cd.Ki(g) = cd.Ni(g)
            cd.KTot = cd.KTot + cd.Ki(g)
            g = g + ConstantTable2.ConstantHashValue(1)
        Loop

        ' Only the listed slots get set names from StringTable; the rest stay Nothing, which the &
        ' operator treats as an empty string. The expansion indexes Txt by a set counter, so more
        ' sets than the array length raise IndexOutOfRangeException.
        Dim Lab(ConstantTable2.ConstantHashValue(31) - 1) As String
        Lab(ConstantTable2.ConstantHashValue(0)) = ""
        Lab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(342904)
        Lab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(341568)
        Lab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(341570)
        Lab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(341655)
        Lab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(341756)
        Lab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(341786)
        Lab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(341772)
        Lab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(341766)
        Lab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(341863)
        Lab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(341849)
        Lab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(341851)

        Dim Txt() As String
        Txt = Lab

        ' The cases allocate P, Mi, NSi, Gcnt and SetLab with upper bound NumGroups +
        ' ConstantHashValue(1) - 1 and reset the counters. Case -141 runs the set expansion and
        ' the power loop and is the only exit.
        lb = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
        Do
            lb = lb Xor ConstantTable2.ConstantHashValue(56)
            Select Case lb
                Case -151
                    ' N1 is raised by ConstantHashValue(1) at the top of each set, so it counts
                    ' the sets processed and picks that set's label slot.
                    N1 = -1
                    lb = -14
                Case -150
                    ' NSi(ConstantHashValue(0)) is the running-total slot; the expansion adds each
                    ' group's NSi to it.
                    cd.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                    lb = -10
                Case -149
                    ReDim cd.Mi(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = -11
                Case -148
                    ReDim cd.Gcnt(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = -24
                Case -147
                    ReDim cd.NSi(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = -12
                Case -146
                    N2 = cd.MaxSets
                    lb = -22
                Case -145
                    ReDim cd.P(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = -13
                Case -144
                    ReDim cd.SetLab(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = -15
                Case -143
                    trialIndex = ConstantTable2.ConstantHashValue(0)
                    lb = Support.ValueSource.SeedKey(74)
                Case -142
                    setIndex = ConstantTable2.ConstantHashValue(15)
                    lb = -21
                Case -141
                    ' Expands sets into groups: for each set up to cd.MaxSets, NGroups(setIndex)
                    ' consecutive trialIndex slots receive that set's PSet proportion, its MSet
                    ' cluster size and its label. For example, a set with NGroups 3 fills three
                    ' slots with the same P and Mi. The sum of NGroups over all sets must not pass
                    ' the upper bound of the per-group arrays, or the assignment throws
                    ' IndexOutOfRangeException.
                    Do While setIndex <= N2
                        N1 = N1 + ConstantTable2.ConstantHashValue(1)
                        ' MultipleTreatmentSets counts sets with more than ConstantHashValue(1)
                        ' groups. It is only added to here, so the result includes whatever count
                        ' cd held on entry.
                        If cd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                            cd.MultipleTreatmentSets = cd.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
                        End If
                        groupCount = cd.NGroups(setIndex)
                        j = ConstantTable2.ConstantHashValue(1)
                        Do While j <= groupCount
                            trialIndex = trialIndex + ConstantTable2.ConstantHashValue(1)
                            cd.P(trialIndex) = cd.PSet(setIndex)
                            cd.Mi(trialIndex) = cd.MSet(setIndex)
                            ' An MSet equal to ConstantKeyValue(49) makes the group use the common
                            ' cd.M instead.
                            If cd.Mi(trialIndex) = ConstantTable2.ConstantKeyValue(49) Then
                                cd.Mi(trialIndex) = cd.M
                            End If
                            ' NSi is cluster size times the group's Ki; for example, Mi 20 and Ki
                            ' 5 give 100. Ki is indexed by trialIndex, so the counts taken from Ni
                            ' must follow the same group order as the expanded sets.
                            cd.NSi(trialIndex) = cd.Mi(trialIndex) * cd.Ki(trialIndex)
                            cd.NSi(ConstantTable2.ConstantHashValue(0)) = cd.NSi(ConstantTable2.ConstantHashValue(0)) + cd.NSi(trialIndex)
                            ' In a multi-group set each group's label is the set's label with its
                            ' position j appended, so the groups of one set stay distinguishable.
                            cd.SetLab(trialIndex) = Txt(N1 + ConstantTable2.ConstantHashValue(1))
                            If cd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                                cd.SetLab(trialIndex) = cd.SetLab(trialIndex) & j.ToString
                            End If
                            cd.Gcnt(trialIndex) = cd.NGroups(setIndex)
                            j = j + ConstantTable2.ConstantHashValue(1)
                        Loop
                        setIndex = setIndex + ConstantTable2.ConstantHashValue(1)
                    Loop
                    ' PowerCalc is reallocated here, so results from an earlier call are reset
                    ' before the loop refills slots ConstantHashValue(2) through NumGroups.
                    ReDim cd.PowerCalc(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    ' Option 0 keeps Alpha, option 1 divides it by NumGroups -
                    ' ConstantHashValue(1), and option 2 divides it by BonferroniValue; for
                    ' example, Alpha 0.05 with BonferroniValue 4 gives 0.0125. Any other option
                    ' leaves cntl.AdjAlpha at its previous value, which is then copied to cd.
                    Select Case cntl.BonferroniOption
                        Case 0
                            cntl.AdjAlpha = cd.Alpha
                        Case 1
                            cntl.AdjAlpha = cd.Alpha / (cd.NumGroups - ConstantTable2.ConstantHashValue(1))
                        Case 2
                            cntl.AdjAlpha = cd.Alpha / cntl.BonferroniValue
                    End Select
                    cd.AdjAlpha = cntl.AdjAlpha

                    ' NumBosses is the normal quantile at ConstantKeyValue(0) - AdjAlpha, and
                    ' DownBosses is the quantile at AdjAlpha; for AdjAlpha 0.05, the lower
                    ' quantile is about -1.645.
                    argValue = ConstantTable2.ConstantKeyValue(0) - cd.AdjAlpha
                    NumBosses = ApproximationMath.StandardNormalQuantile(argValue)
                    DownBosses = ApproximationMath.StandardNormalQuantile(cd.AdjAlpha)
                    ' The critical values are forced to opposite signs, upper positive and lower
                    ' negative, whatever sign StandardNormalQuantile returns.
                    NumBosses = Math.Abs(NumBosses)
                    DownBosses = -Math.Abs(DownBosses)

                    lastGroup = cd.NumGroups
                    Midvar = ConstantTable2.ConstantHashValue(2)
                    Do While Midvar <= lastGroup
                        Aalpha = cd.P(ConstantTable2.ConstantHashValue(1))
                        Talpha = cd.P(Midvar)
                        ' Mubar grows linearly with ICC and with the current group's cluster size
                        ' Mi. Dividing NSi by it gives Phisq for the current group and Phiprime
                        ' for the reference group, the weights passed to the standard-error calls.
                        ' The reference group's Phiprime is also divided by the current group's
                        ' Mubar.
                        Mubar = ConstantTable2.ConstantKeyValue(0) + (cd.Mi(Midvar) - ConstantTable2.ConstantKeyValue(0)) * cd.ICC
                        Phiprime = cd.NSi(ConstantTable2.ConstantHashValue(1)) / Mubar
                        Phisq = cd.NSi(Midvar) / Mubar
                        Deltasq = ConstantTable2.ConstantKeyValue(0) / Phisq
                        Deltaprime = ConstantTable2.ConstantKeyValue(0) / Phiprime

                        ' WhichTest 0 or ConstantHashValue(1) takes the pooled branch; any other
                        ' value solves boundary roots at DU and at DL.
                        Select Case cntl.WhichTest
                            Case 0, ConstantTable2.ConstantHashValue(1)
                                ' LSol is the mean of the two proportions, each weighted by its
                                ' own Phi; for example, Aalpha 0.2 with Phiprime 100 and Talpha
                                ' 0.4 with Phisq 300 give (20 + 120) / 400 = 0.35. The standard
                                ' error at LSol serves both bounds (ThisDelta and ThisP), while
                                ' the one at the observed proportions is the divisor for both
                                ' (ThisMDif and ThisNSubI).
                                LSol = (Phiprime * Aalpha + Phisq * Talpha) / (Phisq + Phiprime)
                                argValue = ConstantTable2.ConstantKeyValue(49)
                                ThisDelta = TrialPowerCalculator.ComputeStandardError(LSol, LSol, Phisq, Phiprime, argValue)
                                ThisP = ThisDelta
                                argValue = ConstantTable2.ConstantKeyValue(49)
                                ThisMDif = TrialPowerCalculator.ComputeStandardError(Talpha, Aalpha, Phisq, Phiprime, argValue)
                                ThisNSubI = ThisMDif
                                ' Deltaback and Deltavar are the observed difference Talpha -
                                ' Aalpha measured from the upper bound DU and from the lower bound
                                ' DL.
                                Deltaback = Talpha - Aalpha - cd.DU
                                Deltavar = Talpha - Aalpha - cd.DL
                            Case Else
                                ' rootMode is passed ByRef, so the dispatch has a case that sets
                                ' it again rather than relying on its value after a solve. The
                                ' steps solve roots at DU (RefLSol, UpLSol) and at DL (LowRefSol,
                                ' LowUpSol), take a standard error at each pair for ThisDelta and
                                ' ThisP, and take one at the observed proportions for ThisMDif.
                                ' Case 162 is the way out.
                                rootMode = ConstantTable2.ConstantHashValue(0)
                                lb2 = ConstantTable2.ConstantHashValue(15)
                                Do
                                    lb2 = lb2 Xor ConstantTable2.ConstantHashValue(58)
                                    Select Case lb2
                                        Case 154
                                            argValue = ConstantTable2.ConstantKeyValue(49)
                                            ThisP = TrialPowerCalculator.ComputeStandardError(LowRefSol, LowUpSol, Phisq, Phiprime, argValue)
                                            lb2 = 57
                                        Case 155
                                            ' ThisNSubI takes ThisMDif as it stands when this case
                                            ' runs, so it matches the current group only once case
                                            ' 160 has run for that group.
                                            ThisNSubI = ThisMDif
                                            lb2 = ConstantTable2.ConstantHashValue(8)
                                        Case 156
                                            TrialPowerCalculator.SolveBoundaryRoots(rootMode, Phisq, Phiprime, Talpha, Aalpha, cd.DU, RefLSol, UpLSol)
                                            lb2 = 7
                                        Case 157
                                            TrialPowerCalculator.SolveBoundaryRoots(rootMode, Phisq, Phiprime, Talpha, Aalpha, cd.DL, LowRefSol, LowUpSol)
                                            lb2 = 56
                                        Case 158
                                            rootMode = ConstantTable2.ConstantHashValue(0)
                                            lb2 = 4
                                        Case 159
                                            Deltaback = Talpha - Aalpha - cd.DU
                                            lb2 = 59
                                        Case 160
                                            argValue = ConstantTable2.ConstantKeyValue(49)
                                            ThisMDif = TrialPowerCalculator.ComputeStandardError(Talpha, Aalpha, Phisq, Phiprime, argValue)
                                            lb2 = 2
                                        Case 161
                                            argValue = ConstantTable2.ConstantKeyValue(49)
                                            ThisDelta = TrialPowerCalculator.ComputeStandardError(RefLSol, UpLSol, Phisq, Phiprime, argValue)
                                            lb2 = 3
                                        Case 162
                                            Exit Do
                                        Case Else
                                            lb2 = ConstantTable2.ConstantHashValue(15)
                                    End Select
                                Loop
                                ' Deltaback is set inside the dispatch (case 159) and Deltavar
                                ' after it; both start from the same observed difference.
                                Deltavar = Talpha - Aalpha - cd.DL
                        End Select

                        ' Power is Φ(Temp1) - Φ(Temp3). Example: with a difference of 0, DL -0.1,
                        ' DU 0.1, all standard errors 0.03 and critical values ±1.645, Temp1 =
                        ' (0.1 - 0.049) / 0.03 ≈ 1.69 and Temp3 ≈ -1.69. That gives about 0.954 -
                        ' 0.046 = 0.909.
                        Temp3 = (Deltaback + NumBosses * ThisDelta) / ThisMDif
                        Temp1 = (Deltavar + DownBosses * ThisP) / ThisNSubI

                        cntl.T(cntl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(Temp1) - ApproximationMath.StandardNormalCdf(Temp3)
                        ' When Temp3 exceeds Temp1 the difference is negative, so the power is
                        ' clamped below at ConstantKeyValue(5) and above at ConstantKeyValue(0).
                        ' BetaTrial is ConstantKeyValue(0) minus the clamped power.
                        If cntl.T(cntl.WhichTest).PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                            cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
                        End If
                        If cntl.T(cntl.WhichTest).PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                            cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0)
                        End If
                        cntl.T(cntl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).PowerTrial
                        ' ActAlpha gets the same constant ConstantKeyValue(9) that
                        ' LoadDetailValues writes to its Alpha and Power arguments.
                        cntl.T(cntl.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                        ' cntl.T(WhichTest) is overwritten for every group; only cd.PowerCalc
                        ' keeps each group's own value.
                        cd.PowerCalc(Midvar) = cntl.T(cntl.WhichTest).PowerTrial
                        Midvar = Midvar + ConstantTable2.ConstantHashValue(1)
                    Loop
                    Exit Sub
                Case Else
                    lb = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Rebuilds Ki and the per-group arrays as ComputeTrialPowers does, but computes power only for
    ''' psigroup against the reference group at ConstantHashValue(1), storing it in
    ''' cd.PowerCalc(psigroup). It neither calls ComputeNiDistribution nor reallocates PowerCalc, so
    ''' cd.Ni must already be filled and PowerCalc must already reach psigroup. psigroup must also
    ''' lie within the expanded groups, since P, Mi and NSi are read there.
    ''' </summary>
    Private Sub ComputeGroupPower(ByRef psigroup As Integer, ByRef cntl As PowerTypes.MCcntlPropType, ByRef cd As PowerTypes.MCcntlPropDetailType)
        Dim trialIndex As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim setIndex As Integer
        Dim g As Integer
        Dim lastGroup As Integer
        Dim j As Integer
        Dim groupCount As Integer
        Dim lb As Integer
        Dim lb2 As Integer
        Dim testKind As Integer
        Dim useFirst As Integer
        Dim rootMode As Integer
        Dim argValue As Double
        Dim NumBosses As Double
        Dim DownBosses As Double
        Dim Aalpha As Double
        Dim Talpha As Double
        Dim Mubar As Double
        Dim Phiprime As Double
        Dim Phisq As Double
        Dim Deltaprime As Double
        Dim Deltasq As Double
        Dim LSol As Double
        Dim ThisDelta As Double
        Dim ThisP As Double
        Dim ThisMDif As Double
        Dim ThisNSubI As Double
        Dim Deltaback As Double
        Dim Deltavar As Double
        Dim Temp3 As Double
        Dim Temp1 As Double
        Dim RefLSol As Double
        Dim UpLSol As Double
        Dim LowRefSol As Double
        Dim LowUpSol As Double

        ' KTot and Ki are rebuilt from cd.Ni exactly as it stands on entry.
        cd.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim cd.Ki(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        lastGroup = cd.NumGroups
        g = ConstantTable2.ConstantHashValue(1)
        Do While g <= lastGroup
            cd.Ki(g) = cd.Ni(g)
            cd.KTot = cd.KTot + cd.Ki(g)
            g = g + ConstantTable2.ConstantHashValue(1)
        Loop

        ' The label layout is the same as in ComputeTrialPowers but uses its own StringTable
        ' entries, so labels written here can differ from those written there.
        Dim Lab(ConstantTable2.ConstantHashValue(31) - 1) As String
        Lab(ConstantTable2.ConstantHashValue(0)) = ""
        Lab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(340088)
        Lab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(340042)
        Lab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(340044)
        Lab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(340046)
        Lab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(340032)
        Lab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(340034)
        Lab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(340036)
        Lab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(340156)
        Lab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(340204)
        Lab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(340206)
        Lab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(340192)

        Dim Txt() As String
        Txt = Lab

        ' The cases reallocate P, Gcnt, SetLab, Mi and NSi and reset the counters; case 164 runs
        ' the expansion and the power step and is the only exit.
        lb = ConstantTable2.ConstantHashValue(109)
        Do
            lb = lb Xor ConstantTable2.ConstantHashValue(215)
            Select Case lb
                Case 154
                    N1 = -1
                    lb = 17
                Case 155
                    ReDim cd.P(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = 44
                Case 156
                    ReDim cd.Gcnt(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = 19
                Case 157
                    ReDim cd.SetLab(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = ConstantTable2.ConstantHashValue(65)
                Case 158
                    setIndex = ConstantTable2.ConstantHashValue(15)
                    lb = 42
                Case 159
                    cd.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                    lb = 47
                Case 160
                    trialIndex = ConstantTable2.ConstantHashValue(0)
                    lb = 21
                Case 161
                    N2 = cd.MaxSets
                    lb = 16
                Case 162
                    ReDim cd.Mi(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = 45
                Case 163
                    ReDim cd.NSi(cd.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                    lb = 18
                Case 164
                    ' Every group is expanded even though only psigroup's power is computed,
                    ' because Phiprime needs the reference group's NSi.
                    Do While setIndex <= N2
                        N1 = N1 + ConstantTable2.ConstantHashValue(1)
                        If cd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                            cd.MultipleTreatmentSets = cd.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
                        End If
                        groupCount = cd.NGroups(setIndex)
                        j = ConstantTable2.ConstantHashValue(1)
                        Do While j <= groupCount
                            trialIndex = trialIndex + ConstantTable2.ConstantHashValue(1)
                            cd.P(trialIndex) = cd.PSet(setIndex)
                            cd.Mi(trialIndex) = cd.MSet(setIndex)
                            If cd.Mi(trialIndex) = ConstantTable2.ConstantKeyValue(49) Then
                                cd.Mi(trialIndex) = cd.M
                            End If
                            cd.NSi(trialIndex) = cd.Mi(trialIndex) * cd.Ki(trialIndex)
                            cd.NSi(ConstantTable2.ConstantHashValue(0)) = cd.NSi(ConstantTable2.ConstantHashValue(0)) + cd.NSi(trialIndex)
                            cd.SetLab(trialIndex) = Txt(N1 + ConstantTable2.ConstantHashValue(1))
                            If cd.NGroups(setIndex) > ConstantTable2.ConstantHashValue(1) Then
                                ' Every group of a multi-group set gets its position j as its
                                ' suffix.
                                cd.SetLab(trialIndex) = cd.SetLab(trialIndex) & j.ToString
                            End If
                            cd.Gcnt(trialIndex) = cd.NGroups(setIndex)
                            j = j + ConstantTable2.ConstantHashValue(1)
                        Loop
                        setIndex = setIndex + ConstantTable2.ConstantHashValue(1)
                    Loop

                    Select Case cntl.BonferroniOption
                        Case 0
                            cntl.AdjAlpha = cd.Alpha
                        Case 1
                            ' Option 1 depends on cd.NumGroups, not on psigroup, so a single-group
                            ' call is adjusted by the same divisor as a call covering all groups.
                            cntl.AdjAlpha = cd.Alpha / (cd.NumGroups - ConstantTable2.ConstantHashValue(1))
                        Case 2
                            cntl.AdjAlpha = cd.Alpha / cntl.BonferroniValue
                    End Select
                    cd.AdjAlpha = cntl.AdjAlpha

                    ' The dispatch must set argValue before StandardNormalQuantile reads it. It must also
                    ' compute Mubar before Phisq and Phiprime divide by it, and set testKind
                    ' before the case that chooses useFirst.
                    lb2 = Support.ValueSource.SeedKey(80)
                    Do
                        lb2 = lb2 Xor ConstantTable2.ConstantHashValue(215)
                        Select Case lb2
                            Case -145
                                DownBosses = ApproximationMath.StandardNormalQuantile(cd.AdjAlpha)
                                lb2 = -10
                            Case -144
                                DownBosses = -Math.Abs(DownBosses)
                                lb2 = -14
                            Case -143
                                argValue = ConstantTable2.ConstantKeyValue(0) - cd.AdjAlpha
                                lb2 = -8
                            Case -142
                                Deltasq = ConstantTable2.ConstantKeyValue(0) / Phisq
                                lb2 = -12
                            Case -141
                                testKind = cntl.WhichTest
                                lb2 = -5
                            Case -140
                                ' Mubar uses psigroup's Mi, and both Phisq and Phiprime are
                                ' divided by it, as in ComputeTrialPowers.
                                Mubar = ConstantTable2.ConstantKeyValue(0) + (cd.Mi(psigroup) - ConstantTable2.ConstantKeyValue(0)) * cd.ICC
                                lb2 = -11
                            Case -139
                                ' testKind 0 sets useFirst and leaves. Otherwise the dispatch
                                ' continues, and case -131 is the other exit, where useFirst is
                                ' cleared.
                                If testKind = 0 Then
                                    useFirst = 1
                                    Exit Do
                                End If
                                lb2 = -13
                            Case -138
                                NumBosses = ApproximationMath.StandardNormalQuantile(argValue)
                                lb2 = TrialBoundsThree.GetCaseValue(103)
                            Case -137
                                Talpha = cd.P(psigroup)
                                lb2 = -6
                            Case -136
                                NumBosses = Math.Abs(NumBosses)
                                lb2 = -2
                            Case -135
                                Phisq = cd.NSi(psigroup) / Mubar
                                lb2 = -4
                            Case -134
                                Deltaprime = ConstantTable2.ConstantKeyValue(0) / Phiprime
                                lb2 = -3
                            Case -133
                                Phiprime = cd.NSi(ConstantTable2.ConstantHashValue(1)) / Mubar
                                lb2 = -9
                            Case -132
                                Aalpha = cd.P(ConstantTable2.ConstantHashValue(1))
                                lb2 = -7
                            Case -131
                                useFirst = 0
                                Exit Do
                            Case Else
                                lb2 = Support.ValueSource.SeedKey(80)
                        End Select
                    Loop

                    ' useFirst is nonzero only when testKind is 0, so this is the same two-value
                    ' split on WhichTest used in ComputeTrialPowers.
                    If useFirst <> 0 OrElse testKind = ConstantTable2.ConstantHashValue(1) Then
                        LSol = (Phiprime * Aalpha + Phisq * Talpha) / (Phisq + Phiprime)
                        argValue = ConstantTable2.ConstantKeyValue(49)
                        ThisDelta = TrialPowerCalculator.ComputeStandardError(LSol, LSol, Phisq, Phiprime, argValue)
                        ThisP = ThisDelta
                        argValue = ConstantTable2.ConstantKeyValue(49)
                        ThisMDif = TrialPowerCalculator.ComputeStandardError(Talpha, Aalpha, Phisq, Phiprime, argValue)
                        ThisNSubI = ThisMDif
                        Deltaback = Talpha - Aalpha - cd.DU
                        Deltavar = Talpha - Aalpha - cd.DL
                    Else
                        ' rootMode is reset before each solve because it is passed ByRef. DU
                        ' yields RefLSol and UpLSol, and DL yields LowRefSol and LowUpSol; each
                        ' pair feeds the standard error for its own side, and the error at the
                        ' observed proportions is the divisor for both sides.
                        rootMode = ConstantTable2.ConstantHashValue(0)
                        TrialPowerCalculator.SolveBoundaryRoots(rootMode, Phisq, Phiprime, Talpha, Aalpha, cd.DU, RefLSol, UpLSol)
                        rootMode = ConstantTable2.ConstantHashValue(0)
                        TrialPowerCalculator.SolveBoundaryRoots(rootMode, Phisq, Phiprime, Talpha, Aalpha, cd.DL, LowRefSol, LowUpSol)
                        argValue = ConstantTable2.ConstantKeyValue(49)
                        ThisDelta = TrialPowerCalculator.ComputeStandardError(RefLSol, UpLSol, Phisq, Phiprime, argValue)
                        argValue = ConstantTable2.ConstantKeyValue(49)
                        ThisP = TrialPowerCalculator.ComputeStandardError(LowRefSol, LowUpSol, Phisq, Phiprime, argValue)
                        argValue = ConstantTable2.ConstantKeyValue(49)
                        ThisMDif = TrialPowerCalculator.ComputeStandardError(Talpha, Aalpha, Phisq, Phiprime, argValue)
                        ThisNSubI = ThisMDif
                        Deltaback = Talpha - Aalpha - cd.DU
                        Deltavar = Talpha - Aalpha - cd.DL
                    End If

                    ' Example: with a difference of 0.15, bounds ±0.1, standard errors 0.03 and
                    ' critical values ±1.645, Temp3 = (0.05 + 0.049) / 0.03 ≈ 3.3 and Temp1 =
                    ' (0.25 - 0.049) / 0.03 ≈ 6.7. That gives power near 0.0005, because the
                    ' difference lies beyond the upper bound.
                    Temp3 = (Deltaback + NumBosses * ThisDelta) / ThisMDif
                    Temp1 = (Deltavar + DownBosses * ThisP) / ThisNSubI

                    cntl.T(cntl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(Temp1) - ApproximationMath.StandardNormalCdf(Temp3)
                    If cntl.T(cntl.WhichTest).PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                        cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    End If
                    If cntl.T(cntl.WhichTest).PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                        cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0)
                    End If
                    cntl.T(cntl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).PowerTrial
                    cntl.T(cntl.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    ' Only psigroup's PowerCalc slot is written; other slots keep what they held,
                    ' and cntl.T(WhichTest) reflects this group alone.
                    cd.PowerCalc(psigroup) = cntl.T(cntl.WhichTest).PowerTrial
                    Exit Sub
                Case Else
                    lb = ConstantTable2.ConstantHashValue(109)
            End Select
        Loop
    End Sub

    'Finding Minimum
    Private Sub FindMinimum(ByRef BlockMean() As Double, ByRef Last As Integer, ByRef BMin As Double)
        Dim MaxIndex As Integer
        Dim i As Integer
        Dim lb As Integer
        Dim branch As Integer
        Dim route As Integer

        ' BMin starts at ConstantKeyValue(0), not at an array element, so the result is the
        ' smaller of that constant and the scanned values. If Last is below the start index, the
        ' scan does nothing and BMin stays at the constant. Elements below index
        ' ConstantHashValue(2) are never examined.
        BMin = ConstantTable2.ConstantKeyValue(0)
        lb = HypothesisSolverA.MapCodeToValue(95)
        ' lb picks the step (start index, bound, scan), while branch and route steer to it. Case
        ' -147 is the only exit, so i and MaxIndex must already be set when it runs.
        branch = -16
        branch = branch Xor ConstantTable2.ConstantHashValue(59)
        route = ConstantTable2.ConstantHashValue(2)
        Do
            route = route Xor ConstantTable2.ConstantHashValue(28)
            Select Case route
                Case 146
                    Select Case branch
                        Case -152
                            Select Case lb
                                Case -149
                                    i = ConstantTable2.ConstantHashValue(2)
                                    lb = -12
                                Case -148
                                    MaxIndex = Last
                                    lb = -14
                                Case -147
                                    ' For example, scanned values 7, 3 and 4 bring BMin down to 3,
                                    ' unless the starting constant is already lower; equal values
                                    ' do not replace BMin.
                                    Do While i <= MaxIndex
                                        If BlockMean(i) < BMin Then
                                            BMin = BlockMean(i)
                                        End If
                                        i = i + ConstantTable2.ConstantHashValue(1)
                                    Loop
                                    Exit Sub
                                Case Else
                                    branch = -13
                                    branch = branch Xor ConstantTable2.ConstantHashValue(59)
                                    route = ConstantTable2.ConstantHashValue(2)
                                    Continue Do
                            End Select
                            lb = lb Xor ConstantTable2.ConstantHashValue(58)
                            branch = SampleSizeCalculator2.SelectConstant(82)
                            route = 4
                        Case -151
                            lb = HypothesisSolverA.MapCodeToValue(95)
                            branch = -16
                            branch = branch Xor ConstantTable2.ConstantHashValue(59)
                            route = ConstantTable2.ConstantHashValue(2)
                        Case -150
                            lb = lb Xor ConstantTable2.ConstantHashValue(58)
                            branch = SampleSizeCalculator2.SelectConstant(82)
                            route = 4
                        Case Else
                            route = 3
                    End Select
                Case 147
                    branch = SampleSizeCalculator2.SelectConstant(82)
                    route = 4
                Case 148
                    branch = branch Xor ConstantTable2.ConstantHashValue(59)
                    route = ConstantTable2.ConstantHashValue(2)
                Case Else
                    route = ConstantTable2.ConstantHashValue(2)
            End Select
        Loop
    End Sub

    Private Sub ComputeBoundary(ByRef i As Integer, ByRef BMin As Double, ByRef BMax As Double, ByRef Outb As Double)
        Dim X As Double
        Dim count As Integer
        Dim lb As Integer
        Dim route As Integer
        Dim branch As Integer

        ' i is ByRef, so the caller sees the raised value, and count copies it for the first
        ' dispatch.
        i = i + ConstantTable2.ConstantHashValue(1)
        ' When count differs from ConstantHashValue(1), case 153 leaves this loop and the
        ' range-based rounding runs. Otherwise the dispatch keeps going; its only other way out is
        ' case 156, which ends the Sub without the rounding and with BMin unchanged. Case 154 is
        ' where Outb gets ConstantKeyValue(19).
        lb = ConstantTable2.ConstantHashValue(24)
        route = 0
        Do
            route = route Xor ConstantTable2.ConstantHashValue(28)
            Select Case route
                Case 142
                    lb = ConstantTable2.ConstantHashValue(24)
                    route = 0
                Case 143
                    Select Case lb
                        Case 153
                            If count <> ConstantTable2.ConstantHashValue(1) Then
                                Exit Do
                            End If
                            lb = ConstantTable2.ConstantHashValue(25)
                        Case 154
                            Outb = ConstantTable2.ConstantKeyValue(19)
                            lb = 15
                        Case 155
                            count = i
                            lb = 10
                        Case 156
                            Exit Sub
                        Case Else
                            route = 30
                            Continue Do
                    End Select
                    lb = lb Xor ConstantTable2.ConstantHashValue(1009)
                    route = ConstantTable2.ConstantHashValue(9)
                Case 144
                    lb = lb Xor ConstantTable2.ConstantHashValue(1009)
                    route = ConstantTable2.ConstantHashValue(9)
                Case Else
                    route = ConstantTable2.ConstantHashValue(9)
            End Select
        Loop

        ' X is the spread BMax - BMin. A spread above ConstantKeyValue(0) leaves the loop
        ' unchanged. Otherwise the remaining cases set BMin to BMax, which the caller sees because
        ' it is ByRef, and set X to ConstantKeyValue(5); case -143 is the exit.
        X = BMax - BMin
        branch = SampleSizeCalculator2.SelectConstant(84)
        Do
            branch = branch Xor ConstantTable2.ConstantHashValue(57)
            Select Case branch
                Case -145
                    If Not (X <= ConstantTable2.ConstantKeyValue(0)) Then
                        Exit Do
                    End If
                    branch = -25
                Case -144
                    BMin = BMax
                    branch = -26
                Case -143
                    X = ConstantTable2.ConstantKeyValue(5)
                    Exit Do
                Case Else
                    branch = SampleSizeCalculator2.SelectConstant(84)
            End Select
        Loop

        ' The first band whose limit X exceeds, tested in the order written, picks the multiplier
        ' applied to X above BMin. A spread in none of the bands gives the sum of BMin and BMax
        ' divided by ConstantKeyValue(8). Fix truncates toward zero, so 12.9 becomes 12 and -3.4
        ' becomes -3, and every branch here yields a whole number.
        If X > ConstantTable2.ConstantKeyValue(42) Then
            Outb = Fix(BMin + X * ConstantTable2.ConstantKeyValue(43))
        ElseIf X > ConstantTable2.ConstantKeyValue(44) Then
            Outb = Fix(BMin + X * ConstantTable2.ConstantKeyValue(45))
        ElseIf X > ConstantTable2.ConstantKeyValue(46) Then
            Outb = Fix(BMin + X * ConstantTable2.ConstantKeyValue(47))
        Else
            Outb = Fix((BMin + BMax) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub
End Module
