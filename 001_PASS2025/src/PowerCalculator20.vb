' Computes the power of comparing each treatment group's proportion with group 1 under a
' multiplicative margin, and helps step through candidate values. LoadDesignValues copies one
' column of a numeric table into the detail record. ComputeGroupPowers expands per-set inputs into
' per-group arrays, adjusts alpha, and stores one power per group in detail.PowerCalc.
' ComputeSingleGroupPower repeats that work for a single group, relying on Ni and PowerCalc
' already being in place. FindMinimum picks the weakest of the stored powers, and NextSearchValue
' proposes the next integer candidate from the previous two.
Option Strict Off
Option Explicit On

Friend Module PowerCalculator20

    ''' <summary>
    ''' Fills the design fields of detail from one column of table, with the row number selecting
    ''' the field, and resets the caller's indices and bounds before a new pass.
    ''' </summary>
    Private Sub LoadDesignValues(ByRef firstIndex As Integer, ByRef secondIndex As Integer, ByRef column As Integer, ByRef lowValue As Double, ByRef highValue As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef table(,) As Double)
        Dim lastSet As Integer
        Dim setIndex As Integer
        firstIndex = 0
        secondIndex = 0
        ' Both bounds start from the same constant, so the caller begins with an empty interval.
        lowValue = ConstantTable2.ConstantKeyValue(9)
        highValue = ConstantTable2.ConstantKeyValue(9)
        detail.Power = table(1, column)
        detail.Alpha = table(2, column)
        detail.KTot = table(3, column)
        ' Row 3 feeds both KTot and N, so the two start equal until ComputeGroupPowers recomputes
        ' KTot.
        detail.N = table(3, column)
        detail.KBase = table(ConstantTable2.ConstantHashValue(7), column)
        detail.NBase = detail.KBase
        detail.NIM = table(18, column)
        detail.M = table(ConstantTable2.ConstantHashValue(26), column)
        detail.ICC = table(ConstantTable2.ConstantHashValue(68), column)
        ' PSet is resized to MaxSets and filled from the same row numbers as the set indices, so
        ' PSet(s) = table(s, column); slots below the start index keep the zero left by ReDim.
        ReDim detail.PSet(detail.MaxSets)
        lastSet = detail.MaxSets
        For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
            detail.PSet(setIndex) = table(setIndex, column)
        Next setIndex
    End Sub

    ''' <summary>
    ''' Expands the per-set design into per-group arrays (proportion, M value, size, label, group
    ''' count), adjusts alpha, and stores in detail.PowerCalc the power of each group from 2 upward
    ''' against group 1.
    ''' </summary>
    Private Sub ComputeGroupPowers(ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim groupCursor, labelIndex As Integer
        Dim alphaArg As Double
        Dim lastSet, setIndex As Integer
        Dim nullSe, altSe, diff, groupP, margin, effect, refN, groupN, rootLow, rootHigh As Double
        Dim sideCode As Integer
        Dim setCount As Integer
        Dim groupIndex, memberIndex As Integer
        Dim zValue, refP, tailArg As Double

        detail.NBase = detail.KBase
        setCount = ConstantTable2.ConstantHashValue(15)
        ' Ni comes from ComputeNiDistribution; Ki copies it one to one, and KTot becomes a
        ' constant plus the sum of Ki.
        ButtonSetLoader.ComputeNiDistribution(setCount, detail)
        detail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim detail.Ki(detail.NumGroups)
        For groupIndex = 1 To detail.NumGroups
            detail.Ki(groupIndex) = detail.Ni(groupIndex)
            detail.KTot = detail.KTot + detail.Ki(groupIndex)
        Next groupIndex

        ' The array's upper bound is one less than the constant, and labelIndex + 1 below must
        ' stay within it, which limits how many sets can be labelled.
        Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
        labels(0) = ""
        labels(1) = StringTable.GetString(222369)
        labels(2) = StringTable.GetString(222374)
        labels(3) = StringTable.GetString(222364)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(222352)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(222356)
        labels(6) = StringTable.GetString(222358)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(222344)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(222524)
        labels(9) = StringTable.GetString(222171)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(228669)
        labels(11) = StringTable.GetString(228671)

        groupCursor = 0
        ' Each set contributes NGroups(set) consecutive slots, so the sum of NGroups over all sets
        ' must not exceed NumGroups, or the arrays overflow.
        ReDim detail.P(detail.NumGroups)
        ReDim detail.Mi(detail.NumGroups)
        ReDim detail.NSi(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.SetLab(detail.NumGroups)
        labelIndex = -1
        detail.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        lastSet = detail.MaxSets
        For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
            labelIndex = labelIndex + 1
            If detail.NGroups(setIndex) > 1 Then
                ' This counter is not reset here, so repeated calls keep adding to it.
                detail.MultipleTreatmentSets = detail.MultipleTreatmentSets + 1
            End If
            For memberIndex = 1 To detail.NGroups(setIndex)
                groupCursor = groupCursor + 1
                detail.P(groupCursor) = detail.PSet(setIndex)
                detail.Mi(groupCursor) = detail.MSet(setIndex)
                ' An MSet entry equal to this constant means the set has no value of its own, so
                ' the design-wide M is used instead.
                If detail.Mi(groupCursor) = ConstantTable2.ConstantKeyValue(49) Then
                    detail.Mi(groupCursor) = detail.M
                End If
                ' NSi(0) starts at the same constant as KTot and gathers the total of all group
                ' sizes.
                detail.NSi(groupCursor) = detail.Mi(groupCursor) * detail.Ki(groupCursor)
                detail.NSi(0) = detail.NSi(0) + detail.NSi(groupCursor)
                ' The first set takes labels(1). In a set with several groups, the member number
                ' is appended, so the second of three gets its label followed by "2".
                detail.SetLab(groupCursor) = labels(labelIndex + 1)
                If detail.NGroups(setIndex) > 1 Then
                    detail.SetLab(groupCursor) = detail.SetLab(groupCursor) & memberIndex.ToString()
                End If
                detail.Gcnt(groupCursor) = detail.NGroups(setIndex)
            Next memberIndex
        Next setIndex

        ReDim detail.PowerCalc(detail.NumGroups)
        ' With alpha 0.05 and four groups, bfComp divides by the three comparisons against group
        ' 1, giving about 0.0167.
        Select Case control.BonferroniOption
            Case PowerTypes.xBonOption.bfNone
                control.AdjAlpha = detail.Alpha
            Case PowerTypes.xBonOption.bfComp
                control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case PowerTypes.xBonOption.bfTot
                control.AdjAlpha = detail.Alpha / (control.BonferroniValue)
        End Select
        detail.AdjAlpha = control.AdjAlpha

        Select Case control.AltHypo
            Case PowerTypes.PopAltHypoEnum.Equality
                alphaArg = detail.AdjAlpha
            Case PowerTypes.PopAltHypoEnum.MoreThan
                alphaArg = 1 - detail.AdjAlpha
            Case PowerTypes.PopAltHypoEnum.LessThan
                alphaArg = detail.AdjAlpha / detail.Sides
        End Select
        zValue = ApproximationMath.StandardNormalQuantile(alphaArg)
        ' Taking the magnitude makes the critical value the same whichever tail alphaArg was taken
        ' from.
        zValue = System.Math.Abs(zValue)
        ' Group 1 is always the reference, so groups 2 to NumGroups are each compared with it.
        For groupIndex = 2 To detail.NumGroups
            refP = detail.P(1)
            groupP = detail.P(groupIndex)
            margin = detail.NIM
            ' Sizes are deflated by the design effect: Mi = 5 and ICC = 0.1 give 1.4, so an NSi of
            ' 70 counts as 50.
            effect = 1 + (detail.Mi(groupIndex) - 1) * detail.ICC
            refN = detail.NSi(1) / effect
            groupN = detail.NSi(groupIndex) / effect
            sideCode = 1
            ' sideCode is fixed at 1 for the root solver. The null standard error uses the
            ' proportions it returns, while the alternative standard error uses the actual
            ' proportions.
            TrialPowerCalculator.SolveBoundaryRoots(sideCode, groupN, refN, groupP, refP, margin, rootLow, rootHigh)
            nullSe = TrialPowerCalculator.ComputeStandardError(rootLow, rootHigh, groupN, refN, margin)
            altSe = TrialPowerCalculator.ComputeStandardError(groupP, refP, groupN, refN, margin)
            ' The margin scales the reference: refP 0.8 and margin 0.9 give 0.72, so groupP 0.75
            ' yields diff 0.03.
            diff = groupP - refP * margin
            sideCode = control.AltHypo
            ' For code 1, power is the normal CDF of the shifted difference. For code 2, that CDF
            ' gives beta and power is its complement. Any other code runs neither branch, so
            ' PowerTrial keeps its earlier value.
            If sideCode = 1 Then
                tailArg = (diff - zValue * nullSe) / altSe
                control.T(control.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(tailArg)
                control.T(control.WhichTest).BetaTrial = 1 - control.T(control.WhichTest).PowerTrial
            ElseIf sideCode = 2 Then
                tailArg = (diff + zValue * nullSe) / altSe
                control.T(control.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(tailArg)
                control.T(control.WhichTest).PowerTrial = 1 - control.T(control.WhichTest).BetaTrial
            End If
            ' T(WhichTest) is overwritten on each pass and ends with the last group's result, so
            ' PowerCalc is the only per-group record; entries 0 and 1 are not set here.
            detail.PowerCalc(groupIndex) = control.T(control.WhichTest).PowerTrial
        Next groupIndex
    End Sub

    ''' <summary>
    ''' Recomputes the per-group arrays and then the power of targetGroup alone against group 1,
    ''' writing it into the existing detail.PowerCalc slot.
    ''' </summary>
    Private Sub ComputeSingleGroupPower(ByRef targetGroup As Integer, ByRef control As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim groupCursor, labelIndex As Integer
        Dim alphaArg, nullSe, altSe, diff, refP, groupP, margin, effect, refN, groupN, rootLow, rootHigh As Double
        Dim lastSet, setIndex, sideCode As Integer
        Dim groupIndex, memberIndex As Integer
        Dim zValue, tailArg As Double

        ' Unlike ComputeGroupPowers, Ni is not recomputed here, so it must already hold the
        ' current distribution.
        detail.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim detail.Ki(detail.NumGroups)
        For groupIndex = 1 To detail.NumGroups
            detail.Ki(groupIndex) = detail.Ni(groupIndex)
            detail.KTot = detail.KTot + detail.Ki(groupIndex)
        Next groupIndex

        ' The expansion below is identical to ComputeGroupPowers apart from this separate set of
        ' label strings.
        Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
        labels(0) = ""
        labels(1) = StringTable.GetString(228640)
        labels(2) = StringTable.GetString(228645)
        labels(3) = StringTable.GetString(228628)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(228630)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(228616)
        labels(6) = StringTable.GetString(228618)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(228622)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(228608)
        labels(9) = StringTable.GetString(228610)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(228612)
        labels(11) = StringTable.GetString(228614)

        groupCursor = 0
        ReDim detail.P(detail.NumGroups)
        ReDim detail.Mi(detail.NumGroups)
        ReDim detail.NSi(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.SetLab(detail.NumGroups)
        labelIndex = -1
        detail.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        lastSet = detail.MaxSets
        For setIndex = ConstantTable2.ConstantHashValue(15) To lastSet
            labelIndex = labelIndex + 1
            If detail.NGroups(setIndex) > 1 Then
                detail.MultipleTreatmentSets = detail.MultipleTreatmentSets + 1
            End If
            For memberIndex = 1 To detail.NGroups(setIndex)
                groupCursor = groupCursor + 1
                detail.P(groupCursor) = detail.PSet(setIndex)
                detail.Mi(groupCursor) = detail.MSet(setIndex)
                If detail.Mi(groupCursor) = ConstantTable2.ConstantKeyValue(49) Then
                    detail.Mi(groupCursor) = detail.M
                End If
                detail.NSi(groupCursor) = detail.Mi(groupCursor) * detail.Ki(groupCursor)
                detail.NSi(0) = detail.NSi(0) + detail.NSi(groupCursor)
                detail.SetLab(groupCursor) = labels(labelIndex + 1)
                If detail.NGroups(setIndex) > 1 Then
                    detail.SetLab(groupCursor) = detail.SetLab(groupCursor) & memberIndex.ToString()
                End If
                detail.Gcnt(groupCursor) = detail.NGroups(setIndex)
            Next memberIndex
        Next setIndex

        Select Case control.BonferroniOption
            Case PowerTypes.xBonOption.bfNone
                control.AdjAlpha = detail.Alpha
            Case PowerTypes.xBonOption.bfComp
                control.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case PowerTypes.xBonOption.bfTot
                control.AdjAlpha = detail.Alpha / (control.BonferroniValue)
        End Select
        detail.AdjAlpha = control.AdjAlpha

        Select Case control.AltHypo
            Case PowerTypes.PopAltHypoEnum.Equality
                alphaArg = detail.AdjAlpha
            Case PowerTypes.PopAltHypoEnum.MoreThan
                alphaArg = 1 - detail.AdjAlpha
            Case PowerTypes.PopAltHypoEnum.LessThan
                alphaArg = detail.AdjAlpha / detail.Sides
        End Select
        zValue = ApproximationMath.StandardNormalQuantile(alphaArg)
        zValue = System.Math.Abs(zValue)
        ' A targetGroup of 1 compares group 1 with itself, and an index above NumGroups is out of
        ' range.
        refP = detail.P(1)
        groupP = detail.P(targetGroup)
        margin = detail.NIM
        effect = 1 + (detail.Mi(targetGroup) - 1) * detail.ICC
        refN = detail.NSi(1) / effect
        groupN = detail.NSi(targetGroup) / effect
        sideCode = 1
        TrialPowerCalculator.SolveBoundaryRoots(sideCode, groupN, refN, groupP, refP, margin, rootLow, rootHigh)
        nullSe = TrialPowerCalculator.ComputeStandardError(rootLow, rootHigh, groupN, refN, margin)
        altSe = TrialPowerCalculator.ComputeStandardError(groupP, refP, groupN, refN, margin)
        diff = groupP - refP * margin
        sideCode = control.AltHypo
        If sideCode = 1 Then
            tailArg = (diff - zValue * nullSe) / altSe
            control.T(control.WhichTest).PowerTrial = ApproximationMath.StandardNormalCdf(tailArg)
            control.T(control.WhichTest).BetaTrial = 1 - control.T(control.WhichTest).PowerTrial
        ElseIf sideCode = 2 Then
            tailArg = (diff + zValue * nullSe) / altSe
            control.T(control.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf(tailArg)
            control.T(control.WhichTest).PowerTrial = 1 - control.T(control.WhichTest).BetaTrial
        End If
        ' PowerCalc is not resized here, so it must already have room for targetGroup, and every
        ' other entry keeps its value.
        detail.PowerCalc(targetGroup) = control.T(control.WhichTest).PowerTrial
    End Sub

    ''' <summary>
    ''' Returns the smallest value from index 2 to lastIndex, capped at 1, matching PowerCalc, which
    ''' is filled from index 2.
    ''' </summary>
    Private Sub FindMinimum(ByRef values() As Double, ByRef lastIndex As Integer, ByRef minimum As Double)
        Dim lastItem, itemIndex As Integer
        ' Starting at 1 means the result is 1 when lastIndex is below 2 or when every value is at
        ' least 1.
        minimum = 1
        lastItem = lastIndex
        For itemIndex = 2 To lastItem
            If values(itemIndex) < minimum Then minimum = values(itemIndex)
        Next itemIndex
    End Sub

    ''' <summary>
    ''' Advances iteration and computes the next whole-number candidate from the last and current
    ''' values. lastValue is ByRef, so a reset here reaches the caller.
    ''' </summary>
    Private Sub NextSearchValue(ByRef iteration As Integer, ByRef lastValue As Double, ByRef currentValue As Double, ByRef nextValue As Double)
        Dim count As Integer
        Dim stepSize As Double
        iteration = iteration + 1
        count = iteration
        ' The first call ignores its inputs and returns a fixed starting value.
        If count = 1 Then
            nextValue = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        stepSize = currentValue - lastValue
        ' When the candidates are one unit apart or less, the lower end moves up to the current
        ' value and the step is replaced by a constant.
        If stepSize <= 1 Then
            lastValue = currentValue
            stepSize = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Larger steps use larger multipliers, checked from the highest threshold down. Fix
        ' truncates toward zero, so 12.9 becomes 12 and -2.7 becomes -2.
        If stepSize > ConstantTable2.ConstantKeyValue(42) Then
            nextValue = Fix(lastValue + stepSize * ConstantTable2.ConstantKeyValue(43))
            Exit Sub
        ElseIf stepSize > ConstantTable2.ConstantKeyValue(44) Then
            nextValue = Fix(lastValue + stepSize * ConstantTable2.ConstantKeyValue(45))
            Exit Sub
        ElseIf stepSize > ConstantTable2.ConstantKeyValue(46) Then
            nextValue = Fix(lastValue + stepSize * ConstantTable2.ConstantKeyValue(47))
            Exit Sub
        End If
        ' Below every threshold, the sum of the two values divided by a constant is used, again
        ' truncated.
        nextValue = Fix((lastValue + currentValue) / ConstantTable2.ConstantKeyValue(8))
    End Sub
End Module
