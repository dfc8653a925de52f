''' <summary>
''' Expands per-set survival design inputs into per-group arrays on a shared MCcntlPropDetailType
''' record, then computes a normal-approximation power for each group against the first group. The
''' power for each comparison comes from the log hazard ratio, the event proportions and a cluster
''' design effect. CalculateGroupPowers and CalculateSingleGroupPower both spread set-level values
''' into flat group slots and apply a Bonferroni-style alpha adjustment. Each then loads a
''' CoxRegType record and passes it to CalculateCoxPower, which writes the design effect, expected
''' events and a clamped trial power back into that record. LoadInputColumn copies one column of an
''' input grid into the detail record, while FindMinimum and NextTrialValue are small helpers for a
''' minimum over groups and a tiered next trial value.
''' </summary>
Module RegressionPowerCalc
#Region "Log-Rank Power"
    ''' <summary>
    ''' Fills the group arrays, then runs CalculateCoxPower once for each group from index
    ''' ConstantHashValue(2) through NumGroups, comparing it with the group at ConstantHashValue(1).
    ''' PowerSolveCode and ClusterSolveCode are compared with ErrAns.SolveFor to decide which inputs
    ''' are overridden before each power call.
    ''' </summary>
    Private Sub CalculateGroupPowers(ByRef ErrAns As PowerTypes.MCcntlPropType, ByRef DataRec As PowerTypes.MCcntlPropDetailType, ByRef PowerSolveCode As Integer, ByRef ClusterSolveCode As Integer)
        Dim G, u, NSets, Sets, NG, j, Grp As Integer
        Dim NiArg As Integer
        Dim SolveForHold As Integer
        Dim HldCoxRec As PowerTypes.CoxRegType
        Dim ProcLogRankPowerSetsLab() As String

        ' NBase is taken from KBase before the Ni distribution is computed, and the loop below
        ' reads DataRec.Ni right after that call.
        DataRec.NBase = DataRec.KBase
        NiArg = ConstantTable2.ConstantHashValue(15)
        ButtonSetLoader.ComputeNiDistribution(NiArg, DataRec)

        ' Ki mirrors Ni per group and KTot accumulates their sum, starting from
        ' ConstantKeyValue(5); ReDim discards any previous Ki contents.
        DataRec.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim DataRec.Ki(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For NG = ConstantTable2.ConstantHashValue(1) To DataRec.NumGroups Step ConstantTable2.ConstantHashValue(1)
            DataRec.Ki(NG) = DataRec.Ni(NG)
            DataRec.KTot += DataRec.Ki(NG)
        Next NG

        ' Label lookup keyed by set position: u counts the sets visited, so each set takes the
        ' label at slot u + ConstantHashValue(1). Slots not assigned here stay Nothing.
        ReDim ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(31) - 1)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(0)) = ""
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(167433)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(167541)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(165966)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(165952)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(166136)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(166138)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(166267)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(163962)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(163958)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(163944)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(163950)

        ' G is a flat group counter across all sets. For example, a set with NGroups 2 followed by
        ' one with NGroups 1 fills three consecutive G slots, and the first two share their set's
        ' values. Each array below is re-created by ReDim without Preserve, so values from an
        ' earlier call are lost.
        G = ConstantTable2.ConstantHashValue(0)
        ReDim DataRec.P(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Mi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Ei(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.DEi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.NSi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Gcnt(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.SetLab(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Pevi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.HRi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        u = -1
        ' The NSi slot at ConstantHashValue(0) holds the running total of cluster size times
        ' cluster count over all groups.
        DataRec.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        NSets = DataRec.MaxSets

        ' Sets runs from ConstantHashValue(15) to MaxSets; NGroups, PSet, MSet and PevSet are all
        ' indexed by this set number, so they must reach at least MaxSets.
        For Sets = ConstantTable2.ConstantHashValue(15) To NSets Step ConstantTable2.ConstantHashValue(1)
            u = u + ConstantTable2.ConstantHashValue(1)
            ' A set counts toward MultipleTreatmentSets when it holds more than
            ' ConstantHashValue(1) groups; the counter is only incremented here, never reset, so
            ' repeated calls keep adding to it.
            If DataRec.NGroups(Sets) > ConstantTable2.ConstantHashValue(1) Then
                DataRec.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For j = ConstantTable2.ConstantHashValue(1) To DataRec.NGroups(Sets) Step ConstantTable2.ConstantHashValue(1)
                G = G + ConstantTable2.ConstantHashValue(1)
                DataRec.P(G) = DataRec.PSet(Sets)
                DataRec.Mi(G) = DataRec.MSet(Sets)
                ' ConstantKeyValue(49) marks a set-level entry that is replaced by the overall
                ' default, DataRec.M here and DataRec.Pev below.
                If DataRec.Mi(G) = ConstantTable2.ConstantKeyValue(49) Then
                    DataRec.Mi(G) = DataRec.M
                End If
                DataRec.Pevi(G) = DataRec.PevSet(Sets)
                If DataRec.Pevi(G) = ConstantTable2.ConstantKeyValue(49) Then
                    DataRec.Pevi(G) = DataRec.Pev
                End If
                ' The set's P value doubles as the group's hazard ratio and is later passed to
                ' CalculateCoxPower as HR1.
                DataRec.HRi(G) = DataRec.P(G)
                ' Subjects per group are cluster size Mi times cluster count Ki; for example, Mi 4
                ' and Ki 10 give NSi 40, and 40 is also added to the total slot.
                DataRec.NSi(G) = DataRec.Mi(G) * DataRec.Ki(G)
                DataRec.NSi(ConstantTable2.ConstantHashValue(0)) += DataRec.NSi(G)
                DataRec.SetLab(G) = ProcLogRankPowerSetsLab(u + ConstantTable2.ConstantHashValue(1))
                ' Groups in a multi-group set get the loop counter j appended to their shared
                ' label so they can be told apart.
                If DataRec.NGroups(Sets) > ConstantTable2.ConstantHashValue(1) Then
                    DataRec.SetLab(G) &= j.ToString
                End If
                DataRec.Gcnt(G) = DataRec.NGroups(Sets)
            Next j
        Next Sets

        ' One power result per group; the loop below writes only the slots from
        ' ConstantHashValue(2) upward.
        ReDim DataRec.PowerCalc(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' Option 0 keeps alpha, option 1 divides it by NumGroups less ConstantHashValue(1), and
        ' option 2 divides it by the given BonferroniValue, e.g. 0.05 / 4 = 0.0125. Any other
        ' option leaves ErrAns.AdjAlpha as it was, and that value is still copied to DataRec.
        Select Case ErrAns.BonferroniOption
            Case 0
                ErrAns.AdjAlpha = DataRec.Alpha
            Case 1
                ErrAns.AdjAlpha = DataRec.Alpha / (DataRec.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                ErrAns.AdjAlpha = DataRec.Alpha / ErrAns.BonferroniValue
        End Select
        DataRec.AdjAlpha = ErrAns.AdjAlpha

        ' HldCoxRec is reused across passes; the input fields set below are reassigned on each
        ' pass before CalculateCoxPower reads them.
        For Grp = ConstantTable2.ConstantHashValue(2) To DataRec.NumGroups Step ConstantTable2.ConstantHashValue(1)

            HldCoxRec.AltHypo = ErrAns.AltHypo

            ' Beta is taken as ConstantKeyValue(0) minus Power, except that a Power equal to
            ' ConstantKeyValue(9) is passed through unchanged to Beta.
            HldCoxRec.Power = DataRec.Power
            If HldCoxRec.Power = ConstantTable2.ConstantKeyValue(9) Then
                HldCoxRec.Beta = ConstantTable2.ConstantKeyValue(9)
            Else
                HldCoxRec.Beta = ConstantTable2.ConstantKeyValue(0) - HldCoxRec.Power
            End If
            HldCoxRec.Alpha = DataRec.AdjAlpha

            ' The first group is always the reference side (K1, M1, Pev1), and the current group
            ' Grp is the comparison side.
            HldCoxRec.K1 = DataRec.Ki(ConstantTable2.ConstantHashValue(1))
            HldCoxRec.K2 = DataRec.Ki(Grp)
            HldCoxRec.M1 = DataRec.Mi(ConstantTable2.ConstantHashValue(1))
            HldCoxRec.M2 = DataRec.Mi(Grp)
            ' CalculateCoxPower reads KK2, MM2, N1, N2 and N, which this method passes to
            ' SumOfCeilingProducts and assigns nowhere else, so this call has to stay before the
            ' power computation.
            Call SurvivalPowerCalc.SumOfCeilingProducts(HldCoxRec.K1, HldCoxRec.K2, HldCoxRec.KK2, HldCoxRec.K, HldCoxRec.M1, HldCoxRec.M2, HldCoxRec.MM2, HldCoxRec.N1, HldCoxRec.N2, HldCoxRec.N)
            HldCoxRec.COV = DataRec.COV
            HldCoxRec.Pev1 = DataRec.Pevi(ConstantTable2.ConstantHashValue(1))
            HldCoxRec.Pev2 = DataRec.Pevi(Grp)
            HldCoxRec.HR1 = DataRec.P(Grp)
            HldCoxRec.Rho = DataRec.ICC

            ' When solving for clusters, K1 is replaced after SumOfCeilingProducts has already
            ' run. As a result, N1 and N keep the values built from the original K1, while M_Bar
            ' and K in CalculateCoxPower use the replaced one. When solving for power, Power and
            ' Beta are both set to ConstantKeyValue(11) before the call.
            SolveForHold = ErrAns.SolveFor
            If SolveForHold <> PowerSolveCode Then
                If SolveForHold = ClusterSolveCode Then
                    HldCoxRec.K1 = ConstantTable2.ConstantKeyValue(80)
                End If
            Else
                HldCoxRec.Power = ConstantTable2.ConstantKeyValue(11)
                HldCoxRec.Beta = ConstantTable2.ConstantKeyValue(11)
            End If

            CalculateCoxPower(HldCoxRec)
            ' The reference group's design-effect slot is reset to ConstantKeyValue(9) on every
            ' pass, and its events slot is overwritten on each pass with the latest comparison's
            ' Events1.
            DataRec.DEi(Grp) = HldCoxRec.DE
            DataRec.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)
            DataRec.Ei(ConstantTable2.ConstantHashValue(1)) = HldCoxRec.Events1
            DataRec.Ei(Grp) = HldCoxRec.Events2
            ' The events total is seeded with the reference events on the first comparison group,
            ' then each group's events are added; e.g. reference 30 with groups 25 and 20 gives 30
            ' + 25 + 20 = 75.
            If Grp = ConstantTable2.ConstantHashValue(2) Then
                DataRec.Ei(ConstantTable2.ConstantHashValue(0)) = DataRec.Ei(ConstantTable2.ConstantHashValue(1))
            End If
            DataRec.Ei(ConstantTable2.ConstantHashValue(0)) += DataRec.Ei(Grp)

            DataRec.PowerCalc(Grp) = HldCoxRec.PowerTrial
        Next Grp
    End Sub

    ''' <summary>
    ''' Copies column Sets of InputValues into DataPoint, with the row index choosing the parameter;
    ''' rows ConstantHashValue(15) through MaxSets supply the per-set P values. ConfSetValue, Ctr,
    ''' SampleSize and Power are only reset here, not read.
    ''' </summary>
    Private Sub LoadInputColumn(ByRef ConfSetValue As Integer, ByRef Ctr As Integer, ByRef Sets As Integer, ByRef SampleSize As Double, ByRef Power As Double, ByRef DataPoint As PowerTypes.MCcntlPropDetailType, ByRef InputValues As Double(,))
        Dim NPts, Index As Integer

        ConfSetValue = ConstantTable2.ConstantHashValue(0)
        Ctr = ConstantTable2.ConstantHashValue(0)
        SampleSize = ConstantTable2.ConstantKeyValue(9)
        Power = ConstantTable2.ConstantKeyValue(9)
        DataPoint.Power = InputValues(ConstantTable2.ConstantHashValue(1), Sets)
        DataPoint.Alpha = InputValues(ConstantTable2.ConstantHashValue(2), Sets)
        ' KTot and N come from the same input row, and NBase mirrors KBase, matching the NBase =
        ' KBase step in CalculateGroupPowers.
        DataPoint.KTot = InputValues(ConstantTable2.ConstantHashValue(12), Sets)
        DataPoint.N = InputValues(ConstantTable2.ConstantHashValue(12), Sets)
        DataPoint.KBase = InputValues(ConstantTable2.ConstantHashValue(7), Sets)
        DataPoint.NBase = DataPoint.KBase
        ' PSet is re-created before it is filled, so MaxSets must already be set on DataPoint.
        ReDim DataPoint.PSet(DataPoint.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        NPts = DataPoint.MaxSets
        For Index = ConstantTable2.ConstantHashValue(15) To NPts Step ConstantTable2.ConstantHashValue(1)
            DataPoint.PSet(Index) = InputValues(Index, Sets)
        Next Index
        DataPoint.M = InputValues(ConstantTable2.ConstantHashValue(26), Sets)
        DataPoint.ICC = InputValues(ConstantTable2.ConstantHashValue(121), Sets)
        DataPoint.COV = InputValues(ConstantTable2.ConstantHashValue(68), Sets)
        DataPoint.Pev = InputValues(ConstantTable2.ConstantHashValue(64), Sets)
    End Sub

    ''' <summary>
    ''' Turns one comparison's inputs into a design effect, expected events per arm and a clamped
    ''' normal-approximation power; every path, including the early exit, writes both PowerTrial and
    ''' BetaTrial.
    ''' </summary>
    Private Sub CalculateCoxPower(ByRef HoldCox As PowerTypes.CoxRegType)

        Dim P_Bar, D1, Delta_, ABS_Delta_, Beta_, M_Bar, PowerArg, AlphaArg As Double
        Dim AltHypo As Integer

        ' P_Bar is the reference arm's share of subjects, e.g. N1 60 of N 100 gives 0.6; D1 is its
        ' complement against ConstantKeyValue(0).
        P_Bar = HoldCox.N1 / HoldCox.N
        D1 = ConstantTable2.ConstantKeyValue(0) - P_Bar
        HoldCox.Deviation1 = HoldCox.Pev1
        HoldCox.Deviation2 = HoldCox.Pev2
        ' The pooled event proportion weights each arm's Pev by its subject share; Delta_ below
        ' repeats the same weighted value for use in the power term.
        HoldCox.Deviation = P_Bar * HoldCox.Deviation1 + D1 * HoldCox.Deviation2
        Beta_ = ConstantTable2.ConstantKeyValue(5)
        Delta_ = P_Bar * HoldCox.Deviation1 + D1 * HoldCox.Deviation2
        ' The log hazard ratio is taken only when HR1 exceeds ConstantKeyValue(5); otherwise Beta_
        ' is set to ConstantKeyValue(0), and that value decides the one-sided branches below.
        If HoldCox.HR1 > ConstantTable2.ConstantKeyValue(5) Then
            Beta_ = Math.Log(HoldCox.HR1)
        Else
            Beta_ = ConstantTable2.ConstantKeyValue(0)
        End If

        ' M_Bar is the mean cluster size weighted by cluster count; e.g. K1 10, M1 5, KK2 20 and
        ' MM2 8 give (50 + 160) / 30 = 7. K is then overwritten with K1 + KK2.
        M_Bar = (HoldCox.K1 * HoldCox.M1 + HoldCox.KK2 * HoldCox.MM2) / (HoldCox.K1 + HoldCox.KK2)
        HoldCox.K = HoldCox.K1 + HoldCox.KK2
        ' The design effect grows with Rho and with the mean cluster size inflated by the squared
        ' coefficient of variation; with Rho equal to zero, DE reduces to ConstantKeyValue(0).
        HoldCox.DE = ConstantTable2.ConstantKeyValue(0) + ((HoldCox.COV * HoldCox.COV + ConstantTable2.ConstantKeyValue(0)) * M_Bar - ConstantTable2.ConstantKeyValue(0)) * HoldCox.Rho
        ' Expected events per arm are event proportion times subjects times DE; e.g. Pev1 0.3, N1
        ' 60 and DE 1.5 give 27.
        HoldCox.Events1 = HoldCox.Deviation1 * HoldCox.N1 * HoldCox.DE
        HoldCox.Events2 = HoldCox.Deviation2 * HoldCox.N2 * HoldCox.DE
        HoldCox.Events = HoldCox.Events1 + HoldCox.Events2
        ' The noncentrality is the square root of Beta_ squared times P_Bar, D1, the pooled
        ' proportion and N, all divided by DE; Math.Abs keeps the root defined if the product
        ' turns negative.
        ABS_Delta_ = Math.Sqrt(Math.Abs(Beta_ * Beta_ * P_Bar * D1 * Delta_ * HoldCox.N / HoldCox.DE))

        ' Written as Not (>=) so that a NaN noncentrality also takes this early exit with the
        ' fallback power.
        If Not (ABS_Delta_ >= ConstantTable2.ConstantKeyValue(5)) Then
            HoldCox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            HoldCox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Return
        End If

        ' AltHypo ConstantHashValue(1) computes power only when Beta_ is above
        ' ConstantKeyValue(5), and ConstantHashValue(2) only when it is below. Any other code is
        ' two-sided and divides Alpha by ConstantKeyValue(8) inside the quantile argument. In each
        ' computing branch, power is the normal CDF of the noncentrality minus the critical z.
        AltHypo = HoldCox.AltHypo
        If AltHypo = ConstantTable2.ConstantHashValue(1) Then
            If Beta_ > ConstantTable2.ConstantKeyValue(5) Then
                AlphaArg = ConstantTable2.ConstantKeyValue(0) - HoldCox.Alpha
                HoldCox.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaArg)
                PowerArg = ABS_Delta_ - HoldCox.ZAlpha
                HoldCox.PowerTrial = ApproximationMath.StandardNormalCdf(PowerArg)
            Else
                HoldCox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
        ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
            If Beta_ < ConstantTable2.ConstantKeyValue(5) Then
                AlphaArg = ConstantTable2.ConstantKeyValue(0) - HoldCox.Alpha
                HoldCox.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaArg)
                PowerArg = ABS_Delta_ - HoldCox.ZAlpha
                HoldCox.PowerTrial = ApproximationMath.StandardNormalCdf(PowerArg)
            Else
                HoldCox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
        Else
            AlphaArg = ConstantTable2.ConstantKeyValue(0) - HoldCox.Alpha / ConstantTable2.ConstantKeyValue(8)
            HoldCox.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaArg)
            PowerArg = ABS_Delta_ - HoldCox.ZAlpha
            HoldCox.PowerTrial = ApproximationMath.StandardNormalCdf(PowerArg)
        End If

        ' Clamps PowerTrial into the range from ConstantKeyValue(5) to ConstantKeyValue(0) before
        ' BetaTrial is derived from it.
        If HoldCox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            HoldCox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If HoldCox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            HoldCox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        HoldCox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - HoldCox.PowerTrial
    End Sub

    ''' <summary>
    ''' Repeats the group expansion and alpha adjustment of CalculateGroupPowers but runs the Cox
    ''' power only for the single group Grp against the first group. Ei and PowerCalc are not
    ''' re-created here, so they keep their existing size and other entries. The Ni distribution is
    ''' not recomputed either, so DataRec.Ni must already be filled.
    ''' </summary>
    Private Sub CalculateSingleGroupPower(ByRef Grp As Integer, ByRef ErrAns As PowerTypes.MCcntlPropType, ByRef DataRec As PowerTypes.MCcntlPropDetailType)

        Dim ProcLogRankPowerSetsLab() As String
        Dim G, j, u, NG, NSets, Sets As Integer

        Dim HldCox As PowerTypes.CoxRegType

        DataRec.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim DataRec.Ki(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For NG = ConstantTable2.ConstantHashValue(1) To DataRec.NumGroups Step ConstantTable2.ConstantHashValue(1)
            DataRec.Ki(NG) = DataRec.Ni(NG)
            DataRec.KTot += DataRec.Ki(NG)
        Next NG

        ReDim ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(31) - 1)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(0)) = ""
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(164013)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(164093)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(164073)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(164047)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(164033)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(164150)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(164143)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(164379)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(164381)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(164383)
        ProcLogRankPowerSetsLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(164369)

        G = ConstantTable2.ConstantHashValue(0)
        ReDim DataRec.P(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Mi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.DEi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.NSi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Gcnt(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.SetLab(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.Pevi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim DataRec.HRi(DataRec.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        u = -1
        DataRec.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        NSets = DataRec.MaxSets

        For Sets = ConstantTable2.ConstantHashValue(15) To NSets Step ConstantTable2.ConstantHashValue(1)
            u = u + ConstantTable2.ConstantHashValue(1)
            If DataRec.NGroups(Sets) > ConstantTable2.ConstantHashValue(1) Then
                DataRec.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For j = ConstantTable2.ConstantHashValue(1) To DataRec.NGroups(Sets) Step ConstantTable2.ConstantHashValue(1)
                G = G + ConstantTable2.ConstantHashValue(1)
                DataRec.P(G) = DataRec.PSet(Sets)
                DataRec.Mi(G) = DataRec.MSet(Sets)
                If DataRec.Mi(G) = ConstantTable2.ConstantKeyValue(49) Then
                    DataRec.Mi(G) = DataRec.M
                End If
                DataRec.Pevi(G) = DataRec.PevSet(Sets)
                If DataRec.Pevi(G) = ConstantTable2.ConstantKeyValue(49) Then
                    DataRec.Pevi(G) = DataRec.Pev
                End If
                DataRec.HRi(G) = DataRec.P(G)
                DataRec.NSi(G) = DataRec.Mi(G) * DataRec.Ki(G)
                DataRec.NSi(ConstantTable2.ConstantHashValue(0)) += DataRec.NSi(G)
                DataRec.SetLab(G) = ProcLogRankPowerSetsLab(u + ConstantTable2.ConstantHashValue(1))
                If DataRec.NGroups(Sets) > ConstantTable2.ConstantHashValue(1) Then
                    DataRec.SetLab(G) &= j.ToString
                End If
                DataRec.Gcnt(G) = DataRec.NGroups(Sets)
            Next j
        Next Sets

        Select Case ErrAns.BonferroniOption
            Case 0
                ErrAns.AdjAlpha = DataRec.Alpha
            Case 1
                ErrAns.AdjAlpha = DataRec.Alpha / (DataRec.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                ErrAns.AdjAlpha = DataRec.Alpha / ErrAns.BonferroniValue
        End Select
        DataRec.AdjAlpha = ErrAns.AdjAlpha
        ' The solve-for overrides used in CalculateGroupPowers are not applied here, so Power,
        ' Beta and K1 reach CalculateCoxPower as loaded.
        HldCox.AltHypo = ErrAns.AltHypo
        HldCox.Alpha = DataRec.AdjAlpha
        HldCox.Power = DataRec.Power
        If HldCox.Power = ConstantTable2.ConstantKeyValue(9) Then
            HldCox.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            HldCox.Beta = ConstantTable2.ConstantKeyValue(0) - HldCox.Power
        End If
        HldCox.Rho = DataRec.ICC

        HldCox.K1 = DataRec.Ki(ConstantTable2.ConstantHashValue(1))
        HldCox.K2 = DataRec.Ki(Grp)
        HldCox.M1 = DataRec.Mi(ConstantTable2.ConstantHashValue(1))
        HldCox.M2 = DataRec.Mi(Grp)
        Call SurvivalPowerCalc.SumOfCeilingProducts(HldCox.K1, HldCox.K2, HldCox.KK2, HldCox.K, HldCox.M1, HldCox.M2, HldCox.MM2, HldCox.N1, HldCox.N2, HldCox.N)
        HldCox.COV = DataRec.COV
        HldCox.Pev1 = DataRec.Pevi(ConstantTable2.ConstantHashValue(1))
        HldCox.Pev2 = DataRec.Pevi(Grp)
        HldCox.HR1 = DataRec.P(Grp)
        HldCox.Rho = DataRec.ICC
        CalculateCoxPower(HldCox)
        DataRec.DEi(Grp) = HldCox.DE
        DataRec.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)
        DataRec.Ei(ConstantTable2.ConstantHashValue(1)) = HldCox.Events1
        DataRec.Ei(Grp) = HldCox.Events2
        ' The events total is seeded only when Grp equals ConstantHashValue(2); for any other Grp,
        ' the group's events are added onto whatever the total slot already holds.
        If Grp = ConstantTable2.ConstantHashValue(2) Then
            DataRec.Ei(ConstantTable2.ConstantHashValue(0)) = DataRec.Ei(ConstantTable2.ConstantHashValue(1))
        End If
        DataRec.Ei(ConstantTable2.ConstantHashValue(0)) += DataRec.Ei(Grp)
        DataRec.PowerCalc(Grp) = HldCox.PowerTrial

    End Sub

    ''' <summary>
    ''' Scans entries ConstantHashValue(2) through NumGroups, skipping the earlier slots, and keeps
    ''' the smallest. Because MinSets starts at ConstantKeyValue(0), it only moves when an entry is
    ''' below that starting value; e.g. entries 0.8, 0.6 and 0.9, all below it, give 0.6.
    ''' </summary>
    Private Sub FindMinimum(ByRef Sets As Double(), ByRef NumGroups As Integer, ByRef MinSets As Double)
        Dim Groups, i As Integer

        MinSets = ConstantTable2.ConstantKeyValue(0)
        Groups = NumGroups
        For i = ConstantTable2.ConstantHashValue(2) To Groups Step ConstantTable2.ConstantHashValue(1)
            If Sets(i) < MinSets Then
                MinSets = Sets(i)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Advances Grp as a call counter and picks the next trial Events value from the gap between HR
    ''' and Lower. When the incremented Grp equals ConstantHashValue(1), Events is set to the fixed
    ''' starting value ConstantKeyValue(19) and no gap is used.
    ''' </summary>
    Private Sub NextTrialValue(ByRef Grp As Integer, ByRef Lower As Double, ByRef HR As Double, ByRef Events As Double)
        Dim GrpHold As Integer
        Dim PartOfQuad As Double

        Grp = Grp + ConstantTable2.ConstantHashValue(1)
        GrpHold = Grp
        If GrpHold = ConstantTable2.ConstantHashValue(1) Then
            Events = ConstantTable2.ConstantKeyValue(19)
            Return
        End If

        ' A gap not above ConstantKeyValue(0) moves Lower up to HR and sets the gap to
        ' ConstantKeyValue(5), so the tiers below see that reset gap.
        PartOfQuad = HR - Lower
        If PartOfQuad <= ConstantTable2.ConstantKeyValue(0) Then
            Lower = HR
            PartOfQuad = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Tiers are tested in the order ConstantKeyValue(42), (44) and (46), each stepping a
        ' different fraction of the gap past Lower, and the first match returns. Fix truncates
        ' toward zero, e.g. Fix(12.7) is 12 and Fix(-3.5) is -3.
        If PartOfQuad > ConstantTable2.ConstantKeyValue(42) Then
            Events = Fix(Lower + PartOfQuad * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If PartOfQuad > ConstantTable2.ConstantKeyValue(44) Then
            Events = Fix(Lower + PartOfQuad * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If PartOfQuad > ConstantTable2.ConstantKeyValue(46) Then
            Events = Fix(Lower + PartOfQuad * ConstantTable2.ConstantKeyValue(47))
            Return
        End If
        ' When no tier applies, Events is the sum of Lower and HR divided by ConstantKeyValue(8),
        ' again truncated by Fix.
        Events = Fix((Lower + HR) / ConstantTable2.ConstantKeyValue(8))
    End Sub
#End Region

End Module
