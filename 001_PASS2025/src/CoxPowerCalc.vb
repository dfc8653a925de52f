''' <summary>
''' Loads a Cox regression power case from one column of a results grid and computes its trial power
''' with a normal approximation. LoadCoxInputs reads power, alpha, hazard ratios, Pev1, Pev2, group
''' and covariate fields into cox, calls SurvivalPowerCalc.SumOfCeilingProducts, and writes KK2,
''' MM2, N1, N2 and N back into results. It also reads logRank.SolveFor to preset the quantity being
''' solved for. ComputeCoxPower then works from cox alone: it forms group shares, the design factor
''' DE and event counts, turns the gap between log HR0 and log HR1 into PowerTrial, and clamps
''' PowerTrial between ConstantKeyValue(5) and ConstantKeyValue(0).
''' </summary>
Friend Module CoxPowerCalc
    ''' <summary>
    ''' Loads its inputs in three step machines: power and beta, then field loading, then the
    ''' solve-for check. returnCode and argumentError are set to ConstantHashValue(0). Every read
    ''' and write uses the same column.
    ''' </summary>
    Private Sub LoadCoxInputs(ByRef returnCode As Integer, ByRef argumentError As Integer, ByRef column As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef results(,) As Double, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim solveFor As Integer
        Dim loadStep As Integer, powerStep As Integer, solveStep As Integer
        returnCode = ConstantTable2.ConstantHashValue(0)
        GoTo StartPower
AdvancePower:
        powerStep = powerStep Xor ConstantTable2.ConstantHashValue(523)
        Select Case powerStep
            Case 142
                cox.Power = results(ConstantTable2.ConstantHashValue(1), column)
                GoTo ContinuePower
            Case 143
                argumentError = ConstantTable2.ConstantHashValue(0)
                powerStep = 5
                GoTo AdvancePower
            Case 144
                cox.Beta = ConstantTable2.ConstantKeyValue(9)
                powerStep = ConstantTable2.ConstantHashValue(88)
                GoTo AdvancePower
            Case 145
                ' Beta is derived as ConstantKeyValue(0) - Power only when Power is not the
                ' ConstantKeyValue(9) marker. An unset Power leaves Beta at the marker.
                If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then GoTo SetBeta
                powerStep = 27
                GoTo AdvancePower
            Case 146
                GoTo LoadAlpha
        End Select
StartPower:
        powerStep = ConstantTable2.ConstantHashValue(7)
        GoTo AdvancePower
SetBeta:
        cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
LoadAlpha:
        cox.Alpha = results(ConstantTable2.ConstantHashValue(2), column)
        GoTo StartLoad
AdvanceLoad:
        loadStep = loadStep Xor ConstantTable2.ConstantHashValue(105)
        Select Case loadStep
            Case 139
                results(ConstantTable2.ConstantHashValue(18), column) = cox.MM2
                loadStep = 24
                GoTo AdvanceLoad
            Case 140
                cox.Pev1 = results(ConstantTable2.ConstantHashValue(24), column)
                loadStep = 31
                GoTo AdvanceLoad
            Case 141
                cox.HRL = ConstantTable2.ConstantKeyValue(0) / cox.HR0
                loadStep = 19
                GoTo AdvanceLoad
            Case 142
                cox.M2 = results(ConstantTable2.ConstantHashValue(8), column)
                loadStep = 0
                GoTo AdvanceLoad
            Case 143
                ' SumOfCeilingProducts is handed the K1, K2, M1 and M2 read from results in this
                ' machine. The following writes of KK2, MM2, N1, N2 and N publish what it leaves
                ' in cox.
                SurvivalPowerCalc.SumOfCeilingProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
                loadStep = 29
                GoTo AdvanceLoad
            Case 144
                cox.Pev2 = results(ConstantTable2.ConstantHashValue(25), column)
                loadStep = 26
                GoTo AdvanceLoad
            Case 145
                cox.COV = results(ConstantTable2.ConstantHashValue(6), column)
                loadStep = 21
                GoTo AdvanceLoad
            Case 146
                results(ConstantTable2.ConstantHashValue(48), column) = cox.KK2
                loadStep = 4
                GoTo AdvanceLoad
            Case 147
                cox.M1 = results(ConstantTable2.ConstantHashValue(7), column)
                loadStep = 27
                GoTo AdvanceLoad
            Case 148
                cox.K2 = results(ConstantTable2.ConstantHashValue(15), column)
                loadStep = 1
                GoTo AdvanceLoad
            Case 149
                cox.HR0 = results(ConstantTable2.ConstantHashValue(4), column)
                loadStep = 25
                GoTo AdvanceLoad
            Case 150
                ' When HR0 is not above ConstantKeyValue(0), control skips the normal HRL step.
                ' FlipHazard then stores HR0 as HRL and replaces HR0 with ConstantKeyValue(0) /
                ' HRL, provided HR0 exceeds ConstantKeyValue(5); otherwise both are left
                ' unchanged.
                If Not (cox.HR0 > ConstantTable2.ConstantKeyValue(0)) Then GoTo FlipHazard
                loadStep = ConstantTable2.ConstantHashValue(2)
                GoTo AdvanceLoad
            Case 151
                results(ConstantTable2.ConstantHashValue(26), column) = cox.N1
                loadStep = 23
                GoTo AdvanceLoad
            Case 152
                results(ConstantTable2.ConstantHashValue(68), column) = cox.N2
                loadStep = 20
                GoTo AdvanceLoad
            Case 153
                cox.K1 = results(ConstantTable2.ConstantHashValue(12), column)
                loadStep = 28
                GoTo AdvanceLoad
            Case 154
                cox.Rho = results(ConstantTable2.ConstantHashValue(31), column)
                loadStep = 3
                GoTo AdvanceLoad
            Case 155
                results(ConstantTable2.ConstantHashValue(64), column) = cox.N
                loadStep = 30
                GoTo AdvanceLoad
            Case 156
                GoTo LoadHR1
        End Select
StartLoad:
        loadStep = ConstantTable2.ConstantHashValue(120)
        GoTo AdvanceLoad
FlipHazard:
        If cox.HR0 > ConstantTable2.ConstantKeyValue(5) Then
            cox.HRL = cox.HR0
            cox.HR0 = ConstantTable2.ConstantKeyValue(0) / cox.HRL
        End If
LoadHR1:
        cox.HR1 = results(ConstantTable2.ConstantHashValue(3), column)
        GoTo StartSolve
AdvanceSolve:
        solveStep = solveStep Xor ConstantTable2.ConstantHashValue(38)
        Select Case solveStep
            Case -138
                solveFor = logRank.SolveFor
                solveStep = -14
                GoTo AdvanceSolve
            Case -137
                ' Solving for ConstantHashValue(12) overrides the loaded K1 with
                ' ConstantKeyValue(80) through SetK1, which ends the method. Solving for
                ' ConstantHashValue(1) sets Power and Beta to ConstantKeyValue(11) and returns.
                If solveFor = ConstantTable2.ConstantHashValue(12) Then GoTo SetK1
                solveStep = Support.ValueSource.SeedKey(93)
                GoTo AdvanceSolve
            Case -136
                If solveFor = ConstantTable2.ConstantHashValue(1) Then GoTo ClearPower
                solveStep = -3
                GoTo AdvanceSolve
            Case -135
                Return
        End Select
StartSolve:
        solveStep = TrialBoundsThree.GetCaseValue(87)
        GoTo AdvanceSolve
ClearPower:
        cox.Power = ConstantTable2.ConstantKeyValue(11)
        cox.Beta = ConstantTable2.ConstantKeyValue(11)
        Return
ContinuePower:
        powerStep = 26
        GoTo AdvancePower
SetK1:
        cox.K1 = ConstantTable2.ConstantKeyValue(80)
    End Sub

    ''' <summary>
    ''' Expects LoadCoxInputs to have filled N, N1, N2, Pev1, Pev2, HR0, HR1, K1, M1, KK2, MM2, COV,
    ''' Rho and Alpha. It writes Deviation, DE, Events, K, ZAlpha, PowerTrial and BetaTrial.
    ''' </summary>
    Private Sub ComputeCoxPower(ByRef cox As PowerTypes.CoxRegType, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim otherShare As Double, avgDeviation As Double, logHR1 As Double, scale As Double, upperZ As Double, lowerZ As Double
        Dim logHR0 As Double, meanCovariate As Double
        Dim shareStep As Integer, eventStep As Integer, trialStep As Integer, skipTrial As Integer
        Dim share As Double = cox.N1 / cox.N
        GoTo StartShare
AdvanceShare:
        shareStep = shareStep Xor ConstantTable2.ConstantHashValue(37)
        Select Case shareStep
            Case 131
                ' avgDeviation uses the same weighted formula as cox.Deviation and is the copy
                ' that feeds scale.
                avgDeviation = share * cox.Deviation1 + otherShare * cox.Deviation2
                GoTo ContinueShare
            Case 132
                logHR1 = Math.Log(cox.HR1)
                shareStep = ConstantTable2.ConstantHashValue(48)
                GoTo AdvanceShare
            Case 133
                otherShare = ConstantTable2.ConstantKeyValue(0) - share
                shareStep = 1
                GoTo AdvanceShare
            Case 134
                cox.Deviation1 = cox.Pev1
                shareStep = 0
                GoTo AdvanceShare
            Case 135
                cox.Deviation2 = cox.Pev2
                shareStep = 15
                GoTo AdvanceShare
            Case 136
                cox.Deviation = share * cox.Deviation1 + otherShare * cox.Deviation2
                shareStep = 4
                GoTo AdvanceShare
            Case 137
                ' An HR1 at or below ConstantKeyValue(5) cannot be logged, so NoLogHR1 puts
                ' ConstantKeyValue(0) in logHR1. HR0 below gets the same treatment.
                If Not (cox.HR1 > ConstantTable2.ConstantKeyValue(5)) Then GoTo NoLogHR1
                shareStep = 3
                GoTo AdvanceShare
            Case 138
                GoTo HazardRatios
        End Select
StartShare:
        shareStep = ConstantTable2.ConstantHashValue(2)
        GoTo AdvanceShare
NoLogHR1:
        logHR1 = ConstantTable2.ConstantKeyValue(0)
HazardRatios:
        If cox.HR0 > ConstantTable2.ConstantKeyValue(5) Then
            logHR0 = Math.Log(cox.HR0)
        Else
            logHR0 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' M1 is weighted by K1 and MM2 by KK2. A K1 + KK2 of zero makes the Double result
        ' non-finite, and that then spreads into DE and scale.
        meanCovariate = (cox.K1 * cox.M1 + cox.KK2 * cox.MM2) / (cox.K1 + cox.KK2)
        GoTo StartEvents
AdvanceEvents:
        eventStep = eventStep Xor ConstantTable2.ConstantHashValue(105)
        Select Case eventStep
            Case -138
                ' The trial goes ahead only when the scale check yields ConstantHashValue(0) and
                ' both hazard ratios exceed ConstantKeyValue(5). A NaN scale fails the >= test.
                If Not (If(Not (scale >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And cox.HR1 > ConstantTable2.ConstantKeyValue(5) And cox.HR0 > ConstantTable2.ConstantKeyValue(5)) Then GoTo TrialUnusable
                eventStep = -14
                GoTo AdvanceEvents
            Case -137
                ' Example: shares of 0.5 and 0.5, avgDeviation 0.6, N 200 and DE 1.2 give 0.25 *
                ' 0.6 * 200 / 1.2 = 25, so scale is 5. Math.Abs keeps Sqrt from receiving a
                ' negative product.
                scale = Math.Sqrt(Math.Abs(share * otherShare * avgDeviation * cox.N / cox.DE))
                eventStep = -7
                GoTo AdvanceEvents
            Case -136
                cox.Events2 = cox.Deviation2 * cox.N2 * cox.DE
                eventStep = -11
                GoTo AdvanceEvents
            Case -135
                cox.K = cox.K1 + cox.KK2
                eventStep = Support.ValueSource.SeedKey(93)
                GoTo AdvanceEvents
            Case -134
                cox.Events = cox.Events1 + cox.Events2
                eventStep = -8
                GoTo AdvanceEvents
            Case -133
                cox.Events1 = cox.Deviation1 * cox.N1 * cox.DE
                eventStep = -9
                GoTo AdvanceEvents
            Case -132
                ' DE scales Rho by ((COV^2 + ConstantKeyValue(0)) * meanCovariate -
                ' ConstantKeyValue(0)). Events1, Events2 and scale all read it, so this case has
                ' to run before them.
                cox.DE = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * meanCovariate - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
                eventStep = -12
                GoTo AdvanceEvents
            Case -131
                skipTrial = 0
                GoTo CheckTrial
        End Select
StartEvents:
        eventStep = SampleSizeCalculator2.SelectConstant(77)
        GoTo AdvanceEvents
TrialUnusable:
        skipTrial = 1
CheckTrial:
        If skipTrial = 0 Then
            cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
            GoTo StartTrial
        End If
        ' An unusable trial reports PowerTrial ConstantKeyValue(5) and BetaTrial
        ' ConstantKeyValue(0), and ZAlpha is left as it was.
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Return
AdvanceTrial:
        trialStep = trialStep Xor ConstantTable2.ConstantHashValue(339)
        Select Case trialStep
            Case -139
                ' Example: logHR0 0.2231, logHR1 0, scale 5 and ZAlpha 1.645 give 1.1155 - 1.645 =
                ' -0.53.
                upperZ = (logHR0 - logHR1) * scale - cox.ZAlpha
                trialStep = HypothesisSolverA.MapCodeToValue(95)
                GoTo AdvanceTrial
            Case -138
                ' Both normal tail probabilities are added and ConstantKeyValue(0) is subtracted.
                ' lowerZ uses logHR0 + logHR1, whereas upperZ uses their difference.
                cox.PowerTrial = ApproximationMath.StandardNormalCdf(upperZ) + ApproximationMath.StandardNormalCdf(lowerZ) - ConstantTable2.ConstantKeyValue(0)
                trialStep = -6
                GoTo AdvanceTrial
            Case -137
                lowerZ = (logHR0 + logHR1) * scale - cox.ZAlpha
                trialStep = -12
                GoTo AdvanceTrial
            Case -136
                ' A PowerTrial below ConstantKeyValue(5) is floored in FloorPower, which falls
                ' through into the cap. Either way BetaTrial is set from the clamped value.
                If Not (cox.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then GoTo CapPower
                trialStep = -5
                GoTo AdvanceTrial
            Case -135
                GoTo FloorPower
        End Select
StartTrial:
        trialStep = Support.ValueSource.SeedKey(74)
        GoTo AdvanceTrial
FloorPower:
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
CapPower:
        If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
        Return
ContinueShare:
        shareStep = 14
        GoTo AdvanceShare
    End Sub

    Private Enum CoxRegKey As Integer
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
        H0 = 10
        H1 = 11
        Beta = 12
        Alpha = 13
        Sw = 14
        COV = 15
        N1 = 16
        Power = 17
        N = 18
        K = 19
        Events1 = 20
        Events2 = 21
        E = 22
        DE = 23
        K1 = 24
    End Enum

    ''' <summary>
    ''' CoxRegAltKey repeats the CoxRegKey names but moves Power, N1, Events1, N, K, DE, E and K1,
    ''' and adds M and ZAlpha. The two numberings cannot be mixed.
    ''' </summary>
    Private Enum CoxRegAltKey As Integer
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
        H0 = 10
        H1 = 11
        Beta = 12
        Alpha = 13
        Sw = 14
        COV = 15
        Power = 16
        N1 = 17
        Events1 = 18
        N = 19
        K = 20
        Events2 = 21
        DE = 22
        E = 23
        M = 24
        K1 = 25
        ZAlpha = 26
    End Enum
End Module
