''' <summary>
''' Computes normal-approximation power for comparing each treatment group's proportion with the
''' first group. It also provides helpers for loading inputs and for stepping a search bound.
''' LoadDetailColumn copies one column of a parameter matrix into a detail record.
''' CalculateAllGroupPowers expands the per-set proportions into one entry per group, adjusts alpha
''' for multiplicity, turns it into a critical value, and fills PowerCalc across the comparison
''' range. CalculateGroupPower repeats those steps for a single group index and writes into
''' PowerCalc without resizing it, so that array must already be sized. Settings are read from the
''' control record d1 and results go into the detail record d2, while FindMinimum and NarrowBound
''' work only on their ByRef arguments.
''' </summary>
Module PowerCalculator15
    ''' <summary>
    ''' Copies column j of P into d1: row 1 becomes the power, the next fixed rows become alpha, N,
    ''' NBase and delta, and the rows from the set start index through MaxSets become PSet. It also
    ''' resets the caller's i and ii to zero and sets both alpha bounds to the same constant, since
    ''' all of them are passed ByRef. P must have at least MaxSets rows and a column j, and
    ''' d1.MaxSets must be set first.
    ''' </summary>
    Private Sub LoadDetailColumn(ByRef i As Integer, ByRef ii As Integer, ByRef j As Integer, ByRef AlphaLow As Double, ByRef AlphaHigh As Double, ByRef d1 As PowerTypes.MCcntlPropDetailType, ByRef P As Double(,))
        Dim gammaIndex As Integer
        i = 0
        ii = 0
        AlphaLow = ConstantTable2.ConstantKeyValue(9)
        AlphaHigh = ConstantTable2.ConstantKeyValue(9)
        d1.Power = P(1, j)
        d1.Alpha = P(ConstantTable2.ConstantHashValue(2), j)
        d1.N = P(ConstantTable2.ConstantHashValue(12), j)
        d1.NBase = P(ConstantTable2.ConstantHashValue(7), j)
        d1.Delta = P(ConstantTable2.ConstantHashValue(26), j)
        ' ReDim discards any earlier PSet and sizes it 0..MaxSets, so entries before the loop's
        ' start index are left at zero.
        ReDim d1.PSet(d1.MaxSets)
        For gammaIndex = ConstantTable2.ConstantHashValue(15) To d1.MaxSets
            d1.PSet(gammaIndex) = P(gammaIndex, j)
        Next gammaIndex
    End Sub

    ''' <summary>
    ''' Approximates power for each group in the comparison range against group 1 and stores it in
    ''' d2.PowerCalc. It also leaves power and beta for the last group in d1.T(WhichTest).
    ''' </summary>
    Private Sub CalculateAllGroupPowers(ByRef d1 As PowerTypes.MCcntlPropType, ByRef d2 As PowerTypes.MCcntlPropDetailType)
        Dim r As Integer, ret As Integer
        Dim kk As Integer, p As Integer, k As Integer, g1 As Integer
        Dim AlphaLow As Double
        Dim LB1 As Double
        Dim mn1 As Double, mn2 As Double, d As Double, term1 As Double, term2 As Double, g As Double
        Dim merd1 As Double, t As Double, sd As Double, diffN As Double, mulog As Double
        Dim root1 As Double, root2 As Double
        Dim st As String()
        ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), d2)
        ' N is rebuilt as a starting constant plus the group sizes Ni(1..NumGroups), so any N
        ' loaded earlier is replaced.
        d2.N = ConstantTable2.ConstantKeyValue(5)
        For k = 1 To d2.NumGroups
            d2.N += d2.Ni(k)
        Next k
        ' The label table has slot 0 empty and fills the other slots from StringTable, so that the
        ' k-th set visited below takes s(k) as its label.
        Dim s As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        s(0) = ""
        s(1) = StringTable.GetString(3434948)
        s(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3435138)
        s(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3435140)
        s(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3435142)
        s(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3435256)
        s(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3435258)
        s(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3435247)
        s(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3435233)
        s(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(3435235)
        s(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3435229)
        s(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3435231)
        st = s

        ' r counts expanded group rows and ret counts the sets visited; ret starts at -1 so that
        ' the first set reads st(1).
        r = 0
        ' P, Gcnt and SetLab are sized to NumGroups, so the NGroups values summed over all sets
        ' must not exceed NumGroups or r runs past the arrays.
        ReDim d2.P(d2.NumGroups)
        ReDim d2.Gcnt(d2.NumGroups)
        ReDim d2.SetLab(d2.NumGroups)
        ret = -1
        For kk = ConstantTable2.ConstantHashValue(15) To d2.MaxSets
            ret += 1
            ' MultipleTreatmentSets is incremented but not reset, so it adds to whatever count d2
            ' already holds.
            If d2.NGroups(kk) > 1 Then d2.MultipleTreatmentSets += 1
            ' A set with NGroups(kk) groups yields that many consecutive rows sharing its
            ' proportion. For example, sets with 1 and 2 groups give rows 1 to 3, where rows 2 and
            ' 3 both hold the second set's proportion, carry its label plus 1 and 2, and have Gcnt
            ' 2.
            For g1 = 1 To d2.NGroups(kk)
                r += 1
                d2.P(r) = d2.PSet(kk)
                d2.SetLab(r) = st(ret + 1)
                If d2.NGroups(kk) > 1 Then d2.SetLab(r) &= g1.ToString()
                d2.Gcnt(r) = d2.NGroups(kk)
            Next g1
        Next kk

        ReDim d2.PowerCalc(d2.NumGroups)
        ' Option 1 splits alpha across the NumGroups - 1 comparisons with group 1, so alpha 0.05
        ' with 4 groups gives 0.05/3 ≈ 0.0167. Option 2 divides by a user-given count, and any
        ' other option leaves AdjAlpha unchanged.
        Select Case d1.BonferroniOption
            Case 0
                d1.AdjAlpha = d2.Alpha
            Case 1
                d1.AdjAlpha = d2.Alpha / (d2.NumGroups - 1)
            Case 2
                d1.AdjAlpha = d2.Alpha / d1.BonferroniValue
        End Select

        d2.AdjAlpha = d1.AdjAlpha
        ApproximationMath.StandardNormalQuantile(d1.AdjAlpha / d2.Sides)

        ' The tail probability passed to the quantile depends on the alternative: case 1 uses the
        ' adjusted alpha itself, case 2 its complement against a constant, and case 3 splits it
        ' over d2.Sides.
        Select Case d1.AltHypo
            Case 1
                AlphaLow = d2.AdjAlpha
            Case 2
                AlphaLow = ConstantTable2.ConstantKeyValue(0) - d2.AdjAlpha
            Case 3
                AlphaLow = d2.AdjAlpha / d2.Sides
        End Select
        LB1 = ApproximationMath.StandardNormalQuantile(AlphaLow)
        ' LB1 is kept as a magnitude so the power formulas add or subtract it explicitly, whatever
        ' sign StandardNormalQuantile returns.
        LB1 = Math.Abs(LB1)

        ' Each group p in the range is compared with group 1, which serves as the reference.
        For p = ConstantTable2.ConstantHashValue(2) To d2.NumGroups
            mn1 = d2.P(1)
            mn2 = d2.P(p)
            d = d2.Delta
            ' term2 is the reference group's size and term1 the compared group's size, and every
            ' ComputeStandardError call below keeps that pairing.
            term2 = d2.Ni(1)
            term1 = d2.Ni(p)
            ' g grows with 1/term1 + 1/term2, so it shrinks as either group grows; mulog decides
            ' how strongly it shifts the difference.
            g = (ConstantTable2.ConstantKeyValue(0) / term1 + ConstantTable2.ConstantKeyValue(0) / term2) * ConstantTable2.ConstantKeyValue(11)
            ' The approximation runs when either group exceeds MaxNExactPower or an approximation
            ' is forced or requested. Otherwise PowerCalc(p) gets a fixed constant and no power is
            ' computed here.
            If (d1.MaxNExactPower < term1 Or d1.MaxNExactPower < term2) Or d1.ForceApprox Or d1.CalcApproxPower Then
                ' ApproxUsedForExact marks that group size alone forced the approximation when
                ' none was requested; it is set here but never cleared.
                If d1.CalcApproxPower = 0 And (d1.MaxNExactPower < term1 Or d1.MaxNExactPower < term2) Then
                    d1.ApproxUsedForExact = 1
                End If

                Select Case d1.WhichTest
                    Case 0
                        ' merd1 is the size-weighted pooled proportion: 0.2 in 100 and 0.4 in 50
                        ' gives (100*0.2 + 50*0.4)/150 ≈ 0.267. t is the standard error with both
                        ' groups at that pooled value, and sd uses each group's own proportion.
                        merd1 = (term2 * mn1 + term1 * mn2) / (term1 + term2)
                        t = TrialPowerCalculator.ComputeStandardError(merd1, merd1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        sd = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        diffN = mn2 - mn1 - d
                        mulog = ConstantTable2.ConstantKeyValue(5)
                    Case 1
                        ' Case 1 uses the unpooled standard error for both t and sd, so the
                        ' spreads under the null and under the alternative match.
                        t = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        sd = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        diffN = mn2 - mn1 - d
                        mulog = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        merd1 = (term2 * mn1 + term1 * mn2) / (term1 + term2)
                        t = TrialPowerCalculator.ComputeStandardError(merd1, merd1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        sd = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        diffN = mn2 - mn1 - d
                        ' Cases 2 and 3 mirror cases 0 and 1 but weight g by a different constant
                        ' through mulog.
                        mulog = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        t = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        sd = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        diffN = mn2 - mn1 - d
                        mulog = ConstantTable2.ConstantKeyValue(0)
                    Case Else
                        ' For any other test, SolveBoundaryRoots returns root1 and root2, which
                        ' stand in for the group proportions when forming the null standard error
                        ' t.
                        TrialPowerCalculator.SolveBoundaryRoots(0, term1, term2, mn2, mn1, d, root1, root2)
                        t = TrialPowerCalculator.ComputeStandardError(root1, root2, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        sd = TrialPowerCalculator.ComputeStandardError(mn2, mn1, term1, term2, ConstantTable2.ConstantKeyValue(49))
                        diffN = mn2 - mn1 - d
                        mulog = ConstantTable2.ConstantKeyValue(5)
                        ' For this one test, t is scaled by the square root of the total size over
                        ' the total size minus a constant; Math.Abs keeps the root real if that
                        ' denominator turns negative.
                        If d1.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                            t *= Math.Sqrt(Math.Abs((term1 + term2) / (term1 + term2 - ConstantTable2.ConstantKeyValue(0))))
                        End If
                End Select

                ' The first alternative takes the upper tail Phi((diff - mulog*g - LB1*t)/sd). The
                ' second computes beta from the lower tail and subtracts it from a constant, and
                ' any other alternative adds both tails.
                If d1.AltHypo = 1 Then
                    d1.T(d1.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((diffN - mulog * g - LB1 * t) / sd)
                    d1.T(d1.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - d1.T(d1.WhichTest).PowerTrial
                ElseIf d1.AltHypo = ConstantTable2.ConstantHashValue(2) Then
                    d1.T(d1.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((diffN + mulog * g + LB1 * t) / sd)
                    d1.T(d1.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - d1.T(d1.WhichTest).BetaTrial
                Else
                    d1.T(d1.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((diffN - mulog * g - LB1 * t) / sd) + ConstantTable2.ConstantKeyValue(0) -
                                                    ApproximationMath.StandardNormalCdf((diffN + mulog * g + LB1 * t) / sd)
                    d1.T(d1.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - d1.T(d1.WhichTest).PowerTrial
                End If
                d1.T(d1.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                ' d1.T(WhichTest) is overwritten for each p, so after the loop it holds only the
                ' last group's results, while PowerCalc(p) keeps every group's value.
                d2.PowerCalc(p) = d1.T(d1.WhichTest).PowerTrial
            Else
                d2.PowerCalc(p) = ConstantTable2.ConstantKeyValue(9)
            End If
        Next p
    End Sub

    ''' <summary>
    ''' Runs the same approximation as CalculateAllGroupPowers for a single group i against group 1
    ''' and stores the result in d2.PowerCalc(i). Unlike that method, it does not resize PowerCalc,
    ''' rebuild Ni or write d1.T, so PowerCalc must already have room for index i.
    ''' </summary>
    Private Sub CalculateGroupPower(ByRef i As Integer, ByRef d1 As PowerTypes.MCcntlPropType, ByRef d2 As PowerTypes.MCcntlPropDetailType)
        Dim s As String()
        Dim p As Integer, k As Integer, n As Integer, g1 As Integer
        Dim tAlphaLow As Double, LB1 As Double
        Dim pn As Double, pp As Double, delt As Double, nFirst As Double, nGroup As Double, g As Double
        Dim powerValue As Double
        Dim merd1 As Double, t As Double, sd As Double, diffN As Double, mulog As Double
        Dim root1 As Double, root2 As Double
        ' N here covers only the two compared groups, replacing any total held before.
        d2.N = d2.Ni(1) + d2.Ni(i)

        Dim t1 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        t1(0) = ""
        t1(1) = StringTable.GetString(3435379)
        t1(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3435368)
        t1(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3435370)
        t1(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3435372)
        t1(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3435374)
        t1(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3435360)
        t1(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3435362)
        t1(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3435364)
        t1(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(3435366)
        t1(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3435352)
        t1(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(3435354)
        s = t1

        p = 0
        ' The group expansion is rebuilt on each call, so P, Gcnt and SetLab are reset, and
        ' MultipleTreatmentSets grows again by the number of multi-group sets.
        ReDim d2.P(d2.NumGroups)
        ReDim d2.Gcnt(d2.NumGroups)
        ReDim d2.SetLab(d2.NumGroups)
        k = -1
        For n = ConstantTable2.ConstantHashValue(15) To d2.MaxSets
            k += 1
            If d2.NGroups(n) > 1 Then d2.MultipleTreatmentSets += 1
            For g1 = 1 To d2.NGroups(n)
                p += 1
                d2.P(p) = d2.PSet(n)
                d2.SetLab(p) = s(k + 1)
                If d2.NGroups(n) > 1 Then d2.SetLab(p) &= g1.ToString()
                d2.Gcnt(p) = d2.NGroups(n)
            Next g1
        Next n

        Select Case d1.BonferroniOption
            Case 0
                d1.AdjAlpha = d2.Alpha
            Case 1
                d1.AdjAlpha = d2.Alpha / (d2.NumGroups - 1)
            Case 2
                d1.AdjAlpha = d2.Alpha / d1.BonferroniValue
        End Select

        d2.AdjAlpha = d1.AdjAlpha
        ApproximationMath.StandardNormalQuantile(d1.AdjAlpha / d2.Sides)

        Select Case d1.AltHypo
            Case 1
                tAlphaLow = d2.AdjAlpha
            Case 2
                tAlphaLow = ConstantTable2.ConstantKeyValue(0) - d2.AdjAlpha
            Case 3
                tAlphaLow = d2.AdjAlpha / d2.Sides
        End Select
        LB1 = ApproximationMath.StandardNormalQuantile(tAlphaLow)
        LB1 = Math.Abs(LB1)

        pn = d2.P(1)
        pp = d2.P(i)
        delt = d2.Delta
        nFirst = d2.Ni(1)
        nGroup = d2.Ni(i)
        g = (ConstantTable2.ConstantKeyValue(0) / nGroup + ConstantTable2.ConstantKeyValue(0) / nFirst) * ConstantTable2.ConstantKeyValue(11)
        ' powerValue starts at the same constant used when the approximation is skipped, so the
        ' Else branch below only restates it.
        powerValue = ConstantTable2.ConstantKeyValue(9)

        If (d1.MaxNExactPower < nGroup Or d1.MaxNExactPower < nFirst) Or d1.ForceApprox Or d1.CalcApproxPower Then
            If d1.CalcApproxPower = 0 And (d1.MaxNExactPower < nGroup Or d1.MaxNExactPower < nFirst) Then
                d1.ApproxUsedForExact = 1
            End If

            Select Case d1.WhichTest
                Case 0
                    ' This is the same pooled proportion as before, with nFirst as the reference
                    ' size and nGroup as group i's size.
                    merd1 = (nFirst * pn + nGroup * pp) / (nGroup + nFirst)
                    t = TrialPowerCalculator.ComputeStandardError(merd1, merd1, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    sd = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    diffN = pp - pn - delt
                    mulog = ConstantTable2.ConstantKeyValue(5)
                Case 1
                    t = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    sd = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    diffN = pp - pn - delt
                    mulog = ConstantTable2.ConstantKeyValue(5)
                Case 2
                    merd1 = (nFirst * pn + nGroup * pp) / (nGroup + nFirst)
                    t = TrialPowerCalculator.ComputeStandardError(merd1, merd1, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    sd = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    diffN = pp - pn - delt
                    mulog = ConstantTable2.ConstantKeyValue(0)
                Case 3
                    t = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    sd = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    diffN = pp - pn - delt
                    mulog = ConstantTable2.ConstantKeyValue(0)
                Case Else
                    TrialPowerCalculator.SolveBoundaryRoots(0, nGroup, nFirst, pp, pn, delt, root1, root2)
                    t = TrialPowerCalculator.ComputeStandardError(root1, root2, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    sd = TrialPowerCalculator.ComputeStandardError(pp, pn, nGroup, nFirst, ConstantTable2.ConstantKeyValue(49))
                    diffN = pp - pn - delt
                    mulog = ConstantTable2.ConstantKeyValue(5)
                    If d1.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                        t *= Math.Sqrt(Math.Abs((nGroup + nFirst) / (nGroup + nFirst - ConstantTable2.ConstantKeyValue(0))))
                    End If
            End Select

            If d1.AltHypo = 1 Then
                ' Only power is produced here; beta is not stored.
                powerValue = ApproximationMath.StandardNormalCdf((diffN - mulog * g - LB1 * t) / sd)
            ElseIf d1.AltHypo = ConstantTable2.ConstantHashValue(2) Then
                powerValue = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((diffN + mulog * g + LB1 * t) / sd)
            Else
                powerValue = ApproximationMath.StandardNormalCdf((diffN - mulog * g - LB1 * t) / sd) + ConstantTable2.ConstantKeyValue(0) -
                             ApproximationMath.StandardNormalCdf((diffN + mulog * g + LB1 * t) / sd)
            End If
        Else
            powerValue = ConstantTable2.ConstantKeyValue(9)
        End If
        ' PowerCalc(i) is written on both paths, so a skipped approximation still replaces any
        ' earlier value.
        d2.PowerCalc(i) = powerValue
    End Sub

    ''' <summary>
    ''' Scans P from the comparison loops' start index up to i and returns the smallest value in d.
    ''' Because d starts at a constant, it stays at that constant if every entry is larger or if i
    ''' is below the start index.
    ''' </summary>
    Private Sub FindMinimum(ByRef P As Double(), ByRef i As Integer, ByRef d As Double)
        Dim n As Integer
        d = ConstantTable2.ConstantKeyValue(0)
        For n = ConstantTable2.ConstantHashValue(2) To i
            If P(n) < d Then d = P(n)
        Next n
    End Sub

    ''' <summary>
    ''' Steps a search bound: c is a call counter kept by the caller, l the lower end and s the
    ''' upper end, and the next candidate comes back in cv. The first call ignores l and s and
    ''' returns a fixed starting value.
    ''' </summary>
    Private Sub NarrowBound(ByRef c As Integer, ByRef l As Double, ByRef s As Double, ByRef cv As Double)
        Dim no As Integer
        Dim diff As Double
        c += 1
        no = c
        If no = 1 Then
            cv = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If

        ' When the gap has closed or reversed, l collapses onto s and a fixed gap replaces it, so
        ' the branches below still yield a candidate.
        diff = s - l
        If diff <= ConstantTable2.ConstantKeyValue(0) Then
            l = s
            diff = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Wider gaps move l forward by a different fraction of the gap than narrower ones, and the
        ' smallest gaps instead divide l + s by a constant. Fix truncates toward zero, so cv is
        ' always whole: Fix(12.7) = 12 and Fix(-2.5) = -2.
        If diff > ConstantTable2.ConstantKeyValue(42) Then
            cv = Fix(l + diff * ConstantTable2.ConstantKeyValue(43))
        ElseIf diff > ConstantTable2.ConstantKeyValue(44) Then
            cv = Fix(l + diff * ConstantTable2.ConstantKeyValue(45))
        ElseIf diff > ConstantTable2.ConstantKeyValue(46) Then
            cv = Fix(l + diff * ConstantTable2.ConstantKeyValue(47))
        Else
            cv = Fix((l + s) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub
End Module
