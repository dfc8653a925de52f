''' <summary>
''' Computes power for comparing treatment groups against the first group, using the log of
''' hazard-ratio inputs and a normal approximation. ENSDE copies column TRTCHECK of the PARM4 table
''' into a detail record. The ENSDEpow overloads then do four things: expand each settings row into
''' its groups, fill per-group arrays, adjust alpha by the chosen option, and pass each comparison
''' to ENSDEx. ENSDEx turns group sizes, event proportions and ratios into DE, expected events per
''' arm and a clamped power, which ENSDEpow stores at the group's index. ENSminmax and ENSNMaxMin
''' are small helpers: one finds a capped minimum over an array, the other finds a truncated point
''' offset from PI, chosen by the gap to PM.
''' </summary>
Module SampleSizeCalculator7

    ''' <summary>
    ''' Each scalar setting comes from a fixed PARM4 row chosen through ConstantTable2, read in
    ''' column TRTCHECK. KIIADJ and CNT2 receive the same table value, as do IPEV and IHR0, and the
    ''' caller sees all four because they are ByRef. MaxSets must already be set, and PARM4's first
    ''' dimension must reach index MaxSets.
    ''' </summary>
    Private Sub ENSDE(ByRef KIIADJ As Integer, ByRef CNT2 As Integer, ByRef PSWITCH2 As Integer,
                       ByRef TRTCHECK As Integer, ByRef IPEV As Double, ByRef IHR0 As Double,
                       ByRef CntlProp As PowerTypes.MCcntlPropDetailType, ByRef PARM4 As Double(,))

        Dim NG As Integer
        Dim IJK As Integer

        KIIADJ = ConstantTable2.ConstantHashValue(0)

        ' Get N Sets
        CNT2 = ConstantTable2.ConstantHashValue(0)

        IPEV = ConstantTable2.ConstantKeyValue(9)

        IHR0 = ConstantTable2.ConstantKeyValue(9)

        CntlProp.AltHypo = PSWITCH2

        CntlProp.Power = PARM4(ConstantTable2.ConstantHashValue(1), TRTCHECK)

        CntlProp.Alpha = PARM4(ConstantTable2.ConstantHashValue(2), TRTCHECK)

        ' KTot and N are read from the same PARM4 row, so both start out equal.
        CntlProp.KTot = PARM4(ConstantTable2.ConstantHashValue(12), TRTCHECK)

        CntlProp.N = PARM4(ConstantTable2.ConstantHashValue(12), TRTCHECK)

        CntlProp.KBase = PARM4(ConstantTable2.ConstantHashValue(7), TRTCHECK)

        ' Set N Base
        CntlProp.NBase = CntlProp.KBase

        ' PSet is replaced by a new array, so values from an earlier call are lost; its size comes
        ' from MaxSets.
        CntlProp.PSet = New Double(CntlProp.MaxSets + ConstantTable2.ConstantHashValue(1) - 1) {}

        NG = CntlProp.MaxSets

        ' Power Sets
        For IJK = ConstantTable2.ConstantHashValue(15) To NG

            ' Each PARM4 row lands at the same PSet index, so PSet keeps PARM4's row layout. If
            ' MaxSets is below the start row, the loop never runs and PSet stays all zeros.
            CntlProp.PSet(IJK) = PARM4(IJK, TRTCHECK)

        Next IJK

        ' In ENSDEpow, M and Pev replace any MSet or PevSet row value equal to
        ' ConstantKeyValue(49). HR0, ICC and COV feed ENSDEx directly.
        CntlProp.M = PARM4(ConstantTable2.ConstantHashValue(26), TRTCHECK)

        CntlProp.ICC = PARM4(ConstantTable2.ConstantHashValue(121), TRTCHECK)

        CntlProp.COV = PARM4(ConstantTable2.ConstantHashValue(68), TRTCHECK)

        CntlProp.Pev = PARM4(ConstantTable2.ConstantHashValue(64), TRTCHECK)

        CntlProp.HR0 = PARM4(ConstantTable2.ConstantHashValue(65), TRTCHECK)

    End Sub

    ''' <summary>
    ''' Builds the per-group arrays from the settings rows, then computes power for each group K
    ''' from index ConstantHashValue(2) up, each against the group at ConstantHashValue(1). Results
    ''' go into DEi, Ei and PowerCalc. Nothing here assigns NumGroups, MaxSets, NGroups, MSet,
    ''' PevSet or HRSet, so they must be set before the call.
    ''' </summary>
    Private Sub ENSDEpow(ByRef CntlProp As PowerTypes.MCcntlPropType, ByRef CntlDetailProp As PowerTypes.MCcntlPropDetailType, ByRef KIIADJ As Integer, ByRef CNT2 As Integer)

        Dim i, Im, JJ, K, NN, IX, ic, NG, NCnt As Integer

        Dim CoxRegValues As PowerTypes.CoxRegType

        'Cox Regression calculations
        CntlDetailProp.NBase = CntlDetailProp.KBase

        NCnt = ConstantTable2.ConstantHashValue(15)

        ' Ni is read right after this call and is not assigned anywhere else in this routine, so
        ' it must be in place when the call returns.
        ButtonSetLoader.ComputeNiDistribution(NCnt, CntlDetailProp)

        'Sum up to determine K Total

        CntlDetailProp.KTot = ConstantTable2.ConstantKeyValue(5)

        CntlDetailProp.Ki = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}

        NCnt = CntlDetailProp.NumGroups

        For i = ConstantTable2.ConstantHashValue(1) To NCnt

            CntlDetailProp.Ki(i) = CntlDetailProp.Ni(i)
            ' KTot starts from ConstantKeyValue(5) and adds every Ki, so groups with Ki of 10, 12
            ' and 8 raise it by 30.
            CntlDetailProp.KTot = CntlDetailProp.KTot + CntlDetailProp.Ki(i)

        Next i

        ' Only the listed Zlab slots get a string-table label. A row whose index lands on an
        ' unfilled slot gets Nothing, and appending JJ to Nothing yields just the digits.
        Dim Zlab(ConstantTable2.ConstantHashValue(31) - 1) As String
        Zlab(ConstantTable2.ConstantHashValue(0)) = ""
        Zlab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(196347)
        Zlab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(196401)
        Zlab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(196403)
        Zlab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(196407)
        Zlab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(196398)
        Zlab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(196519)
        Zlab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(196505)
        Zlab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(196507)
        Zlab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(196562)
        Zlab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(194686)
        Zlab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(194672)

        ' ic advances once per group across all rows, so groups from later rows follow those of
        ' earlier rows in the per-group arrays.
        ic = ConstantTable2.ConstantHashValue(0)

        ' Every per-group array is sized from NumGroups, so NumGroups must cover the total NGroups
        ' over all rows; otherwise the fill loop indexes past the end.
        CntlDetailProp.P = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Mi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Ei = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.DEi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.NSi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Gcnt = New Integer(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.SetLab = New String(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Pevi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.HRi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}

        IX = -1

        ' This slot holds the running NSi total; it is seeded here and each group's product is
        ' added to it below.
        CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        NG = CntlDetailProp.MaxSets

        'Loop on Number of Rows
        For Im = ConstantTable2.ConstantHashValue(15) To NG

            IX = IX + ConstantTable2.ConstantHashValue(1)

            ' MultipleTreatmentSets counts rows whose NGroups exceeds ConstantHashValue(1). It is
            ' only ever increased here, so it keeps whatever value it had before the call.
            If (CntlDetailProp.NGroups(Im) > ConstantTable2.ConstantHashValue(1)) Then

                CntlDetailProp.MultipleTreatmentSets = CntlDetailProp.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)

            End If

            'Loop on Number of Cases Controls
            For JJ = ConstantTable2.ConstantHashValue(1) To CntlDetailProp.NGroups(Im)

                ic = ic + ConstantTable2.ConstantHashValue(1)
                CntlDetailProp.P(ic) = CntlDetailProp.PSet(Im)
                CntlDetailProp.Mi(ic) = CntlDetailProp.MSet(Im)

                ' A row value equal to ConstantKeyValue(49) is replaced by the global M, and Pevi
                ' is handled the same way with the global Pev.
                If (CntlDetailProp.Mi(ic) = ConstantTable2.ConstantKeyValue(49)) Then CntlDetailProp.Mi(ic) = CntlDetailProp.M

                CntlDetailProp.Pevi(ic) = CntlDetailProp.PevSet(Im)

                If (CntlDetailProp.Pevi(ic) = ConstantTable2.ConstantKeyValue(49)) Then CntlDetailProp.Pevi(ic) = CntlDetailProp.Pev

                CntlDetailProp.HRi(ic) = CntlDetailProp.HRSet(Im)

                ' NSi for a group is Mi times Ki, e.g. 20 times 5 gives 100, and the same product
                ' is added to the total slot.
                CntlDetailProp.NSi(ic) = CntlDetailProp.Mi(ic) * CntlDetailProp.Ki(ic)

                CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) + CntlDetailProp.NSi(ic)
                CntlDetailProp.SetLab(ic) = Zlab(IX + ConstantTable2.ConstantHashValue(1))

                If (CntlDetailProp.NGroups(Im) > ConstantTable2.ConstantHashValue(1)) Then

                    ' In a row with several groups, each group's label is the row label with JJ
                    ' appended as text; a single-group row keeps the bare label.
                    CntlDetailProp.SetLab(ic) = CntlDetailProp.SetLab(ic) & JJ.ToString

                End If

                CntlDetailProp.Gcnt(ic) = CntlDetailProp.NGroups(Im)

            Next JJ

        Next Im

        CntlDetailProp.PowerCalc = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}

        ' Option 0 keeps Alpha, option 1 divides it by NumGroups minus ConstantHashValue(1), and
        ' option 2 divides it by BonferroniValue, e.g. 0.05 / 5 = 0.01. Any other value leaves
        ' AdjAlpha as it was before the call.
        Select Case CntlProp.BonferroniOption

            Case 0
                CntlProp.AdjAlpha = CntlDetailProp.Alpha

            Case 1
                CntlProp.AdjAlpha = CntlDetailProp.Alpha / (CntlDetailProp.NumGroups - ConstantTable2.ConstantHashValue(1))

            Case 2

                CntlProp.AdjAlpha = CntlDetailProp.Alpha / CntlProp.BonferroniValue

        End Select

        CntlDetailProp.AdjAlpha = CntlProp.AdjAlpha

        For K = ConstantTable2.ConstantHashValue(2) To CntlDetailProp.NumGroups

            'reset values
            CoxRegValues.AltHypo = CntlProp.AltHypo
            CoxRegValues.Power = CntlDetailProp.Power

            If (CoxRegValues.Power = ConstantTable2.ConstantKeyValue(9)) Then

                CoxRegValues.Beta = ConstantTable2.ConstantKeyValue(9)

            Else

                CoxRegValues.Beta = ConstantTable2.ConstantKeyValue(0) - CoxRegValues.Power

            End If

            CoxRegValues.Alpha = CntlDetailProp.AdjAlpha

            'Calc Control Values

            CoxRegValues.K1 = CntlDetailProp.Ki(ConstantTable2.ConstantHashValue(1))

            CoxRegValues.K2 = CntlDetailProp.Ki(K)

            CoxRegValues.M1 = CntlDetailProp.Mi(ConstantTable2.ConstantHashValue(1))

            CoxRegValues.M2 = CntlDetailProp.Mi(K)

            ' ENSDEx reads KK2, MM2, N1, N2 and N, and this call is the only place in the routine
            ' that supplies them. It must therefore come after K1, K2, M1 and M2 are set.
            SurvivalPowerCalc.SumOfCeilingProducts(CoxRegValues.K1, CoxRegValues.K2, CoxRegValues.KK2, CoxRegValues.K, CoxRegValues.M1, CoxRegValues.M2, CoxRegValues.MM2, CoxRegValues.N1, CoxRegValues.N2, CoxRegValues.N)

            CoxRegValues.COV = CntlDetailProp.COV

            CoxRegValues.Pev1 = CntlDetailProp.Pevi(ConstantTable2.ConstantHashValue(1))

            CoxRegValues.Pev2 = CntlDetailProp.Pevi(K)

            CoxRegValues.HR1 = CntlDetailProp.P(K)

            CoxRegValues.HR0 = CntlDetailProp.HR0

            CoxRegValues.Rho = CntlDetailProp.ICC

            ' When SolveFor equals KIIADJ, Power and Beta become ConstantKeyValue(11). Otherwise,
            ' when it equals CNT2, K1 is replaced after the sizes were already derived from it, so
            ' the change only reaches ENSDEx's own use of K1 in Pev and K.
            NN = CntlProp.SolveFor

            If (NN <> KIIADJ) Then

                If (NN = CNT2) Then CoxRegValues.K1 = ConstantTable2.ConstantKeyValue(80)

            Else

                CoxRegValues.Power = ConstantTable2.ConstantKeyValue(11)

                CoxRegValues.Beta = ConstantTable2.ConstantKeyValue(11)

            End If

            'Get average Events
            ENSDEx(CoxRegValues)

            ' Each pass resets DEi of the first group to ConstantKeyValue(9) and overwrites its Ei
            ' with that pass's Events1, so after the loop Ei there reflects the last comparison.
            CntlDetailProp.DEi(K) = CoxRegValues.DE
            CntlDetailProp.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)
            CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(1)) = CoxRegValues.Events1
            CntlDetailProp.Ei(K) = CoxRegValues.Events2

            ' The Ei total slot is seeded with the first group's events on the first comparison
            ' only, then gains each Ei(K). It ends as the first group's events from pass one plus
            ' every comparison group's events.
            If (K = ConstantTable2.ConstantHashValue(2)) Then CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(1))

            CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) + CntlDetailProp.Ei(K)

            CntlDetailProp.PowerCalc(K) = CoxRegValues.PowerTrial

        Next K

    End Sub

    ''' <summary>
    ''' Takes the fields ENSDEpow prepared and writes the derived values and power for one
    ''' comparison back into CoxRegVals, which is passed ByRef.
    ''' </summary>
    Private Sub ENSDEx(ByRef CoxRegVals As PowerTypes.CoxRegType)

        Dim PHAZ, XHR, PH2, SQ, ZK, ZP As Double

        ' PH is the first arm's share of the total, e.g. N1 = 40 and N = 100 give 0.4; PHAZ is
        ' ConstantKeyValue(0) minus PH.
        Dim PH As Double = CoxRegVals.N1 / CoxRegVals.N

        Dim HR0, Pev, AlphaC As Double

        PHAZ = ConstantTable2.ConstantKeyValue(0) - PH

        'Proportion experiencing the event
        CoxRegVals.Deviation1 = CoxRegVals.Pev1

        CoxRegVals.Deviation2 = CoxRegVals.Pev2

        ' Deviation and PH2 are the same PH-weighted mix of Pev1 and Pev2; PH2 is the copy that
        ' feeds SQ below.
        CoxRegVals.Deviation = PH * CoxRegVals.Deviation1 + PHAZ * CoxRegVals.Deviation2

        XHR = ConstantTable2.ConstantKeyValue(5)

        PH2 = PH * CoxRegVals.Deviation1 + PHAZ * CoxRegVals.Deviation2

        ' Math.Log is only applied when the ratio exceeds ConstantKeyValue(5); otherwise
        ' ConstantKeyValue(0) is used, and HR0 follows the same rule.
        If (CoxRegVals.HR1 > ConstantTable2.ConstantKeyValue(5)) Then

            XHR = Math.Log(CoxRegVals.HR1)

        Else

            XHR = ConstantTable2.ConstantKeyValue(0)

        End If

        If (CoxRegVals.HR0 > ConstantTable2.ConstantKeyValue(5)) Then

            HR0 = Math.Log(CoxRegVals.HR0)

        Else

            HR0 = ConstantTable2.ConstantKeyValue(0)

        End If

        'Average COVARIATE

        Pev = (CoxRegVals.K1 * CoxRegVals.M1 + CoxRegVals.KK2 * CoxRegVals.MM2) / (CoxRegVals.K1 + CoxRegVals.KK2)

        ' Pev on the line above is the mean of M1 and MM2 weighted by K1 and KK2, e.g. 10, 20, 30,
        ' 40 give (200 + 1200) / 40 = 35.
        CoxRegVals.K = CoxRegVals.K1 + CoxRegVals.KK2

        ' DE is linear in Rho, with a slope set by COV squared and the weighted mean Pev; with Rho
        ' at zero it reduces to ConstantKeyValue(0).
        CoxRegVals.DE = ConstantTable2.ConstantKeyValue(0) + ((CoxRegVals.COV * CoxRegVals.COV + ConstantTable2.ConstantKeyValue(0)) * Pev - ConstantTable2.ConstantKeyValue(0)) * CoxRegVals.Rho

        ' Each arm's events are its event proportion times its size times DE, e.g. 0.3 * 50 * 1.2
        ' = 18.
        CoxRegVals.Events1 = CoxRegVals.Deviation1 * CoxRegVals.N1 * CoxRegVals.DE

        CoxRegVals.Events2 = CoxRegVals.Deviation2 * CoxRegVals.N2 * CoxRegVals.DE

        CoxRegVals.Events = CoxRegVals.Events1 + CoxRegVals.Events2

        ' Math.Abs keeps the square root from returning NaN for a negative product.
        SQ = Math.Sqrt(Math.Abs(PH * PHAZ * PH2 * CoxRegVals.N / CoxRegVals.DE))

        ' The test is written as Not (>=) so that a NaN SQ, which fails every comparison, also
        ' takes this exit. PowerTrial and BetaTrial then get fixed table values, and ZAlpha is
        ' left as it was.
        If Not (SQ >= ConstantTable2.ConstantKeyValue(5)) Then

            CoxRegVals.BetaTrial = ConstantTable2.ConstantKeyValue(0)

            CoxRegVals.PowerTrial = ConstantTable2.ConstantKeyValue(5)

            Exit Sub

        End If

        AlphaC = ConstantTable2.ConstantKeyValue(0) - CoxRegVals.Alpha

        ' A smaller adjusted alpha raises AlphaC and so ZAlpha, which lowers ZK, ZP and the
        ' resulting power.
        CoxRegVals.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaC)

        ' ZK and ZP shift the scaled log ratio HR0 by XHR in opposite directions. Their normal
        ' CDFs are added, ConstantKeyValue(0) is subtracted, and the result is clamped between
        ' ConstantKeyValue(5) and ConstantKeyValue(0), with BetaTrial as its complement.
        ZK = (HR0 - XHR) * SQ - CoxRegVals.ZAlpha

        ZP = (HR0 + XHR) * SQ - CoxRegVals.ZAlpha

        CoxRegVals.PowerTrial = ApproximationMath.StandardNormalCdf(ZK) + ApproximationMath.StandardNormalCdf(ZP) - ConstantTable2.ConstantKeyValue(0)

        If (CoxRegVals.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then

            CoxRegVals.PowerTrial = ConstantTable2.ConstantKeyValue(5)

        End If

        If (CoxRegVals.PowerTrial > ConstantTable2.ConstantKeyValue(0)) Then

            CoxRegVals.PowerTrial = ConstantTable2.ConstantKeyValue(0)

        End If

        CoxRegVals.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CoxRegVals.PowerTrial

        If (CoxRegVals.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then CoxRegVals.PowerTrial = ConstantTable2.ConstantKeyValue(5)

        If (CoxRegVals.PowerTrial > ConstantTable2.ConstantKeyValue(0)) Then CoxRegVals.PowerTrial = ConstantTable2.ConstantKeyValue(0)

        CoxRegVals.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CoxRegVals.PowerTrial

    End Sub

    ''' <summary>
    ''' Repeats the other overload's preparation but runs only the comparison of group NN with the
    ''' first group. Ei and PowerCalc are written but not allocated here, so they must already reach
    ''' index NN. ComputeNiDistribution is not called here, so Ni must be filled beforehand.
    ''' </summary>
    Private Sub ENSDEpow(ByRef NN As Integer, ByRef CntlProp As PowerTypes.MCcntlPropType, ByRef CntlDetailProp As PowerTypes.MCcntlPropDetailType)

        Dim N, ic, IX, Im, J, NG As Integer

        Dim CoxRegVals As PowerTypes.CoxRegType

        'Sum up to determine K Total

        CntlDetailProp.KTot = ConstantTable2.ConstantKeyValue(5)

        CntlDetailProp.Ki = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}

        For N = ConstantTable2.ConstantHashValue(1) To CntlDetailProp.NumGroups

            CntlDetailProp.Ki(N) = CntlDetailProp.Ni(N)
            CntlDetailProp.KTot = CntlDetailProp.KTot + CntlDetailProp.Ki(N)

        Next N

        Dim Zlab(ConstantTable2.ConstantHashValue(31) - 1) As String
        Zlab(ConstantTable2.ConstantHashValue(0)) = ""
        Zlab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(195165)
        Zlab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(193587)
        Zlab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(193614)
        Zlab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(193673)
        Zlab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(194378)
        Zlab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(182266)
        Zlab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(182228)
        Zlab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(182222)
        Zlab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(182211)
        Zlab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(180888)
        Zlab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(180890)

        ic = ConstantTable2.ConstantHashValue(0)

        CntlDetailProp.P = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Mi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.DEi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.NSi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Gcnt = New Integer(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.SetLab = New String(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.Pevi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
        CntlDetailProp.HRi = New Double(CntlDetailProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1) {}

        IX = -1

        CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        NG = CntlDetailProp.MaxSets

        'Loop on Number of Rows

        For Im = ConstantTable2.ConstantHashValue(15) To NG

            IX = IX + ConstantTable2.ConstantHashValue(1)

            If (CntlDetailProp.NGroups(Im) > ConstantTable2.ConstantHashValue(1)) Then

                CntlDetailProp.MultipleTreatmentSets = CntlDetailProp.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)

            End If

            'Loop on Number of Cases Controls

            For J = ConstantTable2.ConstantHashValue(1) To CntlDetailProp.NGroups(Im)

                ic = ic + ConstantTable2.ConstantHashValue(1)
                CntlDetailProp.P(ic) = CntlDetailProp.PSet(Im)

                CntlDetailProp.Mi(ic) = CntlDetailProp.MSet(Im)

                If (CntlDetailProp.Mi(ic) = ConstantTable2.ConstantKeyValue(49)) Then CntlDetailProp.Mi(ic) = CntlDetailProp.M

                CntlDetailProp.Pevi(ic) = CntlDetailProp.PevSet(Im)

                If (CntlDetailProp.Pevi(ic) = ConstantTable2.ConstantKeyValue(49)) Then CntlDetailProp.Pevi(ic) = CntlDetailProp.Pev

                ' HRi copies the group's PSet value, and HR1 below reads HRi(NN), so the ratio
                ' input matches the other overload's use of P.
                CntlDetailProp.HRi(ic) = CntlDetailProp.P(ic)

                CntlDetailProp.NSi(ic) = CntlDetailProp.Mi(ic) * CntlDetailProp.Ki(ic)
                CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.NSi(ConstantTable2.ConstantHashValue(0)) + CntlDetailProp.NSi(ic)

                CntlDetailProp.SetLab(ic) = Zlab(IX + ConstantTable2.ConstantHashValue(1))

                If (CntlDetailProp.NGroups(Im) > ConstantTable2.ConstantHashValue(1)) Then

                    CntlDetailProp.SetLab(ic) = CntlDetailProp.SetLab(ic) & J.ToString

                End If

                CntlDetailProp.Gcnt(ic) = CntlDetailProp.NGroups(Im)

            Next J

        Next Im

        Select Case CntlProp.BonferroniOption

            Case 0
                CntlProp.AdjAlpha = CntlDetailProp.Alpha

            Case 1
                CntlProp.AdjAlpha = CntlDetailProp.Alpha / (CntlDetailProp.NumGroups - ConstantTable2.ConstantHashValue(1))

            Case 2

                CntlProp.AdjAlpha = CntlDetailProp.Alpha / CntlProp.BonferroniValue

        End Select

        CntlDetailProp.AdjAlpha = CntlProp.AdjAlpha

        CoxRegVals.AltHypo = CntlProp.AltHypo
        CoxRegVals.Alpha = CntlDetailProp.AdjAlpha
        CoxRegVals.Power = CntlDetailProp.Power

        If (CoxRegVals.Power = ConstantTable2.ConstantKeyValue(9)) Then

            CoxRegVals.Beta = ConstantTable2.ConstantKeyValue(9)

        Else

            CoxRegVals.Beta = ConstantTable2.ConstantKeyValue(0) - CoxRegVals.Power

        End If

        CoxRegVals.Rho = CntlDetailProp.ICC

        'Calc Control Values

        CoxRegVals.K1 = CntlDetailProp.Ki(ConstantTable2.ConstantHashValue(1))

        CoxRegVals.K2 = CntlDetailProp.Ki(NN)

        CoxRegVals.M1 = CntlDetailProp.Mi(ConstantTable2.ConstantHashValue(1))

        CoxRegVals.M2 = CntlDetailProp.Mi(NN)

        Call SurvivalPowerCalc.SumOfCeilingProducts(CoxRegVals.K1, CoxRegVals.K2, CoxRegVals.KK2, CoxRegVals.K, CoxRegVals.M1, CoxRegVals.M2, CoxRegVals.MM2, CoxRegVals.N1, CoxRegVals.N2, CoxRegVals.N)

        CoxRegVals.COV = CntlDetailProp.COV

        CoxRegVals.Pev1 = CntlDetailProp.Pevi(ConstantTable2.ConstantHashValue(1))

        CoxRegVals.Pev2 = CntlDetailProp.Pevi(NN)

        CoxRegVals.HR1 = CntlDetailProp.HRi(NN)

        CoxRegVals.HR0 = CntlDetailProp.HR0

        CoxRegVals.Rho = CntlDetailProp.ICC

        ENSDEx(CoxRegVals)

        CntlDetailProp.DEi(NN) = CoxRegVals.DE

        CntlDetailProp.DEi(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(9)

        CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(1)) = CoxRegVals.Events1

        CntlDetailProp.Ei(NN) = CoxRegVals.Events2

        ' The Ei total slot is seeded only when NN is ConstantHashValue(2); any other NN adds to
        ' whatever earlier calls left there. To build the same total as the other overload, the
        ' ConstantHashValue(2) call must come first, and repeating an NN counts its events twice.
        If (NN = ConstantTable2.ConstantHashValue(2)) Then

            CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(1))

        End If

        CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) = CntlDetailProp.Ei(ConstantTable2.ConstantHashValue(0)) + CntlDetailProp.Ei(NN)
        CntlDetailProp.PowerCalc(NN) = CoxRegVals.PowerTrial

    End Sub

    ''' <summary>
    ''' PSUM ends as the smallest PX entry from index ConstantHashValue(2) to PN, capped at the
    ''' start value ConstantKeyValue(0). For example, entries 0.8, 0.6 and 0.9 give 0.6 when the
    ''' start is larger. A PN past the end of PX raises an out-of-range error, and a PN below the
    ''' start index leaves PSUM at the start value.
    ''' </summary>
    Private Sub ENSminmax(ByRef PX As Double(), ByRef PN As Integer, ByRef PSUM As Double)

        Dim K, KLast As Integer

        PSUM = ConstantTable2.ConstantKeyValue(0)

        KLast = PN

        For K = ConstantTable2.ConstantHashValue(2) To KLast
            If ((PX(K) < PSUM)) Then PSUM = PX(K)
        Next K

    End Sub

    ''' <summary>
    ''' Increments the counter N, which the caller sees, and sets PNM. When N reaches
    ''' ConstantHashValue(1), PNM is a fixed table value. Otherwise, a gap at or below
    ''' ConstantKeyValue(0) first resets PI to PM, also visible to the caller.
    ''' </summary>
    Private Sub ENSNMaxMin(ByRef N As Integer, ByRef PI As Double, ByRef PM As Double, ByRef PNM As Double)

        Dim NCur As Integer

        Dim PD As Double

        N = N + ConstantTable2.ConstantHashValue(1)

        NCur = N

        If (NCur = ConstantTable2.ConstantHashValue(1)) Then

            PNM = ConstantTable2.ConstantKeyValue(19)

            Return

        End If

        PD = PM - PI

        If (PD <= ConstantTable2.ConstantKeyValue(0)) Then

            PI = PM

            PD = ConstantTable2.ConstantKeyValue(5)

        End If

        'Get PNM

        If (PD > ConstantTable2.ConstantKeyValue(42)) Then

            ' ConstantKeyValue(42), (44) and (46) are tested in that order, and the first one PD
            ' exceeds picks its factor. Fix drops the fraction toward zero, so 12.5 becomes 12 and
            ' -2.5 becomes -2.
            PNM = Fix(PI + PD * ConstantTable2.ConstantKeyValue(43))

            Return

        End If

        If (PD > ConstantTable2.ConstantKeyValue(44)) Then

            PNM = Fix(PI + PD * ConstantTable2.ConstantKeyValue(45))

            Return

        End If

        If (PD > ConstantTable2.ConstantKeyValue(46)) Then

            PNM = Fix(PI + PD * ConstantTable2.ConstantKeyValue(47))

            Return

        End If

        ' When no threshold is exceeded, PNM is the truncated quotient of PI plus PM over
        ' ConstantKeyValue(8).
        PNM = Fix((PI + PM) / ConstantTable2.ConstantKeyValue(8))

    End Sub

End Module
