''' <summary>
''' Turns one column of a VARList matrix into a MCcntlPropDetailType record and computes group power
''' values from that record. It also holds two small chart helpers. expandmcvars copies the column
''' into scalar fields and the PSet array. expandmccgetcnts then spreads per-set values into flat
''' per-group arrays (P, Mi, NSi, SetLab, Gcnt) and fills PowerCalc for groups ConstantHashValue(2)
''' through NumGroups, each compared with group 1. expandmccgetpwr repeats that expansion but
''' computes only one group, relying on Ni and PowerCalc already having room and values. Both power
''' routines leave the latest result in props.T(props.WhichTest), and get_chart_data and beta_chart
''' derive a chart minimum and an x position.
''' </summary>
Module PowerFunctions3
    ''' <summary>
    ''' setCount, groupCount, Alpha and Beta are overwritten with table constants whatever the
    ''' caller passed, and TestSelect takes its fields from the chosen column, so VARList's row
    ''' layout must match the ConstantTable2 row indices used here.
    ''' </summary>
    Private Sub expandmcvars(ByRef setCount As Integer, ByRef groupCount As Integer, ByRef column As Integer, ByRef Alpha As Double, ByRef Beta As Double, ByRef TestSelect As PowerTypes.MCcntlPropDetailType, ByRef VARList As Double(,))
        Dim lastSet, setIndex As Integer
        setCount = ConstantTable2.ConstantHashValue(0)
        groupCount = ConstantTable2.ConstantHashValue(0)
        Alpha = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)
        With TestSelect
            .Power = VARList(1, column)
            .Alpha = VARList(ConstantTable2.ConstantHashValue(2), column)
            .KTot = VARList(ConstantTable2.ConstantHashValue(12), column)
            .N = VARList(ConstantTable2.ConstantHashValue(12), column)
            .KBase = VARList(ConstantTable2.ConstantHashValue(7), column)
            ' NBase starts equal to KBase; expandmccgetcnts sets it the same way again before its
            ' distribution call.
            .NBase = .KBase
            .DU = VARList(ConstantTable2.ConstantHashValue(64), column)
            .DL = VARList(ConstantTable2.ConstantHashValue(10), column)
            .M = VARList(ConstantTable2.ConstantHashValue(26), column)
            .ICC = VARList(ConstantTable2.ConstantHashValue(68), column)
            ' MaxSets must already be set, and ReDim without Preserve drops any earlier PSet
            ' contents, giving slots 0 through MaxSets.
            ReDim .PSet(.MaxSets)
            lastSet = .MaxSets
        End With
        ' Each set's value is read from the VARList row equal to its set index, so VARList needs
        ' at least MaxSets + 1 rows for this column.
        For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
            TestSelect.PSet(setIndex) = VARList(setIndex, column)
        Next setIndex
    End Sub

    ''' <summary>
    ''' Uses NGroups, PSet, MSet, M, ICC, DU, DL and MaxSets already on TestSelect, and must run
    ''' before expandmccgetpwr because only this method allocates PowerCalc.
    ''' </summary>
    Private Sub expandmccgetcnts(ByRef props As PowerTypes.MCcntlPropType, ByRef TestSelect As PowerTypes.MCcntlPropDetailType)
        Dim gx, indnum, setNum, lastSet, setIdx, mnum, lnum, mylist, rootFlag As Integer
        Dim critHigh, critLow, oneMinusAlpha, baseP, groupP, designEffect, baseN, groupN As Double
        Dim upperP1, upperP2, lowerP1, lowerP2, seUpperNull, seLowerNull, seUpper, seLower As Double
        Dim diffUpper, diffLower, zUpper, zLower As Double
        TestSelect.NBase = TestSelect.KBase
        ' Ki is copied from Ni straight after this call, so the call must come first; KTot becomes
        ' the table starting value plus the sum of Ki(1) through Ki(NumGroups).
        Call ButtonSetLoader.ComputeNiDistribution(ConstantTable2.ConstantHashValue(15), TestSelect)
        TestSelect.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim TestSelect.Ki(TestSelect.NumGroups)
        For gx = 1 To TestSelect.NumGroups
            TestSelect.Ki(gx) = TestSelect.Ni(gx)
            TestSelect.KTot = TestSelect.KTot + TestSelect.Ki(gx)
        Next gx
        ' Set labels are looked up by set order as SetnumList(setNum + 1), so the number of sets
        ' walked must fit within ConstantHashValue(31) slots.
        Dim SetnumList(ConstantTable2.ConstantHashValue(31) - 1) As String
        SetnumList(ConstantTable2.ConstantHashValue(0)) = ""
        SetnumList(1) = StringTable.GetString(221009)
        SetnumList(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(221000)
        SetnumList(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(221002)
        SetnumList(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(221004)
        SetnumList(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(221006)
        SetnumList(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(217446)
        SetnumList(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(217418)
        SetnumList(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(217560)
        SetnumList(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(217562)
        SetnumList(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(217564)
        SetnumList(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(240052)

        With TestSelect
            indnum = ConstantTable2.ConstantHashValue(0)
            ReDim .P(.NumGroups)
            ReDim .Mi(.NumGroups)
            ReDim .NSi(.NumGroups)
            ReDim .Gcnt(.NumGroups)
            ReDim .SetLab(.NumGroups)
            ' Starting at -1 means the first set reads SetnumList(1) and the third reads
            ' SetnumList(3); a set with two groups gets its label suffixed "1" and "2".
            setNum = -1
            ' NSi at this slot is a running grand total of every group's NSi, separate from the
            ' per-group entries filled below.
            .NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            lastSet = .MaxSets
            ' indnum only grows across all sets, so groups are numbered consecutively. A one-group
            ' set followed by a two-group set yields one entry and then two entries sharing that
            ' second set's P, Mi and Gcnt. The sum of NGroups must not exceed NumGroups or the
            ' arrays overflow.
            For setIdx = ConstantTable2.ConstantHashValue(15) To lastSet
                setNum = setNum + 1
                If .NGroups(setIdx) > 1 Then .MultipleTreatmentSets = .MultipleTreatmentSets + 1
                For mnum = 1 To .NGroups(setIdx)
                    indnum = indnum + 1
                    .P(indnum) = .PSet(setIdx)
                    .Mi(indnum) = .MSet(setIdx)
                    ' When MSet holds the value ConstantKeyValue(49), the group takes the
                    ' record-wide M instead.
                    If .Mi(indnum) = ConstantTable2.ConstantKeyValue(49) Then .Mi(indnum) = .M
                    ' Group size in NSi is Mi times Ki, for example Mi 10 and Ki 4 give 40.
                    .NSi(indnum) = .Mi(indnum) * .Ki(indnum)
                    .NSi(ConstantTable2.ConstantHashValue(0)) += .NSi(indnum)
                    .SetLab(indnum) = SetnumList(setNum + 1)
                    If .NGroups(setIdx) > 1 Then .SetLab(indnum) += mnum.ToString
                    .Gcnt(indnum) = .NGroups(setIdx)
                Next mnum
            Next setIdx
            ReDim .PowerCalc(.NumGroups)
            ' Option 1 divides by the number of comparisons with group 1; Alpha 0.05 with
            ' NumGroups 5 gives 0.0125. Option 2 divides by BonferroniValue, and any other option
            ' leaves props.AdjAlpha as it was.
            Select Case props.BonferroniOption
                Case 0
                    props.AdjAlpha = TestSelect.Alpha
                Case 1
                    props.AdjAlpha = TestSelect.Alpha / (TestSelect.NumGroups - 1)
                Case 2
                    props.AdjAlpha = TestSelect.Alpha / props.BonferroniValue
            End Select
            TestSelect.AdjAlpha = props.AdjAlpha
            oneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - .AdjAlpha
            ' critHigh and critLow both come from StandardNormalQuantile, one at oneMinusAlpha and one at
            ' AdjAlpha. The Abs calls below then force critHigh to be non-negative and critLow to
            ' be non-positive, so the two margins are tested on opposite sides whatever sign the
            ' solver returns.
            critHigh = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
            critLow = ApproximationMath.StandardNormalQuantile(.AdjAlpha)
            critHigh = System.Math.Abs(critHigh)
            critLow = -System.Math.Abs(critLow)
            ' Group 1 is always the baseline, and each later group is compared with it in turn.
            For lnum = ConstantTable2.ConstantHashValue(2) To .NumGroups
                baseP = .P(1)
                groupP = .P(lnum)
                ' The design effect grows linearly with Mi scaled by ICC. Both sizes are divided
                ' by the compared group's effect, not group 1's, so the baseline effective size
                ' changes per comparison.
                designEffect = ConstantTable2.ConstantKeyValue(0) + (.Mi(lnum) - ConstantTable2.ConstantKeyValue(0)) * .ICC
                baseN = .NSi(1) / designEffect
                groupN = .NSi(lnum) / designEffect
                mylist = props.WhichTest
                rootFlag = 1
                ' The two solver calls give proportion pairs at the DU and DL margins; those pairs
                ' feed the null standard errors, while the observed groupP/baseP pair feeds the
                ' alternative ones.
                Call TrialPowerCalculator.SolveBoundaryRoots(rootFlag, groupN, baseN, groupP, baseP, .DU, upperP1, upperP2)
                rootFlag = 1
                Call TrialPowerCalculator.SolveBoundaryRoots(rootFlag, groupN, baseN, groupP, baseP, .DL, lowerP1, lowerP2)
                seUpperNull = TrialPowerCalculator.ComputeStandardError(upperP1, upperP2, groupN, baseN, .DU)
                seLowerNull = TrialPowerCalculator.ComputeStandardError(lowerP1, lowerP2, groupN, baseN, .DL)
                seUpper = TrialPowerCalculator.ComputeStandardError(groupP, baseP, groupN, baseN, .DU)
                seLower = TrialPowerCalculator.ComputeStandardError(groupP, baseP, groupN, baseN, .DL)
                diffUpper = groupP - baseP * .DU
                diffLower = groupP - baseP * .DL
                ' Example: diffUpper -0.1, critHigh 1.645, seUpperNull 0.05 and seUpper 0.05 give
                ' (-0.1 + 0.08225) / 0.05 = -0.355.
                zUpper = (diffUpper + critHigh * seUpperNull) / seUpper
                zLower = (diffLower + critLow * seLowerNull) / seLower
                ' Power is the normal mass between zUpper and zLower, which comes out negative
                ' when zUpper exceeds zLower; the next two lines clamp it to the table bounds.
                props.T(props.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(zLower) - ApproximationMath.StandardNormalCdf(zUpper)
                If props.T(props.WhichTest).PowerTrial < ConstantTable2.ConstantKeyValue(5) Then props.T(props.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
                If props.T(props.WhichTest).PowerTrial > ConstantTable2.ConstantKeyValue(0) Then props.T(props.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0)
                props.T(props.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - props.T(props.WhichTest).PowerTrial
                props.T(props.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                ' props.T(props.WhichTest) is overwritten each pass, so after the loop it holds
                ' only the last group's result, while PowerCalc keeps every group's value.
                .PowerCalc(lnum) = props.T(props.WhichTest).PowerTrial
            Next lnum
        End With
    End Sub

    ''' <summary>
    ''' Does not call ComputeNiDistribution or allocate PowerCalc, so Ni and PowerCalc must already
    ''' be filled and sized, and whichset must be a flat group index from 1 to NumGroups. A whichset
    ''' of 1 compares group 1 with itself.
    ''' </summary>
    Private Sub expandmccgetpwr(ByRef whichset As Integer, ByRef props As PowerTypes.MCcntlPropType, ByRef TestSelect As PowerTypes.MCcntlPropDetailType)
        Dim gx, indnum, setNum, lastSet, setIdx, mnum, mylist, rootFlag As Integer
        Dim critHigh, critLow, oneMinusAlpha, baseP, groupP, designEffect, baseN, groupN As Double
        Dim upperP1, upperP2, lowerP1, lowerP2, seUpperNull, seLowerNull, seUpper, seLower As Double
        Dim diffUpper, diffLower, zUpper, zLower As Double
        TestSelect.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim TestSelect.Ki(TestSelect.NumGroups)
        For gx = 1 To TestSelect.NumGroups
            TestSelect.Ki(gx) = TestSelect.Ni(gx)
            TestSelect.KTot = TestSelect.KTot + TestSelect.Ki(gx)
        Next gx
        ' Labels come from different StringTable entries than in expandmccgetcnts but follow the
        ' same slot order and setNum + 1 lookup.
        Dim SetnumList(ConstantTable2.ConstantHashValue(31) - 1) As String
        SetnumList(ConstantTable2.ConstantHashValue(0)) = ""
        SetnumList(1) = StringTable.GetString(240153)
        SetnumList(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(240142)
        SetnumList(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(240128)
        SetnumList(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(240315)
        SetnumList(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(240474)
        SetnumList(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(240466)
        SetnumList(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(240552)
        SetnumList(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(240554)
        SetnumList(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(244740)
        SetnumList(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(244742)
        SetnumList(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(244972)
        With TestSelect
            indnum = ConstantTable2.ConstantHashValue(0)
            ReDim .P(.NumGroups)
            ReDim .Mi(.NumGroups)
            ReDim .NSi(.NumGroups)
            ReDim .Gcnt(.NumGroups)
            ReDim .SetLab(.NumGroups)
            setNum = -1
            .NSi(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            lastSet = .MaxSets
            For setIdx = ConstantTable2.ConstantHashValue(15) To lastSet
                setNum = setNum + 1
                ' The same flat expansion as in expandmccgetcnts is rebuilt here, because the
                ' group arrays are reallocated just above.
                If .NGroups(setIdx) > 1 Then .MultipleTreatmentSets = .MultipleTreatmentSets + 1
                For mnum = 1 To .NGroups(setIdx)
                    indnum = indnum + 1
                    .P(indnum) = .PSet(setIdx)
                    .Mi(indnum) = .MSet(setIdx)
                    If .Mi(indnum) = ConstantTable2.ConstantKeyValue(49) Then .Mi(indnum) = .M
                    .NSi(indnum) = .Mi(indnum) * .Ki(indnum)
                    .NSi(ConstantTable2.ConstantHashValue(0)) += .NSi(indnum)
                    .SetLab(indnum) = SetnumList(setNum + 1)
                    If .NGroups(setIdx) > 1 Then .SetLab(indnum) += mnum.ToString
                    .Gcnt(indnum) = .NGroups(setIdx)
                Next mnum
            Next setIdx
            ' The same alpha adjustment as in expandmccgetcnts, so both routines test a group at
            ' the same critical values.
            Select Case props.BonferroniOption
                Case 0
                    props.AdjAlpha = TestSelect.Alpha
                Case 1
                    props.AdjAlpha = TestSelect.Alpha / (TestSelect.NumGroups - 1)
                Case 2
                    props.AdjAlpha = TestSelect.Alpha / props.BonferroniValue
            End Select
            TestSelect.AdjAlpha = props.AdjAlpha
            oneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - .AdjAlpha
            critHigh = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
            critLow = ApproximationMath.StandardNormalQuantile(.AdjAlpha)
            critHigh = System.Math.Abs(critHigh)
            critLow = -System.Math.Abs(critLow)
            baseP = .P(1)
            groupP = .P(whichset)
            ' Only the chosen group's Mi sets the design effect, matching what expandmccgetcnts
            ' uses for that group.
            designEffect = ConstantTable2.ConstantKeyValue(0) + (.Mi(whichset) - ConstantTable2.ConstantKeyValue(0)) * .ICC
            baseN = .NSi(1) / designEffect
            groupN = .NSi(whichset) / designEffect
            mylist = props.WhichTest
            rootFlag = 1
            Call TrialPowerCalculator.SolveBoundaryRoots(rootFlag, groupN, baseN, groupP, baseP, .DU, upperP1, upperP2)
            rootFlag = 1
            Call TrialPowerCalculator.SolveBoundaryRoots(rootFlag, groupN, baseN, groupP, baseP, .DL, lowerP1, lowerP2)
            seUpperNull = TrialPowerCalculator.ComputeStandardError(upperP1, upperP2, groupN, baseN, .DU)
            seLowerNull = TrialPowerCalculator.ComputeStandardError(lowerP1, lowerP2, groupN, baseN, .DL)
            seUpper = TrialPowerCalculator.ComputeStandardError(groupP, baseP, groupN, baseN, .DU)
            seLower = TrialPowerCalculator.ComputeStandardError(groupP, baseP, groupN, baseN, .DL)
            diffUpper = groupP - baseP * .DU
            diffLower = groupP - baseP * .DL
            zUpper = (diffUpper + critHigh * seUpperNull) / seUpper
            zLower = (diffLower + critLow * seLowerNull) / seLower
            ' The same power formula as the loop in expandmccgetcnts, evaluated once for whichset,
            ' so both routines agree for a given group.
            props.T(props.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(zLower) - ApproximationMath.StandardNormalCdf(zUpper)
            If props.T(props.WhichTest).PowerTrial < ConstantTable2.ConstantKeyValue(5) Then props.T(props.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
            If props.T(props.WhichTest).PowerTrial > ConstantTable2.ConstantKeyValue(0) Then props.T(props.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0)
            props.T(props.WhichTest).BetaTrial = ConstantTable2.ConstantKeyValue(0) - props.T(props.WhichTest).PowerTrial
            props.T(props.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            ' Only PowerCalc(whichset) is updated; other groups keep their earlier values.
            .PowerCalc(whichset) = props.T(props.WhichTest).PowerTrial
        End With
    End Sub

    ''' <summary>
    ''' chart_min starts at ConstantKeyValue(0) and only falls, so if no value from index
    ''' ConstantHashValue(2) through limit is below it, it stays there. A limit below that start
    ''' index skips the loop.
    ''' </summary>
    Private Sub get_chart_data(ByRef chartValues As Double(), ByRef limit As Integer, ByRef chart_min As Double)
        Dim lastIndex, tel As Integer
        chart_min = ConstantTable2.ConstantKeyValue(0)
        lastIndex = limit
        For tel = ConstantTable2.ConstantHashValue(2) To lastIndex
            If (chartValues(tel) < chart_min) Then chart_min = chartValues(tel)
        Next tel
    End Sub

    ''' <summary>
    ''' linecount is a counter the caller keeps across calls; the first call only places chart_x at
    ''' a fixed constant and returns without reading last_x or next_x.
    ''' </summary>
    Private Sub beta_chart(ByRef linecount As Integer, ByRef last_x As Double, ByRef next_x As Double, ByRef chart_x As Double)
        Dim delta As Double
        linecount += 1
        If linecount = 1 Then
            chart_x = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        delta = next_x - last_x
        ' When the gap is not above ConstantKeyValue(5), last_x is moved up to next_x and delta
        ' becomes that constant, so the caller's last_x changes too.
        If delta <= ConstantTable2.ConstantKeyValue(5) Then
            last_x = next_x
            delta = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Thresholds are tested from ConstantKeyValue(42) down, and the first one exceeded picks
        ' the scale factor. Fix truncates toward zero, so 7.9 becomes 7 and -7.9 becomes -7.
        If delta > ConstantTable2.ConstantKeyValue(42) Then
            chart_x = Fix(last_x + delta * ConstantTable2.ConstantKeyValue(43))
        ElseIf delta > ConstantTable2.ConstantKeyValue(44) Then
            chart_x = Fix(last_x + delta * ConstantTable2.ConstantKeyValue(45))
        ElseIf delta > ConstantTable2.ConstantKeyValue(46) Then
            chart_x = Fix(last_x + delta * ConstantTable2.ConstantKeyValue(47))
        Else
            ' Gaps too small for any tier place chart_x from the sum of both positions divided by
            ' ConstantKeyValue(8), truncated the same way.
            chart_x = Fix((last_x + next_x) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub

End Module
