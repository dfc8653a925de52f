' Prepares a detail record and its grid column, then computes a trial power from two rates.
' InitializeDetail turns N1 into a rounded count with a lower limit and derives N2 from it
' according to UseR. It writes both back into PASS and stores Alpha and Beta into column PASS.J of
' Y. ComputeRatePower picks a critical value U1 from Alpha by AltHypo and builds variances SE0 and
' SE from L1, L2, T1, Disp and RR0. It then turns a centred log ratio into PowerTrial and
' BetaTrial. In both routines a state variable is XORed with a table value before each dispatch,
' so the run order of the cases comes from those values and not from their order in the text.
Option Strict On
Option Explicit On

Friend Module DetailSolver
    ''' <summary>
    ''' Members without an explicit value continue from the one before, so StageSetup is 1,
    ''' StageClamp 4, StageResolve 5, StageScale through StageExit run from 9 to 17, and StageDone
    ''' and StageError are 20 and 21; no member takes 2 or 18.
    ''' </summary>
    Private Enum SolverStage
        N1 = 7
        NA = 6
        StageStart = 0
        StageSetup
        StageFinalize = 3
        StageClamp
        StageResolve
        StageAdjust = 8
        StageScale
        StageNormalize
        StageBound
        StageCommit
        StageEvaluate
        StageIterate
        StageRecord
        StageReport
        StageExit
        StageVerify = 19
        StageDone
        StageError
    End Enum

    ''' <summary>
    ''' PASS and Y are both updated in place, and PASS.J picks the column of Y that receives N1, N2,
    ''' Alpha and Beta, so it must be a valid second index of Y before the call.
    ''' </summary>
    Private Sub InitializeDetail(ByRef PASS As AdjustmentModels.BADetailType, ByRef Y As Double(,))
        Dim C As Double
        Dim N As Double
        Dim R As Integer
        Dim Temp As Double
        Dim State As Integer
        Dim State2 As Integer
        Dim State3 As Integer

        PASS.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo Start

' Each pass XORs State with a table value and branches on the result, and each case stores the
' next raw State and loops, so a State value between passes is an encoded step rather than a
' count.
Back0:
        State = State Xor ConstantTable2.ConstantHashValue(59)
        Select Case State
            Case 142
                R = PASS.UseR
                State = 8
                GoTo Back0
            Case 143
                Y(ConstantTable2.ConstantHashValue(1), PASS.J) = PASS.N1
                State = 15
                GoTo Back0
            Case 144
                PASS.Iter = ConstantTable2.ConstantHashValue(0)
                State = 11
                GoTo Back0
            Case 145
                PASS.Beta = ConstantTable2.ConstantKeyValue(0) - PASS.Power
                State = 14
                GoTo Back0
            ' Jumps to one of three blocks that derive N from R, which another step copies from
            ' UseR; an R other than 0, 1 or 2 falls through and the dispatch goes on.
            Case 146
                Select Case R
                    Case 0
                        GoTo UseR0
                    Case 1
                        GoTo UseR1
                    Case 2
                        GoTo UseR2
                End Select
                State = 12
                GoTo Back0
            Case 147
                PASS.Old2 = ConstantTable2.ConstantKeyValue(9)
                State = ConstantTable2.ConstantHashValue(41)
                GoTo Back0
            Case 148
                PASS.Old1 = ConstantTable2.ConstantKeyValue(9)
                State = 9
                GoTo Back0
            Case 149
                Y(ConstantTable2.ConstantHashValue(2), PASS.J) = PASS.N2
                State = 20
                GoTo Back0
            ' If control leaves through this case, C and N still hold their default of zero,
            ' because every block that assigns them exits through Out and never returns to this
            ' dispatcher.
            Case 150
                GoTo Out
        End Select

Start:
        State = ConstantTable2.ConstantHashValue(4)
        GoTo Back0

' C is N1 rounded half away from zero and raised to a table floor, while N is N2 rounded on its
' own, so here the two counts do not depend on each other.
UseR0:
        C = NumericHelpers.RoundHalfAway(PASS.N1)
        If C < ConstantTable2.ConstantKeyValue(0) Then
            C = ConstantTable2.ConstantKeyValue(0)
        End If
        N = NumericHelpers.RoundHalfAway(PASS.N2)
        GoTo Out

' Here N2 acts as a multiplier: N is the absolute value of the rounded product of the floored C
' and N2.
UseR1:
        C = NumericHelpers.RoundHalfAway(PASS.N1)
        If C < ConstantTable2.ConstantKeyValue(0) Then
            C = ConstantTable2.ConstantKeyValue(0)
        End If
        Temp = C * PASS.N2
        N = Math.Abs(NumericHelpers.RoundHalfAway(Temp))
        GoTo Out

' Temp scales rounded N1 by N2 and divides by a table constant; C then becomes the rounded
' magnitude of Temp, and N is what is left of rounded N1 after removing C, taken as a magnitude.
UseR2:
        Temp = NumericHelpers.RoundHalfAway(PASS.N1) * PASS.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo Start2

Back1:
        State2 = State2 Xor ConstantTable2.ConstantHashValue(215)
        Select Case State2
            Case 145
                ' A C below the floor is replaced by the floor before SetN runs, so N is measured
                ' against the clamped C and not the raw rounded Temp.
                If Not (C < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo SetN
                End If
                State2 = 29
                GoTo Back1
            Case 146
                C = Math.Abs(NumericHelpers.RoundHalfAway(Temp))
                State2 = 31
                GoTo Back1
            Case 147
                GoTo ClampC
        End Select

Start2:
        State2 = ConstantTable2.ConstantHashValue(30)
        GoTo Back1

' ClampC falls straight through into SetN, so both routes compute N the same way.
ClampC:
        C = ConstantTable2.ConstantKeyValue(0)
SetN:
        N = Math.Abs(NumericHelpers.RoundHalfAway(PASS.N1) - C)

' Once this runs, the original N1 is gone, which is why every block above reads PASS.N1 before
' reaching Out.
Out:
        PASS.N1 = C
        GoTo Start3

Back3:
        State3 = State3 Xor ConstantTable2.ConstantHashValue(1146)
        Select Case State3
            Case -153
                PASS.N2 = N
                State3 = -4
                GoTo Back3
            Case -152
                ' After N is copied into N2, a negative N2 is replaced by the table value used as
                ' the count floor; any other N2 goes straight to Record.
                If Not (PASS.N2 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo Record
                End If
                State3 = -3
                GoTo Back3
            Case -151
                GoTo ClearN2
        End Select

Start3:
        State3 = Support.ValueSource.SeedKey(93)
        GoTo Back3

ClearN2:
        PASS.N2 = ConstantTable2.ConstantKeyValue(0)
' Both exits of the last dispatcher end here, so Alpha and Beta are written to column J whichever
' UseR branch ran.
Record:
        Y(ConstantTable2.ConstantHashValue(7), PASS.J) = PASS.Alpha
        Y(ConstantTable2.ConstantHashValue(12), PASS.J) = PASS.Beta
    End Sub

    ''' <summary>
    ''' Reads AltHypo, Alpha, N1, N2, L1, L2, T1, Disp, RR0 and TestType from PASS and writes
    ''' PowerTrial and BetaTrial; PASS.RR changes only when the SE0 guard below holds.
    ''' </summary>
    Private Sub ComputeRatePower(ByRef PASS As AdjustmentModels.BADetailType)
        Dim U1 As Double
        Dim SE As Double
        Dim BOT As Double
        Dim AltHyp As Integer
        Dim Lb As Double
        Dim RR As Double
        Dim SE0 As Double
        Dim TOP As Double
        Dim Temp As Double
        Dim Center As Double
        Dim Z1 As Double
        Dim Z2 As Double
        Dim Ub As Double
        Dim State As Integer
        Dim State2 As Integer
        Dim State3 As Integer

        ' AltHypo minus a table value selects 0, 1 or 2, and U1 is the quantile of Alpha, of a
        ' constant minus Alpha, or of that constant minus Alpha divided by another constant; for
        ' any other AltHypo U1 stays zero.
        Select Case PASS.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                U1 = ApproximationMath.StandardNormalQuantile(PASS.Alpha)
            Case 1
                Temp = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
                U1 = ApproximationMath.StandardNormalQuantile(Temp)
            Case 2
                Temp = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha / ConstantTable2.ConstantKeyValue(8)
                U1 = ApproximationMath.StandardNormalQuantile(Temp)
        End Select

        ' N2/N1 is used only when N1 is above the table threshold, so the division never runs on a
        ' small or zero N1.
        If PASS.N1 > ConstantTable2.ConstantKeyValue(5) Then
            RR = PASS.N2 / PASS.N1
        Else
            RR = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The first operand turns the test T1 = threshold into 1 or 0 and compares that with a
        ' table value; the L1, L2 and RR checks keep the reciprocals in SE0 defined.
        If If(PASS.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And PASS.L1 > ConstantTable2.ConstantKeyValue(5) And PASS.L2 > ConstantTable2.ConstantKeyValue(5) And RR > ConstantTable2.ConstantKeyValue(5) Then
            PASS.RR = PASS.L2 / PASS.L1
            SE0 = PASS.Disp / PASS.T1 * (ConstantTable2.ConstantKeyValue(0) / PASS.L1 + ConstantTable2.ConstantKeyValue(0) / (RR * PASS.L2))
        Else
            SE0 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType 0 reuses SE0 as SE, the value matching table entry 1 builds SE as TOP/BOT in
        ' the dispatcher below, and any other TestType jumps to Check with SE still at its default
        ' of zero.
        Select Case PASS.TestType
            Case 0
                SE = SE0
                GoTo Check
            Case ConstantTable2.ConstantHashValue(1)
                TOP = PASS.Disp * Math.Pow(ConstantTable2.ConstantKeyValue(0) + PASS.RR0 * RR, ConstantTable2.ConstantKeyValue(8))
                GoTo Start
            Case Else
                GoTo Check
        End Select

Back0:
        State = State Xor ConstantTable2.ConstantHashValue(525)
        Select Case State
            ' A BOT equal to the threshold goes to ZeroSE, which keeps the TOP/BOT step from
            ' dividing by it.
            Case 154
                If BOT = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ZeroSE
                End If
                State = ConstantTable2.ConstantHashValue(25)
                GoTo Back0
            Case 155
                BOT = PASS.T1 * PASS.RR0 * RR * (PASS.L1 + RR * PASS.L2)
                State = 15
                GoTo Back0
            Case 156
                SE = TOP / BOT
                State = 8
                GoTo Back0
            Case 157
                GoTo Check
        End Select

Start:
        State = ConstantTable2.ConstantHashValue(18)
        GoTo Back0

' ZeroSE falls through into Check, so SE is tested there like any other value.
ZeroSE:
        SE = ConstantTable2.ConstantKeyValue(9)

Check:
        ' All four values must be above the threshold; Center scales the gap between log RR0 and
        ' log(L2/L1) by the square root of N1, and each tail block standardises Center minus or
        ' plus U1 times the square root of SE by the square root of SE0.
        If SE0 > ConstantTable2.ConstantKeyValue(5) And SE > ConstantTable2.ConstantKeyValue(5) And PASS.L1 > ConstantTable2.ConstantKeyValue(5) And PASS.L2 > ConstantTable2.ConstantKeyValue(5) Then
            Center = Math.Sqrt(PASS.N1) * (Math.Log(PASS.RR0) - Math.Log(PASS.L2 / PASS.L1))
            GoTo Start2

Back2:
            State2 = State2 Xor ConstantTable2.ConstantHashValue(472)
            Select Case State2
                Case -143
                    ' This uses the same offset as the U1 selection above, so the tail chosen here
                    ' matches the quantile chosen there.
                    Select Case AltHyp - ConstantTable2.ConstantHashValue(1)
                        Case 0
                            GoTo UpperTail
                        Case 1
                            GoTo LowerTail
                        Case 2
                            GoTo TwoSided
                    End Select
                    State2 = -30
                    GoTo Back2
                Case -142
                    AltHyp = PASS.AltHypo
                    State2 = -32
                    GoTo Back2
                Case -141
                    GoTo Finish
            End Select

Start2:
            State2 = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
            GoTo Back2

' In the upper tail, power is a table constant minus the CDF at Z1; in the lower tail it is the
' CDF at Z2 itself.
UpperTail:
            Z1 = (Center - U1 * Math.Sqrt(SE)) / Math.Sqrt(SE0)
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z1)
            GoTo Finish

LowerTail:
            Z2 = (Center - U1 * Math.Sqrt(SE)) / Math.Sqrt(SE0)
            PASS.PowerTrial = ApproximationMath.StandardNormalCdf(Z2)
            GoTo Finish

' Ub uses Center minus the U1 term and Lb uses Center plus it; the summing step reads Lb, so the
' step that assigns Lb must run before it.
TwoSided:
            Ub = (Center - U1 * Math.Sqrt(SE)) / Math.Sqrt(SE0)
            GoTo Start3

Back3:
            State3 = State3 Xor ConstantTable2.ConstantHashValue(505)
            Select Case State3
                Case 140
                    PASS.PowerTrial = ApproximationMath.StandardNormalCdf(Ub) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Lb)
                    State3 = 3
                    GoTo Back3
                Case 141
                    Lb = (Center + U1 * Math.Sqrt(SE)) / Math.Sqrt(SE0)
                    State3 = 1
                    GoTo Back3
                Case 142
                    GoTo Finish
            End Select

Start3:
            State3 = ConstantTable2.ConstantHashValue(0)
            GoTo Back3
        Else
            ' When a guard fails, PowerTrial takes the threshold value, and Finish still derives
            ' BetaTrial from it.
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

' Every exit reaches Finish, so BetaTrial is always a table constant minus whatever PowerTrial
' ended up as.
Finish:
        PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
    End Sub
End Module
