''' <summary>
''' Computes the trial-level power of a matched-pair comparison of two proportions for one column of
''' the grid Q. LoadPairDetail fills a PowerTypes.CRMatchPairDetailType from rows of Q and from the
''' CRMatchPairType settings. It derives whichever of P1, Delta and the odds ratio Od was not
''' entered, copies Rho3/Tau3 into Rho2/Tau2 when MatchType is zero, and sets S1 and S2 from the L1
''' and L2 rows. ComputeTrialPower reads those fields, builds a standard deviation for the log-odds
''' difference, and writes PowerTrial, BetaTrial and N back into the same record, so the detail must
''' be loaded first. Both routines step through dispatch loops that XOR a state variable with table
''' values and run the matching case, so the order of steps comes from those values rather than from
''' line order.
''' </summary>
Module CrMatchPairSolver


    Private Enum MatchPhase
        Phase0 = 0
        Phase1 = 1
        Phase2 = 2
        Phase3 = 3
        Phase4 = 4
        Phase5 = 5
        Phase6 = 6
        Phase7 = 7
        Phase8 = 8
        R1 = 9
        Phase10 = 10
        Phase11 = 11
        T1 = 12
        T2 = 13
        Phase14 = 14
        Phase16 = 16
        Phase17 = 17
        Phase18 = 18
        Phase19 = 19
        Phase20 = 20
        Phase21 = 21
        Phase22 = 22
    End Enum


    ''' <summary>
    ''' Works on Pair in place. It sets ZAlpha from Alpha according to AltHypo. If the setup and
    ''' range checks pass, it computes a standard deviation for the log-odds difference and then
    ''' PowerTrial and BetaTrial. If the checks leave valid unequal to ConstantHashValue(1), both
    ''' outputs get ConstantKeyValue(9). N is recomputed on every path.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef Pair As PowerTypes.CRMatchPairDetailType)

        Dim q2 As Double, varFactor2 As Double, varFactor1 As Double, covScale As Double, covTerm1 As Double
        Dim covTerm2 As Double, covDenom As Double, stdDev As Double, logOddsDiff As Double
        Dim valid As Integer
        Dim power As Double, sProduct As Double, tProduct As Double, pq1 As Double, pq2 As Double
        Dim stRoot As Double, pqProduct As Double, info2 As Double, info1 As Double
        Dim q1 As Double
        Dim altHypo As Integer = Pair.AltHypo
        Dim logOdds1 As Double, logOdds2 As Double, ratio1 As Double, ratio2 As Double, covRatio As Double
        Dim altHypo2 As Integer
        Dim shift As Double
        Dim setupState As Integer, varianceState As Integer
        Dim setupFlag As Integer, rangeFlag As Integer, varianceFlag As Integer

        ' AltHypo is taken relative to ConstantHashValue(1). Offsets 0 and 1 use the full Alpha.
        ' Offset 2 divides Alpha by ConstantKeyValue(8) for the two-tailed power formula at the
        ' end. Any other AltHypo leaves ZAlpha as it was and later selects no power case.
        Select Case altHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                Pair.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Pair.Alpha)
            Case 1
                Pair.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Pair.Alpha)
            Case 2
                Pair.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Pair.Alpha / ConstantTable2.ConstantKeyValue(8))
                ' L9 only jumps back to L0, so the two-sided case continues with the same setup as
                ' the others.
                GoTo L9
        End Select
L0:
        ' q1 is the complement of P1 against ConstantKeyValue(0); it feeds the range check, pq1
        ' and the log odds of P1.
        q1 = ConstantTable2.ConstantKeyValue(0) - Pair.P1
        GoTo L2
L1:
        ' Setup dispatcher: each pass XORs setupState with ConstantHashValue(17) and runs one
        ' case. These cases reset the working values to ConstantKeyValue(9), compute q2 and set
        ' valid to ConstantHashValue(0); case 131 then screens Od, Delta and P1.
        setupState = setupState Xor ConstantTable2.ConstantHashValue(17)
        Select Case setupState
            Case 121
                varFactor2 = ConstantTable2.ConstantKeyValue(9)
                setupState = 8
                GoTo L1
            Case 122
                stdDev = ConstantTable2.ConstantKeyValue(9)
                setupState = 11
                GoTo L1
            Case 123
                valid = ConstantTable2.ConstantHashValue(0)
                setupState = 245
                GoTo L1
            Case 124
                covTerm1 = ConstantTable2.ConstantKeyValue(9)
                setupState = 247
                GoTo L1
            Case 125
                logOddsDiff = ConstantTable2.ConstantKeyValue(9)
                setupState = 13
                GoTo L1
            Case 126
                varFactor1 = ConstantTable2.ConstantKeyValue(9)
                setupState = 244
                GoTo L1
            Case 127
                q2 = ConstantTable2.ConstantKeyValue(0) - Pair.P2
                setupState = 15
                GoTo L1
            Case 128
                covDenom = ConstantTable2.ConstantKeyValue(9)
                setupState = 12
                GoTo L1
            Case 129
                covTerm2 = ConstantTable2.ConstantKeyValue(9)
                setupState = 246
                GoTo L1
            Case 130
                covScale = ConstantTable2.ConstantKeyValue(9)
                setupState = ConstantTable2.ConstantHashValue(4)
                GoTo L1
            Case 131
                ' Each of Od, Delta and P1 is compared with ConstantKeyValue(9), the marker
                ' LoadPairDetail writes when a value could not be derived. Unless one of these
                ' comparison flags equals ConstantHashValue(0), control goes to L3, setupFlag
                ' becomes 1, and both the range check and the variance work are skipped.
                If Not ((If(Pair.Od = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or _
                        (If(Pair.Delta = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or _
                        (If(Pair.P1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0))) Then GoTo L3
                setupState = 242
                GoTo L1
            Case 132
                setupFlag = 0
                GoTo L4
        End Select
L2:
        setupState = ConstantTable2.ConstantHashValue(25)
        GoTo L1
L3:
        setupFlag = 1
L4:
        If setupFlag = 0 Then
            ' Log(P/q) and the later divisions by info1, info2 and covDenom need all six of these
            ' values above ConstantKeyValue(5). If any one fails, rangeFlag is 1 and valid keeps
            ' the value left by the setup pass.
            If (Pair.S1 > ConstantTable2.ConstantKeyValue(5)) And (Pair.S2 > ConstantTable2.ConstantKeyValue(5)) And _
               (Pair.P1 > ConstantTable2.ConstantKeyValue(5)) And (Pair.P2 > ConstantTable2.ConstantKeyValue(5)) And _
               (q1 > ConstantTable2.ConstantKeyValue(5)) And (q2 > ConstantTable2.ConstantKeyValue(5)) Then
                rangeFlag = 0
            Else
                rangeFlag = 1
            End If
            If rangeFlag = 0 Then
                ' valid is raised before the variance pass; a failed guard in case 113 lowers it
                ' again at L7/L8.
                valid = ConstantTable2.ConstantHashValue(1)
                GoTo L6
L5:
                ' Variance dispatcher, keyed by ConstantHashValue(14). Several cases depend on
                ' others: pq1 and pq2 feed info1, info2 and pqProduct; sProduct and tProduct feed
                ' stRoot; stRoot feeds covTerm1 and covTerm2; pqProduct feeds covScale and
                ' covDenom. Any reordering of the state values must keep these dependencies.
                varianceState = varianceState Xor ConstantTable2.ConstantHashValue(14)
                Select Case varianceState
                    Case 112
                        ' Inflation for the second group grows with M minus ConstantKeyValue(0)
                        ' and with Rho1, weighted by S2 plus Tau1 times T2. varFactor1 in case 117
                        ' does the same for the first group with S1 and T1.
                        varFactor2 = ConstantTable2.ConstantKeyValue(0) + (Pair.M - ConstantTable2.ConstantKeyValue(0)) * (Pair.S2 + Pair.Tau1 * Pair.T2) * Pair.Rho1
                        varianceState = 3
                        GoTo L5
                    Case 113
                        If Not ((info2 > ConstantTable2.ConstantKeyValue(5)) And (info1 > ConstantTable2.ConstantKeyValue(5)) And _
                                (covDenom > ConstantTable2.ConstantKeyValue(5))) Then GoTo L7
                        varianceState = 245
                        GoTo L5
                    Case 114
                        ' Abs keeps Sqrt defined even when pqProduct comes out negative.
                        covScale = ConstantTable2.ConstantKeyValue(8) * System.Math.Sqrt(System.Math.Abs(pqProduct))
                        varianceState = 13
                        GoTo L5
                    Case 115
                        sProduct = Pair.S1 * Pair.S2
                        varianceState = 1
                        GoTo L5
                    Case 116
                        tProduct = Pair.T1 * Pair.T2
                        varianceState = 15
                        GoTo L5
                    Case 117
                        varFactor1 = ConstantTable2.ConstantKeyValue(0) + (Pair.M - ConstantTable2.ConstantKeyValue(0)) * (Pair.S1 + Pair.Tau1 * Pair.T1) * Pair.Rho1
                        varianceState = 14
                        GoTo L5
                    Case 118
                        info2 = Pair.M * Pair.S2 * pq2
                        varianceState = 0
                        GoTo L5
                    Case 119
                        pq2 = Pair.P2 * q2
                        varianceState = ConstantTable2.ConstantHashValue(3)
                        GoTo L5
                    Case 120
                        covTerm1 = (sProduct + Pair.Tau2 * stRoot) * Pair.Rho2
                        varianceState = 9
                        GoTo L5
                    Case 121
                        covDenom = Pair.M * sProduct * pqProduct
                        varianceState = 7
                        GoTo L5
                    Case 122
                        pq1 = Pair.P1 * q1
                        varianceState = 2
                        GoTo L5
                    Case 123
                        info1 = Pair.M * Pair.S1 * pq1
                        varianceState = 12
                        GoTo L5
                    Case 124
                        covTerm2 = (Pair.M - ConstantTable2.ConstantKeyValue(0)) * (sProduct + Pair.Tau3 * stRoot) * Pair.Rho3
                        varianceState = 4
                        GoTo L5
                    Case 125
                        ' The effect being tested is the difference of the two log odds; its sign
                        ' decides which one-sided case yields high power.
                        logOdds1 = System.Math.Log(Pair.P1 / q1)
                        logOdds2 = System.Math.Log(Pair.P2 / q2)
                        logOddsDiff = logOdds1 - logOdds2
                        varianceState = 6
                        GoTo L5
                    Case 126
                        ' Abs stops Sqrt from returning NaN when the product is negative.
                        stRoot = System.Math.Sqrt(System.Math.Abs(sProduct * tProduct))
                        varianceState = 10
                        GoTo L5
                    Case 127
                        pqProduct = pq1 * pq2
                        varianceState = 5
                        GoTo L5
                    Case 128
                        varianceFlag = 0
                        GoTo L8
                End Select
L6:
                varianceState = ConstantTable2.ConstantHashValue(24)
                GoTo L5
L7:
                varianceFlag = 1
L8:
                If varianceFlag = 0 Then
                    ' The variance of the log-odds difference is the sum of the two per-group
                    ' ratios minus the scaled covariance. For example, ratio1 = 0.5, ratio2 = 0.3
                    ' and covRatio = 0.2 give stdDev = Sqrt(0.6) ≈ 0.775. Abs hides a negative sum
                    ' rather than rejecting it.
                    ratio2 = varFactor2 / info2
                    ratio1 = varFactor1 / info1
                    covRatio = covScale * (covTerm1 + covTerm2) / covDenom
                    stdDev = System.Math.Sqrt(System.Math.Abs(ratio2 + ratio1 - covRatio))
                Else
                    valid = ConstantTable2.ConstantHashValue(0)
                End If
            End If
        End If

        ' Power follows the normal approximation, with the standardized effect
        ' Sqrt(K)·logOddsDiff/stdDev. For example, with K = 4, logOddsDiff = 0.5, stdDev = 1 and
        ' ZAlpha = 1.645, case 0 gives Φ(1.0 − 1.645) = Φ(−0.645) ≈ 0.259. Case 1 flips the sign
        ' of the effect. Case 2 adds both tails around the shift.
        If valid = ConstantTable2.ConstantHashValue(1) Then
            altHypo2 = Pair.AltHypo
            Select Case altHypo2 - ConstantTable2.ConstantHashValue(1)
                Case 0
                    power = ApproximationMath.StandardNormalCdf(System.Math.Sqrt(Pair.K) * logOddsDiff / stdDev - Pair.ZAlpha)
                Case 1
                    power = ApproximationMath.StandardNormalCdf(-System.Math.Sqrt(Pair.K) * logOddsDiff / stdDev - Pair.ZAlpha)
                Case 2
                    shift = -System.Math.Sqrt(Pair.K) * logOddsDiff / stdDev
                    power = ApproximationMath.StandardNormalCdf(shift - Pair.ZAlpha) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(shift + Pair.ZAlpha)
            End Select
            Pair.PowerTrial = power
            ' BetaTrial is the complement of PowerTrial against ConstantKeyValue(0).
            Pair.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Pair.PowerTrial
            GoTo L10
        End If
        ' Reached when the setup or range checks fail or the variance guard trips; both outputs
        ' carry the ConstantKeyValue(9) marker.
        Pair.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        Pair.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        GoTo L10
L9:
        GoTo L0
L10:
        ' N is K·M scaled by ConstantKeyValue(8) and is set even when power could not be computed;
        ' for example, K = 10 and M = 3 give 30 times ConstantKeyValue(8).
        Pair.N = Pair.K * Pair.M * ConstantTable2.ConstantKeyValue(8)
    End Sub


    ''' <summary>
    ''' Loads the detail record for one column of Q. It reads the numeric inputs from fixed rows and
    ''' the mode fields from settings. P1Type decides whether row ConstantHashValue(6) holds P1,
    ''' Delta or Od, and the other two are derived from it. It also clears the status codes and the
    ''' power outputs. Q is written back when MatchType is zero.
    ''' </summary>
    Private Sub LoadPairDetail(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, _
    ByRef powerOut As Double, ByRef betaOut As Double, ByRef detail As PowerTypes.CRMatchPairDetailType, _
    ByRef Q As Double(,), ByRef settings As PowerTypes.CRMatchPairType)

        Dim p1Type As Integer
        Dim odds1 As Double, odds2 As Double
        Dim matchType As Integer
        Dim oddsA As Double, oddsB As Double
        Dim loadState As Integer, matchState As Integer, oddsState As Integer
        Dim rangeFlag As Integer, matchFlag As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' Load dispatcher, keyed by ConstantHashValue(104). It reads Alpha, K, M, Power, L1, L2
        ' and P2 from their Q rows and copies MatchType, P1Type, AltHypo and InSolveFor from
        ' settings. Case 126 needs p1Type from case 135 and P2 from case 131, because every branch
        ' uses P2.
        loadState = loadState Xor ConstantTable2.ConstantHashValue(104)
        Select Case loadState
            Case 122
                detail.L2 = Q(ConstantTable2.ConstantHashValue(8), column)
                GoTo L14
            Case 123
                detail.Alpha = Q(ConstantTable2.ConstantHashValue(2), column)
                loadState = 14
                GoTo L0
            Case 124
                detail.K = Q(ConstantTable2.ConstantHashValue(12), column)
                loadState = 244
                GoTo L0
            Case 125
                detail.MatchType = settings.MatchType
                loadState = 13
                GoTo L0
            Case 126
                ' P1Type 0 means P1 was entered, 1 means Delta, and 2 means Od. Any other value
                ' leaves all three unset and the loop continues with state 250.
                Select Case p1Type
                    Case 0 : GoTo L2
                    Case 1 : GoTo L6
                    Case 2 : GoTo L7
                End Select
                loadState = 250
                GoTo L0
            Case 127
                detail.P1Type = settings.P1Type
                loadState = 243
                GoTo L0
            Case 128
                detail.L1 = Q(ConstantTable2.ConstantHashValue(15), column)
                loadState = 8
                GoTo L0
            Case 129
                detail.Power = Q(ConstantTable2.ConstantHashValue(1), column)
                loadState = 9
                GoTo L0
            Case 130
                detail.InSolveFor = settings.InSolveFor
                loadState = 15
                GoTo L0
            Case 131
                detail.P2 = Q(ConstantTable2.ConstantHashValue(24), column)
                loadState = 245
                GoTo L0
            Case 132
                errorCode = ConstantTable2.ConstantHashValue(0)
                loadState = 247
                GoTo L0
            Case 133
                detail.AltHypo = settings.AltHypo
                loadState = 240
                GoTo L0
            Case 134
                detail.M = Q(ConstantTable2.ConstantHashValue(7), column)
                loadState = 242
                GoTo L0
            Case 135
                p1Type = detail.P1Type
                loadState = 12
                GoTo L0
            Case 136
                GoTo L8
        End Select
L1:
        loadState = ConstantTable2.ConstantHashValue(503)
        GoTo L0
L2:
        ' P1 mode: the odds loop forms the odds of P1 and P2, sets Delta = P1 − P2, and divides
        ' the odds to get Od. If odds2 fails its test against ConstantKeyValue(5), L5 sets Od to
        ' the ConstantKeyValue(9) marker instead.
        detail.P1 = Q(ConstantTable2.ConstantHashValue(6), column)
        GoTo L4
L3:
        oddsState = oddsState Xor ConstantTable2.ConstantHashValue(138)
        Select Case oddsState
            Case -115
                odds1 = detail.P1 / (ConstantTable2.ConstantKeyValue(0) - detail.P1)
                oddsState = -23
                GoTo L3
            Case -114
                detail.Delta = detail.P1 - detail.P2
                oddsState = -12
                GoTo L3
            Case -113
                detail.Od = odds1 / odds2
                oddsState = -21
                GoTo L3
            Case -112
                odds2 = detail.P2 / (ConstantTable2.ConstantKeyValue(0) - detail.P2)
                oddsState = Support.ValueSource.SeedKey(89)
                GoTo L3
            Case -111
                If Not (odds2 > ConstantTable2.ConstantKeyValue(5)) Then GoTo L5
                oddsState = -10
                GoTo L3
            Case -110
                GoTo L8
        End Select
L4:
        oddsState = Support.ValueSource.SeedKey(74)
        GoTo L3
L5:
        detail.Od = ConstantTable2.ConstantKeyValue(9)
        GoTo L8

L6:
        ' Delta mode: P1 is rebuilt as Delta + P2; for example, P2 = 0.3 and Delta = 0.2 give P1 =
        ' 0.5. If either range comparison of P1 against ConstantKeyValue(5) and
        ' ConstantKeyValue(0) yields the flag ConstantHashValue(0), P1 and Od are both marked with
        ' ConstantKeyValue(9). ComputeTrialPower later screens for that marker.
        detail.Delta = Q(ConstantTable2.ConstantHashValue(6), column)
        detail.P1 = detail.Delta + detail.P2
        If (If(Not (detail.P1 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or _
           (If(Not (detail.P1 >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            rangeFlag = 0
        Else
            rangeFlag = 1
        End If
        If rangeFlag = 0 Then
            detail.P1 = ConstantTable2.ConstantKeyValue(9)
            detail.Od = ConstantTable2.ConstantKeyValue(9)
            GoTo L8
        End If
        oddsA = detail.P1 / (ConstantTable2.ConstantKeyValue(0) - detail.P1)
        oddsB = detail.P2 / (ConstantTable2.ConstantKeyValue(0) - detail.P2)
        ' The odds ratio is formed only when oddsB passes the ConstantKeyValue(5) test, which
        ' keeps the division defined.
        If oddsB > ConstantTable2.ConstantKeyValue(5) Then
            detail.Od = oddsA / oddsB
            GoTo L8
        End If
        detail.Od = ConstantTable2.ConstantKeyValue(9)
        GoTo L8

L7:
        ' Od mode: P1 is solved from the entered Od and P2, then Delta follows from P1 and P2.
        detail.Od = Q(ConstantTable2.ConstantHashValue(6), column)
        detail.P1 = detail.Od * detail.P2 / (ConstantTable2.ConstantKeyValue(0) - detail.P2 + detail.Od * detail.P2)
        detail.Delta = detail.P1 - detail.P2

L8:
        ' Rho1 is read for every P1Type. The match loop that follows reads Rho2, Rho3, Tau1, Tau2
        ' and Tau3, then checks MatchType.
        detail.Rho1 = Q(ConstantTable2.ConstantHashValue(25), column)
        GoTo L10
L9:
        matchState = matchState Xor ConstantTable2.ConstantHashValue(173)
        Select Case matchState
            Case 112
                matchType = settings.MatchType
                matchState = 7
                GoTo L9
            Case 113
                detail.Tau2 = Q(ConstantTable2.ConstantHashValue(48), column)
                matchState = 5
                GoTo L9
            Case 114
                detail.Tau1 = Q(ConstantTable2.ConstantHashValue(31), column)
                matchState = 2
                GoTo L9
            Case 115
                detail.Rho3 = Q(ConstantTable2.ConstantHashValue(3), column)
                matchState = 1
                GoTo L9
            Case 116
                If matchType = 0 Then GoTo L11
                matchState = 4
                GoTo L9
            Case 117
                detail.Rho2 = Q(ConstantTable2.ConstantHashValue(4), column)
                matchState = ConstantTable2.ConstantHashValue(0)
                GoTo L9
            Case 118
                detail.Tau3 = Q(ConstantTable2.ConstantHashValue(18), column)
                matchState = 3
                GoTo L9
            Case 119
                matchFlag = 0
                GoTo L12
        End Select
L10:
        matchState = ConstantTable2.ConstantHashValue(8)
        GoTo L9
L11:
        matchFlag = 1
L12:
        ' When MatchType is zero, Rho2 and Tau2 take the Rho3 and Tau3 values. They are also
        ' written back into Q, so the grid shows the correlations that were actually used.
        If matchFlag <> 0 Then
            detail.Rho2 = detail.Rho3
            detail.Tau2 = detail.Tau3
            Q(ConstantTable2.ConstantHashValue(4), column) = detail.Rho2
            Q(ConstantTable2.ConstantHashValue(48), column) = detail.Tau2
        End If

        ' T1 and T2 come from the L1 and L2 rows, and S1 and S2 are their complements.
        ' ComputeTrialPower requires both S values to be above ConstantKeyValue(5).
        detail.T1 = detail.L1
        detail.T2 = detail.L2
        detail.S1 = ConstantTable2.ConstantKeyValue(0) - detail.T1
        detail.S2 = ConstantTable2.ConstantKeyValue(0) - detail.T2
        ' Primes the outputs: settings.PowerTrial starts at ConstantKeyValue(5), and the caller's
        ' power and beta start at the ConstantKeyValue(9) marker.
        settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        powerOut = ConstantTable2.ConstantKeyValue(9)
        betaOut = ConstantTable2.ConstantKeyValue(9)

        Exit Sub
L14:
        ' Reached right after L2 is read in case 122; returns to the load loop with the next
        ' state.
        loadState = 241
        GoTo L0
    End Sub

End Module
