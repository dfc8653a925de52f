' Provides private helpers for a power and sample-size analysis. One routine copies a column of a
' results matrix into a detail record. Two routines expand per-set settings into per-group arrays
' and compute power for group comparisons against the group at index ConstantHashValue(1). The
' last two find an array minimum and derive a step value from chisq and scale. Every routine
' orders its steps through state variables: a value is XORed with a table entry and a Select Case
' picks the next step. The group routines share the ss and dc records by reference and fill cr for
' CrmAltPowerSolver.SolvePowerTrialAlt.
Option Strict Off
Option Explicit On
Module PowerAnalysisHelpers
    ''' <summary>
    ''' Resets irec, N, PowTot and PowInd, then fills ss from column icol of valpow: Alpha, Power,
    ''' N, KBase, NBase, KTot, M, SD, COV, ICC, NIM and the PSet entries. Each field's row comes
    ''' from a table lookup. The PSet copy reads rows up to ss.MaxSets, so valpow must have at least
    ''' that many rows, or an IndexOutOfRangeException is raised.
    ''' </summary>
    Private Sub LoadDetailSet(ByRef irec As Integer, ByRef N As Integer, ByRef icol As Integer, ByRef PowTot As Double, ByRef PowInd As Double, ByRef ss As PowerTypes.MCcntlPropDetailType, ByRef valpow As Double(,))
        Dim ngrp As Integer
        Dim ic As Integer
        Dim stepState As Integer
        Dim routeState As Integer
        Dim tailState As Integer

        ' irec is reset before dispatch starts, so it holds the table value even if a later step
        ' fails.
        irec = ConstantTable2.ConstantHashValue(0)
        ' L3 seeds stepState and sets routeState to -1. L1 then XORs routeState and decides
        ' whether to dispatch a step or reseed.
        GoTo L3
L0:
        ' After each step, stepState is XORed to give the next step's code, and L2 reloads
        ' routeState so that L1 dispatches on stepState again.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(215)
        GoTo L2
L1:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(57)
        ' A route value of -154 runs the step that stepState names. -153 restarts from L3 and -152
        ' advances through L0. An unmatched stepState goes to L19, which sets routeState to -16
        ' and dispatches again.
        Select Case routeState
            Case -154
                Select Case stepState
                    Case -146
                        GoTo L4
                    Case -145
                        GoTo L5
                    Case -144
                        GoTo L6
                    Case -143
                        GoTo L7
                    Case -142
                        GoTo L8
                    Case -141
                        GoTo L9
                    Case -140
                        GoTo L10
                    Case -139
                        GoTo L11
                    Case -138
                        GoTo L12
                    Case -137
                        GoTo L13
                    Case -136
                        GoTo L14
                    Case -135
                        GoTo L15
                    Case -134
                        GoTo L16
                End Select
                GoTo L19
            Case -153
                GoTo L3
            Case -152
                GoTo L0
        End Select
L2:
        routeState = Support.ValueSource.SeedKey(83)
        GoTo L1
L3:
        stepState = TrialBoundsThree.GetCaseValue(97)
        routeState = -1
        GoTo L1
L4:
        ss.KBase = valpow(ConstantTable2.ConstantHashValue(7), icol)
        stepState = -8
        GoTo L0
L5:
        ss.KTot = valpow(ConstantTable2.ConstantHashValue(12), icol)
        stepState = -7
        GoTo L0
L6:
        ic = ConstantTable2.ConstantHashValue(15)
        stepState = -12
        GoTo L0
L7:
        PowInd = ConstantTable2.ConstantKeyValue(9)
        stepState = -9
        GoTo L0
L8:
        PowTot = ConstantTable2.ConstantKeyValue(9)
        stepState = -1
        GoTo L0
L9:
        N = ConstantTable2.ConstantHashValue(0)
        stepState = -4
        GoTo L0
L10:
        ' ngrp is the upper bound of the PSet copy loop. It must be set before L16 runs, otherwise
        ' the loop sees zero and copies nothing past the start index.
        ngrp = ss.MaxSets
        stepState = -2
        GoTo L0
L11:
        ss.Alpha = valpow(ConstantTable2.ConstantHashValue(2), icol)
        stepState = -31
        GoTo L0
L12:
        ' NBase takes whatever KBase holds when this step runs. It matches the column value only
        ' if the KBase step came earlier in the state sequence.
        ss.NBase = ss.KBase
        stepState = -10
        GoTo L0
L13:
        ss.N = valpow(ConstantTable2.ConstantHashValue(12), icol)
        stepState = -32
        GoTo L0
L14:
        ' ReDim without Preserve discards any earlier PSet. The upper bound must cover ngrp, which
        ' is ss.MaxSets, because the copy loop writes up to that index.
        ReDim ss.PSet(ss.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        stepState = -6
        GoTo L0
L15:
        ss.Power = valpow(ConstantTable2.ConstantHashValue(1), icol)
        stepState = -5
        GoTo L0
L16:
        ' Copies rows ic through ngrp of the column into PSet at the same indices. If ic starts
        ' above ngrp, nothing is copied. The step then sets M and jumps straight to the tail
        ' dispatcher instead of returning to L0.
        Do While ic <= ngrp
            ss.PSet(ic) = valpow(ic, icol)
            ic += ConstantTable2.ConstantHashValue(1)
        Loop
        ss.M = valpow(ConstantTable2.ConstantHashValue(26), icol)
        GoTo L18
' A second dispatcher fills SD, COV, ICC and NIM. Case -136 is its only exit from the routine.
L17:
        tailState = tailState Xor ConstantTable2.ConstantHashValue(505)
        Select Case tailState
            Case -140
                ss.SD = valpow(ConstantTable2.ConstantHashValue(64), icol)
                tailState = -6
                GoTo L17
            Case -139
                ss.COV = valpow(ConstantTable2.ConstantHashValue(121), icol)
                tailState = -7
                GoTo L17
            Case -138
                ss.ICC = valpow(ConstantTable2.ConstantHashValue(68), icol)
                ' This next state comes from SampleSizeCalculator2.SelectConstant rather than a
                ' literal, so the step that follows ICC depends on that lookup.
                tailState = SampleSizeCalculator2.SelectConstant(84)
                GoTo L17
            Case -137
                ss.NIM = valpow(ConstantTable2.ConstantHashValue(65), icol)
                GoTo L20
            Case -136
                Return
        End Select
L18:
        tailState = Support.ValueSource.SeedKey(88)
        GoTo L17
L19:
        routeState = -16
        GoTo L1
L20:
        tailState = -11
        GoTo L17

    End Sub
    ''' <summary>
    ''' Spreads the per-set settings in ss over individual groups, applies the Bonferroni option to
    ''' alpha, and then solves power for every group from ConstantHashValue(2) to NumGroups against
    ''' the reference group. Results go into ss.PowerCalc, which this routine reallocates.
    ''' </summary>
    Private Sub SetupMultipleGroupMeans(ByRef dc As PowerTypes.MCcntlPropType, ByRef ss As PowerTypes.MCcntlPropDetailType)
        Dim imin As Integer
        Dim isp As Integer
        Dim imax As Integer
        Dim ip As Integer
        Dim ig As Integer
        Dim i As Integer
        Dim iend As Integer
        Dim state As Integer
        Dim cr As PowerTypes.CRMeanType
        ' MULTIPLE GROUPS--MEANS

        ss.NBase = ss.KBase

        ' iend is passed by reference and may be changed by ComputeNiDistribution. Any change is
        ' irrelevant, because iend is overwritten with NumGroups before the Ki loop.
        iend = ConstantTable2.ConstantHashValue(15)
        Call ButtonSetLoader.ComputeNiDistribution(iend, ss)

        ' KTot starts from a table value and then accumulates each group's Ki.
        ss.KTot = ConstantTable2.ConstantKeyValue(5)

        ' Ki gets an upper bound of NumGroups plus a table value minus one. The copy loop below
        ' writes indices from ConstantHashValue(1) through NumGroups, and ss.Ni must already hold
        ' those entries.
        ReDim ss.Ki(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        iend = ss.NumGroups

        For i = ConstantTable2.ConstantHashValue(1) To iend Step ConstantTable2.ConstantHashValue(1)

            ss.Ki(i) = ss.Ni(i)

            ss.KTot = ss.KTot + ss.Ki(i)
        Next i

        ' slab maps a set's position (isp plus an offset) to its label stem. Slots not assigned
        ' below stay Nothing, and VB's & operator treats Nothing as an empty string when the
        ' suffix is appended.
        Dim slab() As String

        ReDim slab(ConstantTable2.ConstantHashValue(31) - 1)

        slab(ConstantTable2.ConstantHashValue(0)) = ""
        slab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(229148)
        slab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(229120)
        slab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(229226)
        slab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(229209)
        slab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(229204)
        slab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(229292)
        slab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(229267)
        slab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(229258)
        slab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(229260)
        slab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(229370)
        slab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(229372)

        GoTo L3
L0:
        ' Each step sets the next state, and XORing it with the table value picks the next Case.
        ' The arrays are reallocated and the counters initialised here before the main expansion
        ' case runs.
        state = state Xor ConstantTable2.ConstantHashValue(525)

        Select Case state

            Case -149
                ReDim ss.P(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -26
                GoTo L0

            Case -148
                ReDim ss.SetLab(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -8
                GoTo L0

            Case -147
                ' isp is incremented once per set before it is used, so starting at -1 makes the
                ' first set use the lowest slab offset.
                isp = -1
                state = -25
                GoTo L0

            Case -146
                ' imin is the running group index across all sets. It is incremented before each
                ' write, so groups are numbered consecutively with no gaps between sets.
                imin = ConstantTable2.ConstantHashValue(0)
                state = -2
                GoTo L0

            Case -145
                imax = ss.MaxSets
                state = -28
                GoTo L0

            Case -144
                ReDim ss.Gcnt(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -7
                GoTo L0

            Case -143
                ip = ConstantTable2.ConstantHashValue(15)
                state = -32
                GoTo L0

            Case -142
                ' Index ConstantHashValue(0) of NSi holds the running total, so the per-group
                ' entries start above it.
                ss.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                state = -6
                GoTo L0

            Case -141
                ReDim ss.Mi(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = TrialBoundsThree.GetCaseValue(103)
                GoTo L0

            Case -140
                ReDim ss.NSi(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = -27
                GoTo L0

            Case -139
                Dim route As Integer
                ' For each set ip from the start index to MaxSets, the loop adds one group per ig
                ' step. Each added group copies the set's PSet and MSet values. If MSet equals a
                ' table sentinel, ss.M is used instead. NSi is computed as Mi*Ki and added to the
                ' total. The sum of NGroups over all sets must not exceed the bound of P, Mi, NSi,
                ' SetLab and Gcnt, or an IndexOutOfRangeException is raised.
                Do While ip <= imax

                    isp = isp + ConstantTable2.ConstantHashValue(1)
                    ' Counts sets whose group count exceeds the table threshold.
                    ' ss.MultipleTreatmentSets is not reset here, so it adds to any earlier value.
                    If ss.NGroups(ip) > ConstantTable2.ConstantHashValue(1) Then ss.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
                    For ig = ConstantTable2.ConstantHashValue(1) To ss.NGroups(ip) Step ConstantTable2.ConstantHashValue(1)

                        imin += ConstantTable2.ConstantHashValue(1)

                        ss.P(imin) = ss.PSet(ip)

                        ss.Mi(imin) = ss.MSet(ip)

                        If ss.Mi(imin) = ConstantTable2.ConstantKeyValue(49) Then ss.Mi(imin) = ss.M

                        ss.NSi(imin) = ss.Mi(imin) * ss.Ki(imin)

                        ss.NSi(ConstantTable2.ConstantHashValue(0)) += ss.NSi(imin)

                        ss.SetLab(imin) = slab(isp + ConstantTable2.ConstantHashValue(1))

                        ' Only multi-group sets get the ig suffix, so their members share a stem
                        ' but have distinct labels.
                        If ss.NGroups(ip) > ConstantTable2.ConstantHashValue(1) Then ss.SetLab(imin) &= ig.ToString

                        ss.Gcnt(imin) = ss.NGroups(ip)

                    Next ig
                    ip += ConstantTable2.ConstantHashValue(1)
                Loop

                ' PowerCalc is freshly sized here, which discards any earlier results before the
                ' comparisons fill it.
                ReDim ss.PowerCalc(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

                ' set alpha
                Select Case dc.BonferroniOption

                    ' Option 0 keeps Alpha. Option 1 divides by NumGroups minus a table value.
                    ' Option 2 divides by BonferroniValue; for example, Alpha 0.05 with
                    ' BonferroniValue 5 gives 0.01. A zero divisor produces Infinity or NaN rather
                    ' than an exception, because this is floating division. Any other option
                    ' leaves dc.AdjAlpha at the caller's value.
                    Case 0
                        dc.AdjAlpha = ss.Alpha

                    Case 1
                        dc.AdjAlpha = ss.Alpha / (ss.NumGroups - ConstantTable2.ConstantHashValue(1))

                    Case 2

                        dc.AdjAlpha = ss.Alpha / dc.BonferroniValue
                End Select

                ss.AdjAlpha = dc.AdjAlpha

                ' cr is reused across iterations, so every field the solver reads is set again on
                ' each pass and nothing from the previous comparison leaks in.
                For ig = ConstantTable2.ConstantHashValue(2) To ss.NumGroups Step ConstantTable2.ConstantHashValue(1)

                    cr.TestType = dc.WhichTest

                    cr.AltHypo = dc.AltHypo

                    cr.Alpha = ss.AdjAlpha

                    cr.Power = ss.Power

                    ' When Power equals the table value, Beta is derived from Power. Otherwise
                    ' Beta is set to that same table value.
                    If cr.Power = ConstantTable2.ConstantKeyValue(9) Then

                        cr.Beta = ConstantTable2.ConstantKeyValue(0) - cr.Power
                    Else

                        cr.Beta = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' Delta is the difference between this group's P and the reference group's P,
                    ' which is the effect the solver works with.
                    cr.Delta = ss.P(ig) - ss.P(ConstantTable2.ConstantHashValue(1))

                    GoTo L2
' The route dispatcher fills cr's Sigma, COV, K1, K2, M1, M2, Rho and NIM, then calls
' SumOfCeilingProducts and the solver, and stores PowerTrial. Case 154 moves to the next group.
' Because L2 reseeds route on every iteration, each comparison follows the same sequence.
L1:
                    route = route Xor ConstantTable2.ConstantHashValue(57)
                    Select Case route

                        Case 154
                            Continue For
                        Case 143
                            Call CrmAltPowerSolver.SolvePowerTrialAlt(cr)
                            route = 14
                            GoTo L1
                        Case 144
                            cr.Sigma = ss.SD
                            route = 2
                            GoTo L1
                        Case 145
                            cr.COV = ss.COV
                            route = 1
                            GoTo L1
                        Case 146
                            cr.K2 = ss.Ki(ConstantTable2.ConstantHashValue(1))
                            route = 15
                            GoTo L1
                        Case 147
                            cr.K1 = ss.Ki(ig)
                            route = 5
                            GoTo L1
                        Case 148
                            cr.M2 = ss.Mi(ConstantTable2.ConstantHashValue(1))
                            route = 0
                            GoTo L1
                        Case 149
                            cr.Rho = ss.ICC
                            route = 4
                            GoTo L1
                        Case 150
                            cr.NIM = ss.NIM
                            route = 24
                            GoTo L1
                        Case 151
                            ' Passes cr's group counts and sizes together with its KK2, K, MM2,
                            ' N1, N2 and N fields. This happens before SolvePowerTrialAlt is
                            ' called.
                            Call SurvivalPowerCalc.SumOfCeilingProducts(cr.K1, cr.K2, cr.KK2, cr.K, cr.M1, cr.M2, cr.MM2, cr.N1, cr.N2, cr.N)
                            route = 6
                            GoTo L1
                        Case 152
                            cr.M1 = ss.Mi(ig)
                            route = 3
                            GoTo L1
                        Case 153
                            ' The result is stored under the compared group's index, so the entry
                            ' at the reference index keeps its default.
                            ss.PowerCalc(ig) = cr.PowerTrial
                            route = 13
                            GoTo L1
                    End Select
L2:
                    route = ConstantTable2.ConstantHashValue(6)
                    GoTo L1
                Next ig
                ' Return after the comparison loop is the only exit from the state dispatcher.
                Return
        End Select
L3:
        ' The starting state comes from Support.ValueSource.SeedKey, so that lookup selects the
        ' first step.
        state = Support.ValueSource.SeedKey(88)
        GoTo L0

    End Sub
    ''' <summary>
    ''' Performs the same group expansion and alpha adjustment as the multiple-group routine, but
    ''' solves power for a single group jc against the reference. It does not set NBase, call
    ''' ComputeNiDistribution or ReDim PowerCalc. So ss.Ni must already be filled, and ss.PowerCalc
    ''' must already be sized to include jc.
    ''' </summary>
    Private Sub SetupSingleTreatmentMeans(ByRef jc As Integer, ByRef dc As PowerTypes.MCcntlPropType, ByRef ss As PowerTypes.MCcntlPropDetailType)
        ' Single treatment sets

        Dim ip As Integer
        Dim isp As Integer
        Dim imin As Integer
        Dim imax As Integer
        Dim ig As Integer
        Dim i As Integer
        Dim iend As Integer
        Dim state As Integer
        Dim cr As PowerTypes.CRMeanType
        Dim slab() As String

        ' KTot is rebuilt from a table value plus each group's Ki, which discards any earlier
        ' total.
        ss.KTot = ConstantTable2.ConstantKeyValue(5)

        ReDim ss.Ki(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        iend = ss.NumGroups
        For i = ConstantTable2.ConstantHashValue(1) To iend Step ConstantTable2.ConstantHashValue(1)

            ss.Ki(i) = ss.Ni(i)

            ss.KTot = ss.KTot + ss.Ki(i)
        Next i

        ' Uses the same slot layout as the multiple-group routine but a different set of label
        ' strings. Unassigned slots stay Nothing.
        ReDim slab(ConstantTable2.ConstantHashValue(31) - 1)

        slab(ConstantTable2.ConstantHashValue(0)) = ""
        slab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(227353)
        slab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(227438)
        slab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(227409)
        slab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(227492)
        slab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(227456)
        slab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(227550)
        slab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(227694)
        slab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(227876)
        slab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(227878)
        slab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(227857)
        slab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(226234)

        GoTo L3
L0:
        ' Each Case sets the next state, and XORing it with the table value chains the
        ' reallocations and counter resets before the expansion case 154.
        state = state Xor ConstantTable2.ConstantHashValue(59)

        Select Case state

            Case 144
                ReDim ss.Gcnt(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 3
                GoTo L0

            Case 145
                ReDim ss.NSi(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = ConstantTable2.ConstantHashValue(4)
                GoTo L0

            Case 146
                isp = -1
                state = 13
                GoTo L0

            Case 147
                ReDim ss.Mi(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 11
                GoTo L0

            Case 148
                ip = ConstantTable2.ConstantHashValue(15)
                state = 0
                GoTo L0

            Case 149
                imax = ss.MaxSets
                state = 14
                GoTo L0

            Case 150
                imin = ConstantTable2.ConstantHashValue(0)
                state = 2
                GoTo L0

            Case 151
                ss.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                state = 15
                GoTo L0

            Case 152
                ReDim ss.P(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 9
                GoTo L0

            Case 153
                ReDim ss.SetLab(ss.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
                state = 8
                GoTo L0

            Case 154
                Dim route As Integer
                ' The expansion rules are identical to the multiple-group routine: groups are
                ' numbered consecutively by imin, the MSet sentinel falls back to ss.M, NSi is
                ' Mi*Ki and is added to the total, and the label comes from slab. The total group
                ' count must fit the arrays' bounds.
                Do While ip <= imax
                    isp = isp + ConstantTable2.ConstantHashValue(1)

                    If ss.NGroups(ip) > ConstantTable2.ConstantHashValue(1) Then ss.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
                    For ig = ConstantTable2.ConstantHashValue(1) To ss.NGroups(ip) Step ConstantTable2.ConstantHashValue(1)
                        imin += ConstantTable2.ConstantHashValue(1)
                        ss.P(imin) = ss.PSet(ip)
                        ss.Mi(imin) = ss.MSet(ip)
                        If ss.Mi(imin) = ConstantTable2.ConstantKeyValue(49) Then ss.Mi(imin) = ss.M

                        ss.NSi(imin) = ss.Mi(imin) * ss.Ki(imin)

                        ss.NSi(ConstantTable2.ConstantHashValue(0)) += ss.NSi(imin)

                        ss.SetLab(imin) = slab(isp + ConstantTable2.ConstantHashValue(1))

                        ' As in the multiple-group routine, every member of a multi-group set
                        ' gets its own position as its suffix.
                        If ss.NGroups(ip) > ConstantTable2.ConstantHashValue(1) Then ss.SetLab(imin) &= ig.ToString

                        ss.Gcnt(imin) = ss.NGroups(ip)

                    Next ig
                    ip += ConstantTable2.ConstantHashValue(1)
                Loop

                ' Uses the same three Bonferroni options as the multiple-group routine. An
                ' unrecognised option leaves dc.AdjAlpha as the caller set it.
                Select Case dc.BonferroniOption
                    Case 0
                        dc.AdjAlpha = ss.Alpha

                    Case 1
                        dc.AdjAlpha = ss.Alpha / (ss.NumGroups - ConstantTable2.ConstantHashValue(1))

                    Case 2
                        dc.AdjAlpha = ss.Alpha / dc.BonferroniValue
                End Select

                ss.AdjAlpha = dc.AdjAlpha

                cr.TestType = dc.WhichTest

                cr.AltHypo = dc.AltHypo

                cr.Alpha = ss.AdjAlpha

                cr.Power = ss.Power

                If cr.Power = ConstantTable2.ConstantKeyValue(9) Then

                    cr.Beta = ConstantTable2.ConstantKeyValue(0) - cr.Power
                Else

                    cr.Beta = ConstantTable2.ConstantKeyValue(9)
                End If

                ' jc must lie within ss.P's bounds, and its Delta is measured against the
                ' reference group's P.
                cr.Delta = ss.P(jc) - ss.P(ConstantTable2.ConstantHashValue(1))

                GoTo L2
L1:
                ' Fills cr in the order set by the route values, runs SumOfCeilingProducts and the
                ' solver, and stores the result under jc. Case 157 is the routine's exit.
                route = route Xor ConstantTable2.ConstantHashValue(1009)
                Select Case route

                    Case 146
                        ' Writes into PowerCalc without reallocating it, so the caller's earlier
                        ' entries for other groups are kept.
                        ss.PowerCalc(jc) = cr.PowerTrial
                        route = 14
                        GoTo L1
                    Case 147
                        Call CrmAltPowerSolver.SolvePowerTrialAlt(cr)
                        route = 1
                        GoTo L1
                    Case 148
                        cr.COV = ss.COV
                        route = 15
                        GoTo L1
                    Case 149
                        cr.M2 = ss.Mi(ConstantTable2.ConstantHashValue(1))
                        route = ConstantTable2.ConstantHashValue(24)
                        GoTo L1
                    Case 150
                        cr.Sigma = ss.SD
                        route = 11
                        GoTo L1
                    Case 151
                        cr.K1 = ss.Ki(jc)
                        route = 9
                        GoTo L1
                    Case 152
                        cr.Rho = ss.ICC
                        route = 4
                        GoTo L1
                    Case 153
                        cr.M1 = ss.Mi(jc)
                        route = 6
                        GoTo L1
                    Case 154
                        cr.K2 = ss.Ki(ConstantTable2.ConstantHashValue(1))
                        route = 10
                        GoTo L1
                    Case 155
                        Call SurvivalPowerCalc.SumOfCeilingProducts(cr.K1, cr.K2, cr.KK2, cr.K, cr.M1, cr.M2, cr.MM2, cr.N1, cr.N2, cr.N)
                        route = 7
                        GoTo L1
                    Case 156
                        cr.NIM = ss.NIM
                        route = 0
                        GoTo L1
                    Case 157
                        Return
                End Select
L2:
                route = ConstantTable2.ConstantHashValue(15)
                GoTo L1
        End Select
L3:
        ' The first state comes from a table lookup and enters the dispatcher at L0.
        state = ConstantTable2.ConstantHashValue(31)
        GoTo L0

    End Sub
    ''' <summary>
    ''' Sets XMin to a table value, then lowers it to any smaller x(ix) for ix from
    ''' ConstantHashValue(2) to Size. The result is never above the starting value. If Size is below
    ''' the start index, XMin keeps that value. For example, scanning 4, 2, 7 from a higher start
    ''' gives 2.
    ''' </summary>
    Private Sub FindMinimum(ByRef x As Double(), ByRef Size As Integer, ByRef XMin As Double)

        Dim iend As Integer
        Dim ix As Integer
        Dim stepState As Integer
        Dim routeState As Integer
        Dim dispatchState As Integer
        ' small routine to find minimum in array
        XMin = ConstantTable2.ConstantKeyValue(0)

        GoTo L6
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(505)
        GoTo L4
L1:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(1009)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(1146)
        ' Three chained state variables decide between advancing stepState, reloading routeState
        ' and dispatching. Only routeState 151 reaches the actual work in L5.
        Select Case dispatchState
            Case -154
                GoTo L4
            Case -153
                Select Case routeState
                    Case 151
                        GoTo L5
                    Case 152
                        GoTo L6
                    Case 153
                        GoTo L7
                End Select
                dispatchState = -14
                GoTo L2
            Case -152
                GoTo L1
        End Select
L3:
        dispatchState = Support.ValueSource.SeedKey(93)
        GoTo L2
L4:
        routeState = ConstantTable2.ConstantHashValue(7)
        dispatchState = -4
        GoTo L2
L5:
        ' Sets the loop bound and start index, then scans. A stepState that matches none of the
        ' cases reroutes through L1 for another dispatch.
        Select Case stepState
            Case -151
                iend = Size
                stepState = -25
                GoTo L0
            Case -150
                ix = ConstantTable2.ConstantHashValue(2)
                stepState = -26
                GoTo L0
            Case -149
                ' Uses strict <, so on ties the first equal value is kept. Size must be within x's
                ' bounds.
                Do While ix <= iend
                    If x(ix) < XMin Then XMin = x(ix)
                    ix += ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                routeState = 11
                GoTo L1
        End Select
L6:
        stepState = SampleSizeCalculator2.SelectConstant(73)
        routeState = 10
        GoTo L1
L7:
        GoTo L0
    End Sub
    ''' <summary>
    ''' Increments the caller's jct through ByRef and then derives jval. When jct matches a table
    ''' value, jval gets a fixed constant. Otherwise jval comes from chisq and the gap qct = scale -
    ''' chisq. When the gap is at or below a threshold, chisq is clamped to scale by reference and
    ''' qct is reset.
    ''' </summary>
    Private Sub ComputeStepValue(ByRef jct As Integer, ByRef chisq As Double, ByRef scale As Double, ByRef jval As Double)
        Dim j As Integer
        Dim qct As Double
        Dim stepState As Integer
        Dim routeState As Integer
        Dim tailState As Integer

        ' The increment happens before any branch, so every call advances the caller's counter,
        ' including calls that take the fixed-constant path.
        jct += ConstantTable2.ConstantHashValue(1)

        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(1009)
        GoTo L2
L1:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(85)
        Select Case routeState
            Case -154
                GoTo L3
            Case -153
                Select Case stepState
                    Case 143
                        GoTo L4
                    Case 144
                        GoTo L5
                    Case 145
                        GoTo L6
                    Case 146
                        GoTo L7
                End Select
                routeState = -16
                GoTo L1
            Case -152
                GoTo L0
        End Select
L2:
        routeState = Support.ValueSource.SeedKey(83)
        GoTo L1
L3:
        stepState = ConstantTable2.ConstantHashValue(30)
        routeState = -2
        GoTo L1
L4:
        j = jct
        stepState = 3
        GoTo L0
L5:
        ' Any count other than the table value skips the constant path and goes to the gap
        ' calculation at L8.
        If j <> ConstantTable2.ConstantHashValue(1) Then GoTo L8
        stepState = 2
        GoTo L0
L6:
        jval = ConstantTable2.ConstantKeyValue(19)
        stepState = ConstantTable2.ConstantHashValue(1)
        GoTo L0
L7:
        Exit Sub
L8:
        qct = scale - chisq
        GoTo L10
L9:
        tailState = tailState Xor ConstantTable2.ConstantHashValue(309)
        Select Case tailState
            Case -154
                ' If qct is above the threshold, the clamp is skipped. Otherwise the remaining
                ' tail states set chisq to scale, which changes the caller's variable, and reset
                ' qct at L11.
                If Not (qct <= ConstantTable2.ConstantKeyValue(0)) Then GoTo L12
                tailState = -21
                GoTo L9
            Case -153
                chisq = scale
                tailState = -28
                GoTo L9
            Case -152
                GoTo L11
        End Select
L10:
        tailState = TrialBoundsThree.GetCaseValue(86)
        GoTo L9
L11:
        qct = ConstantTable2.ConstantKeyValue(5)
L12:
        ' The bands are tested in order, and the first threshold qct exceeds picks the multiplier.
        ' Fix truncates toward zero, so 12.8 becomes 12 and -3.7 becomes -3.
        If qct > ConstantTable2.ConstantKeyValue(42) Then
            jval = Fix(chisq + qct * ConstantTable2.ConstantKeyValue(43))
            Exit Sub
        End If
        If qct > ConstantTable2.ConstantKeyValue(44) Then
            jval = Fix(chisq + qct * ConstantTable2.ConstantKeyValue(45))
            Exit Sub
        End If
        If qct > ConstantTable2.ConstantKeyValue(46) Then
            jval = Fix(chisq + qct * ConstantTable2.ConstantKeyValue(47))
            Exit Sub
        End If
        ' If qct exceeds none of the thresholds, the result is the truncated sum of chisq and
        ' scale divided by a table constant.
        jval = Fix((chisq + scale) / ConstantTable2.ConstantKeyValue(8))

    End Sub

End Module
