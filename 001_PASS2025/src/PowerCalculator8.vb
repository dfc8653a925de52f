' Computes the power, type II error and actual alpha of a two-group proportion test for one
' scenario, either by a normal approximation or by summing over every pair of success counts.
' LoadScenario fills the parameter record P from one column of the values matrix, derives group
' sizes through StepMath and sets P.ZCrit through ComputeZCrit. ComputeTrialPower scales the sizes
' by AdjustForPrevalence, writes its results into spp.T for the selected test and copies them back
' to P. ComputeTestStatistics supplies each enumerated table's statistics to the exact loop.
' AddApproximationFooter adds report notes, and ExtendSearchBound derives a bound from a value and
' a lower/upper pair.
Imports System.Math

Module PowerCalculator8
    ''' <summary>
    ''' Picks the exact path only when both scaled sizes are within spp.MaxNExactPower and both
    ''' ForceApprox and CalcApproxPower are zero; otherwise it uses the normal approximation.
    ''' Results for spp.WhichTest always end up in spp.T and are copied to P at the end, so callers
    ''' read either place.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef P As PowerTypes.Sens2PType, ByRef spp As PowerTypes.Sens2Type, ByRef p1 As PASS_2025.PanelFrm, ByVal pod As PASS_2025.Enums.EstimateMethod)
        Dim t As Double
        Dim h As PowerTypes.PassP2CType
        Dim powerT As Double
        Dim betaT As Double
        ' Sizes are scaled and then truncated toward zero by Fix. If pod matches neither method
        ' handled by AdjustForPrevalence, that function returns the Double default of zero, so
        ' both sizes become zero.
        P.N1d = Fix(P.N1 * AdjustForPrevalence(P.Prevalence, pod))
        P.N2d = Fix(P.N2 * AdjustForPrevalence(P.Prevalence, pod))
        Dim n1 As Double = P.N1d
        Dim n2 As Double = P.N2d
        Dim ExactTest As Integer
        Dim noOne As Double
        Dim nza As Double
        Dim n1Int As Integer
        Dim n2Int As Integer
        If (n1 > spp.MaxNExactPower Or n2 > spp.MaxNExactPower) Or spp.ForceApprox <> 0 Or spp.CalcApproxPower <> 0 Then
            ExactTest = 0
        Else
            ExactTest = 1
        End If

        If ExactTest = 0 Then
            ' ApproxUsedForExact is raised only when size, not a user flag, forced the
            ' approximation; AddApproximationFooter reads it to choose its note.
            If spp.CalcApproxPower = 0 And (n1 > spp.MaxNExactPower Or n2 > spp.MaxNExactPower) Then
                spp.ApproxUsedForExact = 1
            End If
            Select Case spp.AltHypo
                Case 1
                    t = P.Alpha
                Case 2
                    t = ConstantTable2.ConstantKeyValue(0) - P.Alpha
                Case 3
                    t = P.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            Dim z As Double = ApproximationMath.StandardNormalQuantile(t)
            Dim LNK As Double
            ' LNK grows with 1/n1 + 1/n2. Each test's z2 multiplier below decides how much of it
            ' shifts the effect before the normal CDF.
            LNK = (ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2) * ConstantTable2.ConstantKeyValue(11)
            z = Abs(z)
            Dim z2 As Double, su As Double, sto1 As Double, sto2 As Double
            Dim eff As Double
            If spp.T(spp.WhichTest).Active <> 0 Then
                ' sto1 is the spread assumed under the null and sto2 the spread under the
                ' alternative. Tests 0, 1, 3, 5, 6 and 7 use the size-weighted pooled proportion
                ' su for sto1. For example, n1=40, n2=60, P1H1=0.3 and P2=0.2 give
                ' su=(12+12)/100=0.24. Tests 2 and 4 use unpooled values for both. Case Else sets
                ' only z2, leaving su, sto1, sto2 and eff at zero.
                Select Case spp.WhichTest
                    Case 1, 6, 7
                        su = (n2 * P.P2 + n1 * P.P1H1.Value) / (n1 + n2)
                        sto1 = TrialPowerCalculator.ComputeStandardError(su, su, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        sto2 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        eff = P.P1H1.Value - P.P2
                        z2 = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        sto1 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        sto2 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        eff = P.P1H1.Value - P.P2
                        z2 = ConstantTable2.ConstantKeyValue(5)
                    Case 0, 3
                        su = (n2 * P.P2 + n1 * P.P1H1.Value) / (n1 + n2)
                        sto1 = TrialPowerCalculator.ComputeStandardError(su, su, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        sto2 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        eff = P.P1H1.Value - P.P2
                        z2 = ConstantTable2.ConstantKeyValue(0)
                    Case 4
                        sto1 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        sto2 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        eff = P.P1H1.Value - P.P2
                        z2 = ConstantTable2.ConstantKeyValue(0)
                    Case 5
                        su = (n2 * P.P2 + n1 * P.P1H1.Value) / (n1 + n2)
                        sto1 = TrialPowerCalculator.ComputeStandardError(su, su, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        ' Test 5 widens both spreads by sqrt((n1+n2)/(n1+n2-c)). This is a
                        ' small-sample inflation that matters less as the total grows.
                        sto1 = sto1 * Sqrt((n1 + n2) / (n1 + n2 - ConstantTable2.ConstantKeyValue(0)))
                        sto2 = TrialPowerCalculator.ComputeStandardError(P.P1H1.Value, P.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                        sto2 = sto2 * Sqrt((n1 + n2) / (n1 + n2 - ConstantTable2.ConstantKeyValue(0)))
                        eff = P.P1H1.Value - P.P2
                        z2 = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        z2 = ConstantTable2.ConstantKeyValue(5)
                End Select
                ' Power is the normal CDF of the standardized distance between the effect and the
                ' shifted critical point. For instance, eff=0.1, sto1=sto2=0.05, z=1.645 and no
                ' LNK contribution give (0.1-0.08225)/0.05=0.355, so AltHypo 1 power is about
                ' 0.64. AltHypo 2 computes beta first and takes power as its complement. AltHypo 3
                ' combines both tails.
                Select Case spp.AltHypo
                    Case 1
                        noOne = (eff - z2 * LNK - z * sto1) / sto2
                        powerT = ApproximationMath.StandardNormalCdf(noOne)
                        betaT = ConstantTable2.ConstantKeyValue(0) - powerT
                    Case 2
                        noOne = (eff + z2 * LNK + z * sto1) / sto2
                        betaT = ApproximationMath.StandardNormalCdf(noOne)
                        powerT = ConstantTable2.ConstantKeyValue(0) - betaT
                    Case 3
                        noOne = (eff - z2 * LNK - z * sto1) / sto2
                        nza = ApproximationMath.StandardNormalCdf(noOne) + ConstantTable2.ConstantKeyValue(0)
                        noOne = (eff + z2 * LNK + z * sto1) / sto2
                        powerT = nza - ApproximationMath.StandardNormalCdf(noOne)
                        betaT = ConstantTable2.ConstantKeyValue(0) - powerT
                End Select
                spp.T(spp.WhichTest).BetaTrial = betaT
                spp.T(spp.WhichTest).PowerTrial = powerT
                ' The approximation gives no actual alpha, so ActAlpha gets table entry 9. Entry 9
                ' is also the value ZCalc is reset to in ComputeTestStatistics, and the exact loop
                ' treats it as "no statistic".
                spp.T(spp.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            'exact
            If spp.T(0).Active <> 0 Then
                ' Test 0 has dedicated exact routines. AltHypo 2 reuses the one-directional
                ' AccumulateScores by swapping the group sizes and proportions. The two-sided case
                ' packs the inputs into h, and AccumulateCondPower returns both power and actual
                ' alpha in h.
                Select Case P.AltHypo
                    Case 1
                        n1Int = CInt(n1)
                        n2Int = CInt(n2)
                        ProbabilityKernels.AccumulateScores(n1Int, n2Int, P.P1H1.Value, P.P2, P.Alpha, spp.T(0).PowerTrial)
                        spp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - spp.T(0).PowerTrial
                        spp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    Case 2
                        n2Int = CInt(n2)
                        n1Int = CInt(n1)
                        ProbabilityKernels.AccumulateScores(n2Int, n1Int, P.P2, P.P1H1.Value, P.Alpha, spp.T(0).PowerTrial)
                        spp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - spp.T(0).PowerTrial
                        spp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    Case 3
                        h.N1 = n1
                        h.N2 = n2
                        h.P1 = P.P1H1.Value
                        h.P2 = P.P2
                        h.TargetAlpha = P.Alpha
                        h.ID = 1
                        TrialPowerCalculator.AccumulateCondPower(h)
                        spp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - h.Power
                        spp.T(0).PowerTrial = h.Power
                        spp.T(0).ActAlpha = h.ActAlpha
                        spp.T(0).ZCrit = ConstantTable2.ConstantKeyValue(9)
                    Case Else
                End Select
            Else
                ' An inactive test 0 gets entry 9 for power, beta and alpha alike, so the caller
                ' sees no computed value.
                spp.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                spp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
                spp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End If
            ' For any test other than 0, the accumulators start at entry 5 and ZCrit is copied
            ' from P.ZCrit, which ComputeZCrit signs by direction. The nested loops then add the
            ' probability of every table the test rejects.
            If spp.WhichTest > 0 Then
                With spp.T(spp.WhichTest)
                    If .Active <> 0 Then
                        .BetaTrial = ConstantTable2.ConstantKeyValue(5)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(5)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(5)
                        .ZCrit = P.ZCrit
                    End If
                End With

                Dim maxN As Integer
                Dim logTable() As Double
                Dim idx As Integer
                Dim n As Integer
                ' logTable(k)=Log(k) for k from 1 to the larger size, leaving index 0 unused. It
                ' lets each binomial log-coefficient be updated as log C(N,n) = log C(N,n-1) +
                ' log(N-n+1) - log(n). For example, C(5,2) = C(5,1)*4/2 = 10.
                maxN = CInt(NumericHelpers.MaxDouble(n1, n2))
                ReDim logTable(maxN)
                For idx = 1 To maxN
                    logTable(idx) = Log(idx)
                Next
                Dim x2 As Double, y2 As Double, stepJ As Double
                Dim lgr As Integer
                Dim ktg2 As Integer
                Dim logP1 As Double, logQ2 As Double, logQ1 As Double, logQ0 As Double
                Dim logP2 As Double, logP0 As Double
                Dim kk As Double, m As Double
                Dim logJ As Double
                Dim alphaTerm As Double, powerTerm As Double
                Dim j As Integer
                Dim hit As Integer
                Dim fndr As String
                Dim frm As RichTextBox
                lgr = CInt(n1)
                ktg2 = CInt(n2)
                logP2 = Log(P.P2)
                logP0 = Log(P.P1H0.Value)
                logP1 = Log(P.P1H1.Value)
                logQ2 = Log(ConstantTable2.ConstantKeyValue(0) - P.P2)
                logQ1 = Log(ConstantTable2.ConstantKeyValue(0) - P.P1H1.Value)
                logQ0 = Log(ConstantTable2.ConstantKeyValue(0) - P.P1H0.Value)
                ' stepJ, y2 and x2 are log-odds for P2, P1H0 and P1H1. Adding one of them with the
                ' coefficient step moves a binomial log probability from count n-1 to n without
                ' recomputing powers.
                stepJ = logP2 - logQ2
                y2 = logP0 - logQ0
                x2 = logP1 - logQ1
                frm = p1.RichTextBox_Notes
                fndr = RichTextFormatter.GetTaggedText(frm)
                p1.RichTextBox_Notes = frm
                For n = 0 To lgr
                    ' A progress message showing the current row and the total is written only
                    ' when n is a multiple of ConstantHashValue(149).
                    If n Mod ConstantTable2.ConstantHashValue(149) = 0 Then
                        frm = p1.RichTextBox_Notes
                        RichTextFormatter.InsertTaggedText(frm, fndr & StringTable.GetString(2432371) & n & StringTable.GetString(2432341) & lgr)
                        p1.RichTextBox_Notes = frm
                    End If
                    ' m tracks group 1's log probability of n successes under P1H0, and kk tracks
                    ' it under P1H1. Both start at lgr times the log-complement value and advance
                    ' incrementally, so rows must be visited in increasing order.
                    If n = 0 Then
                        m = logQ0 * lgr
                        kk = logQ1 * lgr
                    Else
                        m = m + y2 + logTable(lgr - n + 1) - logTable(n)
                        kk = kk + x2 + logTable(lgr - n + 1) - logTable(n)
                    End If
                    ' logJ is group 2's log probability of j successes under P2, which is the same
                    ' under both hypotheses. exp(logJ+m) is therefore the joint null probability
                    ' of the table, and exp(logJ+kk) is the joint alternative probability.
                    For j = 0 To ktg2
                        If j = 0 Then
                            logJ = logQ2 * ktg2
                        Else
                            logJ = logJ + stepJ + logTable(ktg2 - j + 1) - logTable(j)
                        End If

                        ' ComputeTestStatistics first resets the selected test's ZCalc to entry 9.
                        ' A table whose standard error is too small therefore stays at entry 9 and
                        ' is skipped by the check below.
                        ComputeTestStatistics(n, j, lgr, ktg2, P, spp)
                        With spp.T(spp.WhichTest)
                            If .ZCalc <> ConstantTable2.ConstantKeyValue(9) And .Active <> 0 Then
                                hit = 0
                                ' The rejection region follows P.AltHypo: AltHypo 1 rejects at or
                                ' below ZCrit, 2 at or above it, and 3 rejects when the absolute
                                ' values compare. Any other AltHypo rejects nothing.
                                Select Case P.AltHypo
                                    Case 1
                                        If .ZCalc <= .ZCrit Then hit = 1
                                    Case 2
                                        If .ZCalc >= .ZCrit Then hit = 1
                                    Case 3
                                        If Abs(.ZCalc) >= Abs(.ZCrit) Then hit = 1
                                End Select
                                If hit = 1 Then
                                    alphaTerm = Exp(logJ + m)
                                    powerTerm = Exp(logJ + kk)
                                    .PowerTrial = .PowerTrial + powerTerm
                                    .ActAlpha = .ActAlpha + alphaTerm
                                End If
                            End If
                        End With
                    Next
                Next
                frm = p1.RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(frm, fndr)
                p1.RichTextBox_Notes = frm
                ' The condition uses the ZCalc left by the final table (n=lgr, j=ktg2). If that
                ' table produced no statistic, beta is not set. When beta is set, ActAlpha is also
                ' capped at entry 0.
                With spp.T(spp.WhichTest)
                    If .Active <> 0 And .ZCalc <> ConstantTable2.ConstantKeyValue(9) Then
                        .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
                        If .ActAlpha > ConstantTable2.ConstantKeyValue(0) Then
                            .ActAlpha = ConstantTable2.ConstantKeyValue(0)
                        End If
                    End If
                End With
            End If
        End If
        ' Copies the selected test's results back to P on both paths, including the entry-9 values
        ' of an inactive test.
        P.PowerTrial = spp.T(spp.WhichTest).PowerTrial
        P.BetaTrial = spp.T(spp.WhichTest).BetaTrial

    End Sub

    ''' <summary>
    ''' Loads column idx of values into P and spp: row 1 is P1, row 2 P2, row 3 alpha, row 4 beta,
    ''' row 5 M, row 6 the allocation value and row 7 prevalence. Row and col are reset to zero, and
    ''' cond1 and cond2 are reset to entry 9.
    ''' </summary>
    Private Sub LoadScenario(ByRef row As Integer, ByRef col As Integer, ByRef idx As Integer,
        ByRef cond1 As Double, ByRef cond2 As Double, ByRef P As PowerTypes.Sens2PType, ByRef values As Double(,),
        ByRef spp As PowerTypes.Sens2Type)
        row = 0
        col = 0
        P.AltHypo = spp.AltHypo
        Select Case spp.SolveFor
            ' When SolveFor is 2, P2 is derived from P1 by one of two formulas chosen by
            ' spp.Search. The derived value is written back into values row 2, so the matrix
            ' records it for later readers.
            Case 2
                P.P1 = values(1, idx)
                If spp.Search = 0 Then
                    P.P2 = P.P1 / ConstantTable2.ConstantKeyValue(8)
                Else
                    P.P2 = (ConstantTable2.ConstantKeyValue(0) + P.P1) / ConstantTable2.ConstantKeyValue(8)
                End If
                P.P1H1.Value = P.P1
                values(2, idx) = P.P2
                P.P1H0.Value = P.P2
            Case Else
                P.P1 = values(1, idx)
                P.P1H1.Value = P.P1
                P.P2 = values(2, idx)
                P.P1H0.Value = P.P2
        End Select

        ' Marks the selected test active and resets its accumulators before any power is computed
        ' for this scenario.
        spp.T(spp.WhichTest).Active = 1
        spp.T(spp.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(5)
        spp.T(spp.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
        P.Alpha = values(3, idx)
        P.Beta = values(4, idx)
        P.M = values(5, idx)
        P.Prevalence = values(7, idx)
        ' M is raised to at least entry 0.
        If P.M < ConstantTable2.ConstantKeyValue(0) Then
            P.M = ConstantTable2.ConstantKeyValue(0)
        End If
        ' UseR 1 takes row 6 as the size ratio directly, and UseR 2 converts it with (c - v)/v.
        ' Any other UseR leaves NRatio as it was. A row-6 value of zero under UseR 2 yields an
        ' infinite or NaN ratio, since Double division does not throw.
        If spp.UseR = 1 Then
            P.NRatio = values(6, idx)
        ElseIf spp.UseR = 2 Then
            P.NRatio = (ConstantTable2.ConstantKeyValue(10) - values(6, idx)) / values(6, idx)
        End If

        ' The allocation value, M and the proportions go to StepMath.ComputeNextStepExact together
        ' with N1, N2, M1 and M2. ComputeTrialPower later reads N1 and N2.
        StepMath.ComputeNextStepExact(spp.CC, spp.CC1, spp.UseR, P.M, P.P1H1.Value, P.P2, values(6, idx), P.N1, P.N2, P.M1, P.M2)
        P.Power = ConstantTable2.ConstantKeyValue(0) - P.Beta
        ' P.ZCrit must be set here because the exact loop copies it into the selected test's
        ' ZCrit.
        ComputeZCrit(P)
        cond1 = ConstantTable2.ConstantKeyValue(9)
        cond2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Uses the same tail choice as the approximation but keeps the quantile's sign. The one-sided
    ''' comparisons in the exact loop depend on ZCrit pointing the right way. An unmatched AltHypo
    ''' passes zero to the quantile.
    ''' </summary>
    Private Sub ComputeZCrit(ByRef P As PowerTypes.Sens2PType)
        Dim noOne As Double
        Select Case P.AltHypo
            Case 1
                noOne = P.Alpha
            Case 2
                noOne = ConstantTable2.ConstantKeyValue(0) - P.Alpha
            Case 3
                noOne = P.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        P.ZCrit = ApproximationMath.StandardNormalQuantile(noOne)
    End Sub

    ''' <summary>
    ''' Builds the 2x2 table: A and B are group 1's successes and failures, C and D are group 2's.
    ''' NormalizeTable supplies P, StatScale, StatShift, M1 and M2. Tests other than the selected
    ''' one keep their previous ZCalc whenever their standard error is not above entry 5.
    ''' </summary>
    Private Sub ComputeTestStatistics(ByRef count1 As Integer, ByRef count2 As Integer, ByRef size1 As Integer,
        ByRef size2 As Integer, ByRef P As PowerTypes.Sens2PType, ByRef spp As PowerTypes.Sens2Type)
        Dim s As PassStructures.SampleStats
        Dim se As Double
        Dim diff As Double
        Dim expected As Double
        With s
            .N1 = size1
            .N2 = size2
            .N = size1 + size2
            .A = count1
            .C = count2
            .B = size1 - count1
            .D = size2 - count2
            .StatCount = 0
            .ZeroMethod = spp.ZeroMethod
            .StatTail = spp.ZeroValue
        End With
        NumericalMethods.NormalizeTable(s)
        diff = s.StatScale - s.StatShift
        spp.T(spp.WhichTest).ZCalc = ConstantTable2.ConstantKeyValue(9)
        ' Tests 1 and 3 pass the single value s.P for both groups, giving a pooled spread. Tests 2
        ' and 4 pass the two group values.
        If spp.T(1).Active <> 0 Then
            se = TrialPowerCalculator.ComputeStandardError(s.P, s.P, s.N1, s.N2, ConstantTable2.ConstantKeyValue(49))
            If se > ConstantTable2.ConstantKeyValue(5) Then
                spp.T(1).ZCalc = -diff / se
            End If
        End If
        If spp.T(2).Active <> 0 Then
            se = TrialPowerCalculator.ComputeStandardError(s.StatScale, s.StatShift, s.N1, s.N2, ConstantTable2.ConstantKeyValue(49))
            If se > ConstantTable2.ConstantKeyValue(5) Then
                spp.T(2).ZCalc = -diff / se
            End If
        End If
        If spp.T(3).Active <> 0 Then
            se = TrialPowerCalculator.ComputeStandardError(s.P, s.P, s.N1, s.N2, ConstantTable2.ConstantKeyValue(49))
            If se > ConstantTable2.ConstantKeyValue(5) Then
                ' Tests 3 and 4 shrink |diff| by a term proportional to 1/N1+1/N2 and then restore
                ' the sign of -diff.
                spp.T(3).ZCalc = (Abs(-diff) - ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / s.N1 + ConstantTable2.ConstantKeyValue(0) / s.N2)) / se * Sign(-diff)
            End If
        End If
        If spp.T(4).Active <> 0 Then
            se = TrialPowerCalculator.ComputeStandardError(s.StatScale, s.StatShift, s.N1, s.N2, ConstantTable2.ConstantKeyValue(49))
            If se > ConstantTable2.ConstantKeyValue(5) Then
                spp.T(4).ZCalc = (Abs(-diff) - ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / s.N1 + ConstantTable2.ConstantKeyValue(0) / s.N2)) / se * Sign(-diff)
            End If
        End If
        ' Test 5 compares A with its expected count N1*M1/N under fixed margins. For example,
        ' N1=N2=10 and M1=8 give an expected count of 4. The N > entry 0 check keeps the variance
        ' denominator from being formed for an empty table.
        If spp.T(5).Active <> 0 AndAlso s.N > ConstantTable2.ConstantKeyValue(0) Then
            expected = s.N1 * s.M1 / s.N
            se = Sqrt(Abs(s.M1 * s.N1 / s.N * s.M2 * s.N2 / s.N / (s.N - ConstantTable2.ConstantKeyValue(0))))
            If se > ConstantTable2.ConstantKeyValue(5) Then
                spp.T(5).ZCalc = -(s.A - expected) / se
            End If
        End If
        If spp.T(6).Active <> 0 Then
            ' Test 6 needs every cell above entry 5 because each cell enters through x*Log(x). The
            ' signed square root takes its direction from StatShift - StatScale.
            If s.A > ConstantTable2.ConstantKeyValue(5) And s.B > ConstantTable2.ConstantKeyValue(5) And s.C > ConstantTable2.ConstantKeyValue(5) And s.D > ConstantTable2.ConstantKeyValue(5) Then
                spp.T(6).ZCalc = s.A * Log(s.A) + s.B * Log(s.B) + s.C * Log(s.C) + s.D * Log(s.D)
                spp.T(6).ZCalc = spp.T(6).ZCalc + s.N * Log(s.N) - s.M1 * Log(s.M1) - s.M2 * Log(s.M2) - s.N1 * Log(s.N1) - s.N2 * Log(s.N2)
                spp.T(6).ZCalc = Sqrt(Abs(spp.T(6).ZCalc * ConstantTable2.ConstantKeyValue(8))) * Sign(s.StatShift - s.StatScale)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns prevalence or its complement form, depending on which of two hashed values method
    ''' matches. Any other method returns the Double default of zero.
    ''' </summary>
    Private Function AdjustForPrevalence(ByVal prevalence As Double, ByVal method As PASS_2025.Enums.EstimateMethod) As Double
        Select Case CInt(method)
            Case ConstantTable2.ConstantHashValue(633)
                AdjustForPrevalence = prevalence
            Case ConstantTable2.ConstantHashValue(4551)
                AdjustForPrevalence = ConstantTable2.ConstantKeyValue(0) - prevalence
        End Select
    End Function

    ''' <summary>
    ''' kimp is the size threshold printed in the notes; it is divided by entry 8 when UseR is 2 and
    ''' SolveFor is above 4. A CalcApproxPower of 1 writes one note, chosen by whether test 0 is
    ''' selected, and exits before any other note.
    ''' </summary>
    Private Sub AddApproximationFooter(ByVal testName As String, ByRef spp As PowerTypes.Sens2Type, ByRef s As PassStructures.HeType)
        Dim kimp As Double
        If spp.UseR = 2 And spp.SolveFor > 4 Then
            kimp = spp.MaxNExactPower / ConstantTable2.ConstantKeyValue(8)
        Else
            kimp = spp.MaxNExactPower
        End If
        If spp.CalcApproxPower = 1 Then
            If spp.WhichTest = 0 Then
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2431220), 0, s, 0)
            Else
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2431519), 0, s, 0)
            End If
            Exit Sub
        End If
        ' A size-forced approximation gets a note naming testName and kimp twice. Otherwise a
        ' fixed note is written. In both cases, SolveFor 2 or above 4 adds a blank line and one
        ' extra note.
        If spp.ApproxUsedForExact = 1 Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2431806) & testName _
                    & StringTable.GetString(2430359) & CStr(kimp) _
                    & StringTable.GetString(2452203) & testName _
                    & StringTable.GetString(2430359) & CStr(kimp) _
                    & StringTable.GetString(2452415), 0, s, 0)
            Select Case spp.SolveFor
                Case 2
                    ArgumentPacker.AddFooter1Indexed("", 0, s, 0)
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2452425), 0, s, 0)
                Case Is > 4
                    ArgumentPacker.AddFooter1Indexed("", 0, s, 0)
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2450673), 0, s, 0)
            End Select
        Else
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2450996), 0, s, 0)
            Select Case spp.SolveFor
                Case 2
                    ArgumentPacker.AddFooter1Indexed("", 0, s, 0)
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2452425), 0, s, 0)
                Case Is > 4
                    ArgumentPacker.AddFooter1Indexed("", 0, s, 0)
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2450673), 0, s, 0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The thresholds are ceilings of table constants 42, 44 and 46 divided by the prevalence
    ''' factor, checked in that order. The first one value exceeds selects multiplier 43, 45 or 47,
    ''' and the result is lower plus value times that multiplier, truncated. Upper is used only in
    ''' the fallback, which truncates the scaled sum of lower and upper.
    ''' </summary>
    Private Function ExtendSearchBound(ByVal value As Double, ByVal lower As Double, ByVal upper As Double,
        ByVal prevalence As Double, ByVal method As PASS_2025.Enums.EstimateMethod) As Double
        Dim K As Double
        K = value
        If K > NumericHelpers.CeilingToInt(ConstantTable2.ConstantKeyValue(42) / AdjustForPrevalence(prevalence, method)) Then
            ExtendSearchBound = Fix(lower + value * ConstantTable2.ConstantKeyValue(43))
            Exit Function
        End If
        If K > NumericHelpers.CeilingToInt(ConstantTable2.ConstantKeyValue(44) / AdjustForPrevalence(prevalence, method)) Then
            ExtendSearchBound = Fix(lower + value * ConstantTable2.ConstantKeyValue(45))
            Exit Function
        End If
        If K > NumericHelpers.CeilingToInt(ConstantTable2.ConstantKeyValue(46) / AdjustForPrevalence(prevalence, method)) Then
            ExtendSearchBound = Fix(lower + value * ConstantTable2.ConstantKeyValue(47))
        Else
            ExtendSearchBound = Fix((lower + upper) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Function

End Module
