''' <summary>
''' Searches for the sample size or the P1 value at which computed power reaches the target held in
''' aq.Power. The search has two phases: a growth phase that steps a trial value until power is met,
''' then a bracketing phase that narrows between the last failing and the first passing value. Trial
''' values are set on TmpPassProp1 rather than aq, so the target in aq.Power stays fixed while each
''' trial calls PowerCalculator10.ComputeTestPower. In the exact case each trial is preceded by
''' ComputeRejectionThresholds. Separately, a trial record is filled from one column of an input
''' grid, and footer notes about the power method are added to a HeType report.
''' </summary>
Module PowerSearchHelpers2
    ''' <summary>
    ''' On success aq.N is the rounded-up smallest passing N found, and aq holds the power
    ''' recomputed at that N. When no N reaches aq.Power within the step limit or the ceiling, aq.N,
    ''' aq.Alpha and aq.Power are all set to ConstantKeyValue(9).
    ''' </summary>
    Private Sub SolveForN(ByRef aq As PowerTypes.PASSProp1aType, ByRef bq As PowerTypes.PassProp1Type, ByRef dq As PASS_2025.PanelFrm)
        Dim N0 As Double
        ' Beta is reused as the lower bound of the bracket, the last N whose power fell short; if
        ' the very first trial already passes, it keeps this starting value.
        Dim Beta As Double = ConstantTable2.ConstantKeyValue(26)
        Dim Old1Old, OldOld As Double
        Dim indxp, idxn, indxn As Integer
        Dim TmpPassProp1 As PowerTypes.PASSProp1aType
        Dim Tmp As Object

        'Find first N at which power can be calculated.
        N0 = ConstantTable2.ConstantKeyValue(19)
        ' A PopN above ConstantKeyValue(5) caps every trial N, so no trial exceeds PopN.
        If bq.PopN > ConstantTable2.ConstantKeyValue(5) Then
            N0 = Math.Min(N0, bq.PopN)
        End If

        Tmp = aq
        TmpPassProp1 = WindowHelpers.DeepCopy(Tmp)
        aq = Tmp

        indxp = 0
        idxn = 1
        Do
            TmpPassProp1.N = N0

            ' In the exact case, rejection thresholds are recomputed for each trial N before its
            ' power is computed; they are skipped when approximate power is used.
            If bq.CalcApproxPower = False Then
                PowerCalculator10.ComputeRejectionThresholds(TmpPassProp1, bq)
            End If

            PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)

            If TmpPassProp1.PowerTrial >= aq.Power Then
                N0 = TmpPassProp1.N
                indxp = 1
                Exit Do
            End If

            ' A failing N becomes the new lower bound, and the next trial grows by the factor
            ' ConstantKeyValue(20). Growth is tried at most ConstantHashValue(541) times.
            N0 = N0 * ConstantTable2.ConstantKeyValue(20)
            Beta = TmpPassProp1.N
            If bq.PopN > ConstantTable2.ConstantKeyValue(5) Then
                N0 = Math.Min(N0, bq.PopN)
            End If

            ' Once a failing N passes GlobalState.SampleSizeCeiling the growth stops and indxp stays 0, so the
            ' no-solution branch runs.
            If Beta > GlobalState.SampleSizeCeiling Then Exit Do

            idxn = idxn + 1
        Loop Until idxn > ConstantTable2.ConstantHashValue(541)

        'Search for the smallest N at which the desired power is reached.
        If indxp = 1 Then
            ' Old1Old tracks the power at the passing bound N0 and OldOld the power at the failing
            ' bound Beta. These starting values are replaced as soon as each bound moves.
            Old1Old = ConstantTable2.ConstantKeyValue(20)
            OldOld = ConstantTable2.ConstantKeyValue(27)

            indxn = 1
            Do
                ' Each trial combines both bracket ends divided by ConstantKeyValue(8). A passing
                ' trial replaces the upper bound N0 and a failing one replaces the lower bound
                ' Beta, so the bracket closes in on the smallest passing N.
                TmpPassProp1.N = (Beta + N0) / ConstantTable2.ConstantKeyValue(8)

                ' The note shows the rounded-up trial N, with a prefix chosen by whether
                ' approximate or exact power is used.
                RichTextFormatter.InsertTaggedText(dq.RichTextBox_Notes, If(bq.CalcApproxPower, StringTable.GetString(2509816), StringTable.GetString(2509729)) & StringTable.GetString(2507931) & Math.Ceiling(TmpPassProp1.N))

                If bq.CalcApproxPower = False Then
                    PowerCalculator10.ComputeRejectionThresholds(TmpPassProp1, bq)
                End If
                PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)

                If TmpPassProp1.PowerTrial >= aq.Power Then
                    N0 = TmpPassProp1.N
                    Old1Old = TmpPassProp1.PowerTrial
                Else
                    Beta = TmpPassProp1.N
                    OldOld = TmpPassProp1.PowerTrial
                End If

                ' Stops when the power gap between the bounds falls below ConstantKeyValue(29), or
                ' when both bounds round up to the same integer. For example, N0 = 40.3 and Beta =
                ' 40.1 both give 41, so the search ends and aq.N becomes 41.
                If Old1Old - OldOld < ConstantTable2.ConstantKeyValue(29) Or Math.Ceiling(N0) = Math.Ceiling(Beta) Then
                    Exit Do 'end loop early
                End If
                ' In the exact case the search also ends once the rounded bounds differ by at most
                ' ConstantKeyValue(0).
                If bq.CalcApproxPower = False And Math.Ceiling(N0) - Math.Ceiling(Beta) <= ConstantTable2.ConstantKeyValue(0) Then
                    Exit Do 'solution found, exit loop
                End If

                indxn = indxn + 1
            Loop Until indxn > ConstantTable2.ConstantHashValue(541)

            ' Thresholds and power are recomputed on aq at the rounded-up N, so the reported power
            ' belongs to that integer N, not to the last fractional trial.
            aq.N = Math.Ceiling(N0)
            If bq.CalcApproxPower = False Then
                PowerCalculator10.ComputeRejectionThresholds(aq, bq)
            End If

            PowerCalculator10.ComputeTestPower(aq, bq)
        Else
            'No solution for N
            aq.N = ConstantTable2.ConstantKeyValue(9)
            aq.Alpha = ConstantTable2.ConstantKeyValue(9)
            aq.Power = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub
    ''' <summary>
    ''' Only Search 0 and Search 1 do anything; any other nonzero Search leaves aq unchanged. A
    ''' failed search sets aq.P1 and aq.PowerTrial to ConstantKeyValue(9).
    ''' </summary>
    Private Sub SolveForP1(ByRef aq As PowerTypes.PASSProp1aType, ByRef bq As PowerTypes.PassProp1Type, ByRef dq As PASS_2025.PanelFrm)
        Dim P0, P1, Old1Old, Old1, P0d, Pd As Double
        Dim i, j, idxn As Integer
        Dim TmpPassProp1 As PowerTypes.PASSProp1aType
        Dim Tmp As Object

        Select Case bq.Search <> 0
            Case True
                Select Case bq.Search
                    Case 1 ' power
                        ' The lower bound starts at aq.P0 plus ConstantKeyValue(18). P1 starts at
                        ' ConstantKeyValue(0) and grows by the factor ConstantKeyValue(20) after
                        ' each failing trial, at most ConstantHashValue(541) times.
                        P0 = aq.P0 + ConstantTable2.ConstantKeyValue(18)
                        P1 = ConstantTable2.ConstantKeyValue(0)
                        Tmp = aq
                        TmpPassProp1 = WindowHelpers.DeepCopy(Tmp)
                        aq = Tmp
                        j = 0
                        i = 1
                        Do
                            TmpPassProp1.P1 = P1
                            PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)
                            If TmpPassProp1.PowerTrial >= aq.Power Then
                                P1 = TmpPassProp1.P1  ' Store value when solution found
                                j = 1
                                Exit Do
                            End If
                            P1 = P1 * ConstantTable2.ConstantKeyValue(20)
                            ' Each failing trial becomes the new lower bound, so the bracket ends
                            ' up between the last failing and the first passing P1.
                            P0 = TmpPassProp1.P1
                            i = i + 1
                        Loop Until i > ConstantTable2.ConstantHashValue(541)

                        If j = 1 Then
                            Old1Old = ConstantTable2.ConstantKeyValue(20)
                            Old1 = ConstantTable2.ConstantKeyValue(27)
                            idxn = 1
                            Do
                                ' A passing trial moves the upper bound P1 and a failing one moves
                                ' the lower bound P0. The loop stops once the power gap is below
                                ' ConstantKeyValue(29) or after ConstantHashValue(32) steps.
                                TmpPassProp1.P1 = (P0 + P1) / ConstantTable2.ConstantKeyValue(8)
                                RichTextFormatter.InsertTaggedText(dq.RichTextBox_Notes, StringTable.GetString(2508478) & TmpPassProp1.P1)
                                PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)   ' power
                                If TmpPassProp1.PowerTrial >= aq.Power Then
                                    P1 = TmpPassProp1.P1
                                    Old1Old = TmpPassProp1.PowerTrial
                                Else
                                    P0 = TmpPassProp1.P1
                                    Old1 = TmpPassProp1.PowerTrial
                                End If
                                If Old1Old - Old1 < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                                idxn = idxn + 1
                            Loop Until idxn > ConstantTable2.ConstantHashValue(32)

                            ' The result is the passing bound P1, with its power recomputed so
                            ' aq.PowerTrial matches the returned value.
                            TmpPassProp1.P1 = P1
                            PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)
                            aq.PowerTrial = TmpPassProp1.PowerTrial
                            aq.P1 = TmpPassProp1.P1

                        Else
                            aq.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                            aq.P1 = ConstantTable2.ConstantKeyValue(9)
                        End If
                End Select
            Case Else ' alpha
                ' This bracket runs between ConstantKeyValue(18) and aq.P0 less
                ' ConstantKeyValue(18). Power is first checked at the P0d end, and the search runs
                ' only if that power strictly exceeds the target.
                P0d = ConstantTable2.ConstantKeyValue(18)
                Pd = aq.P0 - ConstantTable2.ConstantKeyValue(18)
                Tmp = aq
                TmpPassProp1 = WindowHelpers.DeepCopy(Tmp)
                aq = Tmp

                TmpPassProp1.P1 = P0d
                PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)

                If TmpPassProp1.PowerTrial > aq.Power Then

                    Old1Old = ConstantTable2.ConstantKeyValue(27)
                    Old1 = ConstantTable2.ConstantKeyValue(20)

                    idxn = 1
                    Do
                        TmpPassProp1.P1 = (P0d + Pd) / ConstantTable2.ConstantKeyValue(8)
                        RichTextFormatter.InsertTaggedText(dq.RichTextBox_Notes, StringTable.GetString(2508478) & TmpPassProp1.P1)
                        PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)

                        ' Here the passing side is P0d, so passing trials move it toward Pd, and
                        ' the returned P1 is the last passing value.
                        If TmpPassProp1.PowerTrial >= aq.Power Then
                            P0d = TmpPassProp1.P1
                            Old1 = TmpPassProp1.PowerTrial
                        Else
                            Pd = TmpPassProp1.P1
                            Old1Old = TmpPassProp1.PowerTrial
                        End If

                        If Old1 - Old1Old < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                        idxn = idxn + 1
                    Loop Until idxn > ConstantTable2.ConstantHashValue(32)

                    TmpPassProp1.P1 = P0d

                    PowerCalculator10.ComputeTestPower(TmpPassProp1, bq)

                    aq.PowerTrial = TmpPassProp1.PowerTrial
                    aq.P1 = TmpPassProp1.P1
                Else

                    aq.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    aq.P1 = ConstantTable2.ConstantKeyValue(9)

                End If

        End Select
    End Sub
    ''' <summary>
    ''' aqi picks a column of bq. Rows 1 and 2 are each combined with row 6 by
    ''' CalculateCombinedValue into P0 and P1, using MarginType and ParmType; row 3 gives N, row 4
    ''' Alpha and row 5 Beta.
    ''' </summary>
    Private Sub LoadTrialValues(ByRef aqi As Integer, ByRef bq(,) As Double, ByRef dq As PowerTypes.PASSProp1aType, ByRef eq As PowerTypes.PassProp1Type)
        Dim iMode As Integer

        ' Finish, iter, Old1 and Old2 are reset on every load, so nothing from an earlier column
        ' is kept.
        dq.Finish = 0
        dq.iter = 0

        iMode = 0
        PowerCalculator10.CalculateCombinedValue(iMode, eq.MarginType, bq(6, aqi), bq(1, aqi), dq.P0)
        iMode = 0
        PowerCalculator10.CalculateCombinedValue(iMode, eq.ParmType, bq(6, aqi), bq(2, aqi), dq.P1)

        dq.N = bq(3, aqi)
        ' An N below ConstantKeyValue(0) is raised to ConstantKeyValue(0).
        If dq.N < ConstantTable2.ConstantKeyValue(0) Then
            dq.N = ConstantTable2.ConstantKeyValue(0)
        End If

        dq.Alpha = bq(4, aqi)
        dq.Beta = bq(5, aqi)
        ' Power is derived as ConstantKeyValue(0) minus Beta rather than read from the grid.
        dq.Power = ConstantTable2.ConstantKeyValue(0) - dq.Beta
        dq.Old1 = ConstantTable2.ConstantKeyValue(9)
        dq.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Runs last, after every field of dq is set, and only for exact power.
        If eq.CalcApproxPower = False Then PowerCalculator10.ComputeRejectionThresholds(dq, eq)
    End Sub
    ''' <summary>
    ''' aqi picks the note text; values without a matching case add no note.
    ''' </summary>
    Private Sub WritePowerNote(ByVal aqi As Integer, ByRef bq As PowerTypes.PassProp1Type, ByRef dq As PassStructures.HeType)
        Select Case bq.CalcApproxPower
            Case True
                Select Case aqi
                    Case 0
                        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2508659), 0, dq, 0)
                    Case Else
                        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2508725), 0, dq, 0)
                End Select
            Case Else
                ' Effect switches to another text when PopN exceeds ConstantKeyValue(5), the same
                ' test SolveForN uses to cap N by PopN.
                Dim Effect As String = StringTable.GetString(2534150)
                If bq.PopN > ConstantTable2.ConstantKeyValue(5) Then
                    Effect = StringTable.GetString(2534271)
                End If

                Select Case bq.ApproxUsedForExact
                    Case True
                        Select Case aqi
                            Case 0
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2531632) & Effect & StringTable.GetString(2531795) & bq.MaxNExactPower & StringTable.GetString(2531860), 0, dq, 0)
                            Case 1
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2532093) & Effect & StringTable.GetString(2531795) & bq.MaxNExactPower & StringTable.GetString(2532034), 0, dq, 0)
                            Case 2
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2532209) & Effect & StringTable.GetString(2531795) & bq.MaxNExactPower & StringTable.GetString(2532173), 0, dq, 0)
                            Case 3
                                ' aqi 3 uses a different middle text from the other three cases.
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2532249) & Effect & StringTable.GetString(2532345) & bq.MaxNExactPower & StringTable.GetString(2538558), 0, dq, 0)
                        End Select
                    Case Else
                        Select Case aqi
                            Case 0
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2531632) & Effect & StringTable.GetString(2538515), 0, dq, 0)
                                ' For aqi 0, a second note is added only when SolveFor is 2.
                                If bq.SolveFor = 2 Then
                                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2538602) & Effect & StringTable.GetString(2538661), 0, dq, 0)
                                End If
                            Case 1
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2532093) & Effect & StringTable.GetString(2538515), 0, dq, 0)
                            Case 2
                                ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2532209) & Effect & StringTable.GetString(2538515), 0, dq, 0)
                        End Select
                End Select
        End Select
    End Sub

End Module
