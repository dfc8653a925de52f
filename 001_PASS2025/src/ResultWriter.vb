''' <summary>
''' Has two routines built around BADetailType. U4 resets iteration fields and copies K1, KK2, Alpha
''' and Beta into column A.J of a caller-supplied table. U4a copies fields from the record into a
''' P2Type, runs MU4 on it, then copies counts, E1, E2, N1, N2 and the power values back and derives
''' E and KT. MU4 computes PowerTrial, BetaTrial, E1 and E2 from S1, S2, the M values weighted by K1
''' and KK2, Rho, N1 and N2. Each routine steps through integer state variables that are XORed with
''' table or selector values, so step order is set by those values rather than by line order.
''' </summary>
Module ResultWriter

    ''' <summary>
    ''' Three state variables work together. dNTemp picks the action at L5, while eNTemp and fNTemp
    ''' are XORed in turn at L1 and L2 to route control to L5, L6 or L0. After each action, L0 XORs
    ''' dNTemp and L4 resets the routers before re-entering L2.
    ''' </summary>
    Private Sub U4(ByRef A As AdjustmentModels.BADetailType, ByRef RhoC As Double(,))
        Dim dNTemp As Integer, eNTemp As Integer, fNTemp As Integer
        A.Finish = ConstantTable2.IntConstant(0)
        GoTo L6
L0:
        dNTemp = dNTemp Xor ConstantTable2.IntConstant(57)
        GoTo L4
L1:
        eNTemp = eNTemp Xor ConstantTable2.IntConstant(105)
        GoTo L3
L2:
        fNTemp = fNTemp Xor ConstantTable2.IntConstant(85)
        Select Case fNTemp
            Case 146
                Select Case eNTemp
                    Case 142
                        GoTo L5
                    Case 143
                        GoTo L6
                    Case 144
                        GoTo L0
                End Select
                fNTemp = 5
                GoTo L2
            Case 147
                GoTo L4
            Case 148
                GoTo L1
        End Select
L3:
        fNTemp = ConstantTable2.IntConstant(7)
        GoTo L2
L4:
        eNTemp = ConstantTable2.IntConstant(1)
        fNTemp = 2
        GoTo L2
L5:
        ' Each case does one store and sets dNTemp for the next pass. Case -133 is the only exit,
        ' and an unrecognised dNTemp resets eNTemp to 0 and re-enters routing at L1.
        Select Case dNTemp
            Case -141
                RhoC(ConstantTable2.IntConstant(2), A.J) = A.KK2
                dNTemp = -18
                GoTo L0
            Case -140
                A.Old2 = ConstantTable2.DoubleConstant(9)
                dNTemp = -32
                GoTo L0
            Case -139
                A.iter = ConstantTable2.IntConstant(0)
                dNTemp = -17
                GoTo L0
            Case -138
                ' RhoC row 12 gets Beta as it stands when this case runs; the recomputation of
                ' Beta from Power is another case in the same loop.
                RhoC(ConstantTable2.IntConstant(12), A.J) = A.Beta
                dNTemp = -20
                GoTo L0
            Case -137
                RhoC(ConstantTable2.IntConstant(1), A.J) = A.K1
                dNTemp = SampleSizeCalculator2.SelectConstant(73)
                GoTo L0
            Case -136
                A.Beta = ConstantTable2.DoubleConstant(0) - A.Power
                dNTemp = -19
                GoTo L0
            Case -135
                RhoC(ConstantTable2.IntConstant(7), A.J) = A.Alpha
                dNTemp = -31
                GoTo L0
            Case -134
                A.Old1 = ConstantTable2.DoubleConstant(9)
                dNTemp = -29
                GoTo L0
            Case -133
                Exit Sub
            Case Else
                eNTemp = 0
                GoTo L1
        End Select
L6:
        ' The first action index comes from SampleSizeCalculator2.SelectConstant, not from
        ' ConstantTable2.
        dNTemp = SampleSizeCalculator2.SelectConstant(71)
        eNTemp = 31
        GoTo L1
    End Sub

    ''' <summary>
    ''' Fills a local RhoC table from A, then passes the fields through B and MU4; MU4's results are
    ''' copied back into A.
    ''' </summary>
    Private Sub U4a(ByRef A As AdjustmentModels.BADetailType)
        Dim B As PowerTypes.P2Type
        ' The upper bounds are table values minus 1, and each store below uses a table row in
        ' column Col. An index outside those bounds throws IndexOutOfRangeException.
        Dim RhoC(ConstantTable2.IntConstant(9) - 1, ConstantTable2.IntConstant(2) - 1) As Double
        Dim Col As Integer = ConstantTable2.IntConstant(1)
        Dim eNTemp As Integer, fNTemp As Integer, hNTemp As Integer
        RhoC(ConstantTable2.IntConstant(1), Col) = A.S1
        RhoC(ConstantTable2.IntConstant(2), Col) = A.S2
        RhoC(ConstantTable2.IntConstant(12), Col) = A.Alpha
        RhoC(ConstantTable2.IntConstant(7), Col) = A.Beta
        RhoC(ConstantTable2.IntConstant(15), Col) = A.K1
        RhoC(ConstantTable2.IntConstant(68), Col) = A.K1
        RhoC(ConstantTable2.IntConstant(41), Col) = A.K2
        RhoC(ConstantTable2.IntConstant(8), Col) = A.M1
        RhoC(ConstantTable2.IntConstant(64), Col) = A.M1
        RhoC(ConstantTable2.IntConstant(120), Col) = A.M2
        RhoC(ConstantTable2.IntConstant(6), Col) = A.S2
        RhoC(ConstantTable2.IntConstant(26), Col) = A.Ro
        GoTo L6
L0:
        eNTemp = eNTemp Xor ConstantTable2.IntConstant(57)
        GoTo L4
L1:
        fNTemp = fNTemp Xor ConstantTable2.IntConstant(1009)
        GoTo L3
L2:
        hNTemp = hNTemp Xor ConstantTable2.IntConstant(505)
        Select Case hNTemp
            Case 149
                Select Case fNTemp
                    Case 154
                        GoTo L5
                    Case 155
                        GoTo L6
                    Case 156
                        GoTo L0
                End Select
                hNTemp = 27
                GoTo L2
            Case 150
                GoTo L4
            Case 151
                GoTo L1
        End Select
L3:
        hNTemp = ConstantTable2.IntConstant(87)
        GoTo L2
L4:
        fNTemp = ConstantTable2.IntConstant(25)
        hNTemp = 26
        GoTo L2
L5:
        ' For consistent results the cases must run in three groups: copies from A into B, then
        ' the MU4 call, then the copies back and the sums E = E1 + E2 and KT = K1 + K2. The state
        ' values fix that sequence, and -130 is the only exit.
        Select Case eNTemp
            Case -152
                A.N2 = B.N2
                eNTemp = -31
                GoTo L0
            Case -151
                B.M1 = A.M1
                eNTemp = -6
                GoTo L0
            Case -150
                ' MU4 takes B ByRef, so its writes to E1, E2, PowerTrial and BetaTrial are in B
                ' when the copy-back cases read them.
                MU4(B)
                eNTemp = -8
                GoTo L0
            Case -149
                B.AltHypo = CType(A.AltHypo, PASS_2025.Enums._AltHypo)
                eNTemp = -3
                GoTo L0
            Case -148
                ' MU4 sees only the magnitude of Ro, because the sign of A.Ro is dropped here.
                B.Rho = System.Math.Abs(A.Ro)
                eNTemp = -4
                GoTo L0
            Case -147
                B.M2 = A.M2
                eNTemp = -5
                GoTo L0
            Case -146
                B.Beta = A.Beta
                eNTemp = -28
                GoTo L0
            Case -145
                A.K1 = B.K1
                eNTemp = Support.ValueSource.PickValue(85)
                GoTo L0
            Case -144
                A.E = A.E1 + A.E2
                eNTemp = -23
                GoTo L0
            Case -143
                B.Alpha = A.Alpha
                eNTemp = -7
                GoTo L0
            Case -142
                B.S2 = A.S2
                eNTemp = -26
                GoTo L0
            Case -141
                B.K1 = A.K1
                eNTemp = -19
                GoTo L0
            Case -140
                ' A.K2 takes B.KK2, the same value A.KK2 receives in case -136, not B.K2.
                A.K2 = B.KK2
                eNTemp = -32
                GoTo L0
            Case -139
                A.N1 = B.N1
                eNTemp = -1
                GoTo L0
            Case -138
                A.PowerTrial = B.PowerTrial
                eNTemp = -18
                GoTo L0
            Case -137
                A.KT = A.K1 + A.K2
                eNTemp = -30
                GoTo L0
            Case -136
                A.KK2 = B.KK2
                eNTemp = -29
                GoTo L0
            Case -135
                A.BetaTrial = B.BetaTrial
                eNTemp = -22
                GoTo L0
            Case -134
                B.K2 = A.K2
                eNTemp = -2
                GoTo L0
            Case -133
                B.S1 = A.S1
                eNTemp = -27
                GoTo L0
            Case -132
                A.E2 = B.E2
                eNTemp = -25
                GoTo L0
            Case -131
                A.E1 = B.E1
                eNTemp = -21
                GoTo L0
            Case -130
                Exit Sub
            ' An unknown eNTemp sets fNTemp to 8 and goes back through L1 to be rerouted.
            Case Else
                fNTemp = 8
                GoTo L1
        End Select
L6:
        ' The first step index comes from ShapeFrm2.ComputeSelectorCode rather than
        ' ConstantTable2.
        eNTemp = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
        fNTemp = 15
        GoTo L1
    End Sub

    ''' <summary>
    ''' Works on a P2Type passed ByRef and sets PowerTrial, BetaTrial, E1 and E2. Its statistic
    ''' compares log S2 with log S1, weighted by the K-weighted mean of M1 and MM2 and by Rho.
    ''' </summary>
    Private Sub MU4(ByRef A As PowerTypes.P2Type)
        Dim SBaseTemp As Double, MTemp As Double, RatioTemp As Double, RhoTemp As Double
        Dim SignTemp As Double, NumTemp As Double, DenTemp As Double, ZTemp As Double
        Dim AltTemp As PASS_2025.Enums._AltHypo
        Dim SDiv As Double
        Dim AltHypoTemp As PASS_2025.Enums._AltHypo
        Dim KSum As Double, LogRatio As Double, ArgTemp As Double, PartTemp As Double
        Dim byNTemp As Integer, ccNTemp As Integer, dfNTemp As Integer
        AltHypoTemp = A.AltHypo
        ' As in DB1, the first two offsets share one quantile argument and the third divides Alpha
        ' first. An unlisted AltHypo leaves SBaseTemp at zero.
        Select Case CInt(AltHypoTemp) - ConstantTable2.IntConstant(1)
            Case 0
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha
            Case 1
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha
            Case 2
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha / ConstantTable2.DoubleConstant(8)
        End Select
        SDiv = ApproximationMath.StandardNormalQuantile(SBaseTemp)
        ' The guard below reads N1 and N2 after this call, which is given both of them along with
        ' the K and M values.
        SurvivalPowerCalc.SumOfCeilingProducts(A.K1, A.K2, A.KK2, A.K, A.M1, A.M2, A.MM2, A.N1, A.N2, A.N)
        ' N1 and N2 must be above a threshold, and S1 and S2 must each lie between two table
        ' bounds. The S1 lower bound is written as an If(...,1,0) flag compared with a table
        ' integer. Failing any test gives the constant pair at the end.
        If A.N1 > ConstantTable2.DoubleConstant(5) And A.N2 > ConstantTable2.DoubleConstant(5) And (If(Not (A.S1 >= ConstantTable2.DoubleConstant(5)), 1, 0) = ConstantTable2.IntConstant(0)) And A.S1 < ConstantTable2.DoubleConstant(0) And A.S2 > ConstantTable2.DoubleConstant(5) And A.S2 < ConstantTable2.DoubleConstant(0) Then
            ' KSum is the divisor for the weighted M mean. If K1 + KK2 is zero, the Double
            ' division gives Infinity or NaN rather than throwing.
            KSum = A.K1 + A.KK2
            GoTo L4
L1:
            ccNTemp = ccNTemp Xor ConstantTable2.IntConstant(1146)
            GoTo L3
L2:
            dfNTemp = dfNTemp Xor ConstantTable2.IntConstant(505)
            Select Case dfNTemp
                Case 150
                    Select Case ccNTemp
                        Case 143
                            GoTo L5
                        Case 144
                            GoTo L6
                        Case 145
                            GoTo L7
                        Case 146
                            GoTo L8
                        Case 147
                            GoTo L9
                        Case 148
                            GoTo L10
                    End Select
                    dfNTemp = 26
                    GoTo L2
                Case 151
                    GoTo L4
                Case 152
                    GoTo L1
            End Select
L3:
            dfNTemp = ConstantTable2.IntConstant(458)
            GoTo L2
L4:
            ccNTemp = ConstantTable2.IntConstant(458)
            dfNTemp = 21
            GoTo L2
L5:
            ' MTemp is the mean of M1 and MM2 weighted by K1 and KK2. For example, K1 = 2, M1 = 3,
            ' KK2 = 1 and MM2 = 6 give (6 + 6)/3 = 4.
            MTemp = (A.K1 * A.M1 + A.KK2 * A.MM2) / KSum
            ccNTemp = 5
            GoTo L1
L6:
            SignTemp = ConstantTable2.DoubleConstant(0)
            ccNTemp = 6
            GoTo L1
L7:
            RatioTemp = A.N2 / A.N1
            ccNTemp = 7
            GoTo L1
L8:
            ' When S1 is not above S2, control leaves the setup loop straight for L11, so SignTemp
            ' keeps the value from L6 if that step ran. Otherwise the loop continues until it
            ' selects L10, which switches to the other sign constant.
            If Not (A.S1 > A.S2) Then
                GoTo L11
            End If
            ccNTemp = 0
            GoTo L1
L9:
            RhoTemp = ConstantTable2.DoubleConstant(0) + (MTemp - ConstantTable2.DoubleConstant(0)) * A.Rho
            ccNTemp = 4
            GoTo L1
L10:
            SignTemp = ConstantTable2.DoubleConstant(49)
L11:
            ' LogRatio is Math.Log(S2) divided by Math.Log(S1). An S1 of 1 would make the divisor
            ' zero and give Infinity or NaN.
            LogRatio = System.Math.Log(A.S2) / System.Math.Log(A.S1)
            GoTo L13
L12:
            byNTemp = byNTemp Xor ConstantTable2.IntConstant(833)
            Select Case byNTemp
                Case 141
                    ' The absolute value stops Math.Sqrt from returning NaN when NumTemp/DenTemp
                    ' is negative.
                    ZTemp = System.Math.Sqrt(System.Math.Abs(NumTemp / DenTemp))
                    byNTemp = 2
                    GoTo L12
                Case 142
                    ' E1 and E2 share the same factor, so E1:E2 equals N1:N2. For example, N1 = 10
                    ' and N2 = 20 make E2 twice E1.
                    A.E1 = A.N1 * (ConstantTable2.DoubleConstant(0) - A.S1 + RatioTemp * (ConstantTable2.DoubleConstant(0) - A.S2)) / (ConstantTable2.DoubleConstant(0) + RatioTemp)
                    byNTemp = 3
                    GoTo L12
                Case 143
                    ' Here IntConstant(1) selects the complement form at L14 and IntConstant(2)
                    ' the direct form in case 146, while anything else takes the two-sided form at
                    ' L15. This pairing differs from DB1, where IntConstant(1) gets the direct
                    ' form.
                    If CInt(AltTemp) = ConstantTable2.IntConstant(1) Then
                        GoTo L14
                    End If
                    byNTemp = 6
                    GoTo L12
                Case 144
                    AltTemp = A.AltHypo
                    byNTemp = 29
                    GoTo L12
                Case 145
                    A.E2 = A.N2 * (ConstantTable2.DoubleConstant(0) - A.S1 + RatioTemp * (ConstantTable2.DoubleConstant(0) - A.S2)) / (ConstantTable2.DoubleConstant(0) + RatioTemp)
                    byNTemp = 1
                    GoTo L12
                Case 146
                    ArgTemp = SignTemp * ZTemp - SDiv
                    A.PowerTrial = ApproximationMath.StandardNormalCdf(ArgTemp)
                    byNTemp = 5
                    GoTo L12
                Case 147
                    ' A DenTemp not above the table threshold skips the normal-based power and
                    ' returns the constant pair at L17.
                    If Not (DenTemp > ConstantTable2.DoubleConstant(5)) Then
                        GoTo L17
                    End If
                    byNTemp = 31
                    GoTo L12
                Case 148
                    If CInt(AltTemp) <> ConstantTable2.IntConstant(2) Then
                        GoTo L15
                    End If
                    byNTemp = 0
                    GoTo L12
                Case 149
                    ' NumTemp and DenTemp carry the squared log terms, (c - LogRatio)^2 and (c +
                    ' RatioTemp*LogRatio)^2, written out as repeated products.
                    NumTemp = (A.K1 + A.KK2) * MTemp * (ConstantTable2.DoubleConstant(0) - A.S1 + RatioTemp * (ConstantTable2.DoubleConstant(0) - A.S2)) * RatioTemp * (ConstantTable2.DoubleConstant(0) - LogRatio) * (ConstantTable2.DoubleConstant(0) - LogRatio)
                    byNTemp = 4
                    GoTo L12
                Case 150
                    DenTemp = (ConstantTable2.DoubleConstant(0) + RatioTemp) * RhoTemp * (ConstantTable2.DoubleConstant(0) + RatioTemp * LogRatio) * (ConstantTable2.DoubleConstant(0) + RatioTemp * LogRatio)
                    byNTemp = ConstantTable2.IntConstant(30)
                    GoTo L12
                Case 151
                    GoTo L16
            End Select
L13:
            byNTemp = ConstantTable2.IntConstant(6)
            GoTo L12
L14:
            ArgTemp = SignTemp * ZTemp + SDiv
            A.PowerTrial = ConstantTable2.DoubleConstant(0) - ApproximationMath.StandardNormalCdf(ArgTemp)
            GoTo L16
L15:
            ArgTemp = SignTemp * ZTemp - SDiv
            PartTemp = ApproximationMath.StandardNormalCdf(ArgTemp) + ConstantTable2.DoubleConstant(0)
            ArgTemp = SignTemp * ZTemp + SDiv
            A.PowerTrial = PartTemp - ApproximationMath.StandardNormalCdf(ArgTemp)
L16:
            A.BetaTrial = ConstantTable2.DoubleConstant(0) - A.PowerTrial
            Exit Sub
L17:
            A.PowerTrial = ConstantTable2.DoubleConstant(5)
            A.BetaTrial = ConstantTable2.DoubleConstant(0)
            Exit Sub
        End If
        ' Reached when the guard fails; it sets the same constant pair as L17.
        A.PowerTrial = ConstantTable2.DoubleConstant(5)
        A.BetaTrial = ConstantTable2.DoubleConstant(0)
    End Sub

    Private Enum ResultWriterStep As Integer
        Unset = 0
        ModeOne = 1
        ModeThree = 3
        ModeFive = 5
        ModeSix = 6
        N1 = 7
        ModeEight = 8
        ModeNine = 9
        M1 = 10
        M2 = 11
        ModeTwelve = 12
        ModeThirteen = 13
        ModeFifteen = 15
        S1 = 16
        S2 = 17
        ModeEighteen = 18
        ModeNineteen = 19
        ModeTwenty = 20
        ModeTwentyOne = 21
        ModeTwentyTwo = 22
        ModeTwentyThree = 23
        ModeTwentyFour = 24
        ModeTwentyFive = 25
    End Enum

End Module
