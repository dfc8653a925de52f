' Computes the power of comparing each treatment group's proportion with the group-1 proportion,
' and adds two helpers: one takes a minimum and one steps a trial value. SSMCSearchPropY unpacks
' one column of the ssmc1 table into PropDetail. SSMCSearchPropBCY expands the per-set proportions
' into per-group arrays and fills PowerCalc for every group from 2 up, and SSMCSearchPropCY
' repeats that work for one group i. Both power methods use a normal approximation when a group is
' larger than MaxNExactPower, or when approximation is forced or requested; otherwise they use
' exact routines driven through test slot 0. SSMCSearchCrit01 and SSMCNextValuesXMB work only on
' the values passed to them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module PowerFunctions4

    ''' <summary>
    ''' Reads column ndetail of ssmc1: rows 1 to 4 give Power, Alpha, N and NBase, and rows 5 to
    ''' MaxSets give the per-set proportions. PropDetail.MaxSets must already be set, and ssmc1
    ''' needs at least MaxSets+1 rows and ndetail+1 columns, or the reads go out of range.
    ''' </summary>
    Private Sub SSMCSearchPropY(ByRef CurrentID As Integer, ByRef n As Integer, ByRef ndetail As Integer, ByRef TN As Double, ByRef SumPropPow As Double, ByRef PropDetail As PowerTypes.MCcntlPropDetailType, ByRef ssmc1 As Double(,))
        Dim i, maxn As Integer

        ' CurrentID goes back to 0, so the next SSMCNextValuesXMB call given this counter takes
        ' its first-call branch.
        CurrentID = 0
        n = 0
        TN = ConstantTable2.ConstantKeyValue(9)
        SumPropPow = ConstantTable2.ConstantKeyValue(9)
        PropDetail.Power = ssmc1(1, ndetail)
        PropDetail.Alpha = ssmc1(2, ndetail)
        PropDetail.N = ssmc1(3, ndetail)
        PropDetail.NBase = ssmc1(4, ndetail)
        ' PSet is reallocated with indices 0 to MaxSets so that they match the ssmc1 row numbers.
        ' Slots 0 to 4 stay zero and only slots 5 upward hold proportions, matching the sg loops
        ' in the other methods.
        PropDetail.PSet = New Double(PropDetail.MaxSets) {}
        maxn = PropDetail.MaxSets
        For i = 5 To maxn
            PropDetail.PSet(i) = ssmc1(i, ndetail)
        Next i

    End Sub

    ''' <summary>
    ''' Builds the per-group view of the design and fills PowerCalc(2..NumGroups) with the power of
    ''' each group against group 1; after the loop PropCtl.T holds the last group's results. Ni must
    ''' describe NumGroups groups once ComputeNiDistribution returns, since N, the group loop and
    ''' the sample sizes all read Ni(1..NumGroups).
    ''' </summary>
    Private Sub SSMCSearchPropBCY(ByRef PropCtl As PowerTypes.MCcntlPropType, ByRef PropDetail As PowerTypes.MCcntlPropDetailType)
        Dim i, maxg, ig, iset, sg, j, grp As Integer
        Dim Xx, xs01, ni, temp, tempp1, tempp2, tempn1, tempn2, tempn01, temps, tempsa, tempdiff, tempcc As Double
        Dim TempType As PowerTypes.PassP2CType

        ButtonSetLoader.ComputeNiDistribution(5, PropDetail)
        ' N is rebuilt as ConstantKeyValue(5) plus the sum of every group size, so any N read from
        ' ssmc1 by SSMCSearchPropY is replaced here.
        PropDetail.N = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To PropDetail.NumGroups
            PropDetail.N += PropDetail.Ni(i)
        Next i

        ' ConstantHashValue(31) must be at least 12, because indices 0 to 11 are written directly.
        ' Set sg later reads index sg-4, so MaxSets must also stay below ConstantHashValue(31)+4.
        Dim SetLabPiece(ConstantTable2.ConstantHashValue(31) - 1) As String
        SetLabPiece(0) = ""
        SetLabPiece(1) = StringTable.GetString(704737)
        SetLabPiece(2) = StringTable.GetString(704895)
        SetLabPiece(3) = StringTable.GetString(704883)
        SetLabPiece(4) = StringTable.GetString(704885)
        SetLabPiece(5) = StringTable.GetString(704861)
        SetLabPiece(6) = StringTable.GetString(704863)
        SetLabPiece(7) = StringTable.GetString(708710)
        SetLabPiece(8) = StringTable.GetString(708857)
        SetLabPiece(9) = StringTable.GetString(708850)
        SetLabPiece(10) = StringTable.GetString(709032)
        SetLabPiece(11) = StringTable.GetString(709017)

        ' Each set sg from 5 to MaxSets expands into NGroups(sg) groups that share proportion
        ' PSet(sg) and the set's label, with a 1-based suffix when the set has several groups.
        ' Example: NGroups(5)=1 and NGroups(6)=2 give P(1)=PSet(5), P(2)=P(3)=PSet(6), Gcnt 1, 2,
        ' 2, labels piece 1, piece 2 with "1", piece 2 with "2", and one more multiple set. The
        ' sum of NGroups(5..MaxSets) must not exceed NumGroups, the upper bound of these arrays.
        ig = 0
        PropDetail.P = New Double(PropDetail.NumGroups) {}
        PropDetail.Gcnt = New Integer(PropDetail.NumGroups) {}
        PropDetail.SetLab = New String(PropDetail.NumGroups) {}
        iset = -1
        maxg = PropDetail.MaxSets
        For sg = 5 To maxg
            iset += 1
            ' MultipleTreatmentSets is not reset in this method, so the count adds onto whatever
            ' value PropDetail held on entry.
            If PropDetail.NGroups(sg) > 1 Then PropDetail.MultipleTreatmentSets += 1
            For j = 1 To PropDetail.NGroups(sg)
                ig += 1 : PropDetail.P(ig) = PropDetail.PSet(sg)
                PropDetail.SetLab(ig) = SetLabPiece(iset + 1)
                If PropDetail.NGroups(sg) > 1 Then PropDetail.SetLab(ig) &= j.ToString()
                PropDetail.Gcnt(ig) = PropDetail.NGroups(sg)
            Next j
        Next sg

        PropDetail.PowerCalc = New Double(PropDetail.NumGroups) {}
        ' Option 1 splits alpha over the NumGroups-1 comparisons against group 1, so Alpha 0.05
        ' with 3 groups gives AdjAlpha 0.025. Option 2 divides by BonferroniValue instead. Any
        ' other option leaves PropCtl.AdjAlpha at its earlier value.
        Select Case PropCtl.BonferroniOption
            Case 0 : PropCtl.AdjAlpha = PropDetail.Alpha
            Case 1 : PropCtl.AdjAlpha = PropDetail.Alpha / CDbl(PropDetail.NumGroups - 1)
            Case 2 : PropCtl.AdjAlpha = PropDetail.Alpha / PropCtl.BonferroniValue
        End Select
        PropDetail.AdjAlpha = PropCtl.AdjAlpha
        temp = PropCtl.AdjAlpha / PropDetail.Sides
        ApproximationMath.StandardNormalQuantile(temp)
        ' AltHypo selects the tail area passed to the quantile: 1 uses AdjAlpha as is, 2 uses its
        ' complement against ConstantKeyValue(0), and 3 divides it by Sides. Any other value
        ' leaves xs01 at zero, its initial local value.
        Select Case PropCtl.AltHypo
            Case 1 : xs01 = PropDetail.AdjAlpha
            Case 2 : xs01 = ConstantTable2.ConstantKeyValue(0) - PropDetail.AdjAlpha
            Case 3 : xs01 = PropDetail.AdjAlpha / PropDetail.Sides
        End Select
        ' Abs turns the critical value into a magnitude, so the formulas below add or subtract it
        ' by direction whatever sign StandardNormalQuantile returns.
        Xx = ApproximationMath.StandardNormalQuantile(xs01)
        Xx = System.Math.Abs(Xx)

        ' Every group from 2 up is compared with group 1, so with NumGroups below 2 the loop does
        ' nothing and PowerCalc keeps its fresh zeros.
        For grp = 2 To PropDetail.NumGroups
            tempp1 = PropDetail.P(1) : tempp2 = PropDetail.P(grp)
            tempn1 = PropDetail.Ni(1) : tempn2 = PropDetail.Ni(grp)
            ' tempn01 is a scaled sum of reciprocal group sizes. Each power formula below
            ' multiplies it by tempcc and moves the proportion difference by that amount, together
            ' with the critical-value term.
            tempn01 = (ConstantTable2.ConstantKeyValue(0) / tempn2 + ConstantTable2.ConstantKeyValue(0) / tempn1) * ConstantTable2.ConstantKeyValue(11)
            ' The approximation runs when either group exceeds MaxNExactPower, or when ForceApprox
            ' or CalcApproxPower is set. ApproxUsedForExact records that group size alone forced
            ' the approximation while no approximate power was requested; nothing in this method
            ' clears it.
            If (PropCtl.MaxNExactPower < tempn2 Or PropCtl.MaxNExactPower < tempn1) Or PropCtl.ForceApprox Or PropCtl.CalcApproxPower Then
                If PropCtl.CalcApproxPower = 0 And (PropCtl.MaxNExactPower < tempn2 Or PropCtl.MaxNExactPower < tempn1) Then
                    PropCtl.ApproxUsedForExact = 1
                End If
                ' temps scales the critical value Xx and tempsa divides the whole expression.
                ' Tests 1, 6, 7, 0, 3 and 5 pool the two proportions by size for temps: n1=40,
                ' p1=0.2, n2=60, p2=0.35 gives ni=(8+21)/100=0.29. Tests 2 and 4 use the unpooled
                ' error for both. Test 5 also scales both errors by
                ' sqrt(N/(N-ConstantKeyValue(0))) with N=n1+n2. Tests 0, 3 and 4 take tempcc from
                ' ConstantKeyValue(0), the rest from ConstantKeyValue(5).
                Select Case PropCtl.WhichTest
                    Case 1, 6, 7
                        ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                        temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempdiff = tempp2 - tempp1
                        tempcc = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        temps = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempdiff = tempp2 - tempp1
                        tempcc = ConstantTable2.ConstantKeyValue(5)
                    Case 0, 3
                        ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                        temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempdiff = tempp2 - tempp1
                        tempcc = ConstantTable2.ConstantKeyValue(0)
                    Case 4
                        temps = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempdiff = tempp2 - tempp1
                        tempcc = ConstantTable2.ConstantKeyValue(0)
                    Case 5
                        ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                        temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        temps *= System.Math.Sqrt((tempn2 + tempn1) / (tempn2 + tempn1 - ConstantTable2.ConstantKeyValue(0)))
                        tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                        tempsa *= System.Math.Sqrt((tempn2 + tempn1) / (tempn2 + tempn1 - ConstantTable2.ConstantKeyValue(0)))
                        tempdiff = tempp2 - tempp1
                        tempcc = ConstantTable2.ConstantKeyValue(5)
                    ' For any other WhichTest only tempcc is set, so temps, tempsa and tempdiff
                    ' keep the values from the previous group, or zero on the first pass.
                    Case Else
                        tempcc = ConstantTable2.ConstantKeyValue(5)
                End Select
                ' Case 1 uses the expression with the offset and critical term subtracted, case 2
                ' the one with them added, and any other value sums both tails. In every case
                ' BetaTrial is the complement of PowerTrial against ConstantKeyValue(0).
                Select Case PropCtl.AltHypo
                    Case 1
                        PropCtl.T(PropCtl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((tempdiff - tempcc * tempn01 - Xx * temps) / tempsa)
                        PropCtl.T(PropCtl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - PropCtl.T(PropCtl.WhichTest).PowerTrial
                    Case 2
                        PropCtl.T(PropCtl.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((tempdiff + tempcc * tempn01 + Xx * temps) / tempsa)
                        PropCtl.T(PropCtl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - PropCtl.T(PropCtl.WhichTest).BetaTrial
                    Case Else
                        PropCtl.T(PropCtl.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((tempdiff - tempcc * tempn01 - Xx * temps) / tempsa) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((tempdiff + tempcc * tempn01 + Xx * temps) / tempsa)
                        PropCtl.T(PropCtl.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - PropCtl.T(PropCtl.WhichTest).PowerTrial
                End Select
                ' ActAlpha is only computed by the two-sided exact route; the approximate and
                ' one-sided exact paths store ConstantKeyValue(9) instead.
                PropCtl.T(PropCtl.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                PropDetail.PowerCalc(grp) = PropCtl.T(PropCtl.WhichTest).PowerTrial
            Else
                ' Exact power works only through test slot 0; an inactive slot gets
                ' ConstantKeyValue(9) for power, beta and actual alpha. AltHypo 1 passes the
                ' compared group to AccumulateScores first, while AltHypo 2 swaps the argument
                ' order to put group 1 first; the result lands directly in T(0).PowerTrial.
                If PropCtl.T(0).Active Then
                    Select Case PropCtl.AltHypo
                        Case 1
                            ProbabilityKernels.AccumulateScores(CInt(tempn2), CInt(tempn1), tempp2, tempp1, PropDetail.AdjAlpha, PropCtl.T(0).PowerTrial)
                            PropCtl.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - PropCtl.T(0).PowerTrial
                            PropCtl.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                        Case 2
                            ProbabilityKernels.AccumulateScores(CInt(tempn1), CInt(tempn2), tempp1, tempp2, PropDetail.AdjAlpha, PropCtl.T(0).PowerTrial)
                            PropCtl.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - PropCtl.T(0).PowerTrial
                            PropCtl.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                        Case Else
                            ' Other hypotheses fill a PassP2CType record with group grp as sample
                            ' 1 and group 1 as sample 2, and set ID to 1 before calling
                            ' AccumulateCondPower. Its Power and ActAlpha fields are read back
                            ' once the call returns.
                            TempType.N1 = tempn2 : TempType.N2 = tempn1 : TempType.P1 = tempp2 : TempType.P2 = tempp1 : TempType.TargetAlpha = PropDetail.AdjAlpha
                            TempType.ID = 1 : TrialPowerCalculator.AccumulateCondPower(TempType)
                            PropCtl.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - TempType.Power : PropCtl.T(0).PowerTrial = TempType.Power : PropCtl.T(0).ActAlpha = TempType.ActAlpha
                            PropCtl.T(0).ZCrit = ConstantTable2.ConstantKeyValue(9)
                    End Select
                Else
                    PropCtl.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    PropCtl.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
                    PropCtl.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                End If
                PropDetail.PowerCalc(grp) = PropCtl.T(PropCtl.WhichTest).PowerTrial
            End If
        Next grp
    End Sub

    ''' <summary>
    ''' Recomputes power for one comparison, group i against group 1, and stores it only in
    ''' PowerCalc(i), leaving PropCtl.T untouched. It neither calls ComputeNiDistribution nor
    ''' allocates PowerCalc. So Ni must already hold the group sizes and PowerCalc must already have
    ''' an index i, for example from an earlier SSMCSearchPropBCY call.
    ''' </summary>
    Private Sub SSMCSearchPropCY(ByRef i As Integer, ByRef PropCtl As PowerTypes.MCcntlPropType, ByRef PropDetail As PowerTypes.MCcntlPropDetailType)
        Dim maxg, ig, iset, sg, j As Integer
        Dim SetLabPiece As String()
        Dim Xx, xs01, ni, temp, tempp1, tempp2, tempn1, tempn2, tempn01, temps, tempsa, tempdiff, tempcc, temppow As Double
        Dim TempType As PowerTypes.PassP2CType

        ' N here covers only the two compared groups, unlike SSMCSearchPropBCY, which sums every
        ' group.
        PropDetail.N = PropDetail.Ni(1) + PropDetail.Ni(i)

        SetLabPiece = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        SetLabPiece(0) = ""
        SetLabPiece(1) = StringTable.GetString(732754)
        SetLabPiece(2) = StringTable.GetString(732876)
        SetLabPiece(3) = StringTable.GetString(736348)
        SetLabPiece(4) = StringTable.GetString(736339)
        SetLabPiece(5) = StringTable.GetString(737185)
        SetLabPiece(6) = StringTable.GetString(737220)
        SetLabPiece(7) = StringTable.GetString(735335)
        SetLabPiece(8) = StringTable.GetString(735321)
        SetLabPiece(9) = StringTable.GetString(735485)
        SetLabPiece(10) = StringTable.GetString(723309)
        SetLabPiece(11) = StringTable.GetString(723311)

        ' P, Gcnt and SetLab are rebuilt the same way as in SSMCSearchPropBCY because P(1) and
        ' P(i) are read below; only the label strings differ.
        ig = 0
        PropDetail.P = New Double(PropDetail.NumGroups) {}
        PropDetail.Gcnt = New Integer(PropDetail.NumGroups) {}
        PropDetail.SetLab = New String(PropDetail.NumGroups) {}
        iset = -1
        maxg = PropDetail.MaxSets
        For sg = 5 To maxg
            iset += 1
            If PropDetail.NGroups(sg) > 1 Then PropDetail.MultipleTreatmentSets += 1
            For j = 1 To PropDetail.NGroups(sg)
                ig += 1 : PropDetail.P(ig) = PropDetail.PSet(sg)
                PropDetail.SetLab(ig) = SetLabPiece(iset + 1)
                If PropDetail.NGroups(sg) > 1 Then PropDetail.SetLab(ig) &= j.ToString()
                PropDetail.Gcnt(ig) = PropDetail.NGroups(sg)
            Next j
        Next sg

        Select Case PropCtl.BonferroniOption
            Case 0 : PropCtl.AdjAlpha = PropDetail.Alpha
            Case 1 : PropCtl.AdjAlpha = PropDetail.Alpha / CDbl(PropDetail.NumGroups - 1)
            Case 2 : PropCtl.AdjAlpha = PropDetail.Alpha / PropCtl.BonferroniValue
        End Select
        PropDetail.AdjAlpha = PropCtl.AdjAlpha
        temp = PropCtl.AdjAlpha / PropDetail.Sides
        ApproximationMath.StandardNormalQuantile(temp)
        Select Case PropCtl.AltHypo
            Case 1 : xs01 = PropDetail.AdjAlpha
            Case 2 : xs01 = ConstantTable2.ConstantKeyValue(0) - PropDetail.AdjAlpha
            Case 3 : xs01 = PropDetail.AdjAlpha / PropDetail.Sides
        End Select
        Xx = ApproximationMath.StandardNormalQuantile(xs01)
        Xx = System.Math.Abs(Xx)
        tempp1 = PropDetail.P(1) : tempp2 = PropDetail.P(i)
        tempn1 = PropDetail.Ni(1) : tempn2 = PropDetail.Ni(i)
        tempn01 = (ConstantTable2.ConstantKeyValue(0) / tempn2 + ConstantTable2.ConstantKeyValue(0) / tempn1) * ConstantTable2.ConstantKeyValue(11)
        temppow = ConstantTable2.ConstantKeyValue(9)

        ' The approximate result is stored and the method returns at once, so the exact code after
        ' this block runs only when no approximation applied.
        If (PropCtl.MaxNExactPower < tempn2 Or PropCtl.MaxNExactPower < tempn1) Or PropCtl.ForceApprox Or PropCtl.CalcApproxPower Then
            If PropCtl.CalcApproxPower = 0 And (PropCtl.MaxNExactPower < tempn2 Or PropCtl.MaxNExactPower < tempn1) Then
                PropCtl.ApproxUsedForExact = 1
            End If
            Select Case PropCtl.WhichTest
                Case 1, 6, 7
                    ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                    temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempdiff = tempp2 - tempp1
                    tempcc = ConstantTable2.ConstantKeyValue(5)
                Case 2
                    temps = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempdiff = tempp2 - tempp1
                    tempcc = ConstantTable2.ConstantKeyValue(5)
                Case 0, 3
                    ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                    temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempdiff = tempp2 - tempp1
                    tempcc = ConstantTable2.ConstantKeyValue(0)
                Case 4
                    temps = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempdiff = tempp2 - tempp1
                    tempcc = ConstantTable2.ConstantKeyValue(0)
                Case 5
                    ni = (tempn1 * tempp1 + tempn2 * tempp2) / (tempn2 + tempn1)
                    temps = TrialPowerCalculator.ComputeStandardError(ni, ni, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    temps *= System.Math.Sqrt((tempn2 + tempn1) / (tempn2 + tempn1 - ConstantTable2.ConstantKeyValue(0)))
                    tempsa = TrialPowerCalculator.ComputeStandardError(tempp2, tempp1, tempn2, tempn1, ConstantTable2.ConstantKeyValue(49))
                    tempsa *= System.Math.Sqrt((tempn2 + tempn1) / (tempn2 + tempn1 - ConstantTable2.ConstantKeyValue(0)))
                    tempdiff = tempp2 - tempp1
                    tempcc = ConstantTable2.ConstantKeyValue(5)
                Case Else
                    tempcc = ConstantTable2.ConstantKeyValue(5)
            End Select
            Select Case PropCtl.AltHypo
                Case 1
                    temppow = ApproximationMath.StandardNormalCdf((tempdiff - tempcc * tempn01 - Xx * temps) / tempsa)
                Case 2
                    temppow = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((tempdiff + tempcc * tempn01 + Xx * temps) / tempsa)
                Case Else
                    temppow = ApproximationMath.StandardNormalCdf((tempdiff - tempcc * tempn01 - Xx * temps) / tempsa) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((tempdiff + tempcc * tempn01 + Xx * temps) / tempsa)
            End Select
            PropDetail.PowerCalc(i) = temppow
            Exit Sub
        End If

        ' Exact results go only into temppow. Unlike SSMCSearchPropBCY, T(0) is not updated, and
        ' the ActAlpha produced by AccumulateCondPower is dropped.
        If PropCtl.T(0).Active Then
            Select Case PropCtl.AltHypo
                Case 1
                    ProbabilityKernels.AccumulateScores(CInt(tempn2), CInt(tempn1), tempp2, tempp1, PropDetail.AdjAlpha, temppow)
                Case 2
                    ProbabilityKernels.AccumulateScores(CInt(tempn1), CInt(tempn2), tempp1, tempp2, PropDetail.AdjAlpha, temppow)
                Case Else
                    TempType.N1 = tempn2 : TempType.N2 = tempn1 : TempType.P1 = tempp2 : TempType.P2 = tempp1 : TempType.TargetAlpha = PropDetail.AdjAlpha
                    TempType.ID = 1 : TrialPowerCalculator.AccumulateCondPower(TempType)
                    temppow = TempType.Power
            End Select
        Else
            temppow = ConstantTable2.ConstantKeyValue(9)
        End If
        PropDetail.PowerCalc(i) = temppow
    End Sub

    ''' <summary>
    ''' Takes the smallest of WXMBY(2..n), starting from ConstantKeyValue(0), so the result never
    ''' exceeds that constant and index 1 is never read. With n below 2 the constant itself is
    ''' returned. Entries 0.4 and 0.1 give 0.1 when the constant is larger than both.
    ''' </summary>
    Private Sub SSMCSearchCrit01(ByRef WXMBY As Double(), ByRef n As Integer, ByRef ZWXMBY As Double)
        Dim i As Integer

        ZWXMBY = ConstantTable2.ConstantKeyValue(0)
        For i = 2 To n
            If WXMBY(i) < ZWXMBY Then ZWXMBY = WXMBY(i)
        Next i
    End Sub

    ''' <summary>
    ''' Advances the counter and sets the next trial value XSUXOC. The first call returns
    ''' ConstantKeyValue(19). Later calls move from XMB toward WXMB by a fraction of the gap: the
    ''' gap is checked against keys 42, 44 and 46 in turn and scaled by keys 43, 45 and 47. Failing
    ''' all three, the result is (XMB+WXMB)/ConstantKeyValue(8).
    ''' </summary>
    Private Sub SSMCNextValuesXMB(ByRef CurrentID As Integer, ByRef XMB As Double, ByRef WXMB As Double, ByRef XSUXOC As Double)
        Dim XDiff As Double

        CurrentID += 1
        Select Case CurrentID
            Case 1
                XSUXOC = ConstantTable2.ConstantKeyValue(19)
            Case Else
                XDiff = WXMB - XMB
                ' When WXMB is not ahead of XMB by more than ConstantKeyValue(0), XMB itself
                ' becomes WXMB, which the caller sees through ByRef. The gap is then reset to
                ' ConstantKeyValue(5) before the tiers are tested.
                If XDiff <= ConstantTable2.ConstantKeyValue(0) Then
                    XMB = WXMB
                    XDiff = ConstantTable2.ConstantKeyValue(5)
                End If
                If XDiff > ConstantTable2.ConstantKeyValue(42) Then
                    ' Fix truncates toward zero, so 12.7 becomes 12 and -2.7 becomes -2; every
                    ' value after the first call is a whole number held in a Double.
                    XSUXOC = Fix(XMB + XDiff * ConstantTable2.ConstantKeyValue(43))
                ElseIf XDiff > ConstantTable2.ConstantKeyValue(44) Then
                    XSUXOC = Fix(XMB + XDiff * ConstantTable2.ConstantKeyValue(45))
                ElseIf XDiff > ConstantTable2.ConstantKeyValue(46) Then
                    XSUXOC = Fix(XMB + XDiff * ConstantTable2.ConstantKeyValue(47))
                Else
                    XSUXOC = Fix((XMB + WXMB) / ConstantTable2.ConstantKeyValue(8))
                End If
        End Select
    End Sub

End Module
