''' <summary>
''' Finds sample sizes and detectable P1 values by repeatedly calling PowerCalculator10 until a
''' target power is met, loads one column of an argument array into the parameter record, and adds
''' footnotes that describe how power was computed. LoadArgumentValues fills parms from a column of
''' tempArray and derives Power from Beta. The two search routines then work on a separate trial
''' record, write each bisection value to the panel's notes box, and store only the final N or P1
''' and its power back into parms. options.CalcApproxPower is shared by all four routines. When it
''' is zero, rejection thresholds are recomputed before power is evaluated, and it also selects the
''' footnote wording. options.PopN compared with ConstantKeyValue(5) both caps N and chooses the
''' footnote wording.
''' </summary>
Module PowerSearchHelpers
    ''' <summary>
    ''' Finds the smallest whole N whose power reaches parms.Power. It first grows an upper bound
    ''' until a trial reaches the target. It then bisects between the last failing N and the first
    ''' passing N, and finally stores the rounded-up N with its power in parms. If no upper bound
    ''' passes within the iteration cap, or the lower bound exceeds GlobalState.UpperBound, N gets
    ''' ConstantKeyValue(9) instead.
    ''' </summary>
    Private Sub FindSampleSize(ByRef parms As PowerTypes.PASSProp1aType, ByRef options As PowerTypes.PassProp1Type, ByRef panel As PASS_2025.PanelFrm)

        Dim upperN As Double
        ' lowerN starts at a constant and is afterwards only replaced by an N whose power has
        ' already fallen short of the target.
        Dim lowerN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim selector As Integer
        Dim state As Integer
        Dim resetState As Integer

        ' The selector loop sets the starting upper bound from ConstantKeyValue(19). When PopN
        ' exceeds ConstantKeyValue(5), it caps that bound at PopN, so the search never tries more
        ' than PopN subjects. Otherwise it leaves the loop at the PopN test.
        selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        Do
            selector = selector Xor ConstantTable2.ConstantHashValue(50)
            Select Case selector
                Case -182
                    If Not (options.PopN > ConstantTable2.ConstantKeyValue(5)) Then Exit Do
                    selector = -32
                Case -181
                    upperN = ConstantTable2.ConstantKeyValue(19)
                    selector = -26
                Case -180
                    upperN = Math.Min(upperN, options.PopN)
                    Exit Do
                Case Else
                    selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            End Select
        Loop

        Dim trial As PowerTypes.PASSProp1aType
        Dim found As Integer
        Dim iter As Integer
        Dim upperPower, lowerPower As Double
        Dim pass As Integer

        ' All trial evaluations run on trial, and parms is written only after the search has
        ' finished.
        trial = WindowHelpers.DeepCopy(parms)

        ' found records whether some upper bound reached the target power. iter limits the number
        ' of expansion passes to ConstantHashValue(541).
        found = ConstantTable2.ConstantHashValue(0)
        iter = ConstantTable2.ConstantHashValue(1)
        Do
            trial.N = upperN
            ' With exact power (CalcApproxPower zero), thresholds are rebuilt for each new N
            ' before power is evaluated. Approximate power skips this step.
            If Not (options.CalcApproxPower <> 0) Then PowerCalculator10.ComputeRejectionThresholds(trial, options)
            PowerCalculator10.ComputeTestPower(trial, options)
            ' The first N whose power meets the target becomes the fixed upper bound for
            ' bisection.
            If trial.PowerTrial >= parms.Power Then
                upperN = trial.N
                found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            ' This N fell short, so the bound is scaled by a constant factor. The dispatch loop
            ' below then records the failed N as lowerN and caps the new bound at PopN when PopN
            ' exceeds the threshold.
            upperN = upperN * ConstantTable2.ConstantKeyValue(20)

            state = TrialBoundsThree.GetCaseValue(103)
            Do
                state = state Xor ConstantTable2.ConstantHashValue(49)
                Select Case state
                    Case -183
                        If Not (options.PopN > ConstantTable2.ConstantKeyValue(5)) Then Exit Do
                        state = -32
                    Case -182
                        lowerN = trial.N
                        state = -30
                    Case -181
                        upperN = Math.Min(upperN, options.PopN)
                        Exit Do
                    Case Else
                        state = TrialBoundsThree.GetCaseValue(103)
                End Select
            Loop

            ' Growth stops once even the failing lower bound is above GlobalState.UpperBound.
            ' found is then still unset, so the failure branch runs.
            If lowerN > GlobalState.UpperBound Then Exit Do
            iter = iter + ConstantTable2.ConstantHashValue(1)
        Loop While iter <= ConstantTable2.ConstantHashValue(541)

        ' The two powers are seeded with constants, and each bisection trial replaces one of them.
        ' The tolerance test therefore measures the gap between the most recent passing and
        ' failing trials.
        If found = ConstantTable2.ConstantHashValue(1) Then
            upperPower = ConstantTable2.ConstantKeyValue(20)
            lowerPower = ConstantTable2.ConstantKeyValue(27)

            pass = ConstantTable2.ConstantHashValue(1)
            Do
                ' The bisection point is usually fractional, so the notes line shows its ceiling,
                ' which is the N that would actually be reported.
                trial.N = (lowerN + upperN) / ConstantTable2.ConstantKeyValue(8)
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, (If(options.CalcApproxPower <> ConstantTable2.ConstantHashValue(0), StringTable.GetString(2294005), StringTable.GetString(2293887))) & StringTable.GetString(2293980) & Math.Ceiling(trial.N))
                If Not (options.CalcApproxPower <> 0) Then PowerCalculator10.ComputeRejectionThresholds(trial, options)
                PowerCalculator10.ComputeTestPower(trial, options)
                ' A passing trial moves the upper bound and a failing one moves the lower bound.
                ' upperN therefore always holds an N that has met the target.
                If trial.PowerTrial >= parms.Power Then
                    upperN = trial.N
                    upperPower = trial.PowerTrial
                Else
                    lowerN = trial.N
                    lowerPower = trial.PowerTrial
                End If
                ' The loop stops when the power gap falls under ConstantKeyValue(29) or when both
                ' bounds round up to the same integer. For example, bounds of 40.2 and 40.9 both
                ' give 41, so no smaller whole N remains to test.
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(upperN) = Math.Ceiling(lowerN) Then Exit Do
                ' For exact power only, a further stop compares the gap between the rounded-up
                ' bounds with ConstantKeyValue(0).
                If options.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And If(Not (Math.Ceiling(upperN) - Math.Ceiling(lowerN) <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then Exit Do
                pass = pass + ConstantTable2.ConstantHashValue(1)
            Loop While pass <= ConstantTable2.ConstantHashValue(541)
            ' The reported N is the ceiling of the passing bound. Thresholds and power are
            ' recomputed on parms itself so that parms.PowerTrial matches that whole N rather than
            ' the fractional trial.
            parms.N = Math.Ceiling(upperN)
            If Not (options.CalcApproxPower <> 0) Then PowerCalculator10.ComputeRejectionThresholds(parms, options)
            PowerCalculator10.ComputeTestPower(parms, options)
        Else
            ' This is the failure result. The dispatch loop below writes the same constant into
            ' Power and Alpha in the cases it visits, then returns.
            parms.N = ConstantTable2.ConstantKeyValue(9)

            resetState = ConstantTable2.ConstantHashValue(9)
            Do
                resetState = resetState Xor ConstantTable2.ConstantHashValue(191)
                Select Case resetState
                    Case 170
                        parms.Power = ConstantTable2.ConstantKeyValue(9)
                        resetState = 24
                    Case 171
                        parms.Alpha = ConstantTable2.ConstantKeyValue(9)
                        resetState = 30
                    Case 172
                        Return
                    Case Else
                        resetState = ConstantTable2.ConstantHashValue(9)
                End Select
            Loop
        End If
    End Sub


    ''' <summary>
    ''' Finds the P1 value that just reaches parms.Power at the current N. Only P1 changes between
    ''' trials, so rejection thresholds are never recomputed here. Each bisection step is written to
    ''' the notes box, and the result and its power go into parms.P1 and parms.PowerTrial.
    ''' </summary>
    Private Sub FindDetectableP1(ByRef parms As PowerTypes.PASSProp1aType, ByRef options As PowerTypes.PassProp1Type, ByRef panel As PASS_2025.PanelFrm)

        Dim parm0 As Double 'Lower value for P1 search
        Dim parm1 As Double 'Upper value for P1 search
        Dim trialparm As Double
        Dim Found As Integer
        Dim trial As PowerTypes.PASSProp1aType
        Dim powerHigh As Double
        Dim powerLow As Double
        Dim iter, pass As Integer
        Dim state As Integer
        Dim stepState As Integer

        Dim searchKind As Integer
        ' Search picks the direction. Zero bisects between a constant and just below P0.
        ' ConstantHashValue(1) grows a value upward from above P0. Any other nonzero value leaves
        ' parms unchanged.
        searchKind = options.Search
        If searchKind <> 0 Then
            If searchKind = ConstantTable2.ConstantHashValue(1) Then

                'Setup of trial run
                parm0 = parms.P0 + ConstantTable2.ConstantKeyValue(18)

                trialparm = ConstantTable2.ConstantKeyValue(0)  'set start of search
                ' Trials run on trial, and parms receives only the final P1 and power, or the
                ' failure constant.
                trial = WindowHelpers.DeepCopy(parms)
                Found = ConstantTable2.ConstantHashValue(0)
                iter = ConstantTable2.ConstantHashValue(1)

                ' Each time runTrial is set, the next loop pass evaluates power at trialparm
                ' before the state dispatch runs, which gives one expansion step per request.
                Dim runTrial As Boolean = True
                Do
                    If runTrial Then
                        runTrial = False
                        trial.P1 = trialparm
                        PowerCalculator10.ComputeTestPower(trial, options)
                        If trial.PowerTrial >= parms.Power Then
                            trialparm = trial.P1
                            Found = ConstantTable2.ConstantHashValue(1)
                            state = 26
                        Else
                            ' This value fell short, so the candidate is scaled by a constant
                            ' factor for the next expansion step.
                            trialparm = trialparm * ConstantTable2.ConstantKeyValue(20)
                            state = ConstantTable2.ConstantHashValue(87)
                        End If
                    End If

                    ' The dispatch records the last failing P1 as the lower bound parm0, counts
                    ' iterations, and requests another trial while iter is within
                    ' ConstantHashValue(541). It seeds both bisection powers, then either starts
                    ' bisection when Found is set or writes ConstantKeyValue(9) into P1 and
                    ' PowerTrial.
                    state = state Xor ConstantTable2.ConstantHashValue(49)
                    Select Case state
                        Case 177
                            powerHigh = ConstantTable2.ConstantKeyValue(20)
                            state = 30
                        Case 178
                            iter = iter + ConstantTable2.ConstantHashValue(1)
                            state = 29
                        Case 179
                            parm0 = trial.P1
                            state = 25
                        Case 180
                            If Found = ConstantTable2.ConstantHashValue(1) Then
                                state = 26
                            Else
                                parms.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                                parms.P1 = ConstantTable2.ConstantKeyValue(9)
                                Exit Do
                            End If
                        Case 181
                            powerLow = ConstantTable2.ConstantKeyValue(27)
                            state = ConstantTable2.ConstantHashValue(30)
                        Case 182
                            If iter <= ConstantTable2.ConstantHashValue(541) Then
                                runTrial = True
                            Else
                                state = 31
                            End If
                        Case 183
                            'Successive bisections between the bounds
                            pass = ConstantTable2.ConstantHashValue(1)
                            Do
                                ' The bisection point lies between the failing lower bound parm0
                                ' and the passing upper value trialparm.
                                trial.P1 = (parm0 + trialparm) / ConstantTable2.ConstantKeyValue(8)

                                ' The step loop logs the point and computes its power. A failing
                                ' point moves parm0 and powerLow and leaves the loop. A passing
                                ' point records powerHigh and pulls trialparm down to it, so
                                ' trialparm keeps meeting the target.
                                stepState = ConstantTable2.ConstantHashValue(458)
                                Do
                                    stepState = stepState Xor ConstantTable2.ConstantHashValue(633)
                                    Select Case stepState
                                        Case 172
                                            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(2301019) & trial.P1)
                                            stepState = 26
                                        Case 173
                                            PowerCalculator10.ComputeTestPower(trial, options)
                                            stepState = 25
                                        Case 174
                                            If Not (trial.PowerTrial >= parms.Power) Then
                                                parm0 = trial.P1
                                                powerLow = trial.PowerTrial
                                                Exit Do
                                            End If
                                            stepState = ConstantTable2.ConstantHashValue(6)
                                        Case 175
                                            powerHigh = trial.PowerTrial
                                            stepState = 6
                                        Case 176
                                            trialparm = trial.P1
                                            stepState = 24
                                        Case 177
                                            Exit Do
                                        Case Else
                                            stepState = ConstantTable2.ConstantHashValue(458)
                                    End Select
                                Loop

                                ' Bisection ends when the power gap drops under
                                ' ConstantKeyValue(29), or after at most ConstantHashValue(32)
                                ' passes.
                                If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                                pass = pass + ConstantTable2.ConstantHashValue(1)
                            Loop While pass <= ConstantTable2.ConstantHashValue(32)
                            ' trialparm is the last value that met the target. Power is recomputed
                            ' there so that the stored PowerTrial belongs to the stored P1.
                            trial.P1 = trialparm
                            PowerCalculator10.ComputeTestPower(trial, options)

                            parms.PowerTrial = trial.PowerTrial
                            parms.P1 = trial.P1
                            Exit Do
                        Case Else
                            state = ConstantTable2.ConstantHashValue(87)
                    End Select
                Loop
            End If

        Else

            ' This branch looks for P1 below P0. The interval runs from a small constant up to P0
            ' less that same constant.
            parm0 = ConstantTable2.ConstantKeyValue(18) 'Set lower bound
            parm1 = parms.P0 - ConstantTable2.ConstantKeyValue(18) 'Set upper bound

            trial = WindowHelpers.DeepCopy(parms)
            trial.P1 = parm0
            PowerCalculator10.ComputeTestPower(trial, options)
            ' The search runs only if the farthest point, parm0, already has power above the
            ' target. Otherwise both results get ConstantKeyValue(9).
            If trial.PowerTrial > (parms.Power) Then

                powerLow = ConstantTable2.ConstantKeyValue(27)
                powerHigh = ConstantTable2.ConstantKeyValue(20)

                'Successive bisections between the bounds
                pass = ConstantTable2.ConstantHashValue(1)
                Do
                    ' The bisection point lies between the passing bound parm0 and the failing
                    ' bound parm1.
                    trial.P1 = ((parm0 + parm1) / ConstantTable2.ConstantKeyValue(8))

                    ' The step loop logs the point and computes its power. A passing point records
                    ' powerHigh and moves parm0 toward P0. A failing point moves parm1 and
                    ' powerLow. As a result, parm0 always holds a P1 that meets the target.
                    stepState = SampleSizeCalculator2.SelectConstant(70)
                    Do
                        stepState = stepState Xor ConstantTable2.ConstantHashValue(50)
                        Select Case stepState
                            Case -175
                                powerHigh = trial.PowerTrial
                                stepState = -6
                            Case -174
                                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(2301019) & trial.P1)
                                stepState = Support.ValueSource.SeedKey(80)
                            Case -173
                                PowerCalculator10.ComputeTestPower(trial, options)
                                stepState = -7
                            Case -172
                                parm0 = trial.P1
                                stepState = -3
                            Case -171
                                If Not (trial.PowerTrial >= parms.Power) Then
                                    parm1 = trial.P1
                                    powerLow = trial.PowerTrial
                                    Exit Do
                                End If
                                stepState = -8
                            Case -170
                                Exit Do
                            Case Else
                                stepState = SampleSizeCalculator2.SelectConstant(70)
                        End Select
                    Loop

                    If powerHigh - powerLow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                    pass = pass + ConstantTable2.ConstantHashValue(1)
                Loop While pass <= ConstantTable2.ConstantHashValue(32)
                ' The answer is parm0, the passing P1 closest to P0. Its power is recomputed so
                ' that PowerTrial corresponds to it.
                trial.P1 = parm0
                PowerCalculator10.ComputeTestPower(trial, options)

                parms.PowerTrial = trial.PowerTrial
                parms.P1 = trial.P1

            Else
                parms.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                parms.P1 = ConstantTable2.ConstantKeyValue(9)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills parms from column argNo of tempArray, ready for a power or search run. It reads P0,
    ''' P1, N, Alpha and Beta from fixed rows, clears the tracking fields, and derives the target
    ''' Power. It builds rejection thresholds only for exact power, so the search routines can
    ''' evaluate parms directly.
    ''' </summary>
    Private Sub LoadArgumentValues(ByRef argNo As Integer, ByRef tempArray(,) As Double, ByRef parms As PowerTypes.PASSProp1aType, ByRef options As PowerTypes.PassProp1Type)

        Dim resultCode As Integer
        Dim movetake As Integer
        Dim dispatch As Integer
        Dim stepState As Integer
        Dim skipThresholds As Integer

        ' Finish is cleared for each argument column before any values are loaded.
        parms.Finish = ConstantTable2.ConstantHashValue(0)

        ' The dispatch loop clears resultCode before the calls that receive it. It converts the
        ' array entries into P0 with MarginType and P1 with ParmType through
        ' CalculateCombinedValue. It also reads N, raises N to ConstantKeyValue(0) when it is
        ' below that value, and zeroes iter.
        movetake = Support.ValueSource.SeedKey(88)
        dispatch = -10
        Do
            dispatch = dispatch Xor ConstantTable2.ConstantHashValue(637)
            Select Case dispatch
                Case -180
                    Select Case movetake
                        Case -184
                            PowerCalculator10.CalculateCombinedValue(resultCode, options.ParmType, tempArray(ConstantTable2.ConstantHashValue(8), argNo), tempArray(ConstantTable2.ConstantHashValue(2), argNo), parms.P1)
                            movetake = -2
                        Case -183
                            resultCode = ConstantTable2.ConstantHashValue(0)
                            movetake = -8
                        Case -182
                            resultCode = ConstantTable2.ConstantHashValue(0)
                            movetake = TrialBoundsThree.GetCaseValue(97)
                        Case -181
                            parms.iter = ConstantTable2.ConstantHashValue(0)
                            movetake = -6
                        Case -180
                            If Not (parms.N < ConstantTable2.ConstantKeyValue(0)) Then Exit Do
                            movetake = -1
                        Case -179
                            PowerCalculator10.CalculateCombinedValue(resultCode, options.MarginType, tempArray(ConstantTable2.ConstantHashValue(8), argNo), tempArray(ConstantTable2.ConstantHashValue(1), argNo), parms.P0)
                            movetake = -7
                        Case -178
                            parms.N = tempArray(ConstantTable2.ConstantHashValue(12), argNo)
                            movetake = -4
                        Case -177
                            parms.N = ConstantTable2.ConstantKeyValue(0)
                            Exit Do
                        Case Else
                            dispatch = -11
                            Continue Do
                    End Select
                    movetake = movetake Xor ConstantTable2.ConstantHashValue(636)
                    dispatch = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                Case -179
                    movetake = Support.ValueSource.SeedKey(88)
                    dispatch = -10
                Case -178
                    movetake = movetake Xor ConstantTable2.ConstantHashValue(636)
                    dispatch = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                Case Else
                    dispatch = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
            End Select
        Loop

        ' Alpha comes directly from its row of the same column.
        parms.Alpha = tempArray(ConstantTable2.ConstantHashValue(7), argNo)

        ' This loop resets Old1 and Old2 to ConstantKeyValue(9) and reads Beta. It sets Power to a
        ' constant minus Beta, so a larger Beta gives a lower target power. skipThresholds records
        ' whether approximate power is in use.
        stepState = ConstantTable2.ConstantHashValue(6)
        Do
            stepState = stepState Xor ConstantTable2.ConstantHashValue(61)
            Select Case stepState
                Case 178
                    parms.Old1 = ConstantTable2.ConstantKeyValue(9)
                    stepState = 2
                Case 179
                    parms.Old2 = ConstantTable2.ConstantKeyValue(9)
                    stepState = 5
                Case 180
                    If options.CalcApproxPower = 0 Then
                        skipThresholds = 0
                        Exit Do
                    End If
                    stepState = 6
                Case 181
                    parms.Power = ConstantTable2.ConstantKeyValue(0) - parms.Beta
                    stepState = ConstantTable2.ConstantHashValue(12)
                Case 182
                    parms.Beta = tempArray(ConstantTable2.ConstantHashValue(15), argNo)
                    stepState = 4
                Case 183
                    skipThresholds = 1
                    Exit Do
                Case Else
                    stepState = ConstantTable2.ConstantHashValue(6)
            End Select
        Loop

        ' Thresholds are built here only for exact power, which matches the way the search
        ' routines refresh them.
        If skipThresholds = 0 Then PowerCalculator10.ComputeRejectionThresholds(parms, options)
    End Sub

    ''' <summary>
    ''' Adds one footnote to footer describing how power was computed, with the wording chosen by
    ''' footerKind. Approximate power, exact power replaced by an approximation above
    ''' MaxNExactPower, and plain exact power each have their own texts.
    ''' </summary>
    Private Sub AddPowerMethodFooter(ByVal footerKind As Integer, ByRef options As PowerTypes.PassProp1Type, ByRef footer As PassStructures.HeType)
        ' With approximate power, kind 0 gets one text and every other kind gets a second text.
        If options.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            Select Case footerKind
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2299604), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Case Else
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2299652), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
            End Select
            Exit Sub
        End If
        ' c holds the shared wording, chosen by PopN against ConstantKeyValue(5). This is the same
        ' threshold FindSampleSize uses to cap N at PopN.
        Dim c As String = StringTable.GetString(2299811)
        If options.PopN > ConstantTable2.ConstantKeyValue(5) Then c = StringTable.GetString(2299783)
        ' When the approximation stood in for exact power, the note also gives MaxNExactPower.
        ' Kinds outside 0 to 3 add nothing.
        If options.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            Select Case footerKind
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2299894) & c & StringTable.GetString(2299844) & options.MaxNExactPower & StringTable.GetString(2298137), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Case 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2298291) & c & StringTable.GetString(2299844) & options.MaxNExactPower & StringTable.GetString(2298242), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Case 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2298425) & c & StringTable.GetString(2299844) & options.MaxNExactPower & StringTable.GetString(2298391), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Case 3
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2318488) & c & StringTable.GetString(2325277) & options.MaxNExactPower & StringTable.GetString(2325436), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
            End Select

            Exit Sub
        End If
        ' These are the plain exact-power notes. Kind 3 and any unlisted kind add nothing in this
        ' branch.
        Select Case footerKind
            Case 0
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2299894) & c & StringTable.GetString(2325393), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))

                Dim action As Integer
                Dim route As Integer
                Dim selector As Integer

                ' After the first note, this loop may add a second note built from c. It returns
                ' early when SolveFor differs from ConstantHashValue(2).
                action = ConstantTable2.ConstantHashValue(2)
                route = 27 Xor ConstantTable2.ConstantHashValue(191)
                selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                Do
                    selector = selector Xor ConstantTable2.ConstantHashValue(191)
                    Select Case selector
                        Case -175
                            Select Case route
                                Case 173
                                    Select Case action
                                        Case 174
                                            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2323520) & c & StringTable.GetString(2323836), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                                            action = 29 Xor ConstantTable2.ConstantHashValue(52)
                                            route = ConstantTable2.ConstantHashValue(88)
                                            selector = -25
                                        Case 175
                                            If options.SolveFor <> ConstantTable2.ConstantHashValue(2) Then Return
                                            action = 3 Xor ConstantTable2.ConstantHashValue(52)
                                            route = ConstantTable2.ConstantHashValue(88)
                                            selector = -25
                                        Case 176
                                            Return
                                        Case Else
                                            route = 26 Xor ConstantTable2.ConstantHashValue(191)
                                            selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                                    End Select
                                Case 174
                                    action = ConstantTable2.ConstantHashValue(2)
                                    route = 27 Xor ConstantTable2.ConstantHashValue(191)
                                    selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                                Case 175
                                    action = action Xor ConstantTable2.ConstantHashValue(52)
                                    route = ConstantTable2.ConstantHashValue(88)
                                    selector = -25
                                Case Else
                                    selector = -26
                            End Select
                        Case -174
                            route = ConstantTable2.ConstantHashValue(88)
                            selector = -25
                        Case -173
                            route = route Xor ConstantTable2.ConstantHashValue(191)
                            selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                        Case Else
                            selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                    End Select
                Loop
            Case 1
                ' Kinds 1 and 2 add a single exact-power note and return without the extra
                ' handling that kind 0 gets.
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2298291) & c & StringTable.GetString(2325393), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Return
            Case 2
                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2298425) & c & StringTable.GetString(2325393), ConstantTable2.ConstantHashValue(0), footer, ConstantTable2.ConstantHashValue(0))
                Return
        End Select
    End Sub

End Module
