Module TrialPowerEvaluator
    Private Enum HazardState
        HazardIdle = 0
        HazardStart = 1
        HazardSplit = 2
        HazardCompute = 3
        HazardFinish = 4
        Group = 6
        HazardSampleSize = 1
        HazardRetry = 2
    End Enum
    Private Enum PowerState
        PowerIdle = 0
        PowerStart = 1
        PowerCheck = 3
        PowerAdjust = 4
        PowerLimit = 5
        PowerNotApplicable = 6
        PowerSampleSize = 7
        PowerTrialOne = 8
        PowerTrialTwo = 9
        PowerStatOne = 10
        PowerStatTwo = 11
        PowerBoundary = 15
        PowerRefine = 16
        PowerTerminal = 12
        PowerRetry = 13
        PowerFallback = 14
        PowerHold = 19
        PowerResume = 20
        PowerDone = 21
        PowerAbort = 22
        PowerEnd = 23
        PowerClosed = 24
    End Enum

    Private Sub RoundSampleSizes(ByRef A2 As AdjustmentModels.BADetailType, ByRef Data(,) As Double)
        Dim SD As Double = 0, work As Double = 0
        Dim rounding As Integer = 0
        Dim temp As Double
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        A2.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo b1
b0:
        i = i Xor ConstantTable2.ConstantHashValue(53)
        Select Case i
            Case 161
                A2.Old1 = ConstantTable2.ConstantKeyValue(9)
                GoTo b14
            Case 162
                rounding = A2.UseR
                i = 13
                GoTo b0
            Case 163
                Select Case rounding
                    Case 0
                        GoTo b2
                    Case 1
                        GoTo b3
                    Case 2
                        GoTo b4
                End Select
                i = 7
                GoTo b0
            Case 164
                A2.Old2 = ConstantTable2.ConstantKeyValue(9)
                i = 6
                GoTo b0
            Case 165
                A2.Beta = ConstantTable2.ConstantKeyValue(0) - A2.Power
                i = 15
                GoTo b0
            Case 166
                Data(ConstantTable2.ConstantHashValue(2), A2.J) = A2.N2
                i = 12
                GoTo b0
            Case 167
                A2.iter = ConstantTable2.ConstantHashValue(0)
                i = 11
                GoTo b0
            Case 168
                Data(ConstantTable2.ConstantHashValue(1), A2.J) = A2.N1
                i = ConstantTable2.ConstantHashValue(24)
                GoTo b0
            Case 169
                GoTo b9
        End Select
b1:
        i = ConstantTable2.ConstantHashValue(25)
        GoTo b0
b2:
        SD = NumericHelpers.RoundHalfAway(A2.N1)
        If (SD < ConstantTable2.ConstantKeyValue(0)) Then SD = ConstantTable2.ConstantKeyValue(0)
        work = NumericHelpers.RoundHalfAway(A2.N2)
        GoTo b9
b3:
        SD = NumericHelpers.RoundHalfAway(A2.N1)
        If (SD < ConstantTable2.ConstantKeyValue(0)) Then SD = ConstantTable2.ConstantKeyValue(0)
        temp = SD * A2.N2
        work = Math.Abs(NumericHelpers.RoundHalfAway(temp))
        GoTo b9
b4:
        temp = NumericHelpers.RoundHalfAway(A2.N1) * A2.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo b6
b5:
        j = j Xor ConstantTable2.ConstantHashValue(11)
        Select Case j
            Case 170
                SD = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                j = 10
                GoTo b5
            Case 171
                If Not (SD < ConstantTable2.ConstantKeyValue(0)) Then GoTo b8
                j = 13
                GoTo b5
            Case 172
                GoTo b7
        End Select
b6:
        j = ConstantTable2.ConstantHashValue(3)
        GoTo b5
b7:
        SD = ConstantTable2.ConstantKeyValue(0)
b8:
        work = Math.Abs(NumericHelpers.RoundHalfAway(A2.N1) - SD)
b9:
        A2.N1 = SD
        GoTo b11
b10:
        k = k Xor ConstantTable2.ConstantHashValue(11)
        Select Case k
            Case -162
                If Not (A2.N2 < ConstantTable2.ConstantKeyValue(0)) Then GoTo b13
                k = -63
                GoTo b10
            Case -161
                A2.N2 = work
                k = -1
                GoTo b10
            Case -160
                GoTo b12
        End Select
b11:
        k = SampleSizeCalculator2.SelectConstant(70)
        GoTo b10
b12:
        A2.N2 = ConstantTable2.ConstantKeyValue(0)
b13:
        Data(ConstantTable2.ConstantHashValue(7), A2.J) = A2.Alpha
        Data(ConstantTable2.ConstantHashValue(12), A2.J) = A2.Beta
        Exit Sub
b14:
        i = 10
        GoTo b0
    End Sub

    Private Sub ComputeTrialPower(ByRef A2 As AdjustmentModels.BADetailType)
        Dim Z As Double = 0, Ratio As Double = 0, Crit As Double = 0, Surv1 As Double = 0, Surv2 As Double = 0, HR As Double = 0
        Dim Side As Integer = 0
        Dim CritLow As Double = 0, CritHigh As Double = 0, ZUpper As Double = 0, ZLower As Double = 0
        Dim NEff As Double
        Dim EventRate As Double
        Dim AlphaLevel As Double
        Dim SideCode As Integer
        Dim stepB As Integer
        Dim stepA As Integer
        Dim stepC As Integer
        Dim propFlag As Integer
        Dim lossFlag As Integer
        A2.HR = Math.Log(A2.S2) / Math.Log(A2.S1)
        GoTo c1
c0:
        stepA = stepA Xor ConstantTable2.ConstantHashValue(11)
        Select Case stepA
            Case -163
                A2.Loss1 = A2.PL
                GoTo c11
            Case -162
                HR = A2.HR
                stepA = TrialBoundsThree.GetCaseValue(104)
                GoTo c0
            Case -161
                Surv2 = A2.S2
                stepA = -1
                GoTo c0
            Case -160
                Surv1 = A2.S1
                stepA = -2
                GoTo c0
            Case -159
                Ratio = ConstantTable2.ConstantKeyValue(0)
                stepA = -62
                GoTo c0
            Case -158
                A2.N = A2.N1 + A2.N2
                stepA = -59
                GoTo c0
            Case -157
                If Not (A2.Prop1 > ConstantTable2.ConstantKeyValue(5) And A2.Prop1 < ConstantTable2.ConstantKeyValue(0)) Then GoTo c2
                stepA = -60
                GoTo c0
            Case -156
                A2.Prop1 = A2.N1 / A2.N
                stepA = -63
                GoTo c0
            Case -155
                propFlag = 0
                GoTo c3
        End Select
c1:
        stepA = TrialBoundsThree.GetCaseValue(87)
        GoTo c0
c2:
        propFlag = 1
c3:
        If (propFlag = 0) Then
            Ratio = (ConstantTable2.ConstantKeyValue(0) - A2.Prop1) / A2.Prop1
        End If
        If (A2.Loss1 > ConstantTable2.ConstantKeyValue(5) And A2.Loss1 < ConstantTable2.ConstantKeyValue(0)) Then
            lossFlag = 0
        Else
            lossFlag = 1
        End If
        If (lossFlag = 0) Then
            NEff = Int(A2.N * (ConstantTable2.ConstantKeyValue(0) - A2.Loss1) + ConstantTable2.ConstantKeyValue(100))
        Else
            NEff = A2.N
        End If
        EventRate = (Ratio * (ConstantTable2.ConstantKeyValue(0) - Surv2) + (ConstantTable2.ConstantKeyValue(0) - Surv1)) * (ConstantTable2.ConstantKeyValue(0) - A2.Loss1)
        GoTo c5
c4:
        stepB = stepB Xor ConstantTable2.ConstantHashValue(527)
        Select Case stepB
            Case -163
                A2.E2 = A2.E - A2.E1
                stepB = -51
                GoTo c4
            Case -162
                A2.E1 = Int(A2.E * A2.Prop1 + ConstantTable2.ConstantKeyValue(100))
                stepB = -12
                GoTo c4
            Case -161
                Side = A2.AltHypo
                stepB = -53
                GoTo c4
            Case -160
                EventRate /= ConstantTable2.ConstantKeyValue(0) + Ratio
                stepB = -56
                GoTo c4
            Case -159
                A2.E = Int(A2.N * EventRate + ConstantTable2.ConstantKeyValue(100))
                stepB = -9
                GoTo c4
            Case -158
                Select Case Side - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo c10
                    Case 1
                        GoTo c9
                    Case 2
                        GoTo c6
                End Select
                stepB = -52
                GoTo c4
            Case -157
                Z = (ConstantTable2.ConstantKeyValue(0) - HR) * Math.Sqrt(Math.Abs(Z)) / (ConstantTable2.ConstantKeyValue(0) + Ratio * HR)
                stepB = -10
                GoTo c4
            Case -156
                Z = NEff * Ratio * (Ratio * (ConstantTable2.ConstantKeyValue(0) - Surv2) + (ConstantTable2.ConstantKeyValue(0) - Surv1)) / (ConstantTable2.ConstantKeyValue(0) + Ratio)
                stepB = HypothesisSolverA.MapCodeToValue(107)
                GoTo c4
            Case -155
                GoTo c12
        End Select
c5:
        stepB = VarianceMath.ResolveSelector(163)
        GoTo c4
c6:
        AlphaLevel = A2.Alpha / ConstantTable2.ConstantKeyValue(8)
        GoTo c8
c7:
        stepC = stepC Xor ConstantTable2.ConstantHashValue(50)
        Select Case stepC
            Case -166
                AlphaLevel = ConstantTable2.ConstantKeyValue(0) - A2.Alpha / ConstantTable2.ConstantKeyValue(8)
                stepC = -13
                GoTo c7
            Case -165
                A2.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (ApproximationMath.StandardNormalCdf(ZLower) - ApproximationMath.StandardNormalCdf(ZUpper))
                stepC = -52
                GoTo c7
            Case -164
                SideCode = ConstantTable2.ConstantHashValue(2)
                GetCriticalValue(AlphaLevel, CritLow, SideCode)
                stepC = -10
                GoTo c7
            Case -163
                ZUpper = Z + CritLow
                stepC = -14
                GoTo c7
            Case -162
                ZLower = Z - CritHigh
                stepC = -9
                GoTo c7
            Case -161
                SideCode = ConstantTable2.ConstantHashValue(1)
                GetCriticalValue(AlphaLevel, CritHigh, SideCode)
                stepC = Support.ValueSource.SeedKey(83)
                GoTo c7
            Case -160
                GoTo c12
        End Select
c8:
        stepC = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        GoTo c7
c9:
        GetCriticalValue(A2.Alpha, Crit, A2.AltHypo)
        Z += Crit
        A2.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
        GoTo c12
c10:
        AlphaLevel = ConstantTable2.ConstantKeyValue(0) - A2.Alpha
        GetCriticalValue(AlphaLevel, Crit, A2.AltHypo)
        Z -= Crit
        A2.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)
        GoTo c12
c11:
        stepA = -61
        GoTo c0
c12:
        A2.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A2.PowerTrial
    End Sub

    Private Sub GetCriticalValue(ByRef Alpha As Double, ByRef D As Double, ByRef KK As Integer)
        Dim Temp As Double = 0
        Dim j As Integer = KK
        Select Case j - ConstantTable2.ConstantHashValue(1)
            Case 2
                Temp = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
            Case 1
                Temp = Alpha
            Case 0
                Temp = ConstantTable2.ConstantKeyValue(0) - Alpha
        End Select
        D = ApproximationMath.StandardNormalQuantile(Temp)
    End Sub

End Module
