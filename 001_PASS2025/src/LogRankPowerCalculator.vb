''' <summary>
''' Computes power and required sample size for a two-group log-rank comparison in which group one's
''' hazard can change at time Te. LogRankHasegawaPrint loads one design from column Counter of X1
''' into the shared PowerTypes.LogRankHasegawaDType record. It derives hazards, medians and survival
''' from whichever pair the user entered, and writes them back to X1. LogRankHasegawaEnrollment then
''' steps across a grid of M time points, accumulating expected events and a drift statistic to
''' produce G.PowerTrial. LogRankHasegawaEnrollment2 and LogRankHasegawaSolveForN search for the
''' smallest sample that reaches G.Power: they grow a size until power is reached, then narrow it
''' between a failing and a passing size, running each try on a deep copy of G. The caller must fill
''' B, NumIntervals, pP, qQ, T0 and AltHypo beforehand, since no routine here sets them.
''' </summary>
Module LogRankPowerCalculator

#Region "Private Enums"

    ''' <summary>
    ''' Names design fields by integer value. The values are not in declaration order (M2 = 12 comes
    ''' before M1 = 13, and S2 = 14 before S1 = 15). Iterations shares the value 10 with W, so
    ''' converting 10 back to a name cannot tell the two apart.
    ''' </summary>
    Private Enum DesignField As Integer
        Mode = 0
        Power = 1
        Alpha = 2
        Gamma = 3
        Delta = 4
        Lambda = 5
        Rho = 6
        Tau = 7
        Sigma = 8
        Threshold = 9
        W = 10
        Iterations = 10
        Fraction = 22
        Variance = 11
        M1 = 13
        M2 = 12
        S1 = 15
        S2 = 14
        Count = 16
        Minimum = 17
        Epsilon = 18
        [Step] = 19
        Limit = 31
        Stage = 23
        Offset = 20
        Scale = 21
        H0 = 24
        H1 = 25
        Total = 26
        N1 = 27
        Margin = 28
        R = 29
        Ceiling = 30
    End Enum

#End Region

#Region "Private Sub Subroutines for Printing"

    ''' <summary>
    ''' Fills G from column Counter of X1, where each ConstantHashValue entry selects a row. It then
    ''' derives group sizes according to G.UseR and, for the SolveFor values in the listed cases,
    ''' rebuilds the hazard, median, survival and ratio fields and stores them back in X1. X1 is
    ''' both read and written, so calling this twice on one column can read back values written by
    ''' the first call.
    ''' </summary>
    Private Sub LogRankHasegawaPrint(ByVal Counter As Integer, ByRef G As PowerTypes.LogRankHasegawaDType, ByRef X1 As Double(,))
        Dim UseRVer1 As Integer
        G.Finish = ConstantTable2.ConstantHashValue(0)
        G.iter = ConstantTable2.ConstantHashValue(0)
        G.Alpha = X1(ConstantTable2.ConstantHashValue(2), Counter)
        G.Power = X1(ConstantTable2.ConstantHashValue(1), Counter)
        G.Ta = X1(ConstantTable2.ConstantHashValue(15), Counter)
        G.Te = X1(ConstantTable2.ConstantHashValue(6), Counter)
        G.Tf = X1(ConstantTable2.ConstantHashValue(8), Counter)
        G.T = G.Ta + G.Tf
        ' M is the number of grid steps that LogRankHasegawaEnrollment uses, and it needs G.B to
        ' be set already; e.g. Ta = 3, Tf = 2, B = 10 gives T = 5 and M = 50.
        G.M = CInt(System.Math.Floor(G.T * G.B))
        ' Atom is added to each grid time before that time is compared with Te in
        ' LogRankHasegawaEnrollment, so it shifts where group one's hazard switches.
        G.Atom = ConstantTable2.ConstantKeyValue(32)
        G.W = X1(ConstantTable2.ConstantHashValue(4), Counter)
        ' UseR decides how the two group sizes come from X1: 0 reads both directly, 1 treats row 7
        ' as a multiplier of N1, and 2 treats row 12 as a total to be split.
        UseRVer1 = G.UseR
        If UseRVer1 = 0 Then
            G.N1 = X1(ConstantTable2.ConstantHashValue(12), Counter)
            ' N1 is raised to the key-0 table value when it falls below it, so later ratios never
            ' start from a smaller group.
            If G.N1 < ConstantTable2.ConstantKeyValue(0) Then
                G.N1 = ConstantTable2.ConstantKeyValue(0)
            End If
            G.N2 = X1(ConstantTable2.ConstantHashValue(7), Counter)
        ElseIf UseRVer1 = 1 Then
            G.N1 = X1(ConstantTable2.ConstantHashValue(12), Counter)
            If G.N1 < ConstantTable2.ConstantKeyValue(0) Then
                G.N1 = ConstantTable2.ConstantKeyValue(0)
            End If
            ' For example, N1 = 40 with a multiplier of 1.5 gives N2 = Ceiling(60) = 60, and a
            ' multiplier of 1.51 gives Ceiling(60.4) = 61.
            G.N2 = System.Math.Ceiling(G.N1 * X1(ConstantTable2.ConstantHashValue(7), Counter))
        ElseIf UseRVer1 = 2 Then
            ' Row 12 is a total here; N1 takes the share given by row 7, scaled by the key-10
            ' table value and rounded up. N2 is the absolute remainder, so it is never negative
            ' even when the share exceeds the total.
            G.N1 = System.Math.Ceiling(X1(ConstantTable2.ConstantHashValue(12), Counter) * X1(ConstantTable2.ConstantHashValue(7), Counter) / ConstantTable2.ConstantKeyValue(10))
            If G.N1 < ConstantTable2.ConstantKeyValue(0) Then
                G.N1 = ConstantTable2.ConstantKeyValue(0)
            End If
            G.N2 = System.Math.Abs(X1(ConstantTable2.ConstantHashValue(12), Counter) - G.N1)
        End If
        G.N = G.N1 + G.N2
        ' The hazard fields are rebuilt and written to X1 only when SolveFor matches the row-1
        ' hash or lies in the row-12 range; for any other target the X1 hazard rows are not
        ' touched.
        Select Case G.SolveFor
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(1)
                ' Every derived field starts at the key-9 table value, so any field the chosen
                ' LinType cannot compute keeps that value when it is written back.
                G.HR = ConstantTable2.ConstantKeyValue(9)
                G.L0 = ConstantTable2.ConstantKeyValue(9)
                G.L1 = ConstantTable2.ConstantKeyValue(9)
                G.M0 = ConstantTable2.ConstantKeyValue(9)
                G.M1 = ConstantTable2.ConstantKeyValue(9)
                G.S0 = ConstantTable2.ConstantKeyValue(9)
                G.S1 = ConstantTable2.ConstantKeyValue(9)
                ' LinType tells which pair rows 25 and 24 hold; the other fields are derived from
                ' that pair. Each derivation is guarded by a comparison with the key-5 table value
                ' before Log or division is applied.
                Select Case G.LinType
                    Case 0
                        '             // User input first hazard, final hazard
                        G.L0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.L1 = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.L1 > ConstantTable2.ConstantKeyValue(5) Then
                            ' For example, L0 = 0.2 and L1 = 0.1 give HR = 0.5.
                            G.HR = G.L1 / G.L0
                        End If
                        ' A median is Log of the key-8 table value divided by the hazard, so it is
                        ' inversely proportional to the hazard: halving the hazard doubles the
                        ' median.
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.M0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L0
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.M1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L1
                        ' Survival here is Exp(-hazard) with no time factor, unlike case 5, which
                        ' multiplies by T0; e.g. L0 = 0.2 gives S0 ≈ 0.819.
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.S0 = System.Math.Exp(-G.L0)
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.S1 = System.Math.Exp(-G.L1)
                    Case 1
                        '            // User input first hazard, HR
                        G.L0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.HR = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.HR > ConstantTable2.ConstantKeyValue(5) Then
                            ' The second hazard is the first scaled by the ratio; e.g. L0 = 0.2
                            ' and HR = 0.5 give L1 = 0.1.
                            G.L1 = G.L0 * G.HR
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.M0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L0
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.M1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L1
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.S0 = System.Math.Exp(-G.L0)
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.S1 = System.Math.Exp(-G.L1)
                    Case 2
                        '                  // User input first median, median
                        G.M0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.M1 = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        If G.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            ' This is the same inverse relation as in cases 0 and 1, run in
                            ' reverse: the hazard comes from the median.
                            If G.M0 > ConstantTable2.ConstantKeyValue(5) Then G.L0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.M0
                        End If
                        If G.M1 > ConstantTable2.ConstantKeyValue(5) Then
                            If G.M1 > ConstantTable2.ConstantKeyValue(5) Then G.L1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.M1
                        End If
                        ' HR can only be formed once both medians have produced hazards; if either
                        ' median fails its guard, HR keeps its initial value.
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.L1 > ConstantTable2.ConstantKeyValue(5) Then
                            G.HR = G.L1 / G.L0
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.S0 = System.Math.Exp(-G.L0)
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.S1 = System.Math.Exp(-G.L1)
                    Case 3
                        '             // User input first median, HR
                        G.M0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.HR = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        If G.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            If G.M0 > ConstantTable2.ConstantKeyValue(5) Then G.L0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.M0
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.HR > ConstantTable2.ConstantKeyValue(5) Then
                            G.L1 = G.L0 * G.HR
                        End If
                        ' In this case the second median comes from the derived L1, so it reflects
                        ' HR and not a user value.
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.M1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L1
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.S0 = System.Math.Exp(-G.L0)
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.S1 = System.Math.Exp(-G.L1)
                    Case 4
                        '        // User input first survival, survival
                        G.S0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.S1 = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        ' Survival inputs become hazards only when T0 passes the guard, as
                        ' -Log(S)/T0; e.g. S0 = 0.8 at T0 = 2 gives L0 ≈ 0.1116. Without a usable
                        ' T0, both hazards keep their initial value.
                        If G.S0 > ConstantTable2.ConstantKeyValue(5) And G.S1 > ConstantTable2.ConstantKeyValue(5) And G.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim RateVer1 As Double
                            RateVer1 = ConstantTable2.ConstantKeyValue(5)
                            If G.T0 > ConstantTable2.ConstantKeyValue(5) Then RateVer1 = G.T0
                            If RateVer1 > ConstantTable2.ConstantKeyValue(5) Then
                                G.L0 = -System.Math.Log(G.S0) / RateVer1
                                G.L1 = -System.Math.Log(G.S1) / RateVer1
                                If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.L1 > ConstantTable2.ConstantKeyValue(5) Then
                                    G.HR = G.L1 / G.L0
                                Else
                                    G.HR = ConstantTable2.ConstantKeyValue(9)
                                End If
                            End If
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.L1 > ConstantTable2.ConstantKeyValue(5) Then
                            G.HR = G.L1 / G.L0
                        End If
                        ' S0 and S1 are not reassigned in this case, so the user's survival values
                        ' are what get written back to X1.
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.M0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L0
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.M1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L1
                    Case 5
                        ' // User input first survival, HR
                        G.S0 = X1(ConstantTable2.ConstantHashValue(25), Counter)
                        G.HR = X1(ConstantTable2.ConstantHashValue(24), Counter)
                        ' L0 comes from survival at T0 as in case 4; L1 is then derived from L0
                        ' and HR rather than from a second survival value.
                        If G.S0 > ConstantTable2.ConstantKeyValue(5) And G.HR > ConstantTable2.ConstantKeyValue(5) And G.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim RateVer1 As Double = ConstantTable2.ConstantKeyValue(5)
                            If G.T0 > ConstantTable2.ConstantKeyValue(5) Then RateVer1 = G.T0
                            If RateVer1 > ConstantTable2.ConstantKeyValue(5) Then
                                G.L0 = -System.Math.Log(G.S0) / RateVer1
                            End If
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) And G.HR > ConstantTable2.ConstantKeyValue(5) Then
                            G.L1 = G.L0 * G.HR
                        End If
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) And G.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            ' S1 is survival at T0, Exp(-L1·T0); e.g. L1 = 0.0558 and T0 = 2 give
                            ' S1 ≈ 0.894.
                            G.S1 = System.Math.Exp(-G.L1 * G.T0)
                        End If
                        If G.L0 > ConstantTable2.ConstantKeyValue(5) Then G.M0 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L0
                        If G.L1 > ConstantTable2.ConstantKeyValue(5) Then G.M1 = System.Math.Log(ConstantTable2.ConstantKeyValue(8)) / G.L1
                End Select
                ' The rebuilt values go back into fixed X1 rows so that the display and later
                ' passes read them from the column.
                X1(ConstantTable2.ConstantHashValue(3), Counter) = G.HR
                X1(ConstantTable2.ConstantHashValue(120), Counter) = G.L0
                X1(ConstantTable2.ConstantHashValue(31), Counter) = G.M0
                X1(ConstantTable2.ConstantHashValue(18), Counter) = G.S0
                X1(ConstantTable2.ConstantHashValue(4), Counter) = G.L1
                X1(ConstantTable2.ConstantHashValue(48), Counter) = G.M1
                X1(ConstantTable2.ConstantHashValue(67), Counter) = G.S1
                ' Print does not compute ET, so this row receives whatever value the last
                ' LogRankHasegawaEnrollment run left in G.
                X1(ConstantTable2.ConstantHashValue(121), Counter) = G.ET
        End Select
        G.Old1 = ConstantTable2.ConstantKeyValue(9)
        G.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes G.PowerTrial for the current N1 and N2 on a grid of M + 1 time points. It tracks
    ''' at-risk fractions per group, forms a weighted score-style numerator and variance from
    ''' per-interval deaths, and turns the result into power through the normal quantile and CDF. As
    ''' side effects it rebuilds G.FH and updates HR, N, W1, W2, E1, E2, ET and E.
    ''' </summary>
    Private Sub LogRankHasegawaEnrollment(ByRef G As PowerTypes.LogRankHasegawaDType)
        ' Both hazards must pass the guard; otherwise power is set to the key-5 table value, and
        ' FH, E1, E2 and ET keep their previous contents.
        If G.L1 > ConstantTable2.ConstantKeyValue(5) And G.L0 > ConstantTable2.ConstantKeyValue(5) Then
            Dim T1 As Double = ConstantTable2.ConstantKeyValue(0)
            ' T1 divides Alpha before the quantile is taken. It is the key-8 table value when
            ' AltHypo matches the row-12 hash, and the key-0 value otherwise.
            If G.AltHypo = ConstantTable2.ConstantHashValue(12) Then T1 = ConstantTable2.ConstantKeyValue(8)
            Dim Z1 As Double = ConstantTable2.ConstantKeyValue(0) - G.Alpha / T1
            Dim Z As Double = ApproximationMath.StandardNormalQuantile(Z1)
            Dim U1 As Double
            Dim N1G2 As Double
            Dim N2G2 As Double
            Dim N1G1 As Double
            Dim N2G1 As Double
            Dim NSum As Double
            Dim V1 As Double
            Dim A3pb As Double
            Dim N As Double
            Dim rito2 As Double
            Dim F As Double
            Dim KleinT0 As Double
            Dim SurvivalGroup2 As Double
            Dim BigLambda As Double
            ' U1 divides each hazard, turning it into a per-step death probability in the loops
            ' below.
            U1 = G.NumIntervals
            ' W splits each group into two parts; only the remainder (the G1 parts) feeds the
            ' weights. For example, N1 = 100 and W = 0.3 give N1G2 = 30 and N1G1 = 70.
            N1G2 = G.N1 * G.W
            N2G2 = G.N2 * G.W
            N1G1 = G.N1 - N1G2
            N2G1 = G.N2 - N2G2
            G.N = G.N1 + G.N2
            If N1G1 < ConstantTable2.ConstantKeyValue(0) Then N1G1 = ConstantTable2.ConstantKeyValue(0)
            ' An exact match of N1 with the key-5 table value forces that group's part to the same
            ' value, overriding the floor just applied.
            If G.N1 = ConstantTable2.ConstantKeyValue(5) Then
                N1G1 = ConstantTable2.ConstantKeyValue(5)
            End If
            If N2G1 < ConstantTable2.ConstantKeyValue(0) Then N2G1 = ConstantTable2.ConstantKeyValue(0)
            If G.N2 = ConstantTable2.ConstantKeyValue(5) Then
                N2G1 = ConstantTable2.ConstantKeyValue(5)
            End If
            NSum = N1G1 + N2G1
            ' W1 is group one's share of the combined total and W2 is the complement; e.g. N1G1 =
            ' N2G1 = 70 gives W1 = 0.5. These shares seed the at-risk recursion at index 0.
            G.W1 = N1G1 / NSum
            G.W2 = ConstantTable2.ConstantKeyValue(0) - G.W1
            G.E1 = ConstantTable2.ConstantKeyValue(5)
            G.E2 = ConstantTable2.ConstantKeyValue(5)
            G.ET = ConstantTable2.ConstantKeyValue(5)
            ' The loops below index FH from 0 through M, so this upper bound must reach M.
            ReDim G.FH(G.M + ConstantTable2.ConstantHashValue(1) - 1)
            ' A3pb is the width of one grid step; e.g. T = 5 and M = 50 give 0.1.
            A3pb = G.T / G.M
            '   // First-put time in G.FH(i).Tm
            For I As Integer = ConstantTable2.ConstantHashValue(0) To G.M Step ConstantTable2.ConstantHashValue(1)
                Select Case I
                    Case 0
                        G.FH(I).Tm = ConstantTable2.ConstantKeyValue(5)
                    Case G.M
                        G.FH(I).Tm = G.T
                    Case Else
                        G.FH(I).Tm = G.FH(I - ConstantTable2.ConstantHashValue(1)).Tm + A3pb
                End Select
                G.FH(I).h2 = G.L0
                If G.FH(I).Tm + G.Atom <= G.Te Then
                    G.FH(I).h1 = G.L0
                Else
                    G.FH(I).h1 = G.L1
                End If
            Next I
            G.FH(G.M).Tm = G.T
            ' N holds the horizon T and is used in the loss term below.
            N = G.T
            '   // Allocated in Time Correctly For Each Phase
            For I As Integer = ConstantTable2.ConstantHashValue(0) To G.M Step ConstantTable2.ConstantHashValue(1)
                Select Case I
                    Case 0
                        G.FH(I).N1 = G.W1
                        G.FH(I).N2 = G.W2
                    Case Else
                        '   // Need to figure out N1, N2, assuming rectangular
                        '         // approximation
                        If G.FH(I - ConstantTable2.ConstantHashValue(1)).Tm > G.Tf Then
                            F = U1 * (N - G.FH(I - ConstantTable2.ConstantHashValue(1)).Tm)
                            If F > ConstantTable2.ConstantKeyValue(5) Then
                                F = ConstantTable2.ConstantKeyValue(0) / F
                            Else
                                F = ConstantTable2.ConstantKeyValue(5)
                            End If
                        Else
                            F = ConstantTable2.ConstantKeyValue(5)
                        End If
                        KleinT0 = ConstantTable2.ConstantKeyValue(0) - G.FH(I - ConstantTable2.ConstantHashValue(1)).h1 / U1 - F
                        If KleinT0 < ConstantTable2.ConstantKeyValue(5) Then KleinT0 = ConstantTable2.ConstantKeyValue(5)
                        SurvivalGroup2 = ConstantTable2.ConstantKeyValue(0) - G.FH(I - ConstantTable2.ConstantHashValue(1)).h2 / U1 - F
                        If SurvivalGroup2 < ConstantTable2.ConstantKeyValue(5) Then SurvivalGroup2 = ConstantTable2.ConstantKeyValue(5)
                        G.FH(I).N1 = G.FH(I - ConstantTable2.ConstantHashValue(1)).N1 * KleinT0
                        If G.FH(I).N1 < ConstantTable2.ConstantKeyValue(5) Then G.FH(I).N1 = ConstantTable2.ConstantKeyValue(5)
                        G.FH(I).N2 = G.FH(I - ConstantTable2.ConstantHashValue(1)).N2 * SurvivalGroup2
                        If G.FH(I).N2 < ConstantTable2.ConstantKeyValue(5) Then G.FH(I).N2 = ConstantTable2.ConstantKeyValue(5)
                End Select
            Next I
            ' HR is recomputed from the hazards here, replacing whatever LogRankHasegawaPrint
            ' stored.
            G.HR = G.L1 / G.L0
            ' // Just for hazard group two since this is with respect
            '   // to first
            BigLambda = (G.Te * G.HR * G.L0 * (ConstantTable2.ConstantKeyValue(0) / G.HR - ConstantTable2.ConstantKeyValue(0)))
            BigLambda = System.Math.Exp(-BigLambda)
            ' For each interval except the last point, this loop computes expected deaths per
            ' group, the survival curves, the pooled survival Si weighted by W1 and W2, the weight
            ' ri built from pP and qQ, and the ratios Theta and Phi.
            For I As Integer = ConstantTable2.ConstantHashValue(0) To G.M - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                F = (G.FH(I).h1 / U1)
                rito2 = (G.FH(I).h2 / U1)
                G.FH(I).D1 = (F) * G.FH(I).N1
                G.FH(I).D2 = (rito2) * G.FH(I).N2
                G.FH(I).Di = (F) * G.FH(I).N1 + (rito2) * G.FH(I).N2
                G.FH(I).S2 = System.Math.Exp(-G.FH(I).h2 * G.FH(I).Tm)
                ' Before Te, group one uses group two's survival curve; afterwards it uses
                ' BigLambda·Exp(-h1·Tm).
                If G.FH(I).Tm + G.Atom < G.Te Then
                    G.FH(I).S1 = System.Math.Exp(-G.FH(I).h2 * G.FH(I).Tm)
                Else
                    G.FH(I).S1 = BigLambda * System.Math.Exp(-G.FH(I).h1 * G.FH(I).Tm)
                End If
                G.FH(I).Si = G.FH(I).S1 * G.W1 + G.FH(I).S2 * G.W2
                G.FH(I).ri = System.Math.Pow(G.FH(I).Si, G.pP) * System.Math.Pow(ConstantTable2.ConstantKeyValue(0) - G.FH(I).Si, G.qQ)
                ' Theta reduces to h1/h2, since U1 cancels: it is 1 before the switch and HR after
                ' it, e.g. 0.5.
                G.FH(I).Theta = F / rito2
                ' Phi is the at-risk ratio of group one to group two; it falls back to the key-5
                ' table value when group two has emptied, which avoids a division by zero.
                If G.FH(I).N2 > ConstantTable2.ConstantKeyValue(5) Then
                    G.FH(I).Phi = G.FH(I).N1 / G.FH(I).N2
                Else
                    G.FH(I).Phi = ConstantTable2.ConstantKeyValue(5)
                End If
            Next I
            Dim Z1tmp As Double = ConstantTable2.ConstantKeyValue(5)
            Dim Z2tmp As Double = ConstantTable2.ConstantKeyValue(5)
            Dim DiRi As Double
            Dim DiRiSq As Double
            Dim ThetaPhi As Double
            Dim tmp3 As Double
            Dim tmp4 As Double
            Dim tmp5 As Double
            ' Accumulates the drift numerator Σ Di·ri·(tmp3 − tmp4) and the variance Σ
            ' Di·ri²·tmp5. Intervals where Theta is 1 give tmp3 = tmp4, so they add nothing to the
            ' numerator.
            For I As Integer = ConstantTable2.ConstantHashValue(0) To G.M - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                DiRi = G.FH(I).Di * G.FH(I).ri
                DiRiSq = DiRi * G.FH(I).ri
                ThetaPhi = G.FH(I).Theta * G.FH(I).Phi
                tmp3 = ThetaPhi / (ConstantTable2.ConstantKeyValue(0) + ThetaPhi)
                tmp4 = G.FH(I).Phi / (ConstantTable2.ConstantKeyValue(0) + G.FH(I).Phi)
                tmp5 = tmp4 / (ConstantTable2.ConstantKeyValue(0) + G.FH(I).Phi)
                Z1tmp = Z1tmp + DiRi * (tmp3 - tmp4)
                Z2tmp = Z2tmp + DiRiSq * tmp5
                ' Expected events are scaled back to counts by NSum, because the at-risk values
                ' began as the shares W1 and W2.
                G.E1 = G.E1 + G.FH(I).D1 * NSum
                G.E2 = G.E2 + G.FH(I).D2 * NSum
            Next I
            G.ET = G.E1 + G.E2
            ' Abs keeps Sqrt defined if the variance sum comes out negative. For example, NSum =
            ' 140, Z1tmp = −0.02 and Z2tmp = 0.01 give E ≈ 11.83 × (−0.2) ≈ −2.37.
            G.E = System.Math.Sqrt(NSum) * (Z1tmp / System.Math.Sqrt(System.Math.Abs(Z2tmp)))
            ' Power uses |E|, so the direction of the effect does not matter; e.g. E = −2.37 with
            ' Z = 1.96 gives V1 ≈ 0.41 and power ≈ 0.66.
            V1 = System.Math.Abs(G.E) - Z
            G.PowerTrial = ApproximationMath.StandardNormalCdf(V1)
        Else
            G.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Finds the smallest N1 whose power reaches G.Power. Alpha1 is the N2 rule input: N2 is Alpha1
    ''' itself under UseR 0, N1·Alpha1 under 1, and N1·(key-10 value − Alpha1)/Alpha1 under 2,
    ''' rounded up in each case. For example, UseR 1 with Alpha1 = 2 and N1 = 50 gives N2 = 100.
    ''' </summary>
    Private Sub LogRankHasegawaEnrollment2(ByVal Alpha1 As Double, ByRef G As PowerTypes.LogRankHasegawaDType)
        Dim PowerA As Double = ConstantTable2.ConstantKeyValue(26)
        Dim NumTrials As Double = ConstantTable2.ConstantKeyValue(19)
        ' Trial runs work on a deep copy, so G keeps its inputs until the final evaluation at the
        ' chosen size.
        Dim Trial As PowerTypes.LogRankHasegawaDType = CType(WindowHelpers.DeepCopy(G), PowerTypes.LogRankHasegawaDType)
        Dim iLoc As Integer = ConstantTable2.ConstantHashValue(0)
        Dim BetaLower As Double = ConstantTable2.ConstantKeyValue(27)
        Dim BetaUpper As Double
        Dim PowerB As Double
        Dim N2Lower As Double
        Dim N2Upper As Double
        ' Growth phase: starting from the key-19 table value, N1 is multiplied by the key-20 value
        ' after each shortfall, for at most the row-541 hash count of tries.
        For I As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            Trial.N1 = NumTrials
            Select Case Trial.UseR
                Case 0
                    Trial.N2 = Alpha1
                Case 1
                    Trial.N2 = Trial.N1 * Alpha1
                Case 2
                    Trial.N2 = Trial.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha1) / Alpha1
            End Select
            Trial.N2 = System.Math.Ceiling(Trial.N2)
            LogRankHasegawaEnrollment(Trial)
            ' If power repeats exactly, more subjects no longer change it (for instance, when the
            ' hazard guard fails and power stays at the key-5 value). iLoc stays 0, and the search
            ' is reported as failed.
            If BetaLower = Trial.PowerTrial Then
                iLoc = ConstantTable2.ConstantHashValue(0)
                Exit For
            Else
                BetaLower = Trial.PowerTrial
            End If
            If Trial.PowerTrial >= G.Power Then
                NumTrials = Trial.N1
                iLoc = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                NumTrials *= ConstantTable2.ConstantKeyValue(20)
            End If
            ' PowerA, despite its name, holds the last N1 that fell short; it becomes the lower
            ' bracket for the narrowing phase.
            PowerA = Trial.N1
            ' Growth also stops once N1 exceeds GlobalState.MaxSampleSize; iLoc is still 0 then,
            ' so this also counts as failure.
            If PowerA > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next I
        If iLoc = ConstantTable2.ConstantHashValue(1) Then
            BetaUpper = ConstantTable2.ConstantKeyValue(20)
            PowerB = ConstantTable2.ConstantKeyValue(27)
            N2Lower = ConstantTable2.ConstantKeyValue(27)
            N2Upper = ConstantTable2.ConstantKeyValue(28)
            ' Narrowing phase: each round combines the failing N1 (PowerA) with the passing N1
            ' (NumTrials), rounds up, and tests the result. A pass moves the upper bracket and a
            ' fail moves the lower one.
            For loopj As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                Trial.N1 = (PowerA + NumTrials) / ConstantTable2.ConstantKeyValue(8)
                Trial.N1 = System.Math.Ceiling(Trial.N1)
                Select Case Trial.UseR
                    Case 0
                        Trial.N2 = Alpha1
                    Case 1
                        Trial.N2 = Trial.N1 * Alpha1
                    Case 2
                        Trial.N2 = Trial.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha1) / Alpha1
                End Select
                Trial.N2 = System.Math.Ceiling(Trial.N2)
                Trial.N = Trial.N1 + Trial.N2
                ' Because of the rounding up, the candidate stops changing once the brackets are
                ' adjacent; an exact repeat of both sizes ends the loop.
                If Trial.N1 = N2Lower And Trial.N2 = N2Upper Then
                    Exit For
                End If
                LogRankHasegawaEnrollment(Trial)
                If Trial.PowerTrial >= G.Power Then
                    NumTrials = Trial.N1
                    BetaUpper = Trial.PowerTrial
                Else
                    PowerA = Trial.N1
                    PowerB = Trial.PowerTrial
                End If
                ' The loop also ends once the power gap between the brackets is below the key-29
                ' tolerance.
                If BetaUpper - PowerB < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                N2Lower = Trial.N1
                N2Upper = Trial.N2
            Next loopj
            ' The final run uses the passing bracket, so G reports a power at or above the target.
            G.N1 = NumTrials
            Select Case G.UseR
                Case 0
                    G.N2 = Alpha1
                Case 1
                    G.N2 = G.N1 * Alpha1
                Case 2
                    G.N2 = G.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha1) / Alpha1
            End Select
            G.N2 = System.Math.Ceiling(G.N2)
            LogRankHasegawaEnrollment(G)
        Else
            ' Failure marks the outputs with the key-9 table value; under UseR 0, N2 keeps the
            ' value the user entered.
            G.N1 = ConstantTable2.ConstantKeyValue(9)
            G.N = ConstantTable2.ConstantKeyValue(9)
            G.Alpha = ConstantTable2.ConstantKeyValue(9)
            G.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            G.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case G.UseR
                Case 1
                    G.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2
                    G.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If
        ' BetaTrial is the complement of the achieved power, unless Power holds the key-9 marker.
        If G.Power = ConstantTable2.ConstantKeyValue(9) Then
            G.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            G.BetaTrial = ConstantTable2.ConstantKeyValue(0) - G.PowerTrial
        End If
    End Sub

    ''' <summary>
    ''' Same two-phase search as LogRankHasegawaEnrollment2, but over N2 with N1 held fixed. It
    ''' grows N2 from the key-19 table value by the key-20 factor, then narrows between the last
    ''' failing and the first passing N2.
    ''' </summary>
    Private Sub LogRankHasegawaSolveForN(ByRef G As PowerTypes.LogRankHasegawaDType)
        Dim N2Lower As Double = ConstantTable2.ConstantKeyValue(26)
        Dim N2Upper As Double = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set before the deep copy, so the trial copy and the final G share it.
        G.UseR = ConstantTable2.ConstantHashValue(0)
        Dim Trial As PowerTypes.LogRankHasegawaDType = CType(WindowHelpers.DeepCopy(G), PowerTypes.LogRankHasegawaDType)
        Dim iLoc As Integer = ConstantTable2.ConstantHashValue(0)
        Dim PrevPower As Double = ConstantTable2.ConstantKeyValue(27)
        Dim PowerUpper As Double
        Dim PowerLower As Double
        Dim LastN1 As Double
        Dim LastN2 As Double
        For I As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            Trial.N2 = N2Upper
            LogRankHasegawaEnrollment(Trial)
            If PrevPower = Trial.PowerTrial Then
                iLoc = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If
            PrevPower = Trial.PowerTrial
            If Trial.PowerTrial >= G.Power Then
                N2Upper = Trial.N2
                iLoc = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            N2Upper *= ConstantTable2.ConstantKeyValue(20)
            ' N2Lower records the last N2 that fell short, and the MaxSampleSize limit is checked
            ' against it.
            N2Lower = Trial.N2
            If N2Lower > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next I
        If iLoc = ConstantTable2.ConstantHashValue(1) Then
            PowerUpper = ConstantTable2.ConstantKeyValue(20)
            PowerLower = ConstantTable2.ConstantKeyValue(27)
            LastN1 = ConstantTable2.ConstantKeyValue(27)
            LastN2 = ConstantTable2.ConstantKeyValue(28)
            For loopj As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                Trial.N2 = (N2Lower + N2Upper) / ConstantTable2.ConstantKeyValue(8)
                Trial.N2 = System.Math.Ceiling(Trial.N2)
                ' Trial.N1 never changes in this method, so from the second round on only N2
                ' decides whether the candidate has repeated.
                If Trial.N1 = LastN1 And Trial.N2 = LastN2 Then
                    Exit For
                End If
                LogRankHasegawaEnrollment(Trial)
                If Trial.PowerTrial >= G.Power Then
                    N2Upper = Trial.N2
                    PowerUpper = Trial.PowerTrial
                Else
                    N2Lower = Trial.N2
                    PowerLower = Trial.PowerTrial
                End If
                If PowerUpper - PowerLower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                LastN1 = Trial.N1
                LastN2 = Trial.N2
            Next loopj
            ' The final run uses the passing N2, so the reported power meets the target.
            G.N2 = N2Upper
            LogRankHasegawaEnrollment(G)
        Else
            ' On failure, N2, Alpha, PowerTrial and BetaTrial are marked with the key-9 value, and
            ' N1 is left as given.
            G.N2 = ConstantTable2.ConstantKeyValue(9)
            G.Alpha = ConstantTable2.ConstantKeyValue(9)
            G.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            G.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If
        If G.Power = ConstantTable2.ConstantKeyValue(9) Then
            G.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            G.BetaTrial = ConstantTable2.ConstantKeyValue(0) - G.PowerTrial
        End If
    End Sub
#End Region

End Module
