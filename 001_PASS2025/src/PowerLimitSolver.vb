' Normalises the sample sizes and ratio limits of a PASSEquivRType record and records the prepared
' inputs in a results table. PowerRMean resets [Event]'s iteration fields, defaults Alpha, derives
' Power from Beta, and rounds N1 and N2 according to UseR before writing them back to [Event].
' Temp then takes [Event]'s values, and its limits RL and RU are set according to LimitsEqual.
' Their logs are derived, along with Sigma from COV and a log ratio from RVal. The last loop
' writes the limits, COV, Alpha, Beta and HoldInputPower into column [Event].J of CRTs and returns
' from the Sub directly.
Imports System.Math

Module PowerLimitSolver

    Private Enum PowerSolverField

        Ratio = 1

        LowerLimit = 2

        UpperLimit = 3

        RU = 4

        Alpha = 5

        Power = 6

        Coverage = 7

        Variance = 8

        Mean = 9

    End Enum

    ''' <summary>
    ''' Unlike the other preparation routines, it writes to column [Event].J rather than Temp.J and
    ''' does not spread N over Ns.
    ''' </summary>
    Private Sub PowerRMean(ByRef [Event] As AdjustmentModels.PASSEquivRType, ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef CRTs As Double(,))

        Dim V2, V4, V5 As Double
        Dim UseR As Integer
        Dim State As Integer

        ' These resets and the Alpha default run unconditionally, before any loop starts.
        [Event].Finish = ConstantTable2.ConstantHashValue(0)
        [Event].iter = ConstantTable2.ConstantHashValue(0)
        [Event].Old1 = ConstantTable2.ConstantKeyValue(9)
        [Event].Old2 = ConstantTable2.ConstantKeyValue(9)

        If [Event].Alpha <= ConstantTable2.ConstantKeyValue(5) Then [Event].Alpha = ConstantTable2.ConstantKeyValue(55)

        [Event].BetaTrial = [Event].Beta

        ' Any step reached before the UseR step copies N1 and N2 into CRTs as entered, so those
        ' rows keep the unrounded values that are replaced below.
        State = SampleSizeCalculator2.SelectConstant(81)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(218)
            Select Case State
                Case -183
                    CRTs(ConstantTable2.ConstantHashValue(6), [Event].J) = [Event].N1
                    State = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                Case -182
                    [Event].Power = ConstantTable2.ConstantKeyValue(0) - [Event].Beta
                    State = -29
                Case -181
                    UseR = [Event].UseR
                    State = -25
                Case -180
                    CRTs(ConstantTable2.ConstantHashValue(24), [Event].J) = [Event].N2
                    State = -31
                Case -179
                    ' UseR chooses how N2 is read. With 0, N1 and N2 are rounded separately. With
                    ' 1, N2 multiplies the rounded N1, so N1 = 20 and N2 = 1.5 give V5 = 20 and V4
                    ' = 30 when 20 is not below the floor constant. With 2, N2 scales the rounded
                    ' N1 into V5 and V4 is the remainder, so V5 + V4 equals the rounded N1
                    ' whenever V5 does not exceed it.
                    Select Case UseR
                        Case 0
                            V5 = NumericHelpers.RoundHalfAway([Event].N1)
                            If V5 < ConstantTable2.ConstantKeyValue(0) Then V5 = ConstantTable2.ConstantKeyValue(0)
                            V4 = NumericHelpers.RoundHalfAway([Event].N2)
                            Exit Do
                        Case 1
                            V5 = NumericHelpers.RoundHalfAway([Event].N1)
                            If V5 < ConstantTable2.ConstantKeyValue(0) Then V5 = ConstantTable2.ConstantKeyValue(0)
                            V2 = V5 * [Event].N2
                            V4 = Abs(NumericHelpers.RoundHalfAway(V2))
                            Exit Do
                        Case 2
                            V2 = NumericHelpers.RoundHalfAway([Event].N1) * [Event].N2 / ConstantTable2.ConstantKeyValue(10)
                            V5 = Abs(NumericHelpers.RoundHalfAway(V2))
                            If V5 < ConstantTable2.ConstantKeyValue(0) Then V5 = ConstantTable2.ConstantKeyValue(0)
                            V4 = Abs(NumericHelpers.RoundHalfAway([Event].N1) - V5)
                            Exit Do
                    End Select
                    ' A UseR outside 0 to 2 does not exit here and the loop moves on. If the loop
                    ' then ends at case -178, V5 and V4 keep their default of zero.
                    State = -28
                Case -178
                    Exit Do
                Case Else
                    State = SampleSizeCalculator2.SelectConstant(81)
            End Select
        Loop

        ' [Event] takes the rounded sizes. N2 gets the same floor as N1 afterwards, because no
        ' UseR case floors V4.
        [Event].N1 = V5
        [Event].N2 = V4
        If [Event].N2 < ConstantTable2.ConstantKeyValue(0) Then [Event].N2 = ConstantTable2.ConstantKeyValue(0)

        ' Temp is assigned after the rounding, so it holds the rounded N1 and N2.
        Temp = [Event]
        ' LimitsEqual decides which limit is given. With ConstantHashValue(1), only RU is taken
        ' and RL is derived as ConstantKeyValue(0) / RU; with ConstantHashValue(2), the reverse;
        ' otherwise both are taken independently. Abs makes each limit non-negative, and a limit
        ' equal to ConstantKeyValue(5) is swapped for a table default before any division or Log
        ' uses it.
        Select Case Temp.LimitsEqual
            Case ConstantTable2.ConstantHashValue(1)
                Temp.RU = Abs([Event].RU)
                If Temp.RU = ConstantTable2.ConstantKeyValue(5) Then Temp.RU = ConstantTable2.ConstantKeyValue(21)
                Temp.RL = ConstantTable2.ConstantKeyValue(0) / Temp.RU
            Case ConstantTable2.ConstantHashValue(2)
                Temp.RL = Abs([Event].RL)
                If Temp.RL = ConstantTable2.ConstantKeyValue(5) Then Temp.RL = ConstantTable2.ConstantKeyValue(83)
                Temp.RU = ConstantTable2.ConstantKeyValue(0) / Temp.RL
            Case Else
                Temp.RL = Abs([Event].RL)
                Temp.RU = Abs([Event].RU)
                If Temp.RL = ConstantTable2.ConstantKeyValue(5) Then Temp.RL = ConstantTable2.ConstantKeyValue(83)
                If Temp.RU = ConstantTable2.ConstantKeyValue(5) Then Temp.RU = ConstantTable2.ConstantKeyValue(21)
        End Select

        ' ThetaL is computed before the loop, so it is set even when the loop exits early at the
        ' RVal check.
        Temp.ThetaL = Log(Temp.RL)

        ' Derives ThetaU, Sigma from COV, RMean and LnRVal. A step the sequence places after the
        ' RVal check runs only when RVal exceeds the threshold.
        State = TrialBoundsThree.GetCaseValue(94)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(637)
            Select Case State
                Case -174
                    Temp.Sigma = Sqrt(Log(Temp.COV * Temp.COV + ConstantTable2.ConstantKeyValue(0)))
                    State = HypothesisSolverA.MapCodeToValue(113)
                Case -173
                    Temp.ThetaU = Log(Temp.RU)
                    State = -22
                Case -172
                    ' An RVal at or below the threshold gets a fixed table value for LnRVal
                    ' instead of its log, and the loop ends at once.
                    If Not (Temp.RVal > ConstantTable2.ConstantKeyValue(5)) Then
                        Temp.LnRVal = ConstantTable2.ConstantKeyValue(90)
                        Exit Do
                    End If
                    State = -18
                Case -171
                    Temp.RMean = ConstantTable2.ConstantKeyValue(5)
                    State = -20
                Case -170
                    Temp.LnRVal = Log(Abs(Temp.RVal))
                    State = -17
                Case -169
                    Exit Do
                Case Else
                    State = TrialBoundsThree.GetCaseValue(94)
            End Select
        Loop

        ' RVal is recorded outside the loop, so its row is written on both exit paths.
        CRTs(ConstantTable2.ConstantHashValue(1), [Event].J) = Temp.RVal

        ' Writes COV, RU, HoldInputPower, RL, Alpha and Beta to their rows; RU and RL hold their
        ' values after the LimitsEqual substitution. Case 183 returns from the Sub instead of
        ' leaving the loop.
        State = ConstantTable2.ConstantHashValue(107)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(271)
            Select Case State
                Case 177
                    CRTs(ConstantTable2.ConstantHashValue(2), [Event].J) = Temp.COV
                    State = 27
                Case 178
                    CRTs(ConstantTable2.ConstantHashValue(7), [Event].J) = Temp.RU
                    State = 26
                Case 179
                    CRTs(ConstantTable2.ConstantHashValue(25), [Event].J) = Temp.HoldInputPower
                    State = ConstantTable2.ConstantHashValue(87)
                Case 180
                    CRTs(ConstantTable2.ConstantHashValue(12), [Event].J) = Temp.RL
                    State = 29
                Case 181
                    CRTs(ConstantTable2.ConstantHashValue(15), [Event].J) = Temp.Alpha
                    State = 25
                Case 182
                    CRTs(ConstantTable2.ConstantHashValue(8), [Event].J) = Temp.Beta
                    State = 28
                Case 183
                    Return
                Case Else
                    State = ConstantTable2.ConstantHashValue(107)
            End Select
        Loop

    End Sub

End Module
