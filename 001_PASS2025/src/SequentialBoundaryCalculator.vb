''' <summary>
''' Prepares one look of a two-group sequential power simulation and holds the math that scores and
''' bounds it. ComputeLookStatistics and ComputeLookStatisticsAlt read one column of parms into the
''' shared sim record (sizes, means, alpha, beta, a parameter vector). They then call
''' ComputeAlphaCorrection for a Student t critical value and draw four sample arrays from the
''' distribution specs in seq. ComputeTestStatistic and ComputeVarianceStatistic reduce two sample
''' arrays to one statistic, chosen by a test type code. The four spending routines fill per-look
''' and cumulative alpha or beta arrays in a SequentialParmsType, either from a spending function of
''' Props or from per-look percents. Most methods advance through state-driven dispatch loops, so
''' the order of their steps comes from the state values each step assigns, not from where the steps
''' sit in the text.
''' </summary>
Module SequentialBoundaryCalculator

    ''' <summary>
    ''' Runs in two phases. The setup phase copies column lookIndex of parms into sim: alpha, beta,
    ''' the two means and their difference D0, the two group sizes (by the seq.UseR mode), selected
    ''' entries of sim.X, and Power. The run phase then gets the t critical value, pushes sim into
    ''' all four distribution specs, replaces Mean1 and Mean2 with differences of mixture means, and
    ''' fills samplesA0, samplesB0, samplesA1 and samplesB1 with sampleCount draws each. The
    ''' caller's four sample arrays and sim are the outputs.
    ''' </summary>
    Public Sub ComputeLookStatistics(ByRef samplesA1 As Double(), ByRef samplesB1 As Double(), ByRef samplesA0 As Double(), ByRef samplesB0 As Double(), ByRef resultCode As Integer, ByRef warningCode As Integer, ByRef lookIndex As Integer, ByRef sim As SimulationMath.PASSM1SimType, ByRef parms As Double(,), ByRef seq As PowerTypes.PassTSimSeqType, ByRef panel As PASS_2025.PanelFrm)
        Dim sampleCount As Integer
        Dim useR As Integer
        Dim setupState As Integer
        Dim runState As Integer
        ' resultCode is given a table value here and is not written again anywhere in this method,
        ' so callers see the same code on every path, including the early exit when sampleCount is
        ' not positive.
        resultCode = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' Setup dispatch: each pass XORs setupState with a table value and runs the matching case,
        ' and that case sets the next state. Step order therefore comes from these state numbers,
        ' not from the textual order of the cases. Renumbering a case or editing a table value
        ' reroutes the sequence.
        setupState = setupState Xor ConstantTable2.ConstantHashValue(208)
        Select Case setupState
            Case -182
                ' parms is indexed as (row, look): each row is one input quantity and lookIndex
                ' picks the column, so every value read in this setup phase belongs to the same
                ' look.
                sim.Alpha = parms(ConstantTable2.ConstantHashValue(7), lookIndex)
                GoTo L8
            Case -181
                useR = seq.UseR
                setupState = -1
                GoTo L0
            Case -180
                ' UseR picks how the two group sizes are derived. The codes handled here are 0, 1
                ' and 2. Any other code leaves the sizes as they were and moves the state on
                ' instead of jumping to a sizing label.
                Select Case useR
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                setupState = -31
                GoTo L0
            Case -179
                ' D0 is computed from the Mean1 and Mean2 just read from parms. The run phase
                ' later overwrites both means with mixture-mean differences, so D0 keeps the parms
                ' difference rather than the simulated one.
                sim.D0 = sim.Mean2 - sim.Mean1
                setupState = -7
                GoTo L0
            Case -178
                sim.Mean1 = parms(ConstantTable2.ConstantHashValue(1), lookIndex)
                setupState = SampleSizeCalculator2.SelectConstant(71)
                GoTo L0
            Case -177
                ' warningCode is reset at the start of each look, so a warning raised for an
                ' earlier look does not carry over into this call.
                warningCode = ConstantTable2.ConstantHashValue(0)
                setupState = -3
                GoTo L0
            Case -176
                sim.Beta = parms(ConstantTable2.ConstantHashValue(15), lookIndex)
                setupState = -8
                GoTo L0
            Case -175
                sim.Mean2 = parms(ConstantTable2.ConstantHashValue(2), lookIndex)
                setupState = -2
                GoTo L0
            Case -174
                GoTo L5
        End Select
L1:
        setupState = TrialBoundsThree.GetCaseValue(87)
        GoTo L0
L2:
        ' Mode 0 takes both sizes directly from their parms rows, rounded half away from zero.
        ' Size1 is floored at a table constant, and Size2 gets the same floor after the labels
        ' rejoin.
        sim.Size1 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sim.Size2 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(25), lookIndex))
        GoTo L5
L3:
        sim.Size1 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Mode 1 treats the second row as a ratio to Size1. For example, Size1 = 20 and a ratio of
        ' 1.5 give Round(30) = 30. Abs keeps the result non-negative when the ratio is negative.
        sim.Size2 = System.Math.Abs(NumericHelpers.RoundHalfAway(sim.Size1 * parms(ConstantTable2.ConstantHashValue(25), lookIndex)))
        GoTo L5
L4:
        ' Mode 2 treats the first row as a total. Size1 is the rounded total times the second row,
        ' scaled by a table constant, and Size2 is whatever remains. For example, a total of 100
        ' with Size1 coming to 40 gives Size2 = |100 - 40| = 60. Size2 is taken from the unrounded
        ' total.
        sim.Size1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex)) * parms(ConstantTable2.ConstantHashValue(25), lookIndex) / ConstantTable2.ConstantKeyValue(10)))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sim.Size2 = System.Math.Abs(parms(ConstantTable2.ConstantHashValue(8), lookIndex) - sim.Size1)
L5:
        ' All three sizing modes fall through to this label, so the Size2 floor covers every mode,
        ' including mode 0, which has no floor of its own.
        If sim.Size2 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' A new Double array starts zero-filled, so any sim.X slot that none of the checks below
        ' fills stays zero. The length comes from LenParms of the spec that later supplies MeanA1
        ' and samplesA1, which assumes the other three specs use no higher slot.
        sim.X = New Double(seq.Sim(ConstantTable2.ConstantHashValue(1)).P.LenParms + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' The parameter flags of all four distribution specs are OR-combined. A slot is copied
        ' from parms if any one spec flags it, and skipped only when every spec leaves it zero.
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(1)) = parms(ConstantTable2.ConstantHashValue(1), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(2)) = parms(ConstantTable2.ConstantHashValue(2), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(12)) = parms(ConstantTable2.ConstantHashValue(12), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(7)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(7))) <> ConstantTable2.ConstantHashValue(0) Then
            ' This slot and the one below read a different parms row from the sim.X index they
            ' fill. A change to either row layout must keep that mapping.
            sim.X(ConstantTable2.ConstantHashValue(7)) = parms(ConstantTable2.ConstantHashValue(6), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(15)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(15))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(15)) = parms(ConstantTable2.ConstantHashValue(24), lookIndex)
        End If
        ' Power is stored as a table constant minus Beta, so it always tracks the beta read for
        ' this same look.
        sim.Power = ConstantTable2.ConstantKeyValue(0) - sim.Beta
        GoTo L7
L6:
        ' Run-phase dispatch works like the setup loop, with its own table value and state
        ' numbers. It is reached only after the sizing labels, so Size1 and Size2 are always set
        ' before ComputeAlphaCorrection reads them.
        runState = runState Xor ConstantTable2.ConstantHashValue(52)
        Select Case runState
            Case -182
                ' Mean2 is overwritten with MeanA1 minus MeanB1. Its parms value is lost from here
                ' on, and any later use sees the difference of the mixture means instead.
                sim.MeanB1 = DistributionSampling.ComputeMixtureMean(seq.Sim2(ConstantTable2.ConstantHashValue(1)))
                sim.Mean2 = sim.MeanA1 - sim.MeanB1
                runState = -29
                GoTo L6
            Case -181
                ' Each of the four specs gets sim through PushParamsToComps. This runs after sim.X
                ' is built in setup, so every push sees the parameter vector for this look.
                SimulationStats.PushParamsToComps(sim, seq.Sim2(ConstantTable2.ConstantHashValue(1)))
                SimulationStats.PushParamsToComps(sim, seq.Sim(ConstantTable2.ConstantHashValue(0)))
                runState = -1
                GoTo L6
            Case -180
                WindowHelpers.HighlightSelectionRed()
                ' samplesB0 is drawn from the spec that also supplies MeanB0. The array is passed
                ' straight through from this method's ByRef parameter, so the caller receives the
                ' draws.
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim2(ConstantTable2.ConstantHashValue(0)), samplesB0)
                runState = -5
                GoTo L6
            Case -179
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim(ConstantTable2.ConstantHashValue(1)), samplesA1)
                ' The notes box gets a string-table message between sample draws. The text comes
                ' from StringTable and is not built here.
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3338674))
                runState = -31
                GoTo L6
            Case -178
                ' Mean1 becomes MeanA0 minus MeanB0, mirroring Mean2 above. Both means must be
                ' computed by earlier steps before this one runs.
                sim.Mean1 = sim.MeanA0 - sim.MeanB0
                ' One count, taken from NMaster of the spec behind A1, sizes all four sample
                ' draws. The four arrays therefore always get the same number of values.
                sampleCount = seq.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
                runState = SampleSizeCalculator2.SelectConstant(71)
                GoTo L6
            Case -177
                ' A count of zero or less exits at once. No samples are generated and the four
                ' caller arrays are left unchanged, while the sim fields already set in setup keep
                ' their new values.
                If sampleCount <= ConstantTable2.ConstantHashValue(0) Then
                    GoTo L11
                End If
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3338741))
                runState = -2
                GoTo L6
            Case -176
                ' Old2 and, in another step, Old1 are reset to the same table constant for each
                ' look, so values left from an earlier look do not leak into this one.
                sim.Old2 = ConstantTable2.ConstantKeyValue(9)
                SimulationStats.PushParamsToComps(sim, seq.Sim2(ConstantTable2.ConstantHashValue(0)))
                runState = -26
                GoTo L6
            Case -175
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3338695))
                WindowHelpers.HighlightSelectionRed()
                runState = -32
                GoTo L6
            Case -174
                SimulationStats.PushParamsToComps(sim, seq.Sim(ConstantTable2.ConstantHashValue(1)))
                sim.MeanA0 = DistributionSampling.ComputeMixtureMean(seq.Sim(ConstantTable2.ConstantHashValue(0)))
                runState = -7
                GoTo L6
            Case -173
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim(ConstantTable2.ConstantHashValue(0)), samplesA0)
                runState = -4
                GoTo L6
            Case -172
                sim.MeanB0 = DistributionSampling.ComputeMixtureMean(seq.Sim2(ConstantTable2.ConstantHashValue(0)))
                sim.MeanA1 = DistributionSampling.ComputeMixtureMean(seq.Sim(ConstantTable2.ConstantHashValue(1)))
                runState = -25
                GoTo L6
            Case -171
                ' ComputeAlphaCorrection takes its degrees of freedom from Size1 + Size2 and its
                ' level from sim.Alpha, both set in setup. It stores the critical value in
                ' sim.XaValue.
                ComputeAlphaCorrection(sim, seq)
                sim.Old1 = ConstantTable2.ConstantKeyValue(9)
                runState = -3
                GoTo L6
            Case -170
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3338806))
                WindowHelpers.HighlightSelectionRed()
                GoTo L9
            Case -169
                GoTo L10
        End Select
L7:
        runState = SampleSizeCalculator2.SelectConstant(84)
        GoTo L6
L8:
        setupState = -29
        GoTo L0
L9:
        runState = -6
        GoTo L6
L10:
        ' samplesB1 is drawn last, after every other step. Reaching this label means sampleCount
        ' passed the positive check.
        DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim2(ConstantTable2.ConstantHashValue(1)), samplesB1)
L11:
    End Sub

    ''' <summary>
    ''' Follows the same two-phase path as ComputeLookStatistics: the same sizing modes, means,
    ''' alpha correction, pushes to the four specs, and four sample draws of size NMaster. The
    ''' differences are that it copies only three flagged parameter slots into sim.X and writes
    ''' different string-table messages to the notes box. It also uses its own dispatch constants,
    ''' so its state numbers cannot be copied into the other method.
    ''' </summary>
    Public Sub ComputeLookStatisticsAlt(ByRef samplesA1 As Double(), ByRef samplesB1 As Double(), ByRef samplesA0 As Double(), ByRef samplesB0 As Double(), ByRef resultCode As Integer, ByRef warningCode As Integer, ByRef lookIndex As Integer, ByRef sim As SimulationMath.PASSM1SimType, ByRef parms As Double(,), ByRef seq As PowerTypes.PassTSimSeqType, ByRef panel As PASS_2025.PanelFrm)
        Dim sampleCount As Integer
        Dim useR As Integer
        Dim setupState As Integer
        Dim runState As Integer
        resultCode = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' The setup dispatch uses a different table value and state numbers than
        ' ComputeLookStatistics. The two loops must be edited independently.
        setupState = setupState Xor ConstantTable2.ConstantHashValue(52)
        Select Case setupState
            Case -180
                sim.Alpha = parms(ConstantTable2.ConstantHashValue(7), lookIndex)
                GoTo L8
            Case -179
                sim.Beta = parms(ConstantTable2.ConstantHashValue(15), lookIndex)
                setupState = -4
                GoTo L0
            Case -178
                sim.Mean2 = parms(ConstantTable2.ConstantHashValue(2), lookIndex)
                setupState = -3
                GoTo L0
            Case -177
                sim.Mean1 = parms(ConstantTable2.ConstantHashValue(1), lookIndex)
                setupState = -29
                GoTo L0
            Case -176
                ' As in the other method, D0 uses the parms means, before the run phase replaces
                ' Mean1 and Mean2 with mixture-mean differences.
                sim.D0 = sim.Mean2 - sim.Mean1
                setupState = -31
                GoTo L0
            Case -175
                useR = seq.UseR
                setupState = -1
                GoTo L0
            Case -174
                Select Case useR
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                setupState = -7
                GoTo L0
            Case -173
                warningCode = ConstantTable2.ConstantHashValue(0)
                setupState = -30
                GoTo L0
            Case -172
                GoTo L5
        End Select
L1:
        setupState = SampleSizeCalculator2.SelectConstant(70)
        GoTo L0
L2:
        sim.Size1 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sim.Size2 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(25), lookIndex))
        GoTo L5
L3:
        sim.Size1 = NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sim.Size2 = System.Math.Abs(NumericHelpers.RoundHalfAway(sim.Size1 * parms(ConstantTable2.ConstantHashValue(25), lookIndex)))
        GoTo L5
L4:
        sim.Size1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(parms(ConstantTable2.ConstantHashValue(8), lookIndex)) * parms(ConstantTable2.ConstantHashValue(25), lookIndex) / ConstantTable2.ConstantKeyValue(10)))
        If sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sim.Size2 = System.Math.Abs(parms(ConstantTable2.ConstantHashValue(8), lookIndex) - sim.Size1)
L5:
        If sim.Size2 < ConstantTable2.ConstantKeyValue(0) Then
            sim.Size2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' sim.X is zero-filled and sized from LenParms. Only the three slots checked below are
        ' copied, so slots that ComputeLookStatistics fills stay zero here.
        sim.X = New Double(seq.Sim(ConstantTable2.ConstantHashValue(1)).P.LenParms + ConstantTable2.ConstantHashValue(1) - 1) {}
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(1)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(1)) = parms(ConstantTable2.ConstantHashValue(1), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(2)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(2)) = parms(ConstantTable2.ConstantHashValue(2), lookIndex)
        End If
        If (seq.Sim(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim2(ConstantTable2.ConstantHashValue(0)).P.P(ConstantTable2.ConstantHashValue(12)) Or seq.Sim2(ConstantTable2.ConstantHashValue(1)).P.P(ConstantTable2.ConstantHashValue(12))) <> ConstantTable2.ConstantHashValue(0) Then
            sim.X(ConstantTable2.ConstantHashValue(12)) = parms(ConstantTable2.ConstantHashValue(12), lookIndex)
        End If
        ' Power is a table constant minus Beta, as in ComputeLookStatistics.
        sim.Power = ConstantTable2.ConstantKeyValue(0) - sim.Beta
        GoTo L7
L6:
        ' Run-phase dispatch with its own table value. It is reached only after the sizes are set,
        ' so ComputeAlphaCorrection sees final Size1 and Size2.
        runState = runState Xor ConstantTable2.ConstantHashValue(678)
        Select Case runState
            Case -176
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3329396))
                WindowHelpers.HighlightSelectionRed()
                runState = -20
                GoTo L6
            Case -175
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3329379))
                WindowHelpers.HighlightSelectionRed()
                runState = Support.ValueSource.SeedKey(89)
                GoTo L6
            Case -174
                sim.Old2 = ConstantTable2.ConstantKeyValue(9)
                SimulationStats.PushParamsToComps(sim, seq.Sim2(ConstantTable2.ConstantHashValue(0)))
                runState = -23
                GoTo L6
            Case -173
                sim.Mean1 = sim.MeanA0 - sim.MeanB0
                ' NMaster of the spec behind A1 sizes all four draws, so every sample array gets
                ' the same count.
                sampleCount = seq.Sim(ConstantTable2.ConstantHashValue(1)).NMaster
                runState = -17
                GoTo L6
            Case -172
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim2(ConstantTable2.ConstantHashValue(0)), samplesB0)
                runState = -28
                GoTo L6
            Case -171
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim(ConstantTable2.ConstantHashValue(0)), samplesA0)
                runState = -27
                GoTo L6
            Case -170
                sim.MeanB1 = DistributionSampling.ComputeMixtureMean(seq.Sim2(ConstantTable2.ConstantHashValue(1)))
                sim.Mean2 = sim.MeanA1 - sim.MeanB1
                runState = -26
                GoTo L6
            Case -169
                sim.MeanB0 = DistributionSampling.ComputeMixtureMean(seq.Sim2(ConstantTable2.ConstantHashValue(0)))
                sim.MeanA1 = DistributionSampling.ComputeMixtureMean(seq.Sim(ConstantTable2.ConstantHashValue(1)))
                runState = -29
                GoTo L6
            Case -168
                SimulationStats.PushParamsToComps(sim, seq.Sim(ConstantTable2.ConstantHashValue(1)))
                sim.MeanA0 = DistributionSampling.ComputeMixtureMean(seq.Sim(ConstantTable2.ConstantHashValue(0)))
                runState = -30
                GoTo L6
            Case -167
                DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim(ConstantTable2.ConstantHashValue(1)), samplesA1)
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3329362))
                runState = -31
                GoTo L6
            Case -166
                ' A count of zero or less ends the method without drawing samples, leaving the
                ' caller's arrays untouched.
                If sampleCount <= ConstantTable2.ConstantHashValue(0) Then
                    GoTo L11
                End If
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3329350))
                runState = -32
                GoTo L6
            Case -165
                ComputeAlphaCorrection(sim, seq)
                sim.Old1 = ConstantTable2.ConstantKeyValue(9)
                runState = -25
                GoTo L6
            Case -164
                SimulationStats.PushParamsToComps(sim, seq.Sim2(ConstantTable2.ConstantHashValue(1)))
                SimulationStats.PushParamsToComps(sim, seq.Sim(ConstantTable2.ConstantHashValue(0)))
                GoTo L9
            Case -163
                GoTo L10
        End Select
L7:
        runState = Support.ValueSource.SeedKey(76)
        GoTo L6
L8:
        setupState = -32
        GoTo L0
L9:
        runState = -19
        GoTo L6
L10:
        ' The final draw fills samplesB1. It is reached only on the path where sampleCount is
        ' positive.
        DistributionSampling.GenerateBoundedSamples(sampleCount, seq.Sim2(ConstantTable2.ConstantHashValue(1)), samplesB1)
L11:
    End Sub

    ''' <summary>
    ''' Sets sim.Alpha1 from sim.Alpha according to seq.AltHypo. It then gets a critical value from
    ''' ApproximationMath.StudentTQuantile for that level and the degrees of freedom, and stores it
    ''' in sim.XaValue.
    ''' </summary>
    Public Sub ComputeAlphaCorrection(ByRef sim As SimulationMath.PASSM1SimType, ByRef seq As PowerTypes.PassTSimSeqType)
        Dim hypothesis As Integer
        Dim altHypo As Integer
        ' Degrees of freedom are fixed at entry from Size1 + Size2 less a table constant. Callers
        ' must set both sizes first, and later changes to them during this call have no effect.
        Dim degreesOfFreedom As Double = sim.Size1 + sim.Size2 - ConstantTable2.ConstantKeyValue(8)
        Dim criticalValue As Double
        Dim branch As Integer
        Dim dispatchState As Integer
        Dim resultState As Integer
        GoTo L3
L0:
        ' Two dispatch levels: branch picks the label to run, and dispatchState decides whether to
        ' reroute, dispatch on branch, or start over. Each label leaves a new branch value XORed
        ' on the next pass.
        branch = branch Xor ConstantTable2.ConstantHashValue(52)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(52)
        Select Case dispatchState
            Case -181
                GoTo L3
            Case -180
                Select Case branch
                    Case 175
                        GoTo L4
                    Case 176
                        GoTo L5
                    Case 177
                        GoTo L6
                    Case 178
                        GoTo L7
                    Case 179
                        GoTo L8
                End Select
                dispatchState = -26
                GoTo L1
            Case -179
                GoTo L0
        End Select
L2:
        dispatchState = TrialBoundsThree.GetCaseValue(103)
        GoTo L1
L3:
        branch = ConstantTable2.ConstantHashValue(30)
        dispatchState = -32
        GoTo L1
L4:
        ' An AltHypo equal to the first code keeps Alpha1 = Alpha and skips straight to the
        ' quantile.
        If hypothesis = ConstantTable2.ConstantHashValue(1) Then
            GoTo L9
        End If
        branch = 29
        GoTo L0
L5:
        ' Any AltHypo other than the second code, including values outside the usual range,
        ' divides Alpha by a table constant. The remaining path sets Alpha1 to a table constant
        ' minus Alpha.
        If hypothesis <> ConstantTable2.ConstantHashValue(2) Then
            GoTo L10
        End If
        branch = ConstantTable2.ConstantHashValue(9)
        GoTo L0
L6:
        hypothesis = seq.AltHypo
        branch = 2
        GoTo L0
L7:
        sim.Alpha1 = ConstantTable2.ConstantKeyValue(0) - sim.Alpha
        branch = 30
        GoTo L0
L8:
        GoTo L11
L9:
        sim.Alpha1 = sim.Alpha
        GoTo L11
L10:
        sim.Alpha1 = sim.Alpha / ConstantTable2.ConstantKeyValue(8)
L11:
        ' The quantile is taken at Alpha1 with the degrees of freedom fixed at entry. The same
        ' value feeds both possible stores below.
        criticalValue = ApproximationMath.StudentTQuantile(sim.Alpha1, degreesOfFreedom)
        GoTo L13
L12:
        resultState = resultState Xor ConstantTable2.ConstantHashValue(62)
        Select Case resultState
            Case 176
                sim.XaValue = criticalValue
                resultState = 1
                GoTo L12
            Case 177
                ' AltHypo is read again here. When AltHypo less the first code falls outside zero
                ' through that code, the absolute critical value is stored. Codes inside that
                ' range keep the signed value stored in the step above.
                If altHypo - ConstantTable2.ConstantHashValue(1) < 0 Or altHypo - ConstantTable2.ConstantHashValue(1) > ConstantTable2.ConstantHashValue(1) Then
                    GoTo L14
                End If
                resultState = 2
                GoTo L12
            Case 178
                altHypo = seq.AltHypo
                resultState = ConstantTable2.ConstantHashValue(12)
                GoTo L12
            Case 179
                Return
        End Select
L13:
        resultState = ConstantTable2.ConstantHashValue(0)
        GoTo L12
L14:
        sim.XaValue = System.Math.Abs(criticalValue)
    End Sub

    ''' <summary>
    ''' Returns one statistic comparing sample1 and sample2 shifted by diff, with its form chosen by
    ''' testType. Codes 0, 1, 3 and 4 compute both means and sums of squared deviations here. Code 2
    ''' delegates to PowerTestCalculator.ComputeStatisticByType with testOption. Only code 1 writes
    ''' degreesOfFreedom, and any other code leaves the caller's value as passed. Codes outside 0 to
    ''' 4 return at once with statistic unchanged.
    ''' </summary>
    Public Sub ComputeTestStatistic(ByRef testType As Integer, ByRef n1 As Integer, ByRef n2 As Integer, ByRef diff As Double, ByRef sample1 As Double(), ByRef sample2 As Double(), ByRef testOption As Integer, ByRef statistic As Double, ByRef degreesOfFreedom As Double)
        Dim standardError As Double
        Dim deviation, mean1, sumSq1, sum1, sum2, sumSq2, mean2 As Double
        Dim index As Integer
        Dim size1 As Double = n1
        Dim size2 As Double = n2
        Dim welchState As Integer
        Dim pooledState As Integer
        Select Case testType
            Case 0
                ' Too few total observations, or either group below the start-index constant,
                ' returns a table marker value instead of a statistic. The sums are never computed
                ' on that path.
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                ' The samples are read from index ConstantHashValue(1) through n1, so each array
                ' must hold index n1. The mean is found first, and a second pass sums the squared
                ' deviations from it rather than using a running sum of squares.
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                ' The combined sum of squared deviations is divided by the total size less a table
                ' constant, scaled by the sum of reciprocal sizes, and square-rooted after Abs.
                ' This gives one pooled standard error for both groups.
                standardError = (sumSq1 + sumSq2) / (size1 + size2 - ConstantTable2.ConstantKeyValue(8))
                standardError *= ConstantTable2.ConstantKeyValue(0) / size1 + ConstantTable2.ConstantKeyValue(0) / size2
                standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                ' The statistic is formed only when the standard error exceeds a table constant.
                ' Otherwise the same marker as the size guard is returned, so a division by a zero
                ' or tiny error never happens.
                If standardError > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = mean1 - mean2 - diff
                    statistic = statistic / standardError
                    Return
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case 1
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                ' The unequal-variance path begins here. sum1 is reused to hold group one's sum of
                ' squares over its size less a table constant, and the dispatch steps below reuse
                ' sum2, sumSq1 and sumSq2 the same way.
                sum1 = sumSq1 / (size1 - ConstantTable2.ConstantKeyValue(0))
                GoTo L1
L0:
                ' In this loop sumSq1 and sumSq2 become each variance divided by its size, and the
                ' standard error is the square root of their sum. The steps run in the order their
                ' state values chain them. The degrees-of-freedom numerator must be written before
                ' the step that divides it.
                welchState = welchState Xor ConstantTable2.ConstantHashValue(271)
                Select Case welchState
                    Case -184
                        sum2 = sumSq2 / (size2 - ConstantTable2.ConstantKeyValue(0))
                        welchState = -29
                        GoTo L0
                    Case -183
                        statistic = mean1 - mean2 - diff
                        welchState = -27
                        GoTo L0
                    Case -182
                        statistic = statistic / standardError
                        welchState = -2
                        GoTo L0
                    Case -181
                        sumSq2 = sum2 / size2
                        welchState = Support.ValueSource.SeedKey(80)
                        GoTo L0
                    Case -180
                        sumSq1 = sum1 / size1
                        welchState = -28
                        GoTo L0
                    Case -179
                        ' This completes the Satterthwaite-style degrees of freedom. The numerator
                        ' from the earlier step is divided by the sum of each squared
                        ' variance-over-size term over that group's size less a table constant. It
                        ' is the only place this method writes degreesOfFreedom.
                        degreesOfFreedom = degreesOfFreedom / (sumSq1 * sumSq1 / (size1 - ConstantTable2.ConstantKeyValue(0)) + sumSq2 * sumSq2 / (size2 - ConstantTable2.ConstantKeyValue(0)))
                        welchState = -31
                        GoTo L0
                    Case -178
                        If Not (standardError > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L2
                        End If
                        welchState = -26
                        GoTo L0
                    Case -177
                        degreesOfFreedom = (sumSq1 + sumSq2) ^ ConstantTable2.ConstantKeyValue(8)
                        welchState = -30
                        GoTo L0
                    Case -176
                        ' This square root has no Abs. The terms before it are ratios of sums of
                        ' squares, which stay non-negative when both sizes exceed the constant
                        ' subtracted from them.
                        standardError = System.Math.Sqrt(sumSq1 + sumSq2)
                        welchState = -32
                        GoTo L0
                    Case -175
                        Return
                End Select
L1:
                welchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                GoTo L0
L2:
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case 2
                ' Code 2 hands off completely. The sums are not computed here and degreesOfFreedom
                ' is not passed, so it keeps the caller's value.
                PowerTestCalculator.ComputeStatisticByType(n1, n2, diff, sample1, sample2, testOption, statistic)
                Return
            Case 3
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                ' Code 3 starts from the same pooled variance as code 0. Its later steps run
                ' through its own dispatch loop with a separate table value.
                standardError = (sumSq1 + sumSq2) / (size1 + size2 - ConstantTable2.ConstantKeyValue(8))
                GoTo L4
L3:
                pooledState = pooledState Xor ConstantTable2.ConstantHashValue(61)
                Select Case pooledState
                    Case 171
                        statistic = mean1 - mean2 - diff
                        pooledState = 30
                        GoTo L3
                    Case 172
                        standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                        pooledState = ConstantTable2.ConstantHashValue(9)
                        GoTo L3
                    Case 173
                        standardError = ConstantTable2.ConstantKeyValue(0) * (ConstantTable2.ConstantKeyValue(0) / size1 + ConstantTable2.ConstantKeyValue(0) / size2)
                        pooledState = 29
                        GoTo L3
                    Case 174
                        If Not (standardError > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L5
                        End If
                        pooledState = 26
                        GoTo L3
                    Case 175
                        statistic = statistic / standardError
                        pooledState = 1
                        GoTo L3
                    Case 176
                        Return
                End Select
L4:
                pooledState = ConstantTable2.ConstantHashValue(30)
                GoTo L3
L5:
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            ' Code 4 repeats the size guard and two-pass sums of code 0 before its own
            ' standard-error steps. Its failure path returns the same marker.
            Case 4
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                standardError = (sumSq1 + sumSq2) / (size1 + size2 - ConstantTable2.ConstantKeyValue(8))
                standardError = ConstantTable2.ConstantKeyValue(0) * (ConstantTable2.ConstantKeyValue(0) / size1 + ConstantTable2.ConstantKeyValue(0) / size2)
                standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                If standardError > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = mean1 - mean2 - diff
                    statistic = statistic / standardError
                    Return
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            ' Unknown codes return without touching statistic or degreesOfFreedom. The caller
            ' keeps whatever values it passed in.
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Matches ComputeTestStatistic for test codes 0 to 3: the same guards, two-pass sums, pooled
    ''' and unequal-variance paths, and delegation for code 2. The only difference is code 4, which
    ''' builds its standard error from the supplied sd1 and sd2 instead of the sample spread. sd1
    ''' and sd2 are ignored by every other code.
    ''' </summary>
    Public Sub ComputeVarianceStatistic(ByRef testType As Integer, ByRef n1 As Integer, ByRef n2 As Integer, ByRef sd1 As Double, ByRef sd2 As Double, ByRef diff As Double, ByRef sample1 As Double(), ByRef sample2 As Double(), ByRef testOption As Integer, ByRef statistic As Double, ByRef degreesOfFreedom As Double)
        Dim standardError As Double
        Dim deviation, mean1, sumSq1, sum1, sum2, sumSq2, mean2 As Double
        Dim index As Integer
        Dim size1 As Double = n1
        Dim size2 As Double = n2
        Dim welchState As Integer
        Dim pooledState As Integer
        Select Case testType
            Case 0
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                standardError = (sumSq1 + sumSq2) / (size1 + size2 - ConstantTable2.ConstantKeyValue(8))
                standardError *= ConstantTable2.ConstantKeyValue(0) / size1 + ConstantTable2.ConstantKeyValue(0) / size2
                standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                If standardError > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = mean1 - mean2 - diff
                    statistic = statistic / standardError
                    Return
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case 1
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                sum1 = sumSq1 / (size1 - ConstantTable2.ConstantKeyValue(0))
                GoTo L1
L0:
                ' This unequal-variance dispatch uses a different table value and state numbers
                ' than ComputeTestStatistic, though its formulas match line for line.
                welchState = welchState Xor ConstantTable2.ConstantHashValue(681)
                Select Case welchState
                    Case -182
                        statistic = mean1 - mean2 - diff
                        welchState = -8
                        GoTo L0
                    Case -181
                        sumSq1 = sum1 / size1
                        welchState = -26
                        GoTo L0
                    Case -180
                        degreesOfFreedom = (sumSq1 + sumSq2) ^ ConstantTable2.ConstantKeyValue(8)
                        welchState = -5
                        GoTo L0
                    Case -179
                        degreesOfFreedom = degreesOfFreedom / (sumSq1 * sumSq1 / (size1 - ConstantTable2.ConstantKeyValue(0)) + sumSq2 * sumSq2 / (size2 - ConstantTable2.ConstantKeyValue(0)))
                        welchState = -28
                        GoTo L0
                    Case -178
                        statistic = statistic / standardError
                        welchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                        GoTo L0
                    Case -177
                        standardError = System.Math.Sqrt(sumSq1 + sumSq2)
                        welchState = -6
                        GoTo L0
                    Case -176
                        sumSq2 = sum2 / size2
                        welchState = -7
                        GoTo L0
                    Case -175
                        sum2 = sumSq2 / (size2 - ConstantTable2.ConstantKeyValue(0))
                        welchState = -3
                        GoTo L0
                    Case -174
                        If Not (standardError > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L2
                        End If
                        welchState = -4
                        GoTo L0
                    Case -173
                        Return
                End Select
L1:
                welchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                GoTo L0
L2:
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case 2
                PowerTestCalculator.ComputeStatisticByType(n1, n2, diff, sample1, sample2, testOption, statistic)
                Return
            Case 3
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                sum1 = ConstantTable2.ConstantKeyValue(5)
                sumSq1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample1(index) - mean1
                    sumSq1 += deviation * deviation
                Next
                sum2 = ConstantTable2.ConstantKeyValue(5)
                sumSq2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    deviation = sample2(index) - mean2
                    sumSq2 += deviation * deviation
                Next
                standardError = (sumSq1 + sumSq2) / (size1 + size2 - ConstantTable2.ConstantKeyValue(8))
                GoTo L4
L3:
                ' This pooled dispatch has its own table value and case numbers. They must stay
                ' consistent with the starting state set at the label below.
                pooledState = pooledState Xor ConstantTable2.ConstantHashValue(208)
                Select Case pooledState
                    Case 178
                        If Not (standardError > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L5
                        End If
                        pooledState = 7
                        GoTo L3
                    Case 179
                        standardError = ConstantTable2.ConstantKeyValue(0) * (ConstantTable2.ConstantKeyValue(0) / size1 + ConstantTable2.ConstantKeyValue(0) / size2)
                        pooledState = 6
                        GoTo L3
                    Case 180
                        statistic = mean1 - mean2 - diff
                        pooledState = 5
                        GoTo L3
                    Case 181
                        standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                        pooledState = 1
                        GoTo L3
                    Case 182
                        statistic = statistic / standardError
                        pooledState = ConstantTable2.ConstantHashValue(7)
                        GoTo L3
                    Case 183
                        Return
                End Select
L4:
                pooledState = ConstantTable2.ConstantHashValue(0)
                GoTo L3
L5:
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case 4
                ' Code 4 keeps the same minimum-size guard and marker return as the other codes.
                If n1 + n2 < ConstantTable2.ConstantHashValue(12) Or n1 < ConstantTable2.ConstantHashValue(1) Or n2 < ConstantTable2.ConstantHashValue(1) Then
                    statistic = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                ' Only the means are needed from the samples here, because the spread comes from
                ' sd1 and sd2. No squared deviations are summed.
                sum1 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n1 Step ConstantTable2.ConstantHashValue(1)
                    sum1 += sample1(index)
                Next
                mean1 = sum1 / size1
                sum2 = ConstantTable2.ConstantKeyValue(5)
                For index = ConstantTable2.ConstantHashValue(1) To n2 Step ConstantTable2.ConstantHashValue(1)
                    sum2 += sample2(index)
                Next
                mean2 = sum2 / size2
                ' Known-spread standard error: sd1 = 2, n1 = 4, sd2 = 3 and n2 = 9 give 4/4 + 9/9
                ' = 2, so the error is about 1.414. Means of 5 and 3 with diff 0 then give a
                ' statistic of about 1.414.
                standardError = sd1 * sd1 / n1 + sd2 * sd2 / n2
                standardError = System.Math.Sqrt(System.Math.Abs(standardError))
                If standardError > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = mean1 - mean2 - diff
                    statistic = statistic / standardError
                    Return
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)
                Return
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Builds the cumulative alpha spent by each look from a spending function of Props, then
    ''' differences it into per-look increments in Alphab. Both arrays are newly allocated, so
    ''' earlier contents are discarded. The spending total is alpha divided by alphaDivisor. Props
    ''' must hold an entry for every look up to NumLooks.
    ''' </summary>
    Public Sub ComputeAlphaSpending(ByRef alpha As Double, ByRef alphaDivisor As Double, ByRef parms As PowerTypes.SequentialParmsType)
        Dim look As Integer
        Dim expBase As Double
        Dim lastLook As Integer
        ' alphaShare is computed once at entry, so changing alpha or alphaDivisor during the call
        ' has no effect. A zero divisor gives an infinite or NaN share that flows into every look.
        Dim alphaShare As Double = alpha / alphaDivisor
        Dim stepState As Integer
        Dim branch As Integer
        Dim dispatchState As Integer
        GoTo L6
L0:
        ' Three dispatch variables drive this method: stepState picks the work step, branch picks
        ' the label, and dispatchState routes between them. Each is XORed with its own table value
        ' on every pass.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(678)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(637)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(61)
        Select Case dispatchState
            Case -176
                GoTo L4
            Case -175
                Select Case branch
                    Case -182
                        GoTo L5
                    Case -181
                        GoTo L6
                    Case -180
                        GoTo L7
                End Select
                dispatchState = -31
                GoTo L2
            Case -174
                GoTo L1
        End Select
L3:
        dispatchState = SampleSizeCalculator2.SelectConstant(81)
        GoTo L2
L4:
        branch = SampleSizeCalculator2.SelectConstant(82)
        dispatchState = -29
        GoTo L2
L5:
        Select Case stepState
            Case -184
                look = ConstantTable2.ConstantHashValue(1)
                stepState = -8
                GoTo L0
            Case -183
                ' expBase is used as a base by function codes 0 and 2. It is computed before the
                ' spending loop runs.
                expBase = System.Math.Exp(ConstantTable2.ConstantKeyValue(0))
                stepState = SampleSizeCalculator2.SelectConstant(70)
                GoTo L0
            Case -182
                lastLook = parms.NumLooks
                stepState = -3
                GoTo L0
            Case -181
                parms.AlphabCum = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
                stepState = -7
                GoTo L0
            Case -180
                parms.Alphab = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
                stepState = -1
                GoTo L0
            Case -179
                ' Looks run from the start-index constant up to NumLooks. A spending function code
                ' outside 0 to 6 leaves AlphabCum at its zero default for that look.
                Do While look <= lastLook
                    Select Case parms.AlphaSpendingFunc
                        Case 0
                            ' Code 0 with AlphaC equal to the table constant falls back to the
                            ' linear form. This avoids the exponential form, whose denominator
                            ' would vanish there.
                            If parms.AlphaC = ConstantTable2.ConstantKeyValue(5) Then
                                parms.AlphabCum(look) = alphaShare * parms.Props(look)
                            Else
                                ' Exponential-family form: the cumulative share grows as one minus
                                ' expBase to the power of minus AlphaC times Props, normalised by
                                ' the same term at a Props value of one. Positive and negative
                                ' AlphaC bend the curve in opposite directions.
                                parms.AlphabCum(look) = alphaShare * (ConstantTable2.ConstantKeyValue(0) - expBase ^ (-parms.AlphaC * parms.Props(look))) / (ConstantTable2.ConstantKeyValue(0) - expBase ^ (-parms.AlphaC))
                            End If
                        Case 1
                            ' A normal-quantile form. The quantile at the upper alphaShare tail
                            ' point is divided by the square root of Props and mapped back through
                            ' the normal CDF. Small Props values therefore spend very little
                            ' alpha.
                            parms.AlphabCum(look) = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - alphaShare / ConstantTable2.ConstantKeyValue(8)) / System.Math.Sqrt(parms.Props(look))))
                        Case 2
                            ' A logarithmic form: alphaShare times the log of a constant plus
                            ' (expBase minus that constant) times Props.
                            parms.AlphabCum(look) = alphaShare * System.Math.Log(ConstantTable2.ConstantKeyValue(0) + (expBase - ConstantTable2.ConstantKeyValue(0)) * parms.Props(look))
                        Case 3
                            ' Codes 3 to 6 are power forms of Props: linear, two fixed exponents
                            ' from the table, and the user exponent AlphaC.
                            parms.AlphabCum(look) = alphaShare * parms.Props(look)
                        Case 4
                            parms.AlphabCum(look) = alphaShare * parms.Props(look) ^ ConstantTable2.ConstantKeyValue(33)
                        Case 5
                            parms.AlphabCum(look) = alphaShare * parms.Props(look) ^ ConstantTable2.ConstantKeyValue(8)
                        Case 6
                            parms.AlphabCum(look) = alphaShare * parms.Props(look) ^ parms.AlphaC
                    End Select
                    ' The first look's increment is its cumulative value. Each later look spends
                    ' the difference from the previous look; for example, cumulative values 0.01
                    ' then 0.025 give an increment of 0.015.
                    If look = ConstantTable2.ConstantHashValue(1) Then
                        parms.Alphab(look) = parms.AlphabCum(ConstantTable2.ConstantHashValue(1))
                    Else
                        parms.Alphab(look) = parms.AlphabCum(look) - parms.AlphabCum(look - ConstantTable2.ConstantHashValue(1))
                    End If
                    ' An increment outside the two table bounds is clamped to them by taking the
                    ' min against one and then the max against the other. This covers a negative
                    ' difference from a non-increasing cumulative value, as well as overshoot.
                    If parms.Alphab(look) < ConstantTable2.ConstantKeyValue(5) Or parms.Alphab(look) > ConstantTable2.ConstantKeyValue(0) Then
                        parms.Alphab(look) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), parms.Alphab(look))
                        parms.Alphab(look) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), parms.Alphab(look))
                    End If
                    look += ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                branch = -13
                GoTo L1
        End Select
L6:
        stepState = TrialBoundsThree.GetCaseValue(87)
        branch = -12
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' The beta counterpart of ComputeAlphaSpending. It fills BetaaCum and Betaa from the same
    ''' seven spending forms, with BetaSpendingFunc and BetaC in place of the alpha settings. The
    ''' first NumFutSkipped looks get a marker value instead of any spending, and beta is used whole
    ''' rather than divided.
    ''' </summary>
    Public Sub ComputeBetaSpending(ByRef beta As Double, ByRef parms As PowerTypes.SequentialParmsType)
        Dim look As Integer
        Dim expBase As Double
        Dim lastSkipped As Integer
        ' skippedLooks is read once at entry. It sets both the range that gets the marker and the
        ' first look that spends beta.
        Dim skippedLooks As Integer = parms.NumFutSkipped
        Dim stepState As Integer
        Dim branch As Integer
        Dim dispatchState As Integer
        GoTo L6
L0:
        ' The dispatch here uses one table value for all three XOR steps and positive state
        ' numbers, unlike the alpha version.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(218)
        GoTo L4
L1:
        branch = branch Xor ConstantTable2.ConstantHashValue(218)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(218)
        Select Case dispatchState
            Case 179
                GoTo L4
            Case 180
                Select Case branch
                    Case 181
                        GoTo L5
                    Case 182
                        GoTo L6
                    Case 183
                        GoTo L7
                End Select
                dispatchState = 25
                GoTo L2
            Case 181
                GoTo L1
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(107)
        GoTo L2
L4:
        branch = ConstantTable2.ConstantHashValue(9)
        dispatchState = 31
        GoTo L2
L5:
        Select Case stepState
            Case 184
                lastSkipped = skippedLooks
                stepState = 17
                GoTo L0
            Case 185
                parms.Betaa = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
                stepState = 18
                GoTo L0
            Case 186
                parms.BetaaCum = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
                stepState = ConstantTable2.ConstantHashValue(121)
                GoTo L0
            Case 187
                look = ConstantTable2.ConstantHashValue(1)
                stepState = 23
                GoTo L0
            Case 188
                expBase = System.Math.Exp(ConstantTable2.ConstantKeyValue(0))
                stepState = 16
                GoTo L0
            Case 189
                ' Skipped looks get the same table marker in both arrays, so callers can tell them
                ' apart from looks that spend nothing.
                Do While look <= lastSkipped
                    parms.Betaa(look) = ConstantTable2.ConstantKeyValue(9)
                    parms.BetaaCum(look) = ConstantTable2.ConstantKeyValue(9)
                    look += ConstantTable2.ConstantHashValue(1)
                Loop
                ' Spending starts right after the skipped looks. If NumFutSkipped is NumLooks or
                ' more, this loop body never runs and only markers are stored.
                For look = skippedLooks + ConstantTable2.ConstantHashValue(1) To parms.NumLooks Step ConstantTable2.ConstantHashValue(1)
                    Select Case parms.BetaSpendingFunc
                        Case 0
                            If parms.BetaC = ConstantTable2.ConstantKeyValue(5) Then
                                parms.BetaaCum(look) = beta * parms.Props(look)
                            Else
                                parms.BetaaCum(look) = beta * (ConstantTable2.ConstantKeyValue(0) - expBase ^ (-parms.BetaC * parms.Props(look))) / (ConstantTable2.ConstantKeyValue(0) - expBase ^ (-parms.BetaC))
                            End If
                        Case 1
                            parms.BetaaCum(look) = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - beta / ConstantTable2.ConstantKeyValue(8)) / System.Math.Sqrt(parms.Props(look))))
                        Case 2
                            parms.BetaaCum(look) = beta * System.Math.Log(ConstantTable2.ConstantKeyValue(0) + (expBase - ConstantTable2.ConstantKeyValue(0)) * parms.Props(look))
                        Case 3
                            parms.BetaaCum(look) = beta * parms.Props(look)
                        Case 4
                            parms.BetaaCum(look) = beta * parms.Props(look) ^ ConstantTable2.ConstantKeyValue(33)
                        Case 5
                            parms.BetaaCum(look) = beta * parms.Props(look) ^ ConstantTable2.ConstantKeyValue(8)
                        Case 6
                            parms.BetaaCum(look) = beta * parms.Props(look) ^ parms.BetaC
                    End Select
                    ' The first non-skipped look takes its whole cumulative value as its
                    ' increment. This avoids subtracting the marker stored at the skipped look
                    ' before it.
                    If look = skippedLooks + ConstantTable2.ConstantHashValue(1) Then
                        parms.Betaa(look) = parms.BetaaCum(skippedLooks + ConstantTable2.ConstantHashValue(1))
                    Else
                        parms.Betaa(look) = parms.BetaaCum(look) - parms.BetaaCum(look - ConstantTable2.ConstantHashValue(1))
                    End If
                    ' Out-of-range increments are clamped between the two table bounds, the same
                    ' way the alpha version clamps them.
                    If parms.Betaa(look) < ConstantTable2.ConstantKeyValue(5) Or parms.Betaa(look) > ConstantTable2.ConstantKeyValue(0) Then
                        parms.Betaa(look) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), parms.Betaa(look))
                        parms.Betaa(look) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), parms.Betaa(look))
                    End If
                Next
                Return
            Case Else
                branch = 28
                GoTo L1
        End Select
L6:
        stepState = ConstantTable2.ConstantHashValue(120)
        branch = 29
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Fills Alphab and AlphabCum from user-given per-look percents rather than a spending
    ''' function. Each look's increment is its percent times alpha divided by alphaDivisor. A marker
    ''' percent marks a look that spends nothing. Cumulative values add up the non-marker
    ''' increments, and the last look's cumulative value is set to the full share whatever the
    ''' percents sum to.
    ''' </summary>
    Public Sub ComputeAlphaIncrements(ByRef alpha As Double, ByRef alphaDivisor As Double, ByRef parms As PowerTypes.SequentialParmsType)
        Dim look As Integer
        Dim innerLook As Integer
        Dim lastLook As Integer
        Dim innerLast As Integer
        Dim alphaShare As Double = alpha / alphaDivisor
        Dim lastCumLook As Integer
        Dim stepState As Integer
        Dim sumState As Integer
        Dim dispatchState As Integer
        GoTo L3
L0:
        ' The step labels below are chosen by stepState values through a separate dispatch
        ' variable. The allocations must run before the loops, because both arrays are newly
        ' created here.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(678)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(681)
        Select Case dispatchState
            Case -184
                GoTo L3
            Case -183
                Select Case stepState
                    Case -173
                        GoTo L4
                    Case -172
                        GoTo L5
                    Case -171
                        GoTo L6
                    Case -170
                        GoTo L7
                    Case -169
                        GoTo L8
                    Case -168
                        GoTo L9
                End Select
                dispatchState = -2
                GoTo L1
            Case -182
                GoTo L0
        End Select
L2:
        dispatchState = Support.ValueSource.SeedKey(80)
        GoTo L1
L3:
        stepState = SampleSizeCalculator2.SelectConstant(81)
        dispatchState = -4
        GoTo L1
L4:
        parms.Alphab = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
        stepState = -30
        GoTo L0
L5:
        parms.AlphabCum = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
        stepState = -26
        GoTo L0
L6:
        stepState = -31
        GoTo L0
L7:
        look = ConstantTable2.ConstantHashValue(1)
        stepState = -19
        GoTo L0
L8:
        lastLook = parms.NumLooks
        stepState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo L0
L9:
        Do While look <= lastLook
            ' A percent equal to the table marker copies the marker into Alphab instead of
            ' multiplying it. Every other percent scales alphaShare; for example, percents 0.2,
            ' 0.3 and 0.5 with a share of 0.05 give 0.01, 0.015 and 0.025.
            If parms.AlphaPercents(look) <> ConstantTable2.ConstantKeyValue(9) Then
                parms.Alphab(look) = parms.AlphaPercents(look) * alphaShare
            Else
                parms.Alphab(look) = ConstantTable2.ConstantKeyValue(9)
            End If
            look += ConstantTable2.ConstantHashValue(1)
        Loop
        ' The last look is excluded from the summing loop, because its cumulative value is fixed
        ' to alphaShare after the loop.
        lastCumLook = parms.NumLooks - ConstantTable2.ConstantHashValue(1)
        For look = ConstantTable2.ConstantHashValue(1) To lastCumLook Step ConstantTable2.ConstantHashValue(1)
            ' A look whose increment is not the marker gets the sum of all non-marker increments
            ' up to and including it. In the example above this is 0.01, then 0.025.
            If parms.Alphab(look) <> ConstantTable2.ConstantKeyValue(9) Then
                parms.AlphabCum(look) = ConstantTable2.ConstantKeyValue(5)
                GoTo L11
L10:
                sumState = sumState Xor ConstantTable2.ConstantHashValue(218)
                Select Case sumState
                    Case -174
                        innerLook = ConstantTable2.ConstantHashValue(1)
                        sumState = -2
                        GoTo L10
                    Case -173
                        innerLast = look
                        sumState = -8
                        GoTo L10
                    Case -172
                        ' The sum restarts from the first look for every outer look, so each
                        ' cumulative value is recomputed in full rather than carried forward.
                        Do While innerLook <= innerLast
                            If parms.Alphab(innerLook) <> ConstantTable2.ConstantKeyValue(9) Then
                                parms.AlphabCum(look) = parms.AlphabCum(look) + parms.Alphab(innerLook)
                            End If
                            innerLook += ConstantTable2.ConstantHashValue(1)
                        Loop
                        Continue For
                End Select
L11:
                sumState = SampleSizeCalculator2.SelectConstant(78)
                GoTo L10
            End If
            ' A marker look also gets the marker as its cumulative value. Later non-marker looks
            ' still include every earlier non-marker increment.
            parms.AlphabCum(look) = ConstantTable2.ConstantKeyValue(9)
        Next
        ' The final cumulative value is always the full alphaShare, even when the percents do not
        ' add up to a whole. In the example it is 0.05 regardless of the earlier values.
        parms.AlphabCum(parms.NumLooks) = alphaShare
    End Sub

    ''' <summary>
    ''' The beta counterpart of ComputeAlphaIncrements: increments are BetaPercents times beta and
    ''' marker percents propagate as markers. Cumulative values sum the non-marker increments, and
    ''' the last look's cumulative value is forced to beta. Unlike the alpha version, beta is not
    ''' divided by anything.
    ''' </summary>
    Public Sub ComputeBetaIncrements(ByRef beta As Double, ByRef parms As PowerTypes.SequentialParmsType)
        Dim look As Integer
        Dim innerLook As Integer
        Dim lastLook As Integer
        Dim innerLast As Integer
        Dim lastCumLook As Integer
        Dim stepState As Integer
        Dim sumState As Integer
        Dim dispatchState As Integer
        ' BetaaCum is allocated before any dispatch step runs, while Betaa is allocated in a later
        ' step. Both are replaced on every call.
        parms.BetaaCum = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(637)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(633)
        Select Case dispatchState
            Case 184
                Select Case stepState
                    Case -175
                        GoTo L4
                    Case -174
                        GoTo L5
                    Case -173
                        GoTo L6
                    Case -172
                        GoTo L7
                End Select
                GoTo L10
            Case 185
                GoTo L3
            Case 186
                GoTo L0
        End Select
L2:
        dispatchState = ConstantTable2.ConstantHashValue(67)
        GoTo L1
L3:
        stepState = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
        dispatchState = 13
        GoTo L1
L4:
        parms.Betaa = New Double(parms.NumLooks + ConstantTable2.ConstantHashValue(1) - 1) {}
        stepState = -22
        GoTo L0
L5:
        lastLook = parms.NumLooks
        stepState = -21
        GoTo L0
L6:
        look = ConstantTable2.ConstantHashValue(1)
        stepState = -20
        GoTo L0
L7:
        Do While look <= lastLook
            ' A marker percent yields a marker increment. Any other percent multiplies beta
            ' directly.
            If parms.BetaPercents(look) <> ConstantTable2.ConstantKeyValue(9) Then
                parms.Betaa(look) = parms.BetaPercents(look) * beta
            Else
                parms.Betaa(look) = ConstantTable2.ConstantKeyValue(9)
            End If
            look += ConstantTable2.ConstantHashValue(1)
        Loop
        lastCumLook = parms.NumLooks - ConstantTable2.ConstantHashValue(1)
        ' For every look but the last, a non-marker increment gets the running sum of non-marker
        ' increments up to it, recomputed from the first look. A marker increment gets the marker.
        For look = ConstantTable2.ConstantHashValue(1) To lastCumLook Step ConstantTable2.ConstantHashValue(1)
            If parms.Betaa(look) <> ConstantTable2.ConstantKeyValue(9) Then
                parms.BetaaCum(look) = ConstantTable2.ConstantKeyValue(5)
                GoTo L9
L8:
                sumState = sumState Xor ConstantTable2.ConstantHashValue(633)
                Select Case sumState
                    Case 171
                        innerLast = look
                        sumState = 27
                        GoTo L8
                    Case 172
                        innerLook = ConstantTable2.ConstantHashValue(1)
                        sumState = 26
                        GoTo L8
                    Case 173
                        Do While innerLook <= innerLast
                            If parms.Betaa(innerLook) <> ConstantTable2.ConstantKeyValue(9) Then
                                parms.BetaaCum(look) = parms.BetaaCum(look) + parms.Betaa(innerLook)
                            End If
                            innerLook += ConstantTable2.ConstantHashValue(1)
                        Loop
                        Continue For
                End Select
L9:
                sumState = ConstantTable2.ConstantHashValue(30)
                GoTo L8
            End If
            parms.BetaaCum(look) = ConstantTable2.ConstantKeyValue(9)
        Next
        ' The last look's cumulative beta is always the full beta, however the percents add up.
        parms.BetaaCum(parms.NumLooks) = beta
        Return
L10:
        dispatchState = 14
        GoTo L1
    End Sub

    ''' <summary>
    ''' A plain value type of five Double fields. The Serializable attribute lets instances go
    ''' through .NET runtime serialization.
    ''' </summary>
    <Serializable>
    Public Structure GroupSeqBoundaryPlotType
        Public TwoSidedSigZ As Double
        Public SigP As Double
        Public OneSidedSigZ As Double
        Public OneSidedFutZ As Double
        Public OneSidedFutP As Double
    End Structure

End Module
