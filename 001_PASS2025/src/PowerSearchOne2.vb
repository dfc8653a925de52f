''' <summary>
''' Holds two routines that update a BADetailType record passed ByRef. RK rewrites N1 and N2
''' according to UseR, resets iteration fields and records values into column A.J of Burg. DB1,
''' reached directly or through DB10, turns L1, L2, N1, N2, Alpha, AltHypo and TestType into
''' PowerTrial and BetaTrial. Both move between steps through integer state variables that are XORed
''' with ConstantTable2 values and dispatched by Select Case, so the order in which steps run is set
''' by those values rather than by line order. Every constant in the arithmetic is a ConstantTable2
''' lookup.
''' </summary>
Module PowerSearchOne2

    ''' <summary>
    ''' Ends with N1 and N2 replaced by their UseR-adjusted values and with Alpha and Beta stored in
    ''' Burg column A.J; Finish, iter, Old1, Old2 and Beta are reset along the way. A.J must be a
    ''' valid column of Burg, or the stores throw IndexOutOfRangeException.
    ''' </summary>
    Private Sub RK(ByRef A As AdjustmentModels.BADetailType, ByRef Burg As Double(,))
        Dim N1Temp As Double, SDTemp As Double
        Dim UseRTemp As Integer
        Dim ProdTemp As Double
        Dim iNTemp As Integer, jNTemp As Integer, kNTemp As Integer
        A.Finish = ConstantTable2.IntConstant(0)
        ' Each pass through L0 XORs iNTemp with a table value and runs the matching case, which
        ' sets the next state. The loop leaves only through the UseRTemp switch or the jump to L9.
        ' N1 and N2 are not changed inside it, so any Burg rows written here record their incoming
        ' values.
        GoTo L1
L0:
        iNTemp = iNTemp Xor ConstantTable2.IntConstant(105)
        Select Case iNTemp
            Case 147
                A.iter = ConstantTable2.IntConstant(0)
                GoTo L14
            Case 148
                Burg(ConstantTable2.IntConstant(2), A.J) = A.N2
                iNTemp = 24
                GoTo L0
            Case 149
                A.Old1 = ConstantTable2.DoubleConstant(9)
                iNTemp = 22
                GoTo L0
            Case 150
                ' Only UseR 0, 1 and 2 pick an adjustment. Any other value sets a new state and
                ' keeps looping, and if the loop later leaves through L9, N1Temp and SDTemp are
                ' still at their default of zero.
                Select Case UseRTemp
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                iNTemp = 20
                GoTo L0
            Case 151
                UseRTemp = A.UseR
                iNTemp = 25
                GoTo L0
            Case 152
                Burg(ConstantTable2.IntConstant(1), A.J) = A.N1
                iNTemp = 27
                GoTo L0
            Case 153
                A.Old2 = ConstantTable2.DoubleConstant(9)
                iNTemp = 23
                GoTo L0
            Case 154
                A.Beta = ConstantTable2.DoubleConstant(0) - A.Power
                iNTemp = 26
                GoTo L0
            Case 155
                GoTo L9
        End Select
L1:
        iNTemp = ConstantTable2.IntConstant(30)
        GoTo L0
L2:
        ' UseR 0: N1 is rounded with RoundHalfAway and floored at the table constant, and the
        ' separately rounded N2 becomes SDTemp.
        N1Temp = NumericHelpers.RoundHalfAway(A.N1)
        If N1Temp < ConstantTable2.DoubleConstant(0) Then
            N1Temp = ConstantTable2.DoubleConstant(0)
        End If
        SDTemp = NumericHelpers.RoundHalfAway(A.N2)
        GoTo L9
L3:
        N1Temp = NumericHelpers.RoundHalfAway(A.N1)
        If N1Temp < ConstantTable2.DoubleConstant(0) Then
            N1Temp = ConstantTable2.DoubleConstant(0)
        End If
        ' UseR 1: SDTemp is the absolute rounded product of the floored N1 and the unrounded N2.
        ' For example, if N1 rounds to 4, 4 is not below the floor and N2 is 2.5, then ProdTemp is
        ' 10.
        ProdTemp = N1Temp * A.N2
        SDTemp = System.Math.Abs(NumericHelpers.RoundHalfAway(ProdTemp))
        GoTo L9
L4:
        ' UseR 2: ProdTemp is rounded N1 times N2 over a table divisor. The loop below makes its
        ' absolute rounded value the new N1, floored again, and SDTemp becomes the gap between
        ' rounded incoming N1 and that share.
        ProdTemp = NumericHelpers.RoundHalfAway(A.N1) * A.N2 / ConstantTable2.DoubleConstant(10)
        GoTo L6
L5:
        jNTemp = jNTemp Xor ConstantTable2.IntConstant(58)
        Select Case jNTemp
            Case 150
                If Not (N1Temp < ConstantTable2.DoubleConstant(0)) Then
                    GoTo L8
                End If
                jNTemp = 1
                GoTo L5
            Case 151
                N1Temp = System.Math.Abs(NumericHelpers.RoundHalfAway(ProdTemp))
                jNTemp = 15
                GoTo L5
            Case 152
                GoTo L7
        End Select
L6:
        jNTemp = ConstantTable2.IntConstant(18)
        GoTo L5
L7:
        N1Temp = ConstantTable2.DoubleConstant(0)
L8:
        ' This must run before A.N1 is overwritten below, because the difference is taken against
        ' the incoming N1.
        SDTemp = System.Math.Abs(NumericHelpers.RoundHalfAway(A.N1) - N1Temp)
L9:
        ' All three branches meet here, and A.N1 is overwritten only after every formula that
        ' needs its incoming value has run.
        A.N1 = N1Temp
        GoTo L11
L10:
        ' This second loop both stores SDTemp into N2 and floors N2 at the table constant, and it
        ' leaves through L12 or L13. The state values decide which of those two steps happens
        ' first.
        kNTemp = kNTemp Xor ConstantTable2.IntConstant(833)
        Select Case kNTemp
            Case 143
                If Not (A.N2 < ConstantTable2.DoubleConstant(0)) Then
                    GoTo L13
                End If
                kNTemp = 3
                GoTo L10
            Case 144
                A.N2 = SDTemp
                kNTemp = 29
                GoTo L10
            Case 145
                GoTo L12
        End Select
L11:
        kNTemp = ConstantTable2.IntConstant(2)
        GoTo L10
L12:
        A.N2 = ConstantTable2.DoubleConstant(0)
L13:
        ' Alpha and Beta are recorded after both loops, so Beta is the value recomputed from Power
        ' if that case ran.
        Burg(ConstantTable2.IntConstant(7), A.J) = A.Alpha
        Burg(ConstantTable2.IntConstant(12), A.J) = A.Beta
        Exit Sub
L14:
        iNTemp = ConstantTable2.IntConstant(41)
        GoTo L0
    End Sub

    ''' <summary>
    ''' Computes PowerTrial from a difference between L1 and L2 divided by its standard error, then
    ''' derives BetaTrial from it. N1 and N2 are divisors, so a zero gives Infinity or NaN in Double
    ''' arithmetic rather than an exception.
    ''' </summary>
    Private Sub DB1(ByRef A As AdjustmentModels.BADetailType)
        Dim SBaseTemp As Double, SDTemp As Double, SDLTemp As Double
        Dim AltTemp As Integer
        Dim SILTemp As Double
        Dim SDiv As Double, SignTemp As Double
        Dim RatioTemp As Double, ArgTemp As Double, SELTemp As Double
        Dim AltHypoTemp As Integer, TestTemp As Integer
        Dim yNTemp As Integer, byNTemp As Integer, asNTemp As Integer
        AltHypoTemp = A.AltHypo
        ' The first two offsets from IntConstant(1) share one quantile argument, and the third
        ' divides Alpha first. Any other AltHypo leaves SBaseTemp at its default of zero.
        Select Case AltHypoTemp - ConstantTable2.IntConstant(1)
            Case 0
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha
            Case 1
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha
            Case 2
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha / ConstantTable2.DoubleConstant(8)
        End Select
        SDiv = ApproximationMath.StandardNormalQuantile(SBaseTemp)
        SignTemp = ConstantTable2.DoubleConstant(0)
        ' SignTemp switches to a second table value when L1 exceeds L2, which changes the
        ' multiplier applied to RatioTemp in every power formula below.
        If A.L1 > A.L2 Then
            SignTemp = ConstantTable2.DoubleConstant(49)
        End If
        TestTemp = A.TestType
        ' TestType 0 uses L1 - L2 with an error built from L1/N1 + L2/N2. TestType 1 uses the
        ' difference of square roots with a scaled error that has table numerators. Other values
        ' skip both, so the check at L4 compares a zero SDLTemp with the threshold.
        If TestTemp <> 0 Then
            If TestTemp = ConstantTable2.IntConstant(1) Then
                GoTo L3
            End If
            GoTo L4
        End If
        SDTemp = A.L1 - A.L2
        GoTo L2
L1:
        yNTemp = yNTemp Xor ConstantTable2.IntConstant(525)
        Select Case yNTemp
            Case 148
                SDLTemp = System.Math.Sqrt(System.Math.Abs(SDLTemp))
                yNTemp = 3
                GoTo L1
            Case 149
                SDLTemp = A.L1 / A.N1 + A.L2 / A.N2
                yNTemp = 1
                GoTo L1
            Case 150
                GoTo L4
        End Select
L2:
        yNTemp = ConstantTable2.IntConstant(0)
        GoTo L1
L3:
        SDTemp = System.Math.Sqrt(A.L2) - System.Math.Sqrt(A.L1)
        SDLTemp = ConstantTable2.DoubleConstant(0) / A.N1 + ConstantTable2.DoubleConstant(0) / A.N2
        SDLTemp = System.Math.Sqrt(System.Math.Abs(SDLTemp)) * ConstantTable2.DoubleConstant(11)
L4:
        ' Without a standard error above the table threshold, the power formulas are skipped and
        ' PowerTrial takes the constant set after End If.
        If SDLTemp > ConstantTable2.DoubleConstant(5) Then
            RatioTemp = System.Math.Abs(SDTemp / SDLTemp)
            GoTo L6
L5:
            byNTemp = byNTemp Xor ConstantTable2.IntConstant(57)
            Select Case byNTemp
                Case 146
                    ' AltHypo equal to IntConstant(1) takes StandardNormalCdf(Sign*Ratio - SDiv),
                    ' and IntConstant(2) takes the complement form with +SDiv. Reaching case 149
                    ' without a match takes the two-sided sum of both.
                    If AltTemp = ConstantTable2.IntConstant(1) Then
                        GoTo L7
                    End If
                    byNTemp = 3
                    GoTo L5
                Case 147
                    AltTemp = A.AltHypo
                    byNTemp = 5
                    GoTo L5
                Case 148
                    If AltTemp = ConstantTable2.IntConstant(2) Then
                        GoTo L8
                    End If
                    byNTemp = 2
                    GoTo L5
                Case 149
                    GoTo L9
            End Select
L6:
            byNTemp = ConstantTable2.IntConstant(7)
            GoTo L5
L7:
            ArgTemp = SignTemp * RatioTemp - SDiv
            A.PowerTrial = ApproximationMath.StandardNormalCdf(ArgTemp)
            GoTo L13
L8:
            ArgTemp = SignTemp * RatioTemp + SDiv
            A.PowerTrial = ConstantTable2.DoubleConstant(0) - ApproximationMath.StandardNormalCdf(ArgTemp)
            GoTo L13
L9:
            SELTemp = SignTemp * RatioTemp - SDiv
            GoTo L11
L10:
            asNTemp = asNTemp Xor ConstantTable2.IntConstant(58)
            Select Case asNTemp
                Case -150
                    SILTemp = SignTemp * RatioTemp + SDiv
                    asNTemp = -14
                    GoTo L10
                Case -149
                    A.PowerTrial = ApproximationMath.StandardNormalCdf(SELTemp) + ConstantTable2.DoubleConstant(0) - ApproximationMath.StandardNormalCdf(SILTemp)
                    asNTemp = -11
                    GoTo L10
                Case -148
                    GoTo L13
            End Select
L11:
            ' This loop's starting state comes from Support.ValueSource, not from ConstantTable2.
            asNTemp = Support.ValueSource.PickValue(93)
            GoTo L10
        End If
        A.PowerTrial = ConstantTable2.DoubleConstant(5)
L13:
        ' Each form inside the If block and the constant fallback both reach this line, so
        ' BetaTrial is derived from PowerTrial in every case.
        A.BetaTrial = ConstantTable2.DoubleConstant(0) - A.PowerTrial
    End Sub

    Private Sub DB10(ByRef A As AdjustmentModels.BADetailType)
        DB1(A)
    End Sub

    Private Enum PowerSearchOneStep As Integer
        Unset = 0
        ModeOne = 1
        ModeThree = 3
        ModeFour = 4
        ModeFive = 5
        NA = 6
        N1 = 7
        ModeEight = 8
        ModeNine = 9
        ModeTen = 10
        ModeEleven = 11
        ModeThirteen = 13
        ModeFourteen = 14
        ModeNineteen = 19
        ModeTwenty = 20
        ModeTwentyOne = 21
    End Enum

End Module
