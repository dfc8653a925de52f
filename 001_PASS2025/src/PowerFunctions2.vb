''' <summary>
''' Builds normal-approximation power figures for comparing each treatment group with the reference
''' group, plus two small helpers: one takes an array minimum and one picks the next sample size in
''' a search. GetDetailedSummary1M copies one column of a moments table into a detail record.
''' PowerCalc1M and PowerCalc2M then read that record's PSet, NGroups, MaxSets, Ni and R0. They
''' expand per-set proportions into per-group arrays with labels, derive an adjusted alpha and a
''' critical value, and write power into PowerCalc. PowerCalc1M covers every group; PowerCalc2M
''' covers only the group Current and adds a Correction*Spread term. All state travels through the
''' ByRef structures.
''' </summary>
Module PowerFunctions2

    ''' <summary>
    ''' Fixed rows of SampleMoments1M, chosen by constant-table indices, become Power, Alpha, N,
    ''' NBase and R0 on Control1M. Rows from a starting index through MaxSets become the per-set
    ''' PSet values. The method also resets k, First1M, Failure1M and NLost1M to constant-table
    ''' values and hands them back by reference; Column1M is only read.
    ''' </summary>
    Private Sub GetDetailedSummary1M(ByRef k As Integer, ByRef First1M As Integer, ByRef Column1M As Integer, ByRef Failure1M As Double, ByRef NLost1M As Double, ByRef Control1M As PowerTypes.MCcntlPropDetailType, ByRef SampleMoments1M(,) As Double)
        Dim MaxGroup As Integer
        Dim grp As Integer

        k = ConstantTable2.ConstantHashValue(0)
        First1M = ConstantTable2.ConstantHashValue(0)
        Failure1M = ConstantTable2.ConstantKeyValue(9)
        NLost1M = ConstantTable2.ConstantKeyValue(9)
        Control1M.Power = SampleMoments1M(ConstantTable2.ConstantHashValue(1), Column1M)
        Control1M.Alpha = SampleMoments1M(ConstantTable2.ConstantHashValue(2), Column1M)
        Control1M.N = SampleMoments1M(ConstantTable2.ConstantHashValue(12), Column1M)
        Control1M.NBase = SampleMoments1M(ConstantTable2.ConstantHashValue(7), Column1M)
        Control1M.R0 = SampleMoments1M(ConstantTable2.ConstantHashValue(26), Column1M)
        ' PSet is reallocated here, which discards any earlier per-set values. MaxSets must
        ' already be set on Control1M, because it fixes both the array size and the loop's upper
        ' bound.
        ReDim Control1M.PSet(Control1M.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        MaxGroup = Control1M.MaxSets
        ' The same grp indexes both the table row and the PSet slot, so the table needs a row for
        ' every grp up to MaxSets. If a row is missing, the read throws IndexOutOfRangeException.
        For grp = ConstantTable2.ConstantHashValue(15) To MaxGroup Step ConstantTable2.ConstantHashValue(1)
            Control1M.PSet(grp) = SampleMoments1M(grp, Column1M)
        Next grp

    End Sub


    ''' <summary>
    ''' Computes power for each group against the reference group in three stages: expand sets into
    ''' groups, derive the critical value Tnow, then loop over the remaining groups. Each group's
    ''' result goes into Detail1M.PowerCalc, and the last group's figures are also left in
    ''' Control1M.T(WhichTest).
    ''' </summary>
    Private Sub PowerCalc1M(ByRef Control1M As PowerTypes.MCcntlPropType, ByRef Detail1M As PowerTypes.MCcntlPropDetailType)
        Dim First1M As Integer
        Dim k As Integer
        Dim HoldStr() As String
        Dim Group0 As Integer
        Dim d1 As Integer
        Dim MaxGroup As Integer
        Dim grp As Integer
        Dim NSets As Integer
        Dim d7 As Integer
        Dim TrialAlpha As Double
        Dim Arg As Double
        Dim Tnow As Double
        Dim LastGroup As Integer
        Dim l1 As Integer
        Dim P0 As Double
        Dim Pl As Double
        Dim R0 As Double
        Dim Cn As Double
        Dim Ln As Double
        Dim Root1 As Double
        Dim Root2 As Double
        Dim Method As Integer
        Dim Denom As Double
        Dim Iq2 As Double
        Dim Shift As Double
        Dim Imd As Double
        Dim Lower As Double

        First1M = ConstantTable2.ConstantHashValue(15)
        ' ComputeNiDistribution is given Detail1M before Ni is read, so the sums below see
        ' whatever that call leaves in the record.
        ButtonSetLoader.ComputeNiDistribution(First1M, Detail1M)
        ' N is reset and then rebuilt as the sum of Ni over groups up to NumGroups; First1M is
        ' reused as that loop's bound.
        Detail1M.N = ConstantTable2.ConstantKeyValue(5)
        First1M = Detail1M.NumGroups
        For k = ConstantTable2.ConstantHashValue(1) To First1M Step ConstantTable2.ConstantHashValue(1)
            Detail1M.N = Detail1M.N + Detail1M.Ni(k)
        Next k

        ' Lookup table of group labels: eleven resource strings sit at slots keyed by
        ' constant-table indices, and slot ConstantHashValue(0) holds an empty string.
        ReDim HoldStr(ConstantTable2.ConstantHashValue(31) - 1)
        HoldStr(ConstantTable2.ConstantHashValue(0)) = ""
        HoldStr(ConstantTable2.ConstantHashValue(1)) = My.Resources.ResStrings.gsGroup1
        HoldStr(ConstantTable2.ConstantHashValue(2)) = My.Resources.ResStrings.gsGroup2
        HoldStr(ConstantTable2.ConstantHashValue(12)) = My.Resources.ResStrings.gsGroup3
        HoldStr(ConstantTable2.ConstantHashValue(7)) = My.Resources.ResStrings.gsGroup4
        HoldStr(ConstantTable2.ConstantHashValue(15)) = My.Resources.ResStrings.gsGroup5
        HoldStr(ConstantTable2.ConstantHashValue(8)) = My.Resources.ResStrings.gsGroup6
        HoldStr(ConstantTable2.ConstantHashValue(6)) = My.Resources.ResStrings.gsGroup7
        HoldStr(ConstantTable2.ConstantHashValue(24)) = My.Resources.ResStrings.gsGroup8
        HoldStr(ConstantTable2.ConstantHashValue(25)) = My.Resources.ResStrings.gsGroup9
        HoldStr(ConstantTable2.ConstantHashValue(4)) = My.Resources.ResStrings.gsGroup10
        HoldStr(ConstantTable2.ConstantHashValue(3)) = My.Resources.ResStrings.gsGroup11

        ' P, Gcnt and SetLab are sized from NumGroups. Group0 is a running group index that walks
        ' through them as sets are expanded.
        Group0 = ConstantTable2.ConstantHashValue(0)
        ReDim Detail1M.P(Detail1M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Detail1M.Gcnt(Detail1M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Detail1M.SetLab(Detail1M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ' d1 starts at -1 and is advanced at the top of each set, so the first set reads its label
        ' at d1 + ConstantHashValue(1).
        d1 = -1
        MaxGroup = Detail1M.MaxSets
        ' Each set grp expands into NGroups(grp) consecutive groups, and each of them gets the
        ' set's PSet value, label and group count. For example, a set with NGroups of 3 fills
        ' three adjacent slots with the same proportion, and their labels get the d7 counter
        ' appended. The total across sets must stay within the arrays sized above, or the writes
        ' throw.
        For grp = ConstantTable2.ConstantHashValue(15) To MaxGroup Step ConstantTable2.ConstantHashValue(1)
            d1 = d1 + ConstantTable2.ConstantHashValue(1)
            ' MultipleTreatmentSets is only incremented here, never reset, so it keeps counting
            ' across calls unless the caller clears it.
            If Detail1M.NGroups(grp) > ConstantTable2.ConstantHashValue(1) Then Detail1M.MultipleTreatmentSets = Detail1M.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
            NSets = Detail1M.NGroups(grp)
            For d7 = ConstantTable2.ConstantHashValue(1) To NSets Step ConstantTable2.ConstantHashValue(1)
                Group0 = Group0 + ConstantTable2.ConstantHashValue(1)
                Detail1M.P(Group0) = Detail1M.PSet(grp)
                Detail1M.SetLab(Group0) = HoldStr(d1 + ConstantTable2.ConstantHashValue(1))
                If Detail1M.NGroups(grp) > ConstantTable2.ConstantHashValue(1) Then Detail1M.SetLab(Group0) = Detail1M.SetLab(Group0) & d7.ToString
                Detail1M.Gcnt(Group0) = Detail1M.NGroups(grp)
            Next d7
        Next grp

        ' PowerCalc is reallocated, which clears any per-group power left from an earlier call.
        ReDim Detail1M.PowerCalc(Detail1M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' For example, Alpha 0.05 with BonferroniValue 4 gives AdjAlpha 0.0125 under option 2. An
        ' option value outside 0–2 leaves AdjAlpha as Control1M already held it.
        Select Case Control1M.BonferroniOption
            Case 0 'No adjustment
                Control1M.AdjAlpha = Detail1M.Alpha
            Case 1 '1/(number of Groups-1)
                Control1M.AdjAlpha = Detail1M.Alpha / (Detail1M.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2 'Bonferroni provided value
                Control1M.AdjAlpha = Detail1M.Alpha / Control1M.BonferroniValue
        End Select

        Detail1M.AdjAlpha = Control1M.AdjAlpha
        Arg = Control1M.AdjAlpha / Detail1M.Sides
        ApproximationMath.StandardNormalQuantile(Arg)

        ' AltHypo selects how the quantile's tail probability is formed: the adjusted alpha
        ' itself, its complement against ConstantKeyValue(0), or alpha split by Sides. Any other
        ' value leaves TrialAlpha at its default of zero.
        Select Case Control1M.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                TrialAlpha = Detail1M.AdjAlpha
            Case 1
                TrialAlpha = ConstantTable2.ConstantKeyValue(0) - Detail1M.AdjAlpha
            Case 2
                TrialAlpha = Detail1M.AdjAlpha / Detail1M.Sides
        End Select

        Tnow = ApproximationMath.StandardNormalQuantile(TrialAlpha)
        ' Taking the absolute value makes Tnow a non-negative critical distance whichever tail the
        ' quantile came from. Each alternative below then applies its own sign.
        Tnow = Math.Abs(Tnow)

        'Calculate the Power for each group against group 1
        LastGroup = Detail1M.NumGroups
        ' The group at index ConstantHashValue(1) supplies the reference values P0 and Cn, so the
        ' loop starts at the next index and compares each later group with it.
        For l1 = ConstantTable2.ConstantHashValue(2) To LastGroup Step ConstantTable2.ConstantHashValue(1)
            P0 = Detail1M.P(ConstantTable2.ConstantHashValue(1))
            Pl = Detail1M.P(l1)
            R0 = Detail1M.R0
            Cn = Detail1M.Ni(ConstantTable2.ConstantHashValue(1))
            Ln = Detail1M.Ni(l1)

            ' The approximation runs when either group is larger than MaxNExactPower, or when
            ' ForceApprox or CalcApproxPower is set. Otherwise the group's PowerCalc gets
            ' ConstantKeyValue(9), and Control1M.T is left unchanged for that group.
            If (Control1M.MaxNExactPower < Ln Or Control1M.MaxNExactPower < Cn) Or Control1M.ForceApprox Or Control1M.CalcApproxPower Then
                ' ApproxUsedForExact is raised only when the approximation was forced by group
                ' size rather than requested. It is never cleared here.
                If Control1M.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (Control1M.MaxNExactPower < Ln Or Control1M.MaxNExactPower < Cn) Then
                    Control1M.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
                End If

                Method = ConstantTable2.ConstantHashValue(1)
                ' Root1 and Root2 come back by reference. Denom is the standard error evaluated at
                ' those roots, while Iq2 is the standard error at the groups' own proportions Pl
                ' and P0.
                TrialPowerCalculator.SolveBoundaryRoots(Method, Ln, Cn, Pl, P0, R0, Root1, Root2)
                Denom = TrialPowerCalculator.ComputeStandardError(Root1, Root2, Ln, Cn, R0)
                Iq2 = TrialPowerCalculator.ComputeStandardError(Pl, P0, Ln, Cn, R0)
                ' The reference proportion is scaled by R0 and capped by a constant-table value.
                ' For example, P0 0.4 and R0 1.5 give Shift 0.6 when the cap is higher, and Imd is
                ' then Pl minus 0.6.
                Shift = P0 * R0
                If Shift > ConstantTable2.ConstantKeyValue(1172) Then
                    Shift = ConstantTable2.ConstantKeyValue(1172)
                End If
                Imd = Pl - Shift

                If Control1M.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                    ' For one WhichTest value, Denom is scaled by the square root of
                    ' (Ln+Cn)/(Ln+Cn-ConstantKeyValue(0)). Math.Abs keeps the square-root argument
                    ' non-negative.
                    Denom = Denom * Math.Sqrt(Math.Abs((Ln + Cn) / (Ln + Cn - ConstantTable2.ConstantKeyValue(0))))
                End If

                ' First alternative: power is the normal CDF of (Imd − Tnow·Denom)/Iq2. Second
                ' alternative: beta is the CDF at the + boundary and power is its complement. Any
                ' other value takes the difference between the two boundary CDFs. Every loop pass
                ' overwrites the same T(WhichTest) entry.
                Select Case Control1M.AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        Arg = (Imd - Tnow * Denom) / Iq2
                        Control1M.T(Control1M.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(Arg)
                        Control1M.T(Control1M.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - Control1M.T(Control1M.WhichTest).PowerTrial
                    Case ConstantTable2.ConstantHashValue(2)
                        Arg = (Imd + Tnow * Denom) / Iq2
                        Control1M.T(Control1M.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(Arg)
                        Control1M.T(Control1M.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - Control1M.T(Control1M.WhichTest).BetaTrial
                    Case Else
                        Arg = (Imd - Tnow * Denom) / Iq2
                        Lower = ApproximationMath.StandardNormalCdf(Arg) + ConstantTable2.ConstantKeyValue(0)
                        Arg = (Imd + Tnow * Denom) / Iq2
                        Control1M.T(Control1M.WhichTest).PowerTrial = Lower - ApproximationMath.StandardNormalCdf(Arg)
                        Control1M.T(Control1M.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - Control1M.T(Control1M.WhichTest).PowerTrial
                End Select

                Control1M.T(Control1M.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                ' PowerCalc keeps each group's own power, whereas T(WhichTest) ends up holding
                ' only the last group's figures.
                Detail1M.PowerCalc(l1) = Control1M.T(Control1M.WhichTest).PowerTrial
            Else
                Detail1M.PowerCalc(l1) = ConstantTable2.ConstantKeyValue(9)
            End If
        Next l1

    End Sub


    ''' <summary>
    ''' Works like PowerCalc1M but for the single group Current against the reference group. It
    ''' widens both boundaries by Correction*Spread and does not write Control2M.T. It does not
    ''' reallocate PowerCalc, so that array must already have a slot at Current.
    ''' </summary>
    Private Sub PowerCalc2M(ByRef Current As Integer, ByRef Control2M As PowerTypes.MCcntlPropType, ByRef Detail2M As PowerTypes.MCcntlPropDetailType)
        Dim HoldStr2M() As String
        Dim Group0 As Integer
        Dim k As Integer
        Dim MaxGroup As Integer
        Dim grp As Integer
        Dim NSets As Integer
        Dim d7 As Integer
        Dim TrialAlpha As Double
        Dim Arg As Double
        Dim Tnow As Double
        Dim P0 As Double
        Dim Pl As Double
        Dim R0 As Double
        Dim Cn As Double
        Dim Ln As Double
        Dim Spread As Double
        Dim Power As Double
        Dim Root1 As Double
        Dim Root2 As Double
        Dim Method As Integer
        Dim Denom As Double
        Dim Iq2 As Double
        Dim Shift As Double
        Dim Imd As Double
        Dim Correction As Double
        Dim Upper As Double
        Dim Lower As Double

        ' Here N counts only the reference group and Current, not every group.
        Detail2M.N = Detail2M.Ni(ConstantTable2.ConstantHashValue(1)) + Detail2M.Ni(Current)

        ReDim HoldStr2M(ConstantTable2.ConstantHashValue(31) - 1)
        HoldStr2M(ConstantTable2.ConstantHashValue(0)) = ""
        HoldStr2M(ConstantTable2.ConstantHashValue(1)) = My.Resources.ResStrings.gsGroup1
        HoldStr2M(ConstantTable2.ConstantHashValue(2)) = My.Resources.ResStrings.gsGroup2
        HoldStr2M(ConstantTable2.ConstantHashValue(12)) = My.Resources.ResStrings.gsGroup3
        HoldStr2M(ConstantTable2.ConstantHashValue(7)) = My.Resources.ResStrings.gsGroup4
        HoldStr2M(ConstantTable2.ConstantHashValue(15)) = My.Resources.ResStrings.gsGroup5
        HoldStr2M(ConstantTable2.ConstantHashValue(8)) = My.Resources.ResStrings.gsGroup6
        HoldStr2M(ConstantTable2.ConstantHashValue(6)) = My.Resources.ResStrings.gsGroup7
        HoldStr2M(ConstantTable2.ConstantHashValue(24)) = My.Resources.ResStrings.gsGroup8
        HoldStr2M(ConstantTable2.ConstantHashValue(25)) = My.Resources.ResStrings.gsGroup9
        HoldStr2M(ConstantTable2.ConstantHashValue(4)) = My.Resources.ResStrings.gsGroup10
        HoldStr2M(ConstantTable2.ConstantHashValue(3)) = My.Resources.ResStrings.gsGroup11

        ' Set-to-group expansion identical to PowerCalc1M, with k as the set counter that picks
        ' each set's label.
        Group0 = ConstantTable2.ConstantHashValue(0)
        ReDim Detail2M.P(Detail2M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Detail2M.Gcnt(Detail2M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Detail2M.SetLab(Detail2M.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        k = -1
        MaxGroup = Detail2M.MaxSets
        For grp = ConstantTable2.ConstantHashValue(15) To MaxGroup Step ConstantTable2.ConstantHashValue(1)
            k = k + ConstantTable2.ConstantHashValue(1)
            If Detail2M.NGroups(grp) > ConstantTable2.ConstantHashValue(1) Then Detail2M.MultipleTreatmentSets = Detail2M.MultipleTreatmentSets + ConstantTable2.ConstantHashValue(1)
            NSets = Detail2M.NGroups(grp)
            For d7 = ConstantTable2.ConstantHashValue(1) To NSets Step ConstantTable2.ConstantHashValue(1)
                Group0 = Group0 + ConstantTable2.ConstantHashValue(1)
                Detail2M.P(Group0) = Detail2M.PSet(grp)
                Detail2M.SetLab(Group0) = HoldStr2M(k + ConstantTable2.ConstantHashValue(1))
                If Detail2M.NGroups(grp) > ConstantTable2.ConstantHashValue(1) Then Detail2M.SetLab(Group0) = Detail2M.SetLab(Group0) & d7.ToString
                Detail2M.Gcnt(Group0) = Detail2M.NGroups(grp)
            Next d7
        Next grp

        Select Case Control2M.BonferroniOption
            Case 0 'No adjustment
                Control2M.AdjAlpha = Detail2M.Alpha
            Case 1 '1/(number of Groups-1)
                Control2M.AdjAlpha = Detail2M.Alpha / (Detail2M.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2 'Bonferroni provided value
                Control2M.AdjAlpha = Detail2M.Alpha / Control2M.BonferroniValue
        End Select

        Detail2M.AdjAlpha = Control2M.AdjAlpha
        Arg = Control2M.AdjAlpha / Detail2M.Sides
        ApproximationMath.StandardNormalQuantile(Arg)

        Select Case Control2M.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                TrialAlpha = Detail2M.AdjAlpha
            Case 1
                TrialAlpha = ConstantTable2.ConstantKeyValue(0) - Detail2M.AdjAlpha
            Case 2
                TrialAlpha = Detail2M.AdjAlpha / Detail2M.Sides
        End Select

        Tnow = ApproximationMath.StandardNormalQuantile(TrialAlpha)
        Tnow = Math.Abs(Tnow)

        P0 = Detail2M.P(ConstantTable2.ConstantHashValue(1))
        Pl = Detail2M.P(Current)
        R0 = Detail2M.R0
        Cn = Detail2M.Ni(ConstantTable2.ConstantHashValue(1))
        Ln = Detail2M.Ni(Current)
        ' Spread combines ConstantKeyValue(0)/Ln and ConstantKeyValue(0)/Cn, scaled by
        ' ConstantKeyValue(11). A zero group size gives Infinity in Double arithmetic rather than
        ' an exception.
        Spread = (ConstantTable2.ConstantKeyValue(0) / Ln + ConstantTable2.ConstantKeyValue(0) / Cn) * ConstantTable2.ConstantKeyValue(11)
        ' Power starts at the same value the non-approximate branch assigns, so every path leaves
        ' a defined result.
        Power = ConstantTable2.ConstantKeyValue(9)

        If (Control2M.MaxNExactPower < Ln Or Control2M.MaxNExactPower < Cn) Or Control2M.ForceApprox Or Control2M.CalcApproxPower Then
            If Control2M.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (Control2M.MaxNExactPower < Ln Or Control2M.MaxNExactPower < Cn) Then
                Control2M.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If

            Method = ConstantTable2.ConstantHashValue(1)
            TrialPowerCalculator.SolveBoundaryRoots(Method, Ln, Cn, Pl, P0, R0, Root1, Root2)
            Denom = TrialPowerCalculator.ComputeStandardError(Root1, Root2, Ln, Cn, R0)
            Iq2 = TrialPowerCalculator.ComputeStandardError(Pl, P0, Ln, Cn, R0)
            Shift = P0 * R0
            If Shift > ConstantTable2.ConstantKeyValue(1172) Then
                Shift = ConstantTable2.ConstantKeyValue(1172)
            End If
            Imd = Pl - Shift
            ' Correction multiplies Spread and moves each boundary further from Imd. The lower
            ' boundary subtracts the term and the upper boundary adds it.
            Correction = ConstantTable2.ConstantKeyValue(5)

            If Control2M.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                Denom = Denom * Math.Sqrt(Math.Abs((Ln + Cn) / (Ln + Cn - ConstantTable2.ConstantKeyValue(0))))
            End If

            ' The alternatives mirror PowerCalc1M but keep only power. The second alternative
            ' takes power as Upper minus the CDF at the widened upper boundary.
            Select Case Control2M.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    Arg = (Imd - Correction * Spread - Tnow * Denom) / Iq2
                    Power = ApproximationMath.StandardNormalCdf(Arg)
                Case ConstantTable2.ConstantHashValue(2)
                    Upper = ConstantTable2.ConstantKeyValue(0)
                    Arg = (Imd + Correction * Spread + Tnow * Denom) / Iq2
                    Power = Upper - ApproximationMath.StandardNormalCdf(Arg)
                Case Else
                    Arg = (Imd - Correction * Spread - Tnow * Denom) / Iq2
                    Lower = ApproximationMath.StandardNormalCdf(Arg) + ConstantTable2.ConstantKeyValue(0)
                    Arg = (Imd + Correction * Spread + Tnow * Denom) / Iq2
                    Power = Lower - ApproximationMath.StandardNormalCdf(Arg)
            End Select
        Else
            Power = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only the Current slot of PowerCalc is written; the other groups keep whatever they
        ' already held.
        Detail2M.PowerCalc(Current) = Power

    End Sub


    ''' <summary>
    ''' Scans Values from index ConstantHashValue(2) through Count and keeps the smallest value
    ''' seen. MinValue starts at ConstantKeyValue(0), so the result never exceeds that value. If
    ''' Count is below the start index, the loop does not run and that starting value is returned.
    ''' </summary>
    Private Sub MinimumValue(ByRef Values() As Double, ByRef Count As Integer, ByRef MinValue As Double)
        Dim LastIndex As Integer
        Dim i As Integer

        MinValue = ConstantTable2.ConstantKeyValue(0)
        LastIndex = Count
        For i = ConstantTable2.ConstantHashValue(2) To LastIndex Step ConstantTable2.ConstantHashValue(1)
            If Values(i) < MinValue Then
                MinValue = Values(i)
            End If
        Next i

    End Sub


    ''' <summary>
    ''' Advances a sample-size search by one step. Iteration is incremented on every call, and the
    ''' first call returns a fixed starting value without looking at the bounds. Later calls pick a
    ''' point inside [Lower, Upper], and Fix truncates it toward zero.
    ''' </summary>
    Private Sub NextSampleSize(ByRef Iteration As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef NextN As Double)
        Dim Pass1 As Integer
        Dim Width As Double

        Iteration = Iteration + ConstantTable2.ConstantHashValue(1)
        Pass1 = Iteration
        If Pass1 = ConstantTable2.ConstantHashValue(1) Then
            NextN = ConstantTable2.ConstantKeyValue(19)
            Return
        End If

        Width = Upper - Lower
        ' A width at or below ConstantKeyValue(0) collapses Lower onto Upper and substitutes a
        ' constant width. Because Lower is ByRef, the caller's lower bound changes as well.
        If Width <= ConstantTable2.ConstantKeyValue(0) Then
            Lower = Upper
            Width = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The width tests run in order and the first one that passes wins. A width above several
        ' thresholds therefore steps by the fraction belonging to the earliest test.
        If Width > ConstantTable2.ConstantKeyValue(42) Then
            NextN = Fix(Lower + Width * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If Width > ConstantTable2.ConstantKeyValue(44) Then
            NextN = Fix(Lower + Width * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If Width > ConstantTable2.ConstantKeyValue(46) Then
            NextN = Fix(Lower + Width * ConstantTable2.ConstantKeyValue(47))
            Return
        End If

        ' The fallback for widths that pass no threshold divides the sum of the bounds by
        ' ConstantKeyValue(8). Fix truncates the result, so 12.75 becomes 12.
        NextN = Fix((Lower + Upper) / ConstantTable2.ConstantKeyValue(8))

    End Sub

End Module
