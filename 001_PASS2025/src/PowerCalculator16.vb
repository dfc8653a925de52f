' Two modules of statistical power routines. The first reads one column of a parameter matrix into
' a proportion-comparison detail record. It then expands the record's treatment sets into numbered
' groups and compares each group, or one chosen group, with group 1 as control. It uses a t
' statistic against a non-inferiority margin, and helpers track a minimum and step a numeric
' search between bounds. The second module reads Cox regression settings from a matrix column and
' gets power from a normal approximation on Fisher z-transformed deviations.
Option Strict Off
Option Explicit On

Module PowerCalculator16

    ''' <summary>
    ''' Reads matrix column `column` into `detail` by fixed row numbers: power from row 1, alpha
    ''' from row 2, NBase from 7, N from 12, SD from 26, NIM from 68. beta, lowerLimit, setCount and
    ''' status are only reset to zero. The matrix must therefore have at least 68 rows and at least
    ''' MaxSets rows.
    ''' </summary>
    Private Sub LoadDetailFromMatrix(ByRef status As Integer, ByRef setCount As Integer, ByRef column As Integer, ByRef beta As Double, ByRef lowerLimit As Double, ByRef detail As PowerTypes.MCcntlPropDetailType, ByRef values As Double(,))
        Dim lastSet As Integer
        Dim setIndex As Integer
        status = 0
        detail.Power = values(1, column)
        beta = 0.0#
        setIndex = 15
        lastSet = detail.MaxSets
        lowerLimit = 0.0#
        ' ReDim discards any earlier PSet contents, so set proportions always come fresh from this
        ' column.
        ReDim detail.PSet(detail.MaxSets)
        detail.Alpha = values(2, column)
        detail.NBase = values(7, column)
        detail.N = values(12, column)
        setCount = 0
        ' PSet is indexed by matrix row, so set values live at PSet(15) through PSet(MaxSets) and
        ' slots below 15 stay 0.
        Do While setIndex <= lastSet
            detail.PSet(setIndex) = values(setIndex, column)
            setIndex = setIndex + 1
        Loop
        detail.SD = values(26, column)
        detail.NIM = values(68, column)
    End Sub

    ''' <summary>
    ''' Computes power for every group against group 1 and stores it in
    ''' detail.PowerCalc(2..NumGroups). The adjusted alpha is written to both `settings` and
    ''' `detail`. Power is only computed when ForceApprox or CalcApproxPower is set; otherwise each
    ''' group gets 0.
    ''' </summary>
    Private Sub CalculateGroupPowers(ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim groupIndex As Integer
        Dim labelIndex As Integer
        Dim alphaLevel As Double
        Dim lastSet As Integer
        Dim setIndex As Integer
        Dim member As Integer
        Dim groupNumber As Integer
        Dim k As Integer
        Dim labels() As String
        Dim controlProportion As Double
        Dim groupProportion As Double
        Dim margin As Double
        Dim controlSize As Double
        Dim groupSize As Double
        Dim degreesOfFreedom As Double
        Dim standardError As Double
        Dim effect As Double
        Dim criticalValue As Double

        ButtonSetLoader.ComputeNiDistribution(15, detail)
        ' N is rebuilt as the sum of Ni(1..NumGroups) after the distribution call, so any N loaded
        ' from the matrix is overwritten.
        detail.N = 0.0#
        For k = 1 To detail.NumGroups
            detail.N = detail.N + detail.Ni(k)
        Next
        ReDim labels(30)
        labels(0) = ""
        labels(1) = StringTable.GetString(3464859)
        labels(2) = StringTable.GetString(3464852)
        labels(12) = StringTable.GetString(3464949)
        labels(7) = StringTable.GetString(3464951)
        labels(15) = StringTable.GetString(3464937)
        labels(8) = StringTable.GetString(3464939)
        labels(6) = StringTable.GetString(3464941)
        labels(24) = StringTable.GetString(3464943)
        labels(25) = StringTable.GetString(3464929)
        labels(4) = StringTable.GetString(3464931)
        labels(3) = StringTable.GetString(3464922)

        ReDim detail.SetLab(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.P(detail.NumGroups)
        ' Expands each set into NGroups(set) consecutive groups sharing that set's proportion.
        ' Example: NGroups(15)=1 and NGroups(16)=2 give group 1 labelled labels(1), then groups 2
        ' and 3 labelled labels(2)&"1" and labels(2)&"2". The NGroups values from 15 to MaxSets
        ' must not add up to more than NumGroups, or P(groupIndex) goes out of range.
        labelIndex = -1
        groupIndex = 0
        setIndex = 15
        lastSet = detail.MaxSets
        Do While setIndex <= lastSet
            labelIndex = labelIndex + 1
            If detail.NGroups(setIndex) > 1 Then
                detail.MultipleTreatmentSets = detail.MultipleTreatmentSets + 1
            End If
            For member = 1 To detail.NGroups(setIndex)
                groupIndex = groupIndex + 1
                detail.P(groupIndex) = detail.PSet(setIndex)
                ' Only some label slots are assigned; a set whose labelIndex+1 falls on an
                ' unassigned slot gets a Nothing label.
                detail.SetLab(groupIndex) = labels(labelIndex + 1)
                If detail.NGroups(setIndex) > 1 Then
                    detail.SetLab(groupIndex) = detail.SetLab(groupIndex) & member.ToString()
                End If
                detail.Gcnt(groupIndex) = detail.NGroups(setIndex)
            Next
            setIndex = setIndex + 1
        Loop

        ' PowerCalc(1) is never written below, so the control group's entry stays 0.
        ReDim detail.PowerCalc(detail.NumGroups)

        ' Example: Alpha 0.05 with 5 groups under option 1 gives AdjAlpha 0.05/4 = 0.0125. Option
        ' 2 divides by the user-supplied BonferroniValue instead. Any other option leaves AdjAlpha
        ' unchanged.
        Select Case settings.BonferroniOption
            Case 0
                settings.AdjAlpha = detail.Alpha
            Case 1
                settings.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case 2
                settings.AdjAlpha = detail.Alpha / settings.BonferroniValue
        End Select
        detail.AdjAlpha = settings.AdjAlpha

        ' AltHypo 1 takes the lower-tail quantile and AltHypo 2 the upper-tail one. AltHypo 3
        ' splits alpha over detail.Sides.
        Select Case settings.AltHypo
            Case 1
                alphaLevel = detail.AdjAlpha
            Case 2
                alphaLevel = 1.0# - detail.AdjAlpha
            Case 3
                alphaLevel = detail.AdjAlpha / detail.Sides
        End Select

        ' Group 1 is always the control, so each later group is tested with group 1's proportion
        ' and size.
        For groupNumber = 2 To detail.NumGroups
            controlProportion = detail.P(1)
            groupProportion = detail.P(groupNumber)
            margin = detail.NIM
            controlSize = detail.Ni(1)
            groupSize = detail.Ni(groupNumber)
            degreesOfFreedom = controlSize + groupSize - 2.0#
            ' Pooled standard error of the difference. Example: SD 0.5 with 100 per group gives
            ' 0.5*sqrt(0.02) ≈ 0.0707.
            standardError = detail.SD * Math.Sqrt(1.0# / groupSize + 1.0# / controlSize)
            ' Distance of the treatment proportion from control plus margin, in standard-error
            ' units. Example: P 0.6 vs 0.5 with NIM 0.05 gives 0.05/0.0707 ≈ 0.707, with 198
            ' degrees of freedom.
            effect = (groupProportion - (controlProportion + margin)) / standardError
            criticalValue = ApproximationMath.StudentTQuantile(alphaLevel, degreesOfFreedom)
            If settings.ForceApprox Or settings.CalcApproxPower Then
                settings.ApproxUsedForExact = 1
                Select Case settings.AltHypo
                    Case 1
                        ' The first argument reduces algebraically to criticalValue, since the
                        ' subtracted difference over standardError equals effect and effect is
                        ' added back. Power is thus the noncentral t CDF at the critical value.
                        settings.T(0).PowerTrial = ApproximationMath.NoncentralTCdf((criticalValue * standardError - (groupProportion - (controlProportion + margin))) / standardError + effect, degreesOfFreedom, effect)
                        settings.T(0).BetaTrial = 1.0# - settings.T(0).PowerTrial
                    Case 2
                        ' Under the upper-tail hypothesis the CDF at the critical value is the
                        ' miss probability, so power is its complement.
                        settings.T(0).BetaTrial = ApproximationMath.NoncentralTCdf((criticalValue * standardError - (groupProportion - (controlProportion + margin))) / standardError + effect, degreesOfFreedom, effect)
                        settings.T(0).PowerTrial = 1.0# - settings.T(0).BetaTrial
                End Select
                settings.T(0).ActAlpha = 0.0#
                detail.PowerCalc(groupNumber) = settings.T(0).PowerTrial
            Else
                settings.T(0).PowerTrial = 0.0#
                settings.T(0).BetaTrial = 0.0#
                settings.T(0).ActAlpha = 0.0#
                detail.PowerCalc(groupNumber) = settings.T(0).PowerTrial
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same calculation as CalculateGroupPowers, but for the single group groupNumber against group
    ''' 1, with N reset to just that pair's size. It rebuilds labels, P and Gcnt but reads Ni and
    ''' writes PowerCalc without resizing them. Both arrays must therefore already reach
    ''' groupNumber.
    ''' </summary>
    Private Sub CalculatePairPower(ByRef groupNumber As Integer, ByRef settings As PowerTypes.MCcntlPropType, ByRef detail As PowerTypes.MCcntlPropDetailType)
        Dim labels() As String
        Dim groupIndex As Integer
        Dim labelIndex As Integer
        Dim alphaLevel As Double
        Dim groupProportion As Double
        Dim controlSize As Double
        Dim groupSize As Double
        Dim degreesOfFreedom As Double
        Dim margin As Double
        Dim criticalValue As Double
        Dim standardError As Double
        Dim effect As Double
        Dim setIndex As Integer
        Dim lastSet As Integer
        Dim member As Integer
        Dim zValue As Double
        Dim controlProportion As Double

        detail.N = detail.Ni(1) + detail.Ni(groupNumber)
        ReDim labels(30)
        labels(0) = ""
        labels(1) = StringTable.GetString(3464897)
        labels(2) = StringTable.GetString(3464902)
        labels(12) = StringTable.GetString(3465002)
        labels(7) = StringTable.GetString(3464997)
        labels(15) = StringTable.GetString(3464999)
        labels(8) = StringTable.GetString(3465056)
        labels(6) = StringTable.GetString(3465051)
        labels(24) = StringTable.GetString(3465053)
        labels(25) = StringTable.GetString(3465035)
        labels(4) = StringTable.GetString(3465037)
        labels(3) = StringTable.GetString(3465039)

        ReDim detail.SetLab(detail.NumGroups)
        ReDim detail.Gcnt(detail.NumGroups)
        ReDim detail.P(detail.NumGroups)
        labelIndex = -1
        groupIndex = 0
        setIndex = 15
        lastSet = detail.MaxSets
        Do While setIndex <= lastSet
            labelIndex = labelIndex + 1
            If detail.NGroups(setIndex) > 1 Then
                detail.MultipleTreatmentSets = detail.MultipleTreatmentSets + 1
            End If
            For member = 1 To detail.NGroups(setIndex)
                groupIndex = groupIndex + 1
                detail.P(groupIndex) = detail.PSet(setIndex)
                detail.SetLab(groupIndex) = labels(labelIndex + 1)
                If detail.NGroups(setIndex) > 1 Then
                    detail.SetLab(groupIndex) = detail.SetLab(groupIndex) & member.ToString()
                End If
                detail.Gcnt(groupIndex) = detail.NGroups(setIndex)
            Next
            setIndex = setIndex + 1
        Loop

        Select Case settings.BonferroniOption
            Case 0
                settings.AdjAlpha = detail.Alpha
            Case 1
                settings.AdjAlpha = detail.Alpha / (detail.NumGroups - 1)
            Case 2
                settings.AdjAlpha = detail.Alpha / settings.BonferroniValue
        End Select
        detail.AdjAlpha = settings.AdjAlpha
        ' zValue is a normal two-sided quantile kept only in this local; the power below uses the
        ' t quantile.
        zValue = ApproximationMath.StandardNormalQuantile(settings.AdjAlpha / detail.Sides)

        Select Case settings.AltHypo
            Case 1
                alphaLevel = detail.AdjAlpha
            Case 2
                alphaLevel = 1.0# - detail.AdjAlpha
            Case 3
                alphaLevel = detail.AdjAlpha / detail.Sides
        End Select

        controlProportion = detail.P(1)
        controlSize = detail.Ni(1)
        groupSize = detail.Ni(groupNumber)
        groupProportion = detail.P(groupNumber)
        margin = detail.NIM
        degreesOfFreedom = controlSize + groupSize - 2.0#
        standardError = detail.SD * Math.Sqrt(1.0# / groupSize + 1.0# / controlSize)
        effect = (groupProportion - (controlProportion + margin)) / standardError
        criticalValue = ApproximationMath.StudentTQuantile(alphaLevel, degreesOfFreedom)
        ' Exit Sub keeps the zero-power fallback below from overwriting the computed power.
        If settings.ForceApprox Or settings.CalcApproxPower Then
            settings.ApproxUsedForExact = 1
            Select Case settings.AltHypo
                Case 1
                    settings.T(0).PowerTrial = ApproximationMath.NoncentralTCdf((criticalValue * standardError - (groupProportion - (controlProportion + margin))) / standardError + effect, degreesOfFreedom, effect)
                    settings.T(0).BetaTrial = 1.0# - settings.T(0).PowerTrial
                Case 2
                    settings.T(0).BetaTrial = ApproximationMath.NoncentralTCdf((criticalValue * standardError - (groupProportion - (controlProportion + margin))) / standardError + effect, degreesOfFreedom, effect)
                    settings.T(0).PowerTrial = 1.0# - settings.T(0).BetaTrial
            End Select
            settings.T(0).ActAlpha = 0.0#
            detail.PowerCalc(groupNumber) = settings.T(0).PowerTrial
            Exit Sub
        End If
        settings.T(0).PowerTrial = 0.0#
        settings.T(0).BetaTrial = 0.0#
        settings.T(0).ActAlpha = 0.0#
        detail.PowerCalc(groupNumber) = settings.T(0).PowerTrial
    End Sub

    ''' <summary>
    ''' Scans values(2..lastIndex) for the smallest entry, starting from 1.0. The result is
    ''' therefore never above 1.0, and it stays exactly 1.0 when lastIndex &lt; 2 or all entries are
    ''' larger. Index 1 is never examined.
    ''' </summary>
    Private Sub FindMinimumValue(ByRef values As Double(), ByRef lastIndex As Integer, ByRef minimum As Double)
        Dim index As Integer
        minimum = 1.0#
        For index = 2 To lastIndex
            If values(index) < minimum Then
                minimum = values(index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Advances a search step and picks the next value to try between lower and upper. The step is
    ''' a fraction of the gap while the gap is wide, and the truncated midpoint once it is narrow.
    ''' lower may be changed through ByRef.
    ''' </summary>
    Private Sub NextSearchValue(ByRef iteration As Integer, ByRef lower As Double, ByRef upper As Double, ByRef nextValue As Double)
        Dim span As Double
        iteration = iteration + 1
        ' The first call, where iteration becomes 1, always returns the configured starting value
        ' regardless of the bounds.
        nextValue = ConstantTable2.ConstantKeyValue(19)
        Select Case iteration
            Case 1
                Exit Sub
        End Select
        span = upper - lower
        ' A gap of 1 or less closes the search: lower jumps to upper, so the midpoint branch
        ' yields Fix(upper). Example: lower 10, upper 11 gives 11.
        If span <= 1.0# Then
            lower = upper
            span = 0.0#
        End If
        ' Thresholds are checked from the first to the last, so wider gaps take earlier fractions.
        ' Fix truncates toward zero, so results are whole numbers. Example: lower 10, upper 20 in
        ' the midpoint branch gives Fix(15) = 15.
        If span > ConstantTable2.ConstantKeyValue(42) Then
            nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(43))
        ElseIf span > ConstantTable2.ConstantKeyValue(44) Then
            nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(45))
        ElseIf span > ConstantTable2.ConstantKeyValue(46) Then
            nextValue = Fix(lower + span * ConstantTable2.ConstantKeyValue(47))
        Else
            nextValue = Fix((lower + upper) / 2.0#)
        End If
    End Sub

End Module

Friend Module CoxRegressionHelpers

    ''' <summary>
    ''' Copies Cox regression inputs from one matrix column: power from row 1, alpha from row 2, K
    ''' from row 12, N1 from row 7, and the null and alternative deviations from rows 15 and 8. The
    ''' alternative-hypothesis code comes from the log-rank settings.
    ''' </summary>
    Private Sub LoadCoxSettings(ByRef status As Integer, ByRef setCount As Integer, ByRef column As Integer, ByRef coxReg As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        status = 0
        coxReg.Power = values(1, column)
        coxReg.AltHypo = logRank.AltHypo
        setCount = 0
        ' A zero power marks power as unknown, so Beta is left at 0 rather than set to 1.
        If coxReg.Power = 0.0# Then
            coxReg.Beta = 0.0#
        Else
            coxReg.Beta = 1.0# - coxReg.Power
        End If
        coxReg.Alpha = values(2, column)
        coxReg.K = values(12, column)
        coxReg.Deviation0 = values(15, column)
        coxReg.N1 = values(7, column)
        coxReg.Deviation1 = values(8, column)
    End Sub

    ''' <summary>
    ''' Sets N from N1, derives the variance term VW and a standard error from K, and turns both
    ''' deviations into Fisher z values. The scaled difference of the z values drives a normal power
    ''' formula chosen by `hypothesis`. PowerTrial is clamped to [0,1] and BetaTrial is its
    ''' complement.
    ''' </summary>
    Private Sub CalculateCoxPower(ByRef coxReg As PowerTypes.CoxRegType, ByRef hypothesis As Integer)
        Dim standardError As Double
        Dim nullZ As Double
        Dim altZ As Double
        Dim effect As Double

        coxReg.N = coxReg.N1
        coxReg.SN = coxReg.N * coxReg.K
        ' VW is only positive when N exceeds the configured offset; otherwise it is 0, which
        ' forces zero power further down.
        If coxReg.N > ConstantTable2.ConstantKeyValue(51) Then
            coxReg.VW = 1.0# / (coxReg.N - ConstantTable2.ConstantKeyValue(51))
        Else
            coxReg.VW = 0.0#
        End If

        ' A zero or negative K or VW leaves standardError at 0, which keeps effect at 0.
        If coxReg.K > 0.0# And coxReg.VW > 0.0# Then
            standardError = Math.Sqrt(Math.Abs(coxReg.VW / coxReg.K))
        Else
            standardError = 0.0#
        End If

        nullZ = 0.0#
        altZ = 0.0#
        ' Fisher z, the inverse hyperbolic tangent, is defined only for |deviation| < 1. Example:
        ' deviation 0.3 gives 0.5*ln(1.3/0.7) ≈ 0.310. Values at or beyond ±1 leave z at 0.
        If Math.Abs(coxReg.Deviation0) < 1.0# Then
            nullZ = Math.Log((1.0# + coxReg.Deviation0) / (1.0# - coxReg.Deviation0)) / 2.0#
        End If
        If Math.Abs(coxReg.Deviation1) < 1.0# Then
            altZ = Math.Log((1.0# + coxReg.Deviation1) / (1.0# - coxReg.Deviation1)) / 2.0#
        End If

        effect = 0.0#
        ' Effect stays 0 if either z is exactly 0, so a deviation of 0 on either side yields zero
        ' power.
        If standardError > 0.0# And Not (nullZ = 0.0#) And Not (altZ = 0.0#) Then
            effect = (altZ - nullZ) / standardError
        End If

        If effect <> 0.0# Then
            Select Case hypothesis
                Case 1
                    coxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1.0# - coxReg.Alpha)
                    coxReg.PowerTrial = 1.0# - ApproximationMath.StandardNormalCdf(coxReg.ZAlpha - effect)
                Case 2
                    coxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1.0# - coxReg.Alpha)
                    ' The lower-tail case uses the left rejection region, so power grows as effect
                    ' becomes more negative.
                    coxReg.PowerTrial = ApproximationMath.StandardNormalCdf(-coxReg.ZAlpha - effect)
                Case Else
                    ' Two-sided case. Example: alpha 0.05 gives ZAlpha ≈ 1.96, and effect 2.5
                    ' gives 1−Φ(−0.54)+Φ(−4.46) ≈ 0.705.
                    coxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1.0# - coxReg.Alpha / 2.0#)
                    ApproximationMath.StandardNormalCdf(coxReg.ZAlpha - effect)
                    ApproximationMath.StandardNormalCdf(-coxReg.ZAlpha - effect)
                    coxReg.PowerTrial = 1.0# - ApproximationMath.StandardNormalCdf(coxReg.ZAlpha - effect) + ApproximationMath.StandardNormalCdf(-coxReg.ZAlpha - effect)
            End Select
            ' Clamping guards against approximation error pushing the result outside a
            ' probability's range.
            If coxReg.PowerTrial < 0.0# Then
                coxReg.PowerTrial = 0.0#
            End If
            If coxReg.PowerTrial > 1.0# Then
                coxReg.PowerTrial = 1.0#
            End If
            coxReg.BetaTrial = 1.0# - coxReg.PowerTrial
            Exit Sub
        End If
        ' With no usable effect the result is zero power and full miss probability.
        coxReg.BetaTrial = 1.0#
        coxReg.PowerTrial = 0.0#
    End Sub

    ''' <summary>
    ''' Named stage numbers for the Cox calculation. The values are not contiguous: 8 to 11 and 15
    ''' to 19 have no name.
    ''' </summary>
    Private Enum CoxStage As Integer
        Initial = 0
        Setup = 1
        Middle = 2
        Adjust = 3
        Compute = 4
        Finish = 5
        Review = 6
        Store = 7
        Check = 12
        StandardDeviation = 13
        Deviation = 14
        Report = 20
    End Enum

End Module
