Module TrialSampleSizes
    Private Enum SampleSizeStage
        StageStart = 0
        StageOne = 1
        StageTwo = 2
        StageThree = 3
        StageFour = 4
        Group = 6
        InitialSampleSize = 1
        StageFive = 2
    End Enum
    Private Enum SampleSizeState
        StateInitial = 0
        StateSampling = 1
        StatePowerCheck = 3
        StateAlphaUpdate = 5
        SampleSizeFirst = 7
        StateFinalSize = 8
        StateBoundary = 9
        StateCorrection = 10
        StateRounding = 11
        StateRefinement = 16
        StateConverged = 17
        StateFallback = 15
        StateNeutral = 12
        StateSecondStage = 13
        StateTerminal = 21
        StateAborted = 22
        StateDone = 23
        StateClosed = 24
    End Enum

    Private Sub RoundSampleSizes(ByRef A2 As AdjustmentModels.BADetailType, ByRef Data(,) As Double)
        Dim SD As Double = 0, work As Double = 0
        Dim rounding As Integer = 0
        Dim temp As Double
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        A2.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo cos1
cos0:
        i = i Xor ConstantTable2.ConstantHashValue(52)
        Select Case i
            Case 172
                A2.Old2 = ConstantTable2.ConstantKeyValue(9)
                GoTo cos14
            Case 173
                Data(ConstantTable2.ConstantHashValue(2), A2.J) = A2.N2
                i = 29
                GoTo cos0
            Case 174
                A2.Beta = ConstantTable2.ConstantKeyValue(0) - A2.Power
                i = ConstantTable2.ConstantHashValue(30)
                GoTo cos0
            Case 175
                A2.iter = ConstantTable2.ConstantHashValue(0)
                i = 3
                GoTo cos0
            Case 176
                rounding = A2.UseR
                i = 31
                GoTo cos0
            Case 177
                A2.Old1 = ConstantTable2.ConstantKeyValue(9)
                i = 1
                GoTo cos0
            Case 178
                Select Case rounding
                    Case 0
                        GoTo cos2
                    Case 1
                        GoTo cos3
                    Case 2
                        GoTo cos4
                End Select
                i = 25
                GoTo cos0
            Case 179
                Data(ConstantTable2.ConstantHashValue(1), A2.J) = A2.N1
                i = 0
                GoTo cos0
            Case 180
                GoTo cos9
        End Select
cos1:
        i = ConstantTable2.ConstantHashValue(2)
        GoTo cos0
cos2:
        SD = NumericHelpers.RoundHalfAway(A2.N1)
        If (SD < ConstantTable2.ConstantKeyValue(0)) Then SD = ConstantTable2.ConstantKeyValue(0)
        work = NumericHelpers.RoundHalfAway(A2.N2)
        GoTo cos9
cos3:
        SD = NumericHelpers.RoundHalfAway(A2.N1)
        If (SD < ConstantTable2.ConstantKeyValue(0)) Then SD = ConstantTable2.ConstantKeyValue(0)
        temp = SD * A2.N2
        work = Math.Abs(NumericHelpers.RoundHalfAway(temp))
        GoTo cos9
cos4:
        temp = NumericHelpers.RoundHalfAway(A2.N1) * A2.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo cos6
cos5:
        j = j Xor ConstantTable2.ConstantHashValue(236)
        Select Case j
            Case 170
                SD = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                j = 8
                GoTo cos5
            Case 171
                If Not (SD < ConstantTable2.ConstantKeyValue(0)) Then GoTo cos8
                j = 15
                GoTo cos5
            Case 172
                GoTo cos7
        End Select
cos6:
        j = ConstantTable2.ConstantHashValue(25)
        GoTo cos5
cos7:
        SD = ConstantTable2.ConstantKeyValue(0)
cos8:
        work = Math.Abs(NumericHelpers.RoundHalfAway(A2.N1) - SD)
cos9:
        A2.N1 = SD
        GoTo cos11
cos10:
        k = k Xor ConstantTable2.ConstantHashValue(261)
        Select Case k
            Case 172
                If Not (A2.N2 < ConstantTable2.ConstantKeyValue(0)) Then GoTo cos13
                k = 8
                GoTo cos10
            Case 173
                A2.N2 = work
                k = 10
                GoTo cos10
            Case 174
                GoTo cos12
        End Select
cos11:
        k = ConstantTable2.ConstantHashValue(3)
        GoTo cos10
cos12:
        A2.N2 = ConstantTable2.ConstantKeyValue(0)
cos13:
        Data(ConstantTable2.ConstantHashValue(7), A2.J) = A2.Alpha
        Data(ConstantTable2.ConstantHashValue(12), A2.J) = A2.Beta
        Exit Sub
cos14:
        i = 30
        GoTo cos0
    End Sub

    Private Sub GetCriticalValue(ByRef Alpha As Double, ByRef D As Double, ByRef Significance As Integer)
        Dim Temp As Double = 0
        Dim c As Integer = Significance
        Dim h As Integer
        Dim i As Integer
        Dim j As Integer
        GoTo cos5
cos0:
        h = h Xor ConstantTable2.ConstantHashValue(238)
        GoTo cos4
cos1:
        i = i Xor ConstantTable2.ConstantHashValue(218)
        GoTo cos3
cos2:
        j = j Xor ConstantTable2.ConstantHashValue(218)
        Select Case j
            Case 170
                Select Case i
                    Case -174
                        GoTo cos5
                    Case -173
                        GoTo cos6
                    Case -172
                        GoTo cos7
                End Select
                GoTo cos9
            Case 171
                GoTo cos4
            Case 172
                GoTo cos1
        End Select
cos3:
        j = ConstantTable2.ConstantHashValue(0)
        GoTo cos2
cos4:
        i = SampleSizeCalculator2.SelectConstant(78)
        j = 6
        GoTo cos2
cos5:
        h = ConstantTable2.ConstantHashValue(67)
        i = -2
        GoTo cos1
cos6:
        Select Case h
            Case 168
                Temp = Alpha
                h = 14
                GoTo cos0
            Case 169
                If (c <> ConstantTable2.ConstantHashValue(2)) Then GoTo cos10
                h = 13
                GoTo cos0
            Case 170
                If (c = ConstantTable2.ConstantHashValue(1)) Then GoTo cos8
                h = ConstantTable2.ConstantHashValue(31)
                GoTo cos0
            Case 171
                GoTo cos10
            Case Else
                i = -8
                GoTo cos1
        End Select
cos7:
        GoTo cos0
cos8:
        Temp = ConstantTable2.ConstantKeyValue(0) - Alpha
        GoTo cos10
cos9:
        j = 1
        GoTo cos2
cos10:
        D = ApproximationMath.StandardNormalQuantile(Temp)
    End Sub

    Private Sub ComputeTrialPower(ByRef A2 As AdjustmentModels.BADetailType)
        Dim SE As Double = 0, Z As Double = 0
        Dim Hypo As Integer = 0
        Dim SED2 As Double = 0, SED1 As Double = 0, LPR As Double = 0, SEU As Double = 0, B As Double = 0, R As Double = 0
        Dim A As Double
        Dim Side As Integer
        Dim x As Integer
        Dim y As Integer
        Dim step3 As Integer
        A2.N = A2.N1 + A2.N2
        GoTo cos1
cos0:
        x = x Xor ConstantTable2.ConstantHashValue(116)
        Select Case x
            Case 167
                Hypo = A2.AltHypo
                GoTo cos12
            Case 168
                A2.Ed2 = HazardPowerCalculator.ExpectedEventCount(A2.h2, A2.w2, A2.Gamma, A2.ATime, A2.TTime)
                x = 9
                GoTo cos0
            Case 169
                A2.E1 = A2.Ed1 * A2.N1
                x = 17
                GoTo cos0
            Case 170
                Select Case Hypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo cos6
                    Case 1
                        GoTo cos5
                    Case 2
                        GoTo cos2
                End Select
                x = 21
                GoTo cos0
            Case 171
                A2.S1 = A2.h1 * A2.h1 / A2.Ed1
                x = 12
                GoTo cos0
            Case 172
                A2.S2 = A2.h2 * A2.h2 / A2.Ed2
                x = 16
                GoTo cos0
            Case 173
                If Not (SE > ConstantTable2.ConstantKeyValue(5)) Then GoTo cos11
                x = 7
                GoTo cos0
            Case 174
                A2.Gamma = SurvivalSolver.SolveRootValue(A2.ATime, A2.PR)
                x = 20
                GoTo cos0
            Case 175
                A2.E = A2.E1 + A2.E2
                x = 11
                GoTo cos0
            Case 176
                SE = Math.Sqrt(Math.Abs(A2.S1 / A2.N1 + A2.S2 / A2.N2))
                x = 13
                GoTo cos0
            Case 177
                A2.E2 = A2.Ed2 * A2.N2
                x = ConstantTable2.ConstantHashValue(67)
                GoTo cos0
            Case 178
                A2.Prop2 = ConstantTable2.ConstantKeyValue(0) - A2.Prop1
                x = 14
                GoTo cos0
            Case 179
                A2.Prop1 = A2.N1 / A2.N
                x = 18
                GoTo cos0
            Case 180
                A2.Ed1 = HazardPowerCalculator.ExpectedEventCount(A2.h1, A2.w1, A2.Gamma, A2.ATime, A2.TTime)
                x = 8
                GoTo cos0
            Case 181
                GoTo cos10
        End Select
cos1:
        x = ConstantTable2.ConstantHashValue(121)
        GoTo cos0
cos2:
        A = A2.Alpha / ConstantTable2.ConstantKeyValue(8)
        GoTo cos4
cos3:
        y = y Xor ConstantTable2.ConstantHashValue(261)
        Select Case y
            Case 161
                Side = ConstantTable2.ConstantHashValue(2)
                GetCriticalValue(A, LPR, Side)
                y = 5
                GoTo cos3
            Case 162
                Side = ConstantTable2.ConstantHashValue(1)
                GetCriticalValue(A, SEU, Side)
                y = 0
                GoTo cos3
            Case 163
                A = ConstantTable2.ConstantKeyValue(0) - A2.Alpha / ConstantTable2.ConstantKeyValue(8)
                y = ConstantTable2.ConstantHashValue(7)
                GoTo cos3
            Case 164
                A2.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (ApproximationMath.StandardNormalCdf(SED1) - ApproximationMath.StandardNormalCdf(SED2))
                y = 1
                GoTo cos3
            Case 165
                SED1 = (A2.h1 - A2.h2) / SE - SEU
                y = 2
                GoTo cos3
            Case 166
                SED2 = (A2.h1 - A2.h2) / SE + LPR
                y = 3
                GoTo cos3
            Case 167
                GoTo cos10
        End Select
cos4:
        y = ConstantTable2.ConstantHashValue(6)
        GoTo cos3
cos5:
        GetCriticalValue(A2.Alpha, B, A2.AltHypo)
        Z = (A2.h1 - A2.h2) / SE + B
        A2.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
        GoTo cos10
cos6:
        A = ConstantTable2.ConstantKeyValue(0) - A2.Alpha
        GoTo cos8
cos7:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(238)
        Select Case step3
            Case 164
                GetCriticalValue(A, R, A2.AltHypo)
                step3 = 0
                GoTo cos7
            Case 165
                Z = (A2.h1 - A2.h2) / SE - R
                step3 = 3
                GoTo cos7
            Case 166
                GoTo cos9
        End Select
cos8:
        step3 = ConstantTable2.ConstantHashValue(1)
        GoTo cos7
cos9:
        A2.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)
cos10:
        A2.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A2.PowerTrial
        Exit Sub
cos11:
        A2.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        A2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Exit Sub
cos12:
        x = 10
        GoTo cos0
    End Sub

End Module
