' Computes a trial power against lower and upper limits on a log scale, and prepares the record
' and results table that such a computation uses. PowerRMean works only on Temp: it settles the
' two limits by LimitsEqual, takes their logs, and derives Sigma from COV and a log target from
' TMean. Then, by COType, it either combines two OwensQ values over a two-group standard error (0)
' or runs a Student t chain on the per-group size N / NumNs (1 to 4), and clamps the result into
' PowerTrial and BetaTrial. PrepareRatioLimits resets and defaults [Event], rebuilds Temp from it,
' writes the inputs and both limits into column Temp.J of CRTs, and spreads N over Ns when COType
' is 0.
Imports System.Math

Module PowerTrialCalculator

    ''' <summary>
    ''' Works only on Temp: ULVal and LLVal are rewritten in place, and PowerTrial and BetaTrial are
    ''' the results. For COType 0, Temp.Ns is filled as well.
    ''' </summary>
    Private Sub PowerRMean(ByRef Temp As AdjustmentModels.PASSEquivRType)

        Dim V21, V6, V15, V16, V56, V113, V78, V51, V19, V13 As Double
        Dim V31, V41, V60, V1, V7, V50, V35 As Double
        Dim LimitsEqual As Integer
        Dim State As Integer

        ' Uses the same limit rules as PowerLimitSolver, applied to ULVal and LLVal. One limit may
        ' be derived from the other as ConstantKeyValue(0) divided by it, and a limit equal to
        ' ConstantKeyValue(5) is replaced before Log is taken below.
        LimitsEqual = Temp.LimitsEqual
        Select Case LimitsEqual
            Case ConstantTable2.ConstantHashValue(1)
                Temp.ULVal = Abs(Temp.ULVal)
                If Temp.ULVal = ConstantTable2.ConstantKeyValue(5) Then Temp.ULVal = ConstantTable2.ConstantKeyValue(21)
                Temp.LLVal = ConstantTable2.ConstantKeyValue(0) / Temp.ULVal
            Case ConstantTable2.ConstantHashValue(2)
                Temp.LLVal = Abs(Temp.LLVal)
                If Temp.LLVal = ConstantTable2.ConstantKeyValue(5) Then Temp.LLVal = ConstantTable2.ConstantKeyValue(83)
                Temp.ULVal = ConstantTable2.ConstantKeyValue(0) / Temp.LLVal
            Case Else
                Temp.LLVal = Abs(Temp.LLVal)
                Temp.ULVal = Abs(Temp.ULVal)
                If Temp.LLVal = ConstantTable2.ConstantKeyValue(5) Then Temp.LLVal = ConstantTable2.ConstantKeyValue(83)
                If Temp.ULVal = ConstantTable2.ConstantKeyValue(5) Then Temp.ULVal = ConstantTable2.ConstantKeyValue(21)
        End Select

        Temp.ThetaL = Log(Temp.LLVal)
        Temp.ThetaU = Log(Temp.ULVal)

        ' RMean is fixed at a table constant. LnRVal is the log of TMean only when TMean exceeds
        ' the threshold; otherwise it is a fixed table value.
        Temp.Sigma = Sqrt(Log(Temp.COV * Temp.COV + ConstantTable2.ConstantKeyValue(0)))
        Temp.RMean = ConstantTable2.ConstantKeyValue(5)
        If Temp.TMean > ConstantTable2.ConstantKeyValue(5) Then
            Temp.LnRVal = Log(Abs(Temp.TMean))
        Else
            Temp.LnRVal = ConstantTable2.ConstantKeyValue(90)
        End If

        ' COType picks the method. A COType outside 0 to 4 leaves PowerTrial as it already was in
        ' Temp, and only the clamp below is applied.
        Select Case Temp.COType
            Case 0
                ' DF is N less a table constant. When N does not exceed that constant, DF is not
                ' positive and Sqrt of a negative DF gives NaN. A NaN PowerTrial then passes the
                ' clamp below unchanged, because both comparisons are False.
                Temp.DF = Temp.N - ConstantTable2.ConstantKeyValue(8)
                V13 = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                ' V7 is the t quantile at ConstantKeyValue(0) minus Alpha. V1 and V60 hold it with
                ' both signs, and V113 and V78 hold those values divided by Sqrt(DF).
                V7 = ApproximationMath.StudentTQuantile(V13, Temp.DF)
                V1 = V7
                V60 = -V7
                V78 = Sqrt(Temp.DF)
                V113 = V1 / V78
                V78 = V60 / V78
                ' V41 is a factor on the variance term, chosen by DesignType.
                If Temp.DesignType = 0 Then
                    V41 = ConstantTable2.ConstantKeyValue(11)
                Else
                    V41 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Ns must be filled here, before the next line reads two of its entries. The
                ' standard error V50 is Sigma times the square root of V41 times the sum of
                ' ConstantKeyValue(0) over each of the two group sizes.
                NumericHelpers.DistributeAmount(Temp.NumNs, Temp.N, Temp.Ns)
                V50 = Temp.Sigma * Sqrt(V41 * (ConstantTable2.ConstantKeyValue(0) / Temp.Ns(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0) / Temp.Ns(ConstantTable2.ConstantHashValue(2))))
                ' V16 and V19 are the distances of LnRVal - RMean from ThetaL and from ThetaU, in
                ' units of V50.
                V16 = (Temp.LnRVal - Temp.RMean - Temp.ThetaL) / V50
                V19 = (Temp.LnRVal - Temp.RMean - Temp.ThetaU) / V50
                ' V113 - V78 equals 2 * V7 / Sqrt(DF), which is zero only when V7 is zero; in that
                ' case the raw difference is used instead of dividing by zero.
                If V113 = V78 Then
                    V35 = V16 - V19
                Else
                    V35 = (V16 - V19) / (V113 - V78)
                End If
                ' V113 and V78 are reused here. V35 has already consumed their scaled quantiles,
                ' and they now hold the two OwensQ results, each computed from DF, a signed
                ' quantile, a bound distance and the slope V35.
                V113 = ApproximationMath.OwensQ(Temp.DF, V1, V16, V35)
                ' When V19 equals ConstantKeyValue(5), Alpha stands in for the second OwensQ
                ' value.
                If V19 <> ConstantTable2.ConstantKeyValue(5) Then
                    V78 = ApproximationMath.OwensQ(Temp.DF, V60, V19, V35)
                Else
                    V78 = Temp.Alpha
                End If
                ' PowerTrial is the second OwensQ value minus the first.
                Temp.PowerTrial = V78 - V113
            Case 1
                ' Cases 1 to 4 share one chain. V31 is the per-group size, so N = 40 and NumNs = 2
                ' give V31 = 20. V56 takes the place of DF in StudentTQuantile and
                ' StudentTCdf, and V51 is a design constant. In this case the XOR dispatch
                ' fixes the step order: V15 must be set, and V19 and V16 divided, before V6 and
                ' V21 read them.
                V31 = Temp.N / Temp.NumNs
                ' The loop ends only through case 183. The XOR sequence decides when that comes,
                ' so PowerTrial is set here only if case 179 is visited before it.
                State = ConstantTable2.ConstantHashValue(107)
                Do
                    State = State Xor ConstantTable2.ConstantHashValue(271)
                    Select Case State
                        Case 170
                            V113 = ApproximationMath.StudentTCdf(V6, V56)
                            State = 1
                        Case 171
                            V51 = ConstantTable2.ConstantKeyValue(142)
                            State = 29
                        Case 172
                            V21 = V15 - V16
                            State = 31
                        Case 173
                            V6 = V19 - V15
                            State = 5
                        Case 174
                            ' Unlike COType 0, V16 and V19 use the absolute distance of LnRVal
                            ' from RMean, so the sign of that distance does not affect the result.
                            V16 = (-Temp.ThetaL + Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                            State = 0
                        Case 175
                            ' Dividing by Sqrt(Abs(V51 / V31)) scales by the square root of the
                            ' group size. With V31 = 20, raising V31 to 40 multiplies V16 by
                            ' Sqrt(2).
                            V16 /= Sqrt(Abs(V51 / V31))
                            State = 3
                        Case 176
                            V78 = ApproximationMath.StudentTCdf(V21, V56)
                            State = 28
                        Case 177
                            V56 = ConstantTable2.ConstantKeyValue(50) * V31 - ConstantTable2.ConstantKeyValue(50)
                            State = 4
                        Case 178
                            V13 = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                            State = 25
                        Case 179
                            Temp.PowerTrial = V113 - V78
                            State = ConstantTable2.ConstantHashValue(87)
                        Case 180
                            V19 = (Temp.ThetaU - Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                            State = 26
                        Case 181
                            V19 /= Sqrt(Abs(V51 / V31))
                            State = 2
                        Case 182
                            V15 = ApproximationMath.StudentTQuantile(V13, V56)
                            State = 27
                        Case 183
                            Exit Do
                        Case Else
                            State = ConstantTable2.ConstantHashValue(107)
                    End Select
                Loop

            Case 2
                ' Runs the same chain as case 1 with its own V56 coefficients and its own V51.
                ' Only the XOR key and seed differ in how the steps are sequenced.
                V31 = Temp.N / Temp.NumNs
                State = TrialBoundsThree.GetCaseValue(87)
                Do
                    State = State Xor ConstantTable2.ConstantHashValue(633)
                    Select Case State
                        Case -182
                            V113 = ApproximationMath.StudentTCdf(V6, V56)
                            State = -30
                        Case -181
                            ' V56 here uses ConstantKeyValue(14) and ConstantKeyValue(154), where
                            ' case 1 uses ConstantKeyValue(50) twice.
                            V56 = ConstantTable2.ConstantKeyValue(14) * V31 - ConstantTable2.ConstantKeyValue(154)
                            State = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                        Case -180
                            V16 /= Sqrt(Abs(V51 / V31))
                            State = -8
                        Case -179
                            V78 = ApproximationMath.StudentTCdf(V21, V56)
                            State = -31
                        Case -178
                            V6 = V19 - V15
                            State = -3
                        Case -177
                            V21 = V15 - V16
                            State = -6
                        Case -176
                            V19 /= Sqrt(Abs(V51 / V31))
                            State = -7
                        Case -175
                            V15 = ApproximationMath.StudentTQuantile(V13, V56)
                            State = -28
                        Case -174
                            V13 = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                            State = -26
                        Case -173
                            V19 = (Temp.ThetaU - Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                            State = -25
                        Case -172
                            V51 = ConstantTable2.ConstantKeyValue(321)
                            State = -27
                        Case -171
                            V16 = (-Temp.ThetaL + Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                            State = -5
                        Case -170
                            Temp.PowerTrial = V113 - V78
                            State = -32
                        Case -169
                            Exit Do
                        Case Else
                            State = TrialBoundsThree.GetCaseValue(87)
                    End Select
                Loop

            Case 3
                V31 = Temp.N / Temp.NumNs
                ' Case 3 runs the chain in plain order. The quantile V15 comes first, then V19 and
                ' its difference V6 feed V113, then V16 and V21 feed V78, and the power is V113 -
                ' V78.
                V56 = ConstantTable2.ConstantKeyValue(50) * V31 - ConstantTable2.ConstantKeyValue(51)
                V51 = ConstantTable2.ConstantKeyValue(8)
                V13 = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                V15 = ApproximationMath.StudentTQuantile(V13, V56)
                V19 = (Temp.ThetaU - Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                V19 /= Sqrt(Abs(V51 / V31))
                V6 = V19 - V15
                V113 = ApproximationMath.StudentTCdf(V6, V56)
                V16 = (-Temp.ThetaL + Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                V16 /= Sqrt(Abs(V51 / V31))
                V21 = V15 - V16
                V78 = ApproximationMath.StudentTCdf(V21, V56)
                Temp.PowerTrial = V113 - V78
            Case 4
                V31 = Temp.N / Temp.NumNs
                ' Case 4 differs from case 3 only in its V56 coefficients and its V51.
                V56 = ConstantTable2.ConstantKeyValue(138) * V31 - ConstantTable2.ConstantKeyValue(154)
                V51 = ConstantTable2.ConstantKeyValue(267)
                V13 = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                V15 = ApproximationMath.StudentTQuantile(V13, V56)
                V19 = (Temp.ThetaU - Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                V19 /= Sqrt(Abs(V51 / V31))
                V6 = V19 - V15
                V113 = ApproximationMath.StudentTCdf(V6, V56)
                V16 = (-Temp.ThetaL + Abs(Temp.LnRVal - Temp.RMean)) / Temp.Sigma
                V16 /= Sqrt(Abs(V51 / V31))
                V21 = V15 - V16
                V78 = ApproximationMath.StudentTCdf(V21, V56)
                Temp.PowerTrial = V113 - V78
        End Select

        ' PowerTrial is raised to ConstantKeyValue(5) if it is below it, then capped at
        ' ConstantKeyValue(0). BetaTrial is then ConstantKeyValue(0) minus the clamped value.
        If Temp.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then Temp.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        If Temp.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then Temp.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        Temp.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Temp.PowerTrial

    End Sub

    ''' <summary>
    ''' Sets up [Event] and Temp for a ratio-limit calculation and records the inputs in column
    ''' Temp.J of CRTs. Unlike PowerMean, it leaves EVal's sign alone.
    ''' </summary>
    Private Sub PrepareRatioLimits(ByRef [Event] As AdjustmentModels.PASSEquivRType, ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef CRTs As Double(,))

        Dim COType As Integer
        Dim State As Integer
        Dim DoDistribute As Boolean

        ' Old1 is set outside the loop. Finish, Old2 and iter are set only by the steps reached
        ' before the Alpha check ends the loop.
        [Event].Old1 = ConstantTable2.ConstantKeyValue(9)

        State = ConstantTable2.ConstantHashValue(7)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(62)
            Select Case State
                Case 181
                    [Event].Finish = ConstantTable2.ConstantHashValue(0)
                    State = 5
                Case 182
                    [Event].Old2 = ConstantTable2.ConstantKeyValue(9)
                    State = 7
                Case 183
                    [Event].iter = ConstantTable2.ConstantHashValue(0)
                    State = ConstantTable2.ConstantHashValue(4)
                Case 184
                    ' An Alpha above the threshold ends the loop here unchanged. Otherwise the
                    ' next step applies the default and exits.
                    If Not ([Event].Alpha <= ConstantTable2.ConstantKeyValue(5)) Then Exit Do
                    State = 11
                Case 185
                    [Event].Alpha = ConstantTable2.ConstantKeyValue(55)
                    Exit Do
                Case Else
                    State = ConstantTable2.ConstantHashValue(7)
            End Select
        Loop

        [Event].BetaTrial = [Event].Beta
        [Event].Power = ConstantTable2.ConstantKeyValue(0) - [Event].Beta

        ' Temp is built after the Alpha default, so the Alpha written to CRTs below includes it.
        Temp = CType(WindowHelpers.DeepCopy([Event]), AdjustmentModels.PASSEquivRType)

        ' Rows ConstantHashValue(7) and ConstantHashValue(15) receive the lower and upper limit,
        ' taken from [Event]'s values without PowerRMean's substitution. For LimitsEqual
        ' ConstantHashValue(1), they come from cases -178 and -176 when reached, as
        ' ConstantKeyValue(0) / Abs(ULVal) and ULVal. For ConstantHashValue(2), they are LLVal and
        ' ConstantKeyValue(0) / Abs(LLVal); otherwise they are LLVal and ULVal.
        State = Support.ValueSource.SeedKey(80)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(636)
            Select Case State
                Case -180
                    CRTs(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.TMean
                    State = -3
                Case -179
                    CRTs(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.COV
                    State = -31
                Case -178
                    CRTs(ConstantTable2.ConstantHashValue(7), Temp.J) = ConstantTable2.ConstantKeyValue(0) / Abs([Event].ULVal)
                    State = -32
                Case -177
                    CRTs(ConstantTable2.ConstantHashValue(1), Temp.J) = ConstantTable2.ConstantKeyValue(5)
                    State = -4
                Case -176
                    CRTs(ConstantTable2.ConstantHashValue(15), Temp.J) = Temp.ULVal
                    State = -30
                Case -175
                    ' For any LimitsEqual other than ConstantHashValue(1), both limit rows are
                    ' written here and the loop ends. Steps placed after this one are skipped on
                    ' that path.
                    If [Event].LimitsEqual <> ConstantTable2.ConstantHashValue(1) Then
                        If [Event].LimitsEqual = ConstantTable2.ConstantHashValue(2) Then
                            CRTs(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.LLVal
                            CRTs(ConstantTable2.ConstantHashValue(15), Temp.J) = ConstantTable2.ConstantKeyValue(0) / Abs([Event].LLVal)
                        Else
                            CRTs(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.LLVal
                            CRTs(ConstantTable2.ConstantHashValue(15), Temp.J) = Temp.ULVal
                        End If
                        Exit Do
                    End If
                    State = SampleSizeCalculator2.SelectConstant(70)
                Case -174
                    Exit Do
                Case Else
                    State = Support.ValueSource.SeedKey(80)
            End Select
        Loop

        ' N is written outside the loops, so its row is set on every path.
        CRTs(ConstantTable2.ConstantHashValue(8), Temp.J) = Temp.N

        State = SampleSizeCalculator2.SelectConstant(81)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(681)
            Select Case State
                Case -173
                    COType = [Event].COType
                    State = -29
                Case -172
                    CRTs(ConstantTable2.ConstantHashValue(25), Temp.J) = Temp.Beta
                    State = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                Case -171
                    ' COType 0 is the only path that sets DoDistribute. The Beta and Alpha rows
                    ' are written only if they are reached before this check ends the loop.
                    If COType = 0 Then
                        DoDistribute = True
                        Exit Do
                    End If
                    State = -31
                Case -170
                    CRTs(ConstantTable2.ConstantHashValue(24), Temp.J) = Temp.Alpha
                    State = -30
                Case -169
                    DoDistribute = False
                    Exit Do
                Case Else
                    State = SampleSizeCalculator2.SelectConstant(81)
            End Select
        Loop

        ' For COType 0, Ns is filled from N and NumNs, the same call PowerRMean makes on its own
        ' COType 0 path.
        If DoDistribute Then
            NumericHelpers.DistributeAmount(Temp.NumNs, Temp.N, Temp.Ns)
        End If

    End Sub

    Private Enum PowerStepKind

        Start = 0

        Restart = 1

        Ratio = 2

        Limits = 3

        Evaluate = 4

        Transform = 5

        N = 6

        Outer = 7

        Alpha = 8

        Inner = 9

        Finalize = 10

        [Exit] = 11

        Prepare = 12

    End Enum

End Module
