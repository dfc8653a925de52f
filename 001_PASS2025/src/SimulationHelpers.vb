' Prepares and runs a Monte Carlo study that compares every pair of groups. The initialize
' routines read one column of the Values grid into the Sim settings and derive a size for each
' group. They also push parameters into each group's two distribution records and, when NMaster is
' positive, build pools of draws. RunSimulationTrials must run after an initializer, because it
' reads Sim.Sizes, Sim.MaxN, Sim.Quantiles and those pools. Each replicate draws Samples (tallied
' into Al) and RutSamples (tallied into Pwr), and the counts are then turned into the AlphaTrial,
' BetaTrial and PowerTrial arrays. ComputeSigmaStats and ComputeDifferenceRatio are helpers, and
' ComputePowerValues works only from chi-square distribution calls.
Partial Module SimulationHelpers

    ''' <summary>
    ''' Copies rows 1 to 5 of column Col of Values into the parameters and clears both flags.
    ''' Confidence is derived as 1 - Alpha, so an Alpha of 0.05 gives 0.95. Prop is not read.
    ''' </summary>
    Public Sub LoadSimParameters(ByRef ErrorFlag As Integer, ByRef WarnFlag As Integer, ByRef Col As Integer, ByRef Result1 As Double, ByRef Result2 As Double, ByRef Param1 As Double, ByRef Param2 As Double, ByRef Param3 As Double, ByRef Alpha As Double, ByRef Param5 As Double, ByRef Values(,) As Double, ByRef Confidence As Double, ByRef Prop As PowerTypes.PassProp1Type)
        ErrorFlag = 0
        WarnFlag = 0
        Param1 = Values(1, Col)
        Param2 = Values(2, Col)
        Param3 = Values(3, Col)
        Alpha = Values(4, Col)
        Confidence = 1 - Alpha
        Param5 = Values(5, Col)
        ' Param5 has a floor of 1: 0 or 0.4 becomes 1, while 2.5 is kept.
        If Param5 < 1 Then
            Param5 = 1
        End If
        ' Both results get the ConstantKeyValue(9) value, the same value the trial code stores
        ' when a result is missing.
        Result1 = ConstantTable2.ConstantKeyValue(9)
        Result2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Returns in FRatio the F quantile at probability 1 - Alpha. For example, 4 groups, 40 in
    ''' total, CFlag 0 and Alpha 0.05 give the 0.95 quantile of F with 3 and 36 degrees of freedom.
    ''' </summary>
    Public Sub ComputeDifferenceRatio(ByRef Alpha As Double, ByRef NGroups As Double, ByRef NTotal As Double, ByRef FRatio As Double, ByRef CFlag As Integer)
        Dim DF2 As Double
        Dim DF1 As Double
        Dim Prob As Double = 1 - Alpha

        ' Any nonzero CFlag fixes the numerator degrees of freedom at 1, whatever the number of
        ' groups.
        If CFlag = 0 Then
            DF1 = NGroups - 1
        Else
            DF1 = 1
        End If
        DF2 = NTotal - NGroups
        FRatio = ApproximationMath.FDistributionQuantile(Prob, DF1, DF2)
    End Sub

    ''' <summary>
    ''' Runs SimData(1).SampleCount replicates, tallies each active test twice per replicate, then
    ''' converts the tallies to rates. All outputs are written into Sim.Hold and the
    ''' SimData/SimRUTData records.
    ''' </summary>
    Public Sub RunSimulationTrials(ByRef PoolMaster(,) As Double, ByRef RutPoolMaster(,) As Double, ByRef Sim As SimulationMath.PASSM1SimTypeb, ByRef Setup As PowerTypes.Pass1WaySimType, ByRef SimData() As SimulationMath.SimDataType, ByRef SimRUTData() As SimulationMath.SimDataType, ByRef OutFrm As PASS_2025.PanelFrm)
        Dim k As Object
        Dim Y() As Double
        Dim CritQ(,) As Double
        Dim NewN As Integer
        Dim Message As String
        Dim NMaster As Integer
        Dim NTotal As Double
        Dim Grp1 As Integer
        Dim Samples(,) As Double
        Dim RutSamples(,) As Double
        Dim Qz As Double
        Dim Mean As Double
        Dim Idx As Integer
        Dim ii As Integer
        Dim Rep As Integer
        Dim NSize As Integer
        Dim Grp As Integer
        Dim Test As Integer
        Dim rtb As RichTextBox

        ' ReDim without Preserve leaves every tally at zero, so each call starts counting afresh.
        ' PCount and NCount are indexed by group pair, using 0..NGroups.
        ReDim Sim.Hold.Sim.Al(Setup.NumTests - 1)
        ReDim Sim.Hold.Sim.Pwr(Setup.NumTests - 1)
        For Test = 0 To Setup.NumTests - 1
            ReDim Sim.Hold.Sim.Al(Test).Cnt(1, 1)
            ReDim Sim.Hold.Sim.Al(Test).Pairs(3)
            ReDim Sim.Hold.Sim.Al(Test).PCount(Setup.NGroups, Setup.NGroups)
            ReDim Sim.Hold.Sim.Al(Test).NCount(Setup.NGroups, Setup.NGroups)
            ReDim Sim.Hold.Sim.Pwr(Test).Cnt(1, 1)
            ReDim Sim.Hold.Sim.Pwr(Test).Pairs(3)
            ReDim Sim.Hold.Sim.Pwr(Test).PCount(Setup.NGroups, Setup.NGroups)
            ReDim Sim.Hold.Sim.Pwr(Test).NCount(Setup.NGroups, Setup.NGroups)
        Next Test
        ' Row and column 0 of these result arrays hold the whole-study figures filled after the
        ' loop, while pair entries use indices 1..NGroups.
        ReDim Sim.Hold.AlphaTrial(Setup.NumTests - 1, Setup.NGroups, Setup.NGroups)
        ReDim Sim.Hold.BetaTrial(Setup.NumTests - 1, Setup.NGroups, Setup.NGroups)
        ReDim Sim.Hold.PowerTrial(Setup.NumTests - 1, Setup.NGroups, Setup.NGroups)
        ReDim Sim.Hold.Status(Setup.NGroups, Setup.NGroups)
        SimData(1).MinDiff = Setup.MinDiff
        ' A pair gets Status 1 only when its SimRUTData means differ by strictly more than
        ' MinDiff. With MinDiff 1, means of 10 and 12 are marked, but 10 and 10.5 keep 0. The mark
        ' is mirrored so either order reads the same.
        For Grp1 = 1 To Setup.NGroups - 1
            For k = Grp1 + 1 To Setup.NGroups
                If Math.Abs(SimRUTData(Grp1).Mean - SimRUTData(k).Mean) > Setup.MinDiff Then
                    Sim.Hold.Status(Grp1, k) = 1
                    Sim.Hold.Status(k, Grp1) = 1
                End If
            Next k
        Next Grp1
        ' Only test index 2 needs studentized range critical values. Otherwise CritQ stays
        ' unallocated but is still passed to TallyPairCounts.
        If Setup.TestActive(2) <> 0 Then
            ReDim CritQ(Setup.NGroups, Setup.NGroups)
            For Grp1 = 1 To Setup.NGroups - 1
                For k = Grp1 + 1 To Setup.NGroups
                    ' The degrees of freedom come from the two groups' sizes alone (sizes 10 and
                    ' 12 give 20), while the range count is always NGroups.
                    NTotal = Sim.Sizes(Grp1) + Sim.Sizes(k) - 2
                    CritQ(Grp1, k) = ApproximationMath.StudentizedRangeQuantile(1 - Setup.Alpha, Setup.NGroups, NTotal)
                    CritQ(k, Grp1) = CritQ(Grp1, k)
                Next k
            Next Grp1
        End If
        SimData(1).NCnt = 0
        NMaster = SimData(1).NMaster
        ' The buffers are sized to the largest group. A smaller group fills only columns 1 to its
        ' own size, and later columns keep values from earlier replicates.
        ReDim Samples(Setup.NGroups, CInt(Sim.MaxN))
        ReDim RutSamples(Setup.NGroups, CInt(Sim.MaxN))
        ' Running totals in both record sets are cleared so that the replicate sums below start
        ' from zero.
        For Grp = 1 To Setup.NGroups
            With SimData(Grp)
                .MeanT = 0
                .SumT = 0
                .CntT = 0
                .SumSquaresT = 0
            End With
            With SimRUTData(Grp)
                .MeanT = 0
                .SumT = 0
                .CntT = 0
                .SumSquaresT = 0
            End With
        Next Grp
        For Rep = 1 To SimData(1).SampleCount
            ' A progress note listing each group size is written every 65th replicate.
            If Rep Mod 65 = 0 Then
                Message = ""
                For Grp = 1 To Setup.NGroups
                    Message = Message & "  Group " & CStr(Grp) & " N = " & CStr(Sim.Sizes(Grp))
                Next Grp
                With OutFrm
                    rtb = .RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(rtb, "reps: " & CStr(Rep) & " out of " & CStr(SimData(1).SampleCount) & StringTable.GetString(2827155) & Message)
                    .RichTextBox_Notes = rtb
                End With
                WindowHelpers.HighlightSelectionRed()
            End If
            ' With no pool, fresh samples come from GenerateSamples each replicate. Otherwise
            ' values are drawn with replacement from the pools the initializer built. In both
            ' branches MeanData ends as the sum and SDData as the sum of squares, not a mean or
            ' SD.
            If NMaster = 0 Then
                For Grp = 1 To Setup.NGroups
                    NSize = CInt(Sim.Sizes(Grp))
                    DistributionSampling.GenerateSamples(NSize, SimData(Grp), Y)
                    With SimData(Grp)
                        .MeanData = 0
                        .SDData = 0
                        For ii = 1 To NSize
                            Qz = Y(ii)
                            Samples(Grp, ii) = Qz
                            .MeanData = .MeanData + Qz
                            .SDData = .SDData + Qz * Qz
                        Next ii
                    End With
                    DistributionSampling.GenerateSamples(NSize, SimRUTData(Grp), Y)
                    With SimRUTData(Grp)
                        .MeanData = 0
                        .SDData = 0
                        For ii = 1 To NSize
                            Qz = Y(ii)
                            RutSamples(Grp, ii) = Qz
                            .MeanData = .MeanData + Qz
                            .SDData = .SDData + Qz * Qz
                        Next ii
                    End With
                Next Grp
            Else
                For Grp = 1 To Setup.NGroups
                    NSize = CInt(Sim.Sizes(Grp))
                    With SimData(Grp)
                        .MeanData = 0
                        .SDData = 0
                        For ii = 1 To NSize
                            ' Pool columns are filled from 1 to NMaster, so the random index
                            ' covers exactly the filled part.
                            Idx = PseudoRandom.NextIntInRange(1, NMaster)
                            Qz = PoolMaster(Grp, Idx)
                            Samples(Grp, ii) = Qz
                            .MeanData = .MeanData + Qz
                            .SDData = .SDData + Qz * Qz
                        Next ii
                    End With
                    With SimRUTData(Grp)
                        .MeanData = 0
                        .SDData = 0
                        For ii = 1 To NSize
                            Idx = PseudoRandom.NextIntInRange(1, NMaster)
                            Qz = RutPoolMaster(Grp, Idx)
                            RutSamples(Grp, ii) = Qz
                            .MeanData = .MeanData + Qz
                            .SDData = .SDData + Qz * Qz
                        Next ii
                    End With
                Next Grp
            End If
            ' SumT, CntT and SumSquaresT add raw totals across replicates, while MeanT adds each
            ' replicate's mean, which is later divided by the replicate count.
            For Grp = 1 To Setup.NGroups
                With SimData(Grp)
                    .SumT = .SumT + .MeanData
                    .CntT = .CntT + Sim.Sizes(Grp)
                    .SumSquaresT = .SumSquaresT + .SDData
                    Mean = .MeanData / Sim.Sizes(Grp)
                    .MeanT = .MeanT + Mean
                End With
                With SimRUTData(Grp)
                    .SumT = .SumT + .MeanData
                    .CntT = .CntT + Sim.Sizes(Grp)
                    .SumSquaresT = .SumSquaresT + .SDData
                    Mean = .MeanData / Sim.Sizes(Grp)
                    .MeanT = .MeanT + Mean
                End With
            Next Grp
            ' Only SimData(1).NCnt counts completed replicates; it is copied to the other records
            ' afterward.
            SimData(1).NCnt = SimData(1).NCnt + 1
            'Run the tests
            For Test = 0 To Setup.NumTests - 1
                ' Cases 0, 1 and 2 make the same pair of calls, differing only by the Test index.
                ' RutSamples feed the Pwr tallies and Samples feed the Al tallies, and both share
                ' Status, Quantiles and CritQ.
                If Setup.TestActive(Test) <> 0 Then
                    Select Case Test
                        Case 0
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, RutSamples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Pwr)
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, Samples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Al)
                        Case 1
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, RutSamples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Pwr)
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, Samples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Al)
                        Case 2
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, RutSamples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Pwr)
                            SimulationMath.TallyPairCounts(Test, Setup.Alpha, Setup.NGroups, Samples, Sim.Sizes, Sim.Quantiles, CritQ, Sim.Hold.Status, Sim.Hold.Sim.Al)
                    End Select
                End If
            Next Test
        Next Rep
        ' When SampleCount is zero or less, no replicate ran and the Else branch fills every
        ' result with the missing value.
        If SimData(1).NCnt > 0 Then
            SimData(0).NCnt = SimData(1).NCnt
            NewN = SimData(1).NCnt
            For Grp = 1 To Setup.NGroups
                SimData(Grp).NCnt = NewN
                SimRUTData(Grp).NCnt = NewN
                ' The sum of replicate means becomes the average replicate mean. For example, 1000
                ' replicates with MeanT 10020 give 10.02.
                SimData(Grp).MeanT = SimData(Grp).MeanT / NewN
                SimRUTData(Grp).MeanT = SimRUTData(Grp).MeanT / NewN
            Next Grp
            ' These summarise the spread of the groups' StdDevT values into element 0 of each
            ' record set.
            ComputeSigmaStats(Setup.NGroups, SimData)
            ComputeSigmaStats(Setup.NGroups, SimRUTData)
            For Test = 0 To Setup.NumTests - 1
                If Setup.TestActive(Test) <> 0 Then
                    For Grp1 = 1 To Setup.NGroups - 1
                        For k = Grp1 + 1 To Setup.NGroups
                            ' BetaTrial is PCount over NCount, and PowerTrial is its complement;
                            ' 20 of 100 gives beta 0.2 and power 0.8. Pairs never counted get the
                            ' missing value, and both results are mirrored to the lower triangle.
                            If Sim.Hold.Sim.Pwr(Test).NCount(Grp1, k) > 0 Then
                                Sim.Hold.BetaTrial(Test, Grp1, k) = Sim.Hold.Sim.Pwr(Test).PCount(Grp1, k) / Sim.Hold.Sim.Pwr(Test).NCount(Grp1, k)
                                Sim.Hold.PowerTrial(Test, Grp1, k) = 1 - Sim.Hold.BetaTrial(Test, Grp1, k)
                            Else
                                Sim.Hold.BetaTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                                Sim.Hold.PowerTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                            End If
                            Sim.Hold.BetaTrial(Test, k, Grp1) = Sim.Hold.BetaTrial(Test, Grp1, k)
                            Sim.Hold.PowerTrial(Test, k, Grp1) = Sim.Hold.PowerTrial(Test, Grp1, k)
                        Next k
                    Next Grp1
                    ' Overall power entries at (0,0) and (0,1) come from Pairs(0) and Pairs(1)
                    ' over Pairs(3), with beta as 1 minus each.
                    Sim.Hold.PowerTrial(Test, 0, 0) = Sim.Hold.Sim.Pwr(Test).Pairs(0) / Sim.Hold.Sim.Pwr(Test).Pairs(3)
                    Sim.Hold.PowerTrial(Test, 0, 1) = Sim.Hold.Sim.Pwr(Test).Pairs(1) / Sim.Hold.Sim.Pwr(Test).Pairs(3)
                    Sim.Hold.BetaTrial(Test, 0, 0) = 1 - Sim.Hold.PowerTrial(Test, 0, 0)
                    Sim.Hold.BetaTrial(Test, 0, 1) = 1 - Sim.Hold.PowerTrial(Test, 0, 1)
                End If
            Next Test
            For Test = 0 To Setup.NumTests - 1
                If Setup.TestActive(Test) <> 0 Then
                    For Grp1 = 1 To Setup.NGroups - 1
                        For k = Grp1 + 1 To Setup.NGroups
                            ' AlphaTrial is 1 - PCount/NCount, so 95 of 100 gives 0.05. These
                            ' values are not mirrored, so lower-triangle entries keep the zero set
                            ' by the ReDim.
                            If Sim.Hold.Sim.Al(Test).NCount(Grp1, k) > 0 Then
                                Sim.Hold.AlphaTrial(Test, Grp1, k) = 1 - Sim.Hold.Sim.Al(Test).PCount(Grp1, k) / Sim.Hold.Sim.Al(Test).NCount(Grp1, k)
                            Else
                                Sim.Hold.AlphaTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Next k
                    Next Grp1
                    ' The overall alpha at (0,0) is Pairs(2) over Pairs(3) from the Al tallies.
                    Sim.Hold.AlphaTrial(Test, 0, 0) = Sim.Hold.Sim.Al(Test).Pairs(2) / Sim.Hold.Sim.Al(Test).Pairs(3)
                End If
            Next Test
        Else
            'No trials were run, so set the arrays to missing
            For Test = 0 To Setup.NumTests - 1
                ' The loops start at 0, so the whole-study row and column are also marked missing.
                For Grp1 = 0 To Setup.NGroups
                    For k = 0 To Setup.NGroups
                        Sim.Hold.BetaTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                        Sim.Hold.PowerTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                        Sim.Hold.AlphaTrial(Test, Grp1, k) = ConstantTable2.ConstantKeyValue(9)
                    Next k
                Next Grp1
            Next Test
        End If
    End Sub

    ''' <summary>
    ''' Reads column Col into Sim and Setup, derives group sizes, fills the quantile table and group
    ''' means, and optionally builds resampling pools. It must run before RunSimulationTrials, which
    ''' reads all of these.
    ''' </summary>
    Public Sub InitializeOneWaySim(ByRef PoolMaster(,) As Double, ByRef RutPoolMaster(,) As Double, ByRef ErrorFlag As Integer, ByRef WarnFlag As Integer, ByRef Col As Integer, ByRef Sim As SimulationMath.PASSM1SimTypeb, ByRef Values(,) As Double, ByRef Setup As PowerTypes.Pass1WaySimType, ByRef SimData() As SimulationMath.SimDataType, ByRef SimRUTData() As SimulationMath.SimDataType, ByRef OutFrm As PASS_2025.PanelFrm)
        Dim Samples() As Double
        Dim Grp As Integer
        Dim r As Integer
        Dim NMaster As Integer
        Dim rtb As RichTextBox

        ErrorFlag = 0
        WarnFlag = 0
        ReDim Sim.X(SimData(1).Parameters.LenParms)
        ReDim Sim.Means0(Setup.NGroups)
        ReDim Sim.Means1(Setup.NGroups)
        ReDim Sim.Sizes(Setup.NGroups)
        Sim.Alpha = Values(4, Col)
        Setup.Alpha = Sim.Alpha
        Sim.Power = Values(5, Col)
        ' Values(5, Col) is treated as power here: a value of 0.8 gives Beta 0.2, and the later
        ' Power = 1 - Beta restores 0.8.
        Sim.Beta = 1 - Values(5, Col)
        ' Only parameters flagged in PUsed are copied. Others keep the zero the ReDim of Sim.X
        ' gave them. Rows for X(4) and X(5) are looked up through ConstantHashValue.
        If Setup.PUsed(1) = 1 Then
            Sim.X(1) = Values(1, Col)
        End If
        If Setup.PUsed(2) = 1 Then
            Sim.X(2) = Values(2, Col)
        End If
        If Setup.PUsed(3) = 1 Then
            Sim.X(3) = Values(3, Col)
        End If
        If Setup.PUsed(4) = 1 Then
            Sim.X(4) = Values(ConstantTable2.ConstantHashValue(6), Col)
        End If
        If Setup.PUsed(5) = 1 Then
            Sim.X(5) = Values(ConstantTable2.ConstantHashValue(24), Col)
        End If
        If Setup.PUsed(6) = 1 Then
            Sim.X(6) = Values(9, Col)
        End If
        Sim.MaxN = 0
        For Grp = 1 To Setup.NGroups
            ' Abs(Int(-x)) is the ceiling of x for positive x, because Int rounds toward negative
            ' infinity. N 20 with Ri 0.55 gives 11, and Ri 0.5 gives exactly 10. Any result below
            ' 1, including zero or negative N, becomes 1.
            Sim.Sizes(Grp) = Math.Abs(Int(-Values(6, Col) * Setup.Ri(Grp)))
            If Sim.Sizes(Grp) < 1 Then
                Sim.Sizes(Grp) = 1
            End If
            ' Sizes(0) starts at zero after the ReDim and collects the total, while MaxN tracks
            ' the largest group for the buffer sizes in RunSimulationTrials.
            Sim.Sizes(0) = Sim.Sizes(0) + Sim.Sizes(Grp)
            If Sim.MaxN < Sim.Sizes(Grp) Then
                Sim.MaxN = Sim.Sizes(Grp)
            End If
        Next Grp
        Sim.Power = 1 - Sim.Beta
        ' Builds a 25-entry table from alpha, the group count and the total size, which
        ' RunSimulationTrials passes on to every tally.
        Sim.NumQs = 25
        ReDim Sim.Quantiles(Sim.NumQs)
        QuantileHelpers.FillQuantiles(Sim.Alpha, CInt(Setup.NGroups), Sim.Sizes(0), Sim.Quantiles)
        Sim.Old1 = ConstantTable2.ConstantKeyValue(9)
        Sim.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Both records of each group receive the same Sim parameters before their mixture means
        ' are taken. SampleIndex stores the group size, which ComputeSigmaStats later uses as a
        ' weight.
        For Grp = 1 To Setup.NGroups
            SimulationStats.PushParamsToCompsB(Sim, SimData(Grp))
            SimulationStats.PushParamsToCompsB(Sim, SimRUTData(Grp))
            Sim.Means0(Grp) = DistributionSampling.ComputeMixtureMean(SimData(Grp))
            Sim.Means1(Grp) = DistributionSampling.ComputeMixtureMean(SimRUTData(Grp))
            SimData(Grp).SampleIndex = CInt(Sim.Sizes(Grp))
            SimRUTData(Grp).SampleIndex = CInt(Sim.Sizes(Grp))
            Sim.Means0(0) = Sim.Means0(0) + Sim.Sizes(Grp) * Sim.Means0(Grp)
            Sim.Means1(0) = Sim.Means1(0) + Sim.Sizes(Grp) * Sim.Means1(Grp)
        Next Grp
        ' Sizes of 10 and 20 with means 5 and 8 give an overall mean of (50 + 160) / 30 = 7.
        If Sim.Sizes(0) > 0 Then
            Sim.Means0(0) = Sim.Means0(0) / Sim.Sizes(0)
            Sim.Means1(0) = Sim.Means1(0) / Sim.Sizes(0)
        End If
        SimData(0).Mean = Sim.Means0(0)
        SimRUTData(0).Mean = Sim.Means1(0)
        NMaster = SimData(1).NMaster
        ' A positive NMaster prebuilds NMaster bounded draws per group for each record set, with a
        ' progress note per group. RunSimulationTrials then resamples these instead of generating
        ' new data.
        If NMaster > 0 Then
            ReDim PoolMaster(Setup.NGroups, NMaster)
            For Grp = 1 To Setup.NGroups
                With OutFrm
                    rtb = .RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(rtb, StringTable.GetString(2834066) & CStr(Grp))
                    .RichTextBox_Notes = rtb
                End With
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(NMaster, SimData(Grp), Samples)
                For r = 1 To NMaster
                    PoolMaster(Grp, r) = Samples(r)
                Next r
            Next Grp
            ReDim RutPoolMaster(Setup.NGroups, NMaster)
            For Grp = 1 To Setup.NGroups
                With OutFrm
                    rtb = .RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(rtb, StringTable.GetString(2834282) & CStr(Grp))
                    .RichTextBox_Notes = rtb
                End With
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(NMaster, SimRUTData(Grp), Samples)
                For r = 1 To NMaster
                    RutPoolMaster(Grp, r) = Samples(r)
                Next r
            Next Grp
        End If
    End Sub

    ''' <summary>
    ''' Writes into element 0 the size-weighted mean and SD of the groups' StdDevT values, using
    ''' SampleIndex as each group's weight.
    ''' </summary>
    Public Sub ComputeSigmaStats(ByRef NGroups As Integer, ByRef SimData() As SimulationMath.SimDataType)
        Dim Weight As Double
        Dim SD As Double
        Dim WSum As Double
        Dim Grp As Integer
        Dim Dev As Double
        Dim Mean As Double
        Dim Total As Double = 0

        SD = 0
        WSum = 0
        For Grp = 1 To NGroups
            Total = Total + SimData(Grp).SampleIndex
            WSum = WSum + SimData(Grp).SampleIndex * SimData(Grp).StdDevT
        Next Grp
        ' For example, sizes 10 and 30 with StdDevT 2 and 4 give a mean of 3.5 and variance
        ' 0.25*2.25 + 0.75*0.25 = 0.75, so SD is about 0.866. A zero total weight yields 0 for
        ' both.
        If Total > 0 Then
            Mean = WSum / Total
            SD = 0
            For Grp = 1 To NGroups
                Dev = SimData(Grp).StdDevT - Mean
                Weight = SimData(Grp).SampleIndex / Total
                SD = SD + Weight * Dev * Dev
            Next Grp
            ' Abs keeps Sqrt from ever receiving a negative argument.
            SD = Math.Sqrt(Math.Abs(SD))
        Else
            Mean = 0
            SD = 0
        End If
        SimData(0).SigmaSD = SD
        SimData(0).SigmaMean = Mean
    End Sub

    ''' <summary>
    ''' Follows the same steps as InitializeOneWaySim, except in four ways. Values(5) is read
    ''' directly as Beta. An F ratio and a CS0 value replace the quantile table. Parameters go
    ''' through PushParamsToComps. Setup.Alpha and SimData(0).Mean are not set here.
    ''' </summary>
    Public Sub InitializeTwoWaySim(ByRef PoolMaster(,) As Double, ByRef RutPoolMaster(,) As Double, ByRef ErrorFlag As Integer, ByRef WarnFlag As Integer, ByRef Col As Integer, ByRef Sim As SimulationMath.PASSM1SimType, ByRef Values(,) As Double, ByRef Setup As PowerTypes.Pass1WaySimType, ByRef SimData() As SimulationMath.SimDataType, ByRef SimRUTData() As SimulationMath.SimDataType, ByRef OutFrm As PASS_2025.PanelFrm)
        Dim Samples() As Double
        Dim Grp As Integer
        Dim r As Integer
        Dim NMaster As Integer
        Dim rtb As RichTextBox

        ErrorFlag = 0
        WarnFlag = 0
        ReDim Sim.X(SimData(1).Parameters.LenParms)
        ReDim Sim.Means0(Setup.NGroups)
        ReDim Sim.Means1(Setup.NGroups)
        ReDim Sim.Sizes(Setup.NGroups)
        Sim.Alpha = Values(4, Col)
        ' Unlike the one-way routine, this value is beta itself, so 0.2 gives Power 0.8.
        Sim.Beta = Values(5, Col)
        If Setup.PUsed(1) = 1 Then
            Sim.X(1) = Values(1, Col)
        End If
        If Setup.PUsed(2) = 1 Then
            Sim.X(2) = Values(2, Col)
        End If
        If Setup.PUsed(3) = 1 Then
            Sim.X(3) = Values(3, Col)
        End If
        If Setup.PUsed(4) = 1 Then
            Sim.X(4) = Values(ConstantTable2.ConstantHashValue(6), Col)
        End If
        If Setup.PUsed(5) = 1 Then
            Sim.X(5) = Values(ConstantTable2.ConstantHashValue(24), Col)
        End If
        If Setup.PUsed(6) = 1 Then
            Sim.X(6) = Values(9, Col)
        End If
        Sim.MaxN = 0
        For Grp = 1 To Setup.NGroups
            Sim.Sizes(Grp) = Math.Abs(Int(-Values(6, Col) * Setup.Ri(Grp)))
            If Sim.Sizes(Grp) < 1 Then
                Sim.Sizes(Grp) = 1
            End If
            Sim.Sizes(0) = Sim.Sizes(0) + Sim.Sizes(Grp)
            If Sim.MaxN < Sim.Sizes(Grp) Then
                Sim.MaxN = Sim.Sizes(Grp)
            End If
        Next Grp
        Sim.Power = 1 - Sim.Beta
        ' The F critical value uses the total size Sizes(0) collected in the loop above, so it
        ' must follow that loop.
        ComputeDifferenceRatio(Sim.Alpha, CDbl(Setup.NGroups), Sim.Sizes(0), Sim.FRatio0, Setup.CFlag)
        QuantileHelpers.ComputeDifference(Sim.Alpha, CDbl(Setup.NGroups), Sim.CS0, Setup.CFlag)
        Sim.Old1 = ConstantTable2.ConstantKeyValue(9)
        Sim.Old2 = ConstantTable2.ConstantKeyValue(9)
        For Grp = 1 To Setup.NGroups
            SimulationStats.PushParamsToComps(Sim, SimData(Grp))
            SimulationStats.PushParamsToComps(Sim, SimRUTData(Grp))
            Sim.Means0(Grp) = DistributionSampling.ComputeMixtureMean(SimData(Grp))
            Sim.Means1(Grp) = DistributionSampling.ComputeMixtureMean(SimRUTData(Grp))
            SimData(Grp).SampleIndex = CInt(Sim.Sizes(Grp))
            SimRUTData(Grp).SampleIndex = CInt(Sim.Sizes(Grp))
            Sim.Means0(0) = Sim.Means0(0) + Sim.Sizes(Grp) * Sim.Means0(Grp)
            Sim.Means1(0) = Sim.Means1(0) + Sim.Sizes(Grp) * Sim.Means1(Grp)
        Next Grp
        If Sim.Sizes(0) > 0 Then
            Sim.Means0(0) = Sim.Means0(0) / Sim.Sizes(0)
            Sim.Means1(0) = Sim.Means1(0) / Sim.Sizes(0)
        End If
        NMaster = SimData(1).NMaster
        If NMaster > 0 Then
            ReDim PoolMaster(Setup.NGroups, NMaster)
            For Grp = 1 To Setup.NGroups
                With OutFrm
                    rtb = .RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(rtb, StringTable.GetString(2832710) & CStr(Grp))
                    .RichTextBox_Notes = rtb
                End With
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(NMaster, SimData(Grp), Samples)
                For r = 1 To NMaster
                    PoolMaster(Grp, r) = Samples(r)
                Next r
            Next Grp
            ReDim RutPoolMaster(Setup.NGroups, NMaster)
            For Grp = 1 To Setup.NGroups
                With OutFrm
                    rtb = .RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(rtb, StringTable.GetString(2832819) & CStr(Grp))
                    .RichTextBox_Notes = rtb
                End With
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(NMaster, SimRUTData(Grp), Samples)
                For r = 1 To NMaster
                    RutPoolMaster(Grp, r) = Samples(r)
                Next r
            Next Grp
        End If
    End Sub

    ''' <summary>
    ''' Result1 and Result2 always sum to 1. The scaled critical points are passed through
    ''' ChiSquareCdf to give Result1.
    ''' </summary>
    Public Sub ComputePowerValues(ByRef Effect As Double, ByRef Scale As Double, ByRef DF As Double, ByRef Alpha As Double, ByRef Result1 As Double, ByRef Result2 As Double, ByRef Prop As PowerTypes.PassProp1Type)
        Dim Q2 As Double
        Dim Q1 As Double
        Dim Upper As Double
        Dim Lower As Double
        Dim Crit As Double
        Dim Ratio As Double
        Dim DF2 As Double
        Dim Prob As Double

        ' Unless Prop.Known is set, one degree of freedom is removed, and the result has a floor
        ' of 1. DF 10 gives 9, and DF 1 gives 1.
        If Prop.Known = 0 Then
            DF2 = DF - 1
        Else
            DF2 = DF
        End If
        If DF2 < 1 Then
            DF2 = 1
        End If
        ' The ratio is squared when VScale is 1, so Effect 2 over Scale 1 gives 4.
        Ratio = Effect / Scale
        If Prop.VScale = 1 Then
            Ratio = Ratio * Ratio
        End If
        ' The chi-square critical points at alpha are scaled by Ratio and put back through the
        ' CDF. With Ratio 1, the upper case gives Result1 = 1 - Alpha and Result2 = Alpha.
        Select Case Prop.AltHypo
            Case PASS_2025.Enums._AltHypo.Upper
                Prob = 1 - Alpha
                Crit = ApproximationMath.ChiSquareInverseCdf(Prob, DF2) * Ratio
                Result1 = ApproximationMath.ChiSquareCdf(Crit, DF2)
                Result2 = 1 - Result1
            Case PASS_2025.Enums._AltHypo.Lower
                ' For the lower case the CDF value goes to Result2, the reverse of the upper case.
                Crit = ApproximationMath.ChiSquareInverseCdf(Alpha, DF2) * Ratio
                Result2 = ApproximationMath.ChiSquareCdf(Crit, DF2)
                Result1 = 1 - Result2
            ' Any other AltHypo is handled as two-sided: Result1 is the probability between the
            ' scaled alpha/2 and 1 - alpha/2 points.
            Case Else
                Prob = Alpha / 2
                Lower = ApproximationMath.ChiSquareInverseCdf(Prob, DF2) * Ratio
                Prob = 1 - Alpha / 2
                Upper = ApproximationMath.ChiSquareInverseCdf(Prob, DF2) * Ratio
                Q1 = ApproximationMath.ChiSquareCdf(Lower, DF2)
                Q2 = ApproximationMath.ChiSquareCdf(Upper, DF2)
                Result1 = Q2 - Q1
                Result2 = 1 - Result1
        End Select
    End Sub

End Module
