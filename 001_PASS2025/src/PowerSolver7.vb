''' <summary>
''' Computes trial power for a two-group comparison held in a BADetailType record. RunTrialPower
''' copies the record's inputs into one row of a newly allocated matrix R, ComputeRows builds a
''' PowerTypes.P2Type from that row, and ComputeTrialPower evaluates normal-approximation power and
''' beta; RunTrialPower then copies those results back into the record. ResetTrial separately resets
''' the record's iteration fields and stores K1, KK2, Alpha and Beta in row BAD.J of a caller's
''' matrix. Most steps run in Do loops that act as state machines: each pass XORs a state variable
''' with a ConstantTable2 entry and dispatches on the result, so steps run in the order those table
''' values produce, not the order the Case blocks are written. RunTrialPower and ComputeRows address
''' R's columns through the same ConstantHashValue indices and must stay in agreement.
''' </summary>
Module PowerSolver7

    ''' <summary>
    ''' Named slot numbers. The values are not in declaration order (Fifteenth comes after
    ''' Seventeenth) and several numbers are skipped, so a slot is identified by its value alone.
    ''' </summary>
    Private Enum FieldSlot
        Origin = 0
        Unit = 1
        Third = 3
        Fifth = 5
        N1 = 7
        Eighth = 8
        Ninth = 9
        M1 = 10
        M2 = 11
        Sixteenth = 16
        Seventeenth = 17
        Fifteenth = 15
        Twelfth = 12
        Thirteenth = 13
        TwentyOne = 21
        TwentyTwo = 22
        TwentyThree = 23
        TwentyFour = 24
    End Enum

    ''' <summary>
    ''' Builds P2Ty from row ssIR of R and writes derived values back into that same row. ssN and
    ''' ssCPR receive ConstantHashValue(0), and E and UpperP receive ConstantKeyValue(9). The first
    ''' loop settles P2, the second exchanges the H0/H1 parts with R and settles ICC, and the third
    ''' computes per-group ratios, the critical z and Power. Column 6, which the first loop may
    ''' overwrite, is read again by DeriveBoundedValue in the second loop.
    ''' </summary>
    Private Sub ComputeRows(ByRef ssN As Integer, ByRef ssCPR As Integer, ByRef ssIR As Integer, ByRef E As Double, ByRef UpperP As Double, ByRef P2Ty As PowerTypes.P2Type, ByRef R As Double(,))
        Dim Temp_double As Double
        Dim Temp_double2 As Double, TempP0 As Double
        Dim ssPT As Integer
        Dim ssCC As Integer
        Dim flowA As Integer, flowB As Integer, flowC As Integer

        ssN = ConstantTable2.ConstantHashValue(0)

        ' State loop: each pass XORs flowA with ConstantHashValue(59) and runs the matching Case.
        ' An unmatched state resets flowA to its start value, and the loop ends only through Exit
        ' Do.
        flowA = ConstantTable2.ConstantHashValue(12)
        Do
            flowA = flowA Xor ConstantTable2.ConstantHashValue(59)
            Select Case flowA
                Case 152
                    ' Column 2 of the row holds BAD.P2, as loaded by RunTrialPower.
                    P2Ty.P2 = R(ConstantTable2.ConstantHashValue(2), ssIR)
                    flowA = 0
                Case 153
                    ssCPR = ConstantTable2.ConstantHashValue(0)
                    flowA = 2
                Case 154
                    ' Only case 155 overwrites column 6, and it writes P2Ty.P2. When the cell
                    ' differs from ConstantKeyValue(9), this test leaves the loop and the cell
                    ' keeps its loaded value.
                    If R(ConstantTable2.ConstantHashValue(6), ssIR) <> ConstantTable2.ConstantKeyValue(9) Then
                        Exit Do
                    End If
                    flowA = ConstantTable2.ConstantHashValue(1)
                Case 155
                    R(ConstantTable2.ConstantHashValue(6), ssIR) = P2Ty.P2
                    Exit Do
                Case Else
                    flowA = ConstantTable2.ConstantHashValue(12)
            End Select
        Loop

        ' Second state loop: copies P2Ty's H0 and H1 fields into columns of row ssIR, reads Alpha
        ' and Beta from columns 12 and 7 (filled from BAD.Alpha and BAD.Beta by RunTrialPower),
        ' and calls DeriveBoundedValue with the code pairs held in ssCC and ssPT.
        ssCC = ConstantTable2.ConstantHashValue(0)
        flowB = ConstantTable2.ConstantHashValue(0)
        Do
            flowB = flowB Xor ConstantTable2.ConstantHashValue(1146)
            Select Case flowB
                Case 142
                    ssCC = ConstantTable2.ConstantHashValue(2)
                    ' Each DeriveBoundedValue call here combines one part of a hypothesis (a
                    ' Ratio, a Difference or a column value) with P2 and that hypothesis's Value.
                    ' Temp_double is passed to every call and is not read anywhere else in this
                    ' method.
                    PowerCalculator10.DeriveBoundedValue(ssPT, ssCC, P2Ty.P1H1.Ratio, P2Ty.P2, P2Ty.P1H1.Value, Temp_double)
                    flowB = 53
                Case 143
                    R(ConstantTable2.ConstantHashValue(31), ssIR) = P2Ty.P1H0.Value
                    flowB = 5
                Case 144
                    R(ConstantTable2.ConstantHashValue(4), ssIR) = P2Ty.P1H1.Ratio
                    flowB = 3
                Case 145
                    R(ConstantTable2.ConstantHashValue(48), ssIR) = P2Ty.P1H0.Difference
                    flowB = 54
                Case 146
                    ssCC = ConstantTable2.ConstantHashValue(2)
                    flowB = 1
                Case 147
                    ssCC = ConstantTable2.ConstantHashValue(0)
                    flowB = 10
                Case 148
                    ' This call and the one in case 158 use P2Ty.ParmType as the second code
                    ' instead of ssPT. The input here is column 1, which holds BAD.P1.
                    PowerCalculator10.DeriveBoundedValue(ssCC, P2Ty.ParmType, R(ConstantTable2.ConstantHashValue(1), ssIR), P2Ty.P2, P2Ty.P1H1.Value, Temp_double)
                    flowB = 7
                Case 149
                    ssPT = ConstantTable2.ConstantHashValue(1)
                    PowerCalculator10.DeriveBoundedValue(ssCC, ssPT, P2Ty.P1H1.Difference, P2Ty.P2, P2Ty.P1H1.Value, Temp_double)
                    flowB = 12
                Case 150
                    P2Ty.Beta = R(ConstantTable2.ConstantHashValue(7), ssIR)
                    flowB = 14
                Case 151
                    ssCC = ConstantTable2.ConstantHashValue(2)
                    flowB = 9
                Case 152
                    ssPT = ConstantTable2.ConstantHashValue(2)
                    flowB = 26
                Case 153
                    ssCC = ConstantTable2.ConstantHashValue(2)
                    PowerCalculator10.DeriveBoundedValue(ssPT, ssCC, P2Ty.P1H0.Ratio, P2Ty.P2, P2Ty.P1H0.Value, Temp_double)
                    flowB = 27
                Case 154
                    ' ICC is the magnitude of column 26, which RunTrialPower fills from BAD.Ro, so
                    ' a negative Ro gives the same ICC as its positive counterpart.
                    P2Ty.ICC = System.Math.Abs(R(ConstantTable2.ConstantHashValue(26), ssIR))
                    flowB = ConstantTable2.ConstantHashValue(94)
                Case 155
                    R(ConstantTable2.ConstantHashValue(25), ssIR) = P2Ty.P1H1.Difference
                    flowB = 4
                Case 156
                    ssPT = ConstantTable2.ConstantHashValue(2)
                    flowB = 13
                Case 157
                    ssPT = ConstantTable2.ConstantHashValue(1)
                    PowerCalculator10.DeriveBoundedValue(ssCC, ssPT, P2Ty.P1H0.Difference, P2Ty.P2, P2Ty.P1H0.Value, Temp_double)
                    flowB = 8
                Case 158
                    PowerCalculator10.DeriveBoundedValue(ssCC, P2Ty.ParmType, R(ConstantTable2.ConstantHashValue(6), ssIR), P2Ty.P2, P2Ty.P1H0.Value, Temp_double)
                    flowB = 6
                Case 159
                    P2Ty.Alpha = R(ConstantTable2.ConstantHashValue(12), ssIR)
                    flowB = 2
                Case 160
                    ' The loop leaves with ICC unchanged when ICC is not at least
                    ' ConstantKeyValue(0). A NaN ICC also fails the comparison and exits here.
                    ' Case 163 is the only path that replaces ICC, setting it to
                    ' ConstantKeyValue(98).
                    If Not (P2Ty.ICC >= ConstantTable2.ConstantKeyValue(0)) Then
                        Exit Do
                    End If
                    flowB = 55
                Case 161
                    R(ConstantTable2.ConstantHashValue(24), ssIR) = P2Ty.P1H1.Value
                    flowB = 15
                Case 162
                    R(ConstantTable2.ConstantHashValue(18), ssIR) = P2Ty.P1H0.Ratio
                    flowB = 11
                Case 163
                    P2Ty.ICC = ConstantTable2.ConstantKeyValue(98)
                    Exit Do
                Case Else
                    flowB = ConstantTable2.ConstantHashValue(0)
            End Select
        Loop

        ' Stores the ICC the loop settled on back into column 26, replacing the value that was
        ' read from it.
        R(ConstantTable2.ConstantHashValue(26), ssIR) = P2Ty.ICC

        ' Third state loop: fills Temp_double2 and TempP0, runs ComputeBoundedRatio for both
        ' groups, calls ComputeZCrit and sets Power. It ends at the Return in case -143.
        flowC = TrialBoundsThree.GetCaseValue(103)
        Do
            flowC = flowC Xor ConstantTable2.ConstantHashValue(105)
            Select Case flowC
                Case -153
                    ' TempP0 is set from column 120 (BAD.M2) in this case or from
                    ' ConstantKeyValue(49) in case -145. Temp_double2 likewise comes from column
                    ' 41 (BAD.K2) or from ConstantKeyValue(49). Whichever case runs last decides
                    ' what ComputeBoundedRatio receives.
                    TempP0 = R(ConstantTable2.ConstantHashValue(120), ssIR)
                    flowC = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                Case -152
                    ' Reads columns 68 and 64, which RunTrialPower fills from BAD.K1 and BAD.M1,
                    ' and passes the K2, MM2, N2 and M2 fields as the last arguments. P2Ty.ICC
                    ' must already be settled by the second loop.
                    TrialPowerCalculator.ComputeBoundedRatio(R(ConstantTable2.ConstantHashValue(68), ssIR), Temp_double2, R(ConstantTable2.ConstantHashValue(64), ssIR), TempP0, P2Ty.ICC, P2Ty.K2, P2Ty.MM2, P2Ty.N2, P2Ty.M2)
                    flowC = -1
                Case -151
                    E = ConstantTable2.ConstantKeyValue(9)
                    flowC = -27
                Case -150
                    UpperP = ConstantTable2.ConstantKeyValue(9)
                    flowC = -2
                Case -149
                    PowerCalculator13.ComputeZCrit(P2Ty)
                    flowC = -26
                Case -148
                    Temp_double2 = R(ConstantTable2.ConstantHashValue(41), ssIR)
                    flowC = -24
                Case -147
                    ' The same computation for the other group. It is fed by columns 15 and 8
                    ' (also BAD.K1 and BAD.M1) and passes K1, MM1, N1 and M1.
                    TrialPowerCalculator.ComputeBoundedRatio(R(ConstantTable2.ConstantHashValue(15), ssIR), Temp_double2, R(ConstantTable2.ConstantHashValue(8), ssIR), TempP0, P2Ty.ICC, P2Ty.K1, P2Ty.MM1, P2Ty.N1, P2Ty.M1)
                    flowC = -29
                Case -146
                    Temp_double2 = ConstantTable2.ConstantKeyValue(49)
                    flowC = -32
                Case -145
                    TempP0 = ConstantTable2.ConstantKeyValue(49)
                    flowC = -30
                Case -144
                    ' Power is ConstantKeyValue(0) minus the Beta read from column 7 in the second
                    ' loop.
                    P2Ty.Power = ConstantTable2.ConstantKeyValue(0) - P2Ty.Beta
                    flowC = -28
                Case -143
                    Return
                Case Else
                    flowC = TrialBoundsThree.GetCaseValue(103)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Resets Finish, iter, Old1 and Old2 in BAD and sets BAD.Beta to ConstantKeyValue(0) minus
    ''' BAD.Power. It also stores K1, KK2, Alpha and Beta under second index BAD.J of R, so BAD.J
    ''' must be a valid index there. It returns only from case 148 of the innermost selector.
    ''' </summary>
    Private Sub ResetTrial(ByRef BAD As AdjustmentModels.BADetailType, ByRef R As Double(,))
        Dim flowD As Integer, flowE As Integer, flowF As Integer

        BAD.Finish = ConstantTable2.ConstantHashValue(0)

        ' Three nested states: flowF selects the outer case, flowE gates the middle selector, and
        ' flowD chooses the actual assignment. After an assignment, flowD is XORed with
        ' ConstantHashValue(105) and flowE and flowF are reloaded for the next pass.
        flowD = ConstantTable2.ConstantHashValue(9)
        flowE = 31
        flowE = flowE Xor ConstantTable2.ConstantHashValue(472)
        flowF = TrialBoundsThree.GetCaseValue(97)
        Do
            flowF = flowF Xor ConstantTable2.ConstantHashValue(85)
            Select Case flowF
                Case -149
                    Select Case flowE
                        Case 140
                            Select Case flowD
                                Case 140
                                    BAD.Beta = ConstantTable2.ConstantKeyValue(0) - BAD.Power
                                    flowD = 28
                                Case 141
                                    BAD.Old2 = ConstantTable2.ConstantKeyValue(9)
                                    flowD = 30
                                Case 142
                                    R(ConstantTable2.ConstantHashValue(2), BAD.J) = BAD.KK2
                                    flowD = 29
                                Case 143
                                    ' Stores whatever BAD.Beta holds when this case runs. It
                                    ' equals ConstantKeyValue(0) minus BAD.Power only if case 140
                                    ' has already run.
                                    R(ConstantTable2.ConstantHashValue(12), BAD.J) = BAD.Beta
                                    flowD = 27
                                Case 144
                                    BAD.iter = ConstantTable2.ConstantHashValue(0)
                                    flowD = 3
                                Case 145
                                    R(ConstantTable2.ConstantHashValue(1), BAD.J) = BAD.K1
                                    flowD = ConstantTable2.ConstantHashValue(1)
                                Case 146
                                    R(ConstantTable2.ConstantHashValue(7), BAD.J) = BAD.Alpha
                                    flowD = 0
                                Case 147
                                    BAD.Old1 = ConstantTable2.ConstantKeyValue(9)
                                    flowD = 2
                                Case 148
                                    Return
                                Case Else
                                    ' An unmatched flowD keeps its value while flowE and flowF are
                                    ' reloaded. flowE is rebuilt from 28 here, not from the 31
                                    ' used at the start.
                                    flowE = 28
                                    flowE = flowE Xor ConstantTable2.ConstantHashValue(472)
                                    flowF = TrialBoundsThree.GetCaseValue(97)
                                    Continue Do
                            End Select
                            flowD = flowD Xor ConstantTable2.ConstantHashValue(105)
                            flowE = ConstantTable2.ConstantHashValue(102)
                            flowF = -5
                        Case 141
                            flowD = ConstantTable2.ConstantHashValue(9)
                            flowE = 31
                            flowE = flowE Xor ConstantTable2.ConstantHashValue(472)
                            flowF = TrialBoundsThree.GetCaseValue(97)
                        Case 142
                            flowD = flowD Xor ConstantTable2.ConstantHashValue(105)
                            flowE = ConstantTable2.ConstantHashValue(102)
                            flowF = -5
                        Case Else
                            flowF = -6
                    End Select
                Case -148
                    flowE = ConstantTable2.ConstantHashValue(102)
                    flowF = -5
                Case -147
                    flowE = flowE Xor ConstantTable2.ConstantHashValue(472)
                    flowF = TrialBoundsThree.GetCaseValue(97)
                Case Else
                    flowF = TrialBoundsThree.GetCaseValue(97)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Evaluates trial power once for BAD. Loads the inputs into row NumRows of a new matrix R,
    ''' maps BAD.AltHypo onto the _AltHypo enum, has ComputeRows build P2Ty from that row, and calls
    ''' ComputeTrialPower with BAD.WhichTest. Copies N1, N2, K1, K2, KK2, PowerTrial and BetaTrial
    ''' back into BAD.
    ''' </summary>
    Private Sub RunTrialPower(ByRef BAD As AdjustmentModels.BADetailType)

        Dim P2Ty As PowerTypes.P2Type
        Dim R As Double(,) = Nothing
        Dim NumRows, iter, SSJ As Integer
        Dim E, UpperP As Double
        Dim AltHyp As Integer
        Dim ssF As Integer
        Dim flowN As Integer, flowX As Integer, flowR As Integer

        ssF = BAD.WhichTest

        ' Loading loop: flowX selects the outer case and flowN the inner assignment, and flowN is
        ' XORed with ConstantHashValue(57) after each assignment. The loop ends only once the
        ' alternative hypothesis is set, in case 153 or case 165.
        flowN = ConstantTable2.ConstantHashValue(25)
        flowX = -2
        Do
            flowX = flowX Xor ConstantTable2.ConstantHashValue(833)
            Select Case flowX
                Case -150
                    Select Case flowN
                        Case 148
                            P2Ty.ParmType = ConstantTable2.ConstantHashValue(0)
                            flowN = 10
                        Case 149
                            R(ConstantTable2.ConstantHashValue(26), NumRows) = BAD.Ro
                            flowN = 3
                        Case 150
                            R(ConstantTable2.ConstantHashValue(120), NumRows) = BAD.M2
                            flowN = ConstantTable2.ConstantHashValue(67)
                        Case 151
                            R(ConstantTable2.ConstantHashValue(2), NumRows) = BAD.P2
                            flowN = 11
                        Case 152
                            R(ConstantTable2.ConstantHashValue(6), NumRows) = BAD.P2
                            flowN = 2
                        Case 153
                            ' An AltHyp minus ConstantHashValue(1) of 0, 1 or 2 maps to the enum
                            ' codes ConstantHashValue(1), ConstantHashValue(2) and
                            ' ConstantHashValue(12). Any other offset moves flowN on without
                            ' setting the hypothesis.
                            Select Case AltHyp - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    P2Ty.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
                                    Exit Do
                                Case 1
                                    P2Ty.AltHypo = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypo)
                                    Exit Do
                                Case 2
                                    P2Ty.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
                                    Exit Do
                                Case Else
                                    flowN = 50
                            End Select
                        Case 154
                            R(ConstantTable2.ConstantHashValue(41), NumRows) = BAD.K2
                            flowN = 12
                        Case 155
                            R(ConstantTable2.ConstantHashValue(8), NumRows) = BAD.M1
                            flowN = 54
                        Case 156
                            R(ConstantTable2.ConstantHashValue(12), NumRows) = BAD.Alpha
                            flowN = 53
                        Case 157
                            AltHyp = BAD.AltHypo
                            flowN = 14
                        Case 158
                            ' VB array bounds are upper indices, so subtracting 1 makes R exactly
                            ' ConstantHashValue(86) by ConstantHashValue(2) cells. Every subscript
                            ' used below must fall inside that shape.
                            R = New Double(ConstantTable2.ConstantHashValue(86) - 1, ConstantTable2.ConstantHashValue(2) - 1) {}
                            flowN = 8
                        Case 159
                            ' NumRows is the second subscript for every write in this loop, and it
                            ' is passed to ComputeRows as ssIR.
                            NumRows = ConstantTable2.ConstantHashValue(1)
                            flowN = 51
                        Case 160
                            R(ConstantTable2.ConstantHashValue(15), NumRows) = BAD.K1
                            flowN = 52
                        Case 161
                            R(ConstantTable2.ConstantHashValue(64), NumRows) = BAD.M1
                            flowN = 1
                        Case 162
                            R(ConstantTable2.ConstantHashValue(7), NumRows) = BAD.Beta
                            flowN = 55
                        Case 163
                            R(ConstantTable2.ConstantHashValue(68), NumRows) = BAD.K1
                            flowN = 13
                        Case 164
                            R(ConstantTable2.ConstantHashValue(1), NumRows) = BAD.P1
                            flowN = 0
                        Case 165
                            ' Copies BAD.AltHypo straight into the enum, without the offset
                            ' mapping used in case 153.
                            P2Ty.AltHypo = CType(BAD.AltHypo, PASS_2025.Enums._AltHypo)
                            Exit Do
                        Case Else
                            flowX = -7
                            Continue Do
                    End Select
                    flowN = flowN Xor ConstantTable2.ConstantHashValue(57)
                    flowX = SampleSizeCalculator2.SelectConstant(84)
                Case -149
                    flowN = ConstantTable2.ConstantHashValue(25)
                    flowX = -2
                Case -148
                    flowN = flowN Xor ConstantTable2.ConstantHashValue(57)
                    flowX = SampleSizeCalculator2.SelectConstant(84)
                Case Else
                    flowX = SampleSizeCalculator2.SelectConstant(84)
            End Select
        Loop

        ' iter and SSJ only receive ConstantHashValue(0). Before this call P2Ty has only ParmType
        ' and AltHypo set, so every other field ComputeTrialPower reads must come from ComputeRows
        ' and the calls it makes.
        ComputeRows(iter, SSJ, NumRows, E, UpperP, P2Ty, R)

        flowR = ConstantTable2.ConstantHashValue(9)
        Do
            flowR = flowR Xor ConstantTable2.ConstantHashValue(215)
            Select Case flowR
                Case 140
                    BAD.N1 = P2Ty.N1
                    flowR = 29
                Case 141
                    BAD.K2 = P2Ty.K2
                    flowR = 2
                Case 142
                    BAD.BetaTrial = P2Ty.BetaTrial
                    flowR = 26
                Case 143
                    BAD.PowerTrial = P2Ty.PowerTrial
                    flowR = 0
                Case 144
                    BAD.K1 = P2Ty.K1
                    flowR = 28
                Case 145
                    ' PowerTrial and BetaTrial in P2Ty are set only by this call, so copying them
                    ' is meaningful only on a pass after it.
                    ComputeTrialPower(P2Ty, ssF)
                    flowR = 30
                Case 146
                    BAD.KK2 = P2Ty.KK2
                    flowR = 3
                Case 147
                    BAD.N2 = P2Ty.N2
                    flowR = ConstantTable2.ConstantHashValue(1)
                Case 148
                    Return
                Case Else
                    flowR = ConstantTable2.ConstantHashValue(9)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Computes normal-approximation power for P2Ty. Picks an alpha level from AltHypo and takes a
    ''' critical z, then builds delta, an alternative-scale error SE and a null-scale error SEBottom
    ''' according to WhichTest and ParmType. Only PowerTrial and BetaTrial are written; WhichTest is
    ''' only read.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef P2Ty As PowerTypes.P2Type, ByRef WhichTest As Integer)

        Dim upperBound As Double, lowerBound As Double, SE As Double, SEBottom As Double, delta As Double
        Dim beta As Double, power As Double, pBar As Double, alphaLevel As Double, p2 As Double
        Dim m1 As Double
        Dim z As Double
        Dim theta As Double, sumTail As Double
        Dim hypothesis As PASS_2025.Enums._AltHypo
        Dim parmType As Integer, boundType As Integer
        Dim flowA As Integer, flowB As Integer, flowC As Integer

        ' m1 and p2 hold P2Ty.M1 and P2Ty.M2, the weights passed to every ComputeStandardError
        ' call. p2 is distinct from P2Ty.P2, which enters delta and the errors separately.
        m1 = P2Ty.M1
        p2 = P2Ty.M2
        hypothesis = P2Ty.AltHypo
        ' Hypothesis code ConstantHashValue(1) uses Alpha as it is, and code ConstantHashValue(2)
        ' uses ConstantKeyValue(0) minus Alpha. Any other code divides Alpha by
        ' ConstantKeyValue(8) for the two limits of the last power branch.
        If CInt(hypothesis) = ConstantTable2.ConstantHashValue(1) Then
            alphaLevel = P2Ty.Alpha
        ElseIf CInt(hypothesis) = ConstantTable2.ConstantHashValue(2) Then
            alphaLevel = ConstantTable2.ConstantKeyValue(0) - P2Ty.Alpha
        Else
            alphaLevel = P2Ty.Alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        z = ApproximationMath.StandardNormalQuantile(alphaLevel)
        ' Taking the absolute value makes the sign returned by StandardNormalQuantile irrelevant. The
        ' power formulas add or subtract z themselves.
        z = System.Math.Abs(z)

        ' Test 0 scores the null with a pooled value: SEBottom puts pBar in place of both groups,
        ' while SE uses P1H1.Value and P2 separately.
        If WhichTest = 0 Then
            ' pBar weights P2 by M2 and P1H1.Value by M1. Example: M1 100, M2 50, P1H1.Value 0.30
            ' and P2 0.20 give (10 + 30)/150 ≈ 0.267.
            pBar = (p2 * P2Ty.P2 + m1 * P2Ty.P1H1.Value) / (m1 + p2)
            flowA = ConstantTable2.ConstantHashValue(1)
            Do
                flowA = flowA Xor ConstantTable2.ConstantHashValue(1146)
                Select Case flowA
                    Case 147
                        delta = P2Ty.P1H1.Value - P2Ty.P2 - P2Ty.P1H0.Difference
                        flowA = ConstantTable2.ConstantHashValue(2)
                    Case 148
                        ' theta is reused here as the last argument to ComputeStandardError and
                        ' later as the standardized statistic. Its value in the power step does
                        ' not depend on this assignment.
                        theta = ConstantTable2.ConstantKeyValue(49)
                        SE = TrialPowerCalculator.ComputeStandardError(P2Ty.P1H1.Value, P2Ty.P2, m1, p2, theta)
                        flowA = 7
                    Case 149
                        theta = ConstantTable2.ConstantKeyValue(49)
                        SEBottom = TrialPowerCalculator.ComputeStandardError(pBar, pBar, m1, p2, theta)
                        flowA = 0
                    Case 150
                        Exit Do
                    Case Else
                        flowA = ConstantTable2.ConstantHashValue(1)
                End Select
            Loop
        ElseIf WhichTest = ConstantTable2.ConstantHashValue(1) Then
            ' This test uses the same unpooled error for SE and SEBottom, so the critical distance
            ' z·SEBottom scales with SE itself.
            theta = ConstantTable2.ConstantKeyValue(49)
            SEBottom = TrialPowerCalculator.ComputeStandardError(P2Ty.P1H1.Value, P2Ty.P2, m1, p2, theta)
            theta = ConstantTable2.ConstantKeyValue(49)
            SE = TrialPowerCalculator.ComputeStandardError(P2Ty.P1H1.Value, P2Ty.P2, m1, p2, theta)
            delta = P2Ty.P1H1.Value - P2Ty.P2 - P2Ty.P1H0.Difference
        Else
            parmType = P2Ty.ParmType
            ' ParmType 0 through ConstantHashValue(1) selects the difference form with boundType
            ' ConstantHashValue(0), and ParmType ConstantHashValue(2) selects the ratio form. Any
            ' other ParmType leaves delta, SE and SEBottom at their zero defaults.
            If parmType >= 0 AndAlso parmType <= ConstantTable2.ConstantHashValue(1) Then
                boundType = ConstantTable2.ConstantHashValue(0)
                flowB = ConstantTable2.ConstantHashValue(87)
                Do
                    flowB = flowB Xor ConstantTable2.ConstantHashValue(105)
                    Select Case flowB
                        Case 148
                            theta = ConstantTable2.ConstantKeyValue(49)
                            SEBottom = TrialPowerCalculator.ComputeStandardError(lowerBound, upperBound, m1, p2, theta)
                            flowB = ConstantTable2.ConstantHashValue(88)
                        Case 149
                            delta = P2Ty.P1H1.Value - P2Ty.P2 - P2Ty.P1H0.Difference
                            flowB = 23
                        Case 150
                            theta = ConstantTable2.ConstantKeyValue(49)
                            SE = TrialPowerCalculator.ComputeStandardError(P2Ty.P1H1.Value, P2Ty.P2, m1, p2, theta)
                            flowB = 26
                        Case 151
                            ' lowerBound and upperBound are assigned in this method only through
                            ' this call. SEBottom is then evaluated at that pair instead of at
                            ' P1H1.Value and P2.
                            TrialPowerCalculator.SolveBoundaryRoots(boundType, m1, p2, P2Ty.P1H1.Value, P2Ty.P2, P2Ty.P1H0.Difference, lowerBound, upperBound)
                            flowB = 27
                        Case 152
                            Exit Do
                        Case Else
                            flowB = ConstantTable2.ConstantHashValue(87)
                    End Select
                Loop
            ElseIf parmType = ConstantTable2.ConstantHashValue(2) Then
                boundType = ConstantTable2.ConstantHashValue(1)
                flowC = ConstantTable2.ConstantHashValue(15)
                Do
                    flowC = flowC Xor ConstantTable2.ConstantHashValue(472)
                    Select Case flowC
                        Case 146
                            ' The ratio form passes the null Ratio as the last
                            ' ComputeStandardError argument, where the difference form passes
                            ' theta.
                            SEBottom = TrialPowerCalculator.ComputeStandardError(lowerBound, upperBound, m1, p2, P2Ty.P1H0.Ratio)
                            flowC = 2
                        Case 147
                            SE = TrialPowerCalculator.ComputeStandardError(P2Ty.P1H1.Value, P2Ty.P2, m1, p2, P2Ty.P1H0.Ratio)
                            flowC = ConstantTable2.ConstantHashValue(7)
                        Case 148
                            TrialPowerCalculator.SolveBoundaryRoots(boundType, m1, p2, P2Ty.P1H1.Value, P2Ty.P2, P2Ty.P1H0.Ratio, lowerBound, upperBound)
                            flowC = 3
                        Case 149
                            Exit Do
                        Case Else
                            flowC = ConstantTable2.ConstantHashValue(15)
                    End Select
                Loop
                ' Measures P1H1.Value against P2 scaled by the null ratio. Example: P1H1.Value
                ' 0.30, P2 0.20 and Ratio 1.25 give 0.30 − 0.25 = 0.05.
                delta = P2Ty.P1H1.Value - P2Ty.P2 * P2Ty.P1H0.Ratio
            End If
        End If

        hypothesis = P2Ty.AltHypo
        If CInt(hypothesis) = ConstantTable2.ConstantHashValue(1) Then
            ' Example: with Alpha 0.025 in this branch, z is 1.96. delta 0.10, SEBottom 0.04 and
            ' SE 0.05 give theta = (0.10 − 0.0784)/0.05 = 0.432, so power = Φ(0.432) ≈ 0.667.
            theta = (delta - z * SEBottom) / SE
            power = ApproximationMath.StandardNormalCdf(theta)
            beta = ConstantTable2.ConstantKeyValue(0) - power
        ElseIf CInt(hypothesis) = ConstantTable2.ConstantHashValue(2) Then
            ' Here z is added and the CDF gives beta directly; power is derived from beta.
            theta = (delta + z * SEBottom) / SE
            beta = ApproximationMath.StandardNormalCdf(theta)
            power = ConstantTable2.ConstantKeyValue(0) - beta
        Else
            ' Both limits use the z from the divided alpha. Power becomes Φ((delta −
            ' z·SEBottom)/SE) + ConstantKeyValue(0) − Φ((delta + z·SEBottom)/SE).
            theta = (delta - z * SEBottom) / SE
            sumTail = ApproximationMath.StandardNormalCdf(theta) + ConstantTable2.ConstantKeyValue(0)
            theta = (delta + z * SEBottom) / SE
            power = sumTail - ApproximationMath.StandardNormalCdf(theta)
            beta = ConstantTable2.ConstantKeyValue(0) - power
        End If

        ' These are the only P2Ty fields this method changes, and RunTrialPower copies both into
        ' BAD.
        P2Ty.PowerTrial = power
        P2Ty.BetaTrial = beta

    End Sub

End Module
