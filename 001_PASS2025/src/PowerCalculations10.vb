' Turns a column of design settings and per-set treatment groups into power estimates for
' comparing group proportions against a control group. OptimMDesign loads one design column from
' the matrix MD into the detail record. MCmaineqioror and MCmaineqioral then flatten the treatment
' sets into one numbered group list and apply the alpha adjustment. Each then turns a normal
' critical value into power through TrialPowerCalculator. All routines share state through the
' ByRef cntl and cntldetail records, so the arrays sized in one step are indexed in later steps.
' MCAHval and MCMaxN are small helpers that find a minimum and pick a next sample-size candidate
' from a bracket.
Imports System.Math

Module PowerCalculations10

    ''' <summary>
    ''' Fills the detail record from column CurM of MD, where each named setting sits in a fixed row
    ''' and per-set proportions sit in the rows numbered like the sets themselves.
    ''' </summary>
    Private Sub OptimMDesign(ByRef trial As Integer, ByRef WhichM As Integer, ByRef CurM As Integer, ByRef TargetPower As Double, ByRef [Error] As Double, ByRef CntlDetail As PowerTypes.MCcntlPropDetailType, ByRef MD As Double(,))

        Dim TreatIter As Integer

        ' trial, WhichM, TargetPower and Error are all ByRef, so the caller's counters and targets
        ' are reset here before the new design is used.
        trial = ConstantTable2.ConstantHashValue(0)
        WhichM = ConstantTable2.ConstantHashValue(0)
        TargetPower = ConstantTable2.ConstantKeyValue(9)
        [Error] = ConstantTable2.ConstantKeyValue(9)
        CntlDetail.Power = MD(ConstantTable2.ConstantHashValue(1), CurM)
        CntlDetail.Alpha = MD(ConstantTable2.ConstantHashValue(2), CurM)
        CntlDetail.KTot = MD(ConstantTable2.ConstantHashValue(12), CurM)
        ' KTot and N read the same row, so they start equal for this design.
        CntlDetail.N = MD(ConstantTable2.ConstantHashValue(12), CurM)
        CntlDetail.KBase = MD(ConstantTable2.ConstantHashValue(7), CurM)
        CntlDetail.NBase = CntlDetail.KBase
        CntlDetail.NIM = MD(ConstantTable2.ConstantHashValue(64), CurM)
        CntlDetail.M = MD(ConstantTable2.ConstantHashValue(26), CurM)
        CntlDetail.ICC = MD(ConstantTable2.ConstantHashValue(68), CurM)
        ' PSet is resized so its upper bound equals MaxSets, which lets the loop below index it
        ' directly by set number.
        ReDim CntlDetail.PSet(CntlDetail.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        ' Set numbers double as row numbers in MD, so set TreatIter's proportion comes from row
        ' TreatIter of column CurM.
        For TreatIter = ConstantTable2.ConstantHashValue(15) To CntlDetail.MaxSets Step ConstantTable2.ConstantHashValue(1)
            CntlDetail.PSet(TreatIter) = MD(TreatIter, CurM)
        Next TreatIter

    End Sub

    ''' <summary>
    ''' Computes power for every non-control group against the control group, which is group
    ''' ConstantHashValue(1), and leaves the per-group results in PowerCalc.
    ''' </summary>
    Private Sub MCmaineqioror(ByRef cntl As PowerTypes.MCcntlPropType, ByRef cntldetail As PowerTypes.MCcntlPropDetailType)

        cntldetail.NBase = cntldetail.KBase
        Dim WhichSolve As Integer = ConstantTable2.ConstantHashValue(15)
        ' ComputeNiDistribution fills cntldetail.Ni, which the loop below copies into Ki, so it
        ' must run first.
        ButtonSetLoader.ComputeNiDistribution(WhichSolve, cntldetail)
        ' set starting values
        cntldetail.KTot = ConstantTable2.ConstantKeyValue(5)

        ' Ki, like the other per-group arrays, has NumGroups as its upper bound, so the total
        ' number of groups across all sets must not exceed NumGroups.
        ReDim cntldetail.Ki(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        Dim SetCnt As Integer
        For SetCnt = ConstantTable2.ConstantHashValue(1) To cntldetail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            cntldetail.Ki(SetCnt) = cntldetail.Ni(SetCnt)
            cntldetail.KTot += cntldetail.Ki(SetCnt)
        Next SetCnt

        ' Labels are placed by set position, so set k gets the label at slot k +
        ' ConstantHashValue(1), and sets beyond the filled slots get whatever that slot holds.
        Dim TempLab(ConstantTable2.ConstantHashValue(31) - 1) As String
        TempLab(ConstantTable2.ConstantHashValue(0)) = ""
        TempLab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(222331)
        TempLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(222318)
        TempLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(222304)
        TempLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(222383)
        TempLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(228620)
        TempLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(228728)
        TempLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(228730)
        TempLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(228732)
        TempLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(228734)
        TempLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(228720)
        TempLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(228722)

        ' GrpLab refers to the same array as TempLab, so no copy is made.
        Dim GrpLab() As String = TempLab

        Dim NSet, TreatIter, Group, GroupCnt, TreatCnt As Integer
        GroupCnt = ConstantTable2.ConstantHashValue(0)
        ReDim cntldetail.P(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.Mi(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.NSi(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.Gcnt(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.SetLab(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        TreatCnt = -1
        ' The slot at ConstantHashValue(0) holds the running total of NSi across all groups and is
        ' built up inside the loop.
        cntldetail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        NSet = cntldetail.MaxSets
        ' GroupCnt runs across sets and their groups in one sequence, so group g of set s gets the
        ' next free index, and Ki must already follow that same order.
        For TreatIter = ConstantTable2.ConstantHashValue(15) To NSet Step ConstantTable2.ConstantHashValue(1)
            TreatCnt += 1
            ' MultipleTreatmentSets is only added to here and never reset, so repeated calls keep
            ' counting up.
            If cntldetail.NGroups(TreatIter) > ConstantTable2.ConstantHashValue(1) Then cntldetail.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            For Group = ConstantTable2.ConstantHashValue(1) To cntldetail.NGroups(TreatIter) Step ConstantTable2.ConstantHashValue(1)
                GroupCnt += 1
                cntldetail.P(GroupCnt) = cntldetail.PSet(TreatIter)
                cntldetail.Mi(GroupCnt) = cntldetail.MSet(TreatIter)
                ' When a set's MSet equals ConstantKeyValue(49), the group uses the common cluster
                ' size M instead.
                If cntldetail.Mi(GroupCnt) = ConstantTable2.ConstantKeyValue(49) Then cntldetail.Mi(GroupCnt) = cntldetail.M
                ' NSi is cluster size times cluster count, for example Mi 20 and Ki 6 give NSi
                ' 120.
                cntldetail.NSi(GroupCnt) = cntldetail.Mi(GroupCnt) * cntldetail.Ki(GroupCnt)
                cntldetail.NSi(ConstantTable2.ConstantHashValue(0)) += cntldetail.NSi(GroupCnt)
                cntldetail.SetLab(GroupCnt) = GrpLab(TreatCnt + ConstantTable2.ConstantHashValue(1))
                'Name the group if more than one.
                If cntldetail.NGroups(TreatIter) > ConstantTable2.ConstantHashValue(1) Then cntldetail.SetLab(GroupCnt) &= Group.ToString
                cntldetail.Gcnt(GroupCnt) = cntldetail.NGroups(TreatIter)
            Next Group

        Next TreatIter

        Dim ZCrit As Double
        Dim CritVal As Double
        ReDim cntldetail.PowerCalc(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' A BonferroniOption other than 0, 1 or 2 leaves cntl.AdjAlpha at its earlier value, and
        ' that value is still copied into cntldetail.
        Select Case cntl.BonferroniOption
            Case 0
                cntl.AdjAlpha = cntldetail.Alpha
            Case 1
                cntl.AdjAlpha = cntldetail.Alpha / (cntldetail.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                cntl.AdjAlpha = cntldetail.Alpha / cntl.BonferroniValue
        End Select
        cntldetail.AdjAlpha = cntl.AdjAlpha
        ' The tail probability depends on cntl.AltHypo. If no case matches, CritVal stays at its
        ' Double default of zero before the quantile is taken.
        Select Case cntl.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                CritVal = cntldetail.AdjAlpha
            Case 1
                CritVal = ConstantTable2.ConstantKeyValue(0) - cntldetail.AdjAlpha
            Case 2
                CritVal = cntldetail.AdjAlpha / cntldetail.Sides
        End Select
        ZCrit = ApproximationMath.StandardNormalQuantile(CritVal)
        ' Abs makes ZCrit non-negative whichever tail StandardNormalQuantile returns. The sign is applied
        ' by the hypothesis branch below.
        ZCrit = Abs(ZCrit)

        Dim P0, Pa, M0, DEff, Pstar, NSr, downN, upN, Z0, Zbeta, Za, ZValue As Double
        Dim AltHypothesis As Integer
        ' Every group from ConstantHashValue(2) up is compared with the control group at
        ' ConstantHashValue(1). cntl.T(cntl.WhichTest) is overwritten on each pass, so after the
        ' loop it holds only the last group's values.
        For TreatCnt = ConstantTable2.ConstantHashValue(2) To cntldetail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            P0 = cntldetail.P(ConstantTable2.ConstantHashValue(1))
            Pa = cntldetail.P(TreatCnt)
            M0 = cntldetail.NIM
            ' The design effect grows linearly with the group's cluster size Mi at slope ICC.
            ' Dividing NSi by it turns subject counts into effective sizes for both arms.
            DEff = ConstantTable2.ConstantKeyValue(0) + (cntldetail.Mi(TreatCnt) - ConstantTable2.ConstantKeyValue(0)) * cntldetail.ICC
            NSr = cntldetail.NSi(ConstantTable2.ConstantHashValue(1)) / DEff
            Pstar = cntldetail.NSi(TreatCnt) / DEff
            AltHypothesis = ConstantTable2.ConstantHashValue(1)
            ' The boundary roots are always solved with the alternative code ConstantHashValue(1).
            ' downN and upN come back ByRef and only feed the null standard error Z0.
            TrialPowerCalculator.SolveBoundaryRoots(AltHypothesis, Pstar, NSr, Pa, P0, M0, downN, upN)
            Z0 = TrialPowerCalculator.ComputeStandardError(downN, upN, Pstar, NSr, M0)
            Zbeta = TrialPowerCalculator.ComputeStandardError(Pa, P0, Pstar, NSr, M0)
            ' The numerator compares the treatment proportion with the control proportion scaled
            ' by NIM. The two branches below either subtract or add ZCrit times Z0.
            Za = Pa - P0 * M0
            AltHypothesis = cntl.AltHypo

            ' Example: with Za 0.05, ZCrit 1.645, Z0 0.02 and Zbeta 0.025, ZValue is (0.05 −
            ' 0.0329) / 0.025 = 0.684, giving power of about 0.753. If AltHypo matches neither
            ' code, the previous PowerTrial is reused.
            If AltHypothesis = ConstantTable2.ConstantHashValue(1) Then
                ZValue = (Za - ZCrit * Z0) / Zbeta
                cntl.T(cntl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
                cntl.T(cntl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).PowerTrial
            ElseIf AltHypothesis = ConstantTable2.ConstantHashValue(2) Then
                ZValue = (Za + ZCrit * Z0) / Zbeta
                cntl.T(cntl.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(ZValue)
                cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).BetaTrial
            End If
            ' PowerCalc keeps each group's power because the T entry above does not survive the
            ' next pass.
            cntldetail.PowerCalc(TreatCnt) = cntl.T(cntl.WhichTest).PowerTrial

        Next TreatCnt

    End Sub

    ''' <summary>
    ''' Computes power for the single group GroupIndex against the control group. It does not call
    ''' ComputeNiDistribution or resize PowerCalc, so Ni and PowerCalc must already be filled and
    ''' sized by the caller.
    ''' </summary>
    Private Sub MCmaineqioral(ByRef GroupIndex As Integer, ByRef cntl As PowerTypes.MCcntlPropType, ByRef cntldetail As PowerTypes.MCcntlPropDetailType)

        ' set starting values
        cntldetail.KTot = ConstantTable2.ConstantKeyValue(5)

        ReDim cntldetail.Ki(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        Dim i As Integer
        For i = ConstantTable2.ConstantHashValue(1) To cntldetail.NumGroups Step ConstantTable2.ConstantHashValue(1)
            cntldetail.Ki(i) = cntldetail.Ni(i)
            cntldetail.KTot += cntldetail.Ki(i)
        Next i

        Dim TempLab(ConstantTable2.ConstantHashValue(31) - 1) As String
        TempLab(ConstantTable2.ConstantHashValue(0)) = ""
        TempLab(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(228898)
        TempLab(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(228868)
        TempLab(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(228099)
        TempLab(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(228101)
        TempLab(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(228103)
        TempLab(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(228221)
        TempLab(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(228223)
        TempLab(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(228209)
        TempLab(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(228211)
        TempLab(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(216700)
        TempLab(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(216691)

        Dim GrpLab() As String = TempLab

        Dim NSet, propcount, Treat, Group As Integer
        propcount = ConstantTable2.ConstantHashValue(0)
        ReDim cntldetail.P(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.Mi(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.NSi(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.Gcnt(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim cntldetail.SetLab(cntldetail.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        Treat = -1
        cntldetail.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        NSet = cntldetail.MaxSets
        ' This flattening matches MCmaineqioror, so a given GroupIndex points to the same set and
        ' group in both routines.
        For i = ConstantTable2.ConstantHashValue(15) To NSet Step ConstantTable2.ConstantHashValue(1)
            Treat += 1
            If cntldetail.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then cntldetail.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            For Group = ConstantTable2.ConstantHashValue(1) To cntldetail.NGroups(i) Step ConstantTable2.ConstantHashValue(1)
                propcount += 1
                cntldetail.P(propcount) = cntldetail.PSet(i)
                cntldetail.Mi(propcount) = cntldetail.MSet(i)
                If cntldetail.Mi(propcount) = ConstantTable2.ConstantKeyValue(49) Then cntldetail.Mi(propcount) = cntldetail.M
                cntldetail.NSi(propcount) = cntldetail.Mi(propcount) * cntldetail.Ki(propcount)
                cntldetail.NSi(ConstantTable2.ConstantHashValue(0)) += cntldetail.NSi(propcount)
                cntldetail.SetLab(propcount) = GrpLab(Treat + ConstantTable2.ConstantHashValue(1))
                'Name the group if more than one.
                If cntldetail.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then cntldetail.SetLab(propcount) &= Group.ToString
                cntldetail.Gcnt(propcount) = cntldetail.NGroups(i)
            Next Group

        Next i

        ' The alpha adjustment and critical value are built the same way as in MCmaineqioror,
        ' including leaving AdjAlpha and CritVal untouched for unmatched options.
        Select Case cntl.BonferroniOption
            Case 0
                cntl.AdjAlpha = cntldetail.Alpha
            Case 1
                cntl.AdjAlpha = cntldetail.Alpha / (cntldetail.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                cntl.AdjAlpha = cntldetail.Alpha / cntl.BonferroniValue
        End Select
        cntldetail.AdjAlpha = cntl.AdjAlpha
        Dim CritVal As Double
        Select Case cntl.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                CritVal = cntldetail.AdjAlpha
            Case 1
                CritVal = ConstantTable2.ConstantKeyValue(0) - cntldetail.AdjAlpha
            Case 2
                CritVal = cntldetail.AdjAlpha / cntldetail.Sides
        End Select
        Dim Zcrit As Double = ApproximationMath.StandardNormalQuantile(CritVal)
        Zcrit = Abs(Zcrit)

        Dim Z As Double = cntldetail.P(ConstantTable2.ConstantHashValue(1))               'Proportion of the control group
        Dim Pl As Double = cntldetail.P(GroupIndex)
        Dim MD As Double = cntldetail.NIM
        Dim DEff, Pstar, NSr, downN, upN, Z0, Zbeta, Za, ZValue As Double
        Dim H1 As Integer
        ' Only GroupIndex's cluster size sets the design effect, and the same divisor is also
        ' applied to the control group's NSi.
        DEff = ConstantTable2.ConstantKeyValue(0) + (cntldetail.Mi(GroupIndex) - ConstantTable2.ConstantKeyValue(0)) * cntldetail.ICC
        NSr = cntldetail.NSi(ConstantTable2.ConstantHashValue(1)) / DEff
        Pstar = cntldetail.NSi(GroupIndex) / DEff
        H1 = ConstantTable2.ConstantHashValue(1)
        ' As in the all-groups routine, SolveBoundaryRoots is always called with H1 set to
        ' ConstantHashValue(1). H1 is switched to cntl.AltHypo only afterwards, to choose the
        ' power formula.
        TrialPowerCalculator.SolveBoundaryRoots(H1, Pstar, NSr, Pl, Z, MD, downN, upN)
        Z0 = TrialPowerCalculator.ComputeStandardError(downN, upN, Pstar, NSr, MD)
        Zbeta = TrialPowerCalculator.ComputeStandardError(Pl, Z, Pstar, NSr, MD)
        Za = Pl - Z * MD
        H1 = cntl.AltHypo

        If H1 = ConstantTable2.ConstantHashValue(1) Then
            ZValue = (Za - Zcrit * Z0) / Zbeta
            cntl.T(cntl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
            cntl.T(cntl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).PowerTrial
        ElseIf H1 = ConstantTable2.ConstantHashValue(2) Then
            ZValue = (Za + Zcrit * Z0) / Zbeta
            cntl.T(cntl.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(ZValue)
            cntl.T(cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - cntl.T(cntl.WhichTest).BetaTrial
        End If
        ' Only the GroupIndex entry of PowerCalc is written, and other groups keep their earlier
        ' values.
        cntldetail.PowerCalc(GroupIndex) = cntl.T(cntl.WhichTest).PowerTrial

    End Sub

    ''' <summary>
    ''' Min1 starts at ConstantKeyValue(0) and only moves down, so it ends as the smaller of that
    ''' start value and the entries from index ConstantHashValue(2) through NumValues. If NumValues
    ''' is below that index, no entry is scanned.
    ''' </summary>
    Private Sub MCAHval(ByRef Values() As Double, ByRef NumValues As Integer, ByRef Min1 As Double)
        Dim Num As Integer
        Min1 = ConstantTable2.ConstantKeyValue(0)

        ' Example: if the scanned entries are 0.85, 0.62 and 0.90 and the start value is above
        ' 0.85, Min1 ends at 0.62.
        For Num = ConstantTable2.ConstantHashValue(2) To NumValues Step ConstantTable2.ConstantHashValue(1)
            If Values(Num) < Min1 Then
                Min1 = Values(Num)
            End If
        Next Num
    End Sub

    ''' <summary>
    ''' Picks a whole-number point inside the bracket LowN to HighN, taking a share of the gap that
    ''' depends on the gap's size, and returns it in MaxPower.
    ''' </summary>
    Private Sub MCMaxN(ByRef Groups As Integer, ByRef LowN As Double, ByRef HighN As Double, ByRef MaxPower As Double)
        Dim Discrys As Double
        ' Groups is ByRef, so the caller's count goes up by ConstantHashValue(1) on every call
        ' before the case test uses it.
        Groups += ConstantTable2.ConstantHashValue(1)
        Select Case Groups
            Case ConstantTable2.ConstantHashValue(1)
                MaxPower = ConstantTable2.ConstantKeyValue(19)
            Case Else
                ' A gap at or below ConstantKeyValue(0) means the bracket has closed or crossed,
                ' so LowN snaps to HighN and the gap is replaced by ConstantKeyValue(5).
                Discrys = HighN - LowN
                If Discrys <= ConstantTable2.ConstantKeyValue(0) Then
                    LowN = HighN
                    Discrys = ConstantTable2.ConstantKeyValue(5)
                End If
                ' Larger gaps are checked first, so each gap size uses exactly one multiplier. Fix
                ' truncates toward zero, so the result has no fractional part.
                If Discrys > ConstantTable2.ConstantKeyValue(42) Then
                    MaxPower = Fix(LowN + Discrys * ConstantTable2.ConstantKeyValue(43))
                ElseIf Discrys > ConstantTable2.ConstantKeyValue(44) Then
                    MaxPower = Fix(LowN + Discrys * ConstantTable2.ConstantKeyValue(45))
                ElseIf Discrys > ConstantTable2.ConstantKeyValue(46) Then
                    MaxPower = Fix(LowN + Discrys * ConstantTable2.ConstantKeyValue(47))
                Else
                    ' Small gaps skip the fractional step and use the sum of both bounds divided
                    ' by ConstantKeyValue(8).
                    MaxPower = Fix((LowN + HighN) / ConstantTable2.ConstantKeyValue(8))
                End If
        End Select
    End Sub

End Module
