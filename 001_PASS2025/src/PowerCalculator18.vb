''' <summary>
''' Converts stored parameter columns into power results for comparisons of proportions, with
''' clustering folded into the effective sample sizes. VariableToPower copies one column of a Values
''' matrix into the detail record CntlsProp. Power_Prop2_Clusters and VariabletoPower_Prop2 then
''' expand each slot's NGroups count into numbered groups, apply the alpha adjustment, and compute
''' normal-approximation power against the group at index ConstantHashValue(1). They read PSet, M
''' and ICC, which VariableToPower loads, plus MSet, NGroups, NumGroups and MaxSets, which no method
''' here sets. WhichMinimum and AdjIntvlsToPower are small helpers that work on a scanned minimum
''' and a step count.
''' </summary>
Friend Module PowerCalculator18
    ''' <summary>
    ''' Reads every field from column SetIndex of Values, so Values must have rows up to MaxSets and
    ''' up to each row index used below. WhichTest and SampleSetNumber are ByRef and are overwritten
    ''' for the caller, not read.
    ''' </summary>
    Private Sub VariableToPower(ByRef WhichTest As Integer, ByRef SampleSetNumber As Integer, ByRef SetIndex As Integer,
                                ByRef P3 As Double, ByRef P1 As Double, ByRef CntlsProp As PowerTypes.MCcntlPropDetailType, ByRef Values(,) As Double)
        Dim i As Integer
        Dim MaxSets As Integer
        WhichTest = ConstantTable2.ConstantHashValue(0)
#Region "Cluster Specific"
        SampleSetNumber = ConstantTable2.ConstantHashValue(0)
        ' P3 and P1 both receive the same starting value, so callers see them equal after this
        ' call.
        P3 = ConstantTable2.ConstantKeyValue(9)
        P1 = ConstantTable2.ConstantKeyValue(9)
        CntlsProp.Power = Values(ConstantTable2.ConstantHashValue(1), SetIndex)
        CntlsProp.Alpha = Values(ConstantTable2.ConstantHashValue(2), SetIndex)
        ' KTot and N are read from the same row, so they start out identical; the power routines
        ' later rebuild KTot from Ki.
        CntlsProp.KTot = Values(ConstantTable2.ConstantHashValue(12), SetIndex)
        CntlsProp.N = Values(ConstantTable2.ConstantHashValue(12), SetIndex)
        CntlsProp.KBase = Values(ConstantTable2.ConstantHashValue(7), SetIndex)
        ' NBase simply mirrors KBase; Power_Prop2_Clusters repeats this copy before it uses it.
        CntlsProp.NBase = CntlsProp.KBase
        ' PSet is resized with no Preserve, so any earlier contents are discarded. MaxSets must
        ' already hold the slot count, because this line reads it before anything else here
        ' touches it.
        ReDim CntlsProp.PSet(CntlsProp.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        MaxSets = CntlsProp.MaxSets
        ' Copies one proportion per slot, taking row i of the column into PSet(i), so slot numbers
        ' and Values row numbers must line up.
        For i = ConstantTable2.ConstantHashValue(15) To MaxSets Step ConstantTable2.ConstantHashValue(1)
            CntlsProp.PSet(i) = Values(i, SetIndex)
        Next i
        CntlsProp.M = Values(ConstantTable2.ConstantHashValue(26), SetIndex)
        CntlsProp.ICC = Values(ConstantTable2.ConstantHashValue(68), SetIndex)
#End Region

    End Sub
    ''' <summary>
    ''' Computes the power of every group against the reference group and stores each result in
    ''' CntlsProp.PowerCalc. TestProp.T(TestProp.WhichTest) is overwritten on every pass, so after
    ''' the call it holds only the last group's power and beta.
    ''' </summary>
    Private Sub Power_Prop2_Clusters(ByRef TestProp As PowerTypes.MCcntlPropType, ByRef CntlsProp As PowerTypes.MCcntlPropDetailType)
        Dim i As Integer
        Dim j As Integer
        Dim SetNumber As Integer
        Dim GroupNumber As Integer
        Dim WhichSet As Integer
        Dim Penalty As Double
        Dim La1 As Double
        Dim La2 As Double
        Dim Term1 As Double
        Dim Term2 As Double
        Dim Term3 As Double
        Dim Zbeta As Double
        Dim Ui As Double
        Dim V1 As Double
        Dim Vi As Double
        Dim Xmed As Double
        Dim Omega As Double
        Dim IntervalLo As Double
        Dim EmpiricalSupportedLo As Double


        CntlsProp.NBase = CntlsProp.KBase
        WhichSet = ConstantTable2.ConstantHashValue(15)
        ' Ki is copied from Ni in the next loop, so Ni must be filled for every index up to
        ' NumGroups by the time that loop runs.
        ButtonSetLoader.ComputeNiDistribution(WhichSet, CntlsProp)
        ' KTot starts from ConstantKeyValue(5) and grows by each group's Ki, so its final value is
        ' that start plus the sum of Ki.
        CntlsProp.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim CntlsProp.Ki(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For SetNumber = ConstantTable2.ConstantHashValue(1) To CntlsProp.NumGroups Step ConstantTable2.ConstantHashValue(1)
            CntlsProp.Ki(SetNumber) = CntlsProp.Ni(SetNumber)
            CntlsProp.KTot += CntlsProp.Ki(SetNumber)
        Next
        Dim SetLabArray() As String
        ' Label lookup table indexed by slot position. Slot labels come from StringTable, and
        ' index ConstantHashValue(0) is given an empty label.
        ReDim SetLabArray(ConstantTable2.ConstantHashValue(31) - 1)
        SetLabArray(ConstantTable2.ConstantHashValue(0)) = ""
        SetLabArray(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(208713)
        SetLabArray(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(207204)
        SetLabArray(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(207206)
        SetLabArray(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(207192)
        SetLabArray(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(207183)
        SetLabArray(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(207174)
        SetLabArray(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(212744)
        SetLabArray(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(212746)
        SetLabArray(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(212740)
        SetLabArray(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(212856)
        SetLabArray(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(210623)

        SetNumber = ConstantTable2.ConstantHashValue(0)
        ReDim CntlsProp.P(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.Mi(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.NSi(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.Gcnt(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.SetLab(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ' GroupNumber starts at -1 so that the first increment in the slot loop brings it to the
        ' first slot position. It then picks the label for each slot.
        GroupNumber = -1
        ' NSi at index ConstantHashValue(0) serves as a running total of every group's NSi, built
        ' up inside the loop.
        CntlsProp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        ' Flattens slots into groups. Each slot i contributes NGroups(i) consecutive group
        ' entries, and SetNumber keeps counting across slots. The combined count must stay within
        ' the ReDim upper bound NumGroups + ConstantHashValue(1) - 1, or the writes throw
        ' IndexOutOfRangeException.
        For i = ConstantTable2.ConstantHashValue(15) To CntlsProp.MaxSets Step ConstantTable2.ConstantHashValue(1)
            GroupNumber += ConstantTable2.ConstantHashValue(1)
            ' MultipleTreatmentSets is only ever incremented here and never reset, so its value
            ' also depends on what it held before the call.
            If CntlsProp.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then CntlsProp.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            For j = ConstantTable2.ConstantHashValue(1) To CntlsProp.NGroups(i) Step ConstantTable2.ConstantHashValue(1) 'SET LOOP
                SetNumber += ConstantTable2.ConstantHashValue(1)
                CntlsProp.P(SetNumber) = CntlsProp.PSet(i)
                CntlsProp.Mi(SetNumber) = CntlsProp.MSet(i)
                ' A slot whose MSet equals ConstantKeyValue(49) falls back to the common cluster
                ' size M.
                If CntlsProp.Mi(SetNumber) = ConstantTable2.ConstantKeyValue(49) Then CntlsProp.Mi(SetNumber) = CntlsProp.M

                ' Total subjects in a group is cluster size times cluster count. For example, Mi
                ' of 20 and Ki of 4 give an NSi of 80.
                CntlsProp.NSi(SetNumber) = CntlsProp.Mi(SetNumber) * CntlsProp.Ki(SetNumber)
                CntlsProp.NSi(ConstantTable2.ConstantHashValue(0)) += CntlsProp.NSi(SetNumber)
                ' Every group from the same slot shares that slot's label. When a slot holds
                ' several groups, the 1-based j is appended, so the copies become label1, label2
                ' and so on.
                CntlsProp.SetLab(SetNumber) = SetLabArray(GroupNumber + ConstantTable2.ConstantHashValue(1))
                If CntlsProp.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then
                    CntlsProp.SetLab(SetNumber) += j.ToString
                End If
                CntlsProp.Gcnt(SetNumber) = CntlsProp.NGroups(i)
            Next

        Next
        ' Sized to the same upper bound as the other per-group arrays, so PowerCalc(i) lines up
        ' with P(i), Mi(i) and NSi(i).
        ReDim CntlsProp.PowerCalc(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        'CALCULATE AdjA
        Select Case TestProp.BonferroniOption
            ' Option 0 uses alpha unchanged. Option 1 divides alpha by NumGroups -
            ' ConstantHashValue(1). Option 2 divides it by a caller-supplied count, so 0.05 with
            ' BonferroniValue 5 gives 0.01. Any other option leaves TestProp.AdjAlpha at whatever
            ' it held before.
            Case 0
                TestProp.AdjAlpha = CntlsProp.Alpha
            Case 1
                TestProp.AdjAlpha = CntlsProp.Alpha / (CntlsProp.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                TestProp.AdjAlpha = CntlsProp.Alpha / TestProp.BonferroniValue
        End Select
        CntlsProp.AdjAlpha = TestProp.AdjAlpha
        'CALCULATE Za
        Select Case TestProp.AltHypo - ConstantTable2.ConstantHashValue(1)
            ' Picks the tail probability that goes to the quantile: AdjAlpha itself, its
            ' complement, or AdjAlpha spread over Sides. If AltHypo matches none of these cases,
            ' Zbeta keeps the default Double value of zero.
            Case 0
                Zbeta = CntlsProp.AdjAlpha
            Case 1
                Zbeta = ConstantTable2.ConstantKeyValue(0) - CntlsProp.AdjAlpha
            Case 2
                Zbeta = CntlsProp.AdjAlpha / CntlsProp.Sides
        End Select
        ' Math.Abs keeps Penalty non-negative whatever sign StandardNormalQuantile returns, so the power
        ' formulas below choose the direction themselves.
        Penalty = Math.Abs(ApproximationMath.StandardNormalQuantile(Zbeta))
        ' Group ConstantHashValue(1) is the reference and is not compared with itself, so the loop
        ' starts at ConstantHashValue(2), and PowerCalc for the reference index is never written
        ' here.
        For i = ConstantTable2.ConstantHashValue(2) To CntlsProp.NumGroups Step ConstantTable2.ConstantHashValue(1)
            La2 = CntlsProp.P(ConstantTable2.ConstantHashValue(1))
            La1 = CntlsProp.P(i)
            ' Ui inflates the variance by cluster size and ICC. It uses group i's Mi for both
            ' arms, so the reference arm is deflated by the compared group's factor.
            Ui = ConstantTable2.ConstantKeyValue(0) + (CntlsProp.Mi(i) - ConstantTable2.ConstantKeyValue(0)) * CntlsProp.ICC
            ' Effective sample sizes are the subject totals divided by Ui. For example, NSi of 80
            ' with a Ui of 2 gives 40.
            V1 = CntlsProp.NSi(ConstantTable2.ConstantHashValue(1)) / Ui
            Vi = CntlsProp.NSi(i) / Ui
            ' Term3 scales the sum of reciprocal effective sizes. It feeds the power formulas only
            ' through EmpiricalSupportedLo * Term3.
            Term3 = (ConstantTable2.ConstantKeyValue(0) / Vi + ConstantTable2.ConstantKeyValue(0) / V1) * ConstantTable2.ConstantKeyValue(11)
            ' Term1 is the spread used to place the critical value, and Term2 is the spread used
            ' to normalise the observed difference. Because these locals live outside the loop, a
            ' WhichTest matching neither case keeps the previous group's Term1, Term2 and
            ' IntervalLo.
            Select Case TestProp.WhichTest
                Case 0
                    ' Pooled proportion weighted by effective size. For example, V1 = 100, Vi =
                    ' 50, La2 = 0.2 and La1 = 0.5 give (20 + 25) / 150 = 0.3. Term1 then evaluates
                    ' both arms at this common value.
                    Xmed = (V1 * La2 + Vi * La1) / (Vi + V1)
                    Omega = ConstantTable2.ConstantKeyValue(49)
                    Term1 = TrialPowerCalculator.ComputeStandardError(Xmed, Xmed, Vi, V1, Omega)
                    Omega = ConstantTable2.ConstantKeyValue(49)
                    Term2 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                    IntervalLo = La1 - La2
                    EmpiricalSupportedLo = ConstantTable2.ConstantKeyValue(5)
                Case ConstantTable2.ConstantHashValue(1)
                    Omega = ConstantTable2.ConstantKeyValue(49)
                    ' In this case Term1 and Term2 are both taken at the groups' own proportions,
                    ' so the same spread scales the critical value and the difference.
                    Term1 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                    Omega = ConstantTable2.ConstantKeyValue(49)
                    Term2 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                    IntervalLo = La1 - La2
                    EmpiricalSupportedLo = ConstantTable2.ConstantKeyValue(5)
            End Select
            ' The first case gives power from the upper tail. The second gets beta from the
            ' lower-tail expression and takes power as its complement. Any other AltHypo adds both
            ' tails for a two-sided result.
            Select Case TestProp.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    TestProp.T(TestProp.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((IntervalLo - EmpiricalSupportedLo * Term3 - Penalty * Term1) / Term2)
                    TestProp.T(TestProp.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).PowerTrial
                Case ConstantTable2.ConstantHashValue(2)
                    TestProp.T(TestProp.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((IntervalLo + EmpiricalSupportedLo * Term3 + Penalty * Term1) / Term2)
                    TestProp.T(TestProp.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).BetaTrial
                Case Else
                    TestProp.T(TestProp.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((IntervalLo - EmpiricalSupportedLo * Term3 - Penalty * Term1) / Term2) + ConstantTable2.ConstantKeyValue(0) -
                                                              ApproximationMath.StandardNormalCdf((IntervalLo + EmpiricalSupportedLo * Term3 + Penalty * Term1) / Term2)
                    TestProp.T(TestProp.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).PowerTrial
            End Select
            ' Keeps this group's power in its own slot before the next iteration overwrites
            ' TestProp.T.
            CntlsProp.PowerCalc(i) = TestProp.T(TestProp.WhichTest).PowerTrial
        Next i
    End Sub

    ''' <summary>
    ''' Same calculation as Power_Prop2_Clusters, but for the single group at index WhichTest. The
    ''' parameter WhichTest chooses the group, while TestProp.WhichTest still chooses the
    ''' standard-error form. This routine neither calls ComputeNiDistribution nor resizes PowerCalc,
    ''' so Ni must already be filled and PowerCalc must already reach index WhichTest.
    ''' </summary>
    Private Sub VariabletoPower_Prop2(ByRef WhichTest As Integer, ByRef TestProp As PowerTypes.MCcntlPropType, ByRef CntlsProp As PowerTypes.MCcntlPropDetailType)
        Dim i As Integer
        Dim j As Integer
        ' Rebuilds Ki, KTot, labels, P, Mi and NSi from scratch, exactly as the cluster routine
        ' does, but with its own set of label strings.
        CntlsProp.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim CntlsProp.Ki(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        For i = ConstantTable2.ConstantHashValue(1) To CntlsProp.NumGroups Step ConstantTable2.ConstantHashValue(1)
            CntlsProp.Ki(i) = CntlsProp.Ni(i)
            CntlsProp.KTot += CntlsProp.Ki(i)
        Next
        Dim SetLabArray() As String
        ReDim SetLabArray(ConstantTable2.ConstantHashValue(31) - 1)
        SetLabArray(ConstantTable2.ConstantHashValue(0)) = ""
        SetLabArray(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(210761)
        SetLabArray(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(210867)
        SetLabArray(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(210869)
        SetLabArray(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(208942)
        SetLabArray(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(208915)
        SetLabArray(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(209036)
        SetLabArray(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(209359)
        SetLabArray(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(209417)
        SetLabArray(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(209414)
        SetLabArray(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(200534)
        SetLabArray(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(198740)

        Dim SetNumber As Integer = ConstantTable2.ConstantHashValue(0)
        ReDim CntlsProp.P(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.Mi(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.NSi(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.Gcnt(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CntlsProp.SetLab(CntlsProp.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        Dim GroupNumber As Integer = -1
        ' Running subject total, accumulated as groups are expanded below. It follows the same
        ' slot-to-group flattening and bounds rule as the cluster routine.
        CntlsProp.NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        For i = ConstantTable2.ConstantHashValue(15) To CntlsProp.MaxSets Step ConstantTable2.ConstantHashValue(1)
            GroupNumber += ConstantTable2.ConstantHashValue(1)
            If CntlsProp.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then CntlsProp.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            For j = ConstantTable2.ConstantHashValue(1) To CntlsProp.NGroups(i) Step ConstantTable2.ConstantHashValue(1) 'SET LOOP
                SetNumber += ConstantTable2.ConstantHashValue(1)
                CntlsProp.P(SetNumber) = CntlsProp.PSet(i)
                CntlsProp.Mi(SetNumber) = CntlsProp.MSet(i)
                If CntlsProp.Mi(SetNumber) = ConstantTable2.ConstantKeyValue(49) Then CntlsProp.Mi(SetNumber) = CntlsProp.M

                CntlsProp.NSi(SetNumber) = CntlsProp.Mi(SetNumber) * CntlsProp.Ki(SetNumber)
                CntlsProp.NSi(ConstantTable2.ConstantHashValue(0)) += CntlsProp.NSi(SetNumber)
                CntlsProp.SetLab(SetNumber) = SetLabArray(GroupNumber + ConstantTable2.ConstantHashValue(1))
                If CntlsProp.NGroups(i) > ConstantTable2.ConstantHashValue(1) Then
                    CntlsProp.SetLab(SetNumber) += j.ToString
                End If
                CntlsProp.Gcnt(SetNumber) = CntlsProp.NGroups(i)
            Next

        Next

        'CALCULATE AdjA
        Select Case TestProp.BonferroniOption
            Case 0
                TestProp.AdjAlpha = CntlsProp.Alpha
            Case 1
                TestProp.AdjAlpha = CntlsProp.Alpha / (CntlsProp.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                TestProp.AdjAlpha = CntlsProp.Alpha / TestProp.BonferroniValue
        End Select
        CntlsProp.AdjAlpha = TestProp.AdjAlpha

        'CALCULATE Za
        Dim Zbeta As Double
        Select Case TestProp.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                Zbeta = CntlsProp.AdjAlpha
            Case 1
                Zbeta = ConstantTable2.ConstantKeyValue(0) - CntlsProp.AdjAlpha
            Case 2
                Zbeta = CntlsProp.AdjAlpha / CntlsProp.Sides
        End Select
        ' Zbeta is declared without a value just before the Select, so an unmatched AltHypo leaves
        ' it at zero when the quantile is taken.
        Dim Penalty As Double = Math.Abs(ApproximationMath.StandardNormalQuantile(Zbeta))
        Dim La1, Omega, La2, Ui, V1, Vi, Xmed As Double
        Dim IntervalLo As Double
        Dim EmpiricalSupportedLo As Double
        Dim Term1, Term2, Term3 As Double
        La2 = CntlsProp.P(ConstantTable2.ConstantHashValue(1))
        ' The group index comes from the argument rather than a loop, so only one comparison
        ' against group ConstantHashValue(1) is computed.
        La1 = CntlsProp.P(WhichTest)
        Ui = ConstantTable2.ConstantKeyValue(0) + (CntlsProp.Mi(WhichTest) - ConstantTable2.ConstantKeyValue(0)) * CntlsProp.ICC
        V1 = CntlsProp.NSi(ConstantTable2.ConstantHashValue(1)) / Ui
        Vi = CntlsProp.NSi(WhichTest) / Ui
        Term3 = (ConstantTable2.ConstantKeyValue(0) / Vi + ConstantTable2.ConstantKeyValue(0) / V1) * ConstantTable2.ConstantKeyValue(11)

        ' Term1, Term2 and IntervalLo are fresh locals here, so an unmatched TestProp.WhichTest
        ' leaves them at zero rather than at earlier values.
        Select Case TestProp.WhichTest
            Case 0

                Xmed = (V1 * La2 + Vi * La1) / (Vi + V1)

                Omega = ConstantTable2.ConstantKeyValue(49)
                Term1 = TrialPowerCalculator.ComputeStandardError(Xmed, Xmed, Vi, V1, Omega)
                Omega = ConstantTable2.ConstantKeyValue(49)
                Term2 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                IntervalLo = La1 - La2
                EmpiricalSupportedLo = ConstantTable2.ConstantKeyValue(5)
            Case ConstantTable2.ConstantHashValue(1)
                Omega = ConstantTable2.ConstantKeyValue(49)
                Term1 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                Omega = ConstantTable2.ConstantKeyValue(49)
                Term2 = TrialPowerCalculator.ComputeStandardError(La1, La2, Vi, V1, Omega)
                IntervalLo = La1 - La2
                EmpiricalSupportedLo = ConstantTable2.ConstantKeyValue(5)

        End Select

        Select Case TestProp.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                TestProp.T(TestProp.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((IntervalLo - EmpiricalSupportedLo * Term3 - Penalty * Term1) / Term2)
                TestProp.T(TestProp.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).PowerTrial
            Case ConstantTable2.ConstantHashValue(2)
                TestProp.T(TestProp.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((IntervalLo + EmpiricalSupportedLo * Term3 + Penalty * Term1) / Term2)
                TestProp.T(TestProp.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).BetaTrial
            Case Else
                TestProp.T(TestProp.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf((IntervalLo - EmpiricalSupportedLo * Term3 - Penalty * Term1) / Term2) + ConstantTable2.ConstantKeyValue(0) -
                                                          ApproximationMath.StandardNormalCdf((IntervalLo + EmpiricalSupportedLo * Term3 + Penalty * Term1) / Term2)
                TestProp.T(TestProp.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - TestProp.T(TestProp.WhichTest).PowerTrial

        End Select
        ' Only PowerCalc(WhichTest) is written; the entries for other groups keep their earlier
        ' values.
        CntlsProp.PowerCalc(WhichTest) = TestProp.T(TestProp.WhichTest).PowerTrial
    End Sub

    ''' <summary>
    ''' Scans TestsabMin from index ConstantHashValue(2) through i1 and returns the smallest entry
    ''' in abMin. The scan starts from ConstantKeyValue(0), so the result never exceeds that value,
    ''' and if i1 is below the start index abMin simply equals it.
    ''' </summary>
    Private Sub WhichMinimum(ByRef TestsabMin() As Double, ByRef i1 As Integer, ByRef abMin As Double)
        Dim y As Integer
        abMin = ConstantTable2.ConstantKeyValue(0)
        For y = ConstantTable2.ConstantHashValue(2) To i1 Step ConstantTable2.ConstantHashValue(1)
            If TestsabMin(y) < abMin Then
                abMin = TestsabMin(y)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Chooses the next Count from the range between abMin and abMax, using Tcounter to tell the
    ''' first call from later ones. The caller's Tcounter is advanced on every call, and abMin may
    ''' be changed for the caller.
    ''' </summary>
    Private Sub AdjIntvlsToPower(ByRef Tcounter As Integer, ByRef abMin As Double, ByRef abMax As Double, ByRef Count As Double)
        Dim diffAb As Double
        Tcounter += ConstantTable2.ConstantHashValue(1)
        Select Case Tcounter
            ' When the incremented counter equals ConstantHashValue(1), Count is set to
            ' ConstantKeyValue(19) and the method returns before abMin or abMax are read.
            Case ConstantTable2.ConstantHashValue(1)
                Count = ConstantTable2.ConstantKeyValue(19)
                Return
            Case Else
                diffAb = abMax - abMin
                ' A range that does not exceed ConstantKeyValue(0) is collapsed: abMin is moved
                ' onto abMax, the caller sees that change, and diffAb is replaced by
                ' ConstantKeyValue(5).
                If diffAb <= ConstantTable2.ConstantKeyValue(0) Then
                    abMin = abMax
                    diffAb = ConstantTable2.ConstantKeyValue(5)
                End If
        End Select
        ' Tiers are tested from ConstantKeyValue(42) downward and the first match wins, with each
        ' tier stepping a different fraction into the range. For example, abMin 10 and diffAb 20
        ' with a fraction of 0.25 would give Fix(15) = 15.
        If diffAb > ConstantTable2.ConstantKeyValue(42) Then
            Count = Fix(abMin + diffAb * ConstantTable2.ConstantKeyValue(43))
        ElseIf diffAb > ConstantTable2.ConstantKeyValue(44) Then
            Count = Fix(abMin + diffAb * ConstantTable2.ConstantKeyValue(45))
        ElseIf diffAb > ConstantTable2.ConstantKeyValue(46) Then
            Count = Fix(abMin + diffAb * ConstantTable2.ConstantKeyValue(47))
        Else
            ' When no tier matches, Count is based on the sum of the endpoints. Fix truncates
            ' toward zero, so 12.9 becomes 12 and -3.4 becomes -3.
            Count = Fix((abMin + abMax) / ConstantTable2.ConstantKeyValue(8))
        End If

    End Sub
End Module
