''' <summary>
''' Computes sample size and power for a test of one proportion against a null value, using exact
''' binomial or hypergeometric tail probabilities or a normal approximation. FindSampleSize drives
''' the search. InitializeParameters loads a shared PASSProp1aType record, ComputeCriticalValue sets
''' the rejection count R0 and the actual alpha, and ComputePower evaluates beta and power at the
''' current N. BisectSampleSize and UpdateSearchBounds narrow the candidate N. The record and the
''' PassProp1Type settings pass ByRef through every step, so each call sees the fields left by the
''' one before, and exact power depends on ComputeCriticalValue having run first. Many steps run
''' through small state machines: a state value is XORed with a table constant, and the result picks
''' the next case.
''' </summary>
Module PowerCalculations
    ''' <summary>
    ''' Finds the sample size for the requested power, writes it to sampleSize, and sets boundary
    ''' from the final R0. When CalcApproxPower already equals ConstantHashValue(1), the whole
    ''' search is left to BisectSampleSize. Otherwise the phase sequence seeds a starting N and then
    ''' tests one N per loop pass, letting UpdateSearchBounds decide when to stop. actualAlpha and
    ''' actualPower are written only inside that loop, so they keep the caller's values whenever no
    ''' pass runs. A ConstantKeyValue(9) result marks a search that could not finish.
    ''' </summary>
    Private Sub FindSampleSize(selector As Integer, maxIterations As Integer, ByRef sampleSize As Double, ByRef p1Input As Double, ByRef p0Input As Double, ByRef powerInput As Double, ByRef actualAlpha As Double, ByRef alphaInput As Double, ByRef actualPower As Double, ByRef criticalCount As Integer, ByRef boundary As Integer, ByRef props As PowerTypes.PassProp1Type, ByRef panel As PASS_2025.PanelFrm)
        Dim data As PowerTypes.PASSProp1aType
        Dim trialN As Double
        Dim result As Double
        Dim searchMode As Integer
        Dim offset As Double
        Dim alphaExcess As Double
        Dim upperN As Double
        Dim stepCount As Integer
        Dim lastN As Double
        Dim altHypo As PASS_2025.Enums._AltHypo
        Dim state As Integer
        Dim phase As Integer
        ' These settings are assigned before any computation, so any values the caller placed in
        ' AltHypo2, WhichTest, PopN or ParmType are overwritten on every call.
        props.AltHypo2 = ConstantTable2.ConstantHashValue(1)
        props.WhichTest = ConstantTable2.ConstantHashValue(0)
        props.PopN = ConstantTable2.ConstantKeyValue(5)
        props.ParmType = ConstantTable2.ConstantHashValue(0)
        ' Sizes the per-test result array. ComputePower loops up to data.NumTests over it, so
        ' NumTests must stay inside the bound given here.
        ReDim data.T(ConstantTable2.ConstantHashValue(15) - 1)
        If props.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            ' The beta argument is ConstantKeyValue(0) minus powerInput. InitializeParameters
            ' subtracts it from the same constant again, so data.Beta works out to powerInput, and
            ' data.Power to ConstantKeyValue(0) minus that.
            InitializeParameters(selector, sampleSize, p1Input, p0Input, ConstantTable2.ConstantKeyValue(0) - powerInput, alphaInput, criticalCount, data, props)
            GoTo L1
L0:
            ' Each pass XORs state with a table constant, and the result selects one step. The
            ' steps cover the critical value, the bisection run, a note and the range check on
            ' data.N, and they end at L2 or L3.
            state = state Xor ConstantTable2.ConstantHashValue(53)
            Select Case state
                Case -178
                    ComputeCriticalValue(criticalCount, data, props)
                    state = -4
                    GoTo L0
                Case -177
                    result = Math.Ceiling(data.N)
                    state = -3
                    GoTo L0
                Case -176
                    RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1829778))
                    state = SampleSizeCalculator2.SelectConstant(81)
                    GoTo L0
                Case -175
                    BisectSampleSize(criticalCount, data, props, panel)
                    state = -2
                    GoTo L0
                Case -174
                    ' A bisection result below ConstantKeyValue(5) is treated as a failure and
                    ' leads to the ConstantKeyValue(9) marker at L2.
                    If Not (data.N >= ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo L2
                    End If
                    state = -31
                    GoTo L0
                Case -173
                    GoTo L3
            End Select
L1:
            state = Support.ValueSource.SeedKey(80)
            GoTo L0
L2:
            result = ConstantTable2.ConstantKeyValue(9)
            data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
L3:
            ' Both outcomes of the approximate route return from here, so the stepping search
            ' below never runs for it.
            sampleSize = result
            Exit Sub
        End If
        result = ConstantTable2.ConstantKeyValue(10)
        GoTo L5
L4:
        ' Phase dispatcher for the stepping route. It runs InitializeParameters, sets
        ' CalcApproxPower around a bisection run and writes a note. It then chooses whether the
        ' starting N comes from the bisection result (L6) or from ConstantKeyValue(8) (L7).
        phase = phase Xor ConstantTable2.ConstantHashValue(271)
        Select Case phase
            Case 180
                InitializeParameters(selector, sampleSize, p1Input, p0Input, ConstantTable2.ConstantKeyValue(0) - powerInput, alphaInput, criticalCount, data, props)
                phase = 26
                GoTo L4
            Case 181
                Call ConstantTable2.ConstantHashValue(2)
                phase = 24
                GoTo L4
            Case 182
                ' The phase sequence sets CalcApproxPower twice. Whichever value it leaves governs
                ' BisectSampleSize and every ComputePower call in the stepping loop that follows.
                props.CalcApproxPower = ConstantTable2.ConstantHashValue(1)
                phase = 21
                GoTo L4
            Case 183
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1829874))
                phase = 25
                GoTo L4
            Case 184
                ' A bisection N that is not below ConstantKeyValue(10) seeds trialN at L6; a
                ' smaller one continues to the fixed start.
                If Not (data.N < ConstantTable2.ConstantKeyValue(10)) Then
                    GoTo L6
                End If
                phase = 19
                GoTo L4
            Case 185
                searchMode = ConstantTable2.ConstantHashValue(2)
                phase = 27
                GoTo L4
            Case 186
                BisectSampleSize(criticalCount, data, props, panel)
                phase = 20
                GoTo L4
            Case 187
                props.CalcApproxPower = ConstantTable2.ConstantHashValue(0)
                phase = 23
                GoTo L4
            Case 188
                trialN = ConstantTable2.ConstantKeyValue(8)
                phase = ConstantTable2.ConstantHashValue(64)
                GoTo L4
            Case 189
                GoTo L7
        End Select
L5:
        phase = ConstantTable2.ConstantHashValue(120)
        GoTo L4
L6:
        ' The start is a scaled copy of the bisection N. Each band of data.N gets its own
        ' ConstantKeyValue factor, and the scaled value is floored with Int and then reduced by
        ' ConstantKeyValue(8). Int floors, so a scaled value of 37.6 becomes 37 before the
        ' subtraction.
        If data.N < ConstantTable2.ConstantKeyValue(106) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(11) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(19) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(11) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(56) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(89) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(7) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(83) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(57) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(87) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(107) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(108) * data.N) - ConstantTable2.ConstantKeyValue(8)
        ElseIf data.N < ConstantTable2.ConstantKeyValue(109) Then
            trialN = Int(ConstantTable2.ConstantKeyValue(60) * data.N) - ConstantTable2.ConstantKeyValue(8)
        Else
            trialN = Int(ConstantTable2.ConstantKeyValue(110) * data.N) - ConstantTable2.ConstantKeyValue(8)
        End If
L7:
        ' trialN is clamped into [ConstantKeyValue(5), upperN]. The cap is applied before upperN
        ' gets its own floor of ConstantKeyValue(8), so raising upperN afterwards does not lift
        ' trialN.
        If trialN < ConstantTable2.ConstantKeyValue(5) Then
            trialN = ConstantTable2.ConstantKeyValue(5)
        End If
        upperN = ConstantTable2.ConstantKeyValue(208)
        trialN = Math.Min(trialN, upperN)
        If upperN < ConstantTable2.ConstantKeyValue(8) Then
            upperN = ConstantTable2.ConstantKeyValue(8)
        End If
        ' offset is added to trialN to form each tested N. stepCount counts calls to
        ' UpdateSearchBounds between progress notes, and UpdateSearchBounds resets it after
        ' writing a note.
        offset = ConstantTable2.ConstantKeyValue(0)
        stepCount = ConstantTable2.ConstantHashValue(0)
        ' No search runs when P0 equals P1, since there is no difference to detect, or when the
        ' start already sits at the cap. Both cases report the ConstantKeyValue(9) marker in
        ' result, BetaTrial and the selected test's actual alpha.
        If Not (data.P0 = data.P1) And Not (trialN = upperN) Then
            ' The loop ends when trialN reaches upperN or when data.Finish is nonzero. Finish is
            ' an Integer, and the -1 written by UpdateSearchBounds counts as True.
            Do
                ' savedN keeps the start of this pass, because UpdateSearchBounds receives trialN
                ' ByRef as its lowerN and may move it.
                Dim savedN As Double = trialN
                ' data.iter counts every tested N across the whole search. It is compared with
                ' maxIterations both inside UpdateSearchBounds and after the loop.
                data.iter += ConstantTable2.ConstantHashValue(1)
                ' ComputeCriticalValue must run before ComputePower, because it sets data.R0 and
                ' the stored actual alpha that the exact branch of ComputePower reads.
                data.N = trialN + offset
                ComputeCriticalValue(criticalCount, data, props)
                ' lastN is the N just tested. UpdateSearchBounds compares it with its bounds and
                ' with its two-step history.
                lastN = data.N
                ComputePower(criticalCount, data, props)
                ' When the actual alpha overshoots the nominal level by more than
                ' GlobalState.Tolerance, the trial's beta and power are overwritten with
                ' ConstantKeyValue(0) and ConstantKeyValue(5). This N is then judged on those
                ' values instead of its computed power.
                If data.ActAlpha - data.Alpha > GlobalState.Tolerance Then
                    data.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                    data.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                End If
                stepCount += ConstantTable2.ConstantHashValue(1)
                ' Argument order matters here. data.Power is the target, trialN is passed as the
                ' lower bound and lastN as the current N. data.Finish, Old2 and Old1 carry the
                ' stop flag and the history between passes.
                UpdateSearchBounds(stepCount, data.Power, data.PowerTrial, searchMode, upperN, trialN, lastN, data.Finish, data.Old2, data.Old1, data.iter, maxIterations, panel)
                ' trialN returns to its value from the start of this pass, so only the test on the
                ' next lines can move it, to data.N.
                trialN = savedN
                alphaExcess = data.ActAlpha - data.Alpha
                ' A trial that misses the beta target or exceeds the nominal alpha moves the start
                ' to the N just tested.
                If data.BetaTrial > data.Beta Or data.Alpha < data.ActAlpha Then
                    trialN = data.N
                End If
                ' The loop stops when beta is within tolerance of the target but alpha still
                ' overshoots.
                If data.BetaTrial - data.Beta <= GlobalState.Tolerance And alphaExcess > GlobalState.Tolerance Then
                    data.Finish = ConstantTable2.ConstantHashValue(1)
                End If
                actualAlpha = data.ActAlpha
                actualPower = data.PowerTrial
            Loop Until (trialN = upperN) Or data.Finish
            result = data.N
            ' Reaching maxIterations discards the N found and marks result, BetaTrial and the
            ' selected test's actual alpha with ConstantKeyValue(9).
            If data.iter >= maxIterations Then
                result = ConstantTable2.ConstantKeyValue(9)
                data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
                data.T(props.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            result = ConstantTable2.ConstantKeyValue(9)
            data.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            data.T(props.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
        End If
        sampleSize = result
        ' boundary reports the rejection count for the chosen direction. For the AltHypo equal to
        ' ConstantHashValue(1) it is R0 plus ConstantKeyValue(0), capped at N; for example, with N
        ' = 20 a computed 21 becomes 20. For ConstantHashValue(2) it is R0 itself. Any other
        ' AltHypo leaves boundary as the caller passed it.
        altHypo = props.AltHypo
        If altHypo = ConstantTable2.ConstantHashValue(1) Then
            boundary = CInt(data.R0 + ConstantTable2.ConstantKeyValue(0))
            If boundary > data.N Then
                boundary = CInt(data.N)
            End If
        ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
            boundary = CInt(data.R0)
        End If
    End Sub

    ''' <summary>
    ''' Updates the N bracket after one trial and sets finished to -1 when the search should stop. A
    ''' trial with powerShort set pulls upperN down to currentN. A trial with powerExcess set pushes
    ''' lowerN up to it. A trial with neither flag set ends the search. The search also stops on a
    ''' repeat of the N from two calls earlier or when iterations passes maxIterations. Progress
    ''' goes to the notes box every so many steps, and each path ends by calling
    ''' WindowHelpers.HighlightSelectionRed.
    ''' </summary>
    Private Sub UpdateSearchBounds(ByRef stepCount As Integer, ByRef targetPower As Double, ByRef trialPower As Double, ByRef searchMode As Integer, ByRef upperN As Double, ByRef lowerN As Double, ByRef currentN As Double, ByRef finished As Integer, ByRef previousN2 As Double, ByRef previousN1 As Double, ByRef iterations As Integer, ByRef maxIterations As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim powerExcess As Integer
        Dim notesPanel As PASS_2025.PanelFrm
        Dim notes As RichTextBox
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer
        ' CInt of a Boolean gives -1 for True and 0 for False. powerShort is therefore -1 exactly
        ' when targetPower minus trialPower is above ConstantKeyValue(5).
        Dim powerShort As Integer = CInt(targetPower - trialPower > ConstantTable2.ConstantKeyValue(5))
        GoTo L1
L0:
        ' This dispatcher computes powerExcess. A searchMode other than ConstantHashValue(2) jumps
        ' straight to L3 from case 175. The swap at L2, which makes the two flags trade meaning,
        ' is reached only through case 176.
        stateA = stateA Xor ConstantTable2.ConstantHashValue(52)
        Select Case stateA
            Case 174
                powerExcess = CInt(targetPower - trialPower < ConstantTable2.ConstantKeyValue(5))
                GoTo L8
            Case 175
                If searchMode <> ConstantTable2.ConstantHashValue(2) Then
                    GoTo L3
                End If
                stateA = 29
                GoTo L0
            Case 176
                GoTo L2
        End Select
L1:
        stateA = ConstantTable2.ConstantHashValue(12)
        GoTo L0
L2:
        NumericHelpers.SwapInts(powerShort, powerExcess)
L3:
        ' At most one bound moves per call. If neither flag is set, the trial is treated as on
        ' target and finished is set.
        If powerShort <> 0 Then
            If upperN > currentN Then
                upperN = currentN
            End If
        ElseIf powerExcess <> 0 Then
            If lowerN < currentN Then
                lowerN = currentN
            End If
        Else
            finished = -1
        End If
        ' previousN2 holds the N from two calls ago. A sequence such as 40, 44, 40 is therefore
        ' caught here as an oscillation and ends the search.
        If previousN2 = currentN Then
            finished = -1
        End If
        If iterations > maxIterations Then
            finished = -1
        End If
        ' Shifts the history. previousN2 takes the older value here, and previousN1 takes currentN
        ' in the dispatcher below, keeping a two-deep record for the next call.
        previousN2 = previousN1
        GoTo L7
L4:
        ' While stepCount is below ConstantHashValue(149), no note is written and the method ends
        ' at L9. Otherwise the path fetches the notes box and goes on to L6 to log progress.
        stateB = stateB Xor ConstantTable2.ConstantHashValue(52)
        Select Case stateB
            Case 176
                If stepCount < ConstantTable2.ConstantHashValue(149) Then
                    GoTo L9
                End If
                stateB = ConstantTable2.ConstantHashValue(9)
                GoTo L4
            Case 177
                previousN1 = currentN
                stateB = 29
                GoTo L4
            Case 178
                notesPanel = panel
                notes = notesPanel.RichTextBox_Notes
                stateB = 30
                GoTo L4
            Case 179
                GoTo L6
        End Select
L7:
        stateB = ConstantTable2.ConstantHashValue(30)
        GoTo L4
L5:
        ' Logging path. It appends the iteration count and the current lowerN and upperN to the
        ' notes box, assigns the box back to the panel, and resets stepCount so the next note
        ' waits a full interval.
        stateC = stateC Xor ConstantTable2.ConstantHashValue(53)
        Select Case stateC
            Case -176
                RichTextFormatter.InsertTaggedText(notes, StringTable.GetString(1826994) & iterations & StringTable.GetString(1826970) & lowerN & StringTable.GetString(1826966) & upperN)
                stateC = -1
                GoTo L5
            Case -175
                notesPanel.RichTextBox_Notes = notes
                stateC = -4
                GoTo L5
            Case -174
                stepCount = ConstantTable2.ConstantHashValue(0)
                GoTo L9
        End Select
L6:
        stateC = SampleSizeCalculator2.SelectConstant(70)
        GoTo L5
L8:
        stateA = 2
        GoTo L0
L9:
        WindowHelpers.HighlightSelectionRed()
    End Sub

    ''' <summary>
    ''' Sets data.R0, the rejection count, and data.ActAlpha, the size of the test at that count,
    ''' for the current N. P0 must exceed ConstantKeyValue(5) or nothing changes. For the
    ''' ConstantHashValue(1) direction, R0 is fixedCount unless fixedCount is -1; otherwise R0 is a
    ''' quantile, and actual alpha is ConstantKeyValue(0) minus the CDF at R0. For the
    ''' ConstantHashValue(2) direction, R0 is the quantile at Alpha, with fixedCount ignored, and
    ''' actual alpha is the CDF at R0.
    ''' </summary>
    Private Sub ComputeCriticalValue(ByRef fixedCount As Integer, ByRef data As PowerTypes.PASSProp1aType, ByRef props As PowerTypes.PassProp1Type)
        If data.P0 > ConstantTable2.ConstantKeyValue(5) Then
            Dim alphaLevel As Double
            Dim stateH As Integer
            Dim stateI As Integer
            Dim stateJ As Integer
            Dim altHypo As PASS_2025.Enums._AltHypo = props.AltHypo
            ' Only the two directions handled below are computed here. Any other AltHypo returns
            ' at once, leaving R0 and ActAlpha from the previous call.
            If altHypo <> ConstantTable2.ConstantHashValue(1) Then
                If altHypo = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L9
                End If
                Exit Sub
            End If
            ' The quantile level is ConstantKeyValue(0) minus Alpha, because actual alpha at L8 is
            ' taken from the upper tail, as ConstantKeyValue(0) minus the CDF.
            alphaLevel = ConstantTable2.ConstantKeyValue(0) - data.Alpha
            GoTo L3
L0:
            ' stateI names the step to run (the fixed-count check, the quantile or the finish),
            ' and stateJ decides when it runs. Each is XORed with its own table constant.
            stateI = stateI Xor ConstantTable2.ConstantHashValue(681)
            GoTo L2
L1:
            stateJ = stateJ Xor ConstantTable2.ConstantHashValue(208)
            Select Case stateJ
                Case -184
                    GoTo L3
                Case -183
                    Select Case stateI
                        Case 174
                            GoTo L4
                        Case 175
                            GoTo L5
                        Case 176
                            GoTo L6
                    End Select
                    stateJ = -5
                    GoTo L1
                Case -182
                    GoTo L0
            End Select
L2:
            stateJ = Support.ValueSource.SeedKey(90)
            GoTo L1
L3:
            stateI = ConstantTable2.ConstantHashValue(87)
            stateJ = -7
            GoTo L1
L4:
            ' -1 is the marker for no fixed count; any other value is used as R0 directly.
            If fixedCount <> -1 Then
                GoTo L7
            End If
            stateI = 25
            GoTo L0
L5:
            data.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(alphaLevel, data.N, data.P0, props.PopN))
            stateI = 6
            GoTo L0
L6:
            GoTo L8
L7:
            data.R0 = fixedCount
L8:
            ' ActAlpha is stored both in data and in result slot T(ConstantHashValue(0)). The
            ' exact branch of ComputePower copies that slot back when it is the selected test.
            data.ActAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(data.R0, data.N, data.P0, props.PopN)
            data.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = data.ActAlpha
            Exit Sub
L9:
            alphaLevel = data.Alpha
            GoTo L11
L10:
            stateH = stateH Xor ConstantTable2.ConstantHashValue(49)
            Select Case stateH
                Case -180
                    data.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(alphaLevel, data.N, data.P0, props.PopN))
                    stateH = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                    GoTo L10
                Case -179
                    ' A quantile that is not below ConstantKeyValue(5) goes straight to the alpha
                    ' step at L13. A lower one continues through the remaining states, which
                    ' include the floor at L12.
                    If Not (data.R0 < ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo L13
                    End If
                    stateH = -28
                    GoTo L10
                Case -178
                    data.R0 = data.R0 - ConstantTable2.ConstantKeyValue(0)
                    stateH = -26
                    GoTo L10
                Case -177
                    GoTo L12
            End Select
L11:
            stateH = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            GoTo L10
L12:
            data.R0 = ConstantTable2.ConstantKeyValue(5)
L13:
            ' For this direction actual alpha is the CDF at R0 itself, the lower tail, so no
            ' complement is taken.
            data.ActAlpha = Interpolation.BinomialOrHypergeometricCdf(data.R0, data.N, data.P0, props.PopN)
            data.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = data.ActAlpha
        End If
    End Sub

    ''' <summary>
    ''' Scans counts upward from ConstantKeyValue(0) to sampleSize minus ConstantKeyValue(0),
    ''' computing a tail probability under p0 at each one. When a tail exceeds alphaLimit,
    ''' criticalCount is set to that count minus ConstantKeyValue(0) and the scan ends. power is
    ''' then computed from the tail under p1 at criticalCount. If no count exceeds alphaLimit,
    ''' criticalCount keeps the value passed in.
    ''' </summary>
    Private Sub FindCriticalCount(ByRef sampleSize As Double, ByRef p0Value As Double, ByRef p1Value As Double, ByRef alphaLimit As Double, ByRef tailProbability As Double, ByRef power As Double, ByRef criticalCount As Integer)
        Dim lastCount As Double
        Dim count As Double
        Dim bestTail As Double = ConstantTable2.ConstantKeyValue(0)
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateY As Integer
        GoTo L3
L0:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(208)
        GoTo L2
L1:
        stateB = stateB Xor ConstantTable2.ConstantHashValue(50)
        Select Case stateB
            Case 171
                Select Case stateA
                    Case 184
                        GoTo L4
                    Case 185
                        GoTo L5
                    Case 186
                        GoTo L6
                End Select
                GoTo L11
            Case 172
                GoTo L3
            Case 173
                GoTo L0
        End Select
L2:
        stateB = ConstantTable2.ConstantHashValue(6)
        GoTo L1
L3:
        stateA = ConstantTable2.ConstantHashValue(4)
        stateB = 1
        GoTo L1
L4:
        count = ConstantTable2.ConstantKeyValue(0)
        stateA = 9
        GoTo L0
L5:
        lastCount = sampleSize - ConstantTable2.ConstantKeyValue(0)
        stateA = 11
        GoTo L0
L6:
        Do While count <= lastCount
            ' The probability argument is ConstantKeyValue(0) minus p0. The returned tail is
            ' subtracted from ConstantKeyValue(0) again before it is compared with alphaLimit.
            tailProbability = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(1), count, sampleSize, ConstantTable2.ConstantKeyValue(0) - p0Value)
            GoTo L8
L7:
            stateY = stateY Xor ConstantTable2.ConstantHashValue(50)
            Select Case stateY
                Case -176
                    criticalCount = CInt(count - ConstantTable2.ConstantKeyValue(0))
                    stateY = -2
                    GoTo L7
                Case -175
                    If Not (tailProbability > alphaLimit) Then
                        GoTo L9
                    End If
                    stateY = -4
                    GoTo L7
                Case -174
                    GoTo L10
            End Select
L8:
            stateY = TrialBoundsThree.GetCaseValue(97)
            GoTo L7
L9:
            ' bestTail remembers the last tail within the limit, because tailProbability is
            ' overwritten by the count that breaks it. If the very first count breaks it,
            ' tailProbability returns ConstantKeyValue(0), bestTail's starting value.
            bestTail = tailProbability
            count += ConstantTable2.ConstantKeyValue(0)
        Loop
L10:
        tailProbability = bestTail
        power = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(1), criticalCount, sampleSize, ConstantTable2.ConstantKeyValue(0) - p1Value)
        Exit Sub
L11:
        stateB = 0
        GoTo L1
    End Sub

    ''' <summary>
    ''' Fills beta, power and, on the exact path, actual alpha for the test slots in data.T at the
    ''' current data.N. It then copies the slot picked by props.WhichTest into BetaTrial, PowerTrial
    ''' and ActAlpha. The normal approximation is used when requested or when N exceeds
    ''' MaxNExactPower. Otherwise slot ConstantHashValue(0) comes from exact CDFs at R0, R01 and
    ''' R02. The other slots, when needed, come from summing binomial probabilities over every count
    ''' whose statistic falls in the acceptance region.
    ''' </summary>
    Private Sub ComputePower(ByRef fixedCount As Integer, ByRef data As PowerTypes.PASSProp1aType, ByRef props As PowerTypes.PassProp1Type)
        Dim tailAlpha As Double
        Dim difference As Double
        Dim continuityFactor As Double
        Dim sd0 As Double
        Dim sd1 As Double
        Dim betaUpper As Double
        Dim p1Prob As Double
        Dim p0Prob As Double
        Dim p0Cached As Integer
        Dim p1Cached As Integer
        Dim lastTest As Integer
        Dim nValue As Double
        Dim zAlpha As Double
        Dim continuity As Double
        Dim testIndex As Integer
        Dim z As Double
        If props.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Or data.N > props.MaxNExactPower Then
            ' Records that an exact run fell back to the approximation because N was above
            ' MaxNExactPower.
            If data.N > props.MaxNExactPower Then
                props.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If
            ' Sets the per-tail level: Alpha for Positive, ConstantKeyValue(0) minus Alpha for
            ' Negative, and Alpha divided by ConstantKeyValue(8) for TwoSided. Only the absolute
            ' normal quantile is kept, and the formulas below supply the sign.
            Select Case props.AltHypo
                Case PASS_2025.Enums._AltHypo.Positive
                    tailAlpha = data.Alpha
                Case PASS_2025.Enums._AltHypo.Negative
                    tailAlpha = ConstantTable2.ConstantKeyValue(0) - data.Alpha
                Case PASS_2025.Enums._AltHypo.TwoSided
                    tailAlpha = data.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            zAlpha = ApproximationMath.StandardNormalQuantile(tailAlpha)
            zAlpha = Math.Abs(zAlpha)
            ' The continuity term shrinks with the square root of N. It is turned off when P1 and
            ' P0 differ by less than ConstantKeyValue(11) divided by N.
            continuity = ConstantTable2.ConstantKeyValue(11) / Math.Sqrt(data.N)
            If Math.Abs(data.P1 - data.P0) < ConstantTable2.ConstantKeyValue(11) / data.N Then
                continuity = ConstantTable2.ConstantKeyValue(5)
            End If
            ' The slots differ only in their standard deviations and continuity weight. Slot 0
            ' scales both SDs by the square root of (PopN - N) / (PopN - ConstantKeyValue(0)) when
            ' PopN is above ConstantKeyValue(5). Slots 3 and 4 use the alternative SD for both
            ' hypotheses. Slots 2 and 4 weight the continuity term by ConstantKeyValue(0), where
            ' the others use ConstantKeyValue(5).
            For testIndex = ConstantTable2.ConstantHashValue(0) To data.NumTests
                data.T(testIndex).Beta = ConstantTable2.ConstantKeyValue(5)
                data.T(testIndex).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                nValue = data.N
                Select Case testIndex
                    Case 0
                        difference = data.P0 - data.P1
                        sd0 = Math.Sqrt(data.P0 * (ConstantTable2.ConstantKeyValue(0) - data.P0))
                        sd1 = Math.Sqrt(data.P1 * (ConstantTable2.ConstantKeyValue(0) - data.P1))
                        continuityFactor = ConstantTable2.ConstantKeyValue(5)
                        ' The population factor shrinks both SDs as N approaches PopN; at N = PopN
                        ' the numerator PopN - N is zero.
                        If props.PopN > ConstantTable2.ConstantKeyValue(5) Then
                            sd0 *= Math.Sqrt((props.PopN - data.N) / (props.PopN - ConstantTable2.ConstantKeyValue(0)))
                            sd1 *= Math.Sqrt((props.PopN - data.N) / (props.PopN - ConstantTable2.ConstantKeyValue(0)))
                        End If
                    Case 1
                        difference = data.P0 - data.P1
                        sd0 = Math.Sqrt(data.P0 * (ConstantTable2.ConstantKeyValue(0) - data.P0))
                        sd1 = Math.Sqrt(data.P1 * (ConstantTable2.ConstantKeyValue(0) - data.P1))
                        continuityFactor = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        difference = data.P0 - data.P1
                        sd0 = Math.Sqrt(data.P0 * (ConstantTable2.ConstantKeyValue(0) - data.P0))
                        sd1 = Math.Sqrt(data.P1 * (ConstantTable2.ConstantKeyValue(0) - data.P1))
                        continuityFactor = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        difference = data.P0 - data.P1
                        sd1 = Math.Sqrt(data.P1 * (ConstantTable2.ConstantKeyValue(0) - data.P1))
                        sd0 = sd1
                        continuityFactor = ConstantTable2.ConstantKeyValue(5)
                    Case 4
                        difference = data.P0 - data.P1
                        sd1 = Math.Sqrt(data.P1 * (ConstantTable2.ConstantKeyValue(0) - data.P1))
                        sd0 = sd1
                        continuityFactor = ConstantTable2.ConstantKeyValue(0)
                End Select
                Select Case props.AltHypo
                    Case PASS_2025.Enums._AltHypo.Positive
                        ' Positive direction: z places the critical point on the alternative's
                        ' scale, so its normal CDF is beta. Beta is clamped to
                        ' [ConstantKeyValue(5), ConstantKeyValue(0)] before power is taken as its
                        ' complement.
                        z = (Math.Sqrt(nValue) * difference + continuityFactor * continuity + zAlpha * sd0) / sd1
                        data.T(testIndex).Beta = ApproximationMath.StandardNormalCdf(z)
                        If data.T(testIndex).Beta < ConstantTable2.ConstantKeyValue(5) Then
                            data.T(testIndex).Beta = ConstantTable2.ConstantKeyValue(5)
                        End If
                        If data.T(testIndex).Beta > ConstantTable2.ConstantKeyValue(0) Then
                            data.T(testIndex).Beta = ConstantTable2.ConstantKeyValue(0)
                        End If
                        data.T(testIndex).Power = ConstantTable2.ConstantKeyValue(0) - data.T(testIndex).Beta
                    Case PASS_2025.Enums._AltHypo.Negative
                        ' Negative direction mirrors the Positive case with the signs flipped, and
                        ' here the CDF gives power directly.
                        z = (Math.Sqrt(nValue) * difference - continuityFactor * continuity - zAlpha * sd0) / sd1
                        data.T(testIndex).Power = ApproximationMath.StandardNormalCdf(z)
                        If data.T(testIndex).Power < ConstantTable2.ConstantKeyValue(5) Then
                            data.T(testIndex).Power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        If data.T(testIndex).Power > ConstantTable2.ConstantKeyValue(0) Then
                            data.T(testIndex).Power = ConstantTable2.ConstantKeyValue(0)
                        End If
                        data.T(testIndex).Beta = ConstantTable2.ConstantKeyValue(0) - data.T(testIndex).Power
                    Case PASS_2025.Enums._AltHypo.TwoSided
                        ' Two-sided power is the CDF at this lower z, plus ConstantKeyValue(0),
                        ' minus the CDF at the upper z computed next, then clamped like the
                        ' one-sided cases.
                        z = (Math.Sqrt(nValue) * difference - continuityFactor * continuity - zAlpha * sd0) / sd1
                        Dim lowerTail As Double = ApproximationMath.StandardNormalCdf(z) + ConstantTable2.ConstantKeyValue(0)
                        z = (Math.Sqrt(data.N) * difference + continuityFactor * continuity + zAlpha * sd0) / sd1
                        data.T(testIndex).Power = lowerTail - ApproximationMath.StandardNormalCdf(z)
                        If data.T(testIndex).Power < ConstantTable2.ConstantKeyValue(5) Then
                            data.T(testIndex).Power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        If data.T(testIndex).Power > ConstantTable2.ConstantKeyValue(0) Then
                            data.T(testIndex).Power = ConstantTable2.ConstantKeyValue(0)
                        End If
                        data.T(testIndex).Beta = ConstantTable2.ConstantKeyValue(0) - data.T(testIndex).Power
                End Select
            Next
            data.BetaTrial = data.T(props.WhichTest).Beta
            data.PowerTrial = data.T(props.WhichTest).Power
            ' The approximation yields no actual alpha, so ActAlpha gets the ConstantKeyValue(9)
            ' marker, as each slot's ActAlpha did at the top of the loop.
            data.ActAlpha = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Dim betaLower As Double
        Dim nCount As Integer
        Dim count As Integer
        Dim testNo As Integer
        Dim accept As Integer
        Dim state As Integer
        Dim loopState As Integer
        ' Exact path for slot ConstantHashValue(0): beta or power is the CDF under P1 at the
        ' rejection counts. Only the Positive branch applies fixedCount; the others use R0, R01
        ' and R02 as already stored in data.
        Select Case props.AltHypo
            Case PASS_2025.Enums._AltHypo.Positive
                If fixedCount <> -1 Then
                    data.R0 = fixedCount
                End If
                data.BetaTrial = Interpolation.BinomialOrHypergeometricCdf(data.R0, data.N, data.P1, props.PopN)
                data.PowerTrial = ConstantTable2.ConstantKeyValue(0) - data.BetaTrial
                ' The exact result goes into slot ConstantHashValue(0), which the slot loop below
                ' leaves alone because it starts at ConstantHashValue(1).
                data.T(ConstantTable2.ConstantHashValue(0)).Beta = data.BetaTrial
                data.T(ConstantTable2.ConstantHashValue(0)).Power = ConstantTable2.ConstantKeyValue(0) - data.T(ConstantTable2.ConstantHashValue(0)).Beta
            Case PASS_2025.Enums._AltHypo.Negative
                data.PowerTrial = Interpolation.BinomialOrHypergeometricCdf(data.R0, data.N, data.P1, props.PopN)
                data.BetaTrial = ConstantTable2.ConstantKeyValue(0) - data.PowerTrial
                data.T(ConstantTable2.ConstantHashValue(0)).Beta = data.BetaTrial
                data.T(ConstantTable2.ConstantHashValue(0)).Power = data.PowerTrial
            Case PASS_2025.Enums._AltHypo.TwoSided
                ' Two-sided beta is the mass under P1 between the two rejection counts: the CDF at
                ' R02 minus the CDF at R01.
                betaLower = Interpolation.BinomialOrHypergeometricCdf(data.R01, data.N, data.P1, props.PopN)
                GoTo L1
L0:
                state = state Xor ConstantTable2.ConstantHashValue(53)
                Select Case state
                    Case 170
                        data.T(ConstantTable2.ConstantHashValue(0)).Beta = data.BetaTrial
                        state = 0
                        GoTo L0
                    Case 171
                        data.PowerTrial = ConstantTable2.ConstantKeyValue(0) - data.BetaTrial
                        state = ConstantTable2.ConstantHashValue(7)
                        GoTo L0
                    Case 172
                        betaUpper = Interpolation.BinomialOrHypergeometricCdf(data.R02, data.N, data.P1, props.PopN)
                        state = 3
                        GoTo L0
                    Case 173
                        data.BetaTrial = betaUpper - betaLower
                        state = 5
                        GoTo L0
                    Case 174
                        GoTo L2
                End Select
L1:
                state = ConstantTable2.ConstantHashValue(2)
                GoTo L0
L2:
                data.T(ConstantTable2.ConstantHashValue(0)).Power = data.PowerTrial
        End Select
        ' nCount is the integer form of N. CInt rounds halves to even, so a fractional N of 20.5
        ' scans counts up to 20 and one of 21.5 up to 22.
        nCount = CInt(data.N)
        ' The other slots are computed only when every test is wanted or when WhichTest is
        ' nonzero; CBool turns any nonzero WhichTest into True.
        If props.ComputeAllTests Or CBool(props.WhichTest) Then
            For testNo = ConstantTable2.ConstantHashValue(1) To data.NumTests
                data.T(testNo).Beta = ConstantTable2.ConstantKeyValue(5)
                data.T(testNo).ActAlpha = ConstantTable2.ConstantKeyValue(5)
            Next
            ' For each count from ConstantHashValue(0) to nCount, ComputeStandardErrors writes
            ' four test statistics into the ZCalc fields of their slots before the acceptance
            ' checks read them.
            For count = ConstantTable2.ConstantHashValue(0) To nCount
                PowerCalculator10.ComputeStandardErrors(count, data.P0, data.N, data.T(ConstantTable2.ConstantHashValue(1)).ZCalc, data.T(ConstantTable2.ConstantHashValue(2)).ZCalc, data.T(ConstantTable2.ConstantHashValue(12)).ZCalc, data.T(ConstantTable2.ConstantHashValue(7)).ZCalc, ConstantTable2.ConstantKeyValue(5))
                GoTo L4
L3:
                ' This dispatcher resets the per-count state: testNo, lastTest, and both cached
                ' flags to 0. Each count therefore fetches its two probabilities at most once.
                loopState = loopState Xor ConstantTable2.ConstantHashValue(678)
                Select Case loopState
                    Case 175
                        testNo = ConstantTable2.ConstantHashValue(1)
                        loopState = 6
                        GoTo L3
                    Case 176
                        lastTest = data.NumTests
                        loopState = 26
                        GoTo L3
                    Case 177
                        p1Cached = ConstantTable2.ConstantHashValue(0)
                        loopState = 7
                        GoTo L3
                    Case 178
                        p0Cached = ConstantTable2.ConstantHashValue(0)
                        loopState = 5
                        GoTo L3
                    Case 179
                        GoTo L5
                End Select
L4:
                loopState = ConstantTable2.ConstantHashValue(7)
                GoTo L3
L5:
                Do While testNo <= lastTest
                    accept = ConstantTable2.ConstantHashValue(0)
                    ' A count is accepted when ZCalc stays on the non-rejecting side of ZCrit: at
                    ' or below it for Positive, at or above it for Negative, and within [-ZCrit,
                    ' ZCrit] for TwoSided.
                    Select Case props.AltHypo
                        Case PASS_2025.Enums._AltHypo.Positive
                            If data.T(testNo).ZCalc <= data.T(testNo).ZCrit Then
                                accept = ConstantTable2.ConstantHashValue(1)
                            End If
                        Case PASS_2025.Enums._AltHypo.Negative
                            If data.T(testNo).ZCalc >= data.T(testNo).ZCrit Then
                                accept = ConstantTable2.ConstantHashValue(1)
                            End If
                        Case PASS_2025.Enums._AltHypo.TwoSided
                            If data.T(testNo).ZCalc >= -data.T(testNo).ZCrit And data.T(testNo).ZCalc <= data.T(testNo).ZCrit Then
                                accept = ConstantTable2.ConstantHashValue(1)
                            End If
                    End Select
                    ' Accepting under P1 is a type II error, and accepting under P0 is the
                    ' complement of alpha. The count's probabilities are therefore added to Beta
                    ' and ActAlpha, and the flags keep each lookup to one per count however many
                    ' tests accept.
                    If accept = ConstantTable2.ConstantHashValue(1) Then
                        If p1Cached = 0 Then
                            p1Cached = ConstantTable2.ConstantHashValue(1)
                            p1Prob = Interpolation.CachedBinomialProbability(ConstantTable2.ConstantHashValue(0), count, nCount, data.P1)
                        End If
                        If p0Cached = 0 Then
                            p0Cached = ConstantTable2.ConstantHashValue(1)
                            p0Prob = Interpolation.CachedBinomialProbability(ConstantTable2.ConstantHashValue(0), count, nCount, data.P0)
                        End If
                        data.T(testNo).Beta += p1Prob
                        data.T(testNo).ActAlpha += p0Prob
                    End If
                    testNo += ConstantTable2.ConstantHashValue(1)
                Loop
            Next
            ' Each sum is capped at ConstantKeyValue(0) before power and actual alpha are taken as
            ' complements, so neither can come out negative.
            For testNo = ConstantTable2.ConstantHashValue(1) To data.NumTests
                If data.T(testNo).Beta > ConstantTable2.ConstantKeyValue(0) Then
                    data.T(testNo).Beta = ConstantTable2.ConstantKeyValue(0)
                End If
                data.T(testNo).Power = ConstantTable2.ConstantKeyValue(0) - data.T(testNo).Beta
                If data.T(testNo).ActAlpha > ConstantTable2.ConstantKeyValue(0) Then
                    data.T(testNo).ActAlpha = ConstantTable2.ConstantKeyValue(0)
                End If
                data.T(testNo).ActAlpha = ConstantTable2.ConstantKeyValue(0) - data.T(testNo).ActAlpha
            Next
        End If
        ' The selected slot decides what callers see. FindSampleSize and BisectSampleSize read
        ' only these three fields after a ComputePower call.
        data.BetaTrial = data.T(props.WhichTest).Beta
        data.PowerTrial = data.T(props.WhichTest).Power
        data.ActAlpha = data.T(props.WhichTest).ActAlpha
    End Sub

    ''' <summary>
    ''' Reads one column of the values grid into firstValue through sixthValue, from rows
    ''' ConstantHashValue(1), (2), (12), (7), (15) and (8), and clears statusCode and warningCode.
    ''' sixthValue and fifthValue are normalized with Math.Abs(Fix(-x)), which drops both the
    ''' fraction and the sign: -3.7 gives 3, and 2.9 gives 2. sixthValue is compared with
    ''' ConstantKeyValue(49); on the path where it differs, the normalized value is written back to
    ''' its row. firstResult and secondResult get the ConstantKeyValue(9) marker.
    ''' </summary>
    Private Sub ReadParameterColumn(ByRef statusCode As Integer, ByRef warningCode As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef fifthValue As Double, ByRef sixthValue As Double, ByRef values As Double(,))
        Dim stateX As Integer
        Dim stateA As Integer
        Dim stateY As Integer
        statusCode = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' stateA chooses between re-seeding, stepping stateX, and running the read step that
        ' stateX names; each read step then sets the next stateX.
        stateX = stateX Xor ConstantTable2.ConstantHashValue(53)
        GoTo L2
L1:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(191)
        Select Case stateA
            Case 170
                Select Case stateX
                    Case 171
                        GoTo L4
                    Case 172
                        GoTo L5
                    Case 173
                        GoTo L6
                    Case 174
                        GoTo L7
                    Case 175
                        GoTo L8
                    Case 176
                        GoTo L9
                    Case 177
                        GoTo L10
                    Case 178
                        GoTo L11
                    Case 179
                        GoTo L12
                End Select
                GoTo L16
            Case 171
                GoTo L3
            Case 172
                GoTo L0
        End Select
L2:
        stateA = ConstantTable2.ConstantHashValue(107)
        GoTo L1
L3:
        stateX = ConstantTable2.ConstantHashValue(0)
        stateA = 24
        GoTo L1
L16:
        stateA = 31
        GoTo L1
L4:
        thirdValue = values(ConstantTable2.ConstantHashValue(12), column)
        stateX = 30
        GoTo L0
L5:
        secondValue = values(ConstantTable2.ConstantHashValue(2), column)
        stateX = 5
        GoTo L0
L6:
        firstValue = values(ConstantTable2.ConstantHashValue(1), column)
        stateX = 2
        GoTo L0
L7:
        warningCode = ConstantTable2.ConstantHashValue(0)
        stateX = 3
        GoTo L0
L8:
        If sixthValue = ConstantTable2.ConstantKeyValue(49) Then
            GoTo L13
        End If
        stateX = 28
        GoTo L0
L9:
        fourthValue = values(ConstantTable2.ConstantHashValue(7), column)
        stateX = ConstantTable2.ConstantHashValue(9)
        GoTo L0
L10:
        sixthValue = values(ConstantTable2.ConstantHashValue(8), column)
        stateX = 1
        GoTo L0
L11:
        sixthValue = Math.Abs(Fix(-sixthValue))
        stateX = 29
        GoTo L0
L12:
        values(ConstantTable2.ConstantHashValue(8), column) = sixthValue
L13:
        fifthValue = values(ConstantTable2.ConstantHashValue(15), column)
        GoTo L15
L14:
        ' Second dispatcher: it normalizes fifthValue, writes it back to row
        ' ConstantHashValue(15), sets both result markers and then exits.
        stateY = stateY Xor ConstantTable2.ConstantHashValue(678)
        Select Case stateY
            Case 184
                firstResult = ConstantTable2.ConstantKeyValue(9)
                stateY = 15
                GoTo L14
            Case 185
                values(ConstantTable2.ConstantHashValue(15), column) = fifthValue
                stateY = 13
                GoTo L14
            Case 186
                secondResult = ConstantTable2.ConstantKeyValue(9)
                stateY = 9
                GoTo L14
            Case 187
                fifthValue = Math.Abs(Fix(-fifthValue))
                GoTo L17
            Case 188
                Exit Sub
        End Select
L15:
        stateY = ConstantTable2.ConstantHashValue(18)
        GoTo L14
L17:
        stateY = 12
        GoTo L14
    End Sub

    ''' <summary>
    ''' Loads the working record from the raw inputs. P1, P0 and Alpha are stored as
    ''' ConstantKeyValue(0) minus p1Input, p0Input and alphaInput, Beta is stored likewise from
    ''' betaInput, and Power as the complement of Beta. Finish and iter are reset, sampleSize is
    ''' copied into N, and Old1 and Old2 are marked with ConstantKeyValue(9). AltHypo2 is turned
    ''' into the direction AltHypo that the other methods read. Exact runs end by computing the
    ''' critical value, so R0 and ActAlpha match the new inputs.
    ''' </summary>
    Private Sub InitializeParameters(ByRef selector As Integer, ByRef sampleSize As Double, ByRef p1Input As Double, ByRef p0Input As Double, ByRef betaInput As Double, ByRef alphaInput As Double, ByRef criticalCount As Integer, ByRef data As PowerTypes.PASSProp1aType, ByRef props As PowerTypes.PassProp1Type)
        Dim hypothesis As PASS_2025.Enums._AltHypo2
        Dim stateN As Integer
        Dim stateR As Integer
        Dim stateX As Integer
        data.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        stateR = stateR Xor ConstantTable2.ConstantHashValue(191)
        GoTo L2
L1:
        stateX = stateX Xor ConstantTable2.ConstantHashValue(681)
        Select Case stateX
            Case 184
                Select Case stateR
                    Case -184
                        GoTo L4
                    Case -183
                        GoTo L5
                    Case -182
                        GoTo L6
                    Case -181
                        GoTo L7
                    Case -180
                        GoTo L8
                    Case -179
                        GoTo L9
                End Select
                GoTo L16
            Case 185
                GoTo L3
            Case 186
                GoTo L0
        End Select
L2:
        stateX = ConstantTable2.ConstantHashValue(18)
        GoTo L1
L3:
        stateR = SampleSizeCalculator2.SelectConstant(84)
        stateX = 12
        GoTo L1
L16:
        stateX = 15
        GoTo L1
L4:
        data.P1 = ConstantTable2.ConstantKeyValue(0) - p1Input
        stateR = -3
        GoTo L0
L5:
        data.P0 = ConstantTable2.ConstantKeyValue(0) - p0Input
        stateR = -1
        GoTo L0
L6:
        ' If data.N is below ConstantKeyValue(0), the sequence continues toward the step at L9
        ' that sets it to ConstantKeyValue(0); otherwise it skips to L10.
        If Not (data.N < ConstantTable2.ConstantKeyValue(0)) Then
            GoTo L10
        End If
        stateR = -7
        GoTo L0
L7:
        data.N = sampleSize
        stateR = SampleSizeCalculator2.SelectConstant(70)
        GoTo L0
L8:
        data.iter = ConstantTable2.ConstantHashValue(0)
        stateR = -4
        GoTo L0
L9:
        data.N = ConstantTable2.ConstantKeyValue(0)
L10:
        data.Alpha = ConstantTable2.ConstantKeyValue(0) - alphaInput
        GoTo L12
L11:
        stateN = stateN Xor ConstantTable2.ConstantHashValue(271)
        Select Case stateN
            Case -183
                ' Old1 and Old2 start at the same marker used for failed results, so the history
                ' in UpdateSearchBounds does not begin with a leftover N from an earlier run.
                data.Old1 = ConstantTable2.ConstantKeyValue(9)
                stateN = -32
                GoTo L11
            Case -182
                If hypothesis = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L14
                End If
                stateN = -1
                GoTo L11
            Case -181
                data.Power = ConstantTable2.ConstantKeyValue(0) - data.Beta
                stateN = -26
                GoTo L11
            Case -180
                If hypothesis = ConstantTable2.ConstantHashValue(1) Then
                    GoTo L13
                End If
                stateN = -27
                GoTo L11
            Case -179
                data.Beta = ConstantTable2.ConstantKeyValue(0) - betaInput
                stateN = -28
                GoTo L11
            Case -178
                hypothesis = props.AltHypo2
                stateN = -29
                GoTo L11
            Case -177
                data.Old2 = ConstantTable2.ConstantKeyValue(9)
                stateN = -31
                GoTo L11
            Case -176
                GoTo L15
        End Select
L12:
        stateN = SampleSizeCalculator2.SelectConstant(71)
        GoTo L11
L13:
        ' When AltHypo2 is ConstantHashValue(1), the data choose the direction: P1 above P0
        ' selects ConstantHashValue(1), otherwise ConstantHashValue(2). These P values are the
        ' complemented ones stored above, not the raw inputs.
        If data.P1 > data.P0 Then
            props.AltHypo = ConstantTable2.ConstantHashValue(1)
        Else
            props.AltHypo = ConstantTable2.ConstantHashValue(2)
        End If
        GoTo L15
L14:
        ' An AltHypo2 of ConstantHashValue(2) fixes the direction at ConstantHashValue(12) without
        ' comparing P values.
        props.AltHypo = ConstantTable2.ConstantHashValue(12)
L15:
        ' Exact mode needs R0 before any power call. Approximate mode skips this step because
        ' ComputePower does not read R0 there.
        If props.CalcApproxPower = 0 Then
            ComputeCriticalValue(criticalCount, data, props)
        End If
    End Sub

    ''' <summary>
    ''' Finds an N whose power reaches data.Power, working on a deep copy so that data changes only
    ''' at the end. It grows highN by the factor ConstantKeyValue(20), capped at PopN, until the
    ''' target is met, with the last failing N becoming lowN. It then tries (lowN + highN) /
    ''' ConstantKeyValue(8) until the power gap falls under ConstantKeyValue(29) or both ends round
    ''' up alike. On success data is re-evaluated at the rounded-up high end; otherwise N, Power and
    ''' Alpha get the ConstantKeyValue(9) marker.
    ''' </summary>
    Private Sub BisectSampleSize(ByRef fixedCount As Integer, ByRef data As PowerTypes.PASSProp1aType, ByRef props As PowerTypes.PassProp1Type, ByRef panel As PASS_2025.PanelFrm)
        Dim highN As Double
        Dim lowN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim trial As PowerTypes.PASSProp1aType
        Dim found As Integer
        Dim iteration As Integer
        Dim highPower As Double
        Dim lowPower As Double
        Dim pass As Integer
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer
        GoTo L1
L0:
        ' Sets the first upper trial highN, capped at PopN when PopN is above ConstantKeyValue(5).
        stateA = stateA Xor ConstantTable2.ConstantHashValue(636)
        Select Case stateA
            Case 172
                highN = ConstantTable2.ConstantKeyValue(19)
                GoTo L10
            Case 173
                If Not (props.PopN > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L3
                End If
                stateA = 30
                GoTo L0
            Case 174
                GoTo L2
        End Select
L1:
        stateA = ConstantTable2.ConstantHashValue(30)
        GoTo L0
L2:
        highN = Math.Min(highN, props.PopN)
L3:
        ' DeepCopy keeps the trial evaluations from overwriting data, whose Power field every
        ' trial is compared against.
        trial = WindowHelpers.DeepCopy(data)
        found = ConstantTable2.ConstantHashValue(0)
        ' When P0 equals P1, found stays unset, so the routine falls through to the failure
        ' markers.
        If trial.P0 <> trial.P1 Then
            For iteration = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                trial.N = highN
                If props.CalcApproxPower = 0 Then
                    ComputeCriticalValue(fixedCount, trial, props)
                End If
                ComputePower(fixedCount, trial, props)
                ' The first highN that reaches the target ends the expansion with the bracket
                ' [lowN, highN].
                If trial.PowerTrial >= data.Power Then
                    highN = trial.N
                    found = ConstantTable2.ConstantHashValue(1)
                    Exit For
                End If
                highN *= ConstantTable2.ConstantKeyValue(20)
                GoTo L5
L4:
                ' After a miss, the tested N becomes lowN, and the grown highN is capped at PopN
                ' when PopN is above ConstantKeyValue(5).
                stateB = stateB Xor ConstantTable2.ConstantHashValue(50)
                Select Case stateB
                    Case -179
                        If Not (props.PopN > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L7
                        End If
                        stateB = -29
                        GoTo L4
                    Case -178
                        lowN = trial.N
                        stateB = -31
                        GoTo L4
                    Case -177
                        GoTo L6
                End Select
L5:
                stateB = SampleSizeCalculator2.SelectConstant(71)
                GoTo L4
L6:
                highN = Math.Min(highN, props.PopN)
L7:
                ' Expansion stops once lowN passes GlobalState.MaxSampleSize. found stays unset,
                ' which leads to the failure markers.
                If lowN > GlobalState.MaxSampleSize Then
                    Exit For
                End If
            Next
        End If
        If found = ConstantTable2.ConstantHashValue(1) Then
            highPower = ConstantTable2.ConstantKeyValue(20)
            lowPower = ConstantTable2.ConstantKeyValue(27)
            For pass = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                ' Each pass logs the rounded-up trial N to the notes box, labelled by whether the
                ' approximation is in use.
                trial.N = (lowN + highN) / ConstantTable2.ConstantKeyValue(8)
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, If(CBool(props.CalcApproxPower), StringTable.GetString(1832990), StringTable.GetString(1833011)) & StringTable.GetString(1820883) & Math.Ceiling(trial.N))
                If props.CalcApproxPower = 0 Then
                    ComputeCriticalValue(fixedCount, trial, props)
                End If
                ComputePower(fixedCount, trial, props)
                ' Each trial replaces the end of the bracket on its own side of the target,
                ' together with that end's power.
                If trial.PowerTrial >= data.Power Then
                    highN = trial.N
                    highPower = trial.PowerTrial
                Else
                    lowN = trial.N
                    lowPower = trial.PowerTrial
                End If
                ' The search stops when the powers at the two ends differ by less than
                ' ConstantKeyValue(29) or when both ends round up to the same integer; for
                ' example, lowN 57.3 and highN 57.9 both give 58.
                If highPower - lowPower < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(highN) = Math.Ceiling(lowN) Then
                    Exit For
                End If
                If props.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And Math.Ceiling(highN) - Math.Ceiling(lowN) <= ConstantTable2.ConstantKeyValue(0) Then
                    Exit For
                End If
            Next
            ' The high end is the one whose power met the target, and it is rounded up. data is
            ' then re-evaluated at that N, so its R0, actual alpha and power match the returned
            ' size.
            data.N = Math.Ceiling(highN)
            If props.CalcApproxPower = 0 Then
                ComputeCriticalValue(fixedCount, data, props)
            End If
            ComputePower(fixedCount, data, props)
            Exit Sub
        End If
        ' On the failure path, N, Power and Alpha are set to the ConstantKeyValue(9) marker by the
        ' sequence below; FindSampleSize reads data.N afterwards.
        data.N = ConstantTable2.ConstantKeyValue(9)
        GoTo L9
L8:
        stateC = stateC Xor ConstantTable2.ConstantHashValue(61)
        Select Case stateC
            Case -179
                data.Power = ConstantTable2.ConstantKeyValue(9)
                stateC = -2
                GoTo L8
            Case -178
                data.Alpha = ConstantTable2.ConstantKeyValue(9)
                GoTo L11
            Case -177
                Exit Sub
        End Select
L9:
        stateC = Support.ValueSource.SeedKey(80)
        GoTo L8
L10:
        stateA = 29
        GoTo L0
L11:
        stateC = -4
        GoTo L8
    End Sub

    ''' <summary>
    ''' The explicit values 0 through 3 keep each member's integer code fixed regardless of
    ''' declaration order.
    ''' </summary>
    Private Enum ModelKind As Integer
        Linear = 0
        Quadratic = 1
        Exponential = 2
        Cubic = 3
    End Enum

    ''' <summary>
    ''' The fixed integer codes 0 through 3 name the N, Alpha, Power and Beta results and stay
    ''' stable even if members are reordered.
    ''' </summary>
    Private Enum ResultField As Integer
        N = 0
        Alpha = 1
        Power = 2
        Beta = 3
    End Enum
End Module
