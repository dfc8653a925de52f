' Expands per-set study inputs into per-group arrays and computes a power value for each group
' compared with a reference group. Power comes from a normal approximation on the log of a
' hazard-ratio input, scaled by a design effect built from COV, ICC and the group sizes.
' LoadSetParameters copies one ResultTable column into the shared MCcntlPropDetail record.
' CalculateSetPowers and CalculateGroupPower then fill group-level arrays from the set arrays and
' pass each comparison to CalculateCoxPower through a CoxRegType record. FindMinimum scans a value
' array, and NextHRGuess steps a guess between a lower and an upper bound.
Imports System.Math

Module SampleSizeCalculator8
    ''' <summary>
    ''' Reads column Col of ResultTable into MCcntlPropDetail, using ConstantTable2 hash entries as
    ''' row indices, so the table's row layout must match those entries. FirstIndex, LastIndex,
    ''' LowerLimit and UpperLimit are reset from the table. The only field it reads back from
    ''' MCcntlPropDetail is MaxSets.
    ''' </summary>
    Private Sub LoadSetParameters(ByRef FirstIndex As Integer, ByRef LastIndex As Integer, ByRef AltHypo As Integer, ByRef Col As Integer, ByRef LowerLimit As Double, ByRef UpperLimit As Double, ByRef MCcntlPropDetail As PowerTypes.MCcntlPropDetailType, ByRef ResultTable(,) As Double)
        Dim m As Integer

        FirstIndex = ConstantTable2.ConstantHashValue(0)
        LastIndex = ConstantTable2.ConstantHashValue(0)
        LowerLimit = ConstantTable2.ConstantKeyValue(9)
        UpperLimit = ConstantTable2.ConstantKeyValue(9)
        MCcntlPropDetail.AltHypo = AltHypo
        MCcntlPropDetail.Power = ResultTable(ConstantTable2.ConstantHashValue(1), Col)
        MCcntlPropDetail.Alpha = ResultTable(ConstantTable2.ConstantHashValue(2), Col)
        MCcntlPropDetail.KTot = ResultTable(ConstantTable2.ConstantHashValue(12), Col)
        ' KTot and N are loaded from the same ResultTable row, so they start out equal.
        MCcntlPropDetail.N = ResultTable(ConstantTable2.ConstantHashValue(12), Col)
        MCcntlPropDetail.KBase = ResultTable(ConstantTable2.ConstantHashValue(7), Col)
        ' NBase mirrors KBase here, and CalculateSetPowers repeats the same copy before it
        ' distributes group sizes.
        MCcntlPropDetail.NBase = MCcntlPropDetail.KBase
        ' ReDim discards any earlier PSet contents. Slots outside the loop range keep the zero
        ' default.
        ReDim MCcntlPropDetail.PSet(MCcntlPropDetail.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        ' Set values are read from ResultTable rows whose index equals the set index m, so those
        ' rows must hold one set each, up through MaxSets.
        For m = ConstantTable2.ConstantHashValue(15) To MCcntlPropDetail.MaxSets Step ConstantTable2.ConstantHashValue(1)
            MCcntlPropDetail.PSet(m) = ResultTable(m, Col)
        Next m
        ' M and Pev serve as fallbacks in the expansion loops whenever a set's MSet or PevSet
        ' entry holds the ConstantKeyValue(49) marker.
        MCcntlPropDetail.M = ResultTable(ConstantTable2.ConstantHashValue(26), Col)
        MCcntlPropDetail.Pev = ResultTable(ConstantTable2.ConstantHashValue(64), Col)
        MCcntlPropDetail.COV = ResultTable(ConstantTable2.ConstantHashValue(68), Col)
        MCcntlPropDetail.ICC = ResultTable(ConstantTable2.ConstantHashValue(121), Col)
        MCcntlPropDetail.HR0 = ResultTable(ConstantTable2.ConstantHashValue(65), Col)
    End Sub

    ''' <summary>
    ''' Recomputes group sizes and flattens every set into its groups. It then picks the adjusted
    ''' alpha and calls CalculateCoxPower for each group index from ConstantHashValue(2) up to
    ''' NumGroups. Each comparison is against the reference group at index ConstantHashValue(1). The
    ''' per-group arrays are re-created with ReDim, so their earlier contents are lost.
    ''' </summary>
    Private Sub CalculateSetPowers(ByRef MCcntlProp As PowerTypes.MCcntlPropType, ByRef MCcntlPropDetail As PowerTypes.MCcntlPropDetailType, ByRef AltHypo As Integer, ByRef RowSolveFor As Integer)
        Dim KTemp As Integer
        Dim j As Integer
        Dim k As Integer
        Dim KSub As Integer
        Dim ik As Integer
        Dim StringArray() As String
        Dim CoxRegTemp As PowerTypes.CoxRegType
        Dim SolveForTemp As Integer

        MCcntlPropDetail.NBase = MCcntlPropDetail.KBase
        ' NBase is refreshed from KBase before this call, and the loop below reads Ni immediately
        ' afterwards. Ni must therefore hold a value for every group up to NumGroups once the call
        ' returns.
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), MCcntlPropDetail)

        ' KTot is restarted from a table value and then accumulates every Ki, so repeated calls do
        ' not compound.
        MCcntlPropDetail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim MCcntlPropDetail.Ki(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For j = ConstantTable2.ConstantHashValue(1) To MCcntlPropDetail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            MCcntlPropDetail.Ki(j) = MCcntlPropDetail.Ni(j)
            MCcntlPropDetail.KTot = MCcntlPropDetail.KTot + MCcntlPropDetail.Ki(j)
        Next j

        ' Labels are picked by set position: the set at position KSub gets StringArray(KSub +
        ' ConstantHashValue(1)). Only the slots assigned below carry text.
        ReDim StringArray(ConstantTable2.ConstantHashValue(31) - 1)

        StringArray(ConstantTable2.ConstantHashValue(0)) = ""
        StringArray(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(202849)
        StringArray(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(202823)
        StringArray(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(202937)
        StringArray(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(202939)
        StringArray(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(202898)
        StringArray(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(202900)
        StringArray(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(202902)
        StringArray(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(202888)
        StringArray(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(202890)
        StringArray(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(202892)
        StringArray(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(203324)

        ' k is a running group index across all sets, so groups are laid out set after set. For
        ' example, if the first set has one group and the second has two, the first set fills one
        ' slot and the second fills the next two.
        k = ConstantTable2.ConstantHashValue(0)
        ReDim MCcntlPropDetail.P(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Mi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Ei(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.DEi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.NSi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Gcnt(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.SetLab(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Pevi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.HRi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ' KSub starts at -1 and is advanced once at the top of each set iteration, so it counts
        ' set positions in step with j.
        KSub = -1
        ' The ConstantHashValue(0) slot of NSi is seeded here and then accumulates every group's
        ' NSi.
        MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        For j = ConstantTable2.ConstantHashValue(15) To MCcntlPropDetail.MaxSets Step ConstantTable2.ConstantHashValue(1)
            KSub = KSub + ConstantTable2.ConstantHashValue(1)
            ' MultipleTreatmentSets is only incremented and never reset in this routine, so each
            ' call adds to the value already stored.
            If MCcntlPropDetail.NGroups(j) > ConstantTable2.ConstantHashValue(1) Then
                MCcntlPropDetail.MultipleTreatmentSets = MCcntlPropDetail.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
            End If
            For ik = ConstantTable2.ConstantHashValue(1) To MCcntlPropDetail.NGroups(j) Step ConstantTable2.ConstantHashValue(1)
                k = k + ConstantTable2.ConstantHashValue(1)
                MCcntlPropDetail.P(k) = MCcntlPropDetail.PSet(j)
                MCcntlPropDetail.Mi(k) = MCcntlPropDetail.MSet(j)
                ' The ConstantKeyValue(49) marker means the set gave no value of its own, so the
                ' scalar M loaded from ResultTable is used instead.
                If MCcntlPropDetail.Mi(k) = ConstantTable2.ConstantKeyValue(49) Then
                    MCcntlPropDetail.Mi(k) = MCcntlPropDetail.M
                End If

                MCcntlPropDetail.Pevi(k) = MCcntlPropDetail.PevSet(j)
                If MCcntlPropDetail.Pevi(k) = ConstantTable2.ConstantKeyValue(49) Then
                    MCcntlPropDetail.Pevi(k) = MCcntlPropDetail.Pev
                End If

                ' Here HRi comes from HRSet. CalculateGroupPower instead copies it from P.
                MCcntlPropDetail.HRi(k) = MCcntlPropDetail.HRSet(j)
                MCcntlPropDetail.NSi(k) = MCcntlPropDetail.Mi(k) * MCcntlPropDetail.Ki(k)
                MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) + MCcntlPropDetail.NSi(k)
                ' Every group of a set shares the set's label. When a set has more than one group,
                ' the ik counter is appended so the labels stay distinct.
                MCcntlPropDetail.SetLab(k) = StringArray(KSub + ConstantTable2.ConstantHashValue(1))
                If (MCcntlPropDetail.NGroups(j) > ConstantTable2.ConstantHashValue(1)) Then
                    MCcntlPropDetail.SetLab(k) = MCcntlPropDetail.SetLab(k) & ik.ToString
                End If
                MCcntlPropDetail.Gcnt(k) = MCcntlPropDetail.NGroups(j)
            Next ik
        Next j

        ReDim MCcntlPropDetail.PowerCalc(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ' For example, with Alpha 0.05 and BonferroniValue 4, option 2 gives AdjAlpha 0.0125.
        ' Option 1 divides Alpha by NumGroups less the table entry. Any other option leaves
        ' AdjAlpha at whatever MCcntlProp already held.
        Select Case MCcntlProp.BonferroniOption
            Case 0 'Uncorrected
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha
            Case 1 ' Conservative
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha / (MCcntlPropDetail.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2 'user entered correction
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha / MCcntlProp.BonferroniValue
        End Select
        MCcntlPropDetail.AdjAlpha = MCcntlProp.AdjAlpha

        ' The reference group is never compared with itself. The loop covers only the later group
        ' indices, and each pass reuses the reference group's Ki, Mi and Pevi.
        For KTemp = ConstantTable2.ConstantHashValue(2) To MCcntlPropDetail.NumGroups Step ConstantTable2.ConstantHashValue(1)

            CoxRegTemp.AltHypo = MCcntlProp.AltHypo
            CoxRegTemp.Power = MCcntlPropDetail.Power
            ' A Power equal to the ConstantKeyValue(9) marker is carried into Beta unchanged. Any
            ' other Power gives Beta as ConstantKeyValue(0) minus Power.
            If CoxRegTemp.Power = ConstantTable2.ConstantKeyValue(9) Then
                CoxRegTemp.Beta = ConstantTable2.ConstantKeyValue(9)
            Else
                CoxRegTemp.Beta = ConstantTable2.ConstantKeyValue(0) - CoxRegTemp.Power
            End If

            CoxRegTemp.Alpha = MCcntlPropDetail.AdjAlpha
            CoxRegTemp.K1 = MCcntlPropDetail.Ki(ConstantTable2.ConstantHashValue(1))
            CoxRegTemp.K2 = MCcntlPropDetail.Ki(KTemp)
            CoxRegTemp.M1 = MCcntlPropDetail.Mi(ConstantTable2.ConstantHashValue(1))
            CoxRegTemp.M2 = MCcntlPropDetail.Mi(KTemp)
            ' SumOfCeilingProducts receives K1, K2, M1 and M2 together with the KK2, K, MM2, N1,
            ' N2 and N fields. CalculateCoxPower reads N1, N2, N, KK2 and MM2, so this call must
            ' come first.
            SurvivalPowerCalc.SumOfCeilingProducts(CoxRegTemp.K1, CoxRegTemp.K2, CoxRegTemp.KK2, CoxRegTemp.K, CoxRegTemp.M1, CoxRegTemp.M2, CoxRegTemp.MM2, CoxRegTemp.N1, CoxRegTemp.N2, CoxRegTemp.N)
            CoxRegTemp.COV = MCcntlPropDetail.COV
            CoxRegTemp.Pev1 = MCcntlPropDetail.Pevi(ConstantTable2.ConstantHashValue(1))
            CoxRegTemp.Pev2 = MCcntlPropDetail.Pevi(KTemp)
            ' HR1 is taken from P, the set value copied into this group.
            CoxRegTemp.HR1 = MCcntlPropDetail.P(KTemp)
            CoxRegTemp.HR0 = MCcntlPropDetail.HR0
            CoxRegTemp.Rho = MCcntlPropDetail.ICC
            SolveForTemp = MCcntlProp.SolveFor
            ' If SolveFor equals AltHypo, Power and Beta are replaced by ConstantKeyValue(11). If
            ' it equals RowSolveFor, K1 is replaced by ConstantKeyValue(80). That replacement
            ' comes after SumOfCeilingProducts has already run with the original K1, so only the
            ' Frac and K computed inside CalculateCoxPower see the new K1.
            If SolveForTemp = AltHypo Then
                CoxRegTemp.Power = ConstantTable2.ConstantKeyValue(11)
                CoxRegTemp.Beta = ConstantTable2.ConstantKeyValue(11)
            ElseIf SolveForTemp = RowSolveFor Then
                CoxRegTemp.K1 = ConstantTable2.ConstantKeyValue(80)
            End If
            CalculateCoxPower(CoxRegTemp)

            ' The reference slot's DEi is set to the marker on every pass, and its Ei is
            ' overwritten with the latest Events1.
            MCcntlPropDetail.DEi(KTemp) = CoxRegTemp.DE
            MCcntlPropDetail.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)
            MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(1)) = CoxRegTemp.Events1
            MCcntlPropDetail.Ei(KTemp) = CoxRegTemp.Events2
            ' The total in Ei's ConstantHashValue(0) slot is seeded with the reference events on
            ' the first comparison, and each comparison's Events2 is then added. Example:
            ' reference events 20 and group events 15 and 18 give a total of 53.
            If KTemp = ConstantTable2.ConstantHashValue(2) Then
                MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(1))
            End If
            MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) + MCcntlPropDetail.Ei(KTemp)

            MCcntlPropDetail.PowerCalc(KTemp) = CoxRegTemp.PowerTrial
        Next KTemp
    End Sub

    ''' <summary>
    ''' Fills one comparison record with DE, Events1, Events2, Events, ZAlpha, PowerTrial, BetaTrial
    ''' and the Deviation fields. Its inputs are N1, N2, N, K1, KK2, M1, MM2, COV, Rho, Pev1, Pev2,
    ''' HR1, HR0, Alpha and AltHypo.
    ''' </summary>
    Private Sub CalculateCoxPower(ByRef CoxRegLoc As PowerTypes.CoxRegType)
        Dim W1 As Double
        Dim W2 As Double
        Dim LogHR1 As Double
        Dim DE As Double
        Dim HRTemp As Double
        Dim sqp As Double
        Dim BR As Double

        ' W1 is the share of N held by N1; for example, N1 = 40 and N = 100 give 0.4. VB's /
        ' operator returns Double, so N = 0 yields infinity or NaN instead of raising an error.
        W1 = CoxRegLoc.N1 / CoxRegLoc.N
        W2 = ConstantTable2.ConstantKeyValue(0) - W1

        CoxRegLoc.Deviation1 = CoxRegLoc.Pev1
        CoxRegLoc.Deviation2 = CoxRegLoc.Pev2
        ' Deviation is the W1/W2-weighted mix of Pev1 and Pev2. The local DE below uses the same
        ' formula and feeds only sqp, not the record's DE.
        CoxRegLoc.Deviation = W1 * CoxRegLoc.Deviation1 + W2 * CoxRegLoc.Deviation2
        LogHR1 = ConstantTable2.ConstantKeyValue(5)
        DE = W1 * CoxRegLoc.Deviation1 + W2 * CoxRegLoc.Deviation2

        ' Log is called only when HR1 is above ConstantKeyValue(5); otherwise a fixed table value
        ' stands in for the log.
        If CoxRegLoc.HR1 > ConstantTable2.ConstantKeyValue(5) Then
            LogHR1 = Log(CoxRegLoc.HR1)
        Else
            LogHR1 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' HRTemp depends on AltHypo and HR0. For any AltHypo other than the two listed, HRTemp
        ' keeps its Double default of zero.
        Select Case CoxRegLoc.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                If CoxRegLoc.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                    HRTemp = Log(CoxRegLoc.HR0)
                ElseIf CoxRegLoc.HR0 = ConstantTable2.ConstantKeyValue(0) Or CoxRegLoc.HR0 <= ConstantTable2.ConstantKeyValue(5) Then
                    HRTemp = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    HRTemp = -Log(CoxRegLoc.HR0)
                End If
            Case ConstantTable2.ConstantHashValue(2)
                If CoxRegLoc.HR0 = ConstantTable2.ConstantKeyValue(0) Or CoxRegLoc.HR0 <= ConstantTable2.ConstantKeyValue(5) Then
                    HRTemp = Log(ConstantTable2.ConstantKeyValue(83))
                ElseIf CoxRegLoc.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                    HRTemp = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    HRTemp = Log(CoxRegLoc.HR0)
                End If
        End Select

        ' Frac is the K-weighted average of M1 and MM2. For example, K1 = 10, M1 = 4, KK2 = 10 and
        ' MM2 = 6 give (40 + 60) / 20 = 5.
        Dim Frac As Double = (CoxRegLoc.K1 * CoxRegLoc.M1 + CoxRegLoc.KK2 * CoxRegLoc.MM2) / (CoxRegLoc.K1 + CoxRegLoc.KK2)
        CoxRegLoc.K = CoxRegLoc.K1 + CoxRegLoc.KK2
        ' DE grows with COV squared, Frac and Rho. When Rho is zero, DE equals ConstantKeyValue(0)
        ' whatever COV and Frac are.
        CoxRegLoc.DE = ConstantTable2.ConstantKeyValue(0) + ((CoxRegLoc.COV * CoxRegLoc.COV + ConstantTable2.ConstantKeyValue(0)) * Frac - ConstantTable2.ConstantKeyValue(0)) * CoxRegLoc.Rho
        ' Each arm's events are its Deviation times its N share times the design effect, so DE
        ' scales both arms alike.
        CoxRegLoc.Events1 = CoxRegLoc.Deviation1 * CoxRegLoc.N1 * CoxRegLoc.DE
        CoxRegLoc.Events2 = CoxRegLoc.Deviation2 * CoxRegLoc.N2 * CoxRegLoc.DE
        CoxRegLoc.Events = CoxRegLoc.Events1 + CoxRegLoc.Events2
        ' Abs keeps Sqrt from receiving a negative argument. A zero record DE makes sqp infinite.
        sqp = Sqrt(Abs(W1 * W2 * DE * CoxRegLoc.N / CoxRegLoc.DE))

        ' A NaN sqp fails this comparison and takes the Else branch, which sets PowerTrial to
        ' ConstantKeyValue(5) and BetaTrial to ConstantKeyValue(0).
        If sqp >= ConstantTable2.ConstantKeyValue(5) Then
            Select Case CoxRegLoc.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    ' For example, if ZAlpha comes out as 1.645 and (HRTemp − LogHR1) × sqp is
                    ' 2.5, BR is 0.855 and the normal CDF gives about 0.80.
                    CoxRegLoc.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - CoxRegLoc.Alpha)
                    BR = (HRTemp - LogHR1) * sqp - CoxRegLoc.ZAlpha
                    CoxRegLoc.PowerTrial = ApproximationMath.StandardNormalCdf(BR)
                Case ConstantTable2.ConstantHashValue(2)
                    CoxRegLoc.ZAlpha = ApproximationMath.StandardNormalQuantile(CoxRegLoc.Alpha)
                    BR = -(HRTemp - LogHR1) * sqp + CoxRegLoc.ZAlpha
                    CoxRegLoc.PowerTrial = ApproximationMath.StandardNormalCdf(BR)
                ' Any other AltHypo divides Alpha by ConstantKeyValue(8) and takes the absolute
                ' log difference, so the sign of the difference does not matter.
                Case Else
                    CoxRegLoc.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - CoxRegLoc.Alpha / ConstantTable2.ConstantKeyValue(8))
                    BR = Abs(HRTemp - LogHR1) * sqp - CoxRegLoc.ZAlpha
                    CoxRegLoc.PowerTrial = ApproximationMath.StandardNormalCdf(BR)
            End Select

            ' PowerTrial is clamped into the range from ConstantKeyValue(5) to ConstantKeyValue(0)
            ' before BetaTrial is derived from it.
            If CoxRegLoc.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                CoxRegLoc.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If CoxRegLoc.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                CoxRegLoc.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If

            CoxRegLoc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CoxRegLoc.PowerTrial
        Else
            CoxRegLoc.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            CoxRegLoc.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the set-to-group expansion of CalculateSetPowers but evaluates only the comparison
    ''' of GroupIndex with the reference group. It uses a different label set, takes HRi from P, and
    ''' applies no SolveFor override. It neither calls ComputeNiDistribution nor resizes Ei or
    ''' PowerCalc. Ni must therefore already be filled, and Ei and PowerCalc must already reach
    ''' GroupIndex, which itself must lie within NumGroups.
    ''' </summary>
    Private Sub CalculateGroupPower(ByRef GroupIndex As Integer, ByRef MCcntlProp As PowerTypes.MCcntlPropType, ByRef MCcntlPropDetail As PowerTypes.MCcntlPropDetailType)
        Dim j As Integer
        Dim k As Integer
        Dim KSub As Integer
        Dim KTemp As Integer
        Dim StringArray() As String
        Dim CoxRegTemp As PowerTypes.CoxRegType
        Dim ik As Integer

        ' The reset and sum mirror CalculateSetPowers, so KTot reflects the current Ni rather than
        ' earlier totals.
        MCcntlPropDetail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim MCcntlPropDetail.Ki(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For k = ConstantTable2.ConstantHashValue(1) To MCcntlPropDetail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            MCcntlPropDetail.Ki(k) = MCcntlPropDetail.Ni(k)
            MCcntlPropDetail.KTot = MCcntlPropDetail.KTot + MCcntlPropDetail.Ki(k)
        Next k

        ' Same position-based label lookup as in CalculateSetPowers, but drawn from a different
        ' group of StringTable entries.
        ReDim StringArray(ConstantTable2.ConstantHashValue(31) - 1)

        StringArray(ConstantTable2.ConstantHashValue(0)) = ""
        StringArray(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(203407)
        StringArray(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(203482)
        StringArray(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(224373)
        StringArray(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(224408)
        StringArray(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(223006)
        StringArray(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(221714)
        StringArray(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(221716)
        StringArray(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(221718)
        StringArray(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(221708)
        StringArray(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(221696)
        StringArray(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(221698)

        ' KTemp plays the role of k in CalculateSetPowers: a running group slot across all sets.
        KTemp = ConstantTable2.ConstantHashValue(0)
        ReDim MCcntlPropDetail.P(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Mi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.DEi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.NSi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Gcnt(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.SetLab(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.Pevi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim MCcntlPropDetail.HRi(MCcntlPropDetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        KSub = -1
        MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        For j = ConstantTable2.ConstantHashValue(15) To MCcntlPropDetail.MaxSets Step ConstantTable2.ConstantHashValue(1)
            KSub = KSub + ConstantTable2.ConstantHashValue(1)
            If MCcntlPropDetail.NGroups(j) > ConstantTable2.ConstantHashValue(1) Then
                MCcntlPropDetail.MultipleTreatmentSets = MCcntlPropDetail.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
            End If
            For ik = ConstantTable2.ConstantHashValue(1) To MCcntlPropDetail.NGroups(j) Step ConstantTable2.ConstantHashValue(1)

                KTemp = KTemp + ConstantTable2.ConstantHashValue(1)
                MCcntlPropDetail.P(KTemp) = MCcntlPropDetail.PSet(j)
                MCcntlPropDetail.Mi(KTemp) = MCcntlPropDetail.MSet(j)
                If MCcntlPropDetail.Mi(KTemp) = ConstantTable2.ConstantKeyValue(49) Then
                    MCcntlPropDetail.Mi(KTemp) = MCcntlPropDetail.M
                End If
                MCcntlPropDetail.Pevi(KTemp) = MCcntlPropDetail.PevSet(j)
                If MCcntlPropDetail.Pevi(KTemp) = ConstantTable2.ConstantKeyValue(49) Then
                    MCcntlPropDetail.Pevi(KTemp) = MCcntlPropDetail.Pev
                End If
                ' Copying HRi from P makes HR1 for the comparison equal to the set's PSet value.
                MCcntlPropDetail.HRi(KTemp) = MCcntlPropDetail.P(KTemp)
                MCcntlPropDetail.NSi(KTemp) = MCcntlPropDetail.Mi(KTemp) * MCcntlPropDetail.Ki(KTemp)
                MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.NSi(ConstantTable2.ConstantHashValue(0)) + MCcntlPropDetail.NSi(KTemp)
                MCcntlPropDetail.SetLab(KTemp) = StringArray(KSub + ConstantTable2.ConstantHashValue(1))
                If (MCcntlPropDetail.NGroups(j) > ConstantTable2.ConstantHashValue(1)) Then
                    MCcntlPropDetail.SetLab(KTemp) = MCcntlPropDetail.SetLab(KTemp) & ik.ToString
                End If
                MCcntlPropDetail.Gcnt(KTemp) = MCcntlPropDetail.NGroups(j)

            Next ik
        Next j

        ' Same alpha adjustment as CalculateSetPowers; an unknown option leaves AdjAlpha
        ' unchanged.
        Select Case MCcntlProp.BonferroniOption
            Case 0 'Uncorrected
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha
            Case 1 ' Conservative
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha / (MCcntlPropDetail.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2 'user entered correction
                MCcntlProp.AdjAlpha = MCcntlPropDetail.Alpha / MCcntlProp.BonferroniValue
        End Select
        MCcntlPropDetail.AdjAlpha = MCcntlProp.AdjAlpha
        CoxRegTemp.AltHypo = MCcntlProp.AltHypo
        CoxRegTemp.Alpha = MCcntlPropDetail.AdjAlpha
        CoxRegTemp.Power = MCcntlPropDetail.Power
        If CoxRegTemp.Power = ConstantTable2.ConstantKeyValue(9) Then
            CoxRegTemp.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            CoxRegTemp.Beta = ConstantTable2.ConstantKeyValue(0) - CoxRegTemp.Power
        End If
        CoxRegTemp.Rho = MCcntlPropDetail.ICC

        CoxRegTemp.K1 = MCcntlPropDetail.Ki(ConstantTable2.ConstantHashValue(1))
        CoxRegTemp.K2 = MCcntlPropDetail.Ki(GroupIndex)
        CoxRegTemp.M1 = MCcntlPropDetail.Mi(ConstantTable2.ConstantHashValue(1))
        CoxRegTemp.M2 = MCcntlPropDetail.Mi(GroupIndex)
        ' SumOfCeilingProducts must run before CalculateCoxPower, which reads the N1, N2, N, KK2
        ' and MM2 fields it is given.
        SurvivalPowerCalc.SumOfCeilingProducts(CoxRegTemp.K1, CoxRegTemp.K2, CoxRegTemp.KK2, CoxRegTemp.K, CoxRegTemp.M1, CoxRegTemp.M2, CoxRegTemp.MM2, CoxRegTemp.N1, CoxRegTemp.N2, CoxRegTemp.N)
        CoxRegTemp.COV = MCcntlPropDetail.COV
        CoxRegTemp.Pev1 = MCcntlPropDetail.Pevi(ConstantTable2.ConstantHashValue(1))
        CoxRegTemp.Pev2 = MCcntlPropDetail.Pevi(GroupIndex)
        CoxRegTemp.HR1 = MCcntlPropDetail.HRi(GroupIndex)
        CoxRegTemp.HR0 = MCcntlPropDetail.HR0
        CoxRegTemp.Rho = MCcntlPropDetail.ICC
        CalculateCoxPower(CoxRegTemp)
        MCcntlPropDetail.DEi(GroupIndex) = CoxRegTemp.DE
        MCcntlPropDetail.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)
        MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(1)) = CoxRegTemp.Events1
        MCcntlPropDetail.Ei(GroupIndex) = CoxRegTemp.Events2
        ' When GroupIndex is ConstantHashValue(2), the total is re-seeded with the reference
        ' events; otherwise Events2 is added to the stored total. Calling this for each group in
        ' ascending order from that index gives the same total as CalculateSetPowers.
        If GroupIndex = ConstantTable2.ConstantHashValue(2) Then
            MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(1))
        End If
        MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) = MCcntlPropDetail.Ei(ConstantTable2.ConstantHashValue(0)) + MCcntlPropDetail.Ei(GroupIndex)

        MCcntlPropDetail.PowerCalc(GroupIndex) = CoxRegTemp.PowerTrial

    End Sub

    ''' <summary>
    ''' Returns in MinVal the smallest PvalTemp entry from index ConstantHashValue(2) through j. The
    ''' scan starts at ConstantKeyValue(0), so the result never exceeds that value. If j is below
    ''' the start index, MinVal stays at it. Example: entries 0.3, 0.02 and 0.6 give 0.02 when the
    ''' start value is larger.
    ''' </summary>
    Private Sub FindMinimum(ByRef PvalTemp() As Double, ByRef j As Integer, ByRef MinVal As Double)
        Dim i As Integer
        MinVal = ConstantTable2.ConstantKeyValue(0)
        For i = ConstantTable2.ConstantHashValue(2) To j Step ConstantTable2.ConstantHashValue(1)
            If PvalTemp(i) < MinVal Then
                MinVal = PvalTemp(i)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' k is ByRef, so the caller's call counter advances on every call. The first call returns the
    ''' fixed guess ConstantKeyValue(19) without touching the bounds.
    ''' </summary>
    Private Sub NextHRGuess(ByRef k As Integer, ByRef Temp_HRL As Double, ByRef Temp_HRU As Double, ByRef Temp_HR As Double)
        k = k + ConstantTable2.ConstantHashValue(1)
        Dim Interval As Double

        If k = ConstantTable2.ConstantHashValue(1) Then
            Temp_HR = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If

        Interval = Temp_HRU - Temp_HRL

        ' A non-positive or too-small interval collapses the lower bound onto the upper one, and
        ' the interval is set to ConstantKeyValue(5).
        If Interval <= ConstantTable2.ConstantKeyValue(0) Then
            Temp_HRL = Temp_HRU
            Interval = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Wider intervals step from Temp_HRL by a table multiplier of the width, with a separate
        ' multiplier for each width tier. The narrowest tier divides the sum of the bounds by
        ' ConstantKeyValue(8). Fix truncates toward zero, so 12.7 becomes 12 and −12.7 becomes
        ' −12, and every guess is a whole number.
        If Interval > ConstantTable2.ConstantKeyValue(42) Then
            Temp_HR = Fix(Temp_HRL + Interval * ConstantTable2.ConstantKeyValue(43))
        ElseIf Interval > ConstantTable2.ConstantKeyValue(44) Then
            Temp_HR = Fix(Temp_HRL + Interval * ConstantTable2.ConstantKeyValue(45))
        ElseIf Interval > ConstantTable2.ConstantKeyValue(46) Then
            Temp_HR = Fix(Temp_HRL + Interval * ConstantTable2.ConstantKeyValue(47))
        Else
            Temp_HR = Fix((Temp_HRL + Temp_HRU) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub

End Module
