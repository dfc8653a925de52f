''' <summary>
''' Computes logrank-test power by the Freedman formula and searches for group sizes that reach a
''' requested power. LogRankFreedman is the shared evaluator: it reads sizes, survival or proportion
''' inputs, loss, alpha and the hypothesis choice from the structure, and writes N, Prop1, event
''' counts E, E1 and E2, PowerTrial and BetaTrial. LogRankForFreedman searches on N1, with N2 tied
''' to it through UseR, while runLogRankFredrickson fixes UseR to zero and searches on N2 alone.
''' Both first grow a trial size geometrically until the power is reached, then narrow a bracket
''' with rounded-up trials. RunLRG loads one grid row into the structure, and TypeICases2 supplies
''' the critical normal value.
''' </summary>
Module FreedmanPowerSolver

    Private Enum LogRankFieldKind
        Undefined = 0
        N1 = 1
        Mode = 2
        S2 = 3
        Method = 4
        Flags = 5
        S1 = 6
        Kind = 7
        Tag = 8
    End Enum
    Private Enum PowerFieldSlot
        FirstSlot = 1
        N1 = 2
        ThirdSlot = 3
        FourthSlot = 4
        S2 = 5
        S1 = 6
        EighthSlot = 8
        NinthSlot = 9
        TenthSlot = 10
        EleventhSlot = 11
        TwelfthSlot = 12
        ThirteenthSlot = 13
        FourteenthSlot = 14
        FifteenthSlot = 15
        SixteenthSlot = 16
        SeventeenthSlot = 17
        EighteenthSlot = 18
        NineteenthSlot = 19
        TwentiethSlot = 20
        TwentyFirstSlot = 21
    End Enum

    ''' <summary>
    ''' All trials run on the deep copy LR, so Answer is untouched until the final evaluation. UseR
    ''' decides how N2Value is read: as the fixed N2 (0), as a multiplier of N1 (1), or as an
    ''' allocation value combined with the key-10 constant (2). On success Answer holds the final
    ''' sizes and every LogRankFreedman output. On failure the key-9 constant is written as a
    ''' sentinel into N1, the event counts, alpha, power and beta.
    ''' </summary>
    Private Sub LogRankForFreedman(ByVal N2Value As Double, ByRef Answer As PassStructures.LogRankFreedmanStructure)
        ' Calculate N1 and N2, so that the power is about the requested power.
        ' Returns trial values of N1 and N2.

        Dim Index As Integer
        Dim I1 As Integer
        Dim OldPower As Double
        Dim LastLoop As Integer
        Dim Num1 As Double
        Dim LR As PassStructures.LogRankFreedmanStructure
        Dim PowerU As Double
        Dim PowerL As Double
        Dim Num1Old As Double
        Dim Num2Old As Double

        ' Despite its name, OldPower holds the largest N1 known to fall short of the target. It
        ' starts at the key-26 constant so the bracket has a lower end even when the very first
        ' trial succeeds.
        OldPower = ConstantTable2.ConstantKeyValue(26)
        Num1 = ConstantTable2.ConstantKeyValue(19)
        LR = WindowHelpers.DeepCopy(Answer)
        LastLoop = ConstantTable2.ConstantHashValue(0)
        ' This is the expansion phase. Each failed trial multiplies N1 by the key-20 constant, so
        ' sizes grow geometrically until PowerTrial reaches Answer.Power, the loop count runs out,
        ' or N1 passes GlobalState.OverflowLimit. LastLoop records whether the target was met.
        For Index = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            LR.N1 = Num1
            Select Case LR.UseR
                Case 0
                    LR.N2 = N2Value
                Case 1
                    ' For example, N1 = 40 with N2Value = 1.5 gives N2 = 60.
                    LR.N2 = LR.N1 * N2Value
                Case 2
                    LR.N2 = LR.N1 * (ConstantTable2.ConstantKeyValue(10) - N2Value) / N2Value
            End Select
            ' Expansion trials only truncate N2, while the refinement trials and the final answer
            ' use Math.Ceiling. So the N2 tested here can be slightly below the N2 finally
            ' reported.
            LR.N2 = NumericHelpers.TruncateToDecimals(LR.N2, ConstantTable2.ConstantHashValue(0))
            LogRankFreedman(LR)
            If LR.PowerTrial >= Answer.Power Then
                Num1 = LR.N1
                LastLoop = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            Num1 = Num1 * ConstantTable2.ConstantKeyValue(20)
            OldPower = LR.N1
            If OldPower > GlobalState.OverflowLimit Then Exit For ' Must be getting numerical overflow.
        Next Index

        ' This is the refinement phase. Num1 is the smallest N1 known to reach the power and
        ' OldPower the largest known to fall short. Each trial is built from both bounds and
        ' replaces whichever bound its power result matches, so the bracket only shrinks.
        If LastLoop = ConstantTable2.ConstantHashValue(1) Then
            ' PowerU and PowerL hold the powers at the upper and lower bounds and start from
            ' constants until a trial overwrites them. Num1Old and Num2Old keep the previous
            ' trial's sizes for the repeat test.
            PowerU = ConstantTable2.ConstantKeyValue(20)
            PowerL = ConstantTable2.ConstantKeyValue(27)
            Num1Old = ConstantTable2.ConstantKeyValue(27)
            Num2Old = ConstantTable2.ConstantKeyValue(28)
            For I1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                LR.N1 = (OldPower + Num1) / ConstantTable2.ConstantKeyValue(8)
                ' Rounding up keeps N1 a whole number, which means successive trials can land on
                ' the same sizes.
                LR.N1 = Math.Ceiling(LR.N1)
                Select Case LR.UseR
                    Case 0
                        LR.N2 = N2Value
                    Case 1
                        LR.N2 = LR.N1 * N2Value
                    Case 2
                        LR.N2 = LR.N1 * (ConstantTable2.ConstantKeyValue(10) - N2Value) / N2Value
                End Select
                LR.N2 = Math.Ceiling(LR.N2)
                ' Stopping on an unchanged (N1, N2) pair avoids evaluating the same sizes again
                ' once the bounds can no longer move the rounded trial.
                If LR.N1 = Num1Old And LR.N2 = Num2Old Then Exit For

                LogRankFreedman(LR)
                If LR.PowerTrial >= Answer.Power Then
                    Num1 = LR.N1
                    PowerU = LR.PowerTrial
                Else
                    OldPower = LR.N1
                    PowerL = LR.PowerTrial
                End If
                ' The loop also ends when the power gap between the bounds drops below the key-29
                ' tolerance, or after the fixed iteration count.
                If (PowerU - PowerL < ConstantTable2.ConstantKeyValue(29)) Then Exit For
                Num1Old = LR.N1
                Num2Old = LR.N2
            Next I1

            ' The answer uses the upper bound Num1, the smallest N1 found whose power met the
            ' target. N2 is recomputed from it with ceiling rounding, and a final evaluation fills
            ' E, E1, E2 and PowerTrial directly in Answer.
            Answer.N1 = Num1
            Select Case Answer.UseR
                Case 0
                    Answer.N2 = N2Value
                Case 1
                    Answer.N2 = Answer.N1 * N2Value
                Case 2
                    Answer.N2 = Answer.N1 * (ConstantTable2.ConstantKeyValue(10) - N2Value) / N2Value
            End Select
            Answer.N2 = Math.Ceiling(Answer.N2)
            LogRankFreedman(Answer)
        Else
            ' No size reaching the target was found before the loop count or the overflow limit
            ' ended the search. N2 is left as it was.
            Answer.N1 = ConstantTable2.ConstantKeyValue(9)
            Answer.E = ConstantTable2.ConstantKeyValue(9)
            Answer.E1 = ConstantTable2.ConstantKeyValue(9)
            Answer.E2 = ConstantTable2.ConstantKeyValue(9)
            Answer.Alpha = ConstantTable2.ConstantKeyValue(9)
            Answer.Power = ConstantTable2.ConstantKeyValue(9)
            Answer.Beta = ConstantTable2.ConstantKeyValue(9)
        End If

        ' This catches the sentinel written by the failure branch. It also clears the trial
        ' outputs and returns before Beta is derived from PowerTrial.
        If Answer.Power = ConstantTable2.ConstantKeyValue(9) Then
            Answer.Beta = ConstantTable2.ConstantKeyValue(9)
            Answer.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Answer.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        ' Beta is replaced by the complement of the achieved power, so it reflects the rounded
        ' sizes rather than the requested power.
        Answer.Beta = ConstantTable2.ConstantKeyValue(0) - Answer.PowerTrial

    End Sub

    ''' <summary>
    ''' Loads grid row Row into Answer. The columns at hash keys 1 and 2 give sizes, read according
    ''' to UseR. Those at keys 8 and 12 give survival, hazard-ratio or proportion inputs, read
    ''' according to HRInputType. Keys 6, 7 and 15 give loss, alpha and beta.
    ''' </summary>
    Private Sub RunLRG(ByRef Row As Integer, ByRef Answer As PassStructures.LogRankFreedmanStructure, ByRef Grid(,) As Double)
        Select Case Answer.UseR
            Case 0
                Answer.N1 = Grid(ConstantTable2.ConstantHashValue(1), Row)
                ' N1 is raised to the key-0 constant when it is below it, and N2 is taken as
                ' given.
                If Answer.N1 < ConstantTable2.ConstantKeyValue(0) Then Answer.N1 = ConstantTable2.ConstantKeyValue(0)
                Answer.N2 = Grid(ConstantTable2.ConstantHashValue(2), Row)
            Case 1
                Answer.N1 = Grid(ConstantTable2.ConstantHashValue(1), Row)
                If Answer.N1 < ConstantTable2.ConstantKeyValue(0) Then Answer.N1 = ConstantTable2.ConstantKeyValue(0)
                ' Here column 2 is a multiplier: N1 = 40 with 1.5 gives N2 = ceiling(60) = 60,
                ' while 1.51 gives ceiling(60.4) = 61.
                Answer.N2 = Math.Ceiling(Answer.N1 * Grid(ConstantTable2.ConstantHashValue(2), Row))
            Case 2
                ' Here column 1 is the total size. N1 is its share from column 2 and the key-10
                ' constant, rounded up, and N2 is the absolute remainder, so N1 + N2 equals the
                ' total whenever N1 does not exceed it.
                Answer.N1 = Math.Ceiling(Grid(ConstantTable2.ConstantHashValue(1), Row) * Grid(ConstantTable2.ConstantHashValue(2), Row) / ConstantTable2.ConstantKeyValue(10))
                If Answer.N1 < ConstantTable2.ConstantKeyValue(0) Then Answer.N1 = ConstantTable2.ConstantKeyValue(0)
                Answer.N2 = Math.Abs(Grid(ConstantTable2.ConstantHashValue(1), Row) - Answer.N1)
        End Select

        Select Case Answer.HRInputType
            Case 0
                ' An input pair is applied only when it passes the range tests. Otherwise case 0
                ' keeps the existing S1, S2 and HR, and cases 1 and 2 leave HR at the key-5
                ' constant.
                If (Grid(ConstantTable2.ConstantHashValue(8), Row) > ConstantTable2.ConstantKeyValue(5) And Grid(ConstantTable2.ConstantHashValue(8), Row) < ConstantTable2.ConstantKeyValue(0)) _
                  AndAlso Grid(ConstantTable2.ConstantHashValue(12), Row) > ConstantTable2.ConstantKeyValue(5) Then
                    Answer.S1 = Grid(ConstantTable2.ConstantHashValue(8), Row)
                    Answer.HR = Grid(ConstantTable2.ConstantHashValue(12), Row)
                    ' S2 is S1 raised to the power HR, computed through logs: S1 = 0.5 and HR = 2
                    ' give S2 = exp(2 * ln 0.5) = 0.25.
                    Answer.S2 = Math.Exp(Answer.HR * Math.Log(Answer.S1))
                End If
            Case 1
                Answer.HR = ConstantTable2.ConstantKeyValue(5)
                If (Grid(ConstantTable2.ConstantHashValue(8), Row) > ConstantTable2.ConstantKeyValue(5) And Grid(ConstantTable2.ConstantHashValue(8), Row) < ConstantTable2.ConstantKeyValue(0)) Then
                    If (Grid(ConstantTable2.ConstantHashValue(12), Row) > ConstantTable2.ConstantKeyValue(5) And Grid(ConstantTable2.ConstantHashValue(12), Row) < ConstantTable2.ConstantKeyValue(0)) Then
                        Answer.S1 = Grid(ConstantTable2.ConstantHashValue(8), Row)
                        Answer.S2 = Grid(ConstantTable2.ConstantHashValue(12), Row)
                        ' This inverts case 0: S1 = 0.5 and S2 = 0.25 give HR = ln 0.25 / ln 0.5 =
                        ' 2.
                        Answer.HR = Math.Log(Answer.S2) / Math.Log(Answer.S1)
                    End If
                End If
            Case 2
                Answer.HR = ConstantTable2.ConstantKeyValue(5)
                If (Grid(ConstantTable2.ConstantHashValue(8), Row) > ConstantTable2.ConstantKeyValue(5) And Grid(ConstantTable2.ConstantHashValue(8), Row) < ConstantTable2.ConstantKeyValue(0)) Then
                    If (Grid(ConstantTable2.ConstantHashValue(12), Row) > ConstantTable2.ConstantKeyValue(5) And Grid(ConstantTable2.ConstantHashValue(12), Row) < ConstantTable2.ConstantKeyValue(0)) Then
                        Answer.P1 = Grid(ConstantTable2.ConstantHashValue(8), Row)
                        Answer.P2 = Grid(ConstantTable2.ConstantHashValue(12), Row)
                        ' Proportions become survival values by subtracting them from the key-0
                        ' constant, and HR then follows from the same log ratio as case 1.
                        Answer.S1 = ConstantTable2.ConstantKeyValue(0) - Answer.P1
                        Answer.S2 = ConstantTable2.ConstantKeyValue(0) - Answer.P2
                        Answer.HR = Math.Log(Answer.S2) / Math.Log(Answer.S1)
                    End If
                End If
        End Select
        Answer.N = Answer.N1 + Answer.N2

        Answer.Loss1 = Grid(ConstantTable2.ConstantHashValue(6), Row)
        Answer.Alpha = Grid(ConstantTable2.ConstantHashValue(7), Row)
        Answer.Beta = Grid(ConstantTable2.ConstantHashValue(15), Row)
        ' Power is derived from the grid's beta rather than read from its own column.
        Answer.Power = ConstantTable2.ConstantKeyValue(0) - Answer.Beta
        Answer.Prop1 = Answer.N1 / (Answer.N1 + Answer.N2)

    End Sub

    ''' <summary>
    ''' Runs the same two-phase search as LogRankForFreedman, but N1 stays as supplied and only N2
    ''' is grown and refined, so Num1 and OldPower hold N2 bounds here. On failure the sentinel goes
    ''' into N2 instead of N1.
    ''' </summary>
    Private Sub runLogRankFredrickson(ByRef Answer As PassStructures.LogRankFreedmanStructure)
        ' Find the N2 which produces the requested power.

        Dim PowerU As Double
        Dim PowerL As Double
        Dim Index As Integer
        Dim I1 As Integer
        Dim LR As PassStructures.LogRankFreedmanStructure
        Dim OldPower As Double
        Dim LastLoop As Integer
        Dim Num1 As Double
        Dim Num1Old As Double
        Dim Num2Old As Double

        OldPower = ConstantTable2.ConstantKeyValue(26)
        Num1 = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set on Answer before the copy, and Answer is ByRef, so the caller's structure
        ' keeps UseR at zero after return.
        Answer.UseR = ConstantTable2.ConstantHashValue(0)
        LR = WindowHelpers.DeepCopy(Answer)
        LastLoop = ConstantTable2.ConstantHashValue(0)
        ' Each failed trial grows N2 by the key-20 factor until the power target, the loop count
        ' or GlobalState.OverflowLimit stops the loop.
        For Index = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            LR.N2 = Num1
            LogRankFreedman(LR)
            If LR.PowerTrial >= Answer.Power Then
                Num1 = LR.N2
                LastLoop = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            Num1 = Num1 * ConstantTable2.ConstantKeyValue(20)
            OldPower = LR.N2
            If OldPower > GlobalState.OverflowLimit Then Exit For ' Must be getting numerical overflow.
        Next Index

        If LastLoop = ConstantTable2.ConstantHashValue(1) Then
            PowerU = ConstantTable2.ConstantKeyValue(20)
            PowerL = ConstantTable2.ConstantKeyValue(27)
            Num1Old = ConstantTable2.ConstantKeyValue(27)
            Num2Old = ConstantTable2.ConstantKeyValue(28)
            For I1 = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                ' The N2 trial is built from the two bounds and rounded up. N1 never changes in
                ' this loop, so the repeat test effectively compares N2 alone.
                LR.N2 = (OldPower + Num1) / ConstantTable2.ConstantKeyValue(8)
                LR.N2 = Math.Ceiling(LR.N2)
                If LR.N1 = Num1Old And LR.N2 = Num2Old Then Exit For

                LogRankFreedman(LR)
                If LR.PowerTrial >= Answer.Power Then
                    Num1 = LR.N2
                    PowerU = LR.PowerTrial
                Else
                    OldPower = LR.N2
                    PowerL = LR.PowerTrial
                End If
                If (PowerU - PowerL < ConstantTable2.ConstantKeyValue(29)) Then Exit For
                Num1Old = LR.N1
                Num2Old = LR.N2
            Next I1
            ' Only N2 comes from the search; N1 in Answer remains the caller's value for the final
            ' evaluation.
            Answer.N2 = Num1
            LogRankFreedman(Answer)
        Else
            Answer.N2 = ConstantTable2.ConstantKeyValue(9)
            Answer.E = ConstantTable2.ConstantKeyValue(9)
            Answer.E1 = ConstantTable2.ConstantKeyValue(9)
            Answer.E2 = ConstantTable2.ConstantKeyValue(9)
            Answer.Alpha = ConstantTable2.ConstantKeyValue(9)
            Answer.Power = ConstantTable2.ConstantKeyValue(9)
            Answer.Beta = ConstantTable2.ConstantKeyValue(9)
        End If

        If Answer.Power = ConstantTable2.ConstantKeyValue(9) Then
            Answer.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Answer.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Answer.Beta = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Answer.Beta = ConstantTable2.ConstantKeyValue(0) - Answer.PowerTrial
    End Sub

    ''' <summary>
    ''' Inputs that fail their range tests fall back to the key-11 constant for both survivals and
    ''' the key-0 constant for HR instead of raising an error. Any HRInputType outside 0 to 2 also
    ''' uses these defaults.
    ''' </summary>
    Private Sub LogRankFreedman(ByRef Answer As PassStructures.LogRankFreedmanStructure)

        ' Calculates power for the logrank test using the Freedman method.
        ' E is the total number of events needed.
        ' S1 survival of control group.
        ' S2 survival of experiment group.
        ' HR is the hazard ratio.

        Dim LocalS1 As Double
        Dim LocalS2 As Double
        Dim LocalHR As Double
        Dim Ratio As Double
        Dim EffectiveN As Double
        Dim EventProb As Double
        Dim ValUE As Double
        Dim zz As Double

        Answer.N = Answer.N1 + Answer.N2
        Answer.Prop1 = Answer.N1 / (Answer.N1 + Answer.N2)
        LocalS1 = ConstantTable2.ConstantKeyValue(11)
        LocalS2 = ConstantTable2.ConstantKeyValue(11)
        LocalHR = ConstantTable2.ConstantKeyValue(0)
        Select Case Answer.HRInputType
            Case 0
                If (Answer.S1 > ConstantTable2.ConstantKeyValue(5) And Answer.S1 < ConstantTable2.ConstantKeyValue(0)) _
                  AndAlso Answer.HR > ConstantTable2.ConstantKeyValue(5) Then
                    LocalHR = Answer.HR
                    LocalS1 = Answer.S1
                    LocalS2 = Answer.S2
                End If
            Case 1
                If (Answer.S1 > ConstantTable2.ConstantKeyValue(5) And Answer.S1 < ConstantTable2.ConstantKeyValue(0)) Then
                    If (Answer.S2 > ConstantTable2.ConstantKeyValue(5) And Answer.S2 < ConstantTable2.ConstantKeyValue(0)) Then
                        LocalS1 = Answer.S1
                        LocalS2 = Answer.S2
                        LocalHR = Answer.HR
                    End If
                End If
            Case 2
                If (Answer.S1 > ConstantTable2.ConstantKeyValue(5) And Answer.S1 < ConstantTable2.ConstantKeyValue(0)) Then
                    If (Answer.S2 > ConstantTable2.ConstantKeyValue(5) And Answer.S2 < ConstantTable2.ConstantKeyValue(0)) Then
                        LocalS1 = Answer.S1
                        LocalS2 = Answer.S2
                        LocalHR = Answer.HR
                    End If
                End If
        End Select

        ' Ratio compares the second group's share with the first's, built from Prop1 and the key-0
        ' constant. When Prop1 fails the range test, Ratio keeps its key-0 default.
        Ratio = ConstantTable2.ConstantKeyValue(0)
        If (Answer.Prop1 > ConstantTable2.ConstantKeyValue(5) And Answer.Prop1 < ConstantTable2.ConstantKeyValue(0)) Then
            Ratio = (ConstantTable2.ConstantKeyValue(0) - Answer.Prop1) / Answer.Prop1
        End If
        If (Answer.Loss1 > ConstantTable2.ConstantKeyValue(5) And Answer.Loss1 < ConstantTable2.ConstantKeyValue(0)) Then
            ' With loss in range, the evaluated size is reduced by the loss fraction and rounded
            ' through Int after adding the key-100 constant; otherwise the full N is used.
            EffectiveN = Int(Answer.N * (ConstantTable2.ConstantKeyValue(0) - Answer.Loss1) + ConstantTable2.ConstantKeyValue(100))
        Else
            EffectiveN = Answer.N
        End If
        ' EventProb combines each group's event fraction (the key-0 constant minus its survival),
        ' weighting group 2 by Ratio and leaving group 1 unweighted. It then scales by the
        ' fraction retained after loss and divides by the total weight.
        EventProb = (Ratio * (ConstantTable2.ConstantKeyValue(0) - LocalS2) + (ConstantTable2.ConstantKeyValue(0) - LocalS1)) * (ConstantTable2.ConstantKeyValue(0) - Answer.Loss1)
        EventProb = EventProb / (ConstantTable2.ConstantKeyValue(0) + Ratio)

        ' Event counts are rounded through Int with the key-100 constant, and E2 is the remainder,
        ' so E1 + E2 always equals E.
        Answer.E = Int(Answer.N * EventProb + ConstantTable2.ConstantKeyValue(100))
        Answer.E1 = Int(Answer.E * Answer.Prop1 + ConstantTable2.ConstantKeyValue(100))
        Answer.E2 = Answer.E - Answer.E1

        ' The statistic uses EffectiveN, not E. The weighted event fraction times EffectiveN and
        ' Ratio goes under a square root. That root is scaled by the distance of HR from the key-0
        ' constant and divided by the key-0 constant plus Ratio times HR. Math.Abs keeps the root
        ' and the distance non-negative.
        ValUE = EffectiveN * Ratio * (Ratio * (ConstantTable2.ConstantKeyValue(0) - LocalS2) + (ConstantTable2.ConstantKeyValue(0) - LocalS1)) / (ConstantTable2.ConstantKeyValue(0) + Ratio)
        ValUE = Math.Abs(ConstantTable2.ConstantKeyValue(0) - LocalHR) * Math.Sqrt(Math.Abs(ValUE)) / (ConstantTable2.ConstantKeyValue(0) + Ratio * LocalHR)

        ' The critical value zz depends on Alpha and AltHypo. Subtracting it makes PowerTrial the
        ' standard normal probability of the shifted statistic.
        TypeICases2(Answer.Alpha, zz, Answer.AltHypo)
        ValUE = ValUE - zz

        Answer.PowerTrial = ApproximationMath.StandardNormalCdf(ValUE)

        Answer.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Answer.PowerTrial
    End Sub

    Private Sub TypeICases2(ByRef W As Double, ByRef X As Double, ByRef Choice As Integer)

        Dim B As Double

        Select Case Choice
            Case ConstantTable2.ConstantHashValue(1) To 2 * ConstantTable2.ConstantHashValue(1)
                B = ConstantTable2.ConstantKeyValue(0) - W
            Case Else
                B = ConstantTable2.ConstantKeyValue(0) - W / ConstantTable2.ConstantKeyValue(8)
        End Select
        X = ApproximationMath.StandardNormalQuantile(B)
    End Sub

End Module
