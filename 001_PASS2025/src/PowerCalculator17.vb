''' <summary>
''' Fills a detail record from one column of a two-dimensional result array, expands per-set
''' settings into per-group arrays, and works out a power figure for treatment groups against group
''' 1 through SurvivalPowerCalc.SumOfCeilingProducts and CrmPowerSolver.SolvePowerTrial.
''' SetupTreatmentGroups does the full pass: it gets group sizes from
''' ButtonSetLoader.ComputeNiDistribution, builds labels, sizes and the adjusted alpha, then solves
''' every group from 2 upward. SetupGroupPower repeats the same expansion but solves one group
''' index, and it needs allp.Ni filled and allp.PowerCalc already sized, which SetupTreatmentGroups
''' provides. FindMinimum and EstimateNextValue are small search helpers: one scans an array for its
''' smallest entry, the other proposes the next trial value from a low and a high bound.
''' </summary>
Module PowerCalculator17
    ''' <summary>
    ''' Copies column col of o into pec, with row 1 giving power and row 2 alpha. Set proportions
    ''' come from rows whose number equals the set number, up to pec.MaxSets, so o needs at least
    ''' MaxSets rows. All four index and bound arguments are reset to table constants on entry,
    ''' whatever the caller passed.
    ''' </summary>
    Private Sub ReadDetailColumn(ByRef firstIndex As Integer, ByRef secondIndex As Integer, ByRef col As Integer,
                                 ByRef lowerValue As Double, ByRef upperValue As Double,
                                 ByRef pec As PowerTypes.MCcntlPropDetailType, ByRef o As Double(,))
        Dim altpec As New PowerTypes.CRMeanType
        Dim noalpec As New PowerTypes.CRM2Type
        Dim lastSet As Integer
        Dim setNo As Integer
        firstIndex = ConstantTable2.ConstantHashValue(0)
        secondIndex = ConstantTable2.ConstantHashValue(0)
        lowerValue = ConstantTable2.ConstantKeyValue(9)
        upperValue = ConstantTable2.ConstantKeyValue(9)
        pec.Power = o(1, col)
        pec.Alpha = o(2, col)
        pec.KTot = o(ConstantTable2.ConstantHashValue(12), col)
        pec.N = o(ConstantTable2.ConstantHashValue(12), col)
        pec.KBase = o(ConstantTable2.ConstantHashValue(7), col)
        pec.NBase = pec.KBase
        ' ReDim discards any earlier PSet contents and sizes it to MaxSets, so slot setNo can take
        ' row setNo of o.
        ReDim pec.PSet(pec.MaxSets)
        lastSet = pec.MaxSets
        For setNo = ConstantTable2.ConstantHashValue(15) To lastSet
            pec.PSet(setNo) = o(setNo, col)
        Next
        pec.M = o(ConstantTable2.ConstantHashValue(26), col)
        pec.ICC = o(ConstantTable2.ConstantHashValue(68), col)
        pec.COV = o(ConstantTable2.ConstantHashValue(121), col)
        pec.SD = o(ConstantTable2.ConstantHashValue(64), col)
        pec.DU = o(ConstantTable2.ConstantHashValue(65), col)
        pec.DL = o(ConstantTable2.ConstantHashValue(19), col)
        altpec.LimitsEqual = noalpec.LimitsEqual
        altpec.TestType = noalpec.TestType
        altpec.Alpha = o(2, col)
        altpec.Power = o(1, col)
        ' Beta is a table constant minus power, unless power equals the same constant used to
        ' reset the bounds above; then beta and o's beta row both get that constant. This is the
        ' one write this method makes into o.
        If altpec.Power <> ConstantTable2.ConstantKeyValue(9) Then
            altpec.Beta = ConstantTable2.ConstantKeyValue(0) - altpec.Power
            o(ConstantTable2.ConstantHashValue(20), col) = altpec.Beta
        Else
            altpec.Beta = ConstantTable2.ConstantKeyValue(9)
            o(ConstantTable2.ConstantHashValue(20), col) = ConstantTable2.ConstantKeyValue(9)
        End If
        altpec.EU = o(ConstantTable2.ConstantHashValue(65), col)
        altpec.EL = o(ConstantTable2.ConstantHashValue(19), col)
        altpec.Sigma = o(ConstantTable2.ConstantHashValue(64), col)
        altpec.Rho = o(ConstantTable2.ConstantHashValue(68), col)
        Call SurvivalPowerCalc.SumOfCeilingProducts(altpec.K1, altpec.K2, altpec.KK2, altpec.K, altpec.M1,
                                                    altpec.M2, altpec.MM2, altpec.N1, altpec.N2, altpec.N)
        altpec.COV = o(ConstantTable2.ConstantHashValue(121), col)
        altpec.AltHypo = noalpec.AltHypo
    End Sub

    ''' <summary>
    ''' Expands per-set settings into per-group arrays, sets the adjusted alpha on both pec and
    ''' allp, then fills allp.PowerCalc(2..NumGroups) by solving each group against group 1. It
    ''' relies on allp.MaxSets, NGroups, PSet, MSet, M, Alpha, Power, SD, ICC, COV, DU and DL being
    ''' set, for example by ReadDetailColumn.
    ''' </summary>
    Private Sub SetupTreatmentGroups(ByRef pec As PowerTypes.MCcntlPropType, ByRef allp As PowerTypes.MCcntlPropDetailType)
        Dim groupNo As Integer
        Dim setCount As Integer
        Dim lastSet As Integer
        Dim setNo As Integer
        Dim altpec As New PowerTypes.CRMeanType
        allp.NBase = allp.KBase
        ' wt serves only as an argument to ComputeNiDistribution; it is reused as the loop bound
        ' right after.
        Dim wt As Integer = ConstantTable2.ConstantHashValue(15)
        Call ButtonSetLoader.ComputeNiDistribution(wt, allp)
        allp.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim allp.Ki(allp.NumGroups)
        wt = allp.NumGroups
        Dim i As Integer
        ' KTot becomes the table starting constant plus the sum of Ki over groups 1 to NumGroups,
        ' and each Ki is a copy of the Ni just computed.
        For i = 1 To wt
            allp.Ki(i) = allp.Ni(i)
            allp.KTot += allp.Ki(i)
        Next
        ' name holds one label per treatment set, picked as name(setCount + 1), so the first set
        ' visited gets name(1), the next name(2), and so on.
        Dim name(ConstantTable2.ConstantHashValue(31) - 1) As String
        name(ConstantTable2.ConstantHashValue(0)) = ""
        name(1) = StringTable.GetString(203510)
        name(2) = StringTable.GetString(203484)
        name(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(203486)
        name(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(203472)
        name(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(213177)
        name(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(213179)
        name(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(213172)
        name(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(213596)
        name(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(240980)
        name(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(240982)
        name(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(240965)
        groupNo = 0
        ReDim allp.P(allp.NumGroups)
        ReDim allp.Mi(allp.NumGroups)
        ReDim allp.NSi(allp.NumGroups)
        ReDim allp.Gcnt(allp.NumGroups)
        ReDim allp.SetLab(allp.NumGroups)
        ' setCount starts at -1 so the first pass of the set loop raises it to 0 and selects
        ' name(1).
        setCount = -1
        allp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        lastSet = allp.MaxSets
        ' Groups are numbered one after another across sets. For example, a first set with one
        ' group and a second with two give groups 1, 2 and 3, labelled name(1), name(2)+"1" and
        ' name(2)+"2". The sum of NGroups over the sets must not exceed NumGroups, or P, Mi and
        ' the other arrays go out of bounds.
        For setNo = ConstantTable2.ConstantHashValue(15) To lastSet
            setCount += 1
            If allp.NGroups(setNo) > 1 Then allp.MultipleTreatmentSets += 1
            For ns1 As Integer = 1 To allp.NGroups(setNo)
                groupNo += 1
                allp.P(groupNo) = allp.PSet(setNo)
                allp.Mi(groupNo) = allp.MSet(setNo)
                ' A set size equal to table constant 49 means the set takes the common size allp.M
                ' instead.
                If allp.Mi(groupNo) = ConstantTable2.ConstantKeyValue(49) Then allp.Mi(groupNo) = allp.M
                allp.NSi(groupNo) = allp.Mi(groupNo) * allp.Ki(groupNo)
                ' The NSi slot at index ConstantHashValue(0) gathers the running total of all
                ' group sizes, counted from the starting constant set before the loop.
                allp.NSi(ConstantTable2.ConstantHashValue(0)) += allp.NSi(groupNo)
                allp.SetLab(groupNo) = name(setCount + 1)
                If allp.NGroups(setNo) > 1 Then allp.SetLab(groupNo) &= ns1.ToString()
                allp.Gcnt(groupNo) = allp.NGroups(setNo)
            Next
        Next
        ReDim allp.PowerCalc(allp.NumGroups)
        ' Option 0 keeps alpha, option 1 divides it by the number of comparisons with group 1, and
        ' option 2 divides it by the user's BonferroniValue. For example, alpha 0.05 with 4 groups
        ' under option 1 gives 0.05 / 3 ≈ 0.0167. Any other option leaves pec.AdjAlpha as it was.
        Select Case pec.BonferroniOption
            Case 0
                pec.AdjAlpha = allp.Alpha
            Case 1
                pec.AdjAlpha = allp.Alpha / (allp.NumGroups - 1)
            Case 2
                pec.AdjAlpha = allp.Alpha / pec.BonferroniValue
        End Select
        allp.AdjAlpha = pec.AdjAlpha
        ' Group 1 is the reference, so PowerCalc(1) is never written here. Each later group i is
        ' compared with it through Delta = P(i) - P(1), with group i's size and cluster count as
        ' K1 and M1 and group 1's as K2 and M2.
        For i = 2 To allp.NumGroups
            With pec
                altpec.LimitsEqual = .LimitsEqual : altpec.AltHypo = .AltHypo
                altpec.TestType = .WhichTest : altpec.Alpha = allp.AdjAlpha
                altpec.Power = allp.Power
                If altpec.Power <> ConstantTable2.ConstantKeyValue(9) Then
                    altpec.Beta = ConstantTable2.ConstantKeyValue(0) - altpec.Power
                Else
                    altpec.Beta = ConstantTable2.ConstantKeyValue(9)
                End If
            End With
            altpec.Delta = allp.P(i) - allp.P(1)
            altpec.Sigma = allp.SD
            altpec.Rho = allp.ICC
            altpec.K1 = allp.Ki(i)
            altpec.K2 = allp.Ki(1)
            altpec.M1 = allp.Mi(i)
            altpec.M2 = allp.Mi(1)
            Call SurvivalPowerCalc.SumOfCeilingProducts(altpec.K1, altpec.K2, altpec.KK2, altpec.K, altpec.M1,
                                                        altpec.M2, altpec.MM2, altpec.N1, altpec.N2, altpec.N)
            altpec.COV = allp.COV
            altpec.EU = allp.DU
            altpec.EL = allp.DL
            ' SolvePowerTrial works only from the fields of altpec filled above and leaves its
            ' answer in altpec.PowerTrial.
            Call CrmPowerSolver.SolvePowerTrial(altpec)
            allp.PowerCalc(i) = altpec.PowerTrial
        Next
    End Sub

    ''' <summary>
    ''' Does the same per-group expansion as SetupTreatmentGroups, with a different label set, but
    ''' solves power only for group i against group 1. i must lie between 1 and NumGroups, and i = 1
    ''' gives a Delta of zero.
    ''' </summary>
    Private Sub SetupGroupPower(ByRef i As Integer, ByRef pec As PowerTypes.MCcntlPropType, ByRef allp As PowerTypes.MCcntlPropDetailType)
        Dim groupNo As Integer
        Dim setCount As Integer
        Dim altpec As New PowerTypes.CRMeanType
        Dim lastSet As Integer
        Dim setNo As Integer
        ' Ki is copied from allp.Ni without calling ComputeNiDistribution, so Ni must already hold
        ' the group sizes.
        allp.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim allp.Ki(allp.NumGroups)
        For ns1 As Integer = 1 To allp.NumGroups
            allp.Ki(ns1) = allp.Ni(ns1)
            allp.KTot += allp.Ki(ns1)
        Next
        Dim name(ConstantTable2.ConstantHashValue(31) - 1) As String
        name(ConstantTable2.ConstantHashValue(0)) = ""
        name(1) = StringTable.GetString(241149)
        name(2) = StringTable.GetString(241102)
        name(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(230333)
        name(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(230335)
        name(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(230321)
        name(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(230323)
        name(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(230315)
        name(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(230317)
        name(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(230319)
        name(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(230297)
        name(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(236603)
        groupNo = 0
        ReDim allp.P(allp.NumGroups)
        ReDim allp.Mi(allp.NumGroups)
        ReDim allp.NSi(allp.NumGroups)
        ReDim allp.Gcnt(allp.NumGroups)
        ReDim allp.SetLab(allp.NumGroups)
        setCount = -1
        allp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        lastSet = allp.MaxSets
        For setNo = ConstantTable2.ConstantHashValue(15) To lastSet
            setCount += 1
            If allp.NGroups(setNo) > 1 Then allp.MultipleTreatmentSets += 1
            For ns As Integer = 1 To allp.NGroups(setNo)
                groupNo += 1
                allp.P(groupNo) = allp.PSet(setNo)
                allp.Mi(groupNo) = allp.MSet(setNo)
                If allp.Mi(groupNo) = ConstantTable2.ConstantKeyValue(49) Then allp.Mi(groupNo) = allp.M
                allp.NSi(groupNo) = allp.Mi(groupNo) * allp.Ki(groupNo)
                allp.NSi(ConstantTable2.ConstantHashValue(0)) += allp.NSi(groupNo)
                allp.SetLab(groupNo) = name(setCount + 1)
                If allp.NGroups(setNo) > 1 Then allp.SetLab(groupNo) &= ns.ToString()
                allp.Gcnt(groupNo) = allp.NGroups(setNo)
            Next
        Next
        Select Case pec.BonferroniOption
            Case 0
                pec.AdjAlpha = allp.Alpha
            Case 1
                pec.AdjAlpha = allp.Alpha / (allp.NumGroups - 1)
            Case 2
                pec.AdjAlpha = allp.Alpha / pec.BonferroniValue
        End Select
        allp.AdjAlpha = pec.AdjAlpha
        altpec.LimitsEqual = pec.LimitsEqual : altpec.AltHypo = pec.AltHypo
        altpec.TestType = pec.WhichTest : altpec.Alpha = allp.AdjAlpha
        altpec.Power = allp.Power
        If altpec.Power <> ConstantTable2.ConstantKeyValue(9) Then
            altpec.Beta = ConstantTable2.ConstantKeyValue(0) - altpec.Power
        Else
            altpec.Beta = ConstantTable2.ConstantKeyValue(9)
        End If
        altpec.Delta = allp.P(i) - allp.P(1)
        altpec.Sigma = allp.SD
        altpec.Rho = allp.ICC
        altpec.K1 = allp.Ki(i)
        altpec.K2 = allp.Ki(1)
        altpec.M1 = allp.Mi(i)
        altpec.M2 = allp.Mi(1)
        Call SurvivalPowerCalc.SumOfCeilingProducts(altpec.K1, altpec.K2, altpec.KK2, altpec.K, altpec.M1,
                                                    altpec.M2, altpec.MM2, altpec.N1, altpec.N2, altpec.N)
        altpec.COV = allp.COV
        altpec.EU = allp.DU
        altpec.EL = allp.DL
        Call CrmPowerSolver.SolvePowerTrial(altpec)
        ' PowerCalc is not resized here, so it must already have at least i + 1 slots.
        allp.PowerCalc(i) = altpec.PowerTrial
    End Sub

    ''' <summary>
    ''' Gives in nfs the smallest of n(2) through n(nt), skipping n(1). The search starts from a
    ''' table constant, so the result never exceeds that constant, and for nt below 2 the constant
    ''' itself is returned.
    ''' </summary>
    Private Sub FindMinimum(ByRef n() As Double, ByRef nt As Integer, ByRef nfs As Double)
        Dim i As Integer
        nfs = ConstantTable2.ConstantKeyValue(0)
        For i = 2 To nt
            If n(i) < nfs Then nfs = n(i)
        Next
    End Sub

    ''' <summary>
    ''' Advances iteration by one and picks the next trial value. The first call returns a fixed
    ''' table constant without looking at the bounds. Later calls go from lowValue by a fraction of
    ''' the gap that depends on which threshold the gap exceeds.
    ''' </summary>
    Private Sub EstimateNextValue(ByRef iteration As Integer, ByRef lowValue As Double, ByRef highValue As Double, ByRef estimate As Double)
        Dim current As Integer
        Dim gap As Double
        iteration += 1
        current = iteration
        If current = 1 Then
            estimate = ConstantTable2.ConstantKeyValue(19)
            Return
        End If
        gap = highValue - lowValue
        ' When the gap is not above this constant, lowValue is moved onto highValue and the gap is
        ' replaced by another constant. That changes the caller's lowValue, since it is passed
        ' ByRef.
        If gap <= ConstantTable2.ConstantKeyValue(0) Then
            lowValue = highValue
            gap = ConstantTable2.ConstantKeyValue(5)
        End If
        ' The thresholds are tested in this order, and the first one the gap exceeds sets the
        ' fraction of the gap added to lowValue. Fix truncates toward zero, so the estimate is
        ' always a whole number.
        If gap > ConstantTable2.ConstantKeyValue(42) Then
            estimate = Fix(lowValue + gap * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(44) Then
            estimate = Fix(lowValue + gap * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(46) Then
            estimate = Fix(lowValue + gap * ConstantTable2.ConstantKeyValue(47))
            Return
        End If
        ' When no threshold is exceeded, the estimate is the sum of the two bounds divided by a
        ' table constant, truncated by Fix.
        estimate = Fix((lowValue + highValue) / ConstantTable2.ConstantKeyValue(8))
    End Sub

End Module
