' These routines turn per-set proportions and sample sizes into power values for comparisons of
' each group against the group at index ConstantHashValue(1). LoadSetParameters copies one column
' of a parameter matrix into a detail record. ComputeGroupPowers first fills Ni through
' ButtonSetLoader.ComputeNiDistribution, then runs a fixed sequence: it flattens sets into
' per-group arrays, adjusts alpha by the Bonferroni option, takes a critical value from
' StandardNormalQuantile, and applies StandardNormalCdf for each group. ComputeSinglePower repeats
' that sequence for one group j, but it relies on Ni and PowerCalc being prepared beforehand.
' FindMinimum and NextTrialN are small search helpers.
Imports System.Math

Module PowerSetBuilder
    ''' <summary>
    ''' numGrp selects the column of ii to read. fg.MaxSets must already be set, because PSet is
    ''' sized from it and rows up to MaxSets are read. kk, jj, AlphaSub and AlphaNorm are reset for
    ''' the caller.
    ''' </summary>
    Private Sub LoadSetParameters(ByRef kk As Integer, ByRef jj As Integer, ByRef numGrp As Integer, ByRef AlphaSub As Double, ByRef AlphaNorm As Double, ByRef fg As PowerTypes.MCcntlPropDetailType, ByRef ii(,) As Double)
        Dim setNo As Integer
        kk = ConstantTable2.ConstantHashValue(0)
        jj = ConstantTable2.ConstantHashValue(0)
        AlphaSub = ConstantTable2.ConstantKeyValue(9)
        AlphaNorm = ConstantTable2.ConstantKeyValue(9)
        fg.Power = ii(ConstantTable2.ConstantHashValue(1), numGrp)
        fg.Alpha = ii(ConstantTable2.ConstantHashValue(2), numGrp)
        fg.N = ii(ConstantTable2.ConstantHashValue(12), numGrp)
        fg.NBase = ii(ConstantTable2.ConstantHashValue(7), numGrp)
        fg.Delta = ii(ConstantTable2.ConstantHashValue(26), numGrp)
        ' ReDim without Preserve discards the old PSet; entries below the starting index
        ' ConstantHashValue(15) stay at zero.
        ReDim fg.PSet(fg.MaxSets)
        For setNo = ConstantTable2.ConstantHashValue(15) To fg.MaxSets
            fg.PSet(setNo) = ii(setNo, numGrp)
        Next
    End Sub

    ''' <summary>
    ''' All groups are compared with the reference group, and each power goes to gkd.PowerCalc. The
    ''' last group's trial values are also left in fg.T(fg.WhichTest), because each iteration
    ''' overwrites them.
    ''' </summary>
    Private Sub ComputeGroupPowers(ByRef fg As PowerTypes.MCcntlPropType, ByRef gkd As PowerTypes.MCcntlPropDetailType)
        Dim wrkc() As String, set1, j, setNo, group2, i, grpNo As Integer
        Dim Wshare, adj, inc, fra, delta, rri, rra, AltPower, fre, Ess, mn, Fdf, NMin, TXW, Sshare As Double

        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), gkd)
        ' N is reset before the loop, so it ends as the sum of Ni over all groups that
        ' ComputeNiDistribution has just filled.
        gkd.N = ConstantTable2.ConstantKeyValue(5)
        For i = ConstantTable2.ConstantHashValue(1) To gkd.NumGroups    ' accumulate group sizes
            gkd.N += gkd.Ni(i)
        Next
        ' Label stems are indexed by set1 + ConstantHashValue(1), so the number of sets must keep
        ' that index within the array's twelve entries.
        wrkc = {"", StringTable.GetString(3281129), StringTable.GetString(3281106), StringTable.GetString(3281207), StringTable.GetString(3281165), StringTable.GetString(3281153), StringTable.GetString(3281505), StringTable.GetString(3281511), StringTable.GetString(3281577), StringTable.GetString(3281543), StringTable.GetString(3281709), StringTable.GetString(3281691)}

        j = ConstantTable2.ConstantHashValue(0)
        ' These ReDims clear SetLab, P and Gcnt. The counter j runs across the groups of all sets
        ' in turn, so the NGroups values summed over all sets must not exceed NumGroups.
        ReDim gkd.SetLab(gkd.NumGroups)
        set1 = -1
        ReDim gkd.P(gkd.NumGroups)
        ReDim gkd.Gcnt(gkd.NumGroups)
        For setNo = ConstantTable2.ConstantHashValue(15) To gkd.MaxSets
            set1 += ConstantTable2.ConstantHashValue(1)
            ' MultipleTreatmentSets is only incremented here, never reset, so it accumulates
            ' across calls unless the caller clears it.
            If gkd.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                gkd.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For group2 = ConstantTable2.ConstantHashValue(1) To gkd.NGroups(setNo)
                j += ConstantTable2.ConstantHashValue(1)
                gkd.P(j) = gkd.PSet(setNo)
                gkd.SetLab(j) = wrkc(set1 + ConstantTable2.ConstantHashValue(1))     ' this sets the labels
                ' Within a set of several groups, every flattened entry shares the set's
                ' proportion and stem; the loop counter is appended to tell them apart, and Gcnt
                ' records the set's group count.
                If gkd.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                    gkd.SetLab(j) += group2.ToString
                End If
                gkd.Gcnt(j) = gkd.NGroups(setNo)
            Next
        Next

        ' PowerCalc is cleared here. Entries below the loop start ConstantHashValue(2) stay zero,
        ' and so does any group that takes the exact branch.
        ReDim gkd.PowerCalc(gkd.NumGroups)
        ' Option 1 divides by NumGroups less a table entry, and option 2 divides by the caller's
        ' BonferroniValue. Any other option leaves fg.AdjAlpha as it was. A zero divisor yields
        ' Infinity, because the division is on Doubles.
        Select Case fg.BonferroniOption
            Case 0
                fg.AdjAlpha = gkd.Alpha
            Case 1
                fg.AdjAlpha = gkd.Alpha / (gkd.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                fg.AdjAlpha = gkd.Alpha / fg.BonferroniValue
        End Select
        gkd.AdjAlpha = fg.AdjAlpha
        ApproximationMath.StandardNormalQuantile(fg.AdjAlpha / gkd.Sides)
        ' Wshare is the tail area handed to StandardNormalQuantile, and case 3 splits the adjusted alpha
        ' across gkd.Sides. An AltHypo outside 1 to 3 leaves Wshare at 0.
        Select Case fg.AltHypo
            Case 1
                Wshare = gkd.AdjAlpha
            Case 2
                Wshare = ConstantTable2.ConstantKeyValue(0) - gkd.AdjAlpha
            Case 3
                Wshare = gkd.AdjAlpha / gkd.Sides
        End Select
        adj = ApproximationMath.StandardNormalQuantile(Wshare)
        ' adj is kept as a magnitude; the formulas below supply the sign, subtracting it for the
        ' upper tail and adding it for the lower tail.
        adj = Abs(adj)
        ' inc and rri describe the reference group, and fra and rra describe the group being
        ' compared.
        For grpNo = ConstantTable2.ConstantHashValue(2) To gkd.NumGroups
            inc = gkd.P(ConstantTable2.ConstantHashValue(1))
            fra = gkd.P(grpNo)
            delta = gkd.Delta
            rri = gkd.Ni(ConstantTable2.ConstantHashValue(1))
            rra = gkd.Ni(grpNo)
            ' AltPower scales the sum of the reciprocal sample sizes by a table entry; a zero size
            ' makes it Infinity.
            AltPower = (ConstantTable2.ConstantKeyValue(0) / rra + ConstantTable2.ConstantKeyValue(0) / rri) * ConstantTable2.ConstantKeyValue(11)

            ' Or does not short-circuit, so every test is evaluated. The normal-approximation path
            ' runs when either size exceeds MaxNExactPower or either approximation switch is set;
            ' otherwise PowerCalc gets a table value.
            If fg.MaxNExactPower < rra Or fg.MaxNExactPower < rri Or fg.ForceApprox Or fg.CalcApproxPower Then
                ' ApproxUsedForExact is raised only when the approximation was not requested but
                ' the sample sizes forced it; it is never cleared here.
                If fg.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (fg.MaxNExactPower < rra Or fg.MaxNExactPower < rri) Then
                    fg.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
                End If

                ' Cases 0 and 2 compute Ess from the size-weighted pooled proportion fre; for
                ' example, inc 0.2 with rri 100 and fra 0.4 with rra 300 give fre (20 + 120) / 400
                ' = 0.35. Cases 1 and 3 use the separate proportions for both errors, and case
                ' pairs differ in the NMin entry.
                Select Case fg.WhichTest
                    Case 0
                        fre = (rri * inc + rra * fra) / (rra + rri)
                        Ess = TrialPowerCalculator.ComputeStandardError(fre, fre, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        Fdf = fra - inc - delta
                        NMin = ConstantTable2.ConstantKeyValue(5)
                    Case 1
                        Ess = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        Fdf = fra - inc - delta
                        NMin = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        fre = (rri * inc + rra * fra) / (rra + rri)
                        Ess = TrialPowerCalculator.ComputeStandardError(fre, fre, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        Fdf = fra - inc - delta
                        NMin = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        Ess = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        Fdf = fra - inc - delta
                        NMin = ConstantTable2.ConstantKeyValue(0)
                    Case Else
                        ' SolveBoundaryRoots returns TXW and Sshare through its arguments, and Ess
                        ' is then evaluated at those values instead of at the observed
                        ' proportions.
                        TrialPowerCalculator.SolveBoundaryRoots(ConstantTable2.ConstantHashValue(0), rra, rri, fra, inc, delta, TXW, Sshare)
                        Ess = TrialPowerCalculator.ComputeStandardError(TXW, Sshare, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                        Fdf = fra - inc - delta
                        NMin = ConstantTable2.ConstantKeyValue(5)
                        If fg.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                            ' For WhichTest equal to ConstantHashValue(8), Ess is scaled by the
                            ' square root of the total size over the total less a table entry; Abs
                            ' keeps the root real.
                            Ess *= Sqrt(Abs((rra + rri) / (rra + rri - ConstantTable2.ConstantKeyValue(0))))
                        End If
                End Select
                ' Unlike the earlier Select on literal 1 to 3, this one matches table entries.
                ' Case 2 derives BetaTrial first and gets power as its complement.
                Select Case fg.AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        fg.T(fg.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((Fdf - NMin * AltPower - adj * Ess) / mn)
                        fg.T(fg.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - fg.T(fg.WhichTest).PowerTrial
                    Case ConstantTable2.ConstantHashValue(2)
                        fg.T(fg.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((Fdf + NMin * AltPower + adj * Ess) / mn)
                        fg.T(fg.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - fg.T(fg.WhichTest).BetaTrial
                    Case Else
                        ' Every other AltHypo value sums both tails, using the upper-tail and
                        ' lower-tail expressions.
                        fg.T(fg.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((Fdf - NMin * AltPower - adj * Ess) / mn) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((Fdf + NMin * AltPower + adj * Ess) / mn)
                        fg.T(fg.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - fg.T(fg.WhichTest).PowerTrial
                End Select
                fg.T(fg.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                gkd.PowerCalc(grpNo) = fg.T(fg.WhichTest).PowerTrial
            Else
                gkd.PowerCalc(grpNo) = ConstantTable2.ConstantKeyValue(9)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike ComputeGroupPowers, this neither fills Ni nor resizes PowerCalc, so mgp.Ni and
    ''' mgp.PowerCalc must already reach index j. fg.T is left untouched.
    ''' </summary>
    Private Sub ComputeSinglePower(ByRef j As Integer, ByRef fg As PowerTypes.MCcntlPropType, ByRef mgp As PowerTypes.MCcntlPropDetailType)
        Dim wrkc() As String, labelNo, set1, setNo, harmon As Integer
        Dim group1, adj, inc, fra, delta, rri, rra, AltPower, pw, fre, Ess, mn, Fdf, NMin, TXW, Sshare As Double

        ' N here is only the pair total, the reference group plus group j, not the sum over all
        ' groups.
        mgp.N = mgp.Ni(ConstantTable2.ConstantHashValue(1)) + mgp.Ni(j)

        wrkc = {"", StringTable.GetString(3304607), StringTable.GetString(3304703), StringTable.GetString(3303792), StringTable.GetString(3303886), StringTable.GetString(3303986), StringTable.GetString(3303980), StringTable.GetString(3304028), StringTable.GetString(3304030), StringTable.GetString(3304092), StringTable.GetString(3309099), StringTable.GetString(3309101)}

        labelNo = ConstantTable2.ConstantHashValue(0)
        ReDim mgp.P(mgp.NumGroups)
        ReDim mgp.Gcnt(mgp.NumGroups)
        ReDim mgp.SetLab(mgp.NumGroups)
        set1 = -1
        ' This flattening works the same way as in ComputeGroupPowers, including the accumulating
        ' MultipleTreatmentSets count.
        For setNo = ConstantTable2.ConstantHashValue(15) To mgp.MaxSets
            set1 += ConstantTable2.ConstantHashValue(1)
            If mgp.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                mgp.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For harmon = ConstantTable2.ConstantHashValue(1) To mgp.NGroups(setNo)
                labelNo += ConstantTable2.ConstantHashValue(1)
                mgp.P(labelNo) = mgp.PSet(setNo)
                mgp.SetLab(labelNo) = wrkc(set1 + ConstantTable2.ConstantHashValue(1))     ' this sets the labels
                If mgp.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                    mgp.SetLab(labelNo) += harmon.ToString
                End If
                mgp.Gcnt(labelNo) = mgp.NGroups(setNo)
            Next
        Next

        Select Case fg.BonferroniOption
            Case 0
                fg.AdjAlpha = mgp.Alpha
            Case 1
                fg.AdjAlpha = mgp.Alpha / (mgp.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                fg.AdjAlpha = mgp.Alpha / fg.BonferroniValue
        End Select
        mgp.AdjAlpha = fg.AdjAlpha
        ApproximationMath.StandardNormalQuantile(fg.AdjAlpha / mgp.Sides)

        Select Case fg.AltHypo
            Case 1
                group1 = mgp.AdjAlpha
            Case 2
                group1 = ConstantTable2.ConstantKeyValue(0) - mgp.AdjAlpha
            Case 3
                group1 = mgp.AdjAlpha / mgp.Sides
        End Select
        adj = ApproximationMath.StandardNormalQuantile(group1)
        adj = Abs(adj)

        inc = mgp.P(ConstantTable2.ConstantHashValue(1))
        fra = mgp.P(j)
        delta = mgp.Delta
        rri = mgp.Ni(ConstantTable2.ConstantHashValue(1))
        rra = mgp.Ni(j)
        AltPower = (ConstantTable2.ConstantKeyValue(0) / rra + ConstantTable2.ConstantKeyValue(0) / rri) * ConstantTable2.ConstantKeyValue(11)
        ' pw keeps this default unless the approximation branch below replaces it.
        pw = ConstantTable2.ConstantKeyValue(9)

        If fg.MaxNExactPower < rra Or fg.MaxNExactPower < rri Or fg.ForceApprox Or fg.CalcApproxPower Then
            If fg.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (fg.MaxNExactPower < rra Or fg.MaxNExactPower < rri) Then
                fg.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If

            Select Case fg.WhichTest
                Case 0
                    fre = (rri * inc + rra * fra) / (rra + rri)
                    Ess = TrialPowerCalculator.ComputeStandardError(fre, fre, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    Fdf = fra - inc - delta
                    NMin = ConstantTable2.ConstantKeyValue(5)
                Case 1
                    Ess = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    Fdf = fra - inc - delta
                    NMin = ConstantTable2.ConstantKeyValue(5)
                Case 2
                    fre = (rri * inc + rra * fra) / (rra + rri)
                    Ess = TrialPowerCalculator.ComputeStandardError(fre, fre, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    Fdf = fra - inc - delta
                    NMin = ConstantTable2.ConstantKeyValue(0)
                Case 3
                    Ess = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    Fdf = fra - inc - delta
                    NMin = ConstantTable2.ConstantKeyValue(0)
                Case Else
                    TrialPowerCalculator.SolveBoundaryRoots(ConstantTable2.ConstantHashValue(0), rra, rri, fra, inc, delta, TXW, Sshare)
                    Ess = TrialPowerCalculator.ComputeStandardError(TXW, Sshare, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    mn = TrialPowerCalculator.ComputeStandardError(fra, inc, rra, rri, ConstantTable2.ConstantKeyValue(49))
                    Fdf = fra - inc - delta
                    NMin = ConstantTable2.ConstantKeyValue(5)
                    If fg.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                        Ess *= Sqrt(Abs((rra + rri) / (rra + rri - ConstantTable2.ConstantKeyValue(0))))
                    End If
            End Select
            Select Case fg.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    pw = ApproximationMath.StandardNormalCdf((Fdf - NMin * AltPower - adj * Ess) / mn)
                Case ConstantTable2.ConstantHashValue(2)
                    ' Here power is taken directly as the complement of the lower-tail
                    ' probability, without storing a Beta value.
                    pw = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((Fdf + NMin * AltPower + adj * Ess) / mn)
                Case Else
                    pw = ApproximationMath.StandardNormalCdf((Fdf - NMin * AltPower - adj * Ess) / mn) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((Fdf + NMin * AltPower + adj * Ess) / mn)
            End Select
        Else
            pw = ConstantTable2.ConstantKeyValue(9)
        End If
        mgp.PowerCalc(j) = pw
    End Sub

#Region "FindMinMax"
    ''' <summary>
    ''' minValue starts from a table entry rather than from values, so the result never exceeds that
    ''' seed. A count below ConstantHashValue(2) returns the seed unchanged.
    ''' </summary>
    Private Sub FindMinimum(ByRef values() As Double, ByRef count As Integer, ByRef minValue As Double)
        Dim idx As Integer

        minValue = ConstantTable2.ConstantKeyValue(0)
        For idx = ConstantTable2.ConstantHashValue(2) To count
            If values(idx) < minValue Then minValue = values(idx)
        Next
    End Sub

    ''' <summary>
    ''' howmany counts calls. The first call returns a fixed TryNext and ignores TryN and TryPow.
    ''' Because TryN and howmany are ByRef, the caller sees the reset and the count.
    ''' </summary>
    Private Sub NextTrialN(ByRef howmany As Integer, ByRef TryN As Double, ByRef TryPow As Double, ByRef TryNext As Double)
        Dim diff As Double
        howmany += ConstantTable2.ConstantHashValue(1)
        Select Case howmany
            Case ConstantTable2.ConstantHashValue(1)
                TryNext = ConstantTable2.ConstantKeyValue(19)
            Case Else
                diff = TryPow - TryN
                ' If TryPow is not above TryN, TryN moves up to TryPow and diff takes a fixed
                ' table value.
                If diff <= ConstantTable2.ConstantKeyValue(0) Then
                    TryN = TryPow
                    diff = ConstantTable2.ConstantKeyValue(5)
                End If
                ' The thresholds are tested in written order, and the first one diff exceeds picks
                ' the step multiplier; Fix truncates the result toward zero.
                If diff > ConstantTable2.ConstantKeyValue(42) Then
                    TryNext = Fix(TryN + diff * ConstantTable2.ConstantKeyValue(43))
                ElseIf diff > ConstantTable2.ConstantKeyValue(44) Then
                    TryNext = Fix(TryN + diff * ConstantTable2.ConstantKeyValue(45))
                ElseIf diff > ConstantTable2.ConstantKeyValue(46) Then
                    TryNext = Fix(TryN + diff * ConstantTable2.ConstantKeyValue(47))
                Else
                    ' When no threshold is exceeded, the next trial is the sum of TryN and TryPow
                    ' divided by a table entry, truncated.
                    TryNext = Fix((TryN + TryPow) / ConstantTable2.ConstantKeyValue(8))
                End If
        End Select
    End Sub
#End Region
End Module
