''' <summary>
''' Runs a Monte Carlo power study comparing group 1 against each other group. DoSimulation reads
''' one column of the parameter table P, sizes each group, fills the group distributions and
''' quantiles in M1, and can pre-generate pools of draws into Va and Vb. DoSimulation1 must then be
''' called with the same M1, SimA and SimB. It repeats simulated experiments on null data (SimA) and
''' alternative data (SimB). Each replicate goes to ExperimentAcceptance, which tallies accept and
''' reject counts per test. The tallies become alpha, beta and power estimates in M1.Hold.
''' </summary>
Module PowerSimulator

#Region "Simulate Experimental Results"

    Private Sub DoSimulation(
    ByRef Va As Double(,),
    ByRef Vb As Double(,),
    ByRef Caller As Integer,
    ByRef Failures As Integer,
    ByRef i As Integer,
    ByRef M1 As SimulationMath.PASSM1SimTypeb,
    ByRef P As Double(,),
    ByRef SD As PowerTypes.Pass1WaySimType,
    ByRef SimA As SimulationMath.SimDataType(),
    ByRef SimB As SimulationMath.SimDataType(),
    ByRef TForm As PASS_2025.PanelFrm)

        Dim k As Integer
        Dim K1 As Integer
        Dim n As Integer
        Dim Values As Double()

        ' Caller and Failures are ByRef outputs, so the caller always sees them as zero after this
        ' call.
        Caller = 0
        Failures = 0

        ' ReDim without Preserve zeroes these arrays, and the sums into Sizes(0), Means0(0) and
        ' Means1(0) below depend on starting from zero.
        ReDim M1.X(SimA(1).Parameters.LenParms)
        ReDim M1.Means0(SD.NGroups)
        ReDim M1.Means1(SD.NGroups)
        ReDim M1.Sizes(SD.NGroups)
        ' Column i of P describes one scenario: rows 4 and 5 give alpha and power, row 6 scales
        ' group sizes, and the other rows supply the model parameters enabled by PUsed.
        M1.Alpha = P(4, i)
        SD.Alpha = M1.Alpha
        M1.Power = P(5, i)
        M1.Beta = 1 - P(5, i)
        If SD.PUsed(1) = 1 Then M1.X(1) = P(1, i)
        If SD.PUsed(2) = 1 Then M1.X(2) = P(2, i)
        If SD.PUsed(3) = 1 Then M1.X(3) = P(3, i)
        If SD.PUsed(4) = 1 Then M1.X(4) = P(ConstantTable2.ConstantHashValue(6), i)
        If SD.PUsed(5) = 1 Then M1.X(5) = P(ConstantTable2.ConstantHashValue(24), i)
        If SD.PUsed(6) = 1 Then M1.X(6) = P(ConstantTable2.ConstantHashValue(25), i)

        M1.MaxN = 0
        For k = 1 To SD.NGroups
            ' Int rounds toward minus infinity, so Abs(Int(-x)) is the ceiling of x for
            ' non-negative x. For example, P(6,i)=10 and Ri(k)=1.25 give 12.5, then Int(-12.5) =
            ' -13, so the group gets 13. Groups are never smaller than 1.
            M1.Sizes(k) = Math.Abs(Int(-P(6, i) * SD.Ri(k)))
            If M1.Sizes(k) < 1 Then M1.Sizes(k) = 1
            M1.Sizes(0) = M1.Sizes(0) + M1.Sizes(k)
            If M1.MaxN < M1.Sizes(k) Then M1.MaxN = M1.Sizes(k)
        Next
        M1.Power = 1 - M1.Beta
        M1.NumQs = ConstantTable2.ConstantHashValue(88)
        ReDim M1.Quantiles(M1.NumQs)
        ' GetQ fills Quantiles(0) and Quantiles(1), the critical values that ExperimentAcceptance
        ' uses for tests 0 and 1.
        GetQ(M1.Alpha, SD.NGroups, M1.Sizes, M1.Quantiles)
        M1.Old1 = ConstantTable2.ConstantKeyValue(9)
        M1.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' Builds size-weighted totals of the group means, which are then divided by the total
        ' size. For example, sizes 10 and 20 with means 1 and 4 give (10 + 80) / 30 = 3.
        For k = 1 To SD.NGroups
            SimulationStats.PushParamsToCompsB(M1, SimA(k))
            M1.Means1(k) = DistributionSampling.ComputeMixtureMean(SimB(k))
            M1.Means0(0) = M1.Means0(0) + M1.Sizes(k) * M1.Means0(k)
            SimB(k).SampleIndex = CInt(M1.Sizes(k))
            SimA(k).SampleIndex = CInt(M1.Sizes(k))
            M1.Means1(0) = M1.Means1(0) + M1.Sizes(k) * M1.Means1(k)
            M1.Means0(k) = DistributionSampling.ComputeMixtureMean(SimA(k))
            SimulationStats.PushParamsToCompsB(M1, SimB(k))
        Next 'k

        ' Sizes(k) is at least 1 for every group, so this holds whenever there is at least one
        ' group.
        If M1.Sizes(0) > 0 Then
            M1.Means0(0) = M1.Means0(0) / M1.Sizes(0)
            M1.Means1(0) = M1.Means1(0) / M1.Sizes(0)
        End If
        SimA(0).Mean = M1.Means0(0)
        SimB(0).Mean = M1.Means1(0)

        ' When NMaster is positive, K1 bounded draws per group are generated once for each model.
        ' Va and Vb hold them in rows 1..NGroups and columns 1..K1. DoSimulation1 later resamples
        ' from these pools instead of generating fresh data.
        K1 = SimA(1).NMaster
        If K1 > 0 Then
            ReDim Va(SD.NGroups, K1)

            For k = 1 To SD.NGroups
                RichTextFormatter.InsertTaggedText(TForm.RichTextBox_Notes, "Generating Data for Group: " & k)
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(K1, SimA(k), Values)

                For n = 1 To K1
                    Va(k, n) = Values(n)
                Next 'n

            Next 'k

            ReDim Vb(SD.NGroups, K1)

            For k = 1 To SD.NGroups
                RichTextFormatter.InsertTaggedText(TForm.RichTextBox_Notes, "Generating Data for Group: " & k)
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(K1, SimB(k), Values)

                For n = 1 To K1
                    Vb(k, n) = Values(n)
                Next 'n
            Next 'k
        End If
    End Sub

    Private Sub DoSimulation1(ByRef Va As Double(,), ByRef Vb As Double(,), ByRef m1 As SimulationMath.PASSM1SimTypeb, ByRef sd As PowerTypes.Pass1WaySimType, ByRef SimA As SimulationMath.SimDataType(), ByRef SimB As SimulationMath.SimDataType(), ByRef TForm As PASS_2025.PanelFrm)
        Dim k As Integer
        Dim i As Integer
        Dim ii As Object
        Dim J As Integer
        Dim Ni As Integer
        Dim PMtx As Double(,)
        Dim Df As Double
        Dim Values As Double()

        ' Al collects tallies from the null data (GrpA) and Pwr from the alternative data (GrpB),
        ' with one record per test. Cnt is a 2x2 table and Pairs has four replicate counters, both
        ' filled by ExperimentAcceptance.
        ReDim m1.Hold.Sim.Al(sd.NumTests - 1)
        ReDim m1.Hold.Sim.Pwr(sd.NumTests - 1)

        For i = 0 To sd.NumTests - 1

            ReDim m1.Hold.Sim.Al(i).Cnt(1, 1)
            ReDim m1.Hold.Sim.Al(i).Pairs(3)
            ReDim m1.Hold.Sim.Al(i).PCount(sd.NGroups, sd.NGroups)
            ReDim m1.Hold.Sim.Al(i).NCount(sd.NGroups, sd.NGroups)
            ReDim m1.Hold.Sim.Pwr(i).Cnt(1, 1)
            ReDim m1.Hold.Sim.Pwr(i).Pairs(3)
            ReDim m1.Hold.Sim.Pwr(i).PCount(sd.NGroups, sd.NGroups)
            ReDim m1.Hold.Sim.Pwr(i).NCount(sd.NGroups, sd.NGroups)

        Next 'i

        ReDim m1.Hold.AlphaTrial(sd.NumTests - 1, sd.NGroups, sd.NGroups)
        ReDim m1.Hold.BetaTrial(sd.NumTests - 1, sd.NGroups, sd.NGroups)
        ReDim m1.Hold.PowerTrial(sd.NumTests - 1, sd.NGroups, sd.NGroups)
        ' Status marks which comparisons truly differ: 1 where the SimB means of group 1 and group
        ' ii differ by more than MinDiff, otherwise 0 from the ReDim. For example, means 5 and 5.3
        ' with MinDiff 0.2 give 1.
        ReDim m1.Hold.Status(sd.NGroups, sd.NGroups)
        SimA(1).MinDiff = sd.MinDiff
        For i = 1 To 1
            For ii = i + 1 To sd.NGroups
                If Math.Abs(SimB(i).Mean - SimB(ii).Mean) > sd.MinDiff Then
                    m1.Hold.Status(i, ii) = 1
                    m1.Hold.Status(ii, i) = 1
                End If
            Next 'ii
        Next 'i

        ' Only group 1 pairs get studentized range quantiles. This matrix is passed to
        ' ExperimentAcceptance as its Pair argument.
        If sd.TestActive(2) <> 0 Then
            ReDim PMtx(sd.NGroups, sd.NGroups)
            For i = 1 To 1
                For ii = i + 1 To sd.NGroups
                    Df = m1.Sizes(i) + m1.Sizes(ii) - ConstantTable2.ConstantKeyValue(8)
                    PMtx(i, ii) = ApproximationMath.StudentizedRangeQuantile(1 - sd.Alpha, sd.NGroups, Df)
                    PMtx(ii, i) = PMtx(i, ii)
                Next 'ii
            Next 'i
        End If

        SimA(1).NCnt = 0
        Dim NM As Integer = SimA(1).NMaster

        ' GrpA and GrpB hold one simulated experiment at a time, with one row per group. Only the
        ' first Sizes(k) columns of a row are filled, and they are overwritten on every replicate.
        Dim GrpA(sd.NGroups, m1.MaxN) As Double
        Dim GrpB(sd.NGroups, m1.MaxN) As Double

        ' Clears the running totals that accumulate over all replicates and are averaged after the
        ' loop.
        For k = 1 To sd.NGroups
            SimA(k).MeanT = 0
            SimA(k).SumT = 0
            SimA(k).CntT = 0
            SimA(k).SumSquaresT = 0
            SimB(k).MeanT = 0
            SimB(k).SumT = 0
            SimB(k).CntT = 0
            SimB(k).SumSquaresT = 0
        Next 'k

        ' Each pass is one simulated experiment. A progress note is written every
        ' ConstantHashValue(65) replicates.
        For Ni = 1 To SimA(1).SampleCount
            If Ni Mod ConstantTable2.ConstantHashValue(65) = 0 Then
                Dim GrpTxt As String = ""
                For k = 1 To sd.NGroups
                    GrpTxt = GrpTxt & ", Group: " & k & " N: " & m1.Sizes(k)
                Next 'k
                With TForm
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, "Generating Simulated Data for Sample Size: " & Ni & " of " & SimA(1).SampleCount & "" & GrpTxt)
                    WindowHelpers.HighlightSelectionRed()
                End With
            End If

            ' With no pre-generated pool, fresh samples are drawn for each replicate. Otherwise
            ' each value is picked from a random column 1..NM of Va or Vb, which resamples the
            ' pool with replacement.
            If NM = 0 Then

                For k = 1 To sd.NGroups
                    Dim Nj As Integer = CInt(m1.Sizes(k))
                    DistributionSampling.GenerateSamples(Nj, SimA(k), Values)

                    Dim TSum As Double
                    ' MeanData and SDData hold the raw sum and sum of squares of the replicate
                    ' here, not a mean or deviation.
                    SimA(k).MeanData = 0
                    SimA(k).SDData = 0
                    For i = 1 To Nj
                        TSum = Values(i)
                        GrpA(k, i) = TSum
                        SimA(k).MeanData += TSum
                        SimA(k).SDData += TSum * TSum
                    Next

                    Call DistributionSampling.GenerateSamples(Nj, SimB(k), Values)
                    SimB(k).MeanData = 0
                    SimB(k).SDData = 0
                    For i = 1 To Nj
                        TSum = Values(i)
                        GrpB(k, i) = TSum
                        SimB(k).MeanData += TSum
                        SimB(k).SDData += TSum * TSum
                    Next
                Next 'k

            Else
                For k = 1 To sd.NGroups
                    Dim Nj As Integer = CInt(m1.Sizes(k))

                    SimA(k).MeanData = 0
                    SimA(k).SDData = 0
                    For i = 1 To Nj
                        Dim NN As Integer = PseudoRandom.NextIntInRange(1, NM)
                        Dim TSum As Double = Va(k, NN)
                        GrpA(k, i) = TSum

                        SimA(k).MeanData += TSum
                        SimA(k).SDData += TSum * TSum
                    Next 'i

                    SimB(k).MeanData = 0
                    SimB(k).SDData = 0
                    For i = 1 To Nj
                        Dim NN As Integer = PseudoRandom.NextIntInRange(1, NM)
                        Dim TSum As Double = Vb(k, NN)
                        GrpB(k, i) = TSum

                        SimB(k).MeanData += TSum
                        SimB(k).SDData += TSum * TSum
                    Next 'i
                Next 'k
            End If

            ' MeanT adds up each replicate's group mean and is divided by NCnt afterwards. For
            ' example, replicate means 4.8 and 5.2 give MeanT 10, which becomes 5.
            For k = 1 To sd.NGroups
                With SimA(k)
                    .SumT += .MeanData
                    .CntT += m1.Sizes(k)
                    .SumSquaresT += .SDData
                    Dim Ti As Double = .MeanData / m1.Sizes(k)
                    .MeanT += Ti
                End With

                With SimB(k)
                    .SumT += .MeanData
                    .CntT += m1.Sizes(k)
                    .SumSquaresT += .SDData
                    Dim Ti As Double = .MeanData / m1.Sizes(k)
                    .MeanT += Ti
                End With
            Next 'k

            SimA(1).NCnt += 1

            ' Only tests 0 and 1 are evaluated here. Each is run on the alternative data, counting
            ' into Pwr, and on the null data, counting into Al. Any other active test number does
            ' nothing in this loop.
            For J = 0 To sd.NumTests - 1

                If sd.TestActive(J) <> 0 Then
                    If J <> 0 Then
                        If J = 1 Then
                            ExperimentAcceptance(J, sd.Alpha, sd.NGroups, GrpB, m1.Sizes, m1.Quantiles, PMtx, m1.Hold.Status, m1.Hold.Sim.Pwr)
                            ExperimentAcceptance(J, sd.Alpha, sd.NGroups, GrpA, m1.Sizes, m1.Quantiles, PMtx, m1.Hold.Status, m1.Hold.Sim.Al)
                        End If

                    Else
                        ExperimentAcceptance(J, sd.Alpha, sd.NGroups, GrpB, m1.Sizes, m1.Quantiles, PMtx, m1.Hold.Status, m1.Hold.Sim.Pwr)
                        ExperimentAcceptance(J, sd.Alpha, sd.NGroups, GrpA, m1.Sizes, m1.Quantiles, PMtx, m1.Hold.Status, m1.Hold.Sim.Al)
                    End If

                End If

            Next 'J

        Next 'Ni

        ' NCnt is zero only when SampleCount is below 1. In that case the else branch fills every
        ' result with ConstantKeyValue(9).
        If SimA(1).NCnt > 0 Then
            SimA(0).NCnt = SimA(1).NCnt
            Dim NCnt As Integer = SimA(1).NCnt
            For k = 1 To sd.NGroups
                SimA(k).NCnt = NCnt
                SimB(k).NCnt = NCnt

                SimA(k).MeanT = SimA(k).MeanT / NCnt
                SimB(k).MeanT = SimB(k).MeanT / NCnt
            Next 'k

            Call SimulationHelpers.ComputeSigmaStats(sd.NGroups, SimA)
            Call SimulationHelpers.ComputeSigmaStats(sd.NGroups, SimB)

            ' Beta is the share of evaluated comparisons that accepted equality on alternative
            ' data, and power is its complement. For example, PCount 30 of NCount 200 gives beta
            ' 0.15 and power 0.85. Pairs that were never evaluated, which is every pair not
            ' involving group 1, get ConstantKeyValue(9). Each result is mirrored to the symmetric
            ' entry.
            For J = 0 To sd.NumTests - 1

                If sd.TestActive(J) <> 0 Then
                    For k = 1 To sd.NGroups - 1
                        For ii = k + 1 To sd.NGroups

                            If m1.Hold.Sim.Pwr(J).NCount(k, ii) > 0 Then
                                m1.Hold.BetaTrial(J, k, ii) = m1.Hold.Sim.Pwr(J).PCount(k, ii) / m1.Hold.Sim.Pwr(J).NCount(k, ii)
                                m1.Hold.PowerTrial(J, k, ii) = 1 - m1.Hold.BetaTrial(J, k, ii)
                            Else
                                m1.Hold.BetaTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                                m1.Hold.PowerTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                            End If
                            m1.Hold.BetaTrial(J, ii, k) = m1.Hold.BetaTrial(J, k, ii)
                            m1.Hold.PowerTrial(J, ii, k) = m1.Hold.PowerTrial(J, k, ii)
                        Next 'ii
                    Next 'k

                    ' Row 0 holds experiment-wide rates over Pairs(3) replicates. (0,0) is the
                    ' share of replicates where at least one true difference was rejected. (0,1)
                    ' is the share where no true difference was accepted.
                    m1.Hold.PowerTrial(J, 0, 0) = m1.Hold.Sim.Pwr(J).Pairs(0) / m1.Hold.Sim.Pwr(J).Pairs(3)
                    m1.Hold.PowerTrial(J, 0, 1) = m1.Hold.Sim.Pwr(J).Pairs(1) / m1.Hold.Sim.Pwr(J).Pairs(3)

                    m1.Hold.BetaTrial(J, 0, 0) = 1 - m1.Hold.PowerTrial(J, 0, 0)
                    m1.Hold.BetaTrial(J, 0, 1) = 1 - m1.Hold.PowerTrial(J, 0, 1)

                End If
            Next 'J

            ' Alpha per pair is one minus the acceptance rate on null data. For example, 190
            ' acceptances in 200 give 0.05.
            For J = 0 To sd.NumTests - 1

                If sd.TestActive(J) <> 0 Then
                    For k = 1 To sd.NGroups - 1
                        For ii = k + 1 To sd.NGroups
                            If m1.Hold.Sim.Al(J).NCount(k, ii) > 0 Then
                                m1.Hold.AlphaTrial(J, k, ii) = 1 - m1.Hold.Sim.Al(J).PCount(k, ii) / m1.Hold.Sim.Al(J).NCount(k, ii)
                            Else
                                m1.Hold.AlphaTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Next 'ii
                    Next 'k
                    ' Stores the share of null replicates in which no comparison was rejected.
                    m1.Hold.AlphaTrial(J, 0, 0) = m1.Hold.Sim.Al(J).Pairs(2) / m1.Hold.Sim.Al(J).Pairs(3)
                End If

            Next 'J

        Else

            For J = 0 To sd.NumTests - 1

                For k = 0 To sd.NGroups
                    For ii = 0 To sd.NGroups
                        m1.Hold.BetaTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                        m1.Hold.PowerTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                        m1.Hold.AlphaTrial(J, k, ii) = ConstantTable2.ConstantKeyValue(9)
                    Next 'ii
                Next 'k
            Next 'J
        End If
    End Sub

    ''' <summary>
    ''' The parameter named PMtx receives the group data matrix (GrpA or GrpB), with rows as groups.
    ''' N gives each group's size, and Q gives the critical value per test. VarMean records each
    ''' group-1 comparison: 0 means accepted, 1 means rejected, and -1 means it could not be
    ''' evaluated.
    ''' </summary>
    Private Sub ExperimentAcceptance(ByRef TestNo As Integer, ByRef Alpha As Double, ByRef Ngroups As Integer, ByRef PMtx As Double(,), ByRef N As Double(), ByRef Q As Double(), ByRef Pair As Double(,), ByRef Status As Integer(,), ByRef Sim As PowerTypes.MCSimDetailType())
        Dim i As Integer
        Dim ii As Integer
        Dim VarMean As Integer(,)
        Dim Means As Double(,)

        Select Case TestNo
            Case 0

                ' Test 0 compares a pooled-variance t statistic for group 1 against each other
                ' group.
                Dim Mean As Double() = New Double(Ngroups) {}
                Dim Cnt As Integer() = New Integer(Ngroups) {}
                For i = 1 To Ngroups
                    Cnt(i) = CShort(N(i))
                    Cnt(0) = Cnt(0) + Cnt(i)
                    For ii = 1 To Cnt(i)
                        Mean(i) += PMtx(i, ii)
                    Next 'ii
                Next 'i

                For i = 1 To Ngroups
                    Mean(i) = Mean(i) / N(i)
                Next 'i

                Dim SS As Double = 0.0
                For i = 1 To Ngroups
                    For ii = 1 To Cnt(i)
                        Dim TSS As Double = PMtx(i, ii) - Mean(i)
                        SS += TSS * TSS
                    Next 'ii
                Next 'i

                ' MSE pools the within-group sum of squares over total size minus the number of
                ' groups. For example, two groups of 3 with SS 8 give MSE 8 / 4 = 2.
                Dim MSE As Double = SS / (Cnt(0) - Ngroups)

                VarMean = New Integer(Ngroups, Ngroups) {}
                For i = 1 To 1
                    For ii = i + 1 To Ngroups
                        If MSE > 0 And N(i) > 0 And N(ii) > 0 Then
                            Sim(TestNo).NCount(i, ii) += 1

                            ' For example, means 5 and 7 with MSE 2 and sizes 3 and 3 give sqrt(2
                            ' * 2/3) ≈ 1.155, so T ≈ 1.732, which is then compared with Q(0).
                            Dim T As Double = Math.Abs((Mean(i) - Mean(ii)) / Math.Sqrt(MSE * (1 / N(i) + 1 / N(ii))))

                            If T <= Q(TestNo) Then
                                Sim(TestNo).PCount(i, ii) += 1
                            Else
                                VarMean(i, ii) = 1
                            End If
                        Else
                            ' Comparisons with zero MSE or an empty group are excluded from NCount
                            ' and from the 2x2 tally below.
                            VarMean(i, ii) = -1
                        End If

                        VarMean(ii, i) = VarMean(i, ii)
                    Next 'ii
                Next 'i

            Case 1

                Dim tg As Integer = 1
                ' Test 1 uses the pairwise values returned in Means by ComputeClusterDistances,
                ' compared directly with Q(1).
                ClusterAnalysis.ComputeClusterDistances(tg, Ngroups, PMtx, N, Means)
                VarMean = New Integer(Ngroups, Ngroups) {}
                For i = 1 To 1
                    For ii = i + 1 To Ngroups
                        If N(i) > 0 And N(ii) > 0 Then
                            Sim(TestNo).NCount(i, ii) += 1

                            If Means(i, ii) <= Q(TestNo) Then
                                Sim(TestNo).PCount(i, ii) += 1
                            Else
                                VarMean(i, ii) = 1
                            End If
                        Else
                            VarMean(i, ii) = -1
                        End If
                        VarMean(ii, i) = VarMean(i, ii)
                    Next 'ii
                Next 'i

        End Select

        ' CntNN counts comparisons by truth row (Status: 1 means a real difference) and decision
        ' column (1 means rejected). For example, CntNN(1,0) counts real differences that were
        ' missed.
        Dim CntNN As Integer(,) = New Integer(1, 1) {}
        For i = 1 To 1
            For ii = i + 1 To Ngroups

                Dim Row As Integer = Status(i, ii)
                Dim m As Integer = VarMean(i, ii)
                If m >= 0 Then CntNN(Row, m) = CntNN(Row, m) + 1
            Next 'ii
        Next 'i
        Sim(TestNo).Cnt(0, 0) += CntNN(0, 0)
        Sim(TestNo).Cnt(1, 0) += CntNN(1, 0)
        Sim(TestNo).Cnt(0, 1) += CntNN(0, 1)
        Sim(TestNo).Cnt(1, 1) += CntNN(1, 1)

        ' Replicate-level counters: Pairs(0) counts replicates with at least one correct
        ' rejection, Pairs(1) counts those with no missed difference, Pairs(2) counts those with
        ' no rejection at all, and Pairs(3) counts every replicate.
        If CntNN(1, 1) > 0 Then Sim(TestNo).Pairs(0) += 1

        If CntNN(1, 0) = 0 Then Sim(TestNo).Pairs(1) += 1

        If Not (CntNN(0, 1) > 0 Or CntNN(1, 1) > 0) Then Sim(TestNo).Pairs(2) += 1

        Sim(TestNo).Pairs(3) += 1

    End Sub

    ''' <summary>
    ''' Q(0) comes from RunProbabilityCalculation at 1 - Alpha. Q(1) comes from StandardNormalQuantile at 1
    ''' - Alpha / (2 * Ngroups - 2). For example, Alpha 0.05 with 3 groups gives 0.9875.
    ''' </summary>
    Private Sub GetQ(ByRef Alpha As Double, ByRef Ngroups As Integer, ByRef N As Double(), ByRef Q As Double())
        ' Group sizes are converted to integers, and the first and last groups are swapped before
        ' they are passed to RunProbabilityCalculation.
        Dim Ni As Integer() = New Integer(Ngroups) {}

        For i = 1 To Ngroups
            Ni(i) = CInt(N(i))
        Next 'i
        Ni(1) = CInt(N(Ngroups))
        Ni(Ngroups) = CInt(N(1))

        ' Only Q(0) and Q(1) are filled, matching tests 0 and 1.
        For K = 0 To 1
            Select Case K
                Case 0
                    Call ProbabilityFunctions2.RunProbabilityCalculation(3, Ngroups, 1 - Alpha, Ni, Q(K))
                Case 1
                    Dim F As Double = Alpha / (Ngroups + Ngroups - 2)
                    Q(K) = ApproximationMath.StandardNormalQuantile(1 - F)
            End Select
        Next 'K
    End Sub

#End Region

End Module
