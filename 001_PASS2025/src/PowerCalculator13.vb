' Computes power, beta and actual significance level for tests that compare two independent
' proportions, using either normal-approximation formulas or exact enumeration of every pair of
' binomial outcomes. SetupSinglePower and SetupUpperLowerPower read one row of the P2Arr grid into
' P2, convert the entered parameters into proportions and every parameter form, pick the sample
' sizes, set critical values and decide which entries of P.T are active. ComputeExactPower (one
' null value) and ComputeApproxPower (upper and lower null bounds) then read those sizes, critical
' values and Active flags, and write per-test results into P.T. During enumeration those routines
' score each outcome through ComputeTestZScores or ComputeUpperLowerZ. ConstantKeyValue(9) serves
' throughout as a marker for a value that was not computed, and the loops skip any test whose
' statistic carries it.
Imports System.Math

Module PowerCalculator13

    ''' <summary>
    ''' Sets P2.ZCrit from the standard normal quantile at a tail area chosen by the alternative:
    ''' Alpha for Positive, 1 - Alpha for Negative, and Alpha / 2 otherwise. For example, a
    ''' two-sided test with Alpha = 0.05 uses 0.025. Unlike ComputeCriticalValues, it keeps the sign
    ''' of the quantile, so one-sided rejection rules that compare against ZCrit directly see the
    ''' correct side.
    ''' </summary>
    Public Sub ComputeZCrit(ByRef P2 As PowerTypes.P2Type)

        '   Calculate Z critical value for the normal approximation

        Dim AlphaTrial As Double

        With P2
            Select Case .AltHypo
                Case Enums._AltHypo.Positive
                    AlphaTrial = .Alpha
                Case Enums._AltHypo.Negative
                    AlphaTrial = 1 - .Alpha
                Case Else
                    AlphaTrial = .Alpha / 2
            End Select
            .ZCrit = ApproximationMath.StandardNormalQuantile(AlphaTrial)
        End With

    End Sub

    ''' <summary>
    ''' Loads row Row of P2Arr into P2 for a test against a single null value. It derives the
    ''' alternative and null proportions, fills the difference, ratio and odds-ratio forms of both
    ''' and writes them back to the grid. It also activates the tests to evaluate, reads alpha, beta
    ''' and the size input, and derives N1, N2, M1 and M2. It ends by computing critical values, so
    ''' P2 is ready for ComputeExactPower when it returns.
    ''' </summary>
    Public Sub SetupSinglePower(ByRef ColP As Integer, ByRef ColSolve As Integer, ByRef Row As Integer, ByRef Alpha As Double, ByRef Beta As Double, ByRef P2 As PowerTypes.P2Type, ByRef P2Arr(,) As Double, ByRef P As PowerTypes.PassP2Type)

        Dim I As Integer
        Dim Status As Integer

        ' Both column outputs are cleared on every call, so callers never see values left over
        ' from an earlier row.
        ColP = 0
        ColSolve = 0

        P2.AltHypo = P.AltHypo

        ' SolveFor = 2 means the alternative proportion is the unknown, so a starting guess is
        ' placed in P1H1 instead of reading one from the grid.
        If P.SolveFor = 2 Then

            P2.P2 = P2Arr(2, Row)
            ' A null entry that still holds the not-computed marker defaults to the reference
            ' proportion P2, which makes the null difference zero.
            If P2Arr(ConstantTable2.ConstantHashValue(6), Row) = ConstantTable2.ConstantKeyValue(9) Then P2Arr(ConstantTable2.ConstantHashValue(6), Row) = P2.P2

            ' Search selects which side of P2 the guess starts on. With P2 = 0.4, Search = 0
            ' starts at 0.2 and any other value starts at (1 + 0.4) / 2 = 0.7. Both lie strictly
            ' between 0 and 1 whenever P2 does.
            If P.Search = 0 Then
                P2.P1H1.Value = P2.P2 / 2
            Else
                P2.P1H1.Value = (1 + P2.P2) / 2
            End If

            ' The guess is written back to column 1 so the grid shows the value the search starts
            ' from.
            P2Arr(1, Row) = P2.P1H1.Value

            ' Mode 0 converts the null entry, given in the form selected by P.ParmType, into a
            ' proportion using P2 as the reference. The result lands in P1H0.Value.
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(6), Row), P2.P2, P2.P1H0.Value, Status)

        Else

            P2.P2 = P2Arr(2, Row)
            If P2Arr(ConstantTable2.ConstantHashValue(6), Row) = ConstantTable2.ConstantKeyValue(9) Then P2Arr(ConstantTable2.ConstantHashValue(6), Row) = P2.P2

            ' When the alternative is known, both the alternative and null entries go through the
            ' same mode-0 conversion. This gives the later code proportions regardless of the form
            ' the user typed.
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(1, Row), P2.P2, P2.P1H1.Value, Status)
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(6), Row), P2.P2, P2.P1H0.Value, Status)

        End If

        '   Alternative proportion in all parameter forms
        PowerCalculator10.DeriveBoundedValue(2, 1, P2.P1H1.Difference, P2.P2, P2.P1H1.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 2, P2.P1H1.Ratio, P2.P2, P2.P1H1.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 3, P2.P1H1.OddsRatio, P2.P2, P2.P1H1.Value, Status)

        ' The four forms of the alternative are copied into fixed grid columns so the output can
        ' show every form, not only the one that was entered.
        P2Arr(ConstantTable2.ConstantHashValue(24), Row) = P2.P1H1.Value
        P2Arr(ConstantTable2.ConstantHashValue(25), Row) = P2.P1H1.Difference
        P2Arr(ConstantTable2.ConstantHashValue(4), Row) = P2.P1H1.Ratio
        P2Arr(ConstantTable2.ConstantHashValue(3), Row) = P2.P1H1.OddsRatio

        '   Null proportion in all parameter forms
        If P2.ParmType = -1 Then
            ' A ParmType of -1 converts the null difference with type -1 instead of 1, so the null
            ' difference follows the caller's parameter convention while the ratio and odds ratio
            ' are always derived the same way.
            PowerCalculator10.DeriveBoundedValue(2, -1, P2.P1H0.Difference, P2.P2, P2.P1H0.Value, Status)
        Else
            PowerCalculator10.DeriveBoundedValue(2, 1, P2.P1H0.Difference, P2.P2, P2.P1H0.Value, Status)
        End If
        PowerCalculator10.DeriveBoundedValue(2, 2, P2.P1H0.Ratio, P2.P2, P2.P1H0.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 3, P2.P1H0.OddsRatio, P2.P2, P2.P1H0.Value, Status)

        ' These are the null counterparts of the alternative columns above, stored in their own
        ' fixed columns.
        P2Arr(ConstantTable2.ConstantHashValue(31), Row) = P2.P1H0.Value
        P2Arr(ConstantTable2.ConstantHashValue(48), Row) = P2.P1H0.Difference
        P2Arr(ConstantTable2.ConstantHashValue(18), Row) = P2.P1H0.Ratio
        P2Arr(ConstantTable2.ConstantHashValue(67), Row) = P2.P1H0.OddsRatio

        With P
            ' When comparisons or plots are requested, several tests are evaluated together.
            ' Otherwise only WhichTest is evaluated. Every activated test gets zeroed ActAlpha and
            ' PowerTrial so later sums start clean.
            If .ShowCompare Or .P.ShowPlots >= 2 Then
                Select Case .ParmType
                    ' For ParmType -1 to 1, every test from 0 to NumTests is activated.
                    Case -1 To 1
                        For I = 0 To .NumTests
                            .T(I).Active = 1
                            .T(I).ActAlpha = 0
                            .T(I).PowerTrial = 0
                        Next I

                    ' For the ratio form, only tests 5 to 7 are activated. The others are switched
                    ' off and their results set to the not-computed marker, so output routines can
                    ' tell them apart from a true zero.
                    Case 2
                        For I = 0 To .NumTests
                            Select Case I
                                Case 5 To 7
                                    .T(I).Active = 1
                                    .T(I).ActAlpha = 0
                                    .T(I).PowerTrial = 0
                                Case Else
                                    .T(I).Active = 0
                                    .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                    .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                            End Select
                        Next I

                    ' For any other ParmType, only tests 5 and 6 stay active in comparison mode.
                    Case Else
                        For I = 0 To .NumTests
                            Select Case I
                                Case 5 To 6
                                    .T(I).Active = 1
                                    .T(I).ActAlpha = 0
                                    .T(I).PowerTrial = 0
                                Case Else
                                    .T(I).Active = 0
                                    .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                    .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                            End Select
                        Next I
                End Select

            Else
                ' In single-test mode, the selected test is switched on or off by the same
                ' ParmType rules. No other entry of P.T is touched, so they keep whatever state
                ' they already had.
                I = .WhichTest
                Select Case .ParmType
                    Case -1 To 1
                        .T(I).Active = 1
                        .T(I).ActAlpha = 0
                        .T(I).PowerTrial = 0

                    Case 2
                        Select Case .WhichTest
                            Case 5 To 7
                                .T(I).Active = 1
                                .T(I).ActAlpha = 0
                                .T(I).PowerTrial = 0
                            Case Else
                                .T(I).Active = 0
                                .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select

                    Case Else
                        Select Case .WhichTest
                            Case 5 To 7
                                .T(I).Active = 1
                                .T(I).ActAlpha = 0
                                .T(I).PowerTrial = 0
                            Case Else
                                .T(I).Active = 0
                                .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select
                End Select
            End If
        End With ' P

        ' Columns 3, 4 and 5 of the row hold alpha, beta and the size input. M is raised to at
        ' least 1 so the sample-size step never works from a zero or negative size.
        P2.Alpha = P2Arr(3, Row)
        P2.Beta = P2Arr(4, Row)
        P2.M = P2Arr(5, Row)
        If P2.M < 1 Then P2.M = 1
        ' The allocation ratio is read from the grid only when UseR = 1. Otherwise P2.NRatio keeps
        ' its earlier value.
        If P.UseR = 1 Then P2.NRatio = P2Arr(ConstantTable2.ConstantHashValue(8), Row)
        ' Derives the group sizes N1, N2 and the values M1, M2 from M, the alternative and
        ' reference proportions, and the ratio column. Everything after this line depends on those
        ' sizes.
        StepMath.ComputeNextStepExact(P.CC, P.CC1, P.UseR, P2.M, P2.P1H1.Value, P2.P2, P2Arr(ConstantTable2.ConstantHashValue(8), Row), P2.N1, P2.N2, P2.M1, P2.M2)
        P2.Power = 1 - P2.Beta

        ' ComputeTCrit reads N1 + N2 for its degrees of freedom, so it must run after the sizes
        ' have been set.
        Call ComputeTCrit(P2)
        ' The ByRef Alpha and Beta outputs are returned as the not-computed marker, so callers do
        ' not mistake them for results.
        Alpha = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Sets both ZCrit and TCrit from the same alternative-dependent tail area that ComputeZCrit
    ''' uses. The t quantile uses degrees of freedom equal to the whole part of N1 + N2 - 2, floored
    ''' at 1.
    ''' </summary>
    Public Sub ComputeTCrit(ByRef P2 As PowerTypes.P2Type)

        '   Calculate Z and T critical values

        Dim AlphaTrial, K As Double

        With P2
            Select Case .AltHypo
                Case Enums._AltHypo.Positive
                    AlphaTrial = .Alpha
                Case Enums._AltHypo.Negative
                    AlphaTrial = 1 - .Alpha
                Case Else
                    AlphaTrial = .Alpha / 2
            End Select
            .ZCrit = ApproximationMath.StandardNormalQuantile(AlphaTrial)

            ' For example, N1 = 10 and N2 = 12 give K = 20. With N1 = N2 = 1, K would be 0 and is
            ' raised to 1, because the t quantile needs at least one degree of freedom.
            K = Int(.N1 + .N2 - 2)
            If K < 1 Then K = 1
            .TCrit = ApproximationMath.StudentTQuantile(AlphaTrial, K)
        End With

    End Sub

    ''' <summary>
    ''' Scores one outcome, X1 successes of N1 and X2 of N2, with each active test. Each result goes
    ''' into P.T(I).ZCalc. Differences are taken as group 1 minus group 2 and negated, so a larger
    ''' group-1 proportion gives a smaller statistic. Tests that are inactive or cannot be scored
    ''' keep the not-computed marker.
    ''' </summary>
    Public Sub ComputeZTestTrials(ByRef X1 As Integer, ByRef X2 As Integer, ByRef N1 As Integer, ByRef N2 As Integer, ByRef P2 As PowerTypes.P2Type, ByRef P As PowerTypes.PassP2Type)

        Dim Stats As PassStructures.SampleStats
        Dim DNum, SE, Expected, PHat1, PHat2, Q1, Q2, Diff As Double
        Dim I As Integer

        Stats.N1 = N1
        Stats.N2 = N2
        Stats.N = N1 + N2
        Stats.X11 = X1
        Stats.X21 = X2
        ' The table is filled as successes (X11, X21) and failures (X12, X22) per group, so the
        ' failure cells follow from the sizes.
        Stats.X12 = N1 - X1
        Stats.X22 = N2 - X2
        Stats.StatCount = 0
        Stats.ZeroMethod = P.ZeroMethod
        Stats.StatTail = P.ZeroValue
        ' The rest of this method reads Stats.P, StatScale, StatShift, M1 and M2 after this call.
        ' NormalizeTable is therefore where those values come from, with ZeroMethod and ZeroValue
        ' passed along as the table's zero handling.
        NumericalMethods.NormalizeTable(Stats)

        ' DNum is the group-1 estimate minus the group-2 estimate, the observed difference that
        ' tests 1 to 4 scale.
        DNum = Stats.StatScale - Stats.StatShift

        ' Every ZCalc is reset first, so a test that is skipped below, because it is inactive or
        ' fails a guard, keeps the marker that the enumeration loops use to exclude it.
        For I = 0 To P.NumTests
            P.T(I).ZCalc = ConstantTable2.ConstantKeyValue(9)
        Next I

        If P.T(1).Active Then
            ' Test 1 uses the pooled estimate Stats.P for both groups in the standard error. A
            ' zero standard error leaves the statistic at the marker instead of dividing by zero.
            SE = TrialPowerCalculator.ComputeStandardError(Stats.P, Stats.P, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            If SE > 0 Then P.T(1).ZCalc = -DNum / SE
        End If

        If P.T(2).Active Then
            ' Test 2 uses the separate group estimates in the standard error, so each group
            ' contributes its own variance.
            SE = TrialPowerCalculator.ComputeStandardError(Stats.StatScale, Stats.StatShift, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            If SE > 0 Then P.T(2).ZCalc = -DNum / SE
        End If

        If P.T(3).Active Then
            SE = TrialPowerCalculator.ComputeStandardError(Stats.P, Stats.P, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            ' This is test 1 with a continuity correction: the absolute difference is reduced by
            ' ConstantKeyValue(11) * (1/N1 + 1/N2), then given back the sign of -DNum. With N1 =
            ' N2 = 20, the factor (1/N1 + 1/N2) is 0.1.
            If SE > 0 Then P.T(3).ZCalc = (Abs(-DNum) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE * Sign(-DNum)
        End If

        If P.T(4).Active Then
            SE = TrialPowerCalculator.ComputeStandardError(Stats.StatScale, Stats.StatShift, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            ' Test 4 applies the same correction to test 2's unpooled standard error.
            If SE > 0 Then P.T(4).ZCalc = (Abs(-DNum) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE * Sign(-DNum)
        End If

        ' Test 5 compares X11 with its expected count given the margins, N1 * M1 / N, using the
        ' hypergeometric-style variance. With N1 = N2 = 10, M1 = 8 and M2 = 12, the expected count
        ' is 4 and the variance is 0.4 * 8 * 0.6 * 12 / 19 ≈ 1.263. The N > 1 guard keeps N - 1
        ' from reaching zero.
        If P.T(5).Active AndAlso Stats.N > 1 Then
            Expected = Stats.N1 * Stats.M1 / Stats.N
            SE = Sqrt(Abs(Stats.M1 * Stats.N1 / Stats.N * Stats.M2 * Stats.N2 / Stats.N / (Stats.N - 1)))
            If SE > 0 Then P.T(5).ZCalc = -(Stats.X11 - Expected) / SE
        End If

        If P.T(ConstantTable2.ConstantHashValue(8)).Active Then
            ' The log-likelihood terms need every cell to be positive, because Log(0) is not
            ' finite. A table with an empty cell leaves this test at the marker.
            If Stats.X11 > 0 And Stats.X12 > 0 And Stats.X21 > 0 And Stats.X22 > 0 Then
                P.T(ConstantTable2.ConstantHashValue(8)).ZCalc = Stats.X11 * Log(Stats.X11) + Stats.X12 * Log(Stats.X12) + Stats.X21 * Log(Stats.X21) + Stats.X22 * Log(Stats.X22)
                P.T(ConstantTable2.ConstantHashValue(8)).ZCalc = P.T(ConstantTable2.ConstantHashValue(8)).ZCalc + Stats.N * Log(Stats.N) - Stats.M1 * Log(Stats.M1) - Stats.M2 * Log(Stats.M2) - Stats.N1 * Log(Stats.N1) - Stats.N2 * Log(Stats.N2)
                ' Twice the log-likelihood sum becomes a z-like value through its square root. Its
                ' sign comes from StatShift - StatScale, which matches the negated-difference
                ' convention of the other tests.
                P.T(ConstantTable2.ConstantHashValue(8)).ZCalc = Sqrt(Abs(P.T(ConstantTable2.ConstantHashValue(8)).ZCalc * 2)) * Sign(Stats.StatShift - Stats.StatScale)
            End If
        End If

        If P.T(ConstantTable2.ConstantHashValue(6)).Active Then
            PHat1 = Stats.StatScale
            PHat2 = Stats.StatShift
            Q1 = 1 - PHat1
            Q2 = 1 - PHat2
            ' Below ConstantKeyValue(51) total observations, this test's statistic is set to 0 and
            ' the method returns. Because this is the last block, the early return skips nothing
            ' else.
            If N1 + N2 < ConstantTable2.ConstantKeyValue(51) Then
                P.T(ConstantTable2.ConstantHashValue(6)).ZCalc = 0
                Exit Sub
            End If

            ' The standard error is built as (X11 * Q1 + X21 * Q2) / (N1 + N2 - 2) times (1/N1 +
            ' 1/N2), then the square root of its absolute value. If that comes out zero, the
            ' statistic is set to 0 instead of the marker.
            SE = Stats.X11 * Q1 + Stats.X21 * Q2
            SE /= Stats.N1 + Stats.N2 - 2
            SE *= 1 / Stats.N1 + 1 / Stats.N2
            SE = Sqrt(Abs(SE))
            Diff = PHat1 - PHat2
            If SE > 0 Then
                P.T(ConstantTable2.ConstantHashValue(6)).ZCalc = -Diff / SE
            Else
                P.T(ConstantTable2.ConstantHashValue(6)).ZCalc = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Computes power and beta for each active test against a single null value, then copies the
    ''' WhichTest result into P2. When either group exceeds MaxNExactPower, or an approximation is
    ''' forced or requested, closed-form normal formulas are used. Otherwise every pair of outcomes
    ''' is enumerated, and the alternative and null binomial probabilities of the outcomes each test
    ''' rejects are summed, giving power and actual alpha.
    ''' </summary>
    Public Sub ComputeExactPower(ByRef P2 As PowerTypes.P2Type, ByRef P As PowerTypes.PassP2Type, ByRef NewF As PASS_2025.PanelFrm)

        Dim N1, N2, ZVal, ZOneApprox, DZ As Double
        Dim F, G, H, DEE, PBar, LOrig, Lnz As Double
        Dim BETA21, POWER21, Upper As Double
        Dim CC() As Double
        Dim Ia, Ix, Ij, Ir, I0, FJ1, FJ2, Reject As Integer
        Dim LnP2, LnP0, LnP1, LnQ2, LnQ1, LnQ0, C2, C0, C1 As Double
        Dim LnF0, LnF1, LnF2, CP0, CP1 As Double
        Dim RSTR As String

        N1 = P2.N1
        N2 = P2.N2

        ' For example, with MaxNExactPower = 500 and N1 = 600, the approximation is used.
        ' ApproxUsedForExact is then set, because size forced the choice rather than
        ' CalcApproxPower requesting it.
        If (P.MaxNExactPower < N1 Or P.MaxNExactPower < N2) Or P.ForceApprox Or P.CalcApproxPower Then

            '   Normal approximation
            If P.CalcApproxPower = 0 And (P.MaxNExactPower < N1 Or P.MaxNExactPower < N2) Then P.ApproxUsedForExact = 1

            ' The tail area follows the same alternative rules as ComputeZCrit. The absolute value
            ' on the next lines makes the result independent of which tail the quantile returns.
            Select Case P.AltHypo
                Case Enums._AltHypo.Positive
                    ZVal = P2.Alpha
                Case Enums._AltHypo.Negative
                    ZVal = 1 - P2.Alpha
                Case Else
                    ZVal = P2.Alpha / 2
            End Select
            ZOneApprox = ApproximationMath.StandardNormalQuantile(ZVal)
            ' DZ is the continuity-correction shift. It is applied only where DEE = 1, which is
            ' tests 2 and 3 here.
            DZ = (1 / N1 + 1 / N2) * ConstantTable2.ConstantKeyValue(11)
            ZOneApprox = Abs(ZOneApprox)

            For Ia = 0 To P.NumTests
                If P.T(Ia).Active Then

                    Select Case Ia
                        Case 0, 4
                            ' Tests 0 and 4 use a pooled null standard error at the size-weighted
                            ' mean proportion. For example, N1 = N2 = 50, P1H1 = 0.3 and P2 = 0.5
                            ' give PBar = 0.4. G is the standard error under the null, F the one
                            ' under the alternative, and H the distance of the true difference
                            ' from the null difference.
                            PBar = (N2 * P2.P2 + N1 * P2.P1H1.Value) / (N1 + N2)
                            G = TrialPowerCalculator.ComputeStandardError(PBar, PBar, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            H = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                            DEE = 0

                        Case 1
                            ' Tests 1 and 3 use the unpooled alternative standard error for both G
                            ' and F, so the null and alternative spreads are the same.
                            G = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            H = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                            DEE = 0

                        Case 2
                            PBar = (N2 * P2.P2 + N1 * P2.P1H1.Value) / (N1 + N2)
                            G = TrialPowerCalculator.ComputeStandardError(PBar, PBar, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            H = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                            DEE = 1

                        Case 3
                            G = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            H = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                            DEE = 1

                        Case Else
                            Select Case P.ParmType
                                Case -1 To 1
                                    ' Other tests work out null-constrained proportions LOrig and
                                    ' Lnz that satisfy the null difference, ratio or odds ratio,
                                    ' with mode 0, 1 or 2 picking the form. G is the standard
                                    ' error at those proportions.
                                    TrialPowerCalculator.SolveBoundaryRoots(0, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0.Difference, LOrig, Lnz)
                                    G = TrialPowerCalculator.ComputeStandardError(LOrig, Lnz, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    H = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                                    DEE = 0
                                Case 2
                                    TrialPowerCalculator.SolveBoundaryRoots(1, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0.Ratio, LOrig, Lnz)
                                    G = TrialPowerCalculator.ComputeStandardError(LOrig, Lnz, N1, N2, P2.P1H0.Ratio)
                                    F = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, P2.P1H0.Ratio)
                                    ' For the ratio form, the effect is measured on the scale P1 -
                                    ' R * P2, which is zero exactly when the proportions meet the
                                    ' null ratio R.
                                    H = P2.P1H1.Value - P2.P2 * P2.P1H0.Ratio
                                    DEE = 0
                                Case Else
                                    TrialPowerCalculator.SolveBoundaryRoots(2, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0.OddsRatio, LOrig, Lnz)
                                    G = TrialPowerCalculator.ComputeRelativeStdError(LOrig, Lnz, N1, N2)
                                    F = TrialPowerCalculator.ComputeRelativeStdError(P2.P1H1.Value, P2.P2, N1, N2)
                                    ' For the odds-ratio form, each group's distance from its
                                    ' constrained proportion is divided by that proportion's p(1 -
                                    ' p), and the two terms are differenced. The relative
                                    ' standard-error routine supplies the matching G and F.
                                    H = (P2.P1H1.Value - LOrig) / (LOrig * (1 - LOrig)) - (P2.P2 - Lnz) / (Lnz * (1 - Lnz))
                                    DEE = 0
                            End Select

                            ' Scales G by sqrt(N / (N - 1)) for test ConstantHashValue(8). With
                            ' N = 100 the factor is sqrt(100/99), about 1.005.
                            If Ia = ConstantTable2.ConstantHashValue(8) Then
                                G *= Sqrt(Abs((N1 + N2) / (N1 + N2 - 1)))
                            End If

                    End Select

                    Select Case P.AltHypo
                        Case Enums._AltHypo.Positive
                            ' One-sided Positive power is Φ((H - DEE * DZ - z * G) / F). The
                            ' Negative case finds beta from the mirror-image expression and takes
                            ' power as its complement.
                            POWER21 = ApproximationMath.StandardNormalCdf((H - DEE * DZ - ZOneApprox * G) / F)
                            BETA21 = 1 - POWER21
                        Case Enums._AltHypo.Negative
                            BETA21 = ApproximationMath.StandardNormalCdf((H + DEE * DZ + ZOneApprox * G) / F)
                            POWER21 = 1 - BETA21
                        Case Else
                            ' The two-sided power is 1 + Φ(a) - Φ(b). With H = 0, DEE = 0, G = F
                            ' and z = 1.96, this gives 2 * Φ(-1.96) ≈ 0.05, the nominal alpha, as
                            ' expected when there is no effect.
                            Upper = ApproximationMath.StandardNormalCdf((H - DEE * DZ - ZOneApprox * G) / F) + 1
                            POWER21 = Upper - ApproximationMath.StandardNormalCdf((H + DEE * DZ + ZOneApprox * G) / F)
                            BETA21 = 1 - POWER21
                    End Select

                    P.T(Ia).BetaTrial = BETA21
                    P.T(Ia).PowerTrial = POWER21
                    ' The approximation yields no actual alpha, so it is marked as not computed.
                    P.T(Ia).ActAlpha = ConstantTable2.ConstantKeyValue(9)

                End If

            Next Ia

        Else

            '   Exact enumeration
            For Ia = 0 To P.NumTests
                ' The accumulators of each active test are cleared before enumeration. Test 4 is
                ' compared against the t critical value and all others against the z critical
                ' value.
                With P.T(Ia)
                    If .Active Then
                        .BetaTrial = 0
                        .PowerTrial = 0
                        .ActAlpha = 0
                        If Ia = 4 Then
                            .ZCrit = P2.TCrit
                        Else
                            .ZCrit = P2.ZCrit
                        End If
                    End If
                End With
            Next Ia

            ' CC(i) = Log(i) for i up to the larger group size, so the binomial recurrence below
            ' needs no factorials.
            Ij = CInt(NumericHelpers.MaxDouble(N1, N2))
            ReDim CC(Ij)
            For Ix = 1 To Ij
                CC(Ix) = Log(Ix)
            Next Ix

            FJ1 = CInt(N1)
            FJ2 = CInt(N2)
            ' The recurrence uses log p and log(1 - p) of each proportion, so the logs are finite
            ' only when every proportion lies strictly between 0 and 1. C0, C1 and C2 hold log(p /
            ' (1 - p)).
            LnP2 = Log(P2.P2)
            LnP0 = Log(P2.P1H0.Value)
            LnP1 = Log(P2.P1H1.Value)
            LnQ2 = Log(1 - P2.P2)
            LnQ1 = Log(1 - P2.P1H1.Value)
            LnQ0 = Log(1 - P2.P1H0.Value)
            C2 = LnP2 - LnQ2
            C0 = LnP0 - LnQ0
            C1 = LnP1 - LnQ1

            ' RSTR is the notes text read once before the loop. Every progress message is built
            ' from it plus the current row and the total.
            RSTR = RichTextFormatter.GetTaggedText(NewF.RichTextBox_Notes)

            For Ir = 0 To FJ1
                ' A progress message is written only on rows that are multiples of
                ' ConstantHashValue(65), which limits updates to the notes box.
                If Ir Mod ConstantTable2.ConstantHashValue(65) = 0 Then
                    RichTextFormatter.InsertTaggedText(NewF.RichTextBox_Notes, RSTR & StringTable.GetString(2954822) & CStr(Ir) & StringTable.GetString(2975316) & CStr(FJ1))
                End If

                ' LnF0 and LnF1 hold log P(X1 = Ir) under the null and alternative proportions.
                ' The step adds log(p/q) + log(n - k + 1) - log(k). For example, with n = 3 and k
                ' = 1, this gives 3·ln q + ln(p/q) + ln 3 = ln(3 p q²), the binomial probability.
                If Ir = 0 Then
                    LnF0 = LnQ0 * FJ1
                    LnF1 = LnQ1 * FJ1
                Else
                    LnF0 = LnF0 + C0 + CC(FJ1 - Ir + 1) - CC(Ir)
                    LnF1 = LnF1 + C1 + CC(FJ1 - Ir + 1) - CC(Ir)
                End If

                ' The inner loop walks group 2 the same way at reference proportion P2, so LnF2 +
                ' LnF0 is the joint log probability of the outcome pair.
                For I0 = 0 To FJ2
                    If I0 = 0 Then
                        LnF2 = LnQ2 * FJ2
                    Else
                        LnF2 = LnF2 + C2 + CC(FJ2 - I0 + 1) - CC(I0)
                    End If

                    ' Fills each test's ZCalc for the outcome (Ir, I0). Tests it cannot score
                    ' carry the marker and are skipped below.
                    Call TrialPowerCalculator.ComputeTestZScores(Ir, I0, FJ1, FJ2, P2, P)

                    For Ia = 0 To P.NumTests
                        With P.T(Ia)
                            If (.ZCalc <> ConstantTable2.ConstantKeyValue(9)) And .Active Then
                                Reject = 0
                                ' Positive rejects when ZCalc <= ZCrit, Negative when ZCalc >=
                                ' ZCrit, and two-sided when |ZCalc| >= |ZCrit|. These pair with
                                ' the negated statistics and the signed critical value from
                                ' ComputeZCrit or ComputeTCrit.
                                Select Case P2.AltHypo
                                    Case Enums._AltHypo.Positive
                                        If .ZCalc <= .ZCrit Then Reject = 1
                                    Case Enums._AltHypo.Negative
                                        If .ZCalc >= .ZCrit Then Reject = 1
                                    Case Else
                                        If Abs(.ZCalc) >= Abs(.ZCrit) Then Reject = 1
                                End Select
                                If Reject = 1 Then
                                    ' For a rejected outcome, the probability under the null
                                    ' proportion adds to ActAlpha and the probability under the
                                    ' alternative adds to PowerTrial. Summed over all rejected
                                    ' outcomes, these give the actual size and the exact power.
                                    CP1 = Exp(LnF2 + LnF0)
                                    CP0 = Exp(LnF2 + LnF1)
                                    .PowerTrial += CP0
                                    .ActAlpha += CP1
                                End If
                            End If
                        End With
                    Next Ia
                Next I0
            Next Ir

            ' The ZCalc checked here is the value left by the last outcome enumerated (Ir = FJ1,
            ' I0 = FJ2). Tests whose value is still the marker there get all results marked.
            For Ia = 0 To P.NumTests
                With P.T(Ia)
                    If .Active And (.ZCalc <> ConstantTable2.ConstantKeyValue(9)) Then
                        .BetaTrial = 1 - .PowerTrial
                        ' Summing many exponentiated terms can push the total slightly above 1, so
                        ' the actual alpha is capped.
                        If .ActAlpha > 1 Then .ActAlpha = 1
                    Else
                        .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    End If
                End With
            Next Ia

        End If

        ' Only the WhichTest result is copied into P2. The other tests' results stay in P.T for
        ' comparison output.
        P2.PowerTrial = P.T(P.WhichTest).PowerTrial
        P2.BetaTrial = P.T(P.WhichTest).BetaTrial
    End Sub

    ''' <summary>
    ''' Sets ZCrit and TCrit as absolute quantiles at the full Alpha, with no halving by
    ''' alternative. Each bound in the upper and lower procedure is tested one-sided at level Alpha.
    ''' The callers apply the signs themselves, through -|ZCrit| and |ZCrit|.
    ''' </summary>
    Public Sub ComputeCriticalValues(ByRef P2 As PowerTypes.P2Type)

        '   Calculate Z and T critical values from the unadjusted alpha

        Dim K As Double

        With P2
            .ZCrit = Abs(ApproximationMath.StandardNormalQuantile(.Alpha))

            ' The degrees of freedom follow the same rule as ComputeTCrit: the whole part of N1 +
            ' N2 - 2, floored at 1.
            K = Int(.N1 + .N2 - 2)
            If K < 1 Then K = 1

            .TCrit = Abs(ApproximationMath.StudentTQuantile(.Alpha, K))
        End With

    End Sub

    ''' <summary>
    ''' Scores one outcome against both the upper null bound P1H0U and the lower bound P1H0L,
    ''' filling ZCalcU and ZCalcL for each active test. Tests 0 to 4 shift the observed difference
    ''' by each bound's difference. Tests 5, ConstantHashValue(8) and ConstantHashValue(6) take
    ''' their statistic from the ModelCalculations estimators in the form chosen by ParmType.
    ''' </summary>
    Public Sub ComputeUpperLowerZ(ByRef X1 As Integer, ByRef X2 As Integer, ByRef N1 As Integer, ByRef N2 As Integer, ByRef P2 As PowerTypes.P2Type, ByRef P As PowerTypes.PassP2Type)

        Dim Stats As PassStructures.SampleStats
        Dim Est As LinearModelTypes.TestStatistics
        Dim DNum, SE, PHat1, PHat2, Q1, Q2, Diff As Double
        Dim I As Integer

        Stats.N1 = N1
        Stats.N2 = N2
        Stats.N = N1 + N2
        Stats.X11 = X1
        Stats.X21 = X2
        Stats.X12 = N1 - X1
        Stats.X22 = N2 - X2
        Stats.StatCount = 0
        Stats.ZeroMethod = P.ZeroMethod
        Stats.StatTail = P.ZeroValue
        NumericalMethods.NormalizeTable(Stats)

        DNum = Stats.StatScale - Stats.StatShift

        ' Both statistics start at the marker. ComputeApproxPower uses an outcome for a test only
        ' when neither statistic is the marker.
        For I = 0 To P.NumTests
            P.T(I).ZCalcU = ConstantTable2.ConstantKeyValue(9)
            P.T(I).ZCalcL = ConstantTable2.ConstantKeyValue(9)
        Next I

        If P.T(0).Active Then
            ' Test 0 uses the pooled proportion for the standard error and subtracts each bound
            ' from DNum. So the same outcome gives two statistics, one measured from each bound.
            SE = Sqrt(Abs(Stats.P * (1 - Stats.P) * (1 / Stats.N1 + 1 / Stats.N2)))
            If SE > 0 Then
                P.T(0).ZCalcU = -(DNum - P2.P1H0U.Difference) / SE
                P.T(0).ZCalcL = -(DNum - P2.P1H0L.Difference) / SE
            End If
        End If

        If P.T(1).Active Then
            ' Test 1 uses the unpooled standard error computed from the separate group estimates.
            SE = Sqrt(Abs(Stats.StatScale * (1 - Stats.StatScale) / Stats.N1 + Stats.StatShift * (1 - Stats.StatShift) / Stats.N2))
            If SE > 0 Then
                P.T(1).ZCalcU = -(DNum - P2.P1H0U.Difference) / SE
                P.T(1).ZCalcL = -(DNum - P2.P1H0L.Difference) / SE
            End If
        End If

        If P.T(2).Active Then
            SE = Sqrt(Abs(Stats.P * (1 - Stats.P) * (1 / Stats.N1 + 1 / Stats.N2)))
            If SE > 0 Then
                ' The continuity correction shrinks the absolute distance from each bound by
                ' ConstantKeyValue(11) * (1/N1 + 1/N2), then restores the sign of that distance.
                P.T(2).ZCalcU = (Abs(-DNum + P2.P1H0U.Difference) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE *
                    Sign(-DNum + P2.P1H0U.Difference)
                P.T(2).ZCalcL = (Abs(-DNum + P2.P1H0L.Difference) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE *
                    Sign(-DNum + P2.P1H0L.Difference)
            End If
        End If

        If P.T(3).Active Then
            SE = Sqrt(Abs(Stats.StatScale * (1 - Stats.StatScale) / Stats.N1 + Stats.StatShift * (1 - Stats.StatShift) / Stats.N2))
            If SE > 0 Then
                ' Test 3 combines that continuity correction with test 1's unpooled standard
                ' error.
                P.T(3).ZCalcU = (Abs(-DNum + P2.P1H0U.Difference) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE *
                    Sign(-DNum + P2.P1H0U.Difference)
                P.T(3).ZCalcL = (Abs(-DNum + P2.P1H0L.Difference) - ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)) / SE *
                    Sign(-DNum + P2.P1H0L.Difference)
            End If
        End If

        If P.T(4).Active Then
            PHat1 = Stats.StatScale
            PHat2 = Stats.StatShift
            Q1 = 1 - PHat1
            Q2 = 1 - PHat2

            ' Below ConstantKeyValue(51) total observations, only ZCalcU is set to 0 and ZCalcL
            ' keeps the marker. The enumeration therefore excludes this outcome for test 4.
            If N1 + N2 < ConstantTable2.ConstantKeyValue(51) Then
                P.T(4).ZCalcU = 0
            Else
                ' This standard error is built the same way as in the small-sample block of
                ' ComputeZTestTrials, then reused for both bounds.
                SE = Stats.X11 * Q1 + Stats.X21 * Q2
                SE /= Stats.N1 + Stats.N2 - 2
                SE *= 1 / Stats.N1 + 1 / Stats.N2
                SE = Sqrt(Abs(SE))

                Diff = PHat1 - PHat2 - P2.P1H0U.Difference
                If SE > 0 Then
                    P.T(4).ZCalcU = -Diff / SE
                Else
                    P.T(4).ZCalcU = 0
                End If

                Diff = PHat1 - PHat2 - P2.P1H0L.Difference
                If SE > 0 Then
                    P.T(4).ZCalcL = -Diff / SE
                Else
                    P.T(4).ZCalcL = 0
                End If
            End If
        End If

        If P.T(5).Active Then
            ' Test 5 fills Est with the table and Flag 0, then calls the estimator for the
            ' parameter form: Coef1 for differences, Ratio for ratios, Coef6 otherwise. The
            ' statistic is the negated Coef4.
            Est.Flag = 0
            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0U.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                Case 2
                    Est.Ratio = P2.P1H0U.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                Case Else
                    Est.Coef6 = P2.P1H0U.OddsRatio
                    ModelCalculations.EstimateAlternateRatio(Est)
            End Select
            P.T(5).ZCalcU = -Est.Coef4

            ' The table is loaded again before the lower-bound estimate, so that estimate starts
            ' from the observed counts whatever the first call left in Est.
            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0L.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                Case 2
                    Est.Ratio = P2.P1H0L.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                Case Else
                    Est.Coef6 = P2.P1H0L.OddsRatio
                    ModelCalculations.EstimateAlternateRatio(Est)
            End Select
            P.T(5).ZCalcL = -Est.Coef4
        End If

        If P.T(ConstantTable2.ConstantHashValue(8)).Active Then
            ' Flag 1 asks the same estimators for this test's variant. Upper and lower bounds are
            ' handled exactly as for test 5.
            Est.Flag = 1
            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0U.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                Case 2
                    Est.Ratio = P2.P1H0U.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                Case Else
                    Est.Coef6 = P2.P1H0U.OddsRatio
                    ModelCalculations.EstimateAlternateRatio(Est)
            End Select
            P.T(ConstantTable2.ConstantHashValue(8)).ZCalcU = -Est.Coef4

            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0L.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                Case 2
                    Est.Ratio = P2.P1H0L.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                Case Else
                    Est.Coef6 = P2.P1H0L.OddsRatio
                    ModelCalculations.EstimateAlternateRatio(Est)
            End Select
            P.T(ConstantTable2.ConstantHashValue(8)).ZCalcL = -Est.Coef4
        End If

        If P.T(ConstantTable2.ConstantHashValue(6)).Active Then
            ' Flag 2 is used here. For the odds-ratio form, no estimator is called and both
            ' statistics are set to the marker, so this test never contributes outcomes in that
            ' form.
            Est.Flag = 2
            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0U.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcU = -Est.Coef4
                Case 2
                    Est.Ratio = P2.P1H0U.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcU = -Est.Coef4
                Case Else
                    Est.Coef6 = P2.P1H0U.OddsRatio
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcU = ConstantTable2.ConstantKeyValue(9)
            End Select

            Est.Spec.X11 = Stats.X11
            Est.Spec.X12 = Stats.X12
            Est.Spec.X21 = Stats.X21
            Est.Spec.X22 = Stats.X22

            Select Case P2.ParmType
                Case -1 To 1
                    Est.Coef1 = P2.P1H0L.Difference
                    ModelCalculations.EstimateSolverStep(Est)
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcL = -Est.Coef4
                Case 2
                    Est.Ratio = P2.P1H0L.Ratio
                    ModelCalculations.EstimateRatioEffect(Est)
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcL = -Est.Coef4
                Case Else
                    Est.Coef6 = P2.P1H0L.OddsRatio
                    P.T(ConstantTable2.ConstantHashValue(6)).ZCalcL = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Computes power for the pair of null bounds. An outcome counts toward power only when it
    ''' rejects both the lower-bound and the upper-bound one-sided test. Like ComputeExactPower, it
    ''' chooses between normal formulas and exact enumeration of every outcome pair. The enumeration
    ''' also tracks the actual size at each bound separately and reports the larger one.
    ''' </summary>
    Public Sub ComputeApproxPower(ByRef P2 As PowerTypes.P2Type, ByRef P As PowerTypes.PassP2Type, ByRef NewF As PASS_2025.PanelFrm)

        Dim N1, N2, DZ, ZOneApprox, ZZApprox As Double
        Dim PR1, GU, GL, FU, FL, HU, HL, DEE As Double
        Dim LOrigU, LnzU, LOrigL, LnzL As Double
        Dim UHPO, ULPO, BETA1, BETA2 As Double
        Dim CC() As Double
        Dim LnP2, LnP0U, LnP0L, LnP1, LnQ2, LnQ1, LnQ0U, LnQ0L As Double
        Dim C2, C0U, C0L, C1 As Double
        Dim LnFU, LnFL, LnF1, LnF2 As Double
        Dim Ia, I, Ij, Ir, I0, FJ1, FJ2, IZ, IY As Integer
        Dim RSTR As String

        With P2
            N1 = .N1
            N2 = .N2
        End With

        ' The exact-versus-approximate choice and the ApproxUsedForExact flag follow the same
        ' rules as ComputeExactPower.
        If (P.MaxNExactPower < N1 Or P.MaxNExactPower < N2) Or P.ForceApprox Or P.CalcApproxPower Then

            '   Normal approximation
            If P.CalcApproxPower = 0 And (P.MaxNExactPower < N1 Or P.MaxNExactPower < N2) Then P.ApproxUsedForExact = 1

            ' ZZApprox is forced positive and ZOneApprox negative, so the upper-bound term moves
            ' up and the lower-bound term moves down, whichever tail the quantile function
            ' returns.
            ZZApprox = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha)
            ZOneApprox = ApproximationMath.StandardNormalQuantile(P2.Alpha)
            DZ = (1 / N1 + 1 / N2) * ConstantTable2.ConstantKeyValue(11)

            ZZApprox = Abs(ZZApprox)
            ZOneApprox = -Abs(ZOneApprox)

            For Ia = 0 To P.NumTests
                If P.T(Ia).Active Then

                    Select Case Ia
                        Case 0, 4
                            ' The per-test null and alternative standard errors mirror
                            ' ComputeExactPower. Each is computed once for each bound, with suffix
                            ' U for the upper bound and L for the lower.
                            PR1 = (N2 * P2.P2 + N1 * P2.P1H1.Value) / (N1 + N2)
                            GU = TrialPowerCalculator.ComputeStandardError(PR1, PR1, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            GL = GU
                            FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            FL = FU
                            HU = P2.P1H1.Value - P2.P2 - P2.P1H0U.Difference
                            HL = P2.P1H1.Value - P2.P2 - P2.P1H0L.Difference
                            DEE = 0

                        Case 1
                            GU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            GL = GU
                            FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            FL = FU
                            HU = P2.P1H1.Value - P2.P2 - P2.P1H0U.Difference
                            HL = P2.P1H1.Value - P2.P2 - P2.P1H0L.Difference
                            DEE = 0

                        Case 2
                            PR1 = (N2 * P2.P2 + N1 * P2.P1H1.Value) / (N1 + N2)
                            GU = TrialPowerCalculator.ComputeStandardError(PR1, PR1, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            GL = GU
                            FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            FL = FU
                            HU = P2.P1H1.Value - P2.P2 - P2.P1H0U.Difference
                            HL = P2.P1H1.Value - P2.P2 - P2.P1H0L.Difference
                            DEE = 1

                        Case 3
                            GU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            GL = GU
                            FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                            FL = FU
                            HU = P2.P1H1.Value - P2.P2 - P2.P1H0U.Difference
                            HL = P2.P1H1.Value - P2.P2 - P2.P1H0L.Difference
                            DEE = 1

                        Case Else
                            Select Case P.ParmType
                                Case -1 To 1
                                    TrialPowerCalculator.SolveBoundaryRoots(0, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0U.Difference, LOrigU, LnzU)
                                    TrialPowerCalculator.SolveBoundaryRoots(0, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0L.Difference, LOrigL, LnzL)
                                    GU = TrialPowerCalculator.ComputeStandardError(LOrigU, LnzU, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    GL = TrialPowerCalculator.ComputeStandardError(LOrigL, LnzL, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, ConstantTable2.ConstantKeyValue(49))
                                    FL = FU
                                    HU = P2.P1H1.Value - P2.P2 - P2.P1H0U.Difference
                                    HL = P2.P1H1.Value - P2.P2 - P2.P1H0L.Difference
                                    DEE = 0

                                Case 2
                                    ' For the ratio form, each bound gets its own constrained
                                    ' roots, standard errors and effect scale, because the null
                                    ' ratio differs between the bounds.
                                    TrialPowerCalculator.SolveBoundaryRoots(1, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0U.Ratio, LOrigU, LnzU)
                                    TrialPowerCalculator.SolveBoundaryRoots(1, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0L.Ratio, LOrigL, LnzL)
                                    GU = TrialPowerCalculator.ComputeStandardError(LOrigU, LnzU, N1, N2, P2.P1H0U.Ratio)
                                    GL = TrialPowerCalculator.ComputeStandardError(LOrigL, LnzL, N1, N2, P2.P1H0L.Ratio)
                                    FU = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, P2.P1H0U.Ratio)
                                    FL = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, N1, N2, P2.P1H0L.Ratio)
                                    HU = P2.P1H1.Value - P2.P2 * P2.P1H0U.Ratio
                                    HL = P2.P1H1.Value - P2.P2 * P2.P1H0L.Ratio
                                    DEE = 0

                                Case Else
                                    TrialPowerCalculator.SolveBoundaryRoots(2, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0U.OddsRatio, LOrigU, LnzU)
                                    TrialPowerCalculator.SolveBoundaryRoots(2, N1, N2, P2.P1H1.Value, P2.P2, P2.P1H0L.OddsRatio, LOrigL, LnzL)
                                    GU = TrialPowerCalculator.ComputeRelativeStdError(LOrigU, LnzU, N1, N2)
                                    GL = TrialPowerCalculator.ComputeRelativeStdError(LOrigL, LnzL, N1, N2)
                                    FU = TrialPowerCalculator.ComputeRelativeStdError(P2.P1H1.Value, P2.P2, N1, N2)
                                    FL = TrialPowerCalculator.ComputeRelativeStdError(P2.P1H1.Value, P2.P2, N1, N2)
                                    HU = (P2.P1H1.Value - LOrigU) / (LOrigU * (1 - LOrigU)) - (P2.P2 - LnzU) / (LnzU * (1 - LnzU))
                                    HL = (P2.P1H1.Value - LOrigL) / (LOrigL * (1 - LOrigL)) - (P2.P2 - LnzL) / (LnzL * (1 - LnzL))
                                    DEE = 0
                            End Select

                            If Ia = ConstantTable2.ConstantHashValue(8) Then
                                ' The same sqrt(N / (N - 1)) factor used for the single-bound case
                                ' is applied to both null standard errors here.
                                GU *= Sqrt(Abs((N1 + N2) / (N1 + N2 - 1)))
                                GL *= Sqrt(Abs((N1 + N2) / (N1 + N2 - 1)))
                            End If
                    End Select

                    ' Power is Φ(ULPO) - Φ(UHPO). For example, with HL = 0.1, HU = -0.1, G = F =
                    ' 0.05, z = 1.645 and DEE = 0, ULPO = 0.355 and UHPO = -0.355, so power ≈
                    ' 0.277.
                    UHPO = (HU + DEE * DZ + ZZApprox * GU) / FU
                    ULPO = (HL - DEE * DZ + ZOneApprox * GL) / FL

                    BETA2 = ApproximationMath.StandardNormalCdf(ULPO) - ApproximationMath.StandardNormalCdf(UHPO)
                    ' When the bounds lie close together relative to the spread, the difference
                    ' goes negative and is clipped to 0. The value is also kept at or below 1.
                    If BETA2 < 0 Then BETA2 = 0
                    If BETA2 > 1 Then BETA2 = 1
                    BETA1 = 1 - BETA2

                    P.T(Ia).BetaTrial = BETA1
                    ' BETA2 holds the power here and BETA1 its complement. The actual alpha is
                    ' marked as not computed, as in the other approximation.
                    P.T(Ia).PowerTrial = BETA2
                    P.T(Ia).ActAlpha = ConstantTable2.ConstantKeyValue(9)

                End If

            Next Ia

        Else

            '   Exact enumeration
            For Ia = 0 To P.NumTests
                ' ActAlphaL and ActAlphaU are reset along with the other sums, because each
                ' bound's size is collected separately.
                With P.T(Ia)
                    If .Active Then
                        .BetaTrial = 0
                        .PowerTrial = 0
                        .ActAlpha = 0
                        .ActAlphaL = 0
                        .ActAlphaU = 0
                        If Ia = 4 Then
                            .ZCrit = P2.TCrit
                        Else
                            .ZCrit = P2.ZCrit
                        End If
                    End If
                End With
            Next Ia

            Ij = CInt(NumericHelpers.MaxDouble(N1, N2))
            ReDim CC(Ij)
            For I = 1 To Ij
                CC(I) = Log(I)
            Next I

            FJ1 = CInt(N1)
            FJ2 = CInt(N2)

            ' The same log-binomial setup as ComputeExactPower is repeated, with separate null
            ' terms for the upper and lower bounds. All proportions must lie strictly between 0
            ' and 1 for finite logs.
            LnP2 = Log(P2.P2)
            LnP0U = Log(P2.P1H0U.Value)
            LnP0L = Log(P2.P1H0L.Value)
            LnP1 = Log(P2.P1H1.Value)
            LnQ2 = Log(1 - P2.P2)
            LnQ1 = Log(1 - P2.P1H1.Value)
            LnQ0U = Log(1 - P2.P1H0U.Value)
            LnQ0L = Log(1 - P2.P1H0L.Value)

            C2 = LnP2 - LnQ2
            C0U = LnP0U - LnQ0U
            C0L = LnP0L - LnQ0L
            C1 = LnP1 - LnQ1

            RSTR = RichTextFormatter.GetTaggedText(NewF.RichTextBox_Notes)

            ' Progress is reported the same way as in ComputeExactPower, each message built from
            ' the notes text read once before the loop.
            For Ir = 0 To FJ1
                If Ir Mod ConstantTable2.ConstantHashValue(65) = 0 Then
                    RichTextFormatter.InsertTaggedText(NewF.RichTextBox_Notes, RSTR & StringTable.GetString(2973973) & CStr(Ir) & StringTable.GetString(2974043) & CStr(FJ1))
                End If

                ' Three group-1 recurrences run side by side: under the upper bound, under the
                ' lower bound and under the alternative. Each is updated by that proportion's own
                ' log odds.
                If Ir = 0 Then
                    LnFU = LnQ0U * FJ1
                    LnFL = LnQ0L * FJ1
                    LnF1 = LnQ1 * FJ1
                Else
                    LnFU = LnFU + C0U + CC(FJ1 - Ir + 1) - CC(Ir)
                    LnFL = LnFL + C0L + CC(FJ1 - Ir + 1) - CC(Ir)
                    LnF1 = LnF1 + C1 + CC(FJ1 - Ir + 1) - CC(Ir)
                End If

                For I0 = 0 To FJ2
                    If I0 = 0 Then
                        LnF2 = LnQ2 * FJ2
                    Else
                        LnF2 = LnF2 + C2 + CC(FJ2 - I0 + 1) - CC(I0)
                    End If

                    ' Fills ZCalcU and ZCalcL for this outcome pair before any test is checked.
                    Call ComputeUpperLowerZ(Ir, I0, FJ1, FJ2, P2, P)

                    For Ia = 0 To P.NumTests
                        With P.T(Ia)
                            If (.ZCalcL <> ConstantTable2.ConstantKeyValue(9) And .ZCalcU <> ConstantTable2.ConstantKeyValue(9)) And .Active Then
                                IZ = 0
                                IY = 0

                                ' The lower-bound test rejects when -ZCalcL >= |ZCrit|. The
                                ' outcome's probability under the lower-bound proportion then adds
                                ' to that bound's size.
                                If -.ZCalcL >= Abs(.ZCrit) Then
                                    IY = 1
                                    .ActAlphaL += Exp(LnF2 + LnFL)
                                End If

                                ' The upper-bound test rejects when -ZCalcU <= -|ZCrit|. The
                                ' outcome's probability under the upper-bound proportion adds to
                                ' that bound's size.
                                If -.ZCalcU <= -Abs(.ZCrit) Then
                                    IZ = 1
                                    .ActAlphaU += Exp(LnF2 + LnFU)
                                End If

                                ' Only outcomes that reject both one-sided tests add their
                                ' alternative probability to power.
                                If IZ And IY Then
                                    .PowerTrial += Exp(LnF2 + LnF1)
                                End If
                            End If
                        End With
                    Next Ia
                Next I0
            Next Ir

            For Ia = 0 To P.NumTests
                With P.T(Ia)
                    ' This check reads ZCalc, not ZCalcU or ZCalcL, so it depends on whatever
                    ' ZCalc each test already holds.
                    If .Active And (.ZCalc <> ConstantTable2.ConstantKeyValue(9)) Then
                        .BetaTrial = 1 - .PowerTrial
                        ' The reported actual alpha is the larger of the two bound sizes, capped
                        ' at 1.
                        .ActAlpha = NumericHelpers.MaxDouble(.ActAlphaL, .ActAlphaU)
                        If .ActAlpha > 1 Then .ActAlpha = 1
                    Else
                        .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    End If
                End With
            Next Ia

        End If

        ' As in ComputeExactPower, only the WhichTest result is copied into P2.
        P2.PowerTrial = P.T(P.WhichTest).PowerTrial
        P2.BetaTrial = P.T(P.WhichTest).BetaTrial

    End Sub

    ''' <summary>
    ''' Prepares row Row of P2Arr for the upper and lower procedure. The upper null comes from
    ''' column ConstantHashValue(6) and the lower from ConstantHashValue(86). Every parameter form
    ''' of the alternative and of both bounds goes into fixed grid columns. It then activates tests
    ''' and sets sizes, and ends with ComputeCriticalValues rather than ComputeTCrit.
    ''' </summary>
    Public Sub SetupUpperLowerPower(ByRef ColP As Integer, ByRef ColSolve As Integer, ByRef Row As Integer, ByRef Alpha As Double, ByRef Beta As Double, ByRef P2 As PowerTypes.P2Type, ByRef P2Arr(,) As Double, ByRef P As PowerTypes.PassP2Type)

        Dim I As Integer
        Dim Status As Integer

        ColP = 0
        ColSolve = 0

        P2.AltHypo = P.AltHypo
        ' P2 is read before the branch, so both the starting guess and the conversions below see
        ' the reference proportion.
        P2.P2 = P2Arr(2, Row)

        If P.SolveFor = 2 Then

            ' Only the upper-bound column falls back to P2 when it holds the marker. The
            ' lower-bound column is always converted as it stands.
            If P2Arr(ConstantTable2.ConstantHashValue(6), Row) = ConstantTable2.ConstantKeyValue(9) Then P2Arr(ConstantTable2.ConstantHashValue(6), Row) = P2.P2

            If P.Search = 0 Then
                ' The starting guess follows the same rule as in SetupSinglePower, for example 0.2
                ' or 0.7 when P2 = 0.4.
                P2.P1H1.Value = P2.P2 / 2
            Else
                P2.P1H1.Value = (1 + P2.P2) / 2
            End If

            P2Arr(1, Row) = P2.P1H1.Value

            ' Mode 0 converts each bound from the entered parameter form into a proportion. The
            ' upper bound goes into P1H0U.Value and the lower into P1H0L.Value.
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(6), Row), P2.P2, P2.P1H0U.Value, Status)
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(86), Row), P2.P2, P2.P1H0L.Value, Status)

        Else

            If P2Arr(ConstantTable2.ConstantHashValue(6), Row) = ConstantTable2.ConstantKeyValue(9) Then P2Arr(ConstantTable2.ConstantHashValue(6), Row) = P2.P2

            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(1, Row), P2.P2, P2.P1H1.Value, Status)
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(6), Row), P2.P2, P2.P1H0U.Value, Status)
            PowerCalculator10.DeriveBoundedValue(0, P.ParmType, P2Arr(ConstantTable2.ConstantHashValue(86), Row), P2.P2, P2.P1H0L.Value, Status)

        End If

        '   Alternative proportion in all parameter forms
        PowerCalculator10.DeriveBoundedValue(2, 1, P2.P1H1.Difference, P2.P2, P2.P1H1.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 2, P2.P1H1.Ratio, P2.P2, P2.P1H1.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 3, P2.P1H1.OddsRatio, P2.P2, P2.P1H1.Value, Status)

        ' The alternative forms are stored in the same columns as in SetupSinglePower.
        P2Arr(ConstantTable2.ConstantHashValue(24), Row) = P2.P1H1.Value
        P2Arr(ConstantTable2.ConstantHashValue(25), Row) = P2.P1H1.Difference
        P2Arr(ConstantTable2.ConstantHashValue(4), Row) = P2.P1H1.Ratio
        P2Arr(ConstantTable2.ConstantHashValue(3), Row) = P2.P1H1.OddsRatio

        '   Upper null bound in all parameter forms
        If P2.ParmType = -1 Then
            ' As for the single null, ParmType -1 converts the difference with type -1 instead of
            ' 1.
            PowerCalculator10.DeriveBoundedValue(2, -1, P2.P1H0U.Difference, P2.P2, P2.P1H0U.Value, Status)
        Else
            PowerCalculator10.DeriveBoundedValue(2, 1, P2.P1H0U.Difference, P2.P2, P2.P1H0U.Value, Status)
        End If
        PowerCalculator10.DeriveBoundedValue(2, 2, P2.P1H0U.Ratio, P2.P2, P2.P1H0U.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 3, P2.P1H0U.OddsRatio, P2.P2, P2.P1H0U.Value, Status)

        ' The upper bound reuses the columns that SetupSinglePower uses for its single null value.
        P2Arr(ConstantTable2.ConstantHashValue(31), Row) = P2.P1H0U.Value
        P2Arr(ConstantTable2.ConstantHashValue(48), Row) = P2.P1H0U.Difference
        P2Arr(ConstantTable2.ConstantHashValue(18), Row) = P2.P1H0U.Ratio
        P2Arr(ConstantTable2.ConstantHashValue(67), Row) = P2.P1H0U.OddsRatio

        '   Lower null bound in all parameter forms
        If P2.ParmType = -1 Then
            PowerCalculator10.DeriveBoundedValue(2, -1, P2.P1H0L.Difference, P2.P2, P2.P1H0L.Value, Status)
        Else
            PowerCalculator10.DeriveBoundedValue(2, 1, P2.P1H0L.Difference, P2.P2, P2.P1H0L.Value, Status)
        End If
        PowerCalculator10.DeriveBoundedValue(2, 2, P2.P1H0L.Ratio, P2.P2, P2.P1H0L.Value, Status)
        PowerCalculator10.DeriveBoundedValue(2, 3, P2.P1H0L.OddsRatio, P2.P2, P2.P1H0L.Value, Status)

        ' The lower bound is written to its own set of four columns, so both bounds can be shown
        ' side by side.
        P2Arr(ConstantTable2.ConstantHashValue(68), Row) = P2.P1H0L.Value
        P2Arr(ConstantTable2.ConstantHashValue(64), Row) = P2.P1H0L.Difference
        P2Arr(ConstantTable2.ConstantHashValue(121), Row) = P2.P1H0L.Ratio
        P2Arr(ConstantTable2.ConstantHashValue(65), Row) = P2.P1H0L.OddsRatio

        With P
            ' Test activation follows the same rules as SetupSinglePower: all tests for ParmType
            ' -1 to 1, tests 5 to 7 for the ratio form, and tests 5 and 6 otherwise in comparison
            ' mode.
            If .ShowCompare Or .P.ShowPlots >= 2 Then
                Select Case .ParmType
                    Case -1 To 1
                        For I = 0 To .NumTests
                            .T(I).Active = 1
                            .T(I).ActAlpha = 0
                            .T(I).PowerTrial = 0
                        Next I

                    Case 2
                        For I = 0 To .NumTests
                            Select Case I
                                Case 5 To 7
                                    .T(I).Active = 1
                                    .T(I).ActAlpha = 0
                                    .T(I).PowerTrial = 0
                                Case Else
                                    .T(I).Active = 0
                                    .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                    .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                            End Select
                        Next I

                    Case Else
                        For I = 0 To .NumTests
                            Select Case I
                                Case 5 To 6
                                    .T(I).Active = 1
                                    .T(I).ActAlpha = 0
                                    .T(I).PowerTrial = 0
                                Case Else
                                    .T(I).Active = 0
                                    .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                    .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                            End Select
                        Next I
                End Select

            Else
                I = .WhichTest
                Select Case .ParmType
                    Case -1 To 1
                        .T(I).Active = 1
                        .T(I).ActAlpha = 0
                        .T(I).PowerTrial = 0

                    Case 2
                        Select Case .WhichTest
                            Case 5 To 7
                                .T(I).Active = 1
                                .T(I).ActAlpha = 0
                                .T(I).PowerTrial = 0
                            Case Else
                                .T(I).Active = 0
                                .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select

                    Case Else
                        Select Case .WhichTest
                            ' In single-test mode, the non-ratio, non-difference forms accept
                            ' WhichTest values 5 to 7.
                            Case 5 To 7
                                .T(I).Active = 1
                                .T(I).ActAlpha = 0
                                .T(I).PowerTrial = 0
                            Case Else
                                .T(I).Active = 0
                                .T(I).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                                .T(I).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End Select
                End Select
            End If
        End With

        ' Alpha, beta and M come from columns 3 to 5, with M raised to at least 1 before the sizes
        ' are derived.
        P2.Alpha = P2Arr(3, Row)
        P2.Beta = P2Arr(4, Row)
        P2.M = P2Arr(5, Row)
        If P2.M < 1 Then P2.M = 1
        If P.UseR = 1 Then P2.NRatio = P2Arr(ConstantTable2.ConstantHashValue(8), Row)
        ' The sizes are derived from the alternative and reference proportions only, so the null
        ' bounds do not affect N1 and N2.
        StepMath.ComputeNextStepExact(P.CC, P.CC1, P.UseR, P2.M, P2.P1H1.Value, P2.P2, P2Arr(ConstantTable2.ConstantHashValue(8), Row), P2.N1, P2.N2, P2.M1, P2.M2)
        P2.Power = 1 - P2.Beta

        ' ComputeCriticalValues needs N1 + N2, so it runs after the sizes are set. It gives
        ' unsigned critical values at the full alpha, which ComputeApproxPower uses for each
        ' one-sided bound test.
        Call ComputeCriticalValues(P2)
        ' As in SetupSinglePower, the ByRef Alpha and Beta outputs are returned as the
        ' not-computed marker.
        Alpha = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)

    End Sub

End Module
