''' <summary>
''' Repeats the routine shapes of PowerSearchOne2 for a second model. TJ applies the same
''' UseR-driven rewriting of N1 and N2 and the same writes into Burg column A.J. DB2 computes
''' PowerTrial and BetaTrial from L1, L2, T1, Disp and RR0, using a statistic built on log RR0 minus
''' log(L2/L1) and two separate scale terms. Steps run through integer state variables that are
''' XORed with table or selector values, so their order comes from ConstantTable2 and
''' SampleSizeCalculator2 rather than from line order. DB2 also writes A.RR when its inputs pass the
''' first check.
''' </summary>
Module PowerSearchTwo2

    ''' <summary>
    ''' Performs the same steps as RK with different state values. N1 and N2 stay untouched inside
    ''' the first loop, so any Burg rows written there record their incoming values.
    ''' </summary>
    Private Sub TJ(ByRef A As AdjustmentModels.BADetailType, ByRef Burg As Double(,))
        Dim N1Temp As Double, SDTemp As Double
        Dim UseRTemp As Integer
        Dim ProdTemp As Double
        Dim iNTemp As Integer, jNTemp As Integer, kNTemp As Integer
        A.Finish = ConstantTable2.IntConstant(0)
        GoTo L1
L0:
        iNTemp = iNTemp Xor ConstantTable2.IntConstant(59)
        Select Case iNTemp
            Case 140
                ' Only UseR 0, 1 or 2 leave through the adjustment branches. Other values return
                ' to L0 through L14 and continue only if the loop later reaches case 148, where
                ' N1Temp and SDTemp are still zero.
                Select Case UseRTemp
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                GoTo L14
            Case 141
                UseRTemp = A.UseR
                iNTemp = ConstantTable2.IntConstant(120)
                GoTo L0
            Case 142
                A.Beta = ConstantTable2.DoubleConstant(0) - A.Power
                iNTemp = 11
                GoTo L0
            Case 143
                Burg(ConstantTable2.IntConstant(1), A.J) = A.N1
                iNTemp = 9
                GoTo L0
            Case 144
                A.Old2 = ConstantTable2.DoubleConstant(9)
                iNTemp = 21
                GoTo L0
            Case 145
                A.Old1 = ConstantTable2.DoubleConstant(9)
                iNTemp = 10
                GoTo L0
            Case 146
                A.iter = ConstantTable2.IntConstant(0)
                iNTemp = 20
                GoTo L0
            Case 147
                Burg(ConstantTable2.IntConstant(2), A.J) = A.N2
                iNTemp = 23
                GoTo L0
            Case 148
                GoTo L9
        End Select
L1:
        iNTemp = ConstantTable2.IntConstant(24)
        GoTo L0
L2:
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
        ProdTemp = N1Temp * A.N2
        SDTemp = System.Math.Abs(NumericHelpers.RoundHalfAway(ProdTemp))
        GoTo L9
L4:
        ' UseR 2 splits off a share: the inner loop turns ProdTemp into the new N1, and SDTemp
        ' becomes the absolute gap between rounded incoming N1 and that share.
        ProdTemp = NumericHelpers.RoundHalfAway(A.N1) * A.N2 / ConstantTable2.DoubleConstant(10)
        GoTo L6
L5:
        jNTemp = jNTemp Xor ConstantTable2.IntConstant(833)
        Select Case jNTemp
            Case 152
                N1Temp = System.Math.Abs(NumericHelpers.RoundHalfAway(ProdTemp))
                jNTemp = 11
                GoTo L5
            Case 153
                If Not (N1Temp < ConstantTable2.DoubleConstant(0)) Then
                    GoTo L8
                End If
                jNTemp = 8
                GoTo L5
            Case 154
                GoTo L7
        End Select
L6:
        jNTemp = ConstantTable2.IntConstant(4)
        GoTo L5
L7:
        N1Temp = ConstantTable2.DoubleConstant(0)
L8:
        SDTemp = System.Math.Abs(NumericHelpers.RoundHalfAway(A.N1) - N1Temp)
L9:
        ' A.N1 is reassigned only here, after every branch has finished reading its incoming
        ' value.
        A.N1 = N1Temp
        GoTo L11
L10:
        kNTemp = kNTemp Xor ConstantTable2.IntConstant(1146)
        Select Case kNTemp
            Case -148
                If Not (A.N2 < ConstantTable2.DoubleConstant(0)) Then
                    GoTo L13
                End If
                kNTemp = -6
                GoTo L10
            Case -147
                A.N2 = SDTemp
                kNTemp = -8
                GoTo L10
            Case -146
                GoTo L12
        End Select
L11:
        ' The kNTemp loop starts from a value supplied by SampleSizeCalculator2.SelectConstant,
        ' not from ConstantTable2.
        kNTemp = SampleSizeCalculator2.SelectConstant(78)
        GoTo L10
L12:
        A.N2 = ConstantTable2.DoubleConstant(0)
L13:
        ' Alpha and Beta go to the Burg rows once N2 is settled. Beta is the value recomputed from
        ' Power in the first loop if that case ran.
        Burg(ConstantTable2.IntConstant(7), A.J) = A.Alpha
        Burg(ConstantTable2.IntConstant(12), A.J) = A.Beta
        Exit Sub
L14:
        iNTemp = 14
        GoTo L0
    End Sub

    ''' <summary>
    ''' Produces PowerTrial and BetaTrial from a statistic that compares L2/L1 with RR0. SNTemp
    ''' scales the SDiv term and SDTemp scales the whole statistic, each entering as a square root.
    ''' </summary>
    Private Sub DB2(ByRef A As AdjustmentModels.BADetailType)
        Dim SDiv As Double, SNTemp As Double, DenTemp As Double
        Dim AltTemp As Integer
        Dim Z4Temp As Double
        Dim SRatio As Double, SDTemp As Double, NumTemp As Double
        Dim AltHypoTemp As Integer, TestTemp As Integer
        Dim SBaseTemp As Double
        Dim SELTemp As Double, Z1Temp As Double, Z2Temp As Double, Z3Temp As Double
        Dim ccNTemp As Integer, doNTemp As Integer, dfNTemp As Integer
        AltHypoTemp = A.AltHypo
        ' Unlike DB1, the first case passes Alpha straight to StandardNormalQuantile. The other two cases
        ' pass the table constant minus Alpha, and the third divides Alpha first.
        Select Case AltHypoTemp - ConstantTable2.IntConstant(1)
            Case 0
                SDiv = ApproximationMath.StandardNormalQuantile(A.Alpha)
            Case 1
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha
                SDiv = ApproximationMath.StandardNormalQuantile(SBaseTemp)
            Case 2
                SBaseTemp = ConstantTable2.DoubleConstant(0) - A.Alpha / ConstantTable2.DoubleConstant(8)
                SDiv = ApproximationMath.StandardNormalQuantile(SBaseTemp)
        End Select
        ' SRatio is N2/N1 only when N1 exceeds the table threshold; otherwise a table constant
        ' replaces it.
        If A.N1 > ConstantTable2.DoubleConstant(5) Then
            SRatio = A.N2 / A.N1
        Else
            SRatio = ConstantTable2.DoubleConstant(5)
        End If
        ' The first test turns T1 = DoubleConstant(5) into 1 or 0 and compares that with a table
        ' integer. VB And evaluates every operand, so all the comparisons run even when an earlier
        ' one fails. A.RR is written only in this branch and otherwise keeps its prior value.
        If (If(A.T1 = ConstantTable2.DoubleConstant(5), 1, 0) = ConstantTable2.IntConstant(0)) And A.L1 > ConstantTable2.DoubleConstant(5) And A.L2 > ConstantTable2.DoubleConstant(5) And SRatio > ConstantTable2.DoubleConstant(5) Then
            A.RR = A.L2 / A.L1
            ' SDTemp is Disp/T1 times the sum of table numerators over L1 and over SRatio*L2. For
            ' example, with numerator c, Disp 2, T1 4, L1 0.5, SRatio 2 and L2 0.25, it is 0.5*(2c
            ' + 2c) = 2c.
            SDTemp = A.Disp / A.T1 * (ConstantTable2.DoubleConstant(0) / A.L1 + ConstantTable2.DoubleConstant(0) / (SRatio * A.L2))
        Else
            SDTemp = ConstantTable2.DoubleConstant(9)
        End If
        TestTemp = A.TestType
        ' TestType 0 reuses SDTemp as SNTemp, and TestType 1 builds SNTemp from RR0. Any other
        ' TestType leaves SNTemp at zero when it meets the check at L7.
        If TestTemp <> 0 Then
            If TestTemp = ConstantTable2.IntConstant(1) Then
                GoTo L3
            End If
            GoTo L7
        End If
        SNTemp = SDTemp
        GoTo L7
L3:
        ' The numerator is Disp times (constant + RR0*SRatio) raised to a table exponent. The loop
        ' divides it by T1*RR0*SRatio*(L1 + SRatio*L2).
        NumTemp = A.Disp * (ConstantTable2.DoubleConstant(0) + A.RR0 * SRatio) ^ ConstantTable2.DoubleConstant(8)
        GoTo L5
L4:
        ccNTemp = ccNTemp Xor ConstantTable2.IntConstant(57)
        Select Case ccNTemp
            Case -148
                ' A denominator equal to the table constant makes SNTemp a fixed constant instead
                ' of a quotient. The state values decide whether this check or the division runs
                ' first.
                If DenTemp = ConstantTable2.DoubleConstant(5) Then
                    GoTo L6
                End If
                ccNTemp = Support.ValueSource.PickValue(90)
                GoTo L4
            Case -147
                SNTemp = NumTemp / DenTemp
                ccNTemp = -8
                GoTo L4
            Case -146
                DenTemp = A.T1 * A.RR0 * SRatio * (A.L1 + SRatio * A.L2)
                ccNTemp = -5
                GoTo L4
            Case -145
                GoTo L7
        End Select
L5:
        ccNTemp = SampleSizeCalculator2.SelectConstant(78)
        GoTo L4
L6:
        SNTemp = ConstantTable2.DoubleConstant(9)
L7:
        ' Both scale terms and both L values must exceed the table threshold before any log or
        ' square root is taken; otherwise PowerTrial gets the constant below.
        If SDTemp > ConstantTable2.DoubleConstant(5) And SNTemp > ConstantTable2.DoubleConstant(5) And A.L1 > ConstantTable2.DoubleConstant(5) And A.L2 > ConstantTable2.DoubleConstant(5) Then
            ' SELTemp is sqrt(N1) times (log RR0 - log(L2/L1)). For example, RR0 = 2 with L2/L1 =
            ' 2 gives zero, leaving only the SDiv term in each Z value.
            SELTemp = System.Math.Sqrt(A.N1) * (System.Math.Log(A.RR0) - System.Math.Log(A.L2 / A.L1))
            GoTo L9
L8:
            doNTemp = doNTemp Xor ConstantTable2.IntConstant(1009)
            Select Case doNTemp
                Case 146
                    AltTemp = A.AltHypo
                    doNTemp = 0
                    GoTo L8
                Case 147
                    ' Offsets 0, 1 and 2 from IntConstant(1) pick the complement, direct and
                    ' two-sided forms. Other AltHypo values keep looping, and case 148 leaves for
                    ' L17 with PowerTrial as it came in.
                    Select Case AltTemp - ConstantTable2.IntConstant(1)
                        Case 0
                            GoTo L10
                        Case 1
                            GoTo L11
                        Case 2
                            GoTo L12
                    End Select
                    doNTemp = 7
                    GoTo L8
                Case 148
                    GoTo L17
            End Select
L9:
            doNTemp = ConstantTable2.IntConstant(1)
            GoTo L8
L10:
            ' Z1, Z2 and Z3 share one expression; the three forms differ only in how the
            ' StandardNormalCdf values are combined.
            Z1Temp = (SELTemp - SDiv * System.Math.Sqrt(SNTemp)) / System.Math.Sqrt(SDTemp)
            A.PowerTrial = ConstantTable2.DoubleConstant(0) - ApproximationMath.StandardNormalCdf(Z1Temp)
            GoTo L17
L11:
            Z2Temp = (SELTemp - SDiv * System.Math.Sqrt(SNTemp)) / System.Math.Sqrt(SDTemp)
            A.PowerTrial = ApproximationMath.StandardNormalCdf(Z2Temp)
            GoTo L17
L12:
            Z3Temp = (SELTemp - SDiv * System.Math.Sqrt(SNTemp)) / System.Math.Sqrt(SDTemp)
            GoTo L14
L13:
            dfNTemp = dfNTemp Xor ConstantTable2.IntConstant(58)
            Select Case dfNTemp
                Case 153
                    ' Z4 adds SDiv*sqrt(SNTemp) instead of subtracting it, which supplies the
                    ' second tail of the two-sided form.
                    Z4Temp = (SELTemp + SDiv * System.Math.Sqrt(SNTemp)) / System.Math.Sqrt(SDTemp)
                    dfNTemp = 3
                    GoTo L13
                Case 154
                    A.PowerTrial = ApproximationMath.StandardNormalCdf(Z3Temp) + ConstantTable2.DoubleConstant(0) - ApproximationMath.StandardNormalCdf(Z4Temp)
                    dfNTemp = 2
                    GoTo L13
                Case 155
                    GoTo L17
            End Select
L14:
            dfNTemp = ConstantTable2.IntConstant(0)
            GoTo L13
        End If
        A.PowerTrial = ConstantTable2.DoubleConstant(5)
L17:
        ' Every form and the constant fallback reach this line, so BetaTrial is always the table
        ' constant minus PowerTrial.
        A.BetaTrial = ConstantTable2.DoubleConstant(0) - A.PowerTrial
    End Sub

    Private Enum PowerSearchTwoStep As Integer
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
        ModeTwelve = 12
        ModeThirteen = 13
        ModeFourteen = 14
        ModeFifteen = 15
        ModeSixteen = 16
        ModeSeventeen = 17
        ModeNineteen = 19
        ModeTwenty = 20
        ModeTwentyOne = 21
    End Enum

End Module
