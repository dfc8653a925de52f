''' <summary>
''' Computes approximate power for comparing treatment groups with the group at index
''' ConstantHashValue(1), using optionally Bonferroni-adjusted normal critical values and boundary
''' rates from TrialPowerCalculator, and adds two small search helpers. ANOPMeans fills a detail
''' record gc from one column of a value grid, including the per-set rates in PSet. PowerAllGroups
''' and ANOPMeans2 expand those per-set data into per-group arrays (P, SetLab, Gcnt) and write
''' powers into PowerCalc: the first for every later group, the second for one group. gc and the
''' options record cProp are shared ByRef state that these routines both read and overwrite. Minimum
''' and paSample work on plain numbers and touch neither record.
''' </summary>
Module PowerUtilities

#Region "Multiple Comparison Test"

    ''' <summary>
    ''' Reads one scenario from column N3 of j into GC, taking each field from a fixed row chosen
    ''' through ConstantTable2. GC.MaxSets must already be set, because the PSet copy loop runs up
    ''' to it.
    ''' </summary>
    Private Sub ANOPMeans(ByRef N1 As Integer, ByRef IG As Integer, ByRef N3 As Integer, ByRef alpha As Double, ByRef POwer As Double, ByRef GC As PowerTypes.MCcntlPropDetailType, ByRef j As Double(,))
        Dim maxSets As Integer
        Dim setNo As Integer

        ' These four ByRef outputs are overwritten before j is read, so callers get back table
        ' defaults, not the values they passed in.
        N1 = ConstantTable2.ConstantHashValue(0)
        IG = ConstantTable2.ConstantHashValue(0)
        alpha = ConstantTable2.ConstantKeyValue(9)
        POwer = ConstantTable2.ConstantKeyValue(9)

        GC.N = j(ConstantTable2.ConstantHashValue(12), N3)
        GC.Alpha = j(ConstantTable2.ConstantHashValue(2), N3)
        GC.Power = j(ConstantTable2.ConstantHashValue(1), N3)
        GC.DU = j(ConstantTable2.ConstantHashValue(26), N3)
        GC.DL = j(ConstantTable2.ConstantHashValue(102), N3)
        GC.NBase = j(ConstantTable2.ConstantHashValue(7), N3)

        maxSets = GC.MaxSets
        ' PSet is recreated, not preserved, so earlier rates are lost; each row from the start
        ' index through MaxSets is copied into the PSet slot with the same number.
        ReDim GC.PSet(GC.MaxSets + ConstantTable2.ConstantHashValue(1) - 1)
        For setNo = ConstantTable2.ConstantHashValue(15) To maxSets Step ConstantTable2.ConstantHashValue(1)
            GC.PSet(setNo) = j(setNo, N3)
        Next setNo
    End Sub

    ''' <summary>
    ''' Fills per-group arrays in gc from its per-set data, then computes for each group after the
    ''' first the approximate power of comparing it with the first. Results land in gc.PowerCalc
    ''' and, for groups on the approximate path, in cProp.T(cProp.WhichTest).
    ''' </summary>
    Private Sub PowerAllGroups(ByRef cProp As PowerTypes.MCcntlPropType, ByRef gc As PowerTypes.MCcntlPropDetailType)
        Dim groupIndex As Integer
        Dim setIndex As Integer
        Dim maxSets As Integer
        Dim setNo As Integer
        Dim seUpper As Double
        Dim seLower As Double
        Dim seNullUpper As Double
        Dim seNullLower As Double
        Dim diffUpper As Double
        Dim p2Upper As Double
        Dim p1Upper As Double
        Dim p2Lower As Double
        Dim p1Lower As Double

        Dim count As Integer = ConstantTable2.ConstantHashValue(15)
        ' gc.Ni must be filled by ComputeNiDistribution before the loop below, which rebuilds gc.N
        ' as the sum of Ni over all NumGroups groups, starting from ConstantKeyValue(5).
        ButtonSetLoader.ComputeNiDistribution(count, gc)
        gc.N = ConstantTable2.ConstantKeyValue(5)
        count = gc.NumGroups
        For k As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            gc.N += gc.Ni(k)
        Next k

        ' labels is read below at setIndex + ConstantHashValue(1); the slots are chosen through
        ' ConstantTable2, so editing the table changes which text each set receives.
        Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(259897)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(259993)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(259995)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(258081)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(258083)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(258172)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(258174)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(258160)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(258162)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(258164)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(258121)

        groupIndex = ConstantTable2.ConstantHashValue(0)
        setIndex = -1
        maxSets = gc.MaxSets
        ' These arrays are recreated with bounds taken from NumGroups, so every group the set
        ' expansion below produces must fit inside them.
        ReDim gc.Gcnt(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim gc.SetLab(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim gc.P(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' Each member of a set gets the set's rate from PSet, its label and its group count, so a
        ' set with several groups fills consecutive slots with identical rates whose labels differ
        ' only by the appended member number. MultipleTreatmentSets is only incremented here,
        ' never reset, so it also carries whatever count it held before the call.
        For setNo = ConstantTable2.ConstantHashValue(15) To maxSets Step ConstantTable2.ConstantHashValue(1)
            setIndex += ConstantTable2.ConstantHashValue(1)
            If gc.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                gc.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For member As Integer = ConstantTable2.ConstantHashValue(1) To gc.NGroups(setNo) Step ConstantTable2.ConstantHashValue(1)
                groupIndex += ConstantTable2.ConstantHashValue(1)
                gc.P(groupIndex) = gc.PSet(setNo)
                ' A label slot never assigned above is Nothing, and appending the member number to
                ' it yields just the number.
                gc.SetLab(groupIndex) = labels(setIndex + ConstantTable2.ConstantHashValue(1))
                If gc.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                    gc.SetLab(groupIndex) &= member.ToString()
                End If
                gc.Gcnt(groupIndex) = gc.NGroups(setNo)
            Next member
        Next setNo

        ' PowerCalc is recreated with the same bounds as P, so any slot the loop below never
        ' writes, such as the first group's, keeps the Double default of 0.
        ReDim gc.PowerCalc(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        ' Option 0 keeps the nominal alpha, option 1 divides it by NumGroups less
        ' ConstantHashValue(1), and option 2 divides it by a user value; for example, Alpha 0.05
        ' with BonferroniValue 5 gives 0.01. Any other option leaves AdjAlpha as it was.
        Select Case cProp.BonferroniOption
            Case 0
                cProp.AdjAlpha = gc.Alpha
            Case 1
                cProp.AdjAlpha = gc.Alpha / (gc.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                cProp.AdjAlpha = gc.Alpha / cProp.BonferroniValue
        End Select
        gc.AdjAlpha = cProp.AdjAlpha
        ApproximationMath.StandardNormalQuantile(cProp.AdjAlpha)

        ' Each pass compares group trt with the group at index ConstantHashValue(1), using that
        ' group's rate and size as the reference pair.
        For trt As Integer = ConstantTable2.ConstantHashValue(2) To gc.NumGroups Step ConstantTable2.ConstantHashValue(1)
            Dim pControl As Double = gc.P(ConstantTable2.ConstantHashValue(1))
            Dim pTreat As Double = gc.P(trt)
            Dim du As Double = gc.DU
            Dim dl As Double = gc.DL
            Dim nControl As Double = gc.Ni(ConstantTable2.ConstantHashValue(1))
            Dim nTreat As Double = gc.Ni(trt)
            Dim correction As Double = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
            Dim oneMinusAlpha As Double = ConstantTable2.ConstantKeyValue(0) - cProp.AdjAlpha
            Dim zUpper As Double = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
            Dim zLower As Double = ApproximationMath.StandardNormalQuantile(cProp.AdjAlpha)
            correction = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
            ' Forcing opposite signs keeps the upper critical value at or above zero and the lower
            ' one at or below zero, whatever sign StandardNormalQuantile returns.
            zUpper = Math.Abs(zUpper)
            zLower = -Math.Abs(zLower)

            ' CInt of a True comparison is -1, and the bitwise Or merges it with ForceApprox and
            ' CalcApproxPower; the merged value is then compared with ConstantHashValue(0) to
            ' decide whether the normal approximation is computed.
            If (CInt(cProp.MaxNExactPower < nTreat Or cProp.MaxNExactPower < nControl) Or cProp.ForceApprox Or cProp.CalcApproxPower) <> ConstantTable2.ConstantHashValue(0) Then
                ' ApproxUsedForExact is set only when a group size exceeded MaxNExactPower while
                ' CalcApproxPower equals ConstantHashValue(0).
                If cProp.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (cProp.MaxNExactPower < nTreat Or cProp.MaxNExactPower < nControl) Then
                    cProp.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
                End If

                Dim rootOption As Integer = ConstantTable2.ConstantHashValue(2)
                ' SolveBoundaryRoots returns the treatment and control rates on the DU boundary
                ' through its last two arguments. The difference terms below divide by each of
                ' these rates times its complement with ConstantKeyValue(0), so a root at either
                ' end of that product makes diffUpper infinite or NaN.
                TrialPowerCalculator.SolveBoundaryRoots(rootOption, nTreat, nControl, pTreat, pControl, du, p2Upper, p1Upper)
                seUpper = TrialPowerCalculator.ComputeRelativeStdError(p2Upper, p1Upper, nTreat, nControl)
                diffUpper = (pTreat - p2Upper) / (p2Upper * (ConstantTable2.ConstantKeyValue(0) - p2Upper)) - (pControl - p1Upper) / (p1Upper * (ConstantTable2.ConstantKeyValue(0) - p1Upper))

                rootOption = ConstantTable2.ConstantHashValue(2)
                TrialPowerCalculator.SolveBoundaryRoots(rootOption, nTreat, nControl, pTreat, pControl, dl, p2Lower, p1Lower)
                seLower = TrialPowerCalculator.ComputeRelativeStdError(p2Lower, p1Lower, nTreat, nControl)

                ' Both null standard errors use the observed rates pTreat and pControl, so they
                ' are equal; one serves as the denominator for zU and the other for zL.
                seNullUpper = TrialPowerCalculator.ComputeRelativeStdError(pTreat, pControl, nTreat, nControl)
                seNullLower = TrialPowerCalculator.ComputeRelativeStdError(pTreat, pControl, nTreat, nControl)

                Dim diffLower As Double = (pTreat - p2Lower) / (p2Lower * (ConstantTable2.ConstantKeyValue(0) - p2Lower)) - (pControl - p1Lower) / (p1Lower * (ConstantTable2.ConstantKeyValue(0) - p1Lower))
                Dim offset As Double = ConstantTable2.ConstantKeyValue(5)
                ' For the test selected by ConstantHashValue(8), both boundary errors are scaled
                ' by the square root of total size over total size less ConstantKeyValue(0);
                ' Math.Abs keeps the root defined when that difference is negative.
                If cProp.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                    seUpper *= Math.Sqrt(Math.Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
                    seLower *= Math.Sqrt(Math.Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
                End If
                ' Each boundary difference is shifted by offset times the reciprocal-size
                ' correction and by its critical value times its standard error, and then
                ' standardized. Power is the normal probability between the two results: CDF at zL
                ' minus CDF at zU.
                Dim zU As Double = (diffUpper + offset * correction + zUpper * seUpper) / seNullUpper
                Dim zL As Double = (diffLower - offset * correction + zLower * seLower) / seNullLower
                Dim power As Double = ApproximationMath.StandardNormalCdf(zL) - ApproximationMath.StandardNormalCdf(zU)
                ' Clamping keeps power between ConstantKeyValue(5) and ConstantKeyValue(0) even
                ' when zU exceeds zL and the CDF difference turns negative; beta is derived after
                ' clamping.
                If power < ConstantTable2.ConstantKeyValue(5) Then
                    power = ConstantTable2.ConstantKeyValue(5)
                End If
                If power > ConstantTable2.ConstantKeyValue(0) Then
                    power = ConstantTable2.ConstantKeyValue(0)
                End If
                Dim beta As Double = ConstantTable2.ConstantKeyValue(0) - power
                cProp.T(cProp.WhichTest).PowerTrial = power
                cProp.T(cProp.WhichTest).BetaTrial = beta
                ' These T fields are overwritten for every approximated group, so after the loop
                ' they describe only the last one.
                cProp.T(cProp.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                gc.PowerCalc(trt) = cProp.T(cProp.WhichTest).PowerTrial
            Else
                ' Groups that skip the approximate path get the table default ConstantKeyValue(9)
                ' instead of a computed power.
                gc.PowerCalc(trt) = ConstantTable2.ConstantKeyValue(9)
            End If
        Next trt
    End Sub

    ''' <summary>
    ''' Computes the approximate power for the single group n3 against the group at index
    ''' ConstantHashValue(1), repeating the set expansion and alpha steps of PowerAllGroups. It
    ''' neither fills Ni nor recreates PowerCalc, so both must already be filled and sized, with n3
    ''' inside their bounds.
    ''' </summary>
    Private Sub ANOPMeans2(ByRef n3 As Integer, ByRef cProp As PowerTypes.MCcntlPropType, ByRef gc As PowerTypes.MCcntlPropDetailType)
        'Trial number of treatments
        Dim groupIndex As Integer
        Dim setIndex As Integer
        Dim maxSets As Integer
        Dim seNullUpper As Double
        Dim seNullLower As Double
        Dim diffUpper As Double
        Dim seUpper As Double
        Dim seLower As Double
        Dim p2Upper As Double
        Dim p1Upper As Double
        Dim p2Lower As Double
        Dim p1Lower As Double
        Dim powerValue As Double

        ' Unlike PowerAllGroups, N here covers only the two compared groups.
        gc.N = gc.Ni(ConstantTable2.ConstantHashValue(1)) + gc.Ni(n3)

        Dim labels(ConstantTable2.ConstantHashValue(31) - 1) As String
        labels(ConstantTable2.ConstantHashValue(0)) = ""
        labels(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(258561)
        labels(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(258683)
        labels(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(258685)
        labels(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(258687)
        labels(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(258673)
        labels(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(258800)
        labels(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(249663)
        labels(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(249649)
        labels(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(249686)
        labels(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(249672)
        labels(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(247825)

        setIndex = -1
        maxSets = gc.MaxSets
        groupIndex = ConstantTable2.ConstantHashValue(0)
        ReDim gc.SetLab(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim gc.Gcnt(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim gc.P(gc.NumGroups + ConstantTable2.ConstantHashValue(1) - 1)

        For setNo As Integer = ConstantTable2.ConstantHashValue(15) To maxSets Step ConstantTable2.ConstantHashValue(1)
            setIndex += ConstantTable2.ConstantHashValue(1)
            If gc.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                gc.MultipleTreatmentSets += ConstantTable2.ConstantHashValue(1)
            End If
            For member As Integer = ConstantTable2.ConstantHashValue(1) To gc.NGroups(setNo) Step ConstantTable2.ConstantHashValue(1)
                groupIndex += ConstantTable2.ConstantHashValue(1)
                gc.P(groupIndex) = gc.PSet(setNo)
                gc.SetLab(groupIndex) = labels(setIndex + ConstantTable2.ConstantHashValue(1))
                If gc.NGroups(setNo) > ConstantTable2.ConstantHashValue(1) Then
                    gc.SetLab(groupIndex) &= member.ToString()
                End If
                gc.Gcnt(groupIndex) = gc.NGroups(setNo)
            Next member
        Next setNo

        Select Case cProp.BonferroniOption
            Case 0
                cProp.AdjAlpha = gc.Alpha
            Case 1
                cProp.AdjAlpha = gc.Alpha / (gc.NumGroups - ConstantTable2.ConstantHashValue(1))
            Case 2
                cProp.AdjAlpha = gc.Alpha / cProp.BonferroniValue
        End Select
        gc.AdjAlpha = cProp.AdjAlpha

        ' Critical values are computed once, since only one comparison is made; their signs are
        ' forced in the same way as in PowerAllGroups.
        Dim oneMinusAlpha As Double = ConstantTable2.ConstantKeyValue(0) - gc.AdjAlpha
        Dim zUpper As Double = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
        Dim zLower As Double = ApproximationMath.StandardNormalQuantile(gc.AdjAlpha)
        zUpper = Math.Abs(zUpper)
        zLower = -Math.Abs(zLower)
        Dim pControl As Double = gc.P(ConstantTable2.ConstantHashValue(1))
        Dim pTreat As Double = gc.P(n3)
        Dim dl As Double = gc.DL
        Dim du As Double = gc.DU
        Dim nControl As Double = gc.Ni(ConstantTable2.ConstantHashValue(1))
        Dim nTreat As Double = gc.Ni(n3)
        Dim correction As Double = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
        ' powerValue starts at ConstantKeyValue(9), the same default stored when the approximate
        ' path is not taken.
        powerValue = ConstantTable2.ConstantKeyValue(9)

        If (CInt(cProp.MaxNExactPower < nTreat Or cProp.MaxNExactPower < nControl) Or cProp.ForceApprox Or cProp.CalcApproxPower) <> ConstantTable2.ConstantHashValue(0) Then
            If cProp.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And (cProp.MaxNExactPower < nTreat Or cProp.MaxNExactPower < nControl) Then
                cProp.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If

            Dim rootOption As Integer = ConstantTable2.ConstantHashValue(2)
            TrialPowerCalculator.SolveBoundaryRoots(rootOption, nTreat, nControl, pTreat, pControl, du, p2Upper, p1Upper)
            seUpper = TrialPowerCalculator.ComputeRelativeStdError(p2Upper, p1Upper, nTreat, nControl)
            diffUpper = (pTreat - p2Upper) / (p2Upper * (ConstantTable2.ConstantKeyValue(0) - p2Upper)) - (pControl - p1Upper) / (p1Upper * (ConstantTable2.ConstantKeyValue(0) - p1Upper))

            rootOption = ConstantTable2.ConstantHashValue(2)
            TrialPowerCalculator.SolveBoundaryRoots(rootOption, nTreat, nControl, pTreat, pControl, dl, p2Lower, p1Lower)
            seLower = TrialPowerCalculator.ComputeRelativeStdError(p2Lower, p1Lower, nTreat, nControl)

            seNullLower = TrialPowerCalculator.ComputeRelativeStdError(pTreat, pControl, nTreat, nControl)
            seNullUpper = TrialPowerCalculator.ComputeRelativeStdError(pTreat, pControl, nTreat, nControl)

            Dim diffLower As Double = (pTreat - p2Lower) / (p2Lower * (ConstantTable2.ConstantKeyValue(0) - p2Lower)) - (pControl - p1Lower) / (p1Lower * (ConstantTable2.ConstantKeyValue(0) - p1Lower))
            Dim offset As Double = ConstantTable2.ConstantKeyValue(5)
            If cProp.WhichTest = ConstantTable2.ConstantHashValue(8) Then
                seUpper *= Math.Sqrt(Math.Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
                seLower *= Math.Sqrt(Math.Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
            End If
            Dim zU As Double = (diffUpper + offset * correction + zUpper * seUpper) / seNullUpper
            Dim zL As Double = (diffLower - offset * correction + zLower * seLower) / seNullLower
            ' Unlike PowerAllGroups, this result is stored without clamping and cProp.T is not
            ' updated; the Return skips the default assignment below.
            powerValue = ApproximationMath.StandardNormalCdf(zL) - ApproximationMath.StandardNormalCdf(zU)
            gc.PowerCalc(n3) = powerValue
            Return
        End If

        powerValue = ConstantTable2.ConstantKeyValue(9)
        gc.PowerCalc(n3) = powerValue
    End Sub

#End Region

#Region "Search helpers"

    ''' <summary>
    ''' Scans values from index ConstantHashValue(2) through count and keeps in minValue the
    ''' smallest entry below the start value ConstantKeyValue(0). Entries at or above that value are
    ''' ignored, so the result never exceeds it. If count is below the start index, the loop does
    ''' not run and the start value is returned. Neither values nor count is changed.
    ''' </summary>
    Private Sub Minimum(ByRef values As Double(), ByRef count As Integer, ByRef minValue As Double)
        Dim lastIndex As Integer

        minValue = ConstantTable2.ConstantKeyValue(0)
        lastIndex = count
        For index As Integer = ConstantTable2.ConstantHashValue(2) To lastIndex Step ConstantTable2.ConstantHashValue(1)
            If values(index) < minValue Then
                minValue = values(index)
            End If
        Next index
    End Sub

    ''' <summary>
    ''' Proposes the next trial size for a search between lowerN and upperN and advances the
    ''' caller's iteration counter on every call. The first call returns the fixed start value
    ''' ConstantKeyValue(19) and ignores the bounds. Later calls step from lowerN by a fraction of
    ''' the gap, chosen by the first ConstantTable2 threshold the gap exceeds.
    ''' </summary>
    Private Sub paSample(ByRef iteration As Integer, ByRef lowerN As Double, ByRef upperN As Double, ByRef nextN As Double)
        Dim current As Integer
        Dim gap As Double

        iteration += ConstantTable2.ConstantHashValue(1)
        current = iteration
        If current = ConstantTable2.ConstantHashValue(1) Then
            nextN = ConstantTable2.ConstantKeyValue(19)
            Return
        End If

        gap = upperN - lowerN
        ' A gap at or below ConstantKeyValue(0) moves the caller's lowerN up to upperN and
        ' replaces the gap with ConstantKeyValue(5) before the threshold tests.
        If gap <= ConstantTable2.ConstantKeyValue(0) Then
            lowerN = upperN
            gap = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The thresholds are tested in order, so the first one the gap exceeds decides the step
        ' fraction; Fix truncates toward zero, so a step that ends at 37.9 gives 37.
        If gap > ConstantTable2.ConstantKeyValue(42) Then
            nextN = Fix(lowerN + gap * ConstantTable2.ConstantKeyValue(43))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(44) Then
            nextN = Fix(lowerN + gap * ConstantTable2.ConstantKeyValue(45))
            Return
        End If
        If gap > ConstantTable2.ConstantKeyValue(46) Then
            nextN = Fix(lowerN + gap * ConstantTable2.ConstantKeyValue(47))
            Return
        End If
        ' When no threshold is exceeded, the sum of the two bounds is divided by
        ' ConstantKeyValue(8) and truncated, using upperN directly rather than lowerN plus a
        ' fraction of the gap.
        nextN = Fix((lowerN + upperN) / ConstantTable2.ConstantKeyValue(8))
    End Sub

#End Region

End Module
