' Loads a detail record into a grid column, derives bounded parameters and group sizes from that
' column, and computes a trial power and its complement. RunP2Detail copies PASS fields into fixed
' rows of column Col of a local Y and maps AltHypo into a P2Type record. It then calls
' PrepareP2Values to fill that record from Y and ComputeClusterPower to set PowerTrial and
' BetaTrial, and copies the results back into PASS. PrepareP2Values and InitializeDetailGrid read
' and write Y by column, so the row indices used on the writing and reading sides must agree. Each
' routine moves through labelled steps chosen by XOR-keyed state values, so the order of cases in
' the text is not the order in which they run.
Option Strict On
Option Explicit On

Friend Module PowerSolver6
    ''' <summary>
    ''' Finish and OK are reset first, J selects the column of Y to read, and PTWO is filled in
    ''' place: P2 first, then the H1 and the two H0 bounds, Alpha, Beta and ICC, and last the group
    ''' sizes and critical values.
    ''' </summary>
    Private Sub PrepareP2Values(
                   ByRef Finish As Integer,
                   ByRef OK As Integer,
                   ByRef J As Integer,
                   ByRef Power As Double,
                   ByRef Delta As Double,
                   ByRef PTWO As PowerTypes.P2Type,
                   ByRef Y As Double(,))

        Dim Code As Integer
        Dim Limit1 As Double
        Dim Limit2 As Double
        Dim P11 As Integer
        Dim P101 As Integer
        Dim State As Integer
        Dim State2 As Integer

        Finish = ConstantTable2.ConstantHashValue(0)
        OK = ConstantTable2.ConstantHashValue(0)

        PTWO.P2 = Y(ConstantTable2.ConstantHashValue(2), J)

        ' A row equal to the table value that marks an unset entry is replaced by P2, so the upper
        ' H0 bound that is later derived from this row defaults to P2.
        If Y(ConstantTable2.ConstantHashValue(6), J) = ConstantTable2.ConstantKeyValue(9) Then
            Y(ConstantTable2.ConstantHashValue(6), J) = PTWO.P2
        End If

        P101 = ConstantTable2.ConstantHashValue(0)
        GoTo Start

' P101 and P11 are flags set just before or after the DeriveBoundedValue calls, and their values
' carry from one step to the next, so moving a step changes the flags that a later call sees.
Back0:
        State = State Xor ConstantTable2.ConstantHashValue(57)
        Select Case State
            Case -141
                Y(ConstantTable2.ConstantHashValue(25), J) = PTWO.P1H1.Difference
                Y(ConstantTable2.ConstantHashValue(4), J) = PTWO.P1H1.Ratio
                State = -22
                GoTo Back0

            Case -140
                Y(ConstantTable2.ConstantHashValue(31), J) = PTWO.P1H0U.Value
                Y(ConstantTable2.ConstantHashValue(48), J) = PTWO.P1H0U.Difference
                State = -21
                GoTo Back0

            ' P1H1.Value is stored into Y right after the ratio-based call, so the grid gets
            ' whatever value that call left in it.
            Case -139
                P101 = ConstantTable2.ConstantHashValue(2)
                PowerCalculator10.DeriveBoundedValue(P11, P101, PTWO.P1H1.Ratio, PTWO.P2, PTWO.P1H1.Value, Code)
                Y(ConstantTable2.ConstantHashValue(24), J) = PTWO.P1H1.Value
                State = -28
                GoTo Back0

            Case -138
                P101 = ConstantTable2.ConstantHashValue(2)
                P11 = ConstantTable2.ConstantHashValue(2)
                PowerCalculator10.DeriveBoundedValue(P101, P11, PTWO.P1H0.Ratio, PTWO.P2, PTWO.P1H0.Value, Code)
                State = -29
                GoTo Back0

            Case -137
                Y(ConstantTable2.ConstantHashValue(121), J) = PTWO.P1H0L.Difference
                Y(ConstantTable2.ConstantHashValue(67), J) = PTWO.P1H0L.Ratio
                State = -18
                GoTo Back0

            Case -136
                PowerCalculator10.DeriveBoundedValue(P101, PTWO.ParmType, Y(ConstantTable2.ConstantHashValue(6), J), PTWO.P2, PTWO.P1H0U.Value, Code)
                P101 = ConstantTable2.ConstantHashValue(0)
                State = -20
                GoTo Back0

            Case -135
                PTWO.Alpha = Y(ConstantTable2.ConstantHashValue(12), J)
                PTWO.Beta = Y(ConstantTable2.ConstantHashValue(7), J)
                State = -19
                GoTo Back0

            ' ICC is the magnitude of the grid entry; a value that is not at least the table
            ' constant goes straight to StoreIcc, and since the comparison is false for NaN, NaN
            ' goes there too; any other value continues and can reach ResetIcc.
            Case -134
                PTWO.ICC = Math.Abs(Y(ConstantTable2.ConstantHashValue(26), J))
                If Not (PTWO.ICC >= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo StoreIcc
                End If
                State = -234
                GoTo Back0

            Case -133
                PowerCalculator10.DeriveBoundedValue(P101, PTWO.ParmType, Y(ConstantTable2.ConstantHashValue(86), J), PTWO.P2, PTWO.P1H0L.Value, Code)
                P101 = ConstantTable2.ConstantHashValue(2)
                State = -233
                GoTo Back0

            Case -132
                Y(ConstantTable2.ConstantHashValue(18), J) = PTWO.P1H0U.Ratio
                Y(ConstantTable2.ConstantHashValue(3), J) = PTWO.P1H0L.Value
                State = -32
                GoTo Back0

            Case -131
                P101 = ConstantTable2.ConstantHashValue(2)
                P11 = -1
                PowerCalculator10.DeriveBoundedValue(P101, P11, PTWO.P1H0U.Difference, PTWO.P2, PTWO.P1H0U.Value, Code)
                State = -23
                GoTo Back0

            Case -130
                P11 = ConstantTable2.ConstantHashValue(2)
                P101 = -1
                PowerCalculator10.DeriveBoundedValue(P11, P101, PTWO.P1H0L.Difference, PTWO.P2, PTWO.P1H0L.Value, Code)
                State = TrialBoundsThree.GetCaseValue(103)
                GoTo Back0

            Case -129
                PowerCalculator10.DeriveBoundedValue(P101, PTWO.ParmType, Y(ConstantTable2.ConstantHashValue(1), J), PTWO.P2, PTWO.P1H1.Value, Code)
                P101 = ConstantTable2.ConstantHashValue(0)
                State = -17
                GoTo Back0

            Case -128
                P11 = ConstantTable2.ConstantHashValue(1)
                PowerCalculator10.DeriveBoundedValue(P101, P11, PTWO.P1H1.Difference, PTWO.P2, PTWO.P1H1.Value, Code)
                P11 = ConstantTable2.ConstantHashValue(2)
                State = -30
                GoTo Back0

            Case -127
                GoTo ResetIcc
        End Select

Start:
        State = Support.ValueSource.SeedKey(89)
        GoTo Back0

' ResetIcc replaces ICC with another table constant and then falls into StoreIcc, so the grid row
' always matches the ICC that the size calculations use.
ResetIcc:
        PTWO.ICC = ConstantTable2.ConstantKeyValue(98)
StoreIcc:
        Y(ConstantTable2.ConstantHashValue(26), J) = PTWO.ICC
        GoTo Start2

' Limit1 and Limit2 are each assigned twice in this phase, once from a table constant and once
' from a grid row, so which limit each ComputeBoundedRatio call receives depends on where those
' calls fall in the dispatch order.
Back1:
        State2 = State2 Xor ConstantTable2.ConstantHashValue(56)
        Select Case State2
            Case 149
                PTWO.Power = ConstantTable2.ConstantKeyValue(0) - PTWO.Beta
                State2 = 3
                GoTo Back1
            Case 150
                Delta = ConstantTable2.ConstantKeyValue(9)
                State2 = 7
                GoTo Back1
            Case 151
                Limit2 = ConstantTable2.ConstantKeyValue(49)
                State2 = 0
                GoTo Back1
            Case 152
                ' Group 1 sizes K1, MM1, N1 and M1 come from the rows that RunP2Detail fills with
                ' PASS.K1 and PASS.M1, together with the limits and ICC; the next case does the
                ' same for group 2 from the duplicate rows.
                TrialPowerCalculator.ComputeBoundedRatio(Y(ConstantTable2.ConstantHashValue(15), J), Limit1, Y(ConstantTable2.ConstantHashValue(8), J), Limit2, PTWO.ICC, PTWO.K1, PTWO.MM1, PTWO.N1, PTWO.M1)
                State2 = 5
                GoTo Back1
            Case 153
                TrialPowerCalculator.ComputeBoundedRatio(Y(ConstantTable2.ConstantHashValue(68), J), Limit1, Y(ConstantTable2.ConstantHashValue(64), J), Limit2, PTWO.ICC, PTWO.K2, PTWO.MM2, PTWO.N2, PTWO.M2)
                State2 = 13
                GoTo Back1
            Case 154
                Limit1 = ConstantTable2.ConstantKeyValue(49)
                State2 = 15
                GoTo Back1
            Case 155
                ' PTWO is passed whole, so this step sees only the sizes, bounds and ICC that
                ' earlier steps have already set.
                PowerCalculator13.ComputeZCrit(PTWO)
                State2 = 6
                GoTo Back1
            Case 156
                Limit2 = Y(ConstantTable2.ConstantHashValue(120), J)
                State2 = 1
                GoTo Back1
            Case 157
                Limit1 = Y(ConstantTable2.ConstantHashValue(41), J)
                State2 = 4
                GoTo Back1
            Case 158
                ' The caller's Power, like Delta, receives the same table value that marks an
                ' unset upper-bound row at the start.
                Power = ConstantTable2.ConstantKeyValue(9)
                State2 = 14
                GoTo Back1
            Case 159
                Exit Sub
        End Select

Start2:
        State2 = ConstantTable2.ConstantHashValue(2)
        GoTo Back1
    End Sub

    ''' <summary>
    ''' Three chained dispatchers drive this routine: Load sets Branch, Pick sets Selector, and
    ''' Selector decides whether to reload, apply the step for the current State, restart, or XOR
    ''' State again. Apply performs one write per State value.
    ''' </summary>
    Private Sub InitializeDetailGrid(ByRef PASS As AdjustmentModels.BADetailType, ByRef Y As Double(,))
        Dim State As Integer
        Dim Branch As Integer
        Dim Selector As Integer

        PASS.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo Start

Back0:
        State = State Xor ConstantTable2.ConstantHashValue(85)
        GoTo Load

Back1:
        Branch = Branch Xor ConstantTable2.ConstantHashValue(505)
        GoTo Pick

Back2:
        Selector = Selector Xor ConstantTable2.ConstantHashValue(505)
        Select Case Selector
            Case -152
                GoTo Load
            Case -151
                Select Case Branch
                    Case -140
                        GoTo Apply
                    Case -139
                        GoTo Start
                    Case -138
                        GoTo NextStep
                End Select
                Selector = -27
                GoTo Back2
            Case -150
                GoTo Back1
        End Select

Pick:
        Selector = SampleSizeCalculator2.SelectConstant(73)
        GoTo Back2

Load:
        Branch = SampleSizeCalculator2.SelectConstant(78)
        Selector = -25
        GoTo Back2

Apply:
        Select Case State
            Case -140
                PASS.Iter = ConstantTable2.ConstantHashValue(0)
                State = -19
                GoTo Back0

            Case -139
                Y(ConstantTable2.ConstantHashValue(2), PASS.J) = PASS.KK2
                State = -32
                GoTo Back0

            Case -138
                Y(ConstantTable2.ConstantHashValue(7), PASS.J) = PASS.Alpha
                State = -18
                GoTo Back0

            Case -137
                PASS.Old1 = ConstantTable2.ConstantKeyValue(9)
                State = -20
                GoTo Back0

            Case -136
                Y(ConstantTable2.ConstantHashValue(12), PASS.J) = PASS.Beta
                State = -22
                GoTo Back0

            Case -135
                Y(ConstantTable2.ConstantHashValue(1), PASS.J) = PASS.K1
                State = -29
                GoTo Back0

            Case -134
                PASS.Old2 = ConstantTable2.ConstantKeyValue(9)
                State = -17
                GoTo Back0

            Case -133
                PASS.Beta = ConstantTable2.ConstantKeyValue(0) - PASS.Power
                State = -31
                GoTo Back0

            Case -132
                Exit Sub

            ' An unmatched State does not end the routine; it resets Branch and goes back into the
            ' chooser, and only State -132 exits.
            Case Else
                Branch = -8
                GoTo Back1
        End Select

' Branch -139 also jumps to Start, so the whole sequence can begin again with State reloaded from
' SelectConstant.
Start:
        State = SampleSizeCalculator2.SelectConstant(71)
        Branch = -5
        GoTo Back1

NextStep:
        GoTo Back0
    End Sub

    ''' <summary>
    ''' Y is local and sized from two table values, so nothing written to it outlives the call; only
    ''' the PTWO fields copied into PASS at the end reach the caller.
    ''' </summary>
    Private Sub RunP2Detail(ByRef PASS As AdjustmentModels.BADetailType)
        Dim PTWO As PowerTypes.P2Type
        Dim Col As Integer
        Dim Finish As Integer
        Dim OK As Integer
        Dim Power As Double
        Dim Delta As Double
        Dim AltHyp As Integer
        Dim Y(ConstantTable2.ConstantHashValue(66) - 1, ConstantTable2.ConstantHashValue(2) - 1) As Double
        Dim Stp As Integer
        Dim Route As Integer
        Dim Result As Integer

        GoTo Start

Back0:
        Stp = Stp Xor ConstantTable2.ConstantHashValue(105)
        GoTo Start2

Back1:
        Route = Route Xor ConstantTable2.ConstantHashValue(85)
        ' Every store step writes at column Col, which is zero until SetColumn runs, so SetColumn
        ' has to come before them in the dispatch order.
        Select Case Route
            Case 153
                Select Case Stp
                    Case -143
                        GoTo StoreK2
                    Case -142
                        GoTo StoreM1
                    Case -141
                        GoTo StoreK1
                    Case -140
                        GoTo MapHypo
                    Case -139
                        GoTo StoreEU
                    Case -138
                        GoTo StoreBeta
                    Case -137
                        GoTo StoreK1Again
                    Case -136
                        GoTo StoreRo
                    Case -135
                        GoTo StoreP2
                    Case -134
                        GoTo StoreM2
                    Case -133
                        GoTo ReadHypo
                    Case -132
                        GoTo StoreP1
                    Case -131
                        GoTo StoreM1Again
                    Case -130
                        GoTo ClearParm
                    Case -129
                        GoTo SetColumn
                    Case -128
                        GoTo StoreAlpha
                    Case -127
                        GoTo StoreEL
                    Case -126
                        GoTo CopyHypo
                End Select
                Route = 12
                GoTo Back1
            Case 154
                GoTo Start
            Case 155
                GoTo Back0
        End Select

Start2:
        Route = ConstantTable2.ConstantHashValue(67)
        GoTo Back1

Start:
        Stp = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        Route = 13
        GoTo Back1

' K2 and M2 go into the rows that PrepareP2Values reads as Limit1 and Limit2, while K1 and M1 are
' each written to two rows, one for each of its ComputeBoundedRatio calls.
StoreK2:
        Y(ConstantTable2.ConstantHashValue(41), Col) = PASS.K2
        Stp = -3
        GoTo Back0

StoreM1:
        Y(ConstantTable2.ConstantHashValue(8), Col) = PASS.M1
        Stp = -14
        GoTo Back0

StoreK1:
        Y(ConstantTable2.ConstantHashValue(15), Col) = PASS.K1
        Stp = -8
        GoTo Back0

' AltHyp minus table entry 1 selects one of three enum values built from table entries and goes to
' RunSolver; any other value sets Stp and continues, which can lead to CopyHypo instead.
MapHypo:
        Select Case AltHyp - ConstantTable2.ConstantHashValue(1)
            Case 0
                PTWO.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
                GoTo RunSolver
            Case 1
                PTWO.AltHypo = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypo)
                GoTo RunSolver
            Case 2
                PTWO.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
                GoTo RunSolver
            Case Else
                Stp = -243
                GoTo Back0
        End Select

StoreEU:
        Y(ConstantTable2.ConstantHashValue(6), Col) = PASS.EU
        Stp = -242
        GoTo Back0

StoreBeta:
        Y(ConstantTable2.ConstantHashValue(7), Col) = PASS.Beta
        Stp = -4
        GoTo Back0

StoreK1Again:
        Y(ConstantTable2.ConstantHashValue(68), Col) = PASS.K1
        Stp = -2
        GoTo Back0

StoreRo:
        Y(ConstantTable2.ConstantHashValue(26), Col) = PASS.Ro
        Stp = -15
        GoTo Back0

StoreP2:
        Y(ConstantTable2.ConstantHashValue(2), Col) = PASS.P2
        Stp = -241
        GoTo Back0

StoreM2:
        Y(ConstantTable2.ConstantHashValue(120), Col) = PASS.M2
        Stp = -6
        GoTo Back0

ReadHypo:
        AltHyp = PASS.AltHypo
        Stp = Support.ValueSource.SeedKey(88)
        GoTo Back0

StoreP1:
        Y(ConstantTable2.ConstantHashValue(1), Col) = PASS.P1
        Stp = -10
        GoTo Back0

StoreM1Again:
        Y(ConstantTable2.ConstantHashValue(64), Col) = PASS.M1
        Stp = -11
        GoTo Back0

ClearParm:
        PTWO.ParmType = ConstantTable2.ConstantHashValue(0)
        Stp = -12
        GoTo Back0

SetColumn:
        Col = ConstantTable2.ConstantHashValue(1)
        Stp = -13
        GoTo Back0

StoreAlpha:
        Y(ConstantTable2.ConstantHashValue(12), Col) = PASS.Alpha
        Stp = -7
        GoTo Back0

StoreEL:
        Y(ConstantTable2.ConstantHashValue(86), Col) = PASS.EL
        Stp = -9
        GoTo Back0

' CopyHypo casts PASS.AltHypo straight into the enum and falls into RunSolver, so both mapping
' paths meet at a single PrepareP2Values call.
CopyHypo:
        PTWO.AltHypo = CType(PASS.AltHypo, PASS_2025.Enums._AltHypo)

RunSolver:
        PrepareP2Values(Finish, OK, Col, Power, Delta, PTWO, Y)
        GoTo Start3

' These steps copy PTWO results back into PASS; ComputeClusterPower is one of them, so the
' PowerTrial and BetaTrial copies carry its values only if they run after it.
Back2:
        Result = Result Xor ConstantTable2.ConstantHashValue(58)
        Select Case Result
            Case 143
                PASS.KK2 = PTWO.KK2
                Result = 10
                GoTo Back2

            Case 144
                PASS.N2 = PTWO.N2
                Result = ConstantTable2.ConstantHashValue(3)
                GoTo Back2

            Case 145
                PASS.BetaTrial = PTWO.BetaTrial
                Result = 14
                GoTo Back2

            Case 146
                PASS.PowerTrial = PTWO.PowerTrial
                Result = 8
                GoTo Back2

            Case 147
                PASS.K2 = PTWO.K2
                Result = 13
                GoTo Back2

            Case 148
                PASS.N1 = PTWO.N1
                Result = 9
                GoTo Back2

            Case 149
                ComputeClusterPower(PTWO, PASS.WhichTest, PASS.ParmType)
                Result = 15
                GoTo Back2

            Case 150
                PASS.K1 = PTWO.K1
                Result = 22
                GoTo Back2

            Case 151
                Exit Sub
        End Select

Start3:
        Result = ConstantTable2.ConstantHashValue(31)
        GoTo Back2
    End Sub

    ''' <summary>
    ''' Power is the probability mass between two standardised limits: one from MiddleL, U2a and
    ''' PowerL2 over K1, and one from MiddleU, P2a and BB over K2. Their CDF difference is clamped
    ''' to a range and stored as PowerTrial, and BetaTrial is a table constant minus that value.
    ''' </summary>
    Private Sub ComputeClusterPower(ByRef PT As PowerTypes.P2Type, ByRef whichtest As Integer, ByRef ParmType As Integer)

        Dim MiddleL As Double
        Dim MiddleU As Double
        Dim K1 As Double
        Dim K2 As Double
        Dim PowerL2 As Double
        Dim BB As Double
        Dim U2a As Double
        Dim P2a As Double
        Dim P As Double
        Dim TempA As Double
        Dim Test As Integer
        Dim BetaL As Double
        Dim DIFP As Double
        Dim PowerL0 As Double
        Dim P1A As Double
        Dim PowerL As Double
        Dim Pooled As Integer
        Dim State As Integer
        Dim State2 As Integer
        Dim State3 As Integer
        Dim Largest As Double

        ' Largest is the group 1 size M1, and P takes the group 2 size M2 in a later step; these
        ' two are the weights for pooling and the sizes given to every standard-error call.
        Largest = PT.M1
        GoTo Start

Back0:
        State = State Xor ConstantTable2.ConstantHashValue(57)
        Select Case State
            Case -146
                Test = whichtest
                State = -27
                GoTo Back0

            Case -145
                TempA = ConstantTable2.ConstantKeyValue(0) - PT.Alpha
                State = -29
                GoTo Back0

            Case -144
                ' U2a is forced non-positive and P2a non-negative, so the lower bound subtracts
                ' and the upper bound adds whatever sign StandardNormalQuantile returns.
                U2a = -Math.Abs(U2a)
                State = -7
                GoTo Back0

            Case -143
                U2a = ApproximationMath.StandardNormalQuantile(PT.Alpha)
                State = SampleSizeCalculator2.SelectConstant(71)
                GoTo Back0

            Case -142
                ' Test 0 selects the pooled branch; any other Test leaves Pooled at 0 in a later
                ' step and then goes to Choose.
                If Test = 0 Then
                    GoTo UsePooled
                End If
                State = -31
                GoTo Back0

            Case -141
                P = PT.M2
                State = -8
                GoTo Back0

            Case -140
                P2a = ApproximationMath.StandardNormalQuantile(TempA)
                State = -26
                GoTo Back0

            Case -139
                P2a = Math.Abs(P2a)
                State = -25
                GoTo Back0

            Case -138
                Pooled = 0
                GoTo Choose
        End Select

Start:
        State = SampleSizeCalculator2.SelectConstant(73)
        GoTo Back0

' In the pooled case P1A is the size-weighted mean of P2 and P1H1.Value: with P = 100, Largest =
' 50, P2 = 0.3 and P1H1.Value = 0.5 it is (30 + 25) / 150, about 0.367. BB then uses P1A for both
' groups.
UsePooled:
        Pooled = 1

Choose:
        If Pooled = 0 Then
            If Test = ConstantTable2.ConstantHashValue(1) Then
                GoTo Separate
            End If
            GoTo Compute
        End If
        P1A = (P * PT.P2 + Largest * PT.P1H1.Value) / (Largest + P)
        GoTo Start2

Back1:
        State2 = State2 Xor ConstantTable2.ConstantHashValue(105)
        Select Case State2
            Case -146
                MiddleU = PT.P1H1.Value - PT.P2 - PT.P1H0U.Difference
                State2 = -3
                GoTo Back1

            Case -145
                TempA = ConstantTable2.ConstantKeyValue(49)
                ' K2 is the unpooled error from the two proportions, and K1 copies it, so the step
                ' that copies must run after this one and both limits share one denominator.
                K2 = TrialPowerCalculator.ComputeStandardError(PT.P1H1.Value, PT.P2, Largest, P, TempA)
                State2 = -2
                GoTo Back1

            Case -144
                TempA = ConstantTable2.ConstantKeyValue(49)
                BB = TrialPowerCalculator.ComputeStandardError(P1A, P1A, Largest, P, TempA)
                State2 = -4
                GoTo Back1

            Case -143
                K1 = K2
                State2 = -31
                GoTo Back1

            Case -142
                MiddleL = PT.P1H1.Value - PT.P2 - PT.P1H0L.Difference
                State2 = -5
                GoTo Back1

            Case -141
                ' PowerL2 takes the pooled BB, so in this branch both numerators scale their
                ' quantiles by the pooled error and both denominators use the unpooled one.
                PowerL2 = BB
                State2 = -32
                GoTo Back1

            Case -140
                GoTo Compute
        End Select

Start2:
        State2 = Support.ValueSource.SeedKey(80)
        GoTo Back1

' When Test matches table entry 1, BB comes from the same unpooled call as K2, so all four scale
' terms in Compute come out equal.
Separate:
        TempA = ConstantTable2.ConstantKeyValue(49)
        BB = TrialPowerCalculator.ComputeStandardError(PT.P1H1.Value, PT.P2, Largest, P, TempA)
        GoTo Start3

Back2:
        State3 = State3 Xor ConstantTable2.ConstantHashValue(1009)
        Select Case State3
            Case -140
                K1 = K2
                State3 = SampleSizeCalculator2.SelectConstant(73)
                GoTo Back2

            Case -139
                PowerL2 = BB
                State3 = -27
                GoTo Back2

            Case -138
                TempA = ConstantTable2.ConstantKeyValue(49)
                K2 = TrialPowerCalculator.ComputeStandardError(PT.P1H1.Value, PT.P2, Largest, P, TempA)
                State3 = -25
                GoTo Back2

            Case -137
                MiddleU = PT.P1H1.Value - PT.P2 - PT.P1H0U.Difference
                State3 = -21
                GoTo Back2

            Case -136
                GoTo LowerMiddle
        End Select

Start3:
        State3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo Back2

LowerMiddle:
        MiddleL = PT.P1H1.Value - PT.P2 - PT.P1H0L.Difference

' PowerL is the upper limit and PowerL0 the lower one; U2a is non-positive and P2a non-negative,
' so DIFP is the CDF mass between them, cut to the table range before BetaTrial is derived.
Compute:
        PowerL = (MiddleU + P2a * BB) / K2
        PowerL0 = (MiddleL + U2a * PowerL2) / K1
        DIFP = ApproximationMath.StandardNormalCdf(PowerL0) - ApproximationMath.StandardNormalCdf(PowerL)
        If DIFP < ConstantTable2.ConstantKeyValue(5) Then
            DIFP = ConstantTable2.ConstantKeyValue(5)
        End If

        If DIFP > ConstantTable2.ConstantKeyValue(0) Then
            DIFP = ConstantTable2.ConstantKeyValue(0)
        End If
        BetaL = ConstantTable2.ConstantKeyValue(0) - DIFP
        PT.PowerTrial = DIFP
        PT.BetaTrial = BetaL

    End Sub

    ''' <summary>
    ''' Every member has an explicit value, so none share a value; PowerStageRecord and
    ''' PowerStageReport take 14 and 15 even though they are listed after 19, and no member takes 2,
    ''' 4, 6 or 20.
    ''' </summary>
    Private Enum PowerStage
        PowerStageStart = 0
        PowerStageSetup = 1
        PowerStageFinalize = 3
        PowerStageClamp = 5
        N1 = 7
        PowerStageAdjust = 8
        PowerStageScale = 9
        M1 = 10
        M2 = 11
        PowerStageBound = 16
        PowerStageCommit = 17
        PowerStageEvaluate = 18
        PowerStageIterate = 19
        PowerStageRecord = 14
        PowerStageReport = 15
        PowerStageExit = 12
        PowerStageVerify = 13
        PowerStageDone = 21
        PowerStageError = 22
        PowerStageRetry = 23
        PowerStageAbort = 24
    End Enum
End Module
