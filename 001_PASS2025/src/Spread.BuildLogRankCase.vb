''' <summary>
''' Loads a log-rank power case from a results column and computes its trial power from the log
''' hazard ratio. LoadLogRankInputs follows the same pattern as the Cox loader but reads Rho and HR1
''' from other rows, writes KK2 and MM2 to other rows, skips HR0, and copies AltHypo from logRank.
''' ComputeLogRankPower builds share, DE and event counts as the Cox routine does, turns |log HR1|
''' into an effect size, and evaluates upper, lower or two-sided power according to its sides
''' argument. PowerTrial is clamped between ConstantKeyValue(5) and ConstantKeyValue(0).
''' </summary>
Friend Module LogRankPowerCalc
    ''' <summary>
    ''' Runs two step machines: power, beta and AltHypo first, then field loading with the solve-for
    ''' checks inside it. SetK1 and ClearPower both end the method, so any load case not yet run
    ''' when they are taken is skipped.
    ''' </summary>
    Private Sub LoadLogRankInputs(ByRef returnCode As Integer, ByRef argumentError As Integer, ByRef column As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef results(,) As Double, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim solveFor As Integer
        Dim loadStep As Integer, powerStep As Integer, dispatch As Integer
        returnCode = ConstantTable2.ConstantHashValue(0)
        GoTo StartPower
AdvancePower:
        powerStep = powerStep Xor ConstantTable2.ConstantHashValue(35)
        GoTo ResetDispatch
DispatchPower:
        dispatch = dispatch Xor ConstantTable2.ConstantHashValue(39)
        Select Case dispatch
            Case -131
                GoTo StartPower
            Case -130
                Select Case powerStep
                    Case -139
                        GoTo ClearError
                    Case -138
                        GoTo LoadPower
                    Case -137
                        GoTo CheckPower
                    Case -136
                        GoTo ClearBeta
                    Case -135
                        GoTo LoadHypothesis
                    Case -134
                        GoTo PowerDone
                End Select
                dispatch = -11
                GoTo DispatchPower
            Case -129
                GoTo AdvancePower
        End Select
ResetDispatch:
        dispatch = SampleSizeCalculator2.SelectConstant(77)
        GoTo DispatchPower
StartPower:
        powerStep = Support.ValueSource.SeedKey(83)
        dispatch = -9
        GoTo DispatchPower
ClearError:
        argumentError = ConstantTable2.ConstantHashValue(0)
        powerStep = -3
        GoTo AdvancePower
LoadPower:
        cox.Power = results(ConstantTable2.ConstantHashValue(1), column)
        powerStep = -13
        GoTo AdvancePower
CheckPower:
        ' As in the Cox loader, Beta becomes ConstantKeyValue(0) - Power only when Power is not
        ' the ConstantKeyValue(9) marker.
        If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then GoTo SetBeta
        powerStep = -4
        GoTo AdvancePower
ClearBeta:
        cox.Beta = ConstantTable2.ConstantKeyValue(9)
        powerStep = SampleSizeCalculator2.SelectConstant(70)
        GoTo AdvancePower
LoadHypothesis:
        ' ComputeLogRankPower takes its direction from its sides argument, not from AltHypo.
        cox.AltHypo = logRank.AltHypo
        powerStep = -14
        GoTo AdvancePower
PowerDone:
        GoTo LoadAlpha
SetBeta:
        cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
LoadAlpha:
        cox.Alpha = results(ConstantTable2.ConstantHashValue(2), column)
        GoTo StartLoad
AdvanceLoad:
        loadStep = loadStep Xor ConstantTable2.ConstantHashValue(35)
        Select Case loadStep
            Case 132
                ' solveFor is filled by case 138, so that case must run before these comparisons.
                ' ConstantHashValue(12) overrides K1 with ConstantKeyValue(80).
                If solveFor = ConstantTable2.ConstantHashValue(12) Then GoTo SetK1
                loadStep = 18
                GoTo AdvanceLoad
            Case 133
                If solveFor = ConstantTable2.ConstantHashValue(1) Then GoTo ClearPower
                loadStep = 0
                GoTo AdvanceLoad
            Case 134
                cox.Pev1 = results(ConstantTable2.ConstantHashValue(24), column)
                loadStep = 3
                GoTo AdvanceLoad
            Case 135
                cox.Pev2 = results(ConstantTable2.ConstantHashValue(25), column)
                loadStep = 23
                GoTo AdvanceLoad
            Case 136
                cox.COV = results(ConstantTable2.ConstantHashValue(6), column)
                loadStep = 2
                GoTo AdvanceLoad
            Case 137
                cox.K1 = results(ConstantTable2.ConstantHashValue(12), column)
                loadStep = 21
                GoTo AdvanceLoad
            Case 138
                solveFor = logRank.SolveFor
                loadStep = 1
                GoTo AdvanceLoad
            Case 139
                results(ConstantTable2.ConstantHashValue(68), column) = cox.N2
                loadStep = 9
                GoTo AdvanceLoad
            Case 140
                cox.M2 = results(ConstantTable2.ConstantHashValue(8), column)
                loadStep = 17
                GoTo AdvanceLoad
            Case 141
                results(ConstantTable2.ConstantHashValue(64), column) = cox.N
                loadStep = 12
                GoTo AdvanceLoad
            Case 142
                results(ConstantTable2.ConstantHashValue(31), column) = cox.KK2
                loadStep = 16
                GoTo AdvanceLoad
            Case 143
                ' Rho comes from row ConstantHashValue(3) here but from ConstantHashValue(31) in
                ' CoxPowerCalc, so the grid must follow this loader's layout.
                cox.Rho = results(ConstantTable2.ConstantHashValue(3), column)
                loadStep = 14
                GoTo AdvanceLoad
            Case 144
                results(ConstantTable2.ConstantHashValue(26), column) = cox.N1
                loadStep = 15
                GoTo AdvanceLoad
            Case 145
                cox.M1 = results(ConstantTable2.ConstantHashValue(7), column)
                loadStep = 22
                GoTo AdvanceLoad
            Case 146
                cox.K2 = results(ConstantTable2.ConstantHashValue(15), column)
                loadStep = 8
                GoTo AdvanceLoad
            Case 147
                ' HR1 is read from row ConstantHashValue(4), the row the Cox loader uses for HR0.
                cox.HR1 = results(ConstantTable2.ConstantHashValue(4), column)
                loadStep = 11
                GoTo AdvanceLoad
            Case 148
                results(ConstantTable2.ConstantHashValue(48), column) = cox.MM2
                loadStep = 20
                GoTo AdvanceLoad
            Case 149
                ' SumOfCeilingProducts gets the same arguments as in the Cox loader. KK2 and MM2
                ' are then written to rows ConstantHashValue(31) and ConstantHashValue(48).
                SurvivalPowerCalc.SumOfCeilingProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
                loadStep = 10
                GoTo AdvanceLoad
            Case 150
                Return
        End Select
StartLoad:
        loadStep = ConstantTable2.ConstantHashValue(48)
        GoTo AdvanceLoad
ClearPower:
        cox.Power = ConstantTable2.ConstantKeyValue(11)
        cox.Beta = ConstantTable2.ConstantKeyValue(11)
        Return
SetK1:
        cox.K1 = ConstantTable2.ConstantKeyValue(80)
    End Sub

    ''' <summary>
    ''' Computes PowerTrial and BetaTrial for one log-rank case from the fields LoadLogRankInputs
    ''' leaves in cox. sides selects the test: ConstantHashValue(1) gives the upper tail,
    ''' ConstantHashValue(2) the lower tail, and any other value the two-sided form.
    ''' </summary>
    Private Sub ComputeLogRankPower(ByRef cox As PowerTypes.CoxRegType, ByRef sides As Integer)
        Dim otherShare As Double, logHR1 As Double, avgDeviation As Double, effect As Double, shiftedZ As Double
        Dim tails As Integer
        Dim meanCovariate As Double
        Dim shareStep As Integer, eventStep As Integer, trialStep As Integer
        Dim share As Double = cox.N1 / cox.N
        GoTo StartShare
AdvanceShare:
        shareStep = shareStep Xor ConstantTable2.ConstantHashValue(38)
        Select Case shareStep
            Case 140
                cox.Deviation2 = cox.Pev2
                GoTo ContinueShare
            Case 141
                ' An HR1 at or below ConstantKeyValue(5) gets logHR1 = ConstantKeyValue(5) rather
                ' than the ConstantKeyValue(0) that CoxPowerCalc uses.
                If Not (cox.HR1 > ConstantTable2.ConstantKeyValue(5)) Then GoTo NoLogHR1
                shareStep = 26
                GoTo AdvanceShare
            Case 142
                otherShare = ConstantTable2.ConstantKeyValue(0) - share
                shareStep = 25
                GoTo AdvanceShare
            Case 143
                cox.Deviation = share * cox.Deviation1 + otherShare * cox.Deviation2
                shareStep = ConstantTable2.ConstantHashValue(87)
                GoTo AdvanceShare
            Case 144
                logHR1 = Math.Log(cox.HR1)
                shareStep = 30
                GoTo AdvanceShare
            Case 145
                avgDeviation = share * cox.Deviation1 + otherShare * cox.Deviation2
                shareStep = 7
                GoTo AdvanceShare
            Case 146
                logHR1 = ConstantTable2.ConstantKeyValue(5)
                shareStep = 27
                GoTo AdvanceShare
            Case 147
                cox.Deviation1 = cox.Pev1
                shareStep = 6
                GoTo AdvanceShare
            Case 148
                GoTo Covariate
        End Select
StartShare:
        shareStep = ConstantTable2.ConstantHashValue(7)
        GoTo AdvanceShare
NoLogHR1:
        logHR1 = ConstantTable2.ConstantKeyValue(5)
Covariate:
        meanCovariate = (cox.K1 * cox.M1 + cox.KK2 * cox.MM2) / (cox.K1 + cox.KK2)
        GoTo StartEvents
AdvanceEvents:
        eventStep = eventStep Xor ConstantTable2.ConstantHashValue(339)
        Select Case eventStep
            Case 143
                cox.Events = cox.Events1 + cox.Events2
                eventStep = 26
                GoTo AdvanceEvents
            Case 144
                tails = sides
                eventStep = 17
                GoTo AdvanceEvents
            Case 145
                cox.K = cox.K1 + cox.KK2
                eventStep = 22
                GoTo AdvanceEvents
            Case 146
                ' An effect below ConstantKeyValue(5), or NaN, goes to NoEffect, which sets power
                ' without clamping.
                If Not (effect >= ConstantTable2.ConstantKeyValue(5)) Then GoTo NoEffect
                eventStep = ConstantTable2.ConstantHashValue(64)
                GoTo AdvanceEvents
            Case 147
                ' tails equal to ConstantHashValue(1) selects the upper tail and
                ' ConstantHashValue(2) the lower tail. Any other value reaches TwoTail through
                ' case 153.
                If tails = ConstantTable2.ConstantHashValue(1) Then GoTo UpperTail
                eventStep = 23
                GoTo AdvanceEvents
            Case 148
                cox.DE = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * meanCovariate - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                eventStep = 20
                GoTo AdvanceEvents
            Case 149
                If tails = ConstantTable2.ConstantHashValue(2) Then GoTo LowerTail
                eventStep = 27
                GoTo AdvanceEvents
            Case 150
                cox.Events1 = cox.Deviation1 * cox.N1 * cox.DE
                eventStep = 21
                GoTo AdvanceEvents
            Case 151
                cox.Events2 = cox.Deviation2 * cox.N2 * cox.DE
                eventStep = 13
                GoTo AdvanceEvents
            Case 152
                ' effect equals |logHR1| * sqrt(share * otherShare * avgDeviation * N / DE).
                ' Example: logHR1 -0.5, shares 0.5 and 0.5, avgDeviation 0.6, N 200 and DE 1.2
                ' give sqrt(6.25) = 2.5. Squaring logHR1 drops its sign, so the tail checks read
                ' the sign from logHR1 itself.
                effect = Math.Sqrt(Math.Abs(logHR1 * logHR1 * share * otherShare * avgDeviation * cox.N / cox.DE))
                eventStep = 16
                GoTo AdvanceEvents
            Case 153
                GoTo TwoTail
        End Select
StartEvents:
        eventStep = ConstantTable2.ConstantHashValue(121)
        GoTo AdvanceEvents
UpperTail:
        ' An upper-tail test counts power only when logHR1 is above ConstantKeyValue(5). Example:
        ' effect 2.5 and ZAlpha 1.645 give the normal CDF of 0.855, about 0.80.
        If logHR1 > ConstantTable2.ConstantKeyValue(5) Then
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            GoTo StartUpper
        End If
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        GoTo ClampPower
AdvanceUpper:
        trialStep = trialStep Xor ConstantTable2.ConstantHashValue(190)
        Select Case trialStep
            Case -131
                shiftedZ = effect - cox.ZAlpha
                trialStep = -9
                GoTo AdvanceUpper
            Case -130
                cox.PowerTrial = ApproximationMath.StandardNormalCdf(shiftedZ)
                trialStep = -10
                GoTo AdvanceUpper
            Case -129
                GoTo ClampPower
        End Select
StartUpper:
        trialStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo AdvanceUpper
LowerTail:
        ' The lower tail mirrors the upper one. Because effect is already an absolute value, the
        ' same effect - ZAlpha formula applies once logHR1 is below ConstantKeyValue(5).
        If logHR1 < ConstantTable2.ConstantKeyValue(5) Then
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            shiftedZ = effect - cox.ZAlpha
            cox.PowerTrial = ApproximationMath.StandardNormalCdf(shiftedZ)
            GoTo ClampPower
        End If
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        GoTo ClampPower
TwoTail:
        ' Alpha is divided by ConstantKeyValue(8) before the quantile is taken, and only one
        ' tail's probability is counted. Example: a quantile of 1.96 with effect 2.5 gives the
        ' normal CDF of 0.54, about 0.705.
        cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
        shiftedZ = effect - cox.ZAlpha
        cox.PowerTrial = ApproximationMath.StandardNormalCdf(shiftedZ)
ClampPower:
        ' Every tail path ends here, so PowerTrial is kept between ConstantKeyValue(5) and
        ' ConstantKeyValue(0) and BetaTrial is its complement.
        If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
        Return
NoEffect:
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Return
ContinueShare:
        shareStep = 5
        GoTo AdvanceShare
    End Sub

    ''' <summary>
    ''' CoxRegSecondKey skips 14 and 15, and LogRankKey fills those values with Power and K1
    ''' instead, so the two numberings cannot be mixed.
    ''' </summary>
    Private Enum CoxRegSecondKey As Integer
        Pev1 = 0
        Pev2 = 1
        Rho = 2
        HR1 = 3
        M1 = 4
        K2 = 5
        M2 = 6
        KK2 = 7
        MM2 = 8
        N2 = 9
        Beta = 10
        Alpha = 11
        Sw = 12
        COV = 13
        N1 = 16
        Events1 = 17
        N = 18
        K = 19
        Events2 = 20
        DE = 21
        E = 22
        Power = 23
        K1 = 24
    End Enum

    Private Enum LogRankKey As Integer
        Pev1 = 0
        Pev2 = 1
        Rho = 2
        HR1 = 3
        M1 = 4
        K2 = 5
        M2 = 6
        KK2 = 7
        MM2 = 8
        N2 = 9
        Beta = 10
        Alpha = 11
        Sw = 12
        COV = 13
        Power = 14
        K1 = 15
        N1 = 16
        Events1 = 17
        N = 18
        K = 19
        Events2 = 20
        DE = 21
        E = 22
        M = 23
        ZAlpha = 24
    End Enum
End Module
