' Computes approximate power for comparing each treatment group with the first group against two
' margins, DU and DL, plus small helpers for finding a minimum and a plot limit. SetGroupMeans
' loads one column of a power table into the detail record, including the per-set means in PSet.
' CalculateSetPower and CalculateGroupPower then expand those sets into numbered groups with
' labels, apply a Bonferroni-style alpha adjustment, and turn normal quantiles and standard errors
' into power. CalculateSetPower sizes PowerCalc and fills it for every group; CalculateGroupPower
' fills a single entry, so PowerCalc must already be dimensioned before it runs.
Option Strict Off
Option Explicit On
Imports System.Math
Friend Module PowerCalculations13
#Region "Simultaneous"
    '
    '*****************************************************
    'Sets the expected treatment values for one set
    '*****************************************************
    Private Sub SetGroupMeans(ByRef j As Integer,
                              ByRef group As Integer,
                              ByRef setIndex As Integer,
                              ByRef lo As Double,
                              ByRef hi As Double,
                              ByRef capd As PowerTypes.MCcntlPropDetailType,
                              ByRef pow As Double(,))

        Dim maxsets As Integer
        Dim k As Integer

        ' The position and group outputs are reset to 0 and both bounds to the same constant, so
        ' the caller starts from a known state; every argument is ByRef, so the caller sees these
        ' writes.
        j = 0
        group = 0
        lo = ConstantTable2.ConstantKeyValue(9)
        hi = ConstantTable2.ConstantKeyValue(9)
        ' Each field is read from column setIndex of pow, with the row chosen by a fixed
        ' ConstantTable2 index, so pow must have at least that many rows and setIndex must be a
        ' valid column.
        capd.Power = pow(1, setIndex)
        capd.Alpha = pow(ConstantTable2.ConstantHashValue(2), setIndex)
        capd.N = pow(ConstantTable2.ConstantHashValue(12), setIndex)
        capd.NBase = pow(ConstantTable2.ConstantHashValue(7), setIndex)
        capd.DU = pow(ConstantTable2.ConstantHashValue(26), setIndex)
        capd.DL = pow(ConstantTable2.ConstantHashValue(102), setIndex)

        'Set means for each set
        ReDim capd.PSet(capd.MaxSets)
        ' The ReDim above has no Preserve, so any earlier PSet contents are discarded; the new
        ' array has MaxSets+1 slots, so index MaxSets is valid.
        maxsets = capd.MaxSets
        ' Rows from the ConstantHashValue(15) index up to MaxSets hold the set means, so pow needs
        ' at least MaxSets rows; slots of PSet below the start index stay at 0.
        For k = ConstantTable2.ConstantHashValue(15) To maxsets
            capd.PSet(k) = pow(k, setIndex)
        Next k

    End Sub

    Private Sub CalculateSetPower(ByRef selalph As PowerTypes.MCcntlPropType,
                                  ByRef cd As PowerTypes.MCcntlPropDetailType)

        Dim MaxSets As Integer
        Dim g1 As Integer
        Dim label As Integer
        Dim setnum As Integer
        Dim g As Integer
        Dim k As Integer

        Dim SetNames As String()

        Dim TP, TDL, TDU, mdab, nA, nB, a, varTerm As Double
        Dim za, zb As Double
        Dim mpool, z, fbeta, pv, beta2 As Double
        Dim seL, seU, sdL, sdU, dU, dL, shift As Double
        Dim sz1, sqa, sz2, sqb As Double
        Dim pod As Integer

        ' Group sizes Ni are filled first, because N, nA and nB below all read them.
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), cd)

        'Sum of group sizes
        cd.N = ConstantTable2.ConstantKeyValue(5)
        ' N is rebuilt as a running sum over Ni(1..NumGroups) from the constant set just above, so
        ' any earlier N is replaced; for example, sizes 40, 60 and 60 add 160 to the start value.
        For k = 1 To cd.NumGroups
            cd.N += cd.Ni(k) 'group size
        Next k

        'Set up array to contain labels for set and group
        ReDim SetNames(ConstantTable2.ConstantHashValue(31) - 1)

        ' There is one label per set position, looked up by set number plus 1, and slot 0 stays
        ' empty; a set number past the array length would raise IndexOutOfRangeException.
        SetNames(0) = ""
        SetNames(1) = StringTable.GetString(296245)
        SetNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(295309)
        SetNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(295477)
        SetNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(295453)
        SetNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(295444)
        SetNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(295576)
        SetNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(295578)
        SetNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(295830)
        SetNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(295815)
        SetNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(302141)
        SetNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(302143)

        'For each group (level) set label, group size and mean
        label = 0
        ' P, Gcnt and SetLab are sized by NumGroups, so the total of NGroups over all sets must
        ' not exceed NumGroups; label runs 1, 2, 3 and onward across all sets.
        ReDim cd.P(cd.NumGroups)
        ReDim cd.Gcnt(cd.NumGroups)
        ReDim cd.SetLab(cd.NumGroups)
        ' setnum starts at -1, so the first set visited becomes 0 and takes SetNames(1).
        setnum = -1
        MaxSets = cd.MaxSets
        For g1 = ConstantTable2.ConstantHashValue(15) To MaxSets
            setnum = setnum + 1
            'Check for repeated measures
            If cd.NGroups(g1) > 1 Then
                ' MultipleTreatmentSets is incremented, never reset, so it adds to whatever count
                ' the record already held.
                cd.MultipleTreatmentSets += 1
            End If
            'Do same for each group at within a set (i.e in repeated measures design)
            For g = 1 To cd.NGroups(g1)
                ' Every group in a set shares that set's mean. For example, a set with NGroups 2
                ' and label X yields groups X1 and X2, each with Gcnt 2, while a single-group set
                ' keeps the plain label X.
                label = label + 1
                cd.P(label) = cd.PSet(g1) 'Set the mean
                cd.SetLab(label) = SetNames(setnum + 1) 'Set the text label
                'If repeated measures add group (i.e.level ) number
                If cd.NGroups(g1) > 1 Then
                    cd.SetLab(label) += g.ToString
                End If
                cd.Gcnt(label) = cd.NGroups(g1) 'store the number of levels for the set
            Next g
        Next g1

        ' PowerCalc is resized here, which clears earlier results; CalculateGroupPower writes into
        ' this array without resizing it.
        ReDim cd.PowerCalc(cd.NumGroups)

        'Set adjusted alpha and correction factor
        Select Case selalph.BonferroniOption
            ' Option 1 divides by NumGroups - 1, the number of comparisons with group 1, so alpha
            ' 0.05 with 5 groups gives 0.0125. Option 2 divides by a user value, and any other
            ' option leaves AdjAlpha as it was.
            Case 0
                selalph.AdjAlpha = cd.Alpha
            Case 1
                selalph.AdjAlpha = cd.Alpha / (cd.NumGroups - 1)
            Case 2
                selalph.AdjAlpha = cd.Alpha / selalph.BonferroniValue
        End Select
        cd.AdjAlpha = selalph.AdjAlpha

        ApproximationMath.StandardNormalQuantile(selalph.AdjAlpha)
        Abs(ApproximationMath.StandardNormalQuantile(selalph.AdjAlpha))

        'Do for each group
        For g = ConstantTable2.ConstantHashValue(2) To cd.NumGroups
            ' Group 1 is the reference, and every group from the ConstantHashValue(2) index onward
            ' is compared with P(1) and Ni(1).
            mdab = cd.P(1)
            TP = cd.P(g)
            TDU = cd.DU
            TDL = cd.DL
            nA = cd.Ni(1)
            nB = cd.Ni(g)
            ' varTerm grows as the groups shrink, since it scales 1/nB + 1/nA by a constant. It is
            ' added to the upper limit and subtracted from the lower limit, in proportion to
            ' shift.
            varTerm = (ConstantTable2.ConstantKeyValue(0) / nB + ConstantTable2.ConstantKeyValue(0) / nA) * ConstantTable2.ConstantKeyValue(11)
            a = ConstantTable2.ConstantKeyValue(0) - selalph.AdjAlpha
            ' za is taken at ConstantKeyValue(0) minus AdjAlpha and zb at AdjAlpha itself, so both
            ' sides use the same adjusted level.
            za = ApproximationMath.StandardNormalQuantile(a)
            zb = ApproximationMath.StandardNormalQuantile(selalph.AdjAlpha)
            varTerm = (ConstantTable2.ConstantKeyValue(0) / nB + ConstantTable2.ConstantKeyValue(0) / nA) * ConstantTable2.ConstantKeyValue(11)
            ' The sign is forced rather than taken from StandardNormalQuantile, so za stays in the upper
            ' tail and zb in the lower tail whichever tail the quantile is returned for.
            za = Abs(za)
            zb = -Abs(zb)

            ' Or works bitwise on the two flags, so either one being nonzero selects the
            ' approximation; otherwise the group gets a fixed constant instead of a computed
            ' power.
            If (selalph.ForceApprox Or selalph.CalcApproxPower) <> 0 Then
                'Use approximation
                selalph.ApproxUsedForExact = 1
                Select Case selalph.WhichTest
                    Case 0
                        ' The pooled mean weights each arm by its size: nA 40 at 0.3 and nB 60 at
                        ' 0.5 give (12 + 30) / 100 = 0.42. The null standard error then uses that
                        ' pooled value for both arms, while sdL uses each arm's own value.
                        mpool = (nA * mdab + nB * TP) / (nB + nA)
                        seL = TrialPowerCalculator.ComputeStandardError(mpool, mpool, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        seU = seL
                        sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdU = sdL
                        ' dU and dL are the difference between the group and reference means minus
                        ' each margin, so a single sdL/sdU standardises both.
                        dU = TP - mdab - TDU
                        dL = TP - mdab - TDL
                        shift = ConstantTable2.ConstantKeyValue(5)
                    Case 1
                        ' This test uses the unpooled means for the null error as well, so seL
                        ' equals sdL.
                        seL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        seU = seL
                        sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdU = sdL
                        dU = TP - mdab - TDU
                        dL = TP - mdab - TDL
                        shift = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        mpool = (nA * mdab + nB * TP) / (nB + nA)
                        seL = TrialPowerCalculator.ComputeStandardError(mpool, mpool, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        seU = seL
                        sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdU = sdL
                        dU = TP - mdab - TDU
                        dL = TP - mdab - TDL
                        ' Test 2 keeps the pooled null error of test 0 but uses a different shift
                        ' constant, which changes how far varTerm moves the two limits.
                        shift = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        z = TP - mdab - TDU
                        shift = ConstantTable2.ConstantKeyValue(0)
                        seL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        seU = seL
                        sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdU = sdL
                        dU = TP - mdab - TDU
                        dL = TP - mdab - TDL
                        shift = ConstantTable2.ConstantKeyValue(0)
                    Case Else
                        pod = 0
                        ' SolveBoundaryRoots runs once per margin, DU and then DL, producing the
                        ' pairs (sz1, sqa) and (sz2, sqb) used for the null standard error on each
                        ' side; pod is set to 0 before each call so both calls get the same
                        ' starting value.
                        TrialPowerCalculator.SolveBoundaryRoots(pod, nB, nA, TP, mdab, TDU, sz1, sqa)
                        pod = 0
                        TrialPowerCalculator.SolveBoundaryRoots(pod, nB, nA, TP, mdab, TDL, sz2, sqb)
                        seL = TrialPowerCalculator.ComputeStandardError(sz1, sqa, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        seU = TrialPowerCalculator.ComputeStandardError(sz2, sqb, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                        sdU = sdL
                        dU = TP - mdab - TDU
                        dL = TP - mdab - TDL
                        shift = ConstantTable2.ConstantKeyValue(5)
                        ' For this test, both null errors are scaled by Sqrt(Abs(N / (N -
                        ' ConstantKeyValue(0)))) with N = nB + nA; the Abs keeps the square root
                        ' defined if the ratio is negative.
                        If selalph.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                            seL = seL * Sqrt(Abs((nB + nA) / (nB + nA - ConstantTable2.ConstantKeyValue(0))))
                            seU = seU * Sqrt(Abs((nB + nA) / (nB + nA - ConstantTable2.ConstantKeyValue(0))))
                        End If
                End Select

                ' z standardises the upper limit and fbeta the lower limit with the alternative
                ' SD, and power is the normal probability between them, Phi(fbeta) - Phi(z).
                z = (dU + shift * varTerm + za * seL) / sdL
                fbeta = (dL - shift * varTerm + zb * seU) / sdU

                pv = ApproximationMath.StandardNormalCdf(fbeta) - ApproximationMath.StandardNormalCdf(z)
                ' An inverted band gives a negative difference, so these two checks hold pv
                ' between ConstantKeyValue(5) and ConstantKeyValue(0).
                If pv < ConstantTable2.ConstantKeyValue(5) Then pv = ConstantTable2.ConstantKeyValue(5)
                If pv > ConstantTable2.ConstantKeyValue(0) Then pv = ConstantTable2.ConstantKeyValue(0)
                beta2 = ConstantTable2.ConstantKeyValue(0) - pv

                ' The same T(WhichTest) entry is overwritten for each group, so after the loop it
                ' holds the last group's power and beta, while PowerCalc keeps one value per
                ' group.
                selalph.T(selalph.WhichTest).PowerTrial = pv
                selalph.T(selalph.WhichTest).BetaTrial = beta2
                selalph.T(selalph.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)

                cd.PowerCalc(g) = selalph.T(selalph.WhichTest).PowerTrial
            Else
                'Set effect size
                cd.PowerCalc(g) = ConstantTable2.ConstantKeyValue(9)
            End If

        Next g

    End Sub
    '
    'Set means for each set and calculate the power for one group
    Private Sub CalculateGroupPower(ByRef i As Integer,
                                    ByRef capa As PowerTypes.MCcntlPropType,
                                    ByRef capd As PowerTypes.MCcntlPropDetailType)

        Dim SetNames As String()
        Dim Gindex As Integer
        Dim nset As Integer
        Dim maxsets As Integer
        Dim g1 As Integer
        Dim g As Integer
        Dim TP, TDL, TDU, mdab, nA, nB, a, varTerm As Double
        Dim za, zb As Double
        Dim mpool, z, fbeta, pv As Double
        Dim seL, seU, sdL, sdU, dU, dL, shift As Double
        Dim sz1, sqa, sz2, sqb As Double
        Dim pod As Integer

        ' This method repeats the set expansion and alpha adjustment, then computes power for
        ' group i alone against group 1. N counts only the two compared arms, so Ni(1) 40 and
        ' Ni(i) 60 give 100.
        capd.N = capd.Ni(1) + capd.Ni(i)

        'For labeling power output
        'Set up array to contain labels for set and group
        ReDim SetNames(ConstantTable2.ConstantHashValue(31) - 1)

        SetNames(0) = ""
        ' The labels use different string IDs from CalculateSetPower but the same lookup by set
        ' number plus 1.
        SetNames(1) = StringTable.GetString(302330)
        SetNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(302296)
        SetNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(302298)
        SetNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(300275)
        SetNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(300277)
        SetNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(300279)
        SetNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(300265)
        SetNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(300267)
        SetNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(300297)
        SetNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(300479)
        SetNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(300460)

        Gindex = 0
        ' These ReDims clear P, Gcnt and SetLab before refilling them; PowerCalc is not resized
        ' here, so it must already hold index i.
        ReDim capd.P(capd.NumGroups)
        ReDim capd.Gcnt(capd.NumGroups)
        ReDim capd.SetLab(capd.NumGroups)

        nset = -1
        maxsets = capd.MaxSets
        For g1 = ConstantTable2.ConstantHashValue(15) To maxsets
            nset = nset + 1
            'Check for repeated measures
            If capd.NGroups(g1) > 1 Then
                ' As in CalculateSetPower, this count keeps growing across calls on the same
                ' record.
                capd.MultipleTreatmentSets += 1
            End If
            For g = 1 To capd.NGroups(g1)
                Gindex = Gindex + 1
                capd.P(Gindex) = capd.PSet(g1)
                capd.SetLab(Gindex) = SetNames(nset + 1)
                If capd.NGroups(g1) > 1 Then
                    capd.SetLab(Gindex) = capd.SetLab(Gindex) & g.ToString
                End If
                capd.Gcnt(Gindex) = capd.NGroups(g1)
            Next g
        Next g1

        'Set adjusted alpha 
        Select Case capa.BonferroniOption
            Case 0
                capa.AdjAlpha = capd.Alpha
            Case 1
                capa.AdjAlpha = capd.Alpha / (capd.NumGroups - 1)
            Case 2
                capa.AdjAlpha = capd.Alpha / capa.BonferroniValue
        End Select

        ' The same three options apply as above, and the result is copied to capd.AdjAlpha, which
        ' the quantiles below read.
        capd.AdjAlpha = capa.AdjAlpha

        ' i must lie within the bounds of P, and with i = 1 the group is compared with itself,
        ' which gives a zero mean difference.
        mdab = capd.P(1)
        TP = capd.P(i)
        TDL = capd.DL
        TDU = capd.DU
        nA = capd.Ni(1)
        nB = capd.Ni(i)
        varTerm = (ConstantTable2.ConstantKeyValue(0) / nB + ConstantTable2.ConstantKeyValue(0) / nA) * ConstantTable2.ConstantKeyValue(11)
        a = ConstantTable2.ConstantKeyValue(0) - capd.AdjAlpha
        za = ApproximationMath.StandardNormalQuantile(a)
        zb = ApproximationMath.StandardNormalQuantile(capd.AdjAlpha)
        varTerm = (ConstantTable2.ConstantKeyValue(0) / nB + ConstantTable2.ConstantKeyValue(0) / nA) * ConstantTable2.ConstantKeyValue(11)
        za = Abs(za)
        zb = -Abs(zb)
        ' pv starts at the fallback constant, so it holds a defined value whichever branch runs.
        pv = ConstantTable2.ConstantKeyValue(9)

        If (capa.ForceApprox Or capa.CalcApproxPower) <> 0 Then
            'Use approximation
            capa.ApproxUsedForExact = 1
            ' The test cases mirror CalculateSetPower exactly; only the inputs come from group i,
            ' and no T entry is written.
            Select Case capa.WhichTest
                Case 0
                    mpool = (nA * mdab + nB * TP) / (nB + nA)
                    seL = TrialPowerCalculator.ComputeStandardError(mpool, mpool, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    seU = seL
                    sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdU = sdL
                    dU = TP - mdab - TDU
                    dL = TP - mdab - TDL
                    shift = ConstantTable2.ConstantKeyValue(5)
                Case 1
                    seL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    seU = seL
                    sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdU = sdL
                    dU = TP - mdab - TDU
                    dL = TP - mdab - TDL
                    shift = ConstantTable2.ConstantKeyValue(5)
                Case 2
                    mpool = (nA * mdab + nB * TP) / (nB + nA)
                    seL = TrialPowerCalculator.ComputeStandardError(mpool, mpool, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    seU = seL
                    sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdU = sdL
                    dU = TP - mdab - TDU
                    dL = TP - mdab - TDL
                    shift = ConstantTable2.ConstantKeyValue(0)
                Case 3
                    TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    z = TP - mdab - TDU
                    shift = ConstantTable2.ConstantKeyValue(0)
                    seL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    seU = seL
                    sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdU = sdL
                    dU = TP - mdab - TDU
                    dL = TP - mdab - TDL
                    shift = ConstantTable2.ConstantKeyValue(0)
                Case Else
                    pod = 0
                    TrialPowerCalculator.SolveBoundaryRoots(pod, nB, nA, TP, mdab, TDU, sz1, sqa)
                    pod = 0
                    TrialPowerCalculator.SolveBoundaryRoots(pod, nB, nA, TP, mdab, TDL, sz2, sqb)
                    seL = TrialPowerCalculator.ComputeStandardError(sz1, sqa, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    seU = TrialPowerCalculator.ComputeStandardError(sz2, sqb, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdL = TrialPowerCalculator.ComputeStandardError(TP, mdab, nB, nA, ConstantTable2.ConstantKeyValue(49))
                    sdU = sdL
                    dU = TP - mdab - TDU
                    dL = TP - mdab - TDL
                    shift = ConstantTable2.ConstantKeyValue(5)
                    If capa.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                        seL = seL * Sqrt(Abs((nB + nA) / (nB + nA - ConstantTable2.ConstantKeyValue(0))))
                        seU = seU * Sqrt(Abs((nB + nA) / (nB + nA - ConstantTable2.ConstantKeyValue(0))))
                    End If
            End Select

            z = (dU + shift * varTerm + za * seL) / sdL
            fbeta = (dL - shift * varTerm + zb * seU) / sdU

            pv = ApproximationMath.StandardNormalCdf(fbeta) - ApproximationMath.StandardNormalCdf(z)
            If pv < ConstantTable2.ConstantKeyValue(5) Then pv = ConstantTable2.ConstantKeyValue(5)
            If pv > ConstantTable2.ConstantKeyValue(0) Then pv = ConstantTable2.ConstantKeyValue(0)

            ' Only entry i of PowerCalc changes, so other groups keep their values.
            capd.PowerCalc(i) = pv
        Else
            'Set effect size
            pv = ConstantTable2.ConstantKeyValue(9)
            capd.PowerCalc(i) = pv
        End If

    End Sub

    'Find the smallest value in the array
    Private Sub FindMinimum(ByRef values As Double(),
                            ByRef lastIndex As Integer,
                            ByRef minValue As Double)

        Dim k As Integer

        ' The scan starts from ConstantKeyValue(0) rather than from the first element. The result
        ' therefore never exceeds that constant, and it stays at that value when no element is
        ' smaller or when lastIndex is below the start index.
        minValue = ConstantTable2.ConstantKeyValue(0)
        ' Entries before the ConstantHashValue(2) index are never examined.
        For k = ConstantTable2.ConstantHashValue(2) To lastIndex
            If values(k) < minValue Then
                minValue = values(k)
            End If
        Next k

    End Sub

    'Determine a rounded limit of the plotting range
    Private Sub SetPlotLimit(ByRef q As Integer,
                             ByRef plotstartv As Double,
                             ByRef plotendv As Double,
                             ByRef plotlimit As Double)

        Dim count As Integer
        Dim range As Double

        ' q is the caller's counter and is incremented on every call; on the call that makes it 1,
        ' a fixed constant limit is returned without looking at the range.
        q += 1

        count = q
        If count = 1 Then
            plotlimit = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If

        ' A range at or below the ConstantKeyValue(0) threshold moves the start onto the end and
        ' replaces the range with a constant, and the caller sees the changed plotstartv.
        range = plotendv - plotstartv
        If range <= ConstantTable2.ConstantKeyValue(0) Then
            plotstartv = plotendv
            range = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The thresholds are tested in order and the first one exceeded wins; each applies its own
        ' fraction of the range to the start value.
        If range > ConstantTable2.ConstantKeyValue(42) Then
            ' Fix truncates toward zero, so 12.7 becomes 12 and -12.7 becomes -12.
            plotlimit = Fix(plotstartv + range * ConstantTable2.ConstantKeyValue(43))
            Exit Sub
        End If
        If range > ConstantTable2.ConstantKeyValue(44) Then
            plotlimit = Fix(plotstartv + range * ConstantTable2.ConstantKeyValue(45))
            Exit Sub
        End If
        If range > ConstantTable2.ConstantKeyValue(46) Then
            plotlimit = Fix(plotstartv + range * ConstantTable2.ConstantKeyValue(47))
            Exit Sub
        End If

        ' When no threshold is exceeded, the limit is the sum of start and end divided by a
        ' constant, truncated the same way.
        plotlimit = Fix((plotstartv + plotendv) / ConstantTable2.ConstantKeyValue(8))

    End Sub

#End Region
End Module
