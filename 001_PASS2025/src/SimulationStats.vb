' Estimates by simulation how often each of six hypothesis tests (indexes 0 to 5) rejects, for a
' power analysis. FillSimParams reads one design column into the shared sim record and pushes its
' parameter values into the null and alternative mixture distributions. It also gets critical
' values from ComputeProbability and rewrites the column's two mean rows with the resulting
' mixture means. ComputeTrialRates then tests differences of paired groups, while
' ComputeTrialCounts tests single samples; both count non-rejections per test and turn them into
' alpha, beta and power in sim.Hold. FillSimParams must run first, because both trial routines
' read XaValue, CSLow, CSHi, Mean1 and Size1 from sim.
Imports System.Math

Module SimulationStats
    ''' <summary>
    ''' Index 0 of passT.Sim and simB feeds the alpha estimate in the trial routines and index 1
    ''' feeds the beta estimate. Rows 1 and 2 of column col are overwritten on return, so a second
    ''' call on the same column starts from the mixture means rather than the typed design means.
    ''' </summary>
    Sub FillSimParams(ByRef counter As Integer, _
                      ByRef status As Integer, _
                      ByRef col As Integer, _
                      ByRef sim As SimulationMath.PASSM1SimType, _
                      ByRef values(,) As Double, _
                      ByRef simB() As SimulationMath.SimDataType, _
                      ByRef passT As PowerTypes.PassTSimType)

        '***************************************************************************
        'Purpose: Loads the design values of column col of values(,) into sim,
        '         sets up the X values of each parameter, pushes them into the
        '         simulation components and computes the critical values and
        '         the component means.
        '    In: col
        '  I/Out: sim
        '  I/Out: values(,)
        '***************************************************************************

        counter = 0
        ' Nothing else in this method reads or changes counter and status after this reset.
        status = 0
        sim.Mean1 = values(1, col)
        sim.Mean2 = values(2, col)
        ' D0 is taken from the design values before Mean1 and Mean2 are replaced by mixture means
        ' at the end, so it does not follow that replacement.
        sim.D0 = sim.Mean2 - sim.Mean1
        sim.Alpha = values(4, col)
        sim.Beta = values(5, col)
        sim.Size1 = values(6, col)
        ' A size below 1 is raised to 1 (0.4 becomes 1), so the N1 - 1 degrees of freedom in
        ' ComputeProbability are never negative.
        If sim.Size1 < 1 Then sim.Size1 = 1
        '
        'Set Up the X values for each parameter
        '
        ReDim sim.X(passT.Sim(1).Parameters.LenParms)
        ' A slot is filled only when at least one of the four simulation sets uses it: the Or of
        ' the four integer flags is nonzero exactly when any one of them is nonzero.
        If (passT.Sim(0).Parameters.P(1) Or passT.Sim(1).Parameters.P(1) Or _
            simB(0).Parameters.P(1) Or simB(1).Parameters.P(1)) <> 0 Then
            sim.X(1) = values(1, col)
        End If
        If (passT.Sim(0).Parameters.P(2) Or passT.Sim(1).Parameters.P(2) Or _
            simB(0).Parameters.P(2) Or simB(1).Parameters.P(2)) <> 0 Then
            sim.X(2) = values(2, col)
        End If
        If (passT.Sim(0).Parameters.P(3) Or passT.Sim(1).Parameters.P(3) Or _
            simB(0).Parameters.P(3) Or simB(1).Parameters.P(3)) <> 0 Then
            sim.X(3) = values(3, col)
        End If
        If (passT.Sim(0).Parameters.P(4) Or passT.Sim(1).Parameters.P(4) Or _
            simB(0).Parameters.P(4) Or simB(1).Parameters.P(4)) <> 0 Then
            ' Slots 4 and 5 take their source rows from ConstantTable2 lookups, while slots 1 to 3
            ' read rows 1 to 3 directly.
            sim.X(4) = values(ConstantTable2.ConstantHashValue(6), col)
        End If
        If (passT.Sim(0).Parameters.P(5) Or passT.Sim(1).Parameters.P(5) Or _
            simB(0).Parameters.P(5) Or simB(1).Parameters.P(5)) <> 0 Then
            sim.X(5) = values(ConstantTable2.ConstantHashValue(24), col)
        End If
        sim.Corr = values(9, col)
        '
        sim.Power = 1 - sim.Beta
        ' Alpha and Size1 go in; Alpha1, XaValue, CSLow and CSHi come back. The trial routines
        ' compare test statistics against these critical values.
        ComputeProbability(sim.Alpha, sim.Alpha1, sim.Size1, sim.XaValue, _
                           sim.CSLow, sim.CSHi, _
                           passT)
        ' Both are reset to the same table constant on every call.
        sim.Old1 = ConstantTable2.ConstantKeyValue(9)
        sim.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' X must be complete before these four pushes. Each push copies the selected X slots into
        ' one simulation set and rescales its weights, so the mixture means computed next reflect
        ' this column.
        PushParamsToComps(sim, simB(0))
        PushParamsToComps(sim, simB(1))
        PushParamsToComps(sim, passT.Sim(0))
        PushParamsToComps(sim, passT.Sim(1))
        ' Means of the four mixtures after the push; A and B pair up by index.
        sim.MeanA1 = DistributionSampling.ComputeMixtureMean(passT.Sim(1))
        sim.MeanB1 = DistributionSampling.ComputeMixtureMean(simB(1))
        sim.MeanA0 = DistributionSampling.ComputeMixtureMean(passT.Sim(0))
        sim.MeanB0 = DistributionSampling.ComputeMixtureMean(simB(0))
        ' Mean2 becomes the alternative difference and Mean1 the null difference. For example,
        ' MeanA0 5 and MeanB0 3 give Mean1 2, which both trial routines pass to every test as the
        ' hypothesized value.
        sim.Mean2 = sim.MeanA1 - sim.MeanB1
        sim.Mean1 = sim.MeanA0 - sim.MeanB0
        ' The caller sees the effective mixture differences in rows 1 and 2 instead of the values
        ' it supplied.
        values(1, col) = sim.Mean1
        values(2, col) = sim.Mean2
    End Sub
    ''' <summary>
    ''' Paired counterpart of ComputeTrialCounts: each trial turns two draws into difference vectors
    ''' before testing. The counts record non-rejections, so beta is their share on alternative data
    ''' and alpha is one minus their share on null data.
    ''' </summary>
    Sub ComputeTrialRates(ByRef samplesA1() As Double, _
                          ByRef samplesA0() As Double, _
                          ByRef samplesB1() As Double, _
                          ByRef samplesB0() As Double, _
                          ByRef sim As SimulationMath.PASSM1SimType, _
                          ByRef passT As PowerTypes.PassTSimType, _
                          ByRef simB() As SimulationMath.SimDataType, _
                          ByRef panel As PASS_2025.PanelFrm)

        '***************************************************************************
        'Purpose: Runs the simulation trials on the differences of the two
        '         groups and counts, for each active test, how often the
        '         hypothesis is rejected. From these counts the alpha, beta,
        '         and power values of each test are calculated.
        '   I/O: sim
        '    In: passT
        '    In: simB
        '    In: panel
        '***************************************************************************
        Dim ratio As Double
        Dim test As Integer
        Dim mean As Double
        Dim diff1(), diff0() As Double
        Dim size, simIndex As Integer
        Dim nullCount() As Integer
        Dim wilcoxon As PowerTypes.WilcoxonType
        Dim stat, dfValue, aux As Double
        Dim simCount As Integer
        Dim upper, scale As Double
        ' Both count arrays start at zero with one slot per test. An inactive test keeps 0 and
        ' therefore reports beta 0, power 1 and alpha 1.
        Dim altCount(passT.NumTests - 1) As Integer

        ReDim nullCount(passT.NumTests - 1)
        ' ReDim discards any rates from an earlier run before the new ones are written.
        ReDim sim.Hold.AlphaTrial(passT.NumTests - 1)
        ReDim sim.Hold.BetaTrial(passT.NumTests - 1)
        ReDim sim.Hold.PowerTrial(passT.NumTests - 1)
        ' CInt rounds halves to even, so a Size1 of 10.5 gives 10 and 11.5 gives 12.
        size = CInt(sim.Size1)
        ' Every test uses the null difference Mean1 from FillSimParams as its hypothesized value,
        ' on both the alternative and the null data.
        mean = sim.Mean1
        ' NCnt is reset here so the final rates divide only by this run's trials.
        passT.Sim(1).NCnt = 0
        simCount = passT.Sim(1).SampleCount
        For simIndex = 1 To simCount
            ' Every ConstantHashValue(32) trials a progress note is written, built from three
            ' string-table entries with the trial number, the total and the sample size.
            If simIndex Mod ConstantTable2.ConstantHashValue(32) = 0 Then
                With panel
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2729628) + CStr(simIndex) + _
                    StringTable.GetString(2729698) + CStr(passT.Sim(1).SampleCount) + StringTable.GetString(2729691) + _
                    CStr(size))
                End With
                WindowHelpers.HighlightSelectionRed()
            End If
            ' Fresh differences of size elements are built each trial: the alternative pair goes
            ' into diff1 and the null pair into diff0, and both pass through every active test.
            DistributionSampling.BuildDifferences(size, passT.Sim(1), simB(1), samplesA1, samplesB1, diff1)
            DistributionSampling.BuildDifferences(size, passT.Sim(0), simB(0), samplesA0, samplesB0, diff0)
            ' Incremented once per trial, whether or not any test is active.
            passT.Sim(1).NCnt += 1
            For test = 0 To passT.NumTests - 1
                If passT.TestActive(test) <> 0 Then
                    ' Only indexes 0 to 5 have a case; an active test with a higher index keeps a
                    ' zero count.
                    Select Case test
                        Case 0
                            ' Test 0 compares a kind-0 statistic with the Student t critical value
                            ' XaValue. A trial counts when stat < |Xa| for AltHypo 1, when stat >
                            ' -|Xa| for AltHypo 2, and otherwise when |stat| < |Xa|. With |Xa|
                            ' 2.1, stat 1.5 counts in every case, while stat 2.5 counts only under
                            ' AltHypo 2.
                            SimulationMath.ComputeStatistic(0, size, mean, diff1, stat, aux)
                            Select Case passT.AltHypo
                                Case 1
                                    If Abs(sim.XaValue) > stat Then _
                                       altCount(test) += 1
                                Case 2
                                    If -Abs(sim.XaValue) < stat Then _
                                       altCount(test) += 1
                                Case Else
                                    If Abs(stat) < Abs(sim.XaValue) Then _
                                       altCount(test) += 1
                            End Select
                            '
                            SimulationMath.ComputeStatistic(0, size, mean, diff0, stat, aux)
                            Select Case passT.AltHypo
                                Case 1
                                    If Abs(sim.XaValue) > stat Then _
                                       nullCount(test) += 1
                                Case 2
                                    If -Abs(sim.XaValue) < stat Then _
                                       nullCount(test) += 1
                                Case Else
                                    If Abs(stat) < Abs(sim.XaValue) Then _
                                       nullCount(test) += 1
                            End Select
                        Case 1
                            ' The record is reset before every call, and HypoProb and AltHypo are
                            ' set again afterwards, so nothing from the alternative-data call
                            ' carries into the null-data call.
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ' Mode 0 fills the ZccProb tails read below, while test 2 uses mode 1
                            ' and reads BinomProb.
                            ProbabilityFunctions2.OneSampleRankTest(0, size, diff1, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    ' The p-value from OneSampleRankTest is compared with alpha. A value above
                                    ' alpha counts as a non-rejection.
                                    If sim.Alpha < wilcoxon.ZccProb.Upper _
                                       Then altCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.ZccProb.Lower _
                                       Then altCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.ZccProb.Both _
                                       Then altCount(test) += 1
                            End Select
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(0, size, diff0, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.ZccProb.Upper _
                                       Then nullCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.ZccProb.Lower _
                                       Then nullCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.ZccProb.Both _
                                       Then nullCount(test) += 1
                            End Select
                        Case 2
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ' Test 2 uses the same routine in mode 1. Like test 1, a trial counts
                            ' when the chosen tail probability exceeds alpha: with alpha 0.05, a p
                            ' of 0.12 counts and 0.03 does not.
                            ProbabilityFunctions2.OneSampleRankTest(1, size, diff1, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.BinomProb.Lower _
                                       Then altCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.BinomProb.Upper _
                                       Then altCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.BinomProb.Both _
                                       Then altCount(test) += 1
                            End Select
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(1, size, diff0, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.BinomProb.Lower _
                                       Then nullCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.BinomProb.Upper _
                                       Then nullCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.BinomProb.Both _
                                       Then nullCount(test) += 1
                            End Select
                        Case 3
                            ' Test 3 passes the alternative set's BootstrapCount for both data
                            ' sets. A trial counts when the returned ratio exceeds alpha.
                            SimulationMath.ComputeAverageRatio(size, passT.Sim(1).BootstrapCount, passT.AltHypo, mean, diff1, ratio)
                            If sim.Alpha < ratio Then altCount(test) += 1
                            SimulationMath.ComputeAverageRatio(size, passT.Sim(1).BootstrapCount, passT.AltHypo, mean, diff0, ratio)
                            If sim.Alpha < ratio Then nullCount(test) += 1
                        Case 4
                            ' Test 4 runs only when mean exceeds ConstantKeyValue(5); otherwise
                            ' both counts rise every trial. If that holds for a whole run, the
                            ' test reports beta 1, power 0 and alpha 0.
                            If mean > ConstantTable2.ConstantKeyValue(5) Then
                                ' A kind-1 statistic is checked against chi-square limits on
                                ' 2·Size1 degrees of freedom. It counts below CSLow (the 1 - alpha
                                ' point) for AltHypo 1, above CSLow (the alpha point) for AltHypo
                                ' 2, and otherwise strictly between CSLow and CSHi.
                                SimulationMath.ComputeStatistic(1, size, mean, diff1, stat, aux)
                                Select Case passT.AltHypo
                                    Case 1
                                        If sim.CSLow > stat Then _
                                           altCount(test) += 1
                                    Case 2
                                        If sim.CSLow < stat Then _
                                           altCount(test) += 1
                                    Case Else
                                        If sim.CSLow < stat And stat < sim.CSHi _
                                           Then altCount(test) += 1
                                End Select
                                ' The same limits are applied to the null differences for
                                ' nullCount.
                                SimulationMath.ComputeStatistic(1, size, mean, diff0, stat, aux)
                                Select Case passT.AltHypo
                                    Case 1
                                        If sim.CSLow > stat Then _
                                           nullCount(test) += 1
                                    Case 2
                                        If sim.CSLow < stat Then _
                                           nullCount(test) += 1
                                    Case Else
                                        If sim.CSLow < stat And stat < sim.CSHi _
                                           Then nullCount(test) += 1
                                End Select
                            Else
                                altCount(test) += 1
                                nullCount(test) += 1
                            End If
                        Case 5
                            ' Test 5 receives its degrees of freedom in dfValue from
                            ' ComputeStatistic kind 2. The scale is 2·size·dfValue, so size 10
                            ' with dfValue 3 gives 60.
                            SimulationMath.ComputeStatistic(2, size, mean, diff1, stat, dfValue)
                            scale = (size + size) * dfValue
                            Select Case passT.AltHypo
                                Case 1
                                    ' AltHypo 1 uses quantile mode 1 with the full alpha and
                                    ' counts when stat lies below it; AltHypo 2 uses mode 0 and
                                    ' counts when stat lies above it.
                                    If GammaTest.ChiSquareQuantile(1, sim.Alpha, dfValue, scale) > stat Then _
                                        altCount(test) += 1
                                Case 2
                                    If GammaTest.ChiSquareQuantile(0, sim.Alpha, dfValue, scale) < stat Then _
                                        altCount(test) += 1
                                Case Else
                                    ' The two-sided case splits alpha, so 0.05 becomes 0.025 for
                                    ' each quantile, and a trial counts when stat lies strictly
                                    ' between them.
                                    Dim lower As Double = GammaTest.ChiSquareQuantile(0, sim.Alpha / 2, dfValue, scale)
                                    upper = GammaTest.ChiSquareQuantile(1, sim.Alpha / 2, dfValue, scale)
                                    If lower < stat And stat < upper _
                                       Then altCount(test) += 1
                            End Select
                            ' dfValue and scale are recomputed from the null differences rather
                            ' than reused from the alternative pass.
                            SimulationMath.ComputeStatistic(2, size, mean, diff0, stat, dfValue)
                            scale = (size + size) * dfValue
                            Select Case passT.AltHypo
                                Case 1
                                    If GammaTest.ChiSquareQuantile(1, sim.Alpha, dfValue, scale) > stat _
                                       Then nullCount(test) += 1
                                Case 2
                                    If GammaTest.ChiSquareQuantile(0, sim.Alpha, dfValue, scale) < stat _
                                       Then nullCount(test) += 1
                                Case Else
                                    Dim lower As Double = GammaTest.ChiSquareQuantile(0, sim.Alpha / 2, dfValue, scale)
                                    upper = GammaTest.ChiSquareQuantile(1, sim.Alpha / 2, dfValue, scale)
                                    If lower < stat And stat < upper _
                                       Then nullCount(test) += 1
                            End Select
                    End Select
                End If
            Next test
        Next simIndex
        ' NCnt equals the number of completed trials. For example, 1000 trials with altCount 200
        ' and nullCount 950 give beta 0.2, power 0.8 and alpha 0.05.
        If passT.Sim(1).NCnt > 0 Then
            For test = 0 To passT.NumTests - 1
                sim.Hold.BetaTrial(test) = CDbl(altCount(test)) / CDbl(passT.Sim(1).NCnt)
                sim.Hold.PowerTrial(test) = 1 - sim.Hold.BetaTrial(test)
                sim.Hold.AlphaTrial(test) = 1 - CDbl(nullCount(test)) / CDbl(passT.Sim(1).NCnt)
            Next test
        Else
            ' With SampleCount at or below zero the loop never runs, NCnt stays 0, and every rate
            ' takes a table constant instead of a division by zero.
            For test = 0 To passT.NumTests - 1
                sim.Hold.BetaTrial(test) = ConstantTable2.ConstantKeyValue(9)
                sim.Hold.PowerTrial(test) = ConstantTable2.ConstantKeyValue(9)
                sim.Hold.AlphaTrial(test) = ConstantTable2.ConstantKeyValue(9)
            Next test
        End If
    End Sub
    ''' <summary>
    ''' Only Alpha1, Xa, CSLow and, in the two-sided case, CSHi are written; CSAlpha and N1 are left
    ''' unchanged despite ByRef. In one-sided cases CSHi keeps whatever the caller passed in.
    ''' </summary>
    Sub ComputeProbability(ByRef CSAlpha As Double, _
                           ByRef Alpha1 As Double, _
                           ByRef N1 As Double, _
                           ByRef Xa As Double, _
                           ByRef CSLow As Double, _
                           ByRef CSHi As Double, _
                           ByRef PassT As PowerTypes.PassTSimType)

        '***************************************************************************
        'Purpose: Computes the tail probability and the critical values CSLow
        '         and CSHi for the alternative hypothesis, and the critical
        '         value Xa.
        '    In: CSAlpha
        '    In: N1
        '    In: PassT
        '  I/Out: Alpha1
        '  I/Out: Xa
        '  I/Out: CSLow
        '  I/Out: CSHi
        '***************************************************************************
        Dim critical As Double
        Dim hypo, altType As Integer
        ' The chi-square degrees of freedom are twice the sample size, so N1 10 gives 20.
        Dim Vf1 As Double = N1 + N1
        Dim Vf2 As Double
        hypo = PassT.AltHypo
        Select Case hypo
            ' AltHypo 1 keeps the full alpha as the t probability and puts CSLow at the 1 - alpha
            ' chi-square point.
            Case 1
                Alpha1 = CSAlpha
                CSLow = ApproximationMath.ChiSquareInverseCdf(1 - CSAlpha, _
                                                         Vf1)
            ' AltHypo 2 uses the complement as the t probability (0.05 becomes 0.95) and puts
            ' CSLow at the alpha point.
            Case 2
                Alpha1 = 1 - CSAlpha
                CSLow = ApproximationMath.ChiSquareInverseCdf(CSAlpha, _
                                                         Vf1)
            ' Two-sided: alpha is halved (0.05 becomes 0.025), CSLow is the 0.025 point and CSHi
            ' the 0.975 point, both with Vf1 degrees of freedom.
            Case Else
                Alpha1 = CSAlpha / 2
                CSLow = ApproximationMath.ChiSquareInverseCdf(Alpha1, _
                                                         Vf1)
                CSHi = ApproximationMath.ChiSquareInverseCdf(1 - _
                                                        Alpha1, _
                                                        Vf1)
        End Select
        ' The t degrees of freedom are N1 - 1, which is 0 when FillSimParams has raised the size
        ' to 1.
        Vf2 = N1 - 1
        ' Alpha1 is the t probability: alpha for AltHypo 1, 1 - alpha for AltHypo 2, and alpha/2
        ' for two-sided tests.
        critical = ApproximationMath.StudentTQuantile(Alpha1, _
                                                     Vf2)
        altType = PassT.AltHypo
        Select Case altType
            ' One-sided tests keep the quantile's sign and two-sided tests keep only its size;
            ' test 0 takes Abs of Xa in every branch.
            Case 1, 2
                Xa = critical
            Case Else
                Xa = Abs(critical)
        End Select
    End Sub
    ''' <summary>
    ''' Single-group counterpart of ComputeTrialRates: raw samples from passT.Sim(1) and
    ''' passT.Sim(0) are tested directly, with no second group. The same per-test counting rules
    ''' apply, with mean = Mean1.
    ''' </summary>
    Sub ComputeTrialCounts(ByRef sim As SimulationMath.PASSM1SimType, _
                           ByRef passT As PowerTypes.PassTSimType, _
                           ByRef panel As PASS_2025.PanelFrm)
        '***************************************************************************
        'Purpose: Generates the samples of both groups for each trial and
        '         counts, for each active test, how often the hypothesis is
        '         rejected. From these counts the alpha, beta, and power values
        '         of each test are calculated.
        '   I/O: sim
        '    In: passT
        '    In: panel
        '***************************************************************************

        Dim ratio, mean As Double
        Dim samples1(), samples0() As Double
        Dim simIndex As Integer
        Dim altCount(), nullCount() As Integer
        Dim wilcoxon As PowerTypes.WilcoxonType
        Dim stat, dfValue, aux As Double
        Dim simCount As Integer
        Dim upper, scale As Double
        Dim test As Integer
        ' CInt rounds halves to even, as in ComputeTrialRates.
        Dim size As Integer = CInt(sim.Size1)

        ReDim altCount(passT.NumTests - 1)
        ReDim nullCount(passT.NumTests - 1)
        ReDim sim.Hold.AlphaTrial(passT.NumTests - 1)
        ReDim sim.Hold.BetaTrial(passT.NumTests - 1)
        ReDim sim.Hold.PowerTrial(passT.NumTests - 1)
        mean = sim.Mean1
        simCount = passT.Sim(1).SampleCount
        For simIndex = 1 To simCount
            ' Progress notes here use the ConstantHashValue(4) interval and their own string-table
            ' entries.
            If simIndex Mod ConstantTable2.ConstantHashValue(4) = 0 Then
                With panel
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2728768) + CStr(simIndex) + _
                    StringTable.GetString(2733101) + CStr(passT.Sim(1).SampleCount) + StringTable.GetString(2733074) + _
                    CStr(size))
                End With
                WindowHelpers.HighlightSelectionRed()
            End If
            ' New samples are drawn each trial, samples1 from the alternative set and samples0
            ' from the null set.
            DistributionSampling.GenerateSamples(size, passT.Sim(1), samples1)
            DistributionSampling.GenerateSamples(size, passT.Sim(0), samples0)
            '
            For test = 0 To passT.NumTests - 1
                If passT.TestActive(test) <> 0 Then
                    Select Case test
                        Case 0
                            ' Test 0 uses the same Xa comparisons as ComputeTrialRates.
                            SimulationMath.ComputeStatistic(0, size, mean, samples1, stat, aux)
                            Select Case passT.AltHypo
                                Case 1
                                    If Abs(sim.XaValue) > stat Then _
                                       altCount(test) += 1
                                Case 2
                                    If -Abs(sim.XaValue) < stat Then _
                                       altCount(test) += 1
                                Case Else
                                    If Abs(stat) < Abs(sim.XaValue) Then _
                                       altCount(test) += 1
                            End Select
                            '
                            SimulationMath.ComputeStatistic(0, size, mean, samples0, stat, aux)
                            Select Case passT.AltHypo
                                Case 1
                                    If Abs(sim.XaValue) > stat Then _
                                       nullCount(test) += 1
                                Case 2
                                    If -Abs(sim.XaValue) < stat Then _
                                       nullCount(test) += 1
                                Case Else
                                    If Abs(stat) < Abs(sim.XaValue) Then _
                                       nullCount(test) += 1
                            End Select
                        Case 1
                            ' The record is cleared and its inputs set again before each of the
                            ' two rank-test calls.
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(0, size, samples1, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.ZccProb.Upper _
                                       Then altCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.ZccProb.Lower _
                                       Then altCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.ZccProb.Both _
                                       Then altCount(test) += 1
                            End Select
                            '
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(0, size, samples0, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.ZccProb.Upper _
                                       Then nullCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.ZccProb.Lower _
                                       Then nullCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.ZccProb.Both _
                                       Then nullCount(test) += 1
                            End Select
                        Case 2
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(1, size, samples1, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.BinomProb.Lower _
                                        Then altCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.BinomProb.Upper _
                                       Then altCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.BinomProb.Both _
                                       Then altCount(test) += 1
                            End Select
                            '
                            ProbabilityFunctions2.ResetWilcoxonState(wilcoxon)
                            wilcoxon.HypoProb = ConstantTable2.ConstantKeyValue(11)
                            wilcoxon.AltHypo = passT.AltHypo
                            ProbabilityFunctions2.OneSampleRankTest(1, size, samples0, mean, wilcoxon)
                            Select Case passT.AltHypo
                                Case 1
                                    If sim.Alpha < wilcoxon.BinomProb.Lower _
                                        Then nullCount(test) += 1
                                Case 2
                                    If sim.Alpha < wilcoxon.BinomProb.Upper _
                                       Then nullCount(test) += 1
                                Case Else
                                    If sim.Alpha < wilcoxon.BinomProb.Both _
                                       Then nullCount(test) += 1
                            End Select
                        Case 3
                            ' The alternative set's BootstrapCount is used for both data sets; a
                            ' trial counts when the ratio exceeds alpha.
                            SimulationMath.ComputeAverageRatio(size, passT.Sim(1).BootstrapCount, passT.AltHypo, mean, samples1, ratio)
                            If sim.Alpha < ratio Then _
                               altCount(test) += 1
                            SimulationMath.ComputeAverageRatio(size, passT.Sim(1).BootstrapCount, passT.AltHypo, mean, samples0, ratio)
                            If sim.Alpha < ratio Then _
                               nullCount(test) += 1
                        Case 4
                            ' Below the threshold both counts rise, giving beta 1 and alpha 0 if
                            ' this holds for every trial.
                            If mean > ConstantTable2.ConstantKeyValue(5) Then
                                SimulationMath.ComputeStatistic(1, size, mean, samples1, stat, aux)
                                Select Case passT.AltHypo
                                    Case 1
                                        If sim.CSLow > stat Then _
                                           altCount(test) += 1
                                    Case 2
                                        If sim.CSLow < stat Then _
                                           altCount(test) += 1
                                    Case Else
                                        If sim.CSLow < stat And _
                                           stat < sim.CSHi _
                                           Then altCount(test) += 1
                                End Select
                                '
                                SimulationMath.ComputeStatistic(1, size, mean, samples0, stat, aux)
                                Select Case passT.AltHypo
                                    Case 1
                                        If sim.CSLow > stat Then _
                                           nullCount(test) += 1
                                    Case 2
                                        If sim.CSLow < stat Then _
                                           nullCount(test) += 1
                                    Case Else
                                        If sim.CSLow < stat And _
                                           stat < sim.CSHi _
                                           Then nullCount(test) += 1
                                End Select
                            Else
                                altCount(test) += 1
                                nullCount(test) += 1
                            End If
                        Case 5
                            SimulationMath.ComputeStatistic(2, size, mean, samples1, stat, dfValue)
                            ' As in ComputeTrialRates, the scale is 2·size·dfValue and is
                            ' recomputed for the null samples.
                            scale = (size + size) * dfValue
                            Select Case passT.AltHypo
                                Case 1
                                    If GammaTest.ChiSquareQuantile(1, sim.Alpha, dfValue, scale) > stat _
                                       Then
                                        altCount(test) += 1
                                    End If
                                Case 2
                                    If GammaTest.ChiSquareQuantile(0, sim.Alpha, dfValue, scale) < stat _
                                       Then
                                        altCount(test) += 1
                                    End If
                                Case Else
                                    Dim lower As Double = GammaTest.ChiSquareQuantile(0, sim.Alpha / 2, dfValue, _
                                                                   scale)
                                    upper = GammaTest.ChiSquareQuantile(1, sim.Alpha / 2, dfValue, _
                                                     scale)
                                    If lower < stat And stat < upper Then _
                                       altCount(test) += 1
                            End Select
                            '
                            SimulationMath.ComputeStatistic(2, size, mean, samples0, stat, dfValue)
                            scale = (size + size) * dfValue
                            Select Case passT.AltHypo
                                Case 1
                                    If GammaTest.ChiSquareQuantile(1, sim.Alpha, dfValue, scale) > stat _
                                       Then nullCount(test) += 1
                                Case 2
                                    If GammaTest.ChiSquareQuantile(0, sim.Alpha, dfValue, scale) < stat _
                                       Then nullCount(test) += 1
                                Case Else
                                    Dim lower As Double = GammaTest.ChiSquareQuantile(0, sim.Alpha / 2, dfValue, _
                                                                   scale)
                                    upper = GammaTest.ChiSquareQuantile(1, sim.Alpha / 2, dfValue, _
                                                     scale)
                                    If lower < stat And stat < upper Then _
                                       nullCount(test) += 1
                            End Select
                    End Select
                End If
            Next test
        Next simIndex
        ' The rates divide by SampleCount and there is no zero-trial branch: a SampleCount of 0
        ' makes the Double division 0/0 give NaN. With 500 trials and altCount 100, beta is 0.2
        ' and power 0.8.
        For test = 0 To passT.NumTests - 1
            sim.Hold.BetaTrial(test) = CDbl(altCount(test)) / CDbl(passT.Sim(1).SampleCount)
            sim.Hold.PowerTrial(test) = 1 - sim.Hold.BetaTrial(test)
            sim.Hold.AlphaTrial(test) = 1 - CDbl(nullCount(test)) / CDbl(passT.Sim(1).SampleCount)
        Next test
    End Sub
    ''' <summary>
    ''' Components, distributions and parameters are walked 1-based. A nonzero DType picks the sim.X
    ''' slot to copy and 0 leaves the entry as it is. For example, DType 3 gets sim.X(3), which
    ''' FillSimParams fills from row 3 only when some set flags it and otherwise leaves at 0.
    ''' </summary>
    Sub PushParamsToComps(ByRef sim As SimulationMath.PASSM1SimType, ByRef data As SimulationMath.SimDataType)

        '***************************************************************************
        'Purpose: Set the parameter entries of the components of data from the
        '         X values of sim
        '   In: sim
        '  I/O: data
        '***************************************************************************
        Dim comp, dType, dist, parm As Integer

        'Set entries for the simulation from the X values
        For comp = 1 To data.NComps
            For dist = 1 To data.Comp(comp).NDist
                For parm = 1 To data.Comp(comp).Dist(dist).NParms
                    dType = data.Comp(comp).Dist(dist).Parms(parm).DType
                    If dType <> 0 Then
                        ' Every nonzero DType must lie within sim.X's bounds, or this raises
                        ' IndexOutOfRangeException.
                        data.Comp(comp).Dist(dist).Parms(parm).D = sim.X(dType)
                    End If
                Next parm
            Next dist
            ' A mixture weight is overwritten by the same DType rule as the distribution
            ' parameters.
            dType = data.Comp(comp).Weight.DType
            If dType <> 0 Then
                data.Comp(comp).Weight.D = sim.X(dType)
            End If
        Next comp
        ' Rescaling runs once, after every weight of every component has been set, so it sees the
        ' final weights.
        DistributionSampling.NormalizeComponentWeights(data) 'Rescale weights as necessary
    End Sub
    ''' <summary>
    ''' Same walk as PushParamsToComps, but X is read from a PASSM1SimTypeb record, whose X must
    ''' cover every nonzero DType in data.
    ''' </summary>
    Sub PushParamsToCompsB(ByRef sim As SimulationMath.PASSM1SimTypeb, ByRef data As SimulationMath.SimDataType)

        '***************************************************************************
        'Purpose: Set the parameter entries of the components of data from the
        '         X values of sim
        '   In: sim
        '  I/O: data
        '***************************************************************************
        Dim comp As Integer
        Dim dType As Integer
        Dim dist As Integer
        Dim parm As Integer

        'Set entries for the simulation from the X values
        For comp = 1 To data.NComps
            For dist = 1 To data.Comp(comp).NDist
                For parm = 1 To data.Comp(comp).Dist(dist).NParms
                    dType = data.Comp(comp).Dist(dist).Parms(parm).DType
                    If dType <> 0 Then
                        data.Comp(comp).Dist(dist).Parms(parm).D = sim.X(dType)
                    End If
                Next parm
            Next dist
            dType = data.Comp(comp).Weight.DType
            If dType <> 0 Then
                data.Comp(comp).Weight.D = sim.X(dType)
            End If
        Next comp
        DistributionSampling.NormalizeComponentWeights(data) 'Rescale weights as necessary
    End Sub
    ''' <summary>
    ''' Same walk again, reading X from a PASSM1SimTypec record, with the same bounds rule on DType.
    ''' </summary>
    Sub PushParamsToCompsC(ByRef sim As SimulationMath.PASSM1SimTypec, ByRef data As SimulationMath.SimDataType)

        '***************************************************************************
        'Purpose: Set the parameter entries of the components of data from the
        '         X values of sim
        '   In: sim
        '  I/O: data
        '***************************************************************************
        Dim comp As Integer
        Dim dType As Integer
        Dim dist As Integer
        Dim parm As Integer

        'Set entries for the simulation from the X values
        For comp = 1 To data.NComps
            For dist = 1 To data.Comp(comp).NDist
                For parm = 1 To data.Comp(comp).Dist(dist).NParms
                    dType = data.Comp(comp).Dist(dist).Parms(parm).DType
                    If dType <> 0 Then
                        data.Comp(comp).Dist(dist).Parms(parm).D = sim.X(dType)
                    End If
                Next parm
            Next dist
            dType = data.Comp(comp).Weight.DType
            If dType <> 0 Then
                data.Comp(comp).Weight.D = sim.X(dType)
            End If
        Next comp
        DistributionSampling.NormalizeComponentWeights(data) 'Rescale weights as necessary
    End Sub
End Module
