Module GroupPowerHelpers

    Private Sub ESSetUp(ByRef SSP As Integer, ByRef SSPInc As Integer, ByRef I As Integer, ByRef MinES As Double, ByRef MaxES As Double, ByRef DP As PowerTypes.MCcntlPropDetailType, ByRef ESvIndexC As Double(,))
        Dim SetIdx As Integer

        SSP = 0
        SSPInc = 0
        MinES = ConstantTable2.ConstantKeyValue(9)
        MaxES = ConstantTable2.ConstantKeyValue(9)
        DP.Power = ESvIndexC(1, I)
        DP.Alpha = ESvIndexC(ConstantTable2.ConstantHashValue(2), I)
        DP.KTot = ESvIndexC(ConstantTable2.ConstantHashValue(12), I)
        ' KTot and N are read from the same row, so they start out equal.
        DP.N = ESvIndexC(ConstantTable2.ConstantHashValue(12), I)
        DP.KBase = ESvIndexC(ConstantTable2.ConstantHashValue(7), I)
        DP.NBase = DP.KBase

        ' ReDim without Preserve discards any earlier PSet contents. The set index doubles as the
        ' row number, so set k is read from ESvIndexC(k, I).
        ReDim DP.PSet(DP.MaxSets)
        For SetIdx = ConstantTable2.ConstantHashValue(15) To DP.MaxSets
            DP.PSet(SetIdx) = ESvIndexC(SetIdx, I)
        Next SetIdx
        DP.M = ESvIndexC(ConstantTable2.ConstantHashValue(26), I)
        DP.ICC = ESvIndexC(ConstantTable2.ConstantHashValue(68), I)
        DP.COV = ESvIndexC(ConstantTable2.ConstantHashValue(121), I)
        DP.SD = ESvIndexC(ConstantTable2.ConstantHashValue(64), I)
    End Sub

    ''' <summary>
    ''' Turns the per-set settings in DP into per-group arrays, then fills DP.PowerCalc for each
    ''' group compared with group 1.
    ''' </summary>
    Private Sub ESSetUp2(ByRef CP As PowerTypes.MCcntlPropType, ByRef DP As PowerTypes.MCcntlPropDetailType)
        Dim I As Integer
        Dim SSP As Integer
        Dim MaxGroups As Integer
        Dim TxIndex As Integer
        Dim TxCode As Integer
        Dim TotalTreatment As Integer

        Dim SSTx As String(), CRMean As PowerTypes.CRMeanType

        DP.NBase = DP.KBase

        ' Ki is copied from DP.Ni immediately after this call, so the call must come first.
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), DP)
        ' KTot starts from this constant, and the loop below adds each group's Ki to it.
        DP.KTot = ConstantTable2.ConstantKeyValue(5)

        ReDim DP.Ki(DP.NumGroups)

        For SSP = 1 To DP.NumGroups
            DP.Ki(SSP) = DP.Ni(SSP)
            DP.KTot = DP.KTot + DP.Ki(SSP)
        Next SSP

        SSTx = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        SSTx(0) = ""
        SSTx(1) = StringTable.GetString(198395)
        SSTx(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(198370)
        SSTx(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(198372)
        SSTx(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(198374)
        SSTx(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(198360)
        SSTx(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(198362)
        SSTx(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(198366)
        SSTx(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(198352)
        SSTx(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(198354)
        SSTx(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(198356)
        SSTx(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(198358)

        I = 0
        ' These arrays run from 0 to NumGroups. Index 0 of NSi holds the running total, and groups
        ' use 1..NumGroups. The combined NGroups count across all sets must not exceed NumGroups,
        ' or the writes below go out of range.
        DP.P = New Double(DP.NumGroups) {}
        DP.Mi = New Double(DP.NumGroups) {}
        DP.NSi = New Double(DP.NumGroups) {}
        DP.Gcnt = New Integer(DP.NumGroups) {}
        DP.SetLab = New String(DP.NumGroups) {}
        ' TxIndex starts at -1, so the first set is labelled SSTx(1), the second SSTx(2), and so
        ' on.
        TxIndex = -1
        DP.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        MaxGroups = DP.MaxSets

        For TxCode = ConstantTable2.ConstantHashValue(15) To MaxGroups
            TxIndex = TxIndex + 1
            If DP.NGroups(TxCode) > 1 Then
                ' MultipleTreatmentSets is only incremented here, never reset, so it keeps
                ' counting across calls.
                DP.MultipleTreatmentSets += 1
            End If
            For TotalTreatment = 1 To DP.NGroups(TxCode)
                I = I + 1
                DP.P(I) = DP.PSet(TxCode)
                DP.Mi(I) = DP.MSet(TxCode)
                ' When a set's cluster size equals this marker value, the common size DP.M is used
                ' instead.
                If DP.Mi(I) = ConstantTable2.ConstantKeyValue(49) Then DP.Mi(I) = DP.M
                DP.NSi(I) = DP.Mi(I) * DP.Ki(I)
                DP.NSi(0) = DP.NSi(0) + DP.NSi(I)
                DP.SetLab(I) = SSTx(TxIndex + 1)
                ' Groups that share a set get a numeric suffix. Example: with NGroups 1 and 2 for
                ' the first two sets, the groups are labelled SSTx(1), SSTx(2)&"1" and
                ' SSTx(2)&"2".
                If DP.NGroups(TxCode) > 1 Then DP.SetLab(I) &= TotalTreatment.ToString()
                DP.Gcnt(I) = DP.NGroups(TxCode)
            Next TotalTreatment
        Next TxCode

        ReDim DP.PowerCalc(DP.NumGroups)
        ' Option 1 divides alpha by NumGroups - 1; with alpha 0.05 and 5 groups it becomes 0.0125.
        ' Option 2 divides by a caller-supplied count. Any other option leaves CP.AdjAlpha
        ' unchanged, and that value is still copied into DP.
        Select Case CP.BonferroniOption
            Case 0
                CP.AdjAlpha = DP.Alpha
            Case 1
                CP.AdjAlpha = DP.Alpha / (DP.NumGroups - 1)
            Case 2
                CP.AdjAlpha = DP.Alpha / CP.BonferroniValue
        End Select
        DP.AdjAlpha = CP.AdjAlpha

        For I = ConstantTable2.ConstantHashValue(2) To DP.NumGroups
            CRMean.TestType = CP.WhichTest
            CRMean.AltHypo = CP.AltHypo
            CRMean.Alpha = DP.AdjAlpha
            CRMean.Power = DP.Power
            ' Beta is the complement of Power only when Power equals this constant; otherwise Beta
            ' is set to the constant itself.
            If CRMean.Power = ConstantTable2.ConstantKeyValue(9) Then
                CRMean.Beta = ConstantTable2.ConstantKeyValue(0) - CRMean.Power
            Else
                CRMean.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
            CRMean.Delta = DP.P(I) - DP.P(1)
            CRMean.Sigma = DP.SD
            CRMean.Rho = DP.ICC
            CRMean.K1 = DP.Ki(I)
            CRMean.K2 = DP.Ki(1)
            CRMean.M1 = DP.Mi(I)
            CRMean.M2 = DP.Mi(1)
            ' Receives the cluster counts and sizes from the lines above, along with the KK2, K,
            ' MM2, N1, N2 and N fields of CRMean.
            SurvivalPowerCalc.SumOfCeilingProducts(CRMean.K1, CRMean.K2, CRMean.KK2, CRMean.K, CRMean.M1, CRMean.M2, CRMean.MM2, CRMean.N1, CRMean.N2, CRMean.N)
            CRMean.COV = DP.COV
            MeanPowerCalc.ComputeMeanVariances(CRMean)
            ' PowerTrial is read only after ComputeMeanVariances has run on the fully filled
            ' CRMean.
            DP.PowerCalc(I) = CRMean.PowerTrial
        Next I

    End Sub

    Private Sub ESSetUp3(ByRef I As Integer, ByRef CP As PowerTypes.MCcntlPropType, ByRef DP As PowerTypes.MCcntlPropDetailType)
        Dim SSP As Integer
        Dim MSGMax As Integer
        Dim NKtx As Integer
        Dim GidxTx As Integer
        Dim TxCode As Integer
        Dim TotalTreatment As Integer

        Dim CRMean As PowerTypes.CRMeanType, SSTx As String()

        ' Ki is rebuilt from the Ni already in DP, and KTot is summed again from this constant.
        DP.KTot = ConstantTable2.ConstantKeyValue(5)

        ReDim DP.Ki(DP.NumGroups)

        For SSP = 1 To DP.NumGroups
            DP.Ki(SSP) = DP.Ni(SSP)
            DP.KTot = DP.KTot + DP.Ki(SSP)
        Next SSP

        SSTx = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        SSTx(0) = ""
        SSTx(1) = StringTable.GetString(198348)
        SSTx(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(198424)
        SSTx(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(198426)
        SSTx(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(198431)
        SSTx(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(198494)
        SSTx(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(198480)
        SSTx(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(198482)
        SSTx(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(198484)
        SSTx(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(198472)
        SSTx(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(198474)
        SSTx(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(198476)

        GidxTx = 0
        DP.P = New Double(DP.NumGroups) {}
        DP.Mi = New Double(DP.NumGroups) {}
        DP.NSi = New Double(DP.NumGroups) {}
        DP.Gcnt = New Integer(DP.NumGroups) {}
        DP.SetLab = New String(DP.NumGroups) {}
        NKtx = -1
        DP.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        MSGMax = DP.MaxSets

        For TxCode = ConstantTable2.ConstantHashValue(15) To MSGMax

            NKtx = NKtx + 1

            If DP.NGroups(TxCode) > 1 Then

                DP.MultipleTreatmentSets += 1

            End If

            For TotalTreatment = 1 To DP.NGroups(TxCode)

                GidxTx = GidxTx + 1
                DP.P(GidxTx) = DP.PSet(TxCode)
                DP.Mi(GidxTx) = DP.MSet(TxCode)
                If DP.Mi(GidxTx) = ConstantTable2.ConstantKeyValue(49) Then DP.Mi(GidxTx) = DP.M
                DP.NSi(GidxTx) = DP.Mi(GidxTx) * DP.Ki(GidxTx)
                DP.NSi(0) = DP.NSi(0) + DP.NSi(GidxTx)
                DP.SetLab(GidxTx) = SSTx(NKtx + 1)
                If DP.NGroups(TxCode) > 1 Then DP.SetLab(GidxTx) &= TotalTreatment.ToString()
                DP.Gcnt(GidxTx) = DP.NGroups(TxCode)
            Next TotalTreatment
        Next TxCode

        Select Case CP.BonferroniOption
            Case 0
                CP.AdjAlpha = DP.Alpha
            Case 1
                CP.AdjAlpha = DP.Alpha / (DP.NumGroups - 1)
            Case 2
                CP.AdjAlpha = DP.Alpha / CP.BonferroniValue
        End Select
        DP.AdjAlpha = CP.AdjAlpha

        CRMean.TestType = CP.WhichTest
        CRMean.AltHypo = CP.AltHypo
        CRMean.Alpha = DP.AdjAlpha
        CRMean.Power = DP.Power
        If CRMean.Power = ConstantTable2.ConstantKeyValue(9) Then
            CRMean.Beta = ConstantTable2.ConstantKeyValue(0) - CRMean.Power
        Else
            CRMean.Beta = ConstantTable2.ConstantKeyValue(9)
        End If
        CRMean.Delta = DP.P(I) - DP.P(1)
        CRMean.Sigma = DP.SD
        CRMean.Rho = DP.ICC
        CRMean.K1 = DP.Ki(I)
        CRMean.K2 = DP.Ki(1)
        CRMean.M1 = DP.Mi(I)
        CRMean.M2 = DP.Mi(1)
        SurvivalPowerCalc.SumOfCeilingProducts(CRMean.K1, CRMean.K2, CRMean.KK2, CRMean.K, CRMean.M1, CRMean.M2, CRMean.MM2, CRMean.N1, CRMean.N2, CRMean.N)
        CRMean.COV = DP.COV
        MeanPowerCalc.ComputeMeanVariances(CRMean)
        DP.PowerCalc(I) = CRMean.PowerTrial
    End Sub

    ''' <summary>
    ''' Scans Values from index ConstantHashValue(2) through LastIndex. If no element falls below
    ''' the starting constant, or the range is empty, MinValue stays at that constant.
    ''' </summary>
    Private Sub ESMinValue(ByRef Values As Double(), ByRef LastIndex As Integer, ByRef MinValue As Double)
        Dim Last As Integer
        Dim Idx As Integer

        MinValue = ConstantTable2.ConstantKeyValue(0)
        Last = LastIndex
        For Idx = ConstantTable2.ConstantHashValue(2) To Last
            If Values(Idx) < MinValue Then
                MinValue = Values(Idx)
            End If
        Next Idx
    End Sub

    Private Sub ESBinace(ByRef I As Integer, ByRef IncPvalue As Double, ByRef InitPvalue As Double, ByRef IncES As Double)
        Dim Range As Double

        I = I + 1
        If I = 1 Then
            ' The first call only sets a fixed starting step and does not read either p value.
            IncES = ConstantTable2.ConstantKeyValue(19)
            Return
        End If

        Range = InitPvalue - IncPvalue
        ' A gap at or below this constant resets IncPvalue to InitPvalue through ByRef, so the
        ' caller sees the change. Range is then replaced by a fixed value.
        If Range <= ConstantTable2.ConstantKeyValue(0) Then
            IncPvalue = InitPvalue
            Range = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The larger the gap, the earlier the branch that applies, each with its own multiplier.
        If Range > ConstantTable2.ConstantKeyValue(42) Then
            ' Fix truncates toward zero, so 17.8 becomes 17 and -17.8 becomes -17.
            IncES = Fix(IncPvalue + Range * ConstantTable2.ConstantKeyValue(43))
        ElseIf Range > ConstantTable2.ConstantKeyValue(44) Then
            IncES = Fix(IncPvalue + Range * ConstantTable2.ConstantKeyValue(45))
        ElseIf Range > ConstantTable2.ConstantKeyValue(46) Then
            IncES = Fix(IncPvalue + Range * ConstantTable2.ConstantKeyValue(47))
        Else
            ' When the gap is below every threshold, the step comes from the sum of the two p
            ' values divided by a constant.
            IncES = Fix((IncPvalue + InitPvalue) / ConstantTable2.ConstantKeyValue(8))
        End If

    End Sub

End Module
