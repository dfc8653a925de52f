' Builds a parameter matrix for a two-group binomial trial from a BA detail record, sets up the
' trial's bounded values and group sizes, and then computes trial power and beta with the
' StandardNormalQuantile and StandardNormalCdf routines. LaunchBA is the entry path. It sizes
' BinParms, writes the record's fields into column W and picks PM.AltHypo. It then calls
' BinomialPODTrial, which moves values between PM and that column and derives the group sizes, and
' finally calls TrialPower and copies the trial results and sizes back into the record.
' GrpSeqDetails writes record fields into the BinParms column chosen by BADetails.J. Most steps
' run inside loops that Xor a selector integer with a table value and jump to the matching Select
' Case arm, so the order of steps is set by the selector values rather than by their position in
' the source.
Imports System.Math

Module PowerCalculations14
    Private Enum DetailSlot
        Zero = 0
        One = 1
        Two = 2
        Three = 3
        Four = 4
        Delta0 = 5
        Six = 6
        Group = 7
        Eight = 8
    End Enum

    Private Enum ParameterSlot
        Zero = 0
        One = 1
        Three = 3
        Five = 5
        SampleSize1 = 7
        Eight = 8
        Nine = 9
        Mean1 = 10
        Mean2 = 11
        Sixteen = 16
        Seventeen = 17
        Delta0 = 18
        Fifteen = 15
        Twelve = 12
        Thirteen = 13
        TwentyOne = 21
        TwentyTwo = 22
        TwentyThree = 23
        TwentyFour = 24
    End Enum

    ''' <summary>
    ''' Works on column W of BinParms and on PM in place. It moves probabilities, alpha, beta and
    ''' ICC between them, derives bounded values through DeriveBoundedValue, and fills PM's
    ''' group-size fields with two ComputeBoundedRatio calls. Status, Iteration, LowerLimit and
    ''' UpperLimit are returned ByRef.
    ''' </summary>
    Private Sub BinomialPODTrial(ByRef Status As Integer, ByRef Iteration As Integer, ByRef W As Integer, ByRef LowerLimit As Double, ByRef UpperLimit As Double, ByRef PM As PowerTypes.P2Type, ByRef BinParms(,) As Double)
        Dim Flag As Integer
        Dim Lower As Double
        Dim Upper As Double
        Dim ParmCode As Integer
        Dim WhichP As Integer
        Dim StepA As Integer
        Dim StepB As Integer
        Dim StepC As Integer

        ' Status is cleared before the state loop starts, so a caller sees the reset value even
        ' though no later step writes it.
        Status = ConstantTable2.ConstantHashValue(0)
        GoTo StartA
NextA:
        ' On each pass the stored selector is Xor-ed with a fixed table value before dispatch, so
        ' the number an arm stores is not the case label it leads to. Changing any stored step
        ' value redirects the whole sequence.
        StepA = StepA Xor ConstantTable2.ConstantHashValue(215)
        Select Case StepA
            Case -149
                ' A stored entry that already differs from table constant 9 is kept, and control
                ' skips straight to the second phase. Otherwise the loop continues through SkipP2
                ' to its further steps.
                If BinParms(ConstantTable2.ConstantHashValue(6), W) <> ConstantTable2.ConstantKeyValue(9) Then
                    GoTo StartB
                End If
                GoTo SkipP2
            Case -148
                Iteration = ConstantTable2.ConstantHashValue(0)
                StepA = -29
                GoTo NextA
            Case -147
                ' This row is the one LaunchBA fills from BADetails.P2.
                PM.P2 = BinParms(ConstantTable2.ConstantHashValue(2), W)
                StepA = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                GoTo NextA
            Case -146
                GoTo SetP2
        End Select
StartA:
        StepA = SampleSizeCalculator2.SelectConstant(71)
        GoTo NextA
SetP2:
        ' This overwrites the row that LaunchBA filled from BADetails.Delta, so later readers of
        ' that row, including the DeriveBoundedValue call in the second phase, see P2 instead.
        BinParms(ConstantTable2.ConstantHashValue(6), W) = PM.P2
StartB:
        WhichP = ConstantTable2.ConstantHashValue(0)
        GoTo InitB
NextB:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(525)
        Select Case StepB
            Case -141
                ' A negative ICC, or NaN (which also fails the >= test), jumps directly to
                ' StoreICC and is kept as it is. Other values continue through the loop, where the
                ' ResetICC path can replace them with a table constant.
                If Not (PM.ICC >= ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo StoreICC
                End If
                StepB = -227
                GoTo NextB
            Case -140
                WhichP = ConstantTable2.ConstantHashValue(2)
                ' DeriveBoundedValue writes its result into PM.P1H1.Value and overwrites Flag. The
                ' same Flag variable is shared by all of these calls, so only the last call's
                ' value survives.
                Call PowerCalculator10.DeriveBoundedValue(ParmCode, WhichP, PM.P1H1.Ratio, PM.P2, PM.P1H1.Value, Flag)
                StepB = -24
                GoTo NextB
            Case -139
                WhichP = ConstantTable2.ConstantHashValue(0)
                StepB = -233
                GoTo NextB
            Case -138
                PM.Alpha = BinParms(ConstantTable2.ConstantHashValue(12), W)
                StepB = -17
                GoTo NextB
            Case -137
                BinParms(ConstantTable2.ConstantHashValue(25), W) = PM.P1H1.Difference
                StepB = -23
                GoTo NextB
            Case -136
                ' The input taken from row 1 of column W is the value LaunchBA copied from
                ' BADetails.P1.
                Call PowerCalculator10.DeriveBoundedValue(WhichP, PM.ParmType, BinParms(ConstantTable2.ConstantHashValue(1), W), PM.P2, PM.P1H1.Value, Flag)
                StepB = -32
                GoTo NextB
            Case -135
                WhichP = ConstantTable2.ConstantHashValue(2)
                StepB = -238
                GoTo NextB
            Case -134
                PM.Beta = BinParms(ConstantTable2.ConstantHashValue(7), W)
                StepB = -236
                GoTo NextB
            Case -133
                BinParms(ConstantTable2.ConstantHashValue(18), W) = PM.P1H0.Ratio
                StepB = -29
                GoTo NextB
            Case -132
                BinParms(ConstantTable2.ConstantHashValue(4), W) = PM.P1H1.Ratio
                StepB = -21
                GoTo NextB
            Case -131
                BinParms(ConstantTable2.ConstantHashValue(24), W) = PM.P1H1.Value
                StepB = -30
                GoTo NextB
            Case -130
                WhichP = ConstantTable2.ConstantHashValue(2)
                StepB = -240
                GoTo NextB
            Case -129
                WhichP = ConstantTable2.ConstantHashValue(2)
                Call PowerCalculator10.DeriveBoundedValue(ParmCode, WhichP, PM.P1H0.Ratio, PM.P2, PM.P1H0.Value, Flag)
                StepB = -237
                GoTo NextB
            Case -128
                ParmCode = ConstantTable2.ConstantHashValue(2)
                StepB = -22
                GoTo NextB
            Case -127
                ' The ICC is taken as a magnitude, so a negative Ro written by LaunchBA is used as
                ' its positive value.
                PM.ICC = Abs(BinParms(ConstantTable2.ConstantHashValue(26), W))
                StepB = -26
                GoTo NextB
            Case -126
                ' The input row here may already hold P2 rather than Delta if the first phase
                ' passed through SetP2.
                Call PowerCalculator10.DeriveBoundedValue(WhichP, PM.ParmType, BinParms(ConstantTable2.ConstantHashValue(6), W), PM.P2, PM.P1H0.Value, Flag)
                StepB = -20
                GoTo NextB
            Case -125
                ParmCode = ConstantTable2.ConstantHashValue(2)
                StepB = -31
                GoTo NextB
            Case -124
                BinParms(ConstantTable2.ConstantHashValue(48), W) = PM.P1H0.Difference
                StepB = -18
                GoTo NextB
            Case -123
                ParmCode = ConstantTable2.ConstantHashValue(1)
                Call PowerCalculator10.DeriveBoundedValue(WhichP, ParmCode, PM.P1H0.Difference, PM.P2, PM.P1H0.Value, Flag)
                StepB = -235
                GoTo NextB
            Case -122
                BinParms(ConstantTable2.ConstantHashValue(31), W) = PM.P1H0.Value
                StepB = -239
                GoTo NextB
            Case -121
                ParmCode = ConstantTable2.ConstantHashValue(1)
                Call PowerCalculator10.DeriveBoundedValue(WhichP, ParmCode, PM.P1H1.Difference, PM.P2, PM.P1H1.Value, Flag)
                ' The next selector comes from an external lookup rather than a literal, so the
                ' step after this call is decided by VarianceMath.ResolveSelector.
                StepB = VarianceMath.ResolveSelector(145)
                GoTo NextB
            Case -120
                GoTo ResetICC
        End Select
InitB:
        StepB = HypothesisSolverA.MapCodeToValue(113)
        GoTo NextB
ResetICC:
        PM.ICC = ConstantTable2.ConstantKeyValue(98)
StoreICC:
        ' Writing ICC back means the column holds the value actually passed to both
        ' ComputeBoundedRatio calls, after the Abs step and any reset.
        BinParms(ConstantTable2.ConstantHashValue(26), W) = PM.ICC
        GoTo StartC
NextC:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(309)
        Select Case StepC
            Case 140
                ' Power is derived from the beta read out of column W, as the table constant minus
                ' PM.Beta.
                PM.Power = ConstantTable2.ConstantKeyValue(0) - PM.Beta
                StepC = 2
                GoTo NextC
            Case 141
                ' Upper starts from the row LaunchBA filled with BADetails.M2, and Lower (below)
                ' from the BADetails.K2 row. Arms 146 and 147 can replace either with table
                ' constant 49, and whichever store ran last is what the ratio calls receive.
                Upper = BinParms(ConstantTable2.ConstantHashValue(120), W)
                StepC = 25
                GoTo NextC
            Case 142
                Call PowerCalculator13.ComputeZCrit(PM)
                StepC = 29
                GoTo NextC
            Case 143
                Lower = BinParms(ConstantTable2.ConstantHashValue(41), W)
                StepC = 1
                GoTo NextC
            Case 144
                ' Computes the first group's K1, MM1, N1 and M1 from the K1 and M1 rows. LaunchBA
                ' writes the same K1 and M1 into rows 68 and 64, so the second call starts from
                ' identical inputs and differs only in the Lower and Upper values held at that
                ' point.
                Call TrialPowerCalculator.ComputeBoundedRatio(BinParms(ConstantTable2.ConstantHashValue(15), W), Lower, BinParms(ConstantTable2.ConstantHashValue(8), W), Upper, PM.ICC, PM.K1, PM.MM1, PM.N1, PM.M1)
                StepC = 3
                GoTo NextC
            Case 145
                LowerLimit = ConstantTable2.ConstantKeyValue(9)
                StepC = 24
                GoTo NextC
            Case 146
                Lower = ConstantTable2.ConstantKeyValue(49)
                StepC = 31
                GoTo NextC
            Case 147
                Upper = ConstantTable2.ConstantKeyValue(49)
                StepC = 28
                GoTo NextC
            Case 148
                UpperLimit = ConstantTable2.ConstantKeyValue(9)
                StepC = 26
                GoTo NextC
            Case 149
                Call TrialPowerCalculator.ComputeBoundedRatio(BinParms(ConstantTable2.ConstantHashValue(68), W), Lower, BinParms(ConstantTable2.ConstantHashValue(64), W), Upper, PM.ICC, PM.K2, PM.MM2, PM.N2, PM.M2)
                GoTo FinishC
            Case 150
                Return
        End Select
StartC:
        StepC = ConstantTable2.ConstantHashValue(107)
        GoTo NextC
SkipP2:
        StepA = -32
        GoTo NextA
' With StepC set to zero, the next Xor leaves exactly the table value, and that value alone
' selects the final arm.
FinishC:
        StepC = 0
        GoTo NextC
    End Sub

    ''' <summary>
    ''' Copies fields of BADetails into column .J of BinParms. It also clears Finish, iter, Old1 and
    ''' Old2, and derives Beta from Power. StepC routes control, StepB picks the phase, and StepA
    ''' picks which field is handled next.
    ''' </summary>
    Private Sub GrpSeqDetails(ByRef BADetails As AdjustmentModels.BADetailType, ByRef BinParms(,) As Double)
        Dim StepA As Integer
        Dim StepB As Integer
        Dim StepC As Integer

        ' Finish is cleared before any routing, so a caller never sees the previous run's value
        ' once this routine starts.
        BADetails.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo StartSlot
AdvanceSlot:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(85)
        GoTo ResumePhase
AdvancePhase:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(215)
        GoTo ResetRoute
AdvanceRoute:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(472)
        Select Case StepC
            Case -142
                ' Only when the route selector reaches -142 does StepB decide between restarting,
                ' running a slot action or looping. Any other StepB value retries the route.
                Select Case StepB
                    Case -146
                        GoTo StartSlot
                    Case -145
                        GoTo RunSlot
                    Case -144
                        GoTo LoopSlot
                End Select
                GoTo RetryRoute
            Case -141
                GoTo ResumePhase
            Case -140
                GoTo AdvancePhase
        End Select
ResetRoute:
        StepC = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo AdvanceRoute
ResumePhase:
        StepB = TrialBoundsThree.GetCaseValue(103)
        StepC = -27
        GoTo AdvanceRoute
StartSlot:
        StepA = TrialBoundsThree.GetCaseValue(87)
        StepB = -2
        GoTo AdvancePhase
RunSlot:
        With BADetails
            ' The .J column index comes from the record itself. A J outside the array's second
            ' bound raises an index error at the first write.
            Select Case StepA
                Case -150
                    .iter = ConstantTable2.ConstantHashValue(0)
                    StepA = -28
                    GoTo AdvanceSlot
                Case -149
                    BinParms(ConstantTable2.ConstantHashValue(1), .J) = .K1
                    StepA = -26
                    GoTo AdvanceSlot
                Case -148
                    BinParms(ConstantTable2.ConstantHashValue(7), .J) = .Alpha
                    StepA = Support.ValueSource.SeedKey(88)
                    GoTo AdvanceSlot
                Case -147
                    BinParms(ConstantTable2.ConstantHashValue(12), .J) = .Beta
                    StepA = -25
                    GoTo AdvanceSlot
                Case -146
                    .Old2 = ConstantTable2.ConstantKeyValue(9)
                    StepA = -3
                    GoTo AdvanceSlot
                Case -145
                    .Old1 = ConstantTable2.ConstantKeyValue(9)
                    StepA = -8
                    GoTo AdvanceSlot
                Case -144
                    BinParms(ConstantTable2.ConstantHashValue(2), .J) = .KK2
                    StepA = -6
                    GoTo AdvanceSlot
                Case -143
                    BinParms(ConstantTable2.ConstantHashValue(15), .J) = .Delta
                    StepA = -27
                    GoTo AdvanceSlot
                Case -142
                    ' Beta is derived as the table constant minus Power. If the Beta slot write
                    ' runs after this arm, the column receives this derived value rather than the
                    ' one the caller supplied.
                    .Beta = ConstantTable2.ConstantKeyValue(0) - .Power
                    GoTo AfterBeta
                Case -141
                    Return
                ' A StepA value that matches no slot sends control back through the phase
                ' dispatcher instead of failing, which keeps the loop running until a slot arm
                ' matches.
                Case Else
                    StepB = -32
                    GoTo AdvancePhase
            End Select
        End With
LoopSlot:
        GoTo AdvanceSlot
RetryRoute:
        StepC = -30
        GoTo AdvanceRoute
AfterBeta:
        StepA = -7
        GoTo AdvanceSlot
    End Sub

    ''' <summary>
    ''' Entry path for one BA calculation. It sizes a fresh BinParms, fills column W from BADetails,
    ''' sets PM.ParmType and PM.AltHypo, runs BinomialPODTrial and then TrialPower, and copies the
    ''' sizes and trial results back into BADetails.
    ''' </summary>
    Private Sub LaunchBA(ByRef BADetails As AdjustmentModels.BADetailType)
        Dim PM As PowerTypes.P2Type
        Dim BinParms(,) As Double
        Dim W As Integer
        Dim Status As Integer
        Dim Iteration As Integer
        Dim LowerLimit As Double
        Dim UpperLimit As Double
        Dim Parm As Integer
        ' WhichTest is captured once at entry and becomes TrialPower's TestType. TrialPower takes
        ' it ByRef, but only this local copy is exposed, so BADetails.WhichTest is not changed.
        Dim WhichTest As Integer = BADetails.WhichTest
        Dim StepA As Integer
        Dim StepB As Integer
        Dim StepC As Integer

        GoTo Begin
AdvanceStep:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(472)
        GoTo ResetDispatch
Dispatch:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(472)
        Select Case StepB
            Case 148
                ' This inner table maps each step selector to one labelled setup step. A value
                ' with no entry goes to RetryDispatch, which resets StepB and dispatches again.
                Select Case StepA
                    Case 146
                        GoTo SetDelta
                    Case 147
                        GoTo SetK2
                    Case 148
                        GoTo SetP2
                    Case 149
                        GoTo SetAlpha
                    Case 150
                        GoTo SetParmType
                    Case 151
                        GoTo SetM2
                    Case 152
                        GoTo SelectHypo
                    Case 153
                        GoTo SizeParms
                    Case 154
                        GoTo SetP1
                    Case 155
                        GoTo ReadHypo
                    Case 156
                        GoTo SetColumn
                    Case 157
                        GoTo SetK1High
                    Case 158
                        GoTo SetBeta
                    Case 159
                        GoTo SetM1
                    Case 160
                        GoTo SetK1
                    Case 161
                        GoTo SetM1High
                    Case 162
                        GoTo SetRo
                    Case 163
                        GoTo CopyHypo
                End Select
                GoTo RetryDispatch
            Case 149
                GoTo Begin
            Case 150
                GoTo AdvanceStep
        End Select
ResetDispatch:
        StepB = ConstantTable2.ConstantHashValue(15)
        GoTo Dispatch
Begin:
        StepA = ConstantTable2.ConstantHashValue(24)
        StepB = 7
        GoTo Dispatch
SetDelta:
        BinParms(ConstantTable2.ConstantHashValue(6), W) = BADetails.Delta
        StepA = 51
        GoTo AdvanceStep
SetK2:
        BinParms(ConstantTable2.ConstantHashValue(41), W) = BADetails.K2
        StepA = 14
        GoTo AdvanceStep
SetP2:
        BinParms(ConstantTable2.ConstantHashValue(2), W) = BADetails.P2
        StepA = 4
        GoTo AdvanceStep
SetAlpha:
        BinParms(ConstantTable2.ConstantHashValue(12), W) = BADetails.Alpha
        StepA = 15
        GoTo AdvanceStep
SetParmType:
        ' TrialPower's ByParmType branch tests this value against the range 0 to table constant 1
        ' to choose the difference path or the ratio path.
        PM.ParmType = ConstantTable2.ConstantHashValue(0)
        StepA = 10
        GoTo AdvanceStep
SetM2:
        BinParms(ConstantTable2.ConstantHashValue(120), W) = BADetails.M2
        StepA = 3
        GoTo AdvanceStep
SelectHypo:
        ' Maps the record's AltHypo, offset by table constant 1, onto one of three enum values.
        ' For example, Parm equal to that constant plus 1 gives offset 1, so AltHypo becomes table
        ' constant 2. Any other offset continues the loop, and the loop can reach CopyHypo, which
        ' casts the raw record value instead.
        Select Case Parm - ConstantTable2.ConstantHashValue(1)
            Case 0
                PM.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
                GoTo RunTrial
            Case 1
                PM.AltHypo = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypo)
                GoTo RunTrial
            Case 2
                PM.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
                GoTo RunTrial
            Case Else
                StepA = 50
                GoTo AdvanceStep
        End Select
SizeParms:
        ' ReDim discards earlier contents, so this must come before any step that writes into
        ' column W, or those values are lost. The bounds are one less than the sizes because
        ' Visual Basic arrays are zero-based.
        ReDim BinParms(ConstantTable2.ConstantHashValue(86) - 1, ConstantTable2.ConstantHashValue(2) - 1)
        StepA = 13
        GoTo AdvanceStep
SetP1:
        BinParms(ConstantTable2.ConstantHashValue(1), W) = BADetails.P1
        StepA = 5
        GoTo AdvanceStep
ReadHypo:
        Parm = BADetails.AltHypo
        StepA = 9
        GoTo AdvanceStep
SetColumn:
        W = ConstantTable2.ConstantHashValue(1)
        StepA = 11
        GoTo AdvanceStep
SetK1High:
        ' K1 is written both here and to row 15, and M1 both to row 8 and row 64, so the two
        ' ComputeBoundedRatio calls in BinomialPODTrial read matching K and M inputs.
        BinParms(ConstantTable2.ConstantHashValue(68), W) = BADetails.K1
        StepA = 2
        GoTo AdvanceStep
SetBeta:
        BinParms(ConstantTable2.ConstantHashValue(7), W) = BADetails.Beta
        StepA = 49
        GoTo AdvanceStep
SetM1:
        BinParms(ConstantTable2.ConstantHashValue(8), W) = BADetails.M1
        StepA = 48
        GoTo AdvanceStep
SetK1:
        BinParms(ConstantTable2.ConstantHashValue(15), W) = BADetails.K1
        StepA = 12
        GoTo AdvanceStep
SetM1High:
        BinParms(ConstantTable2.ConstantHashValue(64), W) = BADetails.M1
        StepA = ConstantTable2.ConstantHashValue(8)
        GoTo AdvanceStep
SetRo:
        BinParms(ConstantTable2.ConstantHashValue(26), W) = BADetails.Ro
        StepA = 7
        GoTo AdvanceStep
CopyHypo:
        PM.AltHypo = CType(BADetails.AltHypo, PASS_2025.Enums._AltHypo)
RunTrial:
        ' BinParms, PM and W are passed ByRef, so the trial's changes to the matrix and to PM are
        ' visible to the copy-back steps that follow.
        Call BinomialPODTrial(Status, Iteration, W, LowerLimit, UpperLimit, PM, BinParms)
        GoTo StartCopy
CopyResult:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(309)
        Select Case StepC
            Case -140
                BADetails.BetaTrial = PM.BetaTrial
                StepC = -16
                GoTo CopyResult
            Case -139
                ' TrialPower fills PM.PowerTrial and PM.BetaTrial. The arms that copy those two
                ' fields into BADetails give current results only if they run after this call in
                ' the selector sequence.
                Call TrialPower(PM, WhichTest)
                StepC = -6
                GoTo CopyResult
            Case -138
                BADetails.K1 = PM.K1
                StepC = -12
                GoTo CopyResult
            Case -137
                BADetails.N2 = PM.N2
                StepC = -11
                GoTo CopyResult
            Case -136
                BADetails.KK2 = PM.KK2
                StepC = SampleSizeCalculator2.SelectConstant(77)
                GoTo CopyResult
            Case -135
                BADetails.PowerTrial = PM.PowerTrial
                StepC = -8
                GoTo CopyResult
            Case -134
                BADetails.K2 = PM.K2
                StepC = -9
                GoTo CopyResult
            Case -133
                BADetails.N1 = PM.N1
                GoTo FinishCopy
            Case -132
                ' The routine returns only through this arm, after the copy sequence has walked
                ' its steps.
                Return
        End Select
StartCopy:
        StepC = SampleSizeCalculator2.SelectConstant(78)
        GoTo CopyResult
RetryDispatch:
        StepB = 4
        GoTo Dispatch
FinishCopy:
        StepC = -5
        GoTo CopyResult
    End Sub

    ''' <summary>
    ''' Computes PowerTrial and BetaTrial for the difference P1H1.Value minus P2 from group sizes M1
    ''' and M2, PM.Alpha and PM.AltHypo. A TestType of 0 uses a pooled null spread and table
    ''' constant 1 an unpooled one. Any other value picks the difference or ratio path by
    ''' PM.ParmType.
    ''' </summary>
    Private Sub TrialPower(ByRef PM As PowerTypes.P2Type, ByRef TestType As Integer)
        Dim Root2 As Double
        Dim Root1 As Double
        Dim SE1 As Double
        Dim SE0 As Double
        Dim Diff As Double
        Dim BetaValue As Double
        Dim PowerValue As Double
        Dim PooledP As Double
        Dim AlphaLevel As Double
        Dim M2 As Double
        Dim M1 As Double = PM.M1
        M2 = PM.M2
        Dim ZAlpha As Double
        Dim Hypo As PASS_2025.Enums._AltHypo = PM.AltHypo
        Dim Method As Integer
        Dim Arg As Double
        Dim PType As Integer
        Dim Direction As Integer
        Dim AltH As PASS_2025.Enums._AltHypo
        Dim TwoTailSum As Double
        Dim StepA As Integer
        Dim StepB As Integer
        Dim StepC As Integer

        ' The alpha level depends on the alternative. Table constant 1 uses Alpha itself, table
        ' constant 2 uses the table constant minus Alpha, and any other value divides Alpha by
        ' table constant 8.
        If CInt(Hypo) <> ConstantTable2.ConstantHashValue(1) Then
            If CInt(Hypo) = ConstantTable2.ConstantHashValue(2) Then
                GoTo UpperAlpha
            End If
            GoTo HalfAlpha
        End If
        AlphaLevel = PM.Alpha
        GoTo FindZ
UpperAlpha:
        AlphaLevel = ConstantTable2.ConstantKeyValue(0) - PM.Alpha
        GoTo FindZ
HalfAlpha:
        AlphaLevel = PM.Alpha / ConstantTable2.ConstantKeyValue(8)
FindZ:
        ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaLevel)
        ' Abs makes ZAlpha non-negative whichever level the quantile came from. The tail direction
        ' is then applied only by the sign used in ComputePower.
        ZAlpha = Abs(ZAlpha)
        Method = TestType
        If Method = 0 Then
            ' Weighted mean of the two proportions by group size. For example, M1 = 40, M2 = 60,
            ' P1H1.Value = 0.3 and P2 = 0.2 give (60·0.2 + 40·0.3)/100 = 0.24. If M1 + M2 is zero,
            ' the Double division gives a non-finite value rather than an exception.
            PooledP = (M2 * PM.P2 + M1 * PM.P1H1.Value) / (M1 + M2)
            GoTo StartPooled
        End If
        If Method = ConstantTable2.ConstantHashValue(1) Then
            GoTo Unpooled
        End If
        GoTo ByParmType
NextPooled:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(28)
        Select Case StepA
            Case -153
                Arg = ConstantTable2.ConstantKeyValue(49)
                SE1 = TrialPowerCalculator.ComputeStandardError(PM.P1H1.Value, PM.P2, M1, M2, Arg)
                StepA = -7
                GoTo NextPooled
            Case -152
                Arg = ConstantTable2.ConstantKeyValue(49)
                ' Under pooling, the null standard error uses the pooled proportion for both
                ' groups, while SE1 uses the separate proportions.
                SE0 = TrialPowerCalculator.ComputeStandardError(PooledP, PooledP, M1, M2, Arg)
                StepA = -9
                GoTo NextPooled
            Case -151
                ' Observed difference less the hypothesised margin. For example, 0.3 − 0.2 − 0.05
                ' = 0.05.
                Diff = PM.P1H1.Value - PM.P2 - PM.P1H0.Difference
                StepA = -6
                GoTo NextPooled
            Case -150
                GoTo ComputePower
        End Select
StartPooled:
        StepA = SampleSizeCalculator2.SelectConstant(84)
        GoTo NextPooled
Unpooled:
        ' On the unpooled path, SE0 and SE1 are computed from the same inputs, so the null and
        ' alternative spreads are equal.
        Arg = ConstantTable2.ConstantKeyValue(49)
        SE0 = TrialPowerCalculator.ComputeStandardError(PM.P1H1.Value, PM.P2, M1, M2, Arg)
        Arg = ConstantTable2.ConstantKeyValue(49)
        SE1 = TrialPowerCalculator.ComputeStandardError(PM.P1H1.Value, PM.P2, M1, M2, Arg)
        Diff = PM.P1H1.Value - PM.P2 - PM.P1H0.Difference
        GoTo ComputePower
ByParmType:
        PType = PM.ParmType
        ' A PType in 0 to table constant 1 takes the difference path, and table constant 2 takes
        ' the ratio path. Any other value goes straight to ComputePower with Diff, SE0 and SE1
        ' still at their default zero, so Arg becomes NaN.
        If PType < 0 OrElse PType > ConstantTable2.ConstantHashValue(1) Then
            If PType = ConstantTable2.ConstantHashValue(2) Then
                GoTo RatioStart
            End If
            GoTo ComputePower
        End If
        Direction = ConstantTable2.ConstantHashValue(0)
        GoTo StartDiff
NextDiff:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(85)
        Select Case StepB
            Case -154
                ' SolveBoundaryRoots fills Root1 and Root2 from the sizes, proportions and margin.
                ' The null standard error is then computed at these roots instead of at the
                ' observed proportions.
                Call TrialPowerCalculator.SolveBoundaryRoots(Direction, M1, M2, PM.P1H1.Value, PM.P2, PM.P1H0.Difference, Root1, Root2)
                StepB = -15
                GoTo NextDiff
            Case -153
                Arg = ConstantTable2.ConstantKeyValue(49)
                SE0 = TrialPowerCalculator.ComputeStandardError(Root1, Root2, M1, M2, Arg)
                StepB = -2
                GoTo NextDiff
            Case -152
                Arg = ConstantTable2.ConstantKeyValue(49)
                SE1 = TrialPowerCalculator.ComputeStandardError(PM.P1H1.Value, PM.P2, M1, M2, Arg)
                StepB = Support.ValueSource.SeedKey(80)
                GoTo NextDiff
            Case -151
                Diff = PM.P1H1.Value - PM.P2 - PM.P1H0.Difference
                StepB = -4
                GoTo NextDiff
            Case -150
                GoTo ComputePower
        End Select
StartDiff:
        StepB = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        GoTo NextDiff
RatioStart:
        Direction = ConstantTable2.ConstantHashValue(1)
        GoTo StartRatio
NextRatio:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(505)
        Select Case StepC
            Case -149
                Call TrialPowerCalculator.SolveBoundaryRoots(Direction, M1, M2, PM.P1H1.Value, PM.P2, PM.P1H0.Ratio, Root1, Root2)
                StepC = -32
                GoTo NextRatio
            Case -148
                ' The ratio path passes PM.P1H0.Ratio as the last argument where the other paths
                ' pass table constant 49.
                SE1 = TrialPowerCalculator.ComputeStandardError(PM.P1H1.Value, PM.P2, M1, M2, PM.P1H0.Ratio)
                StepC = -29
                GoTo NextRatio
            Case -147
                SE0 = TrialPowerCalculator.ComputeStandardError(Root1, Root2, M1, M2, PM.P1H0.Ratio)
                StepC = TrialBoundsThree.GetCaseValue(103)
                GoTo NextRatio
            Case -146
                GoTo RatioDiff
        End Select
StartRatio:
        StepC = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo NextRatio
RatioDiff:
        ' The ratio contrast is P1 minus P2 scaled by the null ratio. For example, 0.3 − 0.2·1.2 =
        ' 0.06.
        Diff = PM.P1H1.Value - PM.P2 * PM.P1H0.Ratio
ComputePower:
        AltH = PM.AltHypo
        If CInt(AltH) <> ConstantTable2.ConstantHashValue(1) Then
            If CInt(AltH) = ConstantTable2.ConstantHashValue(2) Then
                GoTo UpperTail
            End If
            GoTo TwoTail
        End If
        ' For the alternative equal to table constant 1, power is the CDF at (Diff −
        ' ZAlpha·SE0)/SE1. For example, Diff 0.05, ZAlpha 1.645, SE0 0.04 and SE1 0.05 give Arg =
        ' (0.05 − 0.0658)/0.05 = −0.316. A zero SE1 makes Arg non-finite.
        Arg = (Diff - ZAlpha * SE0) / SE1
        PowerValue = ApproximationMath.StandardNormalCdf(Arg)
        BetaValue = ConstantTable2.ConstantKeyValue(0) - PowerValue
        GoTo StoreResult
UpperTail:
        ' Here the CDF value is taken as beta, and power is the table constant minus it. The sign
        ' on ZAlpha·SE0 is the reverse of the branch above.
        Arg = (Diff + ZAlpha * SE0) / SE1
        BetaValue = ApproximationMath.StandardNormalCdf(Arg)
        PowerValue = ConstantTable2.ConstantKeyValue(0) - BetaValue
        GoTo StoreResult
TwoTail:
        Arg = (Diff - ZAlpha * SE0) / SE1
        ' Two-sided power is the CDF at the lower argument, plus the table constant, minus the CDF
        ' at the upper argument.
        TwoTailSum = ApproximationMath.StandardNormalCdf(Arg) + ConstantTable2.ConstantKeyValue(0)
        Arg = (Diff + ZAlpha * SE0) / SE1
        PowerValue = TwoTailSum - ApproximationMath.StandardNormalCdf(Arg)
        BetaValue = ConstantTable2.ConstantKeyValue(0) - PowerValue
StoreResult:
        ' Only the trial fields of PM are written. Power and Beta keep the values BinomialPODTrial
        ' set.
        PM.PowerTrial = PowerValue
        PM.BetaTrial = BetaValue
    End Sub

End Module
