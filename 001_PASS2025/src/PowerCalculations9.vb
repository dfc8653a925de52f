''' <summary>
''' Computes approximate power for comparing the value P of each group against group 1, with
''' variances inflated through ICC and the group sizes. LoadDesignRow copies one column of a design
''' matrix into a detail record. ComputeSetPowers and ComputeGroupPower each expand per-set values
''' into per-group arrays, apply the chosen alpha adjustment and derive a normal critical value.
''' ComputeSetPowers then evaluates every group, while ComputeGroupPower evaluates one group and
''' adds a continuity correction. Results go both into quick.T for the selected test and into
''' F.PowerCalc, and FindMinimum and NextStepValue are small helpers for scanning results and
''' stepping a search.
''' </summary>
Module PowerCalculations9
    Private Sub LoadDesignRow(ByRef ErrCode As Integer, ByRef Ocnt1 As Integer, ByRef I As Integer, ByRef Ptot1 As Double, ByRef deltal As Double, ByRef s1 As PowerTypes.MCcntlPropDetailType, ByRef opta As Double(,))
        Dim j As Integer, k As Integer

        ErrCode = 0
        Ocnt1 = 0
        Ptot1 = ConstantTable2.ConstantKeyValue(9)
        deltal = ConstantTable2.ConstantKeyValue(9)
        s1.Power = opta(1, I)
        s1.Alpha = opta(ConstantTable2.ConstantHashValue(2), I)
        s1.KTot = opta(ConstantTable2.ConstantHashValue(12), I)
        ' KTot and N are read from the same row, so they start out equal.
        s1.N = opta(ConstantTable2.ConstantHashValue(12), I)
        s1.KBase = opta(ConstantTable2.ConstantHashValue(7), I)
        s1.NBase = s1.KBase
        s1.Delta = opta(ConstantTable2.ConstantHashValue(64), I)
        s1.M = opta(ConstantTable2.ConstantHashValue(26), I)
        s1.ICC = opta(ConstantTable2.ConstantHashValue(68), I)
        ' ReDim discards any earlier PSet contents, and slots below the starting index are left at
        ' 0.
        ReDim s1.PSet(s1.MaxSets)
        j = s1.MaxSets
        For k = ConstantTable2.ConstantHashValue(15) To j
            s1.PSet(k) = opta(k, I)
        Next k
    End Sub

    ''' <summary>
    ''' Evaluates every group from ConstantHashValue(2) through NumGroups against group 1 and stores
    ''' each result in F.PowerCalc. When it returns, quick.T(WhichTest) holds only the last group's
    ''' figures.
    ''' </summary>
    Private Sub ComputeSetPowers(ByRef quick As PowerTypes.MCcntlPropType, ByRef F As PowerTypes.MCcntlPropDetailType)
        Dim prop() As String
        Dim groupno As Integer, groupct As Integer, labelno As Integer
        Dim k As Integer, j As Integer, tempincr As Integer, deltal As Integer
        Dim testtype As Integer
        Dim z As Double, test As Double
        Dim pt1 As Double, pt2 As Double, delta As Double, varpnull As Double
        Dim r1 As Double, r2 As Double, pd As Double
        Dim NT1 As Double, PvarT2 As Double, betatrial As Double
        Dim p2bound As Double, p1bound As Double

        F.NBase = F.KBase
        ' F.Ni must be filled here because the loop below copies it into Ki and totals it into
        ' KTot.
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), F)
        F.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim F.Ki(F.NumGroups)
        For groupno = 1 To F.NumGroups
            F.Ki(groupno) = F.Ni(groupno)
            F.KTot = F.KTot + F.Ki(groupno)
        Next
        ' The k-th processed set takes its label from prop(labelno + 1), so ConstantHashValue(31)
        ' caps how many sets can be labelled.
        ReDim prop(ConstantTable2.ConstantHashValue(31) - 1)
        prop(0) = ""
        prop(1) = StringTable.GetString(207674)
        prop(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(212953)
        prop(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(212955)
        prop(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(212957)
        prop(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(212948)
        prop(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(211571)
        prop(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(211565)
        prop(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(211567)
        prop(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(211559)
        prop(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(211551)
        prop(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(211537)

        ' Each set k expands into NGroups(k) consecutive groups that share PSet(k) and MSet(k).
        ' For example, NGroups of 1 then 2 yields groups 1, 2 and 3, where groups 2 and 3 share
        ' the second set's values and get labels suffixed "1" and "2". The total of NGroups must
        ' not exceed NumGroups, or the per-group arrays overflow.
        groupct = 0
        ReDim F.P(F.NumGroups)
        ReDim F.Mi(F.NumGroups)
        ReDim F.NSi(F.NumGroups)
        ReDim F.Gcnt(F.NumGroups)
        ReDim F.SetLab(F.NumGroups)
        labelno = -1
        ' NSi(0) accumulates the sum of NSi over all groups.
        F.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        j = F.MaxSets
        For k = ConstantTable2.ConstantHashValue(15) To j
            labelno = labelno + 1
            If F.NGroups(k) > 1 Then F.MultipleTreatmentSets = F.MultipleTreatmentSets + 1
            For tempincr = 1 To F.NGroups(k)
                groupct = groupct + 1
                F.P(groupct) = F.PSet(k)
                F.Mi(groupct) = F.MSet(k)
                ' A set whose MSet equals this table constant falls back to the design-wide F.M.
                If F.Mi(groupct) = ConstantTable2.ConstantKeyValue(49) Then F.Mi(groupct) = F.M
                F.NSi(groupct) = F.Mi(groupct) * F.Ki(groupct)
                F.NSi(0) = F.NSi(0) + F.NSi(groupct)
                F.SetLab(groupct) = prop(labelno + 1)
                If F.NGroups(k) > 1 Then F.SetLab(groupct) = F.SetLab(groupct) & tempincr.ToString
                F.Gcnt(groupct) = F.NGroups(k)
            Next tempincr
        Next k
        ' PowerCalc is sized here, which ComputeGroupPower relies on because it does not resize
        ' the array.
        ReDim F.PowerCalc(F.NumGroups)

        ' Option 0 keeps alpha as is, option 1 divides it by the number of comparisons against
        ' group 1, and option 2 divides it by the caller's BonferroniValue. For example, alpha
        ' 0.05 with 5 groups under option 1 gives 0.0125. Any other option leaves quick.AdjAlpha
        ' at its previous value.
        Select Case quick.BonferroniOption
            Case 0
                quick.AdjAlpha = F.Alpha
            Case 1
                quick.AdjAlpha = F.Alpha / (F.NumGroups - 1)
            Case 2
                quick.AdjAlpha = F.Alpha / quick.BonferroniValue
        End Select
        F.AdjAlpha = quick.AdjAlpha

        ' AltHypo 1 and 2 put the whole adjusted alpha in one tail, and 3 spreads it over F.Sides.
        Select Case quick.AltHypo
            Case 1
                z = F.AdjAlpha
            Case 2
                z = ConstantTable2.ConstantKeyValue(0) - F.AdjAlpha
            Case 3
                z = F.AdjAlpha / F.Sides
        End Select
        test = ApproximationMath.StandardNormalQuantile(z)
        ' Taking the absolute value makes the critical value positive, so the sign of each tail is
        ' set only in the power formulas below.
        test = Math.Abs(test)
        For deltal = ConstantTable2.ConstantHashValue(2) To F.NumGroups
            pt1 = F.P(1)
            pt2 = F.P(deltal)
            delta = F.Delta
            'Use ICC to modify
            varpnull = ConstantTable2.ConstantKeyValue(0) + (F.Mi(deltal) - ConstantTable2.ConstantKeyValue(0)) * F.ICC
            r1 = F.NSi(1) / varpnull
            r2 = F.NSi(deltal) / varpnull
            testtype = quick.WhichTest
            ' Type 0 uses the pooled value pd for the null standard error, and type 1 uses the
            ' unpooled values for both errors. Any other type solves boundary values p2bound and
            ' p1bound for the null standard error. For pd, r1 = 100, r2 = 300, pt1 = 0.2 and pt2 =
            ' 0.4 give (20 + 120) / 400 = 0.35.
            If testtype = 0 Then
                pd = (r1 * pt1 + r2 * pt2) / (r2 + r1)
                NT1 = TrialPowerCalculator.ComputeStandardError(pd, pd, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
            ElseIf testtype = 1 Then
                NT1 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
            Else
                TrialPowerCalculator.SolveBoundaryRoots(0, r2, r1, pt2, pt1, delta, p2bound, p1bound)
                NT1 = TrialPowerCalculator.ComputeStandardError(p2bound, p1bound, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
            End If

            ' For AltHypo 1, power is the normal CDF of (difference minus delta minus critical
            ' value times null error) divided by the alternative error. For ConstantHashValue(2),
            ' the opposite tail is computed as BetaTrial and power is its complement. Otherwise
            ' both tails are combined.
            If quick.AltHypo = 1 Then
                quick.T(quick.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((betatrial - test * NT1) / PvarT2)
                quick.T(quick.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).PowerTrial
            ElseIf quick.AltHypo = ConstantTable2.ConstantHashValue(2) Then
                quick.T(quick.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((betatrial + test * NT1) / PvarT2)
                quick.T(quick.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).BetaTrial
            Else
                quick.T(quick.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((betatrial - test * NT1) / PvarT2) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((betatrial + test * NT1) / PvarT2)
                quick.T(quick.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).PowerTrial
            End If
            F.PowerCalc(deltal) = quick.T(quick.WhichTest).PowerTrial
        Next deltal
    End Sub

    ''' <summary>
    ''' Runs the same setup as ComputeSetPowers for the single group index deltal, but it uses
    ''' different label strings and does not fill Ni or resize PowerCalc. F.Ni must already hold the
    ''' group counts, and F.PowerCalc must have a slot at deltal, before it is called.
    ''' </summary>
    Private Sub ComputeGroupPower(ByRef deltal As Integer, ByRef quick As PowerTypes.MCcntlPropType, ByRef F As PowerTypes.MCcntlPropDetailType)
        Dim prop() As String
        Dim groupno As Integer, groupct As Integer, labelno As Integer
        Dim k As Integer, j As Integer, tempincr As Integer
        Dim testtype As Integer
        Dim z As Double, test As Double
        Dim pt1 As Double, pt2 As Double, delta As Double, varpnull As Double
        Dim r1 As Double, r2 As Double, contcorr As Double, pd As Double
        Dim NT1 As Double, PvarT2 As Double, betatrial As Double, corrfactor As Double
        Dim p2bound As Double, p1bound As Double

        F.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim F.Ki(F.NumGroups)
        For groupno = 1 To F.NumGroups
            F.Ki(groupno) = F.Ni(groupno)
            F.KTot = F.KTot + F.Ki(groupno)
        Next
        ReDim prop(ConstantTable2.ConstantHashValue(31) - 1)
        prop(0) = ""
        prop(1) = StringTable.GetString(211799)
        prop(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(211790)
        prop(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(211855)
        prop(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(197874)
        prop(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(203801)
        prop(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(203793)
        prop(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(203795)
        prop(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(203797)
        prop(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(203799)
        prop(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(203783)
        prop(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(203897)

        groupct = 0
        ReDim F.P(F.NumGroups)
        ReDim F.Mi(F.NumGroups)
        ReDim F.NSi(F.NumGroups)
        ReDim F.Gcnt(F.NumGroups)
        ReDim F.SetLab(F.NumGroups)
        labelno = -1
        ' NSi(0) accumulates the sum of NSi over all groups, as in ComputeSetPowers.
        F.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        j = F.MaxSets
        For k = ConstantTable2.ConstantHashValue(15) To j
            labelno = labelno + 1
            If F.NGroups(k) > 1 Then F.MultipleTreatmentSets = F.MultipleTreatmentSets + 1
            For tempincr = 1 To F.NGroups(k)
                groupct = groupct + 1
                F.P(groupct) = F.PSet(k)
                F.Mi(groupct) = F.MSet(k)
                ' A set whose MSet equals this table constant falls back to the design-wide F.M.
                If F.Mi(groupct) = ConstantTable2.ConstantKeyValue(49) Then F.Mi(groupct) = F.M
                F.NSi(groupct) = F.Mi(groupct) * F.Ki(groupct)
                F.NSi(0) = F.NSi(0) + F.NSi(groupct)
                F.SetLab(groupct) = prop(labelno + 1)
                If F.NGroups(k) > 1 Then F.SetLab(groupct) = F.SetLab(groupct) & tempincr.ToString
                F.Gcnt(groupct) = F.NGroups(k)
            Next tempincr
        Next k

        Select Case quick.BonferroniOption
            Case 0
                quick.AdjAlpha = F.Alpha
            Case 1
                quick.AdjAlpha = F.Alpha / (F.NumGroups - 1)
            Case 2
                quick.AdjAlpha = F.Alpha / quick.BonferroniValue
        End Select
        F.AdjAlpha = quick.AdjAlpha

        Select Case quick.AltHypo
            Case 1
                z = F.AdjAlpha
            Case 2
                z = ConstantTable2.ConstantKeyValue(0) - F.AdjAlpha
            Case 3
                z = F.AdjAlpha / F.Sides
        End Select
        test = ApproximationMath.StandardNormalQuantile(z)
        test = Math.Abs(test)

        ' Group 1 is always the reference, so deltal should be at least ConstantHashValue(2) for a
        ' real comparison.
        pt1 = F.P(1)
        pt2 = F.P(deltal)
        delta = F.Delta
        'Use ICC to modify
        varpnull = ConstantTable2.ConstantKeyValue(0) + (F.Mi(deltal) - ConstantTable2.ConstantKeyValue(0)) * F.ICC
        r1 = F.NSi(1) / varpnull
        r2 = F.NSi(deltal) / varpnull
        ' contcorr grows as the effective sizes shrink, in proportion to 1/r2 + 1/r1. Each test
        ' type sets corrfactor, which scales how much of this correction reaches the power
        ' formula.
        contcorr = (ConstantTable2.ConstantKeyValue(0) / r2 + ConstantTable2.ConstantKeyValue(0) / r1) * ConstantTable2.ConstantKeyValue(11)
        testtype = quick.WhichTest
        Select Case testtype
            Case 0
                pd = (r1 * pt1 + r2 * pt2) / (r2 + r1)
                NT1 = TrialPowerCalculator.ComputeStandardError(pd, pd, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
                corrfactor = ConstantTable2.ConstantKeyValue(5)
            Case 1
                NT1 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
                corrfactor = ConstantTable2.ConstantKeyValue(5)
            Case 2
                ' Types 2 and 3 repeat the error setup of types 0 and 1 but use a different
                ' corrfactor.
                pd = (r1 * pt1 + r2 * pt2) / (r2 + r1)
                NT1 = TrialPowerCalculator.ComputeStandardError(pd, pd, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
                corrfactor = ConstantTable2.ConstantKeyValue(0)
            Case 3
                NT1 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
                corrfactor = ConstantTable2.ConstantKeyValue(0)
            Case Else
                ' Any unlisted test type solves boundary values for the null standard error, as in
                ' ComputeSetPowers.
                TrialPowerCalculator.SolveBoundaryRoots(0, r2, r1, pt2, pt1, delta, p2bound, p1bound)
                NT1 = TrialPowerCalculator.ComputeStandardError(p2bound, p1bound, r2, r1, ConstantTable2.ConstantKeyValue(49))
                PvarT2 = TrialPowerCalculator.ComputeStandardError(pt2, pt1, r2, r1, ConstantTable2.ConstantKeyValue(49))
                betatrial = pt2 - pt1 - delta
                corrfactor = ConstantTable2.ConstantKeyValue(5)
        End Select

        If quick.AltHypo = 1 Then
            ' The scaled correction is subtracted in the upper-tail term and added in the
            ' lower-tail term, so it pushes both tails the same way as the critical value.
            quick.T(quick.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((betatrial - corrfactor * contcorr - test * NT1) / PvarT2)
            quick.T(quick.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).PowerTrial
        ElseIf quick.AltHypo = ConstantTable2.ConstantHashValue(2) Then
            quick.T(quick.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((betatrial + corrfactor * contcorr + test * NT1) / PvarT2)
            quick.T(quick.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).BetaTrial
        Else
            quick.T(quick.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((betatrial - corrfactor * contcorr - test * NT1) / PvarT2) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((betatrial + corrfactor * contcorr + test * NT1) / PvarT2)
            quick.T(quick.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - quick.T(quick.WhichTest).PowerTrial
        End If
        F.PowerCalc(deltal) = quick.T(quick.WhichTest).PowerTrial
    End Sub

    ''' <summary>
    ''' Scans entries ConstantHashValue(2) through count and keeps the smallest. Because minimum
    ''' starts at a table constant, the result never exceeds that constant, and if count is below
    ''' the start index the constant is returned unchanged.
    ''' </summary>
    Private Sub FindMinimum(ByRef values As Double(), ByRef count As Integer, ByRef minimum As Double)
        Dim last As Integer, idx As Integer

        minimum = ConstantTable2.ConstantKeyValue(0)
        last = count
        For idx = ConstantTable2.ConstantHashValue(2) To last
            If values(idx) < minimum Then minimum = values(idx)
        Next idx
    End Sub

    ''' <summary>
    ''' Produces the next trial value for a bracketing search. callCount persists across calls, so
    ''' the caller must reset it to restart a search. The first call returns a fixed constant
    ''' without reading the bounds, and later calls step from lower by a fraction of the span that
    ''' depends on the span's width.
    ''' </summary>
    Private Sub NextStepValue(ByRef callCount As Integer, ByRef lower As Double, ByRef upper As Double, ByRef result As Double)
        Dim calls As Integer
        Dim span As Double

        callCount = callCount + 1
        calls = callCount
        If calls = 1 Then
            result = ConstantTable2.ConstantKeyValue(19)
            Return
        End If
        span = upper - lower
        ' An empty or inverted bracket moves lower up to upper and substitutes a constant span, so
        ' the step goes forward from upper. Because lower is ByRef, the caller's bound changes
        ' too.
        If span <= ConstantTable2.ConstantKeyValue(0) Then
            lower = upper
            span = ConstantTable2.ConstantKeyValue(5)
        End If
        If span > ConstantTable2.ConstantKeyValue(42) Then
            ' Fix truncates toward zero, so every stepped result is a whole number; for example,
            ' 12.7 becomes 12.
            result = Fix(lower + span * ConstantTable2.ConstantKeyValue(43))
        ElseIf span > ConstantTable2.ConstantKeyValue(44) Then
            result = Fix(lower + span * ConstantTable2.ConstantKeyValue(45))
        ElseIf span > ConstantTable2.ConstantKeyValue(46) Then
            result = Fix(lower + span * ConstantTable2.ConstantKeyValue(47))
        Else
            ' The narrowest spans take the truncated midpoint of the bounds instead of a
            ' fractional step.
            result = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub
End Module
