' Estimates by simulation how often two-group comparisons of means reject, and stores per-test
' rates in md.Hold. A row of innerStuff is loaded into md by LoadSimParameters or
' LoadParameterSet. These set sample sizes, distribution parameters, mixture means and critical
' values (through UpdateAlphaLevels or SetAlphaLevel), and when NMaster is positive they fill the
' master pools x, y, Px and Py. ComputeTrialRates and ComputeTrialCounts then run the trials: each
' draws or copies one sample pair from the alternative settings and one from the null settings,
' scores every active test and tallies valid trials and counted outcomes. ComputeTrialRates scores
' lower and upper statistics from SimulationMath2 against EqLower, EqUpper, XgValue and ZaValue,
' which in this module only LoadSimParameters and UpdateAlphaLevels set; ComputeTrialCounts scores
' single statistics from ComputeTestStatistic against Alpha1 and XaValue. ConstantKeyValue(9) is
' the marker for a statistic or rate that could not be computed.
Partial Module PowerTestCalculator
    ''' <summary>
    ''' Computes two statistics from the same pair of samples by calling ComputeStatisticByType
    ''' twice. The first passes d in the hypothesised-difference slot with tail code
    ''' ConstantHashValue(1) and writes numDiff. The second passes errTerm with tail code
    ''' ConstantHashValue(2) and writes numTheoretical. Both calls use Na and Nb as the group sizes,
    ''' so those must already match the filled length of data1 and data2.
    ''' </summary>
    Public Sub RunSimulationPass(ByRef Na As Integer, ByRef Nb As Integer, ByRef d As Double, ByRef errTerm As Double, ByRef data1 As Double(), ByRef data2 As Double(), ByRef numDiff As Double, ByRef numTheoretical As Double)
        ComputeStatisticByType(Na, Nb, d, data1, data2, ConstantTable2.ConstantHashValue(1), numDiff)
        ComputeStatisticByType(Na, Nb, errTerm, data1, data2, ConstantTable2.ConstantHashValue(2), numTheoretical)
    End Sub

    ''' <summary>
    ''' Sets Alpha1 and the critical values that ComputeTrialRates compares against: XaValue always,
    ''' XgValue only when the trimmed test is active, and ZaValue only when the normal-based test is
    ''' active. A field whose test is off keeps whatever value it held before, so callers should not
    ''' read XgValue or ZaValue for inactive tests.
    ''' </summary>
    Public Sub UpdateAlphaLevels(ByRef md As SimulationMath.PASSM1SimType, ByRef pSim As PowerTypes.PassTSimType)
        Dim tm1, tAlt As Integer
        ' Base degrees of freedom come from the two group sizes less the table constant
        ' ConstantKeyValue(8). The same expression is repeated in SetAlphaLevel.
        Dim f As Double = md.Size1 + md.Size2 - ConstantTable2.ConstantKeyValue(8)
        md.Alpha1 = md.Alpha
        ' Alpha1 is copied unchanged here, unlike SetAlphaLevel, which adjusts it by alternative;
        ' the quantile therefore uses the raw alpha level.
        md.XaValue = ApproximationMath.StudentTQuantile(md.Alpha1, f)
        ' This block runs only for the test flagged at TestActive(ConstantHashValue(2)). It
        ' shrinks the degrees of freedom by the number of values trimmed from each group.
        If pSim.TestActive(ConstantTable2.ConstantHashValue(2)) <> ConstantTable2.ConstantHashValue(0) Then
            ' The trimmed count per group is the trim fraction times the group size, truncated by
            ' Int and then raised to at least ConstantHashValue(1). For example, a trim of 0.1
            ' with Size1 = 25 gives Int(2.5) = 2, and with Size2 = 33 gives Int(3.3) = 3, provided
            ' both stay above that floor.
            tAlt = Int(pSim.Trim_Renamed * md.Size1)
            If tAlt < ConstantTable2.ConstantHashValue(1) Then
                tAlt = ConstantTable2.ConstantHashValue(1)
            End If
            tm1 = Int(pSim.Trim_Renamed * md.Size2)
            If tm1 < ConstantTable2.ConstantHashValue(1) Then
                tm1 = ConstantTable2.ConstantHashValue(1)
            End If
            ' Each trimmed count is scaled by ConstantHashValue(2) and subtracted from the base
            ' degrees of freedom. Continuing the example, tAlt + tm1 = 5, so f drops by
            ' ConstantHashValue(2) times 5.
            f = md.Size1 + md.Size2 - ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantHashValue(2) * (tAlt + tm1)
            ' When heavy trimming pushes f below ConstantKeyValue(0), the quantile is not taken;
            ' XgValue falls back to XaValue so the trimmed test still has a usable cutoff.
            If f >= ConstantTable2.ConstantKeyValue(0) Then
                md.XgValue = ApproximationMath.StudentTQuantile(md.Alpha1, f)
            Else
                md.XgValue = md.XaValue
            End If
        End If
        ' The normal-quantile cutoff is needed only by the test flagged at
        ' TestActive(ConstantHashValue(7)), so it is computed only then.
        If pSim.TestActive(ConstantTable2.ConstantHashValue(7)) <> ConstantTable2.ConstantHashValue(0) Then
            md.ZaValue = ApproximationMath.StandardNormalQuantile(md.Alpha1)
        End If
    End Sub

    ''' <summary>
    ''' Runs pSim.Sim(ConstantHashValue(1)).N trials of the equivalence-style tests and stores
    ''' power, beta and alpha per test in md.Hold. It relies on LoadSimParameters having set Size1,
    ''' Size2, EqLower, EqUpper and the critical values. When NMaster is positive, it also relies on
    ''' the master pools x, y, Px and Py having been filled. A rejection needs the lower statistic
    ''' and the negated upper statistic both to exceed the absolute cutoff.
    ''' </summary>
    Public Sub ComputeTrialRates(ByRef x As Double(), ByRef y As Double(), ByRef Px As Double(), ByRef Py As Double(), ByRef md As SimulationMath.PASSM1SimType, ByRef pSim As PowerTypes.PassTSimType, ByRef sp As PASS_2025.PanelFrm)
        Dim z As Double
        Dim nMaster As Integer
        Dim s1(), s2(), s1Null(), s2Null() As Double
        Dim n2, t, n1 As Integer
        Dim AP(), t1(), CUD() As Integer
        Dim tUpper, tLower As Double
        Dim nSims As Integer
        Dim Prob As Double
        Dim r As Integer
        ' The four counters are indexed by test position. t1 counts valid trials on alternative
        ' samples and t2 counts the rejections among them. CUD and AP are the same counts for null
        ' samples. Being freshly dimensioned on every call, they start at zero.
        Dim t2(pSim.NumTests - ConstantTable2.ConstantHashValue(1)) As Integer
        ReDim AP(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim t1(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim CUD(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ' The output arrays are reallocated on each call, so results from an earlier parameter row
        ' never survive into this one.
        ReDim md.Hold.AlphaTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim md.Hold.BetaTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim md.Hold.PowerTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        n1 = md.Size1
        n2 = md.Size2
        ' NCnt is reset and then bumped once per trial. After the loop it tells whether any trial
        ' ran at all.
        pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = ConstantTable2.ConstantHashValue(0)
        nMaster = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
        nSims = pSim.Sim(ConstantTable2.ConstantHashValue(1)).N
        ' When N is below ConstantHashValue(1), the loop body never runs. NCnt then stays at its
        ' reset value and every output gets the no-result marker at the end.
        For t = ConstantTable2.ConstantHashValue(1) To nSims
            ' A progress note with trial number, total and both sizes is written to the panel only
            ' on trials that are multiples of ConstantHashValue(32), which keeps the UI updates
            ' sparse.
            If t Mod ConstantTable2.ConstantHashValue(32) = 0 Then
                RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3031942) & t & StringTable.GetString(3038263) & pSim.Sim(ConstantTable2.ConstantHashValue(1)).N & StringTable.GetString(3038468) & n1 & StringTable.GetString(3035205) & n2)
                WindowHelpers.HighlightSelectionRed()
            End If
            ' With no master pool, fresh samples are generated each trial from the distribution
            ' settings. The alternative pair comes from Sim/Sim2 index ConstantHashValue(1) and
            ' the null pair from index ConstantHashValue(0).
            If nMaster = 0 Then
                DistributionSampling.GenerateSamples(n1, pSim.Sim(ConstantTable2.ConstantHashValue(1)), s1)
                DistributionSampling.GenerateSamples(n1, pSim.Sim(ConstantTable2.ConstantHashValue(0)), s1Null)
                DistributionSampling.GenerateSamples(n2, pSim.Sim2(ConstantTable2.ConstantHashValue(1)), s2)
                DistributionSampling.GenerateSamples(n2, pSim.Sim2(ConstantTable2.ConstantHashValue(0)), s2Null)
            Else
                ' With a master pool, each trial copies values out of the pools built by the
                ' loader instead of generating new ones. x and y feed the alternative samples, and
                ' Px and Py feed the null samples.
                DistributionSampling.CopyPermutedValues(nMaster, n1, x, s1)
                DistributionSampling.CopyPermutedValues(nMaster, n1, Px, s1Null)
                DistributionSampling.CopyPermutedValues(nMaster, n2, y, s2)
                DistributionSampling.CopyPermutedValues(nMaster, n2, Py, s2Null)
            End If
            pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt + ConstantTable2.ConstantHashValue(1)
            ' Inactive tests are skipped and keep zero counts. For those tests the rate loop after
            ' the trials writes the no-result marker.
            For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
                If pSim.TestActive(r) <> ConstantTable2.ConstantHashValue(0) Then
                    Select Case r
                        Case 0
                            ' Test position 0 uses the SimulationMath2 statistic of type
                            ' ConstantHashValue(0) with the margins EqLower and EqUpper. Its
                            ' cutoff is the XaValue fixed before the trials.
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(0), n1, n2, md.EqLower, md.EqUpper, s1, s2, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            ' A trial counts as valid only when neither bound statistic is the
                            ' no-result marker. Invalid trials drop out of both numerator and
                            ' denominator, so the rate is taken over computable trials only.
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                ' Rejection needs both one-sided conditions at once: tLower above
                                ' the absolute cutoff and tUpper below its negative. For example,
                                ' with a cutoff of 1.7, values of 2.1 and -1.9 reject, but 2.1 and
                                ' -1.2 do not.
                                If tLower > Math.Abs(md.XaValue) And -tUpper > Math.Abs(md.XaValue) Then
                                    t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                            ' The same statistic is repeated on the null samples to feed CUD and
                            ' AP, whose ratio becomes AlphaTrial.
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(0), n1, n2, md.EqLower, md.EqUpper, s1Null, s2Null, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                If tLower > Math.Abs(md.XaValue) And -tUpper > Math.Abs(md.XaValue) Then
                                    AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                        Case 1
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(1), n1, n2, md.EqLower, md.EqUpper, s1, s2, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            ' These types return their degrees of freedom in z. A trial is
                            ' therefore also skipped when z is below KeyValue(0), since that value
                            ' would otherwise go to StudentTQuantile.
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                ' The cutoff is recomputed each trial because the degrees of
                                ' freedom returned in z vary with the sampled data.
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, z)
                                If tLower > Math.Abs(Prob) And -tUpper > Math.Abs(Prob) Then
                                    t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(1), n1, n2, md.EqLower, md.EqUpper, s1Null, s2Null, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, z)
                                If tLower > Math.Abs(Prob) And -tUpper > Math.Abs(Prob) Then
                                    AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                        Case 2
                            ' Test position 2 (statistic type ConstantHashValue(2)) compares
                            ' against XgValue, the trimmed-df cutoff from UpdateAlphaLevels. It
                            ' still requires z to reach ConstantKeyValue(0) before a trial counts
                            ' as valid.
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(2), n1, n2, md.EqLower, md.EqUpper, s1, s2, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                If tLower > Math.Abs(md.XgValue) And -tUpper > Math.Abs(md.XgValue) Then
                                    t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(2), n1, n2, md.EqLower, md.EqUpper, s1Null, s2Null, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                If tLower > Math.Abs(md.XgValue) And -tUpper > Math.Abs(md.XgValue) Then
                                    AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                        Case 3
                            ' Test position 3 uses statistic type ConstantHashValue(12). As in
                            ' position 1, the cutoff is taken per trial from the degrees of
                            ' freedom returned in z.
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(12), n1, n2, md.EqLower, md.EqUpper, s1, s2, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, z)
                                If tLower > Math.Abs(Prob) And -tUpper > Math.Abs(Prob) Then
                                    t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(12), n1, n2, md.EqLower, md.EqUpper, s1Null, s2Null, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) And z >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, z)
                                If tLower > Math.Abs(Prob) And -tUpper > Math.Abs(Prob) Then
                                    AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                        Case 4
                            ' Test position 4 (type ConstantHashValue(7)) has no
                            ' degrees-of-freedom check. It compares against ZaValue, the normal
                            ' quantile from UpdateAlphaLevels.
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(7), n1, n2, md.EqLower, md.EqUpper, s1, s2, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                If tLower > Math.Abs(md.ZaValue) And -tUpper > Math.Abs(md.ZaValue) Then
                                    t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                            SimulationMath2.ComputeEquivalenceStatistics(ConstantTable2.ConstantHashValue(7), n1, n2, md.EqLower, md.EqUpper, s1Null, s2Null, pSim.AltHypo, tLower, tUpper, pSim.Trim_Renamed, z)
                            If tLower <> ConstantTable2.ConstantKeyValue(9) And tUpper <> ConstantTable2.ConstantKeyValue(9) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                If tLower > Math.Abs(md.ZaValue) And -tUpper > Math.Abs(md.ZaValue) Then
                                    AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                End If
                            End If
                    End Select
                End If
            Next
        Next
        ' Rates are formed only if at least one trial ran. Each test's rate then stands on its own
        ' denominator, so one test with no valid trials does not affect the others.
        If pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt > ConstantTable2.ConstantHashValue(0) Then
            For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
                If t1(r) > ConstantTable2.ConstantHashValue(0) Then
                    ' Power is the rejection fraction on alternative samples, and beta is
                    ' ConstantKeyValue(0) minus it. For example, 830 rejections among 1000 valid
                    ' trials give a PowerTrial of 0.83.
                    md.Hold.PowerTrial(r) = t2(r) / t1(r)
                    md.Hold.BetaTrial(r) = ConstantTable2.ConstantKeyValue(0) - md.Hold.PowerTrial(r)
                Else
                    ' A test with no valid alternative trials, whether inactive or always invalid,
                    ' gets the no-result marker rather than a division by zero.
                    md.Hold.BetaTrial(r) = ConstantTable2.ConstantKeyValue(9)
                    md.Hold.PowerTrial(r) = ConstantTable2.ConstantKeyValue(9)
                End If
                If CUD(r) > ConstantTable2.ConstantHashValue(0) Then
                    ' Alpha is the rejection fraction on null samples; for example, 48 rejections
                    ' in 1000 valid null trials give 0.048.
                    md.Hold.AlphaTrial(r) = AP(r) / CUD(r)
                Else
                    md.Hold.AlphaTrial(r) = ConstantTable2.ConstantKeyValue(9)
                End If
            Next
            Exit Sub
        End If
        ' Reached only when no trial ran. Every test's three outputs are set to the no-result
        ' marker.
        For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
            md.Hold.BetaTrial(r) = ConstantTable2.ConstantKeyValue(9)
            md.Hold.PowerTrial(r) = ConstantTable2.ConstantKeyValue(9)
            md.Hold.AlphaTrial(r) = ConstantTable2.ConstantKeyValue(9)
        Next
    End Sub

    ''' <summary>
    ''' Loads row iLine of innerStuff into md for the equivalence-style trials. It sets the sizes,
    ''' the distribution parameters in md.X, the mixture means, the equivalence bounds and the
    ''' critical values, pushing md into all four distribution settings. When NMaster is positive,
    ''' it builds the four master pools that ComputeTrialRates copies from.
    ''' </summary>
    Public Sub LoadSimParameters(ByRef x As Double(), ByRef y As Double(), ByRef Px As Double(), ByRef Py As Double(), ByRef Na As Integer, ByRef Nb As Integer, ByRef iLine As Integer, ByRef md As SimulationMath.PASSM1SimType, ByRef innerStuff As Double(,), ByRef pSim As PowerTypes.PassTSimType, ByRef sp As PASS_2025.PanelFrm)
        Dim nMaster As Integer
        Dim tUse As Integer
        ' Na and Nb are returned as zero from the table constant; this routine does not set them
        ' otherwise.
        Na = ConstantTable2.ConstantHashValue(0)
        Nb = ConstantTable2.ConstantHashValue(0)
        ' innerStuff is read as (field, row), so every value for one row shares the second index
        ' iLine.
        md.Mean1 = innerStuff(ConstantTable2.ConstantHashValue(1), iLine)
        md.Mean2 = innerStuff(ConstantTable2.ConstantHashValue(2), iLine)
        ' D0 keeps the input difference between the two entered means. Mean1 and Mean2 themselves
        ' are overwritten later with mixture-mean differences.
        md.D0 = md.Mean2 - md.Mean1
        md.Alpha = innerStuff(ConstantTable2.ConstantHashValue(7), iLine)
        md.Beta = innerStuff(ConstantTable2.ConstantHashValue(15), iLine)
        ' UseR chooses how the two sizes come from entries ConstantHashValue(8) and
        ' ConstantHashValue(25): mode 0 reads both directly, mode 1 treats the second entry as a
        ' ratio to Size1, and mode 2 splits the first entry as a total.
        tUse = pSim.UseR
        Select Case tUse
            Case 0
                ' Size1 is rounded by RoundHalfAway and then raised to at least
                ' ConstantKeyValue(0), so later divisions by the group size have a floor.
                md.Size1 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                md.Size2 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(25), iLine))
            Case 1
                ' In this mode Size2 scales the already floored Size1. For example, Size1 = 20
                ' with a ratio of 1.3 gives RoundHalfAway(26) = 26.
                md.Size1 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                md.Size2 = Math.Abs(NumericHelpers.RoundHalfAway(md.Size1 * innerStuff(ConstantTable2.ConstantHashValue(25), iLine)))
            Case 2
                ' The total is rounded, multiplied by the second entry and divided by
                ' ConstantKeyValue(10). It is rounded again and made non-negative before the same
                ' floor is applied.
                md.Size1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine)) * innerStuff(ConstantTable2.ConstantHashValue(25), iLine) / ConstantTable2.ConstantKeyValue(10)))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Size2 is the rest of the entered total after Size1. Abs keeps it non-negative
                ' even if Size1 exceeds the total.
                md.Size2 = Math.Abs(innerStuff(ConstantTable2.ConstantHashValue(8), iLine) - md.Size1)
        End Select
        ' The shared floor for Size2 applies after every mode, including mode 0, where Size2 was
        ' read directly.
        If md.Size2 < ConstantTable2.ConstantKeyValue(0) Then
            md.Size2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' md.X is resized to the parameter length of the alternative-group settings. Every slot
        ' not filled below is left at zero by the ReDim.
        ReDim md.X(pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.LenParms)
        ' Each parameter slot is filled only when at least one of the four distribution settings
        ' (both groups, null and alternative) flags it in P.P. The four flags are combined with Or
        ' before the comparison.
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(1)) = innerStuff(ConstantTable2.ConstantHashValue(1), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(2)) = innerStuff(ConstantTable2.ConstantHashValue(2), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(12)) = innerStuff(ConstantTable2.ConstantHashValue(12), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7))) <> ConstantTable2.ConstantHashValue(0) Then
            ' Parameter slot ConstantHashValue(7) takes its value from field ConstantHashValue(6),
            ' and slot ConstantHashValue(15) from field ConstantHashValue(24). Slots and fields do
            ' not line up one-to-one here.
            md.X(ConstantTable2.ConstantHashValue(7)) = innerStuff(ConstantTable2.ConstantHashValue(6), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(15)) = innerStuff(ConstantTable2.ConstantHashValue(24), iLine)
        End If
        ' Power is derived from the entered beta. UpdateAlphaLevels must follow the size and alpha
        ' assignments above, because it reads Size1, Size2 and Alpha.
        md.Power = ConstantTable2.ConstantKeyValue(0) - md.Beta
        'This function populates the md.Xa and md.Xg values
        UpdateAlphaLevels(md, pSim)
        ' Old1 and Old2 are set to the no-result marker for each newly loaded row.
        md.Old1 = ConstantTable2.ConstantKeyValue(9)
        md.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' md, now holding the row's parameters, is pushed into all four distribution settings.
        ' This must happen before the mixture means are taken from those settings.
        SimulationStats.PushParamsToComps(md, pSim.Sim2(ConstantTable2.ConstantHashValue(0)))
        SimulationStats.PushParamsToComps(md, pSim.Sim2(ConstantTable2.ConstantHashValue(1)))
        SimulationStats.PushParamsToComps(md, pSim.Sim(ConstantTable2.ConstantHashValue(0)))
        SimulationStats.PushParamsToComps(md, pSim.Sim(ConstantTable2.ConstantHashValue(1)))
        ' Mixture means are taken after the push, so they reflect this row's parameters for each
        ' group under null and alternative.
        md.MeanA0 = DistributionSampling.ComputeMixtureMean(pSim.Sim(ConstantTable2.ConstantHashValue(0)))
        md.MeanB0 = DistributionSampling.ComputeMixtureMean(pSim.Sim2(ConstantTable2.ConstantHashValue(0)))
        md.MeanA1 = DistributionSampling.ComputeMixtureMean(pSim.Sim(ConstantTable2.ConstantHashValue(1)))
        md.MeanB1 = DistributionSampling.ComputeMixtureMean(pSim.Sim2(ConstantTable2.ConstantHashValue(1)))
        ' Mean2 becomes the alternative difference between the groups and Mean1 the null
        ' difference, replacing the entered means read at the top.
        md.Mean2 = md.MeanA1 - md.MeanB1
        md.Mean1 = md.MeanA0 - md.MeanB0
        ' The bounds start from EqLowerHold, so repeated loads always begin from the held margin,
        ' not from the previous row's adjusted bounds.
        md.EqLower = md.EqLowerHold
        ' When the null difference lies below ConstantKeyValue(5), it becomes the lower bound and
        ' the held margin supplies the upper bound as a magnitude. If the held margin is the
        ' marker, the bounds mirror Mean1: in that branch a Mean1 of -0.5 gives -0.5 and 0.5.
        If md.Mean1 < ConstantTable2.ConstantKeyValue(5) Then
            md.EqUpper = md.EqLower
            md.EqLower = md.Mean1
            If md.EqUpper = ConstantTable2.ConstantKeyValue(9) Then
                md.EqUpper = Math.Abs(md.EqLower)
            Else
                md.EqUpper = Math.Abs(md.EqUpper)
            End If
        Else
            ' Otherwise the null difference becomes the upper bound and the lower bound is the
            ' negated magnitude of the held margin, or of the upper bound when the margin is the
            ' marker. Here a Mean1 of 0.4 with no margin gives -0.4 and 0.4.
            md.EqUpper = md.Mean1
            If md.EqLower <> ConstantTable2.ConstantKeyValue(9) Then
                md.EqLower = -Math.Abs(md.EqLower)
            Else
                md.EqLower = -Math.Abs(md.EqUpper)
            End If
        End If
        ' Master pools are built only when NMaster is positive. Their size is NMaster, the same
        ' count the trial loops pass to CopyPermutedValues.
        nMaster = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
        If nMaster > ConstantTable2.ConstantHashValue(0) Then
            ' A panel note precedes each pool so that progress through the slow generation is
            ' visible.
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3058045))
            WindowHelpers.HighlightSelectionRed()
            ' Px and Py come from the null settings and x and y from the alternative settings.
            ' This matches which pool feeds which sample in ComputeTrialRates and
            ' ComputeTrialCounts.
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim(ConstantTable2.ConstantHashValue(0)), Px)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3058067))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim(ConstantTable2.ConstantHashValue(1)), x)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3058124))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim2(ConstantTable2.ConstantHashValue(0)), Py)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3058426))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim2(ConstantTable2.ConstantHashValue(1)), y)
        End If
    End Sub

    ''' <summary>
    ''' Computes one two-sample statistic of type itype into diffResult, with the hypothesised
    ''' difference MU0 subtracted before scaling. Types 0 and 2 pool the variances, while types 1
    ''' and 3 keep them separate and also return approximate degrees of freedom in dfResult. Types 2
    ''' and 3 work on trimmed means with Winsorized spreads, and type 4 delegates to
    ''' ComputeStatisticByType. The data arrays are read from index ConstantHashValue(1) through n1
    ''' and n2.
    ''' </summary>
    Public Sub ComputeTestStatistic(ByRef itype As Integer, ByRef n1 As Integer, ByRef n2 As Integer, ByRef MU0 As Double, ByRef data1 As Double(), ByRef data2 As Double(), ByRef tails As Integer, ByRef diffResult As Double, ByRef WinsorPct As Double, ByRef dfResult As Double)
        Dim ss1, sum1, sum2, ss2 As Double
        Dim j, NotToDo As Integer
        Dim tr, xbart1, xbart2, s1 As Double
        Dim T1, T2, k As Integer
        ' The sizes are held as Double so the mean and variance divisions below are done in
        ' floating point.
        Dim tN1 As Double = n1
        Dim tN2 As Double = n2
        Dim w1() As Double
        Dim tT() As PowerTypes.WinsorType
        Select Case itype
            Case 0
                ' Too few observations in total or in either group gives the no-result marker at
                ' once. Callers test for that marker before counting the trial.
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' The first pass forms the mean and the second sums squared deviations from it, so
                ' the spread is computed around the exact sample mean.
                sum1 = ConstantTable2.ConstantKeyValue(5)
                ss1 = ConstantTable2.ConstantKeyValue(5)
                For k = ConstantTable2.ConstantHashValue(1) To n1
                    sum1 = sum1 + data1(k)
                Next
                xbart1 = sum1 / tN1
                For k = ConstantTable2.ConstantHashValue(1) To n1
                    tr = data1(k) - xbart1
                    ss1 = ss1 + tr * tr
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                ss2 = ConstantTable2.ConstantKeyValue(5)
                For k = ConstantTable2.ConstantHashValue(1) To n2
                    sum2 = sum2 + data2(k)
                Next
                xbart2 = sum2 / tN2
                For k = ConstantTable2.ConstantHashValue(1) To n2
                    tr = data2(k) - xbart2
                    ss2 = ss2 + tr * tr
                Next
                ' Both sums of squares are pooled over the combined size less ConstantKeyValue(8).
                ' The result is then scaled by the sum of reciprocal group sizes to give the
                ' squared standard error of the mean difference.
                s1 = (ss1 + ss2) / (tN1 + tN2 - ConstantTable2.ConstantKeyValue(8))
                s1 = s1 * (ConstantTable2.ConstantKeyValue(0) / tN1 + ConstantTable2.ConstantKeyValue(0) / tN2)
                ' Abs guards the square root against a negative value from the scaling step.
                s1 = Math.Sqrt(Math.Abs(s1))
                ' A zero spread, such as all values in both groups being equal, gives the marker
                ' instead of a division by zero. Otherwise, means of 10.4 and 9.2 with MU0 = 0 and
                ' s1 = 0.6 give 2.0.
                If s1 > ConstantTable2.ConstantKeyValue(5) Then
                    diffResult = xbart1 - xbart2 - MU0
                    diffResult = diffResult / s1
                    Exit Sub
                End If
                diffResult = ConstantTable2.ConstantKeyValue(9)
            ' Type 1 keeps the two group variances separate. It also fills dfResult, which callers
            ' use to pick a t cutoff per trial.
            Case 1
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                ss1 = ConstantTable2.ConstantKeyValue(5)
                For k = ConstantTable2.ConstantHashValue(1) To n1
                    sum1 = sum1 + data1(k)
                Next
                xbart1 = sum1 / tN1
                For k = ConstantTable2.ConstantHashValue(1) To n1
                    tr = data1(k) - xbart1
                    ss1 = ss1 + tr * tr
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                ss2 = ConstantTable2.ConstantKeyValue(5)
                For k = ConstantTable2.ConstantHashValue(1) To n2
                    sum2 = sum2 + data2(k)
                Next
                xbart2 = sum2 / tN2
                For k = ConstantTable2.ConstantHashValue(1) To n2
                    tr = data2(k) - xbart2
                    ss2 = ss2 + tr * tr
                Next
                ' sum1, sum2, ss1 and ss2 are reused here: first as each group's variance over its
                ' size less ConstantKeyValue(0), then as that variance divided by the size.
                sum1 = ss1 / (tN1 - ConstantTable2.ConstantKeyValue(0))
                sum2 = ss2 / (tN2 - ConstantTable2.ConstantKeyValue(0))
                ss1 = sum1 / tN1
                ss2 = sum2 / tN2
                s1 = Math.Sqrt(ss1 + ss2)
                ' The degrees of freedom raise the summed per-group terms to the power
                ' ConstantKeyValue(8). That is divided by the sum of each term squared over its
                ' group size less ConstantKeyValue(0).
                dfResult = (ss1 + ss2) ^ ConstantTable2.ConstantKeyValue(8)
                dfResult = dfResult / (ss1 * ss1 / (tN1 - ConstantTable2.ConstantKeyValue(0)) + ss2 * ss2 / (tN2 - ConstantTable2.ConstantKeyValue(0)))
                If s1 > ConstantTable2.ConstantKeyValue(5) Then
                    diffResult = xbart1 - xbart2 - MU0
                    diffResult = diffResult / s1
                    Exit Sub
                End If
                diffResult = ConstantTable2.ConstantKeyValue(9)
            ' Type 2 compares trimmed means using a pooled Winsorized spread. Each group is
            ' processed in turn in the Do loop, with j selecting data1 or data2.
            Case 2
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                NotToDo = ConstantTable2.ConstantHashValue(0)
                ' tT holds one record per group, addressed at ConstantHashValue(1) and
                ' ConstantHashValue(2). The loop stores both groups' counts, sums and spreads
                ' there before the statistic is formed.
                ReDim tT(ConstantTable2.ConstantHashValue(12) - 1)
                tT(ConstantTable2.ConstantHashValue(1)).N = n1
                tT(ConstantTable2.ConstantHashValue(2)).N = n2
                j = ConstantTable2.ConstantHashValue(1)
                Do
                    With tT(j)
                        ' G is the number cut from each end: the fraction times the group size
                        ' truncated by Int, and at least ConstantHashValue(1). For example, 0.1 of
                        ' 25 gives Int(2.5) = 2, leaving H = 25 - 2 - 2 = 21 kept values.
                        .G = Int(WinsorPct * .N)
                        If .G < ConstantTable2.ConstantHashValue(1) Then
                            .G = ConstantTable2.ConstantHashValue(1)
                        End If
                        ' T1 and T2 mark the first and last kept positions in the sorted copy; the
                        ' values outside them are the trimmed tails.
                        T1 = .G + ConstantTable2.ConstantHashValue(1)
                        T2 = .N - .G
                        .H = .N - .G - .G
                        ' If fewer than ConstantHashValue(2) values would remain, the loop stops
                        ' with NotToDo set, and the statistic comes back as the marker.
                        If .H < ConstantTable2.ConstantHashValue(2) Then
                            NotToDo = ConstantTable2.ConstantHashValue(1)
                            Exit Do
                        End If
                        ' The group is copied into w1 and sorted, so the caller's sample arrays
                        ' are left in their drawn order.
                        ReDim w1(.N)
                        For k = ConstantTable2.ConstantHashValue(1) To .N
                            If j = ConstantTable2.ConstantHashValue(1) Then
                                w1(k) = data1(k)
                            Else
                                w1(k) = data2(k)
                            End If
                        Next
                        GradientSorter.SortValues(.N, w1)
                        .SumT = ConstantTable2.ConstantKeyValue(5)
                        ' The trimmed sum covers positions G + ConstantHashValue(1) through T2,
                        ' which is H values, so TMean is their average.
                        For k = .G + ConstantTable2.ConstantHashValue(1) To T2
                            .SumT = .SumT + w1(k)
                        Next
                        .TMean = .SumT / .H
                        ' The Winsorized sum adds G copies of each boundary kept value to the
                        ' trimmed sum, standing in for the cut tails. Dividing by the full N gives
                        ' WMean.
                        .SumW = .SumT + .G * (w1(T1) + w1(T2))
                        .WMean = .SumW / .N
                        ' The spread adds the squared deviations of the two boundary values, each
                        ' weighted by T1, plus the interior kept values from G +
                        ' ConstantHashValue(2) to T2 - ConstantHashValue(1) once each.
                        .Ss = T1 * (w1(T1) - .WMean) * (w1(T1) - .WMean)
                        .Ss = .Ss + T1 * (w1(T2) - .WMean) * (w1(T2) - .WMean)
                        For k = .G + ConstantTable2.ConstantHashValue(2) To T2 - ConstantTable2.ConstantHashValue(1)
                            .Ss = .Ss + (w1(k) - .WMean) * (w1(k) - .WMean)
                        Next
                    End With
                    j = j + ConstantTable2.ConstantHashValue(1)
                Loop While j <= ConstantTable2.ConstantHashValue(2)
                If NotToDo = 0 Then
                    ' The pooled case counts only kept values for degrees of freedom: H1 + H2 less
                    ' ConstantKeyValue(8). Both the pooled spread and the reciprocal-size factor
                    ' use H rather than N.
                    dfResult = (tT(ConstantTable2.ConstantHashValue(1)).H + tT(ConstantTable2.ConstantHashValue(2)).H) - ConstantTable2.ConstantKeyValue(8)
                    s1 = (tT(ConstantTable2.ConstantHashValue(1)).Ss + tT(ConstantTable2.ConstantHashValue(2)).Ss) / dfResult
                    s1 = s1 * (ConstantTable2.ConstantKeyValue(0) / tT(ConstantTable2.ConstantHashValue(1)).H + ConstantTable2.ConstantKeyValue(0) / tT(ConstantTable2.ConstantHashValue(2)).H)
                    s1 = Math.Sqrt(Math.Abs(s1))
                    If s1 > ConstantTable2.ConstantKeyValue(5) Then
                        ' The statistic is the difference of trimmed means less MU0 over the
                        ' pooled scale, with the marker again when the scale is zero.
                        diffResult = tT(ConstantTable2.ConstantHashValue(1)).TMean - tT(ConstantTable2.ConstantHashValue(2)).TMean - MU0
                        diffResult = diffResult / s1
                        Exit Sub
                    End If
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                diffResult = ConstantTable2.ConstantKeyValue(9)
            ' Type 3 repeats the trimming and Winsorizing of type 2 but keeps the groups' spreads
            ' separate.
            Case 3
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                NotToDo = ConstantTable2.ConstantHashValue(0)
                ReDim tT(ConstantTable2.ConstantHashValue(12) - 1)
                tT(ConstantTable2.ConstantHashValue(1)).N = n1
                tT(ConstantTable2.ConstantHashValue(2)).N = n2
                j = ConstantTable2.ConstantHashValue(1)
                Do
                    With tT(j)
                        .G = Int(WinsorPct * .N)
                        If .G < ConstantTable2.ConstantHashValue(1) Then
                            .G = ConstantTable2.ConstantHashValue(1)
                        End If
                        T1 = .G + ConstantTable2.ConstantHashValue(1)
                        T2 = .N - .G
                        .H = .N - .G - .G
                        If .H < ConstantTable2.ConstantHashValue(2) Then
                            NotToDo = ConstantTable2.ConstantHashValue(1)
                            Exit Do
                        End If
                        ReDim w1(.N)
                        For k = ConstantTable2.ConstantHashValue(1) To .N
                            If j = ConstantTable2.ConstantHashValue(1) Then
                                w1(k) = data1(k)
                            Else
                                w1(k) = data2(k)
                            End If
                        Next
                        GradientSorter.SortValues(.N, w1)
                        .SumT = ConstantTable2.ConstantKeyValue(5)
                        For k = .G + ConstantTable2.ConstantHashValue(1) To T2
                            .SumT = .SumT + w1(k)
                        Next
                        .TMean = .SumT / .H
                        .SumW = .SumT + .G * (w1(T1) + w1(T2))
                        .WMean = .SumW / .N
                        .Ss = T1 * (w1(T1) - .WMean) * (w1(T1) - .WMean)
                        .Ss = .Ss + T1 * (w1(T2) - .WMean) * (w1(T2) - .WMean)
                        For k = .G + ConstantTable2.ConstantHashValue(2) To T2 - ConstantTable2.ConstantHashValue(1)
                            .Ss = .Ss + (w1(k) - .WMean) * (w1(k) - .WMean)
                        Next
                    End With
                    j = j + ConstantTable2.ConstantHashValue(1)
                Loop While j <= ConstantTable2.ConstantHashValue(2)
                If NotToDo = 0 Then
                    ' Each group's Winsorized spread is divided by H less ConstantKeyValue(0) and
                    ' then by H. This mirrors type 1 with kept counts in place of sizes.
                    sum1 = tT(ConstantTable2.ConstantHashValue(1)).Ss / (tT(ConstantTable2.ConstantHashValue(1)).H - ConstantTable2.ConstantKeyValue(0))
                    sum2 = tT(ConstantTable2.ConstantHashValue(2)).Ss / (tT(ConstantTable2.ConstantHashValue(2)).H - ConstantTable2.ConstantKeyValue(0))
                    ss1 = sum1 / tT(ConstantTable2.ConstantHashValue(1)).H
                    ss2 = sum2 / tT(ConstantTable2.ConstantHashValue(2)).H
                    s1 = Math.Sqrt(ss1 + ss2)
                    ' The degrees of freedom follow the type 1 form, again using H in place of the
                    ' group size.
                    dfResult = (ss1 + ss2) ^ ConstantTable2.ConstantKeyValue(8)
                    dfResult = dfResult / (ss1 * ss1 / (tT(ConstantTable2.ConstantHashValue(1)).H - ConstantTable2.ConstantKeyValue(0)) + ss2 * ss2 / (tT(ConstantTable2.ConstantHashValue(2)).H - ConstantTable2.ConstantKeyValue(0)))
                    If s1 > ConstantTable2.ConstantKeyValue(5) Then
                        diffResult = tT(ConstantTable2.ConstantHashValue(1)).TMean - tT(ConstantTable2.ConstantHashValue(2)).TMean - MU0
                        diffResult = diffResult / s1
                        Exit Sub
                    End If
                    diffResult = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                diffResult = ConstantTable2.ConstantKeyValue(9)
            ' Type 4 leaves dfResult untouched, so its callers must not rely on it;
            ' ComputeTrialCounts checks only tStat for this type.
            Case 4
                ComputeStatisticByType(n1, n2, MU0, data1, data2, tails, diffResult)
        End Select
    End Sub

    ''' <summary>
    ''' Runs the same trial loop as ComputeTrialRates, but scores single statistics from
    ''' ComputeTestStatistic against a cutoff and counts trials that do not reject. It therefore
    ''' stores beta directly and derives power and alpha as complements. It relies on
    ''' LoadParameterSet (or a loader that also sets Alpha1 and XaValue) having prepared md and,
    ''' when NMaster is positive, the master pools.
    ''' </summary>
    Public Sub ComputeTrialCounts(ByRef x As Double(), ByRef y As Double(), ByRef Px As Double(), ByRef Py As Double(), ByRef md As SimulationMath.PASSM1SimType, ByRef pSim As PowerTypes.PassTSimType, ByRef sp As PASS_2025.PanelFrm)
        Dim dfValue As Double
        Dim nMaster As Integer
        Dim tr As Double
        Dim s1(), s2(), s1Null(), s2Null() As Double
        Dim n2, t, n1 As Integer
        Dim AP(), t1(), CUD() As Integer
        Dim tStat As Double
        Dim nSims As Integer
        Dim Prob As Double
        Dim r As Integer
        Dim t2(pSim.NumTests - ConstantTable2.ConstantHashValue(1)) As Integer
        ReDim AP(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim t1(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim CUD(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim md.Hold.AlphaTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim md.Hold.BetaTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        ReDim md.Hold.PowerTrial(pSim.NumTests - ConstantTable2.ConstantHashValue(1))
        n1 = md.Size1
        n2 = md.Size2
        ' The hypothesised difference for every statistic is the null mixture-mean difference set
        ' by the loader. It is fixed for the whole run.
        tr = md.Mean1
        pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = ConstantTable2.ConstantHashValue(0)
        nMaster = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
        nSims = pSim.Sim(ConstantTable2.ConstantHashValue(1)).N
        ' Trial generation, progress notes and NCnt handling match ComputeTrialRates. Only the
        ' scoring inside the test loop differs.
        For t = ConstantTable2.ConstantHashValue(1) To nSims
            If t Mod ConstantTable2.ConstantHashValue(32) = 0 Then
                RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3062179) & t & StringTable.GetString(3050836) & pSim.Sim(ConstantTable2.ConstantHashValue(1)).N & StringTable.GetString(3048024) & n1 & StringTable.GetString(3048154) & n2)
                WindowHelpers.HighlightSelectionRed()
            End If
            If nMaster = 0 Then
                DistributionSampling.GenerateSamples(n1, pSim.Sim(ConstantTable2.ConstantHashValue(1)), s1)
                DistributionSampling.GenerateSamples(n1, pSim.Sim(ConstantTable2.ConstantHashValue(0)), s1Null)
                DistributionSampling.GenerateSamples(n2, pSim.Sim2(ConstantTable2.ConstantHashValue(1)), s2)
                DistributionSampling.GenerateSamples(n2, pSim.Sim2(ConstantTable2.ConstantHashValue(0)), s2Null)
            Else
                DistributionSampling.CopyPermutedValues(nMaster, n1, x, s1)
                DistributionSampling.CopyPermutedValues(nMaster, n1, Px, s1Null)
                DistributionSampling.CopyPermutedValues(nMaster, n2, y, s2)
                DistributionSampling.CopyPermutedValues(nMaster, n2, Py, s2Null)
            End If
            pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt + ConstantTable2.ConstantHashValue(1)
            For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
                If pSim.TestActive(r) <> ConstantTable2.ConstantHashValue(0) Then
                    Select Case r
                        Case 0
                            ' Test position 0 is the pooled statistic of type
                            ' ConstantHashValue(0), compared against XaValue from SetAlphaLevel.
                            ' dfValue is not checked because this type does not set it.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(0), n1, n2, tr, s1, s2, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                ' t2 counts trials that stay inside the acceptance region for the
                                ' chosen alternative. For AltHypo ConstantHashValue(1), that means
                                ' the statistic lies below the absolute cutoff.
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(md.XaValue) > tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        ' For AltHypo ConstantHashValue(2), acceptance is the
                                        ' statistic lying above the negated absolute cutoff.
                                        If -Math.Abs(md.XaValue) < tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        ' Any other AltHypo value is treated as two-sided:
                                        ' acceptance is the statistic's magnitude below the
                                        ' cutoff's magnitude. For example, with a cutoff of 2.0, a
                                        ' statistic of -1.5 accepts and 2.3 rejects.
                                        If Math.Abs(tStat) < Math.Abs(md.XaValue) Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                            ' The null samples feed CUD and AP. Here AP counts null trials that
                            ' are not rejected, which is why alpha is later taken as a complement.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(0), n1, n2, tr, s1Null, s2Null, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(md.XaValue) > tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(md.XaValue) < tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(tStat) < Math.Abs(md.XaValue) Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                        Case 1
                            ' Test position 1 (type ConstantHashValue(1)) counts a trial only when
                            ' the statistic is valid and the returned degrees of freedom reach
                            ' ConstantKeyValue(0). A lower value is never passed to
                            ' StudentTQuantile.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(1), n1, n2, tr, s1, s2, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                ' The t cutoff is recomputed from this trial's degrees of freedom,
                                ' using the Alpha1 that SetAlphaLevel already adjusted for the
                                ' alternative.
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(1), n1, n2, tr, s1Null, s2Null, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                        Case 2
                            ' Test position 2 uses the pooled trimmed statistic (type
                            ' ConstantHashValue(2)). Its cutoff comes from the kept-count degrees
                            ' of freedom returned per trial.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(2), n1, n2, tr, s1, s2, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(2), n1, n2, tr, s1Null, s2Null, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                        Case 3
                            ' Test position 3 uses the separate-variance trimmed statistic (type
                            ' ConstantHashValue(12)), scored in the same way as position 1.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(12), n1, n2, tr, s1, s2, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(12), n1, n2, tr, s1Null, s2Null, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) And dfValue >= ConstantTable2.ConstantKeyValue(0) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StudentTQuantile(md.Alpha1, dfValue)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                        Case 4
                            ' Test position 4 uses the delegated statistic of type
                            ' ConstantHashValue(7) with no degrees-of-freedom check.
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(7), n1, n2, tr, s1, s2, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) Then
                                t1(r) = t1(r) + ConstantTable2.ConstantHashValue(1)
                                ' The normal cutoff depends only on Alpha1, so it has the same
                                ' value on every trial.
                                Prob = ApproximationMath.StandardNormalQuantile(md.Alpha1)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            t2(r) = t2(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                            ComputeTestStatistic(ConstantTable2.ConstantHashValue(7), n1, n2, tr, s1Null, s2Null, pSim.AltHypo, tStat, pSim.Trim_Renamed, dfValue)
                            If tStat <> ConstantTable2.ConstantKeyValue(9) Then
                                CUD(r) = CUD(r) + ConstantTable2.ConstantHashValue(1)
                                Prob = ApproximationMath.StandardNormalQuantile(md.Alpha1)
                                Select Case pSim.AltHypo
                                    Case ConstantTable2.ConstantHashValue(1)
                                        If Math.Abs(Prob) > tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case ConstantTable2.ConstantHashValue(2)
                                        If -Math.Abs(Prob) < tStat Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                    Case Else
                                        If Math.Abs(Prob) > Math.Abs(tStat) Then
                                            AP(r) = AP(r) + ConstantTable2.ConstantHashValue(1)
                                        End If
                                End Select
                            End If
                    End Select
                End If
            Next
        Next
        ' As in ComputeTrialRates, rates are formed only when at least one trial ran, and each
        ' test uses its own valid-trial counts.
        If pSim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt > ConstantTable2.ConstantHashValue(0) Then
            For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
                If t1(r) > ConstantTable2.ConstantHashValue(0) Then
                    ' Beta is the fraction of valid alternative trials that were not rejected, and
                    ' power is ConstantKeyValue(0) minus it. For example, 170 acceptances in 1000
                    ' valid trials give a BetaTrial of 0.17.
                    md.Hold.BetaTrial(r) = t2(r) / t1(r)
                    md.Hold.PowerTrial(r) = ConstantTable2.ConstantKeyValue(0) - md.Hold.BetaTrial(r)
                Else
                    md.Hold.BetaTrial(r) = ConstantTable2.ConstantKeyValue(9)
                    md.Hold.PowerTrial(r) = ConstantTable2.ConstantKeyValue(9)
                End If
                If CUD(r) > ConstantTable2.ConstantHashValue(0) Then
                    ' Alpha is ConstantKeyValue(0) minus the fraction of valid null trials that
                    ' were not rejected. With 952 acceptances in 1000, that fraction is 0.952.
                    md.Hold.AlphaTrial(r) = ConstantTable2.ConstantKeyValue(0) - AP(r) / CUD(r)
                Else
                    md.Hold.AlphaTrial(r) = ConstantTable2.ConstantKeyValue(9)
                End If
            Next
            Exit Sub
        End If
        ' No trials ran, so every test gets the no-result marker for all three rates.
        For r = ConstantTable2.ConstantHashValue(0) To pSim.NumTests - ConstantTable2.ConstantHashValue(1)
            md.Hold.BetaTrial(r) = ConstantTable2.ConstantKeyValue(9)
            md.Hold.PowerTrial(r) = ConstantTable2.ConstantKeyValue(9)
            md.Hold.AlphaTrial(r) = ConstantTable2.ConstantKeyValue(9)
        Next
    End Sub

    ''' <summary>
    ''' Sets Alpha1 for the chosen alternative and XaValue from a t quantile on the pooled degrees
    ''' of freedom. ComputeTrialCounts compares its statistics against these: XaValue for position
    ''' 0, and Alpha1 again inside the per-trial quantiles.
    ''' </summary>
    Public Sub SetAlphaLevel(ByRef md As SimulationMath.PASSM1SimType, ByRef pSim As PowerTypes.PassTSimType)
        Dim typeAlt As Integer
        Dim Ga1 As Double
        ' G0 uses the same pooled degrees of freedom as UpdateAlphaLevels, from the floored group
        ' sizes.
        Dim G0 As Double = md.Size1 + md.Size2 - ConstantTable2.ConstantKeyValue(8)
        typeAlt = pSim.AltHypo
        ' AltHypo ConstantHashValue(1) keeps alpha, ConstantHashValue(2) uses its complement from
        ' ConstantKeyValue(0), and any other value divides alpha by ConstantKeyValue(8).
        Select Case typeAlt
            Case ConstantTable2.ConstantHashValue(1)
                md.Alpha1 = md.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                md.Alpha1 = ConstantTable2.ConstantKeyValue(0) - md.Alpha
            Case Else
                md.Alpha1 = md.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        ' Ga1 is computed once per parameter row, not per trial, because G0 depends only on the
        ' sizes.
        Ga1 = ApproximationMath.StudentTQuantile(md.Alpha1, G0)
        typeAlt = pSim.AltHypo
        Select Case typeAlt
            ' Alternatives in the range ConstantHashValue(1) to ConstantHashValue(2) keep the
            ' signed quantile. All others store its magnitude, matching the two-sided comparison
            ' in ComputeTrialCounts.
            Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(2)
                md.XaValue = Ga1
            Case Else
                md.XaValue = Math.Abs(Ga1)
        End Select
    End Sub

    ''' <summary>
    ''' Loads row iLine of innerStuff into md for ComputeTrialCounts. Alpha, beta and sizes are read
    ''' as in LoadSimParameters, while the parameter mapping depends on SimType and the critical
    ''' value comes from SetAlphaLevel. Entered means and equivalence bounds are not read; Mean1 and
    ''' Mean2 come only from the mixture means.
    ''' </summary>
    Public Sub LoadParameterSet(ByRef x As Double(), ByRef y As Double(), ByRef Px As Double(), ByRef Py As Double(), ByRef Na As Integer, ByRef Nb As Integer, ByRef iLine As Integer, ByRef md As SimulationMath.PASSM1SimType, ByRef innerStuff As Double(,), ByRef pSim As PowerTypes.PassTSimType, ByRef sp As PASS_2025.PanelFrm)
        Dim nMaster As Integer
        Dim tUse As Integer
        Na = ConstantTable2.ConstantHashValue(0)
        Nb = ConstantTable2.ConstantHashValue(0)
        md.Alpha = innerStuff(ConstantTable2.ConstantHashValue(7), iLine)
        md.Beta = innerStuff(ConstantTable2.ConstantHashValue(15), iLine)
        tUse = pSim.UseR
        Select Case tUse
            Case 0
                md.Size1 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                md.Size2 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(25), iLine))
            Case 1
                md.Size1 = NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                md.Size2 = Math.Abs(NumericHelpers.RoundHalfAway(md.Size1 * innerStuff(ConstantTable2.ConstantHashValue(25), iLine)))
            Case 2
                md.Size1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(innerStuff(ConstantTable2.ConstantHashValue(8), iLine)) * innerStuff(ConstantTable2.ConstantHashValue(25), iLine) / ConstantTable2.ConstantKeyValue(10)))
                If md.Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    md.Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                md.Size2 = Math.Abs(innerStuff(ConstantTable2.ConstantHashValue(8), iLine) - md.Size1)
        End Select
        If md.Size2 < ConstantTable2.ConstantKeyValue(0) Then
            md.Size2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ReDim md.X(pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.LenParms)
        ' For SimType ConstantHashValue(1), field ConstantHashValue(12) is added to the first two
        ' location parameters, so slots ConstantHashValue(1) and ConstantHashValue(2) hold shifted
        ' values.
        If pSim.SimType = ConstantTable2.ConstantHashValue(1) Then
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
                ' The same four-way Or of P.P flags as LoadSimParameters decides whether a slot is
                ' written. An unflagged slot stays at the zero left by the ReDim.
                md.X(ConstantTable2.ConstantHashValue(1)) = innerStuff(ConstantTable2.ConstantHashValue(1), iLine) + innerStuff(ConstantTable2.ConstantHashValue(12), iLine)
            End If
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
                md.X(ConstantTable2.ConstantHashValue(2)) = innerStuff(ConstantTable2.ConstantHashValue(2), iLine) + innerStuff(ConstantTable2.ConstantHashValue(12), iLine)
            End If
        Else
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
                md.X(ConstantTable2.ConstantHashValue(1)) = innerStuff(ConstantTable2.ConstantHashValue(1), iLine)
            End If
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
                md.X(ConstantTable2.ConstantHashValue(2)) = innerStuff(ConstantTable2.ConstantHashValue(2), iLine)
            End If
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(12)) = innerStuff(ConstantTable2.ConstantHashValue(12), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(7)) = innerStuff(ConstantTable2.ConstantHashValue(6), iLine)
        End If
        If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15))) <> ConstantTable2.ConstantHashValue(0) Then
            md.X(ConstantTable2.ConstantHashValue(15)) = innerStuff(ConstantTable2.ConstantHashValue(24), iLine)
        End If
        ' Two extra parameter slots are filled for every SimType except ConstantHashValue(2).
        If pSim.SimType <> ConstantTable2.ConstantHashValue(2) Then
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(8)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(8)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(8)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(8))) <> ConstantTable2.ConstantHashValue(0) Then
                ' Slot ConstantHashValue(8) reads field ConstantHashValue(4), and slot
                ' ConstantHashValue(6) reads field ConstantHashValue(3); the mapping is not
                ' positional.
                md.X(ConstantTable2.ConstantHashValue(8)) = innerStuff(ConstantTable2.ConstantHashValue(4), iLine)
            End If
            If (pSim.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(6)) Or pSim.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(6)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(6)) Or pSim.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(6))) <> ConstantTable2.ConstantHashValue(0) Then
                md.X(ConstantTable2.ConstantHashValue(6)) = innerStuff(ConstantTable2.ConstantHashValue(3), iLine)
            End If
        End If
        ' SetAlphaLevel must run after the sizes and alpha are set, because it derives both Alpha1
        ' and XaValue from them.
        md.Power = ConstantTable2.ConstantKeyValue(0) - md.Beta
        SetAlphaLevel(md, pSim)
        md.Old1 = ConstantTable2.ConstantKeyValue(9)
        md.Old2 = ConstantTable2.ConstantKeyValue(9)
        SimulationStats.PushParamsToComps(md, pSim.Sim2(ConstantTable2.ConstantHashValue(0)))
        SimulationStats.PushParamsToComps(md, pSim.Sim2(ConstantTable2.ConstantHashValue(1)))
        SimulationStats.PushParamsToComps(md, pSim.Sim(ConstantTable2.ConstantHashValue(0)))
        SimulationStats.PushParamsToComps(md, pSim.Sim(ConstantTable2.ConstantHashValue(1)))
        ' The mixture means are taken after all four settings have received this row's parameters,
        ' so they describe the current row.
        md.MeanA0 = DistributionSampling.ComputeMixtureMean(pSim.Sim(ConstantTable2.ConstantHashValue(0)))
        md.MeanB0 = DistributionSampling.ComputeMixtureMean(pSim.Sim2(ConstantTable2.ConstantHashValue(0)))
        md.MeanA1 = DistributionSampling.ComputeMixtureMean(pSim.Sim(ConstantTable2.ConstantHashValue(1)))
        md.MeanB1 = DistributionSampling.ComputeMixtureMean(pSim.Sim2(ConstantTable2.ConstantHashValue(1)))
        ' Mean1, the null difference, becomes the hypothesised difference subtracted from every
        ' statistic in ComputeTrialCounts.
        md.Mean2 = md.MeanA1 - md.MeanB1
        md.Mean1 = md.MeanA0 - md.MeanB0
        nMaster = pSim.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
        ' Master pools are built exactly as in LoadSimParameters: Px and Py from the null
        ' settings, and x and y from the alternative settings.
        If nMaster > ConstantTable2.ConstantHashValue(0) Then
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3074266))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim(ConstantTable2.ConstantHashValue(0)), Px)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3051583))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim(ConstantTable2.ConstantHashValue(1)), x)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3074334))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim2(ConstantTable2.ConstantHashValue(0)), Py)
            RichTextFormatter.InsertTaggedText(sp.RichTextBox_Notes, StringTable.GetString(3074555))
            WindowHelpers.HighlightSelectionRed()
            DistributionSampling.GenerateBoundedSamples(nMaster, pSim.Sim2(ConstantTable2.ConstantHashValue(1)), y)
        End If
    End Sub
End Module
