''' <summary>
''' Computes power and required group sizes for a two-group log-rank comparison, using constant
''' hazards, entry spread over Ta, follow-up Tf and a loss fraction W. WinPep2 loads one column of
''' the db0 table into a LogRank2GdType record, derives the missing hazard, median or survival
''' values from the pair supplied, and writes them back. WinPepSq is the single evaluator: it turns
''' the record's hazards, times, sizes and alpha into expected events and PowerTrial. WinPepSs and
''' WinPepTb call WinPepSq repeatedly on a deep copy to find the smallest N1 or N2 reaching Power.
''' They then evaluate once more on the caller's record. The searches read fields such as Alpha, Ta,
''' Tf, W and the hazards that WinPep2 loads.
''' </summary>
Module LogRankSampleSizeCalculator
    ''' <summary>
    ''' The members are not listed in numeric order (M2 = 12 comes before M1 = 13, Threshold = 31
    ''' sits mid-list), so any code matching these must go by the assigned numbers, not by position.
    ''' </summary>
    Private Enum CalculationField As Integer
        None = 0
        Power = 1
        Alpha = 2
        Beta = 3
        Total = 4
        Hazard = 5
        Events = 6
        Ratio = 7
        Sample = 8
        W = 9
        Trials = 10
        Deaths = 22
        Remainder = 11
        M1 = 13
        M2 = 12
        S1 = 15
        S2 = 14
        Groups = 16
        Variance = 17
        Weight = 18
        Spread = 19
        Threshold = 31
        Offset = 23
        Scale = 20
        Bias = 21
        H0 = 24
        H1 = 25
        Margin = 26
        N1 = 27
        Width = 28
        R = 29
        Tolerance = 30
    End Enum

    ''' <summary>
    ''' Fills x from column t of db0, so each column is an independent scenario. db0 is ByRef
    ''' because derived hazard, median and survival values are written back into the same column for
    ''' the SolveFor cases handled below.
    ''' </summary>
    Private Sub WinPep2(ByVal t As Integer, ByRef x As PowerTypes.LogRank2GdType, ByRef db0(,) As Double)
        Dim c As Integer

        ' Finish and iter are reset so that a record reused from an earlier scenario starts from a
        ' clean state.
        x.Finish = ConstantTable2.ConstantHashValue(0)
        x.iter = ConstantTable2.ConstantHashValue(0)
        x.Alpha = db0(ConstantTable2.ConstantHashValue(2), t)
        x.Power = db0(ConstantTable2.ConstantHashValue(1), t)
        x.Ta = db0(ConstantTable2.ConstantHashValue(15), t)
        x.Tf = db0(ConstantTable2.ConstantHashValue(8), t)
        ' Total time is accrual plus follow-up, e.g. Ta = 2 and Tf = 3 give T = 5.
        x.T = x.Ta + x.Tf
        x.W = db0(ConstantTable2.ConstantHashValue(25), t)

        ' Allocation of the two groups
        c = x.UseR
        ' UseR chooses how the db0 entries become group sizes. In case 0 both sizes are read
        ' directly. In case 1 N2 is a ratio of N1. In case 2 a total is split by a share.
        Select Case c
            Case 0
                x.N1 = db0(ConstantTable2.ConstantHashValue(12), t)
                ' N1 is raised to the ConstantKeyValue(0) floor so that later ratios and the power
                ' formula never see a smaller group.
                If x.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    x.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                x.N2 = db0(ConstantTable2.ConstantHashValue(7), t)
            Case 1
                x.N1 = db0(ConstantTable2.ConstantHashValue(12), t)
                If x.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    x.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Ceiling rounds N2 up to whole subjects, e.g. N1 = 50 with ratio 1.3 gives 65,
                ' and with ratio 1.31 gives ceil(65.5) = 66.
                x.N2 = Math.Ceiling(x.N1 * db0(ConstantTable2.ConstantHashValue(7), t))
            Case 2
                ' N1 is the rounded-up share of the total; the share entry is scaled by
                ' ConstantKeyValue(10) before multiplying.
                x.N1 = Math.Ceiling(db0(ConstantTable2.ConstantHashValue(12), t) * db0(ConstantTable2.ConstantHashValue(7), t) / ConstantTable2.ConstantKeyValue(10))
                If x.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    x.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' N2 takes the rest of the total; Abs keeps it non-negative if the rounded N1
                ' overshoots the total.
                x.N2 = Math.Abs(db0(ConstantTable2.ConstantHashValue(12), t) - x.N1)
        End Select
        x.N = x.N1 + x.N2

        ' Only these SolveFor values rebuild the hazard-side quantities and store them back into
        ' db0; other cases leave db0 and those fields untouched.
        Select Case x.SolveFor
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(1)
                ' Each derived field starts at the ConstantKeyValue(9) value, the same value this
                ' module writes into results when no solution is found. Any quantity that cannot
                ' be derived from the inputs stays at that marker.
                x.HR = ConstantTable2.ConstantKeyValue(9)
                x.L0 = ConstantTable2.ConstantKeyValue(9)
                x.L1 = ConstantTable2.ConstantKeyValue(9)
                x.M0 = ConstantTable2.ConstantKeyValue(9)
                x.M1 = ConstantTable2.ConstantKeyValue(9)
                x.S0 = ConstantTable2.ConstantKeyValue(9)
                x.S1 = ConstantTable2.ConstantKeyValue(9)

                ' LinType says which pair of inputs the user gave: two hazards, hazard plus ratio,
                ' two medians, median plus ratio, two survivals, or survival plus ratio. Each case
                ' derives the rest, and each derivation is guarded by the ConstantKeyValue(5)
                ' threshold so logs and divisions only use values above it.
                Select Case x.LinType
                    Case 0
                        x.L0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.L1 = db0(ConstantTable2.ConstantHashValue(6), t)
                        ' Hazard ratio is group 1 over group 0, e.g. L0 = 0.2 and L1 = 0.1 give HR
                        ' = 0.5.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.HR = x.L1 / x.L0
                        ' M is the log of ConstantKeyValue(8) divided by the hazard, so doubling a
                        ' hazard halves its M.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L0
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L1
                        ' S is exp(-L), the survival at one time unit under a constant hazard L,
                        ' e.g. L0 = 0.2 gives about 0.819.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.S0 = Math.Exp(-x.L0)
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.S1 = Math.Exp(-x.L1)
                    Case 1
                        x.L0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.HR = db0(ConstantTable2.ConstantHashValue(6), t)
                        ' L1 comes from the supplied ratio, e.g. L0 = 0.2 and HR = 1.5 give L1 =
                        ' 0.3.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.HR > ConstantTable2.ConstantKeyValue(5) Then x.L1 = x.L0 * x.HR
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L0
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L1
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.S0 = Math.Exp(-x.L0)
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.S1 = Math.Exp(-x.L1)
                    Case 2
                        ' Here the inputs are M0 and M1, and the hazards are recovered by
                        ' inverting the same log-over-hazard relation used in cases 0 and 1.
                        x.M0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.M1 = db0(ConstantTable2.ConstantHashValue(6), t)
                        If x.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim mstmp As Double = x.M0
                            If mstmp > ConstantTable2.ConstantKeyValue(5) Then x.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / mstmp
                        End If
                        If x.M1 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim mstmp As Double = x.M1
                            If mstmp > ConstantTable2.ConstantKeyValue(5) Then x.L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / mstmp
                        End If
                        ' HR and S can only be filled once both hazards were recovered above.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.HR = x.L1 / x.L0
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.S0 = Math.Exp(-x.L0)
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.S1 = Math.Exp(-x.L1)
                    Case 3
                        ' Median plus ratio: L0 comes from M0, L1 from L0 times HR, and M1 is then
                        ' recomputed from L1.
                        x.M0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.HR = db0(ConstantTable2.ConstantHashValue(6), t)
                        If x.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim mstmp As Double = x.M0
                            If mstmp > ConstantTable2.ConstantKeyValue(5) Then x.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / mstmp
                        End If
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.HR > ConstantTable2.ConstantKeyValue(5) Then x.L1 = x.L0 * x.HR
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L1
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.S0 = Math.Exp(-x.L0)
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.S1 = Math.Exp(-x.L1)
                    Case 4
                        ' Survival inputs are taken as measured at time T0. If T0 does not pass
                        ' the threshold, no hazard is derived and HR, M0 and M1 stay at the marker
                        ' value.
                        x.S0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.S1 = db0(ConstantTable2.ConstantHashValue(6), t)
                        If x.S0 > ConstantTable2.ConstantKeyValue(5) And x.S1 > ConstantTable2.ConstantKeyValue(5) And x.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim tstmp As Double = ConstantTable2.ConstantKeyValue(5)
                            If x.T0 > ConstantTable2.ConstantKeyValue(5) Then tstmp = x.T0
                            If tstmp > ConstantTable2.ConstantKeyValue(5) Then
                                ' Inverts S = exp(-L * T0), e.g. S0 = 0.5 at T0 = 2 gives L0 = ln
                                ' 2 / 2, about 0.347.
                                x.L0 = -Math.Log(x.S0) / tstmp
                                x.L1 = -Math.Log(x.S1) / tstmp
                                If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.L1 > ConstantTable2.ConstantKeyValue(5) Then
                                    x.HR = x.L1 / x.L0
                                Else
                                    x.HR = ConstantTable2.ConstantKeyValue(9)
                                End If
                            End If
                        End If
                        ' HR is recomputed here with the same guard, so it is also set when the
                        ' block above ran.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.HR = x.L1 / x.L0
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L0
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L1
                    Case 5
                        ' Survival plus ratio: only L0 is recovered from S0 and T0; L1 then
                        ' follows from HR, and S1 is the survival at T0 under L1.
                        x.S0 = db0(ConstantTable2.ConstantHashValue(24), t)
                        x.HR = db0(ConstantTable2.ConstantHashValue(6), t)
                        If x.S0 > ConstantTable2.ConstantKeyValue(5) And x.HR > ConstantTable2.ConstantKeyValue(5) And x.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim tstmp As Double = ConstantTable2.ConstantKeyValue(5)
                            If x.T0 > ConstantTable2.ConstantKeyValue(5) Then tstmp = x.T0
                            If tstmp > ConstantTable2.ConstantKeyValue(5) Then
                                x.L0 = -Math.Log(x.S0) / tstmp
                            End If
                        End If
                        ' If L0 was not recovered, it still holds the marker value from the reset
                        ' above, and this guard decides whether L1 is derived from it.
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) And x.HR > ConstantTable2.ConstantKeyValue(5) Then x.L1 = x.L0 * x.HR
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) And x.T0 > ConstantTable2.ConstantKeyValue(5) Then x.S1 = Math.Exp(-x.L1 * x.T0)
                        If x.L0 > ConstantTable2.ConstantKeyValue(5) Then x.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L0
                        If x.L1 > ConstantTable2.ConstantKeyValue(5) Then x.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / x.L1
                End Select

                ' The derived values go back into column t of db0, so the caller's table shows
                ' what was filled in.
                db0(ConstantTable2.ConstantHashValue(3), t) = x.HR
                db0(ConstantTable2.ConstantHashValue(120), t) = x.L0
                db0(ConstantTable2.ConstantHashValue(31), t) = x.M0
                db0(ConstantTable2.ConstantHashValue(18), t) = x.S0
                db0(ConstantTable2.ConstantHashValue(4), t) = x.L1
                db0(ConstantTable2.ConstantHashValue(48), t) = x.M1
                db0(ConstantTable2.ConstantHashValue(67), t) = x.S1
                ' WinPep2 never sets ET, so this stores whatever event total the last WinPepSq run
                ' left in x.
                db0(ConstantTable2.ConstantHashValue(121), t) = x.ET
        End Select

        ' Old1 and Old2 are reset to the marker value so that no earlier scenario's values carry
        ' over.
        x.Old1 = ConstantTable2.ConstantKeyValue(9)
        x.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Evaluates one design in place: from L0, L1, Ta, Tf, W, N1, N2, HR and Alpha it sets P0, P1,
    ''' E1, E2, ET, N and PowerTrial. The search routines call it on each trial size.
    ''' </summary>
    Private Sub WinPepSq(ByRef x As PowerTypes.LogRank2GdType)
        Dim zAlpha, lost1, lost2, dn1, dn2, events2, logHR, total, frac1, frac2, zValue As Double

        ' Both hazards must pass the threshold, because they appear as divisors and in exponents
        ' below; otherwise power is set to ConstantKeyValue(5).
        If x.L1 > ConstantTable2.ConstantKeyValue(5) And x.L0 > ConstantTable2.ConstantKeyValue(5) Then
            Dim sides As Double = ConstantTable2.ConstantKeyValue(0)
            ' AltHypo matching ConstantHashValue(12) divides Alpha by ConstantKeyValue(8) instead
            ' of ConstantKeyValue(0) before taking the normal quantile.
            If x.AltHypo = ConstantTable2.ConstantHashValue(12) Then
                sides = ConstantTable2.ConstantKeyValue(8)
            End If
            Dim events1 As Double
            Dim alphaTail As Double = ConstantTable2.ConstantKeyValue(0) - x.Alpha / sides

            zAlpha = ApproximationMath.StandardNormalQuantile(alphaTail)

            ' P is the chance a subject has an event when entry is spread evenly over Ta,
            ' follow-up lasts Tf after accrual ends, and the hazard is constant. For L = 0.1, Ta =
            ' 2 and Tf = 3, (exp(-0.3) - exp(-0.5)) / 0.2 is about 0.672, so P1 is about 0.328.
            x.P1 = Math.Exp(-x.L1 * x.Tf) - Math.Exp(-x.L1 * (x.Ta + x.Tf))
            x.P1 = ConstantTable2.ConstantKeyValue(0) - x.P1 / (x.L1 * x.Ta)
            x.P0 = Math.Exp(-x.L0 * x.Tf) - Math.Exp(-x.L0 * (x.Ta + x.Tf))
            x.P0 = ConstantTable2.ConstantKeyValue(0) - x.P0 / (x.L0 * x.Ta)

            ' W is applied as a fraction lost from each group, e.g. N1 = 100 and W = 0.1 leave dn1
            ' = 90.
            lost1 = x.N1 * x.W
            lost2 = x.N2 * x.W
            dn1 = x.N1 - lost1
            dn2 = x.N2 - lost2
            ' The effective size is clamped up to the ConstantKeyValue(0) floor. The following
            ' check runs after the clamp and overrides it when the group size itself equals
            ' ConstantKeyValue(5).
            If dn1 < ConstantTable2.ConstantKeyValue(0) Then
                dn1 = ConstantTable2.ConstantKeyValue(0)
            End If
            If x.N1 = ConstantTable2.ConstantKeyValue(5) Then
                dn1 = ConstantTable2.ConstantKeyValue(5)
            End If
            If dn2 < ConstantTable2.ConstantKeyValue(0) Then
                dn2 = ConstantTable2.ConstantKeyValue(0)
            End If
            If x.N2 = ConstantTable2.ConstantKeyValue(5) Then
                dn2 = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Expected events per group are the retained subjects times that group's event
            ' probability. Group 1 pairs with P1 from L1, and group 2 pairs with P0 from L0.
            events1 = dn1 * x.P1
            events2 = dn2 * x.P0

            x.N = x.N1 + x.N2
            x.E1 = events1
            x.E2 = events2
            x.ET = events1 + events2

            ' frac1 and frac2 are each group's share of retained subjects, e.g. dn1 = 90 and dn2 =
            ' 180 give 1/3 and 2/3.
            logHR = Math.Log(x.HR)
            total = dn1 + dn2
            frac1 = dn1 / total
            frac2 = dn2 / total

            ' Compute power
            zValue = Math.Sqrt(Math.Abs((events1 + events2) * frac1 * frac2 * logHR ^ ConstantTable2.ConstantKeyValue(8))) - zAlpha
            ' Power is the normal CDF of the square root of events times both shares times logHR
            ' to the ConstantKeyValue(8) power, minus zAlpha. Abs keeps the root's argument
            ' non-negative.
            x.PowerTrial = ApproximationMath.StandardNormalCdf(zValue)
        Else
            ' Without usable hazards there is no power to compute, so PowerTrial takes
            ' ConstantKeyValue(5).
            x.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Finds the smallest N1 whose PowerTrial reaches x.Power. N2 follows from allocation under the
    ''' UseR rule, so only N1 is searched. All trial evaluations run on a deep copy, so x changes
    ''' only at the end.
    ''' </summary>
    Private Sub WinPepSs(ByVal allocation As Double, ByRef x As PowerTypes.LogRank2GdType)
        Dim lowPower, lastN1, lastN2 As Double
        Dim cty, cty2 As Integer
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim highN As Double = ConstantTable2.ConstantKeyValue(19)
        Dim SavedX As PowerTypes.LogRank2GdType
        Dim OkNorm As Integer
        Dim OldPower1 As Double

        ' The deep copy lets WinPepSq overwrite N, events and PowerTrial on each trial without
        ' disturbing x.
        SavedX = CType(WindowHelpers.DeepCopy(x), PowerTypes.LogRank2GdType)
        OkNorm = ConstantTable2.ConstantHashValue(0)
        ' OldPower1 holds the previous trial's power; a repeat means larger sizes no longer change
        ' the result.
        OldPower1 = ConstantTable2.ConstantKeyValue(27)

        ' Enlarge N1 until the trial power reaches the desired power
        For iter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            SavedX.N1 = highN
            cty = SavedX.UseR
            ' N2 is rebuilt from each trial N1. In case 0 allocation is the fixed N2 itself, in
            ' case 1 it is a ratio, and in case 2 it is a share scaled by ConstantKeyValue(10),
            ' e.g. N1 = 40 with ratio 1.5 gives N2 = 60.
            Select Case cty
                Case 0
                    SavedX.N2 = allocation
                Case 1
                    SavedX.N2 = SavedX.N1 * allocation
                Case 2
                    SavedX.N2 = SavedX.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
            End Select
            SavedX.N2 = Math.Ceiling(SavedX.N2)
            WinPepSq(SavedX)
            ' Power that did not change since the last trial means growth cannot help, so the
            ' search stops with no solution.
            If OldPower1 = SavedX.PowerTrial Then
                OkNorm = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If
            OldPower1 = SavedX.PowerTrial
            ' The first N1 reaching the target becomes the upper bracket, and the previous N1
            ' remains the lower one.
            If SavedX.PowerTrial >= x.Power Then
                highN = SavedX.N1
                OkNorm = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            ' highN grows by ConstantKeyValue(20) per round while lowN trails one step behind, so
            ' the target ends up between them.
            highN *= ConstantTable2.ConstantKeyValue(20)
            lowN = SavedX.N1
            ' Once the lower bracket passes GlobalState.MaxSampleSize, the search ends with OkNorm
            ' still unset, which is treated as no solution.
            If lowN > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next

        If OkNorm = ConstantTable2.ConstantHashValue(1) Then
            ' Binary search between the last N1 that was too small and the first that was large enough
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            lowPower = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(27)
            lastN2 = ConstantTable2.ConstantKeyValue(28)
            For I As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Each round tests the rounded-up point ConstantKeyValue(8) of the way into the
                ' sum of the brackets, keeping whole subjects, and replaces whichever bracket
                ' matches the outcome.
                SavedX.N1 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
                SavedX.N1 = Math.Ceiling(SavedX.N1)
                cty2 = SavedX.UseR
                Select Case cty2
                    Case 0
                        SavedX.N2 = allocation
                    Case 1
                        SavedX.N2 = SavedX.N1 * allocation
                    Case 2
                        SavedX.N2 = SavedX.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
                End Select
                SavedX.N2 = Math.Ceiling(SavedX.N2)
                SavedX.N = SavedX.N1 + SavedX.N2
                ' When rounding gives the same N1 and N2 as last round, no new size can be tested,
                ' so the loop stops.
                If SavedX.N1 = lastN1 And SavedX.N2 = lastN2 Then
                    Exit For
                End If
                WinPepSq(SavedX)
                If SavedX.PowerTrial >= x.Power Then
                    highN = SavedX.N1
                    highPower = SavedX.PowerTrial
                Else
                    lowN = SavedX.N1
                    lowPower = SavedX.PowerTrial
                End If
                ' The loop also stops once the power gap between the brackets drops below
                ' ConstantKeyValue(29).
                If highPower - lowPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                lastN1 = SavedX.N1
                lastN2 = SavedX.N2
            Next
            ' highN always holds an N1 that reached the target, so the final evaluation on x uses
            ' it and fills x's events, N and PowerTrial.
            x.N1 = highN
            Select Case x.UseR
                Case 0
                    x.N2 = allocation
                Case 1
                    x.N2 = x.N1 * allocation
                Case 2
                    x.N2 = x.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
            End Select
            x.N2 = Math.Ceiling(x.N2)
            WinPepSq(x)
        Else ' Give up searching for a solution
            ' Without a solution the results are set to the marker value. In case 0 N2 is kept
            ' because it was a fixed input.
            x.N1 = ConstantTable2.ConstantKeyValue(9)
            x.N = ConstantTable2.ConstantKeyValue(9)
            x.Alpha = ConstantTable2.ConstantKeyValue(9)
            x.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            x.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case x.UseR
                Case 0
                Case 1
                    x.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2
                    x.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If

        ' BetaTrial is the complement of the achieved power unless Power itself holds the marker
        ' value.
        If x.Power = ConstantTable2.ConstantKeyValue(9) Then
            x.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            x.BetaTrial = ConstantTable2.ConstantKeyValue(0) - x.PowerTrial
        End If
    End Sub

    ''' <summary>
    ''' Mirror of WinPepSs that holds N1 fixed and searches N2 directly by the same growth, then
    ''' bisection, and the same stopping rules.
    ''' </summary>
    Private Sub WinPepTb(ByRef x As PowerTypes.LogRank2GdType)
        Dim highN, lowPower, lastN1, lastN2 As Double
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim SavedX As PowerTypes.LogRank2GdType
        Dim OkNorm As Integer
        Dim OldPower1 As Double

        highN = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set before the deep copy so both records treat N1 and N2 as given directly.
        x.UseR = ConstantTable2.ConstantHashValue(0)

        SavedX = CType(WindowHelpers.DeepCopy(x), PowerTypes.LogRank2GdType)
        OkNorm = ConstantTable2.ConstantHashValue(0)
        OldPower1 = ConstantTable2.ConstantKeyValue(27)

        ' Enlarge N2 until the trial power reaches the desired power
        For iter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ' Only N2 changes per trial; N1 keeps the value loaded into x, e.g. N1 = 50 and highN
            ' = 80 are evaluated as 50 and 80.
            SavedX.N2 = highN
            WinPepSq(SavedX)
            If OldPower1 = SavedX.PowerTrial Then
                OkNorm = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If
            OldPower1 = SavedX.PowerTrial
            If SavedX.PowerTrial >= x.Power Then
                highN = SavedX.N2
                OkNorm = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            ' Same growth step as the N1 search: highN scales by ConstantKeyValue(20) and lowN
            ' keeps the last size that fell short.
            highN *= ConstantTable2.ConstantKeyValue(20)
            lowN = SavedX.N2
            If lowN > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next

        If OkNorm = ConstantTable2.ConstantHashValue(1) Then
            ' Binary search between the last N2 that was too small and the first that was large enough
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            lowPower = ConstantTable2.ConstantKeyValue(27)
            lastN1 = ConstantTable2.ConstantKeyValue(27)
            lastN2 = ConstantTable2.ConstantKeyValue(28)
            For I As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                SavedX.N2 = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
                SavedX.N2 = Math.Ceiling(SavedX.N2)
                ' N1 never changes here, so this check stops the loop once the rounded N2 repeats.
                If SavedX.N1 = lastN1 And SavedX.N2 = lastN2 Then
                    Exit For
                End If
                WinPepSq(SavedX)
                If SavedX.PowerTrial >= x.Power Then
                    highN = SavedX.N2
                    highPower = SavedX.PowerTrial
                Else
                    lowN = SavedX.N2
                    lowPower = SavedX.PowerTrial
                End If
                If highPower - lowPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                lastN1 = SavedX.N1
                lastN2 = SavedX.N2
            Next
            ' The final N2 is the smallest tested size known to reach the target, and WinPepSq
            ' fills x's remaining outputs from it.
            x.N2 = highN
            WinPepSq(x)
        Else ' Give up searching for a solution
            x.N2 = ConstantTable2.ConstantKeyValue(9)
            x.N = ConstantTable2.ConstantKeyValue(9)
            x.Alpha = ConstantTable2.ConstantKeyValue(9)
            x.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            x.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Same rule as the N1 search, with the branches swapped: complement of power unless Power
        ' holds the marker value.
        If x.Power <> ConstantTable2.ConstantKeyValue(9) Then
            x.BetaTrial = ConstantTable2.ConstantKeyValue(0) - x.PowerTrial
        Else
            x.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub
End Module
