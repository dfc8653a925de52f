''' <summary>
''' Turns per-set trial inputs into per-group arrays, then computes the normal-approximation power
''' of each treatment group against the first group; small helpers load a stored results column,
''' take a minimum and step a numeric search. LoadDetailColumn fills a MCcntlPropDetailType from one
''' column of a results matrix. The two power routines expand PSet, MSet and NGroups into the
''' per-group P, Mi, NSi, SetLab and Gcnt arrays, write the adjusted alpha to both the settings and
''' the detail record, and store power in settings.T(WhichTest) and detail.PowerCalc.
''' ComputeGroupPower never resizes PowerCalc, so that array must already reach the group it is
''' given, as ComputeAllGroupPowers leaves it. Each routine orders its steps through integer
''' variables that are XORed with ConstantTable2 values and matched in Select Case blocks, so a
''' literal assigned to one of them encodes the next step and does not name it.
''' </summary>
Friend Module PowerCalculator19

    ''' <summary>
    ''' Copies one column of the results matrix into the detail record: Power, Alpha, N and KTot,
    ''' KBase, M, ICC, Delta, and the PSet entries from the start set index up to MaxSets. It also
    ''' resets counter, startValue and endValue to table values. The only exit is the Return after
    ''' the PSet loop, so every field step must have run by the time the state chain reaches it.
    ''' </summary>
    Private Sub LoadDetailColumn(ByRef errorCode As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef startValue As Double, ByRef endValue As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef results As Double(,))
        Dim lastSet As Integer
        Dim setIndex As Integer
        Dim state As Integer
        Dim selector As Integer
        Dim dispatch As Integer

        ' errorCode is set before any step runs, so callers see this value whatever path the state
        ' chain then takes.
        errorCode = ConstantTable2.ConstantHashValue(0)
        GoTo L6
L0:
        ' Every pass through here XORs state with a fixed table value before L5 switches on it.
        ' Changing the literal stored in any case below therefore changes which step comes next; a
        ' new value has to be chosen so that, after the XOR, it lands on the wanted case label.
        state = state Xor ConstantTable2.ConstantHashValue(57)
        GoTo L4
L1:
        selector = selector Xor ConstantTable2.ConstantHashValue(28)
        GoTo L3
L2:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(525)
        ' dispatch picks between re-reading the selector (L4), switching on it (L5, L6, L7) or
        ' XORing it again (L1). A selector that matches none of the three cases falls back to a
        ' fixed dispatch value and loops, so an unexpected selector keeps cycling here and never
        ' leaves the method.
        Select Case dispatch
            Case -142
                GoTo L4
            Case -141
                Select Case selector
                    Case 142
                        GoTo L5
                    Case 143
                        GoTo L6
                    Case 144
                        GoTo L7
                End Select
                dispatch = -25
                GoTo L2
            Case -140
                GoTo L1
        End Select
L3:
        dispatch = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo L2
L4:
        selector = ConstantTable2.ConstantHashValue(107)
        dispatch = -31
        GoTo L2
L5:
        Select Case state
            Case 145
                startValue = ConstantTable2.ConstantKeyValue(9)
                state = 8
                GoTo L0
            Case 146
                counter = ConstantTable2.ConstantHashValue(0)
                state = 6
                GoTo L0
            Case 147
                ' KTot and N (further down) read the same results row, so after a load they always
                ' hold equal values.
                detail.KTot = results(ConstantTable2.ConstantHashValue(12), column)
                state = 11
                GoTo L0
            Case 148
                ' NBase takes the value KBase holds at the moment this step runs; it matches the
                ' freshly loaded KBase only if the KBase step comes first in the state chain.
                detail.NBase = detail.KBase
                state = 2
                GoTo L0
            Case 149
                detail.Delta = results(ConstantTable2.ConstantHashValue(64), column)
                state = ConstantTable2.ConstantHashValue(18)
                GoTo L0
            Case 150
                ' The PSet loop writes indices up to MaxSets, so this resize must run before that
                ' loop or the writes go past the end of the array.
                ReDim detail.PSet(detail.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
                state = 0
                GoTo L0
            Case 151
                lastSet = detail.MaxSets
                state = 10
                GoTo L0
            Case 152
                detail.Power = results(ConstantTable2.ConstantHashValue(1), column)
                state = 12
                GoTo L0
            Case 153
                detail.M = results(ConstantTable2.ConstantHashValue(26), column)
                state = 13
                GoTo L0
            Case 154
                detail.ICC = results(ConstantTable2.ConstantHashValue(68), column)
                state = 1
                GoTo L0
            Case 155
                detail.Alpha = results(ConstantTable2.ConstantHashValue(2), column)
                state = 4
                GoTo L0
            Case 156
                detail.N = results(ConstantTable2.ConstantHashValue(12), column)
                state = 9
                GoTo L0
            Case 157
                setIndex = ConstantTable2.ConstantHashValue(15)
                state = 55
                GoTo L0
            Case 158
                detail.KBase = results(ConstantTable2.ConstantHashValue(7), column)
                state = 3
                GoTo L0
            Case 159
                endValue = ConstantTable2.ConstantKeyValue(9)
                state = 15
                GoTo L0
            Case 160
                ' The results row index is the set number itself, so row s of the column becomes
                ' PSet(s). If setIndex starts above lastSet, for example when MaxSets is below the
                ' start index, nothing is copied and PSet keeps the contents it was given when
                ' resized.
                Do While setIndex <= lastSet
                    detail.PSet(setIndex) = results(setIndex, column)
                    setIndex += ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                ' A state that matches no step resets the selector and goes back through the
                ' dispatch instead of failing.
                selector = 31
                GoTo L1
        End Select
L6:
        ' Entry point of the state chain: state and selector get their starting values before the
        ' first dispatch.
        state = ConstantTable2.ConstantHashValue(15)
        selector = 0
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Rebuilds all per-group arrays from the per-set inputs, sets the adjusted alpha, then
    ''' computes the power of every group from the second index upward against the first group. On
    ''' return settings.T(WhichTest) holds only the last group's figures, while detail.PowerCalc
    ''' keeps one value per group.
    ''' </summary>
    Private Sub ComputeAllGroupPowers(ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim groupIndex As Integer
        Dim labelIndex As Integer
        Dim alphaLevel As Double
        Dim maxSet As Integer
        Dim setNumber As Integer
        Dim pTreatment As Double
        Dim delta As Double
        Dim designEffect As Double
        Dim nControl As Double
        Dim nTreatment As Double
        Dim testType As Integer
        Dim lowerRoot As Double
        Dim upperRoot As Double
        Dim workValue As Integer
        Dim labels As String()
        Dim zAlpha As Double
        Dim groupNumber As Integer
        Dim memberIndex As Integer
        Dim group As Integer
        Dim pooled As Double
        Dim se0 As Double
        Dim se1 As Double
        Dim meanDiff As Double
        Dim pControl As Double
        Dim rootStatus As Integer
        Dim state As Integer
        Dim flow As Integer
        Dim branch As Integer

        ' NBase is copied from KBase before ComputeNiDistribution runs, because that call receives
        ' the whole detail record and fills the Ni counts the Ki loop then reads.
        detail.NBase = detail.KBase
        workValue = ConstantTable2.ConstantHashValue(15)
        ButtonSetLoader.ComputeNiDistribution(workValue, detail)
        ' KTot is reset and then summed over the groups, so a second call does not double it.
        ' Example: Ni of 10, 12 and 12 for three groups adds 34 to the reset value.
        detail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim detail.Ki(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        workValue = detail.NumGroups
        For groupNumber = ConstantTable2.ConstantHashValue(1) To workValue Step ConstantTable2.ConstantHashValue(1)
            detail.Ki(groupNumber) = detail.Ni(groupNumber)
            detail.KTot += detail.Ki(groupNumber)
        Next groupNumber
        ' Label text for each set position. The loop reads entry labelIndex plus a table offset,
        ' so the set count must stay within the filled slots; unfilled slots are Nothing and
        ' produce empty labels.
        ReDim labels(ConstantTable2.ConstantHashValue(31) - 1)
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(256764)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(256759)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(256750)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(256720)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(256777)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(256779)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(254739)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(254722)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(254818)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(259147)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(259149)
        GoTo L10
L0:
        ' Same XOR dispatch as in LoadDetailColumn: each literal assigned to state encodes the
        ' next array resize or counter reset, and the resizes have to finish before the set loop
        ' writes into P, Mi, NSi, SetLab and Gcnt.
        state = state Xor ConstantTable2.ConstantHashValue(472)
        Select Case state
            Case -146
                setNumber = ConstantTable2.ConstantHashValue(15)
                state = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
                GoTo L0
            Case -145
                ReDim detail.SetLab(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -29
                GoTo L0
            Case -144
                ReDim detail.Gcnt(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -2
                GoTo L0
            Case -143
                ReDim detail.Mi(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -30
                GoTo L0
            Case -142
                labelIndex = -1
                state = -26
                GoTo L0
            Case -141
                ReDim detail.NSi(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -31
                GoTo L0
            Case -140
                ReDim detail.P(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -32
                GoTo L0
            Case -139
                maxSet = detail.MaxSets
                state = -1
                GoTo L0
            Case -138
                groupIndex = ConstantTable2.ConstantHashValue(0)
                state = -27
                GoTo L0
            Case -137
                ' Slot 0 of NSi holds the running total of subjects over all groups, so it is
                ' cleared before the set loop adds to it.
                detail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                state = -28
                GoTo L0
            Case -136
                ' Each set s contributes NGroups(s) consecutive groups, and groupIndex keeps
                ' counting across sets. The NGroups values must therefore add up to NumGroups, or
                ' the writes run past the arrays sized above.
                Do While setNumber <= maxSet
                    labelIndex += ConstantTable2.ConstantHashValue(1)
                    If detail.NGroups(setNumber) > ConstantTable2.ConstantHashValue(1) Then
                        ' MultipleTreatmentSets is only added to in this method, never reset, so
                        ' calling it again on the same record raises the count further.
                        detail.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
                    End If
                    For memberIndex = ConstantTable2.ConstantHashValue(1) To detail.NGroups(setNumber) Step ConstantTable2.ConstantHashValue(1)
                        groupIndex += ConstantTable2.ConstantHashValue(1)
                        detail.P(groupIndex) = detail.PSet(setNumber)
                        detail.Mi(groupIndex) = detail.MSet(setNumber)
                        ' An MSet entry equal to this marker value means the set has no cluster
                        ' size of its own, and the common M is used instead.
                        If detail.Mi(groupIndex) = ConstantTable2.ConstantKeyValue(49) Then
                            detail.Mi(groupIndex) = detail.M
                        End If
                        ' Subjects in a group are cluster size times cluster count. Example: MSet
                        ' at the marker, M of 20 and Ki of 5 gives Mi 20 and NSi 100, and 100 is
                        ' added to the NSi total.
                        detail.NSi(groupIndex) = detail.Mi(groupIndex) * detail.Ki(groupIndex)
                        detail.NSi(ConstantTable2.ConstantHashValue(0)) += detail.NSi(groupIndex)
                        detail.SetLab(groupIndex) = labels(labelIndex + ConstantTable2.ConstantHashValue(1))
                        If detail.NGroups(setNumber) > ConstantTable2.ConstantHashValue(1) Then
                            ' Groups from a multi-group set share the set label, so the member
                            ' number is appended to tell them apart (label plus 1, label plus 2
                            ' and so on).
                            detail.SetLab(groupIndex) &= memberIndex.ToString()
                        End If
                        detail.Gcnt(groupIndex) = detail.NGroups(setNumber)
                    Next memberIndex
                    setNumber += ConstantTable2.ConstantHashValue(1)
                Loop
                ReDim detail.PowerCalc(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                ' Option 0 keeps alpha, option 1 divides it by NumGroups less a table offset, and
                ' option 2 divides it by the user's BonferroniValue; for example 0.05 with a value
                ' of 5 gives 0.01. Any other option leaves AdjAlpha at whatever it already held.
                Select Case settings.BonferroniOption
                    Case 0
                        settings.AdjAlpha = detail.Alpha
                    Case 1
                        settings.AdjAlpha = detail.Alpha / (detail.NumGroups - ConstantTable2.ConstantHashValue(1))
                    Case 2
                        settings.AdjAlpha = detail.Alpha / settings.BonferroniValue
                End Select
                detail.AdjAlpha = settings.AdjAlpha
                ' The AltHypo offset picks the tail probability passed to the quantile: the
                ' adjusted alpha itself, its complement, or alpha split over detail.Sides. A
                ' choice outside these three leaves alphaLevel at its previous value.
                Select Case settings.AltHypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        alphaLevel = detail.AdjAlpha
                    Case 1
                        alphaLevel = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
                    Case 2
                        alphaLevel = detail.AdjAlpha / detail.Sides
                End Select
                zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)
                ' Taking the absolute value makes the lower-tail and upper-tail choices give the
                ' same positive critical value; for example the quantile at 0.025, about -1.96,
                ' becomes 1.96.
                zAlpha = Math.Abs(zAlpha)
                For group = ConstantTable2.ConstantHashValue(2) To detail.NumGroups Step ConstantTable2.ConstantHashValue(1)
                    ' The first group slot is the control for every comparison, so its proportion
                    ' is read again on each pass.
                    pControl = detail.P(ConstantTable2.ConstantHashValue(1))
                    GoTo L2
L1:
                    flow = flow Xor ConstantTable2.ConstantHashValue(57)
                    Select Case flow
                        Case -152
                            pTreatment = detail.P(group)
                            flow = -2
                            GoTo L1
                        Case -151
                            delta = detail.Delta
                            flow = -3
                            GoTo L1
                        Case -150
                            ' The design effect grows with the group's cluster size Mi times ICC
                            ' and shrinks the subject counts below to effective sample sizes.
                            designEffect = ConstantTable2.ConstantKeyValue(0) + (detail.Mi(group) - ConstantTable2.ConstantKeyValue(0)) * detail.ICC
                            flow = -25
                            GoTo L1
                        Case -149
                            testType = settings.WhichTest
                            flow = Support.ValueSource.SeedKey(90)
                            GoTo L1
                        Case -148
                            flow = -8
                            GoTo L1
                        Case -147
                            If testType = 0 Then
                                GoTo L3
                            End If
                            flow = -26
                            GoTo L1
                        Case -146
                            ' Both nTreatment and nControl are divided by the current group's
                            ' design effect, so the control's effective size changes with each
                            ' compared group.
                            nTreatment = detail.NSi(group) / designEffect
                            flow = -5
                            GoTo L1
                        Case -145
                            flow = -4
                            GoTo L1
                        Case -144
                            ' The control's subject count comes from NSi of the first group slot,
                            ' not from the NSi total in slot 0.
                            nControl = detail.NSi(ConstantTable2.ConstantHashValue(1)) / designEffect
                            flow = -7
                            GoTo L1
                        Case -143
                            branch = 0
                            GoTo L4
                    End Select
L2:
                    flow = Support.ValueSource.SeedKey(80)
                    GoTo L1
L3:
                    branch = 1
L4:
                    ' Test type 0 uses a pooled proportion for the null standard error. Example:
                    ' 100 control subjects at 0.2 and 50 treatment subjects at 0.3 give (20 + 15)
                    ' / 150, about 0.233. The test type matching the table value uses the unpooled
                    ' error for both standard errors; any other type takes the null error from the
                    ' two roots SolveBoundaryRoots returns.
                    If branch <> 0 Then
                        pooled = (nControl * pControl + nTreatment * pTreatment) / (nTreatment + nControl)
                        se0 = TrialPowerCalculator.ComputeStandardError(pooled, pooled, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        ' meanDiff is the observed difference less the margin Delta, so power is
                        ' measured for the gap beyond that margin.
                        meanDiff = pTreatment - pControl - delta
                    ElseIf testType = ConstantTable2.ConstantHashValue(1) Then
                        se0 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        meanDiff = pTreatment - pControl - delta
                    Else
                        rootStatus = ConstantTable2.ConstantHashValue(0)
                        TrialPowerCalculator.SolveBoundaryRoots(rootStatus, nTreatment, nControl, pTreatment, pControl, delta, lowerRoot, upperRoot)
                        se0 = TrialPowerCalculator.ComputeStandardError(lowerRoot, upperRoot, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                        meanDiff = pTreatment - pControl - delta
                    End If
                    ' AltHypo 1 takes power as the upper normal tail and beta as its complement;
                    ' AltHypo 2 takes beta from the other side. Example: meanDiff 0.1, zAlpha
                    ' 1.96, se0 and se1 both 0.05 give (0.1 - 0.098) / 0.05 = 0.04, so power is
                    ' about 0.516. Other AltHypo values leave T(WhichTest) untouched, so PowerCalc
                    ' receives its previous value.
                    Select Case settings.AltHypo
                        Case ConstantTable2.ConstantHashValue(1)
                            settings.T(settings.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((meanDiff - zAlpha * se0) / se1)
                            settings.T(settings.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - settings.T(settings.WhichTest).PowerTrial
                        Case ConstantTable2.ConstantHashValue(2)
                            settings.T(settings.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((meanDiff + zAlpha * se0) / se1)
                            settings.T(settings.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - settings.T(settings.WhichTest).BetaTrial
                    End Select
                    detail.PowerCalc(group) = settings.T(settings.WhichTest).PowerTrial
                Next group
                Return
        End Select
L10:
        ' Entry point of the state chain that runs the array resizes and then the set loop.
        state = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        GoTo L0
    End Sub

    ''' <summary>
    ''' Computes the power of one group against the first group, like ComputeAllGroupPowers, but
    ''' adds a correction term, test types 0 to 3 and a two-sided branch. It neither calls
    ''' ComputeNiDistribution nor sets NBase, so Ni must already be filled, and it writes
    ''' PowerCalc(group) without resizing it.
    ''' </summary>
    Private Sub ComputeGroupPower(ByRef group As Integer, ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim groupIndex As Integer
        Dim labelIndex As Integer
        Dim alphaLevel As Double
        Dim pControl As Double
        Dim pTreatment As Double
        Dim delta As Double
        Dim designEffect As Double
        Dim nControl As Double
        Dim nTreatment As Double
        Dim correction As Double
        Dim maxSet As Integer
        Dim setNumber As Integer
        Dim testType As Integer
        Dim lowerRoot As Double
        Dim upperRoot As Double
        Dim labels As String()
        Dim zAlpha As Double
        Dim pooled As Double
        Dim se0 As Double
        Dim se1 As Double
        Dim meanDiff As Double
        Dim correctionFactor As Double
        Dim groupNumber As Integer
        Dim memberIndex As Integer
        Dim rootStatus As Integer
        Dim state As Integer
        Dim flow As Integer

        ' Ki and KTot are rebuilt from the current Ni before the set loop uses Ki, so a stale Ki
        ' cannot reach NSi.
        detail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim detail.Ki(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For groupNumber = ConstantTable2.ConstantHashValue(1) To detail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            detail.Ki(groupNumber) = detail.Ni(groupNumber)
            detail.KTot += detail.Ki(groupNumber)
        Next groupNumber
        ' Label slots are filled the same way as in ComputeAllGroupPowers, from different
        ' StringTable entries.
        ReDim labels(ConstantTable2.ConstantHashValue(31) - 1)
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(259596)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(259702)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(259694)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(259772)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(259726)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(259714)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(248720)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(248706)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(270850)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(270854)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(271092)
        GoTo L12
L0:
        ' XOR dispatch over the resizes and counter resets that must finish before the set loop
        ' below.
        state = state Xor ConstantTable2.ConstantHashValue(1146)
        Select Case state
            Case 148
                detail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                state = 14
                GoTo L0
            Case 149
                groupIndex = ConstantTable2.ConstantHashValue(0)
                state = 2
                GoTo L0
            Case 150
                ReDim detail.P(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 15
                GoTo L0
            Case 151
                labelIndex = -1
                state = 0
                GoTo L0
            Case 152
                ReDim detail.Gcnt(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 13
                GoTo L0
            Case 153
                ReDim detail.SetLab(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 3
                GoTo L0
            Case 154
                maxSet = detail.MaxSets
                state = ConstantTable2.ConstantHashValue(25)
                GoTo L0
            Case 155
                ReDim detail.Mi(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 8
                GoTo L0
            Case 156
                ReDim detail.NSi(detail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 12
                GoTo L0
            Case 157
                setNumber = ConstantTable2.ConstantHashValue(15)
                state = 10
                GoTo L0
            Case 158
                ' Expands sets into groups exactly as in ComputeAllGroupPowers, including the MSet
                ' marker fallback, the running NSi total in slot 0 and the MultipleTreatmentSets
                ' count, which again only grows.
                Do While setNumber <= maxSet
                    labelIndex += ConstantTable2.ConstantHashValue(1)
                    If detail.NGroups(setNumber) > ConstantTable2.ConstantHashValue(1) Then
                        detail.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
                    End If
                    For memberIndex = ConstantTable2.ConstantHashValue(1) To detail.NGroups(setNumber) Step ConstantTable2.ConstantHashValue(1)
                        groupIndex += ConstantTable2.ConstantHashValue(1)
                        detail.P(groupIndex) = detail.PSet(setNumber)
                        detail.Mi(groupIndex) = detail.MSet(setNumber)
                        If detail.Mi(groupIndex) = ConstantTable2.ConstantKeyValue(49) Then
                            detail.Mi(groupIndex) = detail.M
                        End If
                        detail.NSi(groupIndex) = detail.Mi(groupIndex) * detail.Ki(groupIndex)
                        detail.NSi(ConstantTable2.ConstantHashValue(0)) += detail.NSi(groupIndex)
                        detail.SetLab(groupIndex) = labels(labelIndex + ConstantTable2.ConstantHashValue(1))
                        If detail.NGroups(setNumber) > ConstantTable2.ConstantHashValue(1) Then
                            detail.SetLab(groupIndex) &= memberIndex.ToString()
                        End If
                        detail.Gcnt(groupIndex) = detail.NGroups(setNumber)
                    Next memberIndex
                    setNumber += ConstantTable2.ConstantHashValue(1)
                Loop
                Select Case settings.BonferroniOption
                    Case 0
                        settings.AdjAlpha = detail.Alpha
                    Case 1
                        settings.AdjAlpha = detail.Alpha / (detail.NumGroups - ConstantTable2.ConstantHashValue(1))
                    Case 2
                        settings.AdjAlpha = detail.Alpha / settings.BonferroniValue
                End Select
                detail.AdjAlpha = settings.AdjAlpha
                Select Case settings.AltHypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        alphaLevel = detail.AdjAlpha
                    Case 1
                        alphaLevel = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
                    Case 2
                        alphaLevel = detail.AdjAlpha / detail.Sides
                End Select
                ' The quantile is kept signed here and made positive later in the flow chain,
                ' before it is used in any power formula.
                zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)
                GoTo L2
L1:
                ' A second XOR chain orders the per-group steps. The design effect has to come
                ' before nTreatment and nControl, and both of those before the correction that
                ' divides by them.
                flow = flow Xor ConstantTable2.ConstantHashValue(1146)
                Select Case flow
                    Case 140
                        testType = settings.WhichTest
                        flow = ConstantTable2.ConstantHashValue(66)
                        GoTo L1
                    Case 141
                        ' The control's effective size uses the compared group's design effect,
                        ' not one built from the control's own cluster size.
                        nControl = detail.NSi(ConstantTable2.ConstantHashValue(1)) / designEffect
                        flow = 6
                        GoTo L1
                    Case 142
                        ' Types 0 and 2 share the pooled null error, and types 1 and 3 share the
                        ' unpooled one; within each pair only the correctionFactor differs, which
                        ' decides how much of the correction is applied. Test types outside 0 to 3
                        ' continue through the dispatch instead.
                        Select Case testType
                            Case 0
                                GoTo L3
                            Case 1
                                GoTo L4
                            Case 2
                                GoTo L5
                            Case 3
                                GoTo L6
                        End Select
                        flow = 2
                        GoTo L1
                    Case 143
                        ' The correction scales the sum of the reciprocal effective sizes by a
                        ' table factor. Example: nTreatment 50 and nControl 100 give 0.02 + 0.01 =
                        ' 0.03 before that scaling.
                        correction = (ConstantTable2.ConstantKeyValue(0) / nTreatment + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
                        flow = 24
                        GoTo L1
                    Case 144
                        delta = detail.Delta
                        flow = 0
                        GoTo L1
                    Case 145
                        pTreatment = detail.P(group)
                        flow = 4
                        GoTo L1
                    Case 146
                        nTreatment = detail.NSi(group) / designEffect
                        flow = 27
                        GoTo L1
                    Case 147
                        pControl = detail.P(ConstantTable2.ConstantHashValue(1))
                        flow = 5
                        GoTo L1
                    Case 148
                        designEffect = ConstantTable2.ConstantKeyValue(0) + (detail.Mi(group) - ConstantTable2.ConstantKeyValue(0)) * detail.ICC
                        flow = 25
                        GoTo L1
                    Case 149
                        zAlpha = Math.Abs(zAlpha)
                        flow = 7
                        GoTo L1
                    Case 150
                        GoTo L7
                End Select
L2:
                flow = ConstantTable2.ConstantHashValue(1)
                GoTo L1
L3:
                ' Same pooled estimate as in ComputeAllGroupPowers: both proportions weighted by
                ' their effective sizes.
                pooled = (nControl * pControl + nTreatment * pTreatment) / (nTreatment + nControl)
                se0 = TrialPowerCalculator.ComputeStandardError(pooled, pooled, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                meanDiff = pTreatment - pControl - delta
                correctionFactor = ConstantTable2.ConstantKeyValue(5)
                GoTo L8
L4:
                se0 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                meanDiff = pTreatment - pControl - delta
                correctionFactor = ConstantTable2.ConstantKeyValue(5)
                GoTo L8
L5:
                pooled = (nControl * pControl + nTreatment * pTreatment) / (nTreatment + nControl)
                se0 = TrialPowerCalculator.ComputeStandardError(pooled, pooled, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                meanDiff = pTreatment - pControl - delta
                correctionFactor = ConstantTable2.ConstantKeyValue(0)
                GoTo L8
L6:
                se0 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                meanDiff = pTreatment - pControl - delta
                correctionFactor = ConstantTable2.ConstantKeyValue(0)
                GoTo L8
L7:
                rootStatus = ConstantTable2.ConstantHashValue(0)
                ' SolveBoundaryRoots receives rootStatus and both roots by reference; the null
                ' standard error is then built from the two roots instead of the observed
                ' proportions.
                TrialPowerCalculator.SolveBoundaryRoots(rootStatus, nTreatment, nControl, pTreatment, pControl, delta, lowerRoot, upperRoot)
                se0 = TrialPowerCalculator.ComputeStandardError(lowerRoot, upperRoot, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                se1 = TrialPowerCalculator.ComputeStandardError(pTreatment, pControl, nTreatment, nControl, ConstantTable2.ConstantKeyValue(49))
                meanDiff = pTreatment - pControl - delta
                correctionFactor = ConstantTable2.ConstantKeyValue(5)
L8:
                ' The correction is subtracted on the upper side and added on the lower side, so
                ' it pulls both standardized values toward a smaller power. Any AltHypo other than
                ' 1 or 2 is treated as two-sided: power is the upper tail plus the complement of
                ' the lower-side value, and beta is its complement.
                Select Case settings.AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        settings.T(settings.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((meanDiff - correctionFactor * correction - zAlpha * se0) / se1)
                        settings.T(settings.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - settings.T(settings.WhichTest).PowerTrial
                    Case ConstantTable2.ConstantHashValue(2)
                        settings.T(settings.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((meanDiff + correctionFactor * correction + zAlpha * se0) / se1)
                        settings.T(settings.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - settings.T(settings.WhichTest).BetaTrial
                    Case Else
                        settings.T(settings.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((meanDiff - correctionFactor * correction - zAlpha * se0) / se1) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((meanDiff + correctionFactor * correction + zAlpha * se0) / se1)
                        settings.T(settings.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - settings.T(settings.WhichTest).PowerTrial
                End Select
                ' Only this group's slot of PowerCalc changes; the other groups keep the values
                ' from earlier calls.
                detail.PowerCalc(group) = settings.T(settings.WhichTest).PowerTrial
                Return
        End Select
L12:
        ' Entry point: the first state value is XORed at L0 before the first step is chosen.
        state = ConstantTable2.ConstantHashValue(1)
        GoTo L0
    End Sub

    ''' <summary>
    ''' Returns the smallest entry of values from a table start index up to count, compared against
    ''' a starting minimum taken from the table rather than from the array. If count is below the
    ''' start index, the loop never runs and minimum stays at that starting value.
    ''' </summary>
    Private Sub FindMinimum(ByRef values As Double(), ByRef count As Integer, ByRef minimum As Double)
        Dim lastIndex As Integer
        Dim index As Integer
        Dim state As Integer
        Dim selector As Integer
        Dim dispatch As Integer

        minimum = ConstantTable2.ConstantKeyValue(0)
        GoTo L6
L0:
        ' XOR dispatch like the one in LoadDetailColumn; it only orders the start index, the bound
        ' and the scan, and a state that matches nothing loops back through the selector.
        state = state Xor ConstantTable2.ConstantHashValue(472)
        GoTo L4
L1:
        selector = selector Xor ConstantTable2.ConstantHashValue(215)
        GoTo L3
L2:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(505)
        Select Case dispatch
            Case 152
                GoTo L4
            Case 153
                Select Case selector
                    Case 150
                        GoTo L5
                    Case 151
                        GoTo L6
                    Case 152
                        GoTo L7
                End Select
                dispatch = 21
                GoTo L2
            Case 154
                GoTo L1
        End Select
L3:
        dispatch = ConstantTable2.ConstantHashValue(65)
        GoTo L2
L4:
        selector = ConstantTable2.ConstantHashValue(87)
        dispatch = 23
        GoTo L2
L5:
        Select Case state
            Case -140
                index = ConstantTable2.ConstantHashValue(2)
                state = -25
                GoTo L0
            Case -139
                lastIndex = count
                state = -27
                GoTo L0
            Case -138
                Do While index <= lastIndex
                    ' The comparison is strict, so of several equal smallest entries the earliest
                    ' one sets minimum, and an entry equal to the starting value does not replace
                    ' it.
                    If values(index) < minimum Then
                        minimum = values(index)
                    End If
                    index += ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                selector = 25
                GoTo L1
        End Select
L6:
        state = SampleSizeCalculator2.SelectConstant(73)
        selector = 22
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Produces the next trial value of a search between lower and upper, counting calls in
    ''' callCount. The call that brings callCount to a fixed table value returns a fixed table
    ''' result. Later calls return a truncated point between the bounds whose placement depends on
    ''' how wide the range is.
    ''' </summary>
    Private Sub ComputeNextValue(ByRef callCount As Integer, ByRef lower As Double, ByRef upper As Double, ByRef result As Double)
        Dim currentCount As Integer
        Dim range As Double
        Dim state As Integer
        Dim rangeFlow As Integer
        Dim dispatch As Integer

        ' callCount is passed by reference and raised before anything else, so the caller's
        ' counter carries across calls and has to be reset to start a new search.
        callCount += ConstantTable2.ConstantHashValue(1)
        GoTo L3
L0:
        state = state Xor ConstantTable2.ConstantHashValue(472)
        GoTo L2
L1:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(59)
        Select Case dispatch
            Case -140
                GoTo L3
            Case -139
                Select Case state
                    Case -141
                        GoTo L4
                    Case -140
                        GoTo L5
                    Case -139
                        GoTo L6
                    Case -138
                        GoTo L7
                End Select
                dispatch = -18
                GoTo L1
            Case -138
                GoTo L0
        End Select
L2:
        dispatch = Support.ValueSource.SeedKey(85)
        GoTo L1
L3:
        state = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        dispatch = -20
        GoTo L1
L4:
        ' Any count other than the table value skips the fixed first result and goes straight to
        ' the range step.
        If currentCount <> ConstantTable2.ConstantHashValue(1) Then
            GoTo L8
        End If
        state = -28
        GoTo L0
L5:
        currentCount = callCount
        state = -30
        GoTo L0
L6:
        result = ConstantTable2.ConstantKeyValue(19)
        state = -25
        GoTo L0
L7:
        Return
L8:
        range = upper - lower
        GoTo L10
L9:
        rangeFlow = rangeFlow Xor ConstantTable2.ConstantHashValue(525)
        Select Case rangeFlow
            Case -154
                ' When the range is not positive, lower is moved to upper through the ByRef
                ' parameter, so the caller sees its lower bound changed, and the range is then
                ' replaced by a table value.
                lower = upper
                rangeFlow = -3
                GoTo L9
            Case -153
                If Not (range <= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L12
                End If
                rangeFlow = -13
                GoTo L9
            Case -152
                GoTo L11
        End Select
L10:
        rangeFlow = SampleSizeCalculator2.SelectConstant(82)
        GoTo L9
L11:
        range = ConstantTable2.ConstantKeyValue(5)
L12:
        ' The thresholds are checked in this order, and the first one the range exceeds decides
        ' what fraction of the range is added to lower. A range exceeding none of them falls
        ' through to the midpoint form at the end.
        If range > ConstantTable2.ConstantKeyValue(42) Then
            ' Fix truncates toward zero, so every result is a whole number: 24.7 becomes 24 and
            ' -2.5 becomes -2.
            result = Fix(lower + range * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If range > ConstantTable2.ConstantKeyValue(44) Then
            result = Fix(lower + range * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If range > ConstantTable2.ConstantKeyValue(46) Then
            result = Fix(lower + range * ConstantTable2.ConstantKeyValue(47))
            Return
        End If
        ' For ranges too small for any threshold, the result is the truncated midpoint form of the
        ' two bounds.
        result = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
    End Sub

End Module
