''' <summary>
''' Computes power for comparing each treatment group against the group held in the control slot,
''' working on a detail record (PropertyDer) and a shared problem record (PrDers) that are both
''' passed by reference. ReadInputColumn loads one column of an input matrix into the detail record.
''' MultProc then expands per-set proportions, standard deviations and labels into per-group arrays,
''' adjusts alpha, and for every group after the control runs the effect-size solver followed by the
''' sample-size solver, keeping each resulting trial power in PowerCalc. MultiCalculation repeats
''' that work for one GroupIndex only; it reads Ni and writes PowerCalc without creating either, so
''' both must already be filled and sized, as a prior MultProc call leaves them. Econd and harr are
''' small numeric helpers: a minimum scan and a stepping rule for a trial n.
''' </summary>
Module PowerCalculator25

#Region " Multiple Comparisons of Treatments "

    ''' <summary>
    ''' Read the input values of one column of the input matrix.
    ''' </summary>
    Private Sub ReadInputColumn(ByRef CountA As Integer, ByRef CountB As Integer, ByRef Col As Integer, ByRef ValueA As Double, ByRef ValueB As Double, ByRef PropertyDer As PowerTypes.MCcntlPropDetailType, ByRef InputData As Double(,))

        Dim J, MaxSets As Integer

        ' The four ByRef outputs are only reset here and are not otherwise set from the matrix.
        CountA = ConstantTable2.ConstantHashValue(0)
        CountB = ConstantTable2.ConstantHashValue(0)
        ValueA = ConstantTable2.ConstantKeyValue(9)
        ValueB = ConstantTable2.ConstantKeyValue(9)
        ' Each scalar setting is read from a fixed row of column Col, so the row layout of
        ' InputData must match these table indices.
        PropertyDer.Power = InputData(ConstantTable2.ConstantHashValue(1), Col)
        PropertyDer.Alpha = InputData(ConstantTable2.ConstantHashValue(2), Col)
        PropertyDer.N = InputData(ConstantTable2.ConstantHashValue(12), Col)
        PropertyDer.NBase = InputData(ConstantTable2.ConstantHashValue(7), Col)
        ' ReDim without Preserve discards any earlier PSet contents, so set proportions from a
        ' previous column never carry over.
        ReDim PropertyDer.PSet(PropertyDer.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        MaxSets = PropertyDer.MaxSets
        ' Set J is read from row J of the column, so the set numbering and the matrix rows share
        ' one index.
        For J = ConstantTable2.ConstantHashValue(15) To MaxSets
            PropertyDer.PSet(J) = InputData(J, Col)
        Next J
        PropertyDer.SD = InputData(ConstantTable2.ConstantHashValue(26), Col)
        PropertyDer.NIM = InputData(ConstantTable2.ConstantHashValue(68), Col)
    End Sub

    ''' <summary>
    ''' Calculate the solution for a multiple comparisons problem.
    ''' </summary>
    Private Sub MultProc(ByRef PrDers As PowerTypes.MCcntlPropType, ByRef PropertyDer As PowerTypes.MCcntlPropDetailType)

        Dim InI, Gc, Ic, IIic, MaxSets As Integer
        Dim SolveFlag, SolveMode As Integer
        Dim PControl, PTreat, SdControl, SdTreat, NControl, NTreat, Df, Nim, StdErr, Zstat, Diff As Double
        Dim Work1, Work2, Work3, Work4, Work5, Work6, Work7 As Double

        Dim SSFormula As String()

        InI = ConstantTable2.ConstantHashValue(15)
        ' ComputeNiDistribution fills the per-group sample sizes Ni, which the total below and
        ' every standard error in the loop further down depend on.
        Call ButtonSetLoader.ComputeNiDistribution(InI, PropertyDer)
        ' Compute the total sample size
        PropertyDer.N = ConstantTable2.ConstantKeyValue(5)

        ' N is rebuilt from scratch as the sum of Ni over all groups, so any N read from the input
        ' column is overwritten.
        For Ic = ConstantTable2.ConstantHashValue(1) To PropertyDer.NumGroups
            PropertyDer.N = PropertyDer.N + PropertyDer.Ni(Ic)
        Next

        ' The label of each set is picked by its running position Gc, so the number of sets must
        ' stay within this array's bounds.
        SSFormula = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        SSFormula(ConstantTable2.ConstantHashValue(0)) = ""
        SSFormula(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(259791)
        SSFormula(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(259902)
        SSFormula(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(249197)
        SSFormula(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(249426)
        SSFormula(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(247417)
        SSFormula(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(247419)
        SSFormula(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(247487)
        SSFormula(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(247478)
        SSFormula(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(245888)
        SSFormula(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(252322)
        SSFormula(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(252324)

        ' InI is a running group index across all sets; it is stepped before each use, so groups
        ' fill consecutive slots after its starting value.
        InI = ConstantTable2.ConstantHashValue(0)

        ' Fill the group arrays, and compute the individual group population standard deviations
        ReDim PropertyDer.P(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.SDi(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.Gcnt(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.SetLab(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ' Gc counts sets and is stepped at the top of each pass to select that set's label.
        Gc = -1
        MaxSets = PropertyDer.MaxSets
        For Ic = ConstantTable2.ConstantHashValue(15) To MaxSets
            Gc = Gc + ConstantTable2.ConstantHashValue(1)
            ' MultipleTreatmentSets is only added to here and is never reset, so its value depends
            ' on what the caller stored before.
            If PropertyDer.NGroups(Ic) > ConstantTable2.ConstantHashValue(1) Then
                PropertyDer.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For IIic = ConstantTable2.ConstantHashValue(1) To PropertyDer.NGroups(Ic)
                InI = InI + ConstantTable2.ConstantHashValue(1)
                PropertyDer.P(InI) = PropertyDer.PSet(Ic)
                ' Each group inherits its set's relative SD scaled by the common SD; for example
                ' SDset 1.5 and SD 2 give SDi 3.
                PropertyDer.SDi(InI) = PropertyDer.SDset(Ic) * PropertyDer.SD
                PropertyDer.SetLab(InI) = SSFormula(Gc + ConstantTable2.ConstantHashValue(1))
                ' Only sets with several groups get the group number appended to the label, which
                ' keeps the groups of one set apart in the output.
                If PropertyDer.NGroups(Ic) > ConstantTable2.ConstantHashValue(1) Then PropertyDer.SetLab(InI) += IIic.ToString
                PropertyDer.Gcnt(InI) = PropertyDer.NGroups(Ic)
            Next IIic
        Next Ic

        ' PowerCalc is sized for every group, but only the slots from the first treatment index
        ' upward are written by the loop below.
        ReDim PropertyDer.PowerCalc(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' Compute the adjusted alpha based on the Bonferroni option.
        Select Case PrDers.BonferroniOption
            ' There is no Case Else, so any other option value leaves AdjAlpha as it was before
            ' this call.
            Case 0 : PrDers.AdjAlpha = PropertyDer.Alpha 'Alpha level by pairwise comparison.
            Case 1 : PrDers.AdjAlpha = PropertyDer.Alpha / (PropertyDer.NumGroups - ConstantTable2.ConstantHashValue(1))
            ' For example, Alpha 0.05 with BonferroniValue 5 gives AdjAlpha 0.01; the division is
            ' Double, so a zero divisor yields infinity rather than an exception.
            Case 2 : PrDers.AdjAlpha = PropertyDer.Alpha / PrDers.BonferroniValue
        End Select
        PropertyDer.AdjAlpha = PrDers.AdjAlpha

        ' Compute the approximate powers for the power versus group table.
        For Ic = ConstantTable2.ConstantHashValue(2) To PropertyDer.NumGroups
            PControl = PropertyDer.P(ConstantTable2.ConstantHashValue(1))
            PTreat = PropertyDer.P(Ic)
            SdControl = PropertyDer.SDi(ConstantTable2.ConstantHashValue(1))
            SdTreat = PropertyDer.SDi(Ic)
            NControl = PropertyDer.Ni(ConstantTable2.ConstantHashValue(1))
            NTreat = PropertyDer.Ni(Ic)
            Df = NControl + NTreat - ConstantTable2.ConstantKeyValue(8)
            Nim = PropertyDer.NIM
            ' Unpooled standard error of the difference; for example SD 3 with n 9 and SD 4 with n
            ' 16 give Sqrt(1 + 1), about 1.414.
            StdErr = Math.Sqrt(SdControl * SdControl / NControl + SdTreat * SdTreat / NTreat)
            SolveFlag = ConstantTable2.ConstantHashValue(0)
            SolveMode = ConstantTable2.ConstantHashValue(0)
            ' SolveEffectSize fills Work2 to Work4, which are passed straight into
            ' SolveSampleSize, so the two calls must stay in this order.
            Call PowerSolver5.SolveEffectSize(PropertyDer.AdjAlpha, Work1, NTreat, NControl, Df, Work2, Work3, Work4, SdTreat, SdControl, StdErr, _
                        PrDers.AltHypo, SolveFlag, SolveMode)
            ' The statistic measures the margin Nim against the observed difference; for example
            ' Nim 0.1, a difference of 0.3 and StdErr 0.2 give -1.
            Zstat = (Nim - (PTreat - PControl)) / StdErr
            SolveMode = ConstantTable2.ConstantHashValue(7)
            Diff = PTreat - PControl
            SolveFlag = ConstantTable2.ConstantHashValue(0)
            ' SolveSampleSize writes BetaTrial and PowerTrial into the single shared trial record,
            ' which every pass overwrites before its power is copied out.
            Call PowerSolver5.SolveSampleSize(SolveMode, Nim, Diff, Df, NTreat, NControl, Zstat, SdTreat, SdControl, Work5, _
                        Work2, Work3, Work4, StdErr, PrDers.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, _
                        PrDers.T(ConstantTable2.ConstantHashValue(0)).PowerTrial, Work6, Work7, PrDers.AltHypo, SolveFlag)
            ' The trial record's ActAlpha is cleared after each group so that no per-comparison
            ' value is left behind.
            PrDers.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            PropertyDer.PowerCalc(Ic) = PrDers.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
        Next Ic
    End Sub

    ''' <summary>
    ''' Power for Multiple Comparisons of Treatments.
    ''' </summary>
    Private Sub MultiCalculation(ByRef GroupIndex As Integer, ByRef PrDers As PowerTypes.MCcntlPropType, ByRef PropertyDer As PowerTypes.MCcntlPropDetailType)
        ' Unlike MultProc, no ComputeNiDistribution call is made, so the Ni values from an earlier
        ' run are used as they stand.
        Dim J, Gc, Maxsets As Integer
        Dim Ic, InI As Integer
        Dim SolveFlag, SolveMode As Integer
        Dim PControl, PTreat, SdControl, SdTreat, NControl, NTreat, Df, Nim, StdErr, Zstat, Diff As Double
        Dim Work1, Work2, Work3, Work4, Work5, Work6, Work7 As Double
        Dim SSFormula As String()

        ' Compute the total sample size
        PropertyDer.N = PropertyDer.Ni(ConstantTable2.ConstantHashValue(1)) + PropertyDer.Ni(GroupIndex)

        ' The same slot layout as MultProc is used, but with a different set of text entries for
        ' the labels.
        SSFormula = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        SSFormula(ConstantTable2.ConstantHashValue(0)) = ""
        SSFormula(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(252459)
        SSFormula(ConstantTable2.ConstantHashValue(2)) = StringTable.GetText(251261)
        SSFormula(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(250218)
        SSFormula(ConstantTable2.ConstantHashValue(7)) = StringTable.GetText(250764)
        SSFormula(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(250766)
        SSFormula(ConstantTable2.ConstantHashValue(8)) = StringTable.GetText(271761)
        SSFormula(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(271859)
        SSFormula(ConstantTable2.ConstantHashValue(24)) = StringTable.GetText(271855)
        SSFormula(ConstantTable2.ConstantHashValue(25)) = StringTable.GetText(272054)
        SSFormula(ConstantTable2.ConstantHashValue(4)) = StringTable.GetText(270822)
        SSFormula(ConstantTable2.ConstantHashValue(3)) = StringTable.GetText(270813)

        InI = ConstantTable2.ConstantHashValue(0)

        ' Fill the group arrays, and compute the individual group population standard deviations.
        ReDim PropertyDer.P(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.Gcnt(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.SetLab(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim PropertyDer.SDi(PropertyDer.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        Gc = -1
        Maxsets = PropertyDer.MaxSets
        For J = ConstantTable2.ConstantHashValue(15) To Maxsets
            Gc = Gc + ConstantTable2.ConstantHashValue(1)
            ' The counter again accumulates without a reset, so a MultProc call followed by this
            ' one adds the multi-group sets twice.
            If PropertyDer.NGroups(J) > ConstantTable2.ConstantHashValue(1) Then
                PropertyDer.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For Ic = ConstantTable2.ConstantHashValue(1) To PropertyDer.NGroups(J)
                InI = InI + ConstantTable2.ConstantHashValue(1)
                PropertyDer.P(InI) = PropertyDer.PSet(J)
                PropertyDer.SDi(InI) = PropertyDer.SDset(J) * PropertyDer.SD
                PropertyDer.SetLab(InI) = SSFormula(Gc + ConstantTable2.ConstantHashValue(1))
                If PropertyDer.NGroups(J) > ConstantTable2.ConstantHashValue(1) Then PropertyDer.SetLab(InI) += Ic.ToString
                PropertyDer.Gcnt(InI) = PropertyDer.NGroups(J)
            Next Ic
        Next J

        ' Compute the adjusted alpha based on the Bonferroni option.
        Select Case PrDers.BonferroniOption
            Case 0 : PrDers.AdjAlpha = PropertyDer.Alpha ' Alpha level by pairwise comparison.
            Case 1 : PrDers.AdjAlpha = PropertyDer.Alpha / (PropertyDer.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2 : PrDers.AdjAlpha = PropertyDer.Alpha / PrDers.BonferroniValue
        End Select
        PropertyDer.AdjAlpha = PrDers.AdjAlpha

        ' Only the pair made up of the control slot and GroupIndex is evaluated, which gives the
        ' single entry PowerCalc(GroupIndex).
        PControl = PropertyDer.P(ConstantTable2.ConstantHashValue(1))
        PTreat = PropertyDer.P(GroupIndex)
        SdControl = PropertyDer.SDi(ConstantTable2.ConstantHashValue(1))
        SdTreat = PropertyDer.SDi(GroupIndex)
        NControl = PropertyDer.Ni(ConstantTable2.ConstantHashValue(1))
        NTreat = PropertyDer.Ni(GroupIndex)
        Df = NControl + NTreat - ConstantTable2.ConstantKeyValue(8)
        Nim = PropertyDer.NIM
        ' The standard error uses the same unpooled form as in MultProc, built from the stored Ni
        ' rather than the N just computed.
        StdErr = Math.Sqrt(SdControl * SdControl / NControl + SdTreat * SdTreat / NTreat)
        SolveFlag = ConstantTable2.ConstantHashValue(0)
        SolveMode = ConstantTable2.ConstantHashValue(0)
        Call PowerSolver5.SolveEffectSize(PropertyDer.AdjAlpha, Work1, NTreat, NControl, Df, Work2, Work3, Work4, SdTreat, SdControl, StdErr, _
                    PrDers.AltHypo, SolveFlag, SolveMode)
        Zstat = (Nim - (PTreat - PControl)) / StdErr
        SolveMode = ConstantTable2.ConstantHashValue(7)
        Diff = PTreat - PControl
        SolveFlag = ConstantTable2.ConstantHashValue(0)
        Call PowerSolver5.SolveSampleSize(SolveMode, Nim, Diff, Df, NTreat, NControl, Zstat, SdTreat, SdControl, Work5, _
                    Work2, Work3, Work4, StdErr, PrDers.T(ConstantTable2.ConstantHashValue(0)).BetaTrial, _
                    PrDers.T(ConstantTable2.ConstantHashValue(0)).PowerTrial, Work6, Work7, PrDers.AltHypo, SolveFlag)

        ' ActAlpha is not cleared here, so the trial record keeps whatever the solver left in it.
        PropertyDer.PowerCalc(GroupIndex) = PrDers.T(ConstantTable2.ConstantHashValue(0)).PowerTrial
    End Sub

    ''' <summary>
    ''' Returns in ans the smallest meanobservable entry from a fixed start index through sampsize,
    ''' seeded with a table constant, so entries above that seed never win and a sampsize below the
    ''' start index leaves ans at the seed.
    ''' </summary>
    Private Sub Econd(ByRef meanobservable() As Double, ByRef sampsize As Integer, ByRef ans As Double)
        Dim att As Integer
        ans = ConstantTable2.ConstantKeyValue(0)

        For att = ConstantTable2.ConstantHashValue(2) To sampsize
            ' The strict comparison keeps the earliest index when there are ties.
            If (meanobservable(att) < ans) Then
                ans = meanobservable(att)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Produces the next trial n from the lower value sen and the upper value p: the first call
    ''' returns a fixed starting n, and later calls move up from sen by a multiple of the gap that
    ''' depends on how wide it is.
    ''' </summary>
    Private Sub harr(ByRef I As Integer, ByRef sen As Double, ByRef p As Double, ByRef n As Double)
        Dim zx As Double
        I = I + ConstantTable2.ConstantHashValue(1)
        If I = ConstantTable2.ConstantHashValue(1) Then
            n = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        zx = p - sen
        ' A gap of zero or less pulls sen, which is ByRef, up to p and replaces the gap with a
        ' constant, so the caller's sen changes too.
        If zx <= ConstantTable2.ConstantKeyValue(0) Then
            sen = p
            zx = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Wider gaps use larger tiered multipliers; Fix truncates toward zero, so for example 12.7
        ' becomes 12 and -2.5 becomes -2.
        If zx > ConstantTable2.ConstantKeyValue(42) Then
            n = Fix(sen + zx * ConstantTable2.ConstantKeyValue(43))
        ElseIf zx > ConstantTable2.ConstantKeyValue(44) Then
            n = Fix(sen + zx * ConstantTable2.ConstantKeyValue(45))
        ElseIf zx > ConstantTable2.ConstantKeyValue(46) Then
            n = Fix(sen + zx * ConstantTable2.ConstantKeyValue(47))
        Else
            ' The narrowest gaps fall back to the truncated midpoint of sen and p divided by a
            ' table constant.
            n = Fix((sen + p) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub

#End Region

End Module
