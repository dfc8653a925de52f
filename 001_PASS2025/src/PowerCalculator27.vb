''' <summary>
''' Computes approximate power for comparing each group's proportion against the first group.
''' LoadColumnParameters reads one column of a results matrix into an MCcntlPropDetailType: power,
''' alpha, N, NBase, R0 and the per-set proportions in PSet. ComputeGroupPowers and
''' ComputeGroupPower expand those sets into one proportion and label per group, apply the
''' Bonferroni option to alpha, and evaluate a normal-approximation power from constrained boundary
''' roots. The first covers every group and sizes PowerCalc; the second fills one entry of a
''' PowerCalc that must already be sized. FindMinimum returns the smallest entry of an array, and
''' NextSearchValue proposes the next trial between a lower and an upper bound.
''' </summary>
Module PowerCalculator27

    Private Sub LoadColumnParameters(ByRef counter As Integer, ByRef status As Integer, ByRef column As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef results As Double(,))
        Dim lastSet, setIndex As Integer
        ' The counter and status are reset and both bounds set to the missing marker, table entry
        ' 9, so the caller starts its search with no bracket.
        counter = 0
        status = 0
        lowerValue = ConstantTable2.ConstantKeyValue(9)
        upperValue = ConstantTable2.ConstantKeyValue(9)
        detail.Power = results(1, column)
        detail.Alpha = results(ConstantTable2.ConstantHashValue(2), column)
        detail.N = results(ConstantTable2.ConstantHashValue(12), column)
        detail.NBase = results(ConstantTable2.ConstantHashValue(7), column)
        detail.R0 = results(ConstantTable2.ConstantHashValue(26), column)
        ' ReDim without Preserve discards the old PSet. The copy starts at HashValue(15), so lower
        ' entries stay 0 and each set index equals its result row number.
        ReDim detail.PSet(detail.MaxSets)
        lastSet = detail.MaxSets
        For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
            detail.PSet(setIndex) = results(setIndex, column)
        Next
    End Sub

    Private Sub ComputeGroupPowers(ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim slot, labelIndex As Integer
        Dim alphaArg As Double
        Dim lastSet, setNumber As Integer
        Dim pGroup, r0, nRef, nGroup, correction, p0Root, p1Root As Double
        Dim groupIndex, member As Integer
        Dim zValue, pRef, seNull, seAlt, difference, continuity As Double

        ' Ni must be filled before N is totalled; N starts from table entry 5 and adds every
        ' group's size.
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), detail)
        detail.N = ConstantTable2.ConstantKeyValue(5)
        For groupIndex = 1 To detail.NumGroups
            detail.N += detail.Ni(groupIndex)
        Next
        ' Each treatment set gets one label from the string table, chosen by the set's position.
        Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
        labels(0) = ""
        labels(1) = StringTable.GetString(353536)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(353911)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(353963)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(353955)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(359824)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(359906)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(359908)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(357513)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(357515)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(357517)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(357519)

        ' Each set with NGroups members expands into that many consecutive slots that share the
        ' set's proportion. For example, sets of 1 and 2 members fill slots 1, 2 and 3: the first
        ' set uses labels(1), and the second uses labels(2) suffixed 1 and 2. The total slots must
        ' fit within NumGroups, which sizes P, Gcnt and SetLab; this method only adds to
        ' MultipleTreatmentSets and does not reset it.
        slot = 0
        ReDim detail.P(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.SetLab(detail.NumGroups)
        labelIndex = -1
        lastSet = detail.MaxSets
        For setNumber = ConstantTable2.ConstantHashValue(15) To lastSet
            labelIndex += 1
            If detail.NGroups(setNumber) > 1 Then
                detail.MultipleTreatmentSets += 1
            End If
            For member = 1 To detail.NGroups(setNumber)
                slot += 1
                detail.P(slot) = detail.PSet(setNumber)
                detail.SetLab(slot) = labels(labelIndex + 1)
                If detail.NGroups(setNumber) > 1 Then
                    detail.SetLab(slot) &= member.ToString()
                End If
                detail.Gcnt(slot) = detail.NGroups(setNumber)
            Next
        Next

        ReDim detail.PowerCalc(detail.NumGroups)
        ' Option 1 divides alpha by NumGroups - 1, the number of comparisons against group 1, and
        ' option 2 divides by a user value; any other option leaves AdjAlpha as it was.
        Select Case control.BonferroniOption
            Case 0
                control.AdjAlpha = detail.Alpha
            Case 1
                control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case 2
                control.AdjAlpha = detail.Alpha / control.BonferroniValue
        End Select
        detail.AdjAlpha = control.AdjAlpha
        ApproximationMath.StandardNormalQuantile(control.AdjAlpha / detail.Sides)
        ' The quantile argument depends on the alternative; only the magnitude of z is kept, so a
        ' lower-tail or upper-tail quantile gives the same value. An AltHypo outside 1 to 3 leaves
        ' alphaArg at 0.
        Select Case control.AltHypo
            Case 1
                alphaArg = detail.AdjAlpha
            Case 2
                alphaArg = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
            Case 3
                alphaArg = detail.AdjAlpha / detail.Sides
        End Select
        zValue = ApproximationMath.StandardNormalQuantile(alphaArg)
        zValue = Math.Abs(zValue)

        ' Group 1 is the reference, so the loop starts at HashValue(2) and compares each other
        ' group with it; the reference's PowerCalc entry keeps its cleared value.
        For groupIndex = ConstantTable2.ConstantHashValue(2) To detail.NumGroups
            pRef = detail.P(1)
            pGroup = detail.P(groupIndex)
            r0 = detail.R0
            nRef = detail.Ni(1)
            nGroup = detail.Ni(groupIndex)
            ' correction grows as either group shrinks; it only enters the power through
            ' continuity, which is set to table entry 5 below.
            correction = (ConstantTable2.ConstantKeyValue(0) / nGroup + ConstantTable2.ConstantKeyValue(0) / nRef) * ConstantTable2.ConstantKeyValue(11)
            ' The normal approximation is used when either group size exceeds MaxNExactPower, or
            ' when approximation is forced or requested. VB Or evaluates every operand, and a
            ' nonzero flag counts as true; otherwise PowerCalc gets the missing marker and no
            ' power is computed here.
            If (control.MaxNExactPower < nGroup Or control.MaxNExactPower < nRef) Or control.ForceApprox Or control.CalcApproxPower Then
                ' ApproxUsedForExact records that the approximation stood in for exact power
                ' because of group size alone, not because it was requested.
                If control.CalcApproxPower = 0 And (control.MaxNExactPower < nGroup Or control.MaxNExactPower < nRef) Then
                    control.ApproxUsedForExact = 1
                End If
                ' SolveBoundaryRoots returns p0Root and p1Root, the proportions constrained to the
                ' null ratio r0; the null standard error uses these roots, while the alternative
                ' error uses the actual proportions.
                TrialPowerCalculator.SolveBoundaryRoots(ConstantTable2.ConstantHashValue(2), nGroup, nRef, pGroup, pRef, r0, p0Root, p1Root)
                seNull = TrialPowerCalculator.ComputeRelativeStdError(p0Root, p1Root, nGroup, nRef)
                seAlt = TrialPowerCalculator.ComputeRelativeStdError(pGroup, pRef, nGroup, nRef)
                ' Each group's deviation from its root is scaled by the root times its complement
                ' against table entry 0, and the two scaled deviations are subtracted.
                difference = (pGroup - p0Root) / (p0Root * (ConstantTable2.ConstantKeyValue(0) - p0Root)) - (pRef - p1Root) / (p1Root * (ConstantTable2.ConstantKeyValue(0) - p1Root))
                continuity = ConstantTable2.ConstantKeyValue(5)
                ' For the test numbered HashValue(8), the null error is multiplied by sqrt(n / (n
                ' - entry 0)), where n is the combined size; Abs keeps the square root argument
                ' non-negative.
                If control.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                    seNull *= Math.Sqrt(Math.Abs((nGroup + nRef) / (nGroup + nRef - ConstantTable2.ConstantKeyValue(0))))
                End If
                ' Case 1 takes the upper-tail probability, case HashValue(2) computes beta first
                ' and power as its complement, and every other case adds both tails. The results
                ' go to control.T for the current test, ActAlpha is marked missing, and the power
                ' is copied into PowerCalc.
                Select Case control.AltHypo
                    Case 1
                        control.T(control.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((difference - continuity * correction - zValue * seNull) / seAlt)
                        control.T(control.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - control.T(control.WhichTest).PowerTrial
                    Case ConstantTable2.ConstantHashValue(2)
                        control.T(control.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((difference + continuity * correction + zValue * seNull) / seAlt)
                        control.T(control.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - control.T(control.WhichTest).BetaTrial
                    Case Else
                        control.T(control.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((difference - continuity * correction - zValue * seNull) / seAlt) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((difference + continuity * correction + zValue * seNull) / seAlt)
                        control.T(control.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - control.T(control.WhichTest).PowerTrial
                End Select
                control.T(control.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                detail.PowerCalc(groupIndex) = control.T(control.WhichTest).PowerTrial
            Else
                detail.PowerCalc(groupIndex) = ConstantTable2.ConstantKeyValue(9)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-group counterpart of ComputeGroupPowers. It reuses detail.Ni without recomputing it,
    ''' sets N to the two groups' total, and writes only PowerCalc(groupIndex), so PowerCalc must
    ''' already be sized to at least groupIndex. It updates AdjAlpha and ApproxUsedForExact, but
    ''' leaves control.T unchanged and uses its own label strings.
    ''' </summary>
    Private Sub ComputeGroupPower(ByRef groupIndex As Integer, ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim labels As String()
        Dim slot, labelIndex As Integer
        Dim alphaArg, pRef, pGroup, r0, nRef, nGroup, correction As Double
        Dim lastSet, setNumber As Integer
        Dim p0Root, p1Root As Double
        Dim member As Integer
        Dim zValue, seNull, seAlt, difference, continuity, power As Double

        detail.N = detail.Ni(1) + detail.Ni(groupIndex)
        labels = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels(0) = ""
        labels(1) = StringTable.GetString(357742)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(358087)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(349642)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(348488)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(348639)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(348713)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(348780)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(348782)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(348768)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(348817)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(348819)

        ' The set expansion repeats ComputeGroupPowers, so every call to either method adds to
        ' MultipleTreatmentSets again.
        slot = 0
        ReDim detail.P(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.SetLab(detail.NumGroups)
        labelIndex = -1
        lastSet = detail.MaxSets
        For setNumber = ConstantTable2.ConstantHashValue(15) To lastSet
            labelIndex += 1
            If detail.NGroups(setNumber) > 1 Then
                detail.MultipleTreatmentSets += 1
            End If
            For member = 1 To detail.NGroups(setNumber)
                slot += 1
                detail.P(slot) = detail.PSet(setNumber)
                detail.SetLab(slot) = labels(labelIndex + 1)
                If detail.NGroups(setNumber) > 1 Then
                    detail.SetLab(slot) &= member.ToString()
                End If
                detail.Gcnt(slot) = detail.NGroups(setNumber)
            Next
        Next

        Select Case control.BonferroniOption
            Case 0
                control.AdjAlpha = detail.Alpha
            Case 1
                control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case 2
                control.AdjAlpha = detail.Alpha / control.BonferroniValue
        End Select
        detail.AdjAlpha = control.AdjAlpha
        ApproximationMath.StandardNormalQuantile(control.AdjAlpha / detail.Sides)
        Select Case control.AltHypo
            Case 1
                alphaArg = detail.AdjAlpha
            Case 2
                alphaArg = ConstantTable2.ConstantKeyValue(0) - detail.AdjAlpha
            Case 3
                alphaArg = detail.AdjAlpha / detail.Sides
        End Select
        zValue = ApproximationMath.StandardNormalQuantile(alphaArg)
        zValue = Math.Abs(zValue)
        pRef = detail.P(1)
        pGroup = detail.P(groupIndex)
        r0 = detail.R0
        nRef = detail.Ni(1)
        nGroup = detail.Ni(groupIndex)
        correction = (ConstantTable2.ConstantKeyValue(0) / nGroup + ConstantTable2.ConstantKeyValue(0) / nRef) * ConstantTable2.ConstantKeyValue(11)
        ' power defaults to the missing marker, and the exact-path branch keeps that value.
        power = ConstantTable2.ConstantKeyValue(9)
        If (control.MaxNExactPower < nGroup Or control.MaxNExactPower < nRef) Or control.ForceApprox Or control.CalcApproxPower Then
            If control.CalcApproxPower = 0 And (control.MaxNExactPower < nGroup Or control.MaxNExactPower < nRef) Then
                control.ApproxUsedForExact = 1
            End If
            TrialPowerCalculator.SolveBoundaryRoots(ConstantTable2.ConstantHashValue(2), nGroup, nRef, pGroup, pRef, r0, p0Root, p1Root)
            seNull = TrialPowerCalculator.ComputeRelativeStdError(p0Root, p1Root, nGroup, nRef)
            seAlt = TrialPowerCalculator.ComputeRelativeStdError(pGroup, pRef, nGroup, nRef)
            difference = (pGroup - p0Root) / (p0Root * (ConstantTable2.ConstantKeyValue(0) - p0Root)) - (pRef - p1Root) / (p1Root * (ConstantTable2.ConstantKeyValue(0) - p1Root))
            continuity = ConstantTable2.ConstantKeyValue(5)
            If control.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                seNull *= Math.Sqrt(Math.Abs((nGroup + nRef) / (nGroup + nRef - ConstantTable2.ConstantKeyValue(0))))
            End If
            ' In case HashValue(2), power is the complement of the lower-tail CDF, the same
            ' quantity the loop version reaches by computing beta first.
            Select Case control.AltHypo
                Case 1
                    power = ApproximationMath.StandardNormalCdf((difference - continuity * correction - zValue * seNull) / seAlt)
                Case ConstantTable2.ConstantHashValue(2)
                    power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((difference + continuity * correction + zValue * seNull) / seAlt)
                Case Else
                    power = ApproximationMath.StandardNormalCdf((difference - continuity * correction - zValue * seNull) / seAlt) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((difference + continuity * correction + zValue * seNull) / seAlt)
            End Select
        Else
            power = ConstantTable2.ConstantKeyValue(9)
        End If
        detail.PowerCalc(groupIndex) = power
    End Sub

    ''' <summary>
    ''' The minimum starts at table entry 0 rather than at the first element, so the result never
    ''' exceeds that entry. The scan starts at index HashValue(2); if count is below that index, the
    ''' loop does not run and the starting value is returned.
    ''' </summary>
    Private Sub FindMinimum(ByRef values As Double(), ByRef count As Integer, ByRef minimum As Double)
        Dim index As Integer
        minimum = ConstantTable2.ConstantKeyValue(0)
        For index = ConstantTable2.ConstantHashValue(2) To count
            If values(index) < minimum Then
                minimum = values(index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' iteration advances on every call, so the caller must keep it between calls; the first call
    ''' ignores the bounds and returns table entry 19.
    ''' </summary>
    Private Sub NextSearchValue(ByRef iteration As Integer, ByRef lower As Double, ByRef upper As Double, ByRef nextValue As Double)
        Dim width As Double
        iteration += 1
        Select Case iteration
            Case 1
                nextValue = ConstantTable2.ConstantKeyValue(19)
            Case Else
                width = upper - lower
                ' A width not above entry 0 moves lower onto upper and uses entry 5 as the width,
                ' so the next value is measured from upper.
                If width <= ConstantTable2.ConstantKeyValue(0) Then
                    lower = upper
                    width = ConstantTable2.ConstantKeyValue(5)
                End If
                ' Wider brackets step a fixed fraction of the width up from lower; the tiers are
                ' tested from widest down, and the narrowest case takes the midpoint. Fix
                ' truncates toward zero, so Fix(12.9) is 12 and Fix(-12.9) is -12, which keeps
                ' trial values whole.
                If width > ConstantTable2.ConstantKeyValue(42) Then
                    nextValue = Fix(lower + width * ConstantTable2.ConstantKeyValue(43))
                ElseIf width > ConstantTable2.ConstantKeyValue(44) Then
                    nextValue = Fix(lower + width * ConstantTable2.ConstantKeyValue(45))
                ElseIf width > ConstantTable2.ConstantKeyValue(46) Then
                    nextValue = Fix(lower + width * ConstantTable2.ConstantKeyValue(47))
                Else
                    nextValue = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
                End If
        End Select
    End Sub
End Module
