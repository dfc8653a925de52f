''' <summary>
''' Solves one-proportion power problems by repeated trials: SolveSampleSize searches for the
''' smallest N that reaches the target power, and SolveAlternativeProportion searches for the P1
''' that does. Both work on a deep copy of Prop1a, first widening a bracket by a growth factor and
''' then halving it, and call PowerCalculator10 for every trial. Each trial point is written to the
''' panel notes. Results go back to Prop1a by reference, and failure is marked with
''' ConstantKeyValue(9). LoadScenario fills Prop1a from one column of Output6, and
''' ResolveAltHypoDirections sets Prop1.AltHypoDirection from the hypothesis settings.
''' </summary>
Module PowerSolver2

    Private Sub SolveSampleSize(ByRef Prop1a As PowerTypes.PASSProp1aType, ByRef Prop1 As PowerTypes.PassProp1Type, ByRef p As PASS_2025.PanelFrm)
        ' Limit1 holds the largest N known to fall short of the target power. It becomes the
        ' failing end of the bisection bracket.
        Dim Limit1 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim Limit2 As Double
        Dim Q As Integer
        Dim XXXX As PowerTypes.PASSProp1aType
        Dim I As Integer
        Dim Test As Double
        Dim TestResult As Double
        Dim K As Integer
        Dim Power1 As Double
        Dim NewLimit As Double

        ' Test is the current trial N. When PopN is above ConstantKeyValue(5), the population size
        ' caps it; otherwise PopN is ignored.
        Test = ConstantTable2.ConstantKeyValue(19)

        If Prop1.PopN <= ConstantTable2.ConstantKeyValue(5) Then GoTo label2A
        Test = Math.Min(Test, Prop1.PopN)

label2A:

        ' Trials change N and PowerTrial on this copy, so the caller's record changes only once
        ' the final answer is known.
        XXXX = WindowHelpers.DeepCopy(Prop1a)
        ' Q becomes ConstantHashValue(1) only when a trial reaches the target power; any other
        ' value sends control to the failure branch.
        Q = ConstantTable2.ConstantHashValue(0)

        With XXXX
            ' When P0 equals P1 no trial runs, Q stays unset, and the result is a failure.
            If .P0 <> .P1 Then
                For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                    .N = Test
                    ' The rejection thresholds depend on N, so in exact mode they must be
                    ' recomputed before each power evaluation.
                    If (Prop1.CalcApproxPower) = False Then PowerCalculator10.ComputeRejectionThresholds(XXXX, Prop1)
                    PowerCalculator10.ComputeTestPower(XXXX, Prop1)
                    TestResult = .PowerTrial
                    If TestResult >= Prop1a.Power Then
                        Test = .N
                        Q = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    ' A failing N grows by the factor ConstantKeyValue(20), and Limit1 keeps the N
                    ' that just failed.
                    Test = Test * ConstantTable2.ConstantKeyValue(20)
                    Limit1 = .N

                    If Prop1.PopN <= ConstantTable2.ConstantKeyValue(5) Then GoTo label3

                    Test = Math.Min(Test, Prop1.PopN)

label3:

                    ' Growth stops once the last failing N passes GlobalState.SampleSizeCeiling. Q then stays
                    ' unset, and the failure branch is taken.
                    If Limit1 > GlobalState.SampleSizeCeiling Then Exit For

                Next I
            End If
        End With

        If Q <> ConstantTable2.ConstantHashValue(1) Then GoTo label6

        ' Limit2 and NewLimit hold the powers at the passing and failing ends of the bracket.
        ' Their gap is one of the stopping tests.
        Limit2 = ConstantTable2.ConstantKeyValue(20)
        NewLimit = ConstantTable2.ConstantKeyValue(27)

        For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

            With XXXX
                ' The midpoint is left unrounded for the trial, while the notes show it rounded
                ' up.
                .N = (Limit1 + Test) / ConstantTable2.ConstantKeyValue(8)

                If Prop1.CalcApproxPower Then
                    RichTextFormatter.InsertTaggedText(p.RichTextBox_Notes, StringTable.GetString(2351998) & StringTable.GetString(2351977) & CStr(Math.Ceiling(.N)))
                Else
                    RichTextFormatter.InsertTaggedText(p.RichTextBox_Notes, StringTable.GetString(2351931) & StringTable.GetString(2351977) & CStr(Math.Ceiling(.N)))
                End If

                If Prop1.CalcApproxPower = False Then PowerCalculator10.ComputeRejectionThresholds(XXXX, Prop1)
                PowerCalculator10.ComputeTestPower(XXXX, Prop1)
                Power1 = .PowerTrial
                ' A passing midpoint replaces the upper end and a failing one replaces the lower
                ' end, so Test always holds an N that met the target.
                If Power1 >= Prop1a.Power Then
                    Test = .N
                    Limit2 = Power1
                Else
                    Limit1 = .N
                    NewLimit = Power1
                End If

                ' The search stops when the power gap drops below ConstantKeyValue(29) or when
                ' both ends round up to the same whole N.
                If Limit2 - NewLimit < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(Test) = Math.Ceiling(Limit1) Then Exit For

                ' In exact mode it also stops once the rounded ends are within ConstantKeyValue(0)
                ' of each other.
                If Prop1.CalcApproxPower = ConstantTable2.ConstantHashValue(0) And Math.Ceiling(Test) - Math.Ceiling(Limit1) <= ConstantTable2.ConstantKeyValue(0) Then Exit For

            End With

        Next K

        ' The answer is the passing end rounded up. Thresholds and power are then recomputed on
        ' the caller's record, so PowerTrial matches the reported N.
        Prop1a.N = Math.Ceiling(Test)
        If Prop1.CalcApproxPower = False Then PowerCalculator10.ComputeRejectionThresholds(Prop1a, Prop1)
        PowerCalculator10.ComputeTestPower(Prop1a, Prop1)

        Exit Sub

label6:

        ' On failure, N, Power and Alpha are all set to the marker ConstantKeyValue(9).
        Prop1a.N = ConstantTable2.ConstantKeyValue(9)
        Prop1a.Power = ConstantTable2.ConstantKeyValue(9)
        Prop1a.Alpha = ConstantTable2.ConstantKeyValue(9)
    End Sub


    ''' <summary>
    ''' Finds the P1 that reaches the target power by bisection, with Prop1.Search choosing the
    ''' starting bracket. Rejection thresholds are never recomputed here: every trial uses those
    ''' already in Prop1a, copied into PX. Search values other than 0 and ConstantHashValue(1) leave
    ''' Prop1a unchanged.
    ''' </summary>
    Private Sub SolveAlternativeProportion(ByRef Prop1a As PowerTypes.PASSProp1aType, ByRef Prop1 As PowerTypes.PassProp1Type, ByRef p As PASS_2025.PanelFrm)
        Dim Direct As Double
        Dim Alternate As Double
        Dim PX As PowerTypes.PASSProp1aType
        Dim I As Integer
        Dim Q As Integer
        Dim Power1 As Double
        Dim K As Integer
        Dim N2 As Double
        Dim Power2 As Double
        Dim SearchMode As Integer

        SearchMode = Prop1.Search

        If SearchMode = 0 Then

            ' Alternate is the end expected to pass and Direct the end expected to fail, offset
            ' from P0 by ConstantKeyValue(18).
            Alternate = ConstantTable2.ConstantKeyValue(18)
            Direct = Prop1a.P0 - ConstantTable2.ConstantKeyValue(18)

            PX = WindowHelpers.DeepCopy(Prop1a)

            With PX
                .P1 = Alternate
                PowerCalculator10.ComputeTestPower(PX, Prop1)

                ' Bisection runs only if the starting Alternate gives power strictly above the
                ' target; otherwise the result is a failure.
                If Not (.PowerTrial > Prop1a.Power) Then GoTo label2

                ' Power1 and N2 hold the powers at the failing and passing ends, and their gap
                ' decides when to stop.
                Power1 = ConstantTable2.ConstantKeyValue(27)
                N2 = ConstantTable2.ConstantKeyValue(20)

                ' At most ConstantHashValue(32) halvings run, so the bracket may still be wider
                ' than the tolerance when the loop ends.
                For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)

                    .P1 = (Alternate + Direct) / ConstantTable2.ConstantKeyValue(8)
                    RichTextFormatter.InsertTaggedText(p.RichTextBox_Notes, StringTable.GetString(2352111) & CStr(.P1))
                    PowerCalculator10.ComputeTestPower(PX, Prop1)
                    Power2 = .PowerTrial
                    If Power2 >= Prop1a.Power Then
                        Alternate = .P1
                        N2 = .PowerTrial
                    Else
                        Direct = .P1
                        Power1 = .PowerTrial
                    End If

                    If N2 - Power1 < ConstantTable2.ConstantKeyValue(29) Then Exit For

                Next K

                ' The passing end is taken as the answer and its power is recomputed. Only
                ' PowerTrial and P1 are copied back to Prop1a.
                .P1 = Alternate
                PowerCalculator10.ComputeTestPower(PX, Prop1)
                Prop1a.PowerTrial = .PowerTrial
                Prop1a.P1 = .P1

            End With

        ElseIf SearchMode = ConstantTable2.ConstantHashValue(1) Then

            ' Here Direct starts just above P0, and Alternate starts at ConstantKeyValue(0) and
            ' grows until a trial passes.
            Direct = Prop1a.P0 + ConstantTable2.ConstantKeyValue(18)
            Alternate = ConstantTable2.ConstantKeyValue(0)


            PX = WindowHelpers.DeepCopy(Prop1a)

            With PX
                Q = ConstantTable2.ConstantHashValue(0)

                For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)

                    .P1 = Alternate
                    PowerCalculator10.ComputeTestPower(PX, Prop1)
                    Power1 = .PowerTrial
                    If Power1 >= Prop1a.Power Then
                        Alternate = .P1
                        Q = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    ' A failing Alternate is multiplied by ConstantKeyValue(20), and Direct keeps
                    ' the value that just failed, which keeps the bracket valid for the halving
                    ' below.
                    Alternate = Alternate * ConstantTable2.ConstantKeyValue(20)
                    Direct = .P1

                Next I

                ' If no grown value reached the target, the result is a failure.
                If Q <> ConstantTable2.ConstantHashValue(1) Then GoTo label2

                N2 = ConstantTable2.ConstantKeyValue(20)
                Power1 = ConstantTable2.ConstantKeyValue(27)

                For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)

                    .P1 = (Direct + Alternate) / ConstantTable2.ConstantKeyValue(8)
                    RichTextFormatter.InsertTaggedText(p.RichTextBox_Notes, StringTable.GetString(2352111) & CStr(.P1))
                    PowerCalculator10.ComputeTestPower(PX, Prop1)
                    Power2 = .PowerTrial
                    If Power2 >= Prop1a.Power Then
                        Alternate = .P1
                        N2 = .PowerTrial
                    Else
                        Direct = .P1
                        Power1 = .PowerTrial
                    End If

                    If N2 - Power1 < ConstantTable2.ConstantKeyValue(29) Then Exit For

                Next K

                .P1 = Alternate
                PowerCalculator10.ComputeTestPower(PX, Prop1)
                Prop1a.PowerTrial = .PowerTrial
                Prop1a.P1 = .P1

            End With

        End If

        Exit Sub

label2:

        ' On failure, PowerTrial and P1 are set to the marker ConstantKeyValue(9).
        Prop1a.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        Prop1a.P1 = ConstantTable2.ConstantKeyValue(9)
    End Sub


    ''' <summary>
    ''' Fills Prop1a from column wSheet of Output6, taking the rows chosen by ConstantHashValue
    ''' indices. It sets Prop1.AltHypo and, in exact mode, the rejection thresholds.
    ''' </summary>
    Private Sub LoadScenario(ByRef wSheet As Integer, ByRef Output6 As Double(,), ByRef Prop1a As PowerTypes.PASSProp1aType, ByRef Prop1 As PowerTypes.PassProp1Type)
        Dim K As Integer
        Dim ID As Integer

        Prop1a.Finish = ConstantTable2.ConstantHashValue(0)

        Prop1a.P0 = Output6(ConstantTable2.ConstantHashValue(1), wSheet)

        Prop1a.iter = ConstantTable2.ConstantHashValue(0)

        K = ConstantTable2.ConstantHashValue(0)
        ' P1 is derived from the Output6 value together with P0, so P0 must be loaded first.
        PowerCalculator10.DeriveBoundedValue(K, Prop1.ParmType, Output6(ConstantTable2.ConstantHashValue(2), wSheet), Prop1a.P0, Prop1a.P1, ID)


        Prop1a.N = Output6(ConstantTable2.ConstantHashValue(12), wSheet)
        ' N is raised to at least ConstantKeyValue(0).
        If Prop1a.N < ConstantTable2.ConstantKeyValue(0) Then Prop1a.N = ConstantTable2.ConstantKeyValue(0)
        Prop1a.Alpha = Output6(ConstantTable2.ConstantHashValue(7), wSheet)

        With Prop1a
            .Beta = Output6(ConstantTable2.ConstantHashValue(15), wSheet)
            ' Power is derived as ConstantKeyValue(0) minus Beta rather than read from Output6.
            .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)

            Select Case Prop1.AltHypo2
                Case ConstantTable2.ConstantHashValue(1)
                    ' The side is chosen by comparing P1 with P0; P1 equal to P0 takes the
                    ' ConstantHashValue(2) side.
                    If .P1 > .P0 Then
                        Prop1.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
                    Else
                        Prop1.AltHypo = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypo)
                    End If

                Case ConstantTable2.ConstantHashValue(2)
                    Prop1.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
                Case Else
            End Select

        End With

        ' In exact mode the thresholds are computed once for the loaded values; in approximate
        ' mode none are computed.
        If Prop1.CalcApproxPower Then
        Else
            PowerCalculator10.ComputeRejectionThresholds(Prop1a, Prop1)
        End If

    End Sub

    ''' <summary>
    ''' Sets Prop1.AltHypoDirection. When SolveFor is ConstantHashValue(2), the direction follows
    ''' Search. Otherwise it is built up from every pair of P1 and P0 values, each checked through
    ''' its derived Delta.
    ''' </summary>
    Private Sub ResolveAltHypoDirections(ByVal AltDirArr As Integer(), ByVal P0Array As Double(), ByVal P1Array As Double(), ByRef Prop1 As PowerTypes.PassProp1Type)
        Dim Delta As Double
        Dim Final As Integer
        Dim K As Integer
        Dim J As Integer
        Dim Code As Integer
        Dim ID As Integer

        Select Case Prop1.AltHypo2
            Case ConstantTable2.ConstantHashValue(1)
                If Prop1.SolveFor = ConstantTable2.ConstantHashValue(2) Then

                    If Prop1.Search = ConstantTable2.ConstantHashValue(1) Then
                        Prop1.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypoDirection2)
                    Else
                        Prop1.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypoDirection2)
                    End If

                Else

                    ' The first two entries of AltDirArr give the number of P1 values and P0
                    ' values to pair.
                    Final = AltDirArr(ConstantTable2.ConstantHashValue(1))

                    For K = ConstantTable2.ConstantHashValue(1) To Final

                        For J = ConstantTable2.ConstantHashValue(1) To AltDirArr(ConstantTable2.ConstantHashValue(2))

                            Code = ConstantTable2.ConstantHashValue(0)
                            PowerCalculator10.DeriveBoundedValue(Code, Prop1.ParmType, P0Array(J), P1Array(K), Delta, ID)
                            ' The current direction is passed back in, so each pair refines the
                            ' running result instead of replacing it.
                            Prop1.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(Delta, P1Array(K), Prop1.AltHypoDirection)
                            ' Once the direction equals ConstantHashValue(12), the remaining pairs
                            ' are not examined.
                            If Prop1.AltHypoDirection = ConstantTable2.ConstantHashValue(12) Then Exit Sub

                        Next J
                    Next K

                End If

            Case ConstantTable2.ConstantHashValue(2)
                ' When AltHypo2 is ConstantHashValue(2), the direction is fixed regardless of the
                ' data.
                Prop1.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._AltHypoDirection2)
            Case Else
        End Select

    End Sub

End Module
