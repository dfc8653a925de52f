''' <summary>
''' Turns a BADetailType record into a normal-approximation trial power. ComputeTrial copies P1, M1,
''' K1 and Ro into column J of a fresh work array and maps the AltHypo code. Solve then derives
''' hypothesis values, differences, ratios, the ICC, group sizes and critical values into a P2Type.
''' ComputePwrTrial computes PowerTrial and BetaTrial from P2, and ComputeTrial copies the sizes and
''' both results back into the record. GetPwrFormula separately resets a record's iteration state
''' and writes K1, KK2, Alpha and Beta into an array column.
''' </summary>
Module TrialStateMapper

    Private Sub Solve(ByRef Row As Integer, _
        ByRef Col As Integer, _
        ByRef J As Integer, _
        ByRef Pwr As Double, _
        ByRef Alph As Double, _
        ByRef A_P2 As PowerTypes.P2Type, _
        ByRef A_Arr(,) As Double)
        ' Purpose:  Sample-size solver.

        Dim E As Integer
        Dim T As Double
        Dim U As Double
        Dim CheckVal As Integer
        Dim ParmCode As Integer

        ' Row and Col are set to entry 0 here, and nothing later in Solve changes them.
        Row = ConstantTable2.ConstantHashValue(0)
        Col = ConstantTable2.ConstantHashValue(0)
        A_P2.P2 = A_Arr(ConstantTable2.ConstantHashValue(2), J)
        ' When row 6 holds the ConstantKeyValue(9) marker, the H0 input defaults to P2, and that
        ' default is written back into the array.
        If A_Arr(ConstantTable2.ConstantHashValue(6), J) = ConstantTable2.ConstantKeyValue(9) Then
            A_Arr(ConstantTable2.ConstantHashValue(6), J) = A_P2.P2
        End If

        CheckVal = ConstantTable2.ConstantHashValue(0)
        ' The first two calls convert rows 1 and 6 into P1H1.Value and P1H0.Value using the
        ' caller's ParmType. The later calls derive each Difference and Ratio from those values,
        ' so this order must be kept.
        PowerCalculator10.DeriveBoundedValue(CheckVal, A_P2.ParmType, A_Arr(ConstantTable2.ConstantHashValue(1), J), A_P2.P2, A_P2.P1H1.Value, E)
        CheckVal = ConstantTable2.ConstantHashValue(0)
        PowerCalculator10.DeriveBoundedValue(CheckVal, A_P2.ParmType, A_Arr(ConstantTable2.ConstantHashValue(6), J), A_P2.P2, A_P2.P1H0.Value, E)
        CheckVal = ConstantTable2.ConstantHashValue(2)
        ParmCode = ConstantTable2.ConstantHashValue(1)
        PowerCalculator10.DeriveBoundedValue(CheckVal, ParmCode, A_P2.P1H1.Difference, A_P2.P2, A_P2.P1H1.Value, E)
        ParmCode = ConstantTable2.ConstantHashValue(2)
        CheckVal = ConstantTable2.ConstantHashValue(2)
        PowerCalculator10.DeriveBoundedValue(ParmCode, CheckVal, A_P2.P1H1.Ratio, A_P2.P2, A_P2.P1H1.Value, E)
        ' The H1 value, difference and ratio are written back to rows 24, 25 and 4, and the H0 set
        ' to rows 31, 48 and 18.
        A_Arr(ConstantTable2.ConstantHashValue(24), J) = A_P2.P1H1.Value
        A_Arr(ConstantTable2.ConstantHashValue(25), J) = A_P2.P1H1.Difference
        A_Arr(ConstantTable2.ConstantHashValue(4), J) = A_P2.P1H1.Ratio

        CheckVal = ConstantTable2.ConstantHashValue(2)
        ParmCode = ConstantTable2.ConstantHashValue(1)
        PowerCalculator10.DeriveBoundedValue(CheckVal, ParmCode, A_P2.P1H0.Difference, A_P2.P2, A_P2.P1H0.Value, E)
        ParmCode = ConstantTable2.ConstantHashValue(2)
        CheckVal = ConstantTable2.ConstantHashValue(2)
        PowerCalculator10.DeriveBoundedValue(ParmCode, CheckVal, A_P2.P1H0.Ratio, A_P2.P2, A_P2.P1H0.Value, E)
        A_Arr(ConstantTable2.ConstantHashValue(31), J) = A_P2.P1H0.Value
        A_Arr(ConstantTable2.ConstantHashValue(48), J) = A_P2.P1H0.Difference
        A_Arr(ConstantTable2.ConstantHashValue(18), J) = A_P2.P1H0.Ratio

        A_P2.Alpha = A_Arr(ConstantTable2.ConstantHashValue(12), J)
        A_P2.Beta = A_Arr(ConstantTable2.ConstantHashValue(7), J)
        ' The ICC is made non-negative, and a result at or above entry 0 is replaced by entry 98.
        ' The clamped value goes back into row 26, so the array matches P2.
        A_P2.ICC = Math.Abs(A_Arr(ConstantTable2.ConstantHashValue(26), J))
        If A_P2.ICC >= ConstantTable2.ConstantKeyValue(0) Then
            A_P2.ICC = ConstantTable2.ConstantKeyValue(98)
        End If
        A_Arr(ConstantTable2.ConstantHashValue(26), J) = A_P2.ICC

        ' Group 1 uses rows 15 and 8 with T and U fixed at entry 49 and passes K1, MM1, N1 and M1
        ' as the last four arguments. Group 2 takes T and U from rows 41 and 120. ComputeTrial
        ' places K1 in row 15 and M1 in row 64, so those feed group 1 and group 2 respectively.
        T = ConstantTable2.ConstantKeyValue(49)
        U = ConstantTable2.ConstantKeyValue(49)
        TrialPowerCalculator.ComputeBoundedRatio(A_Arr(ConstantTable2.ConstantHashValue(15), J), T, A_Arr(ConstantTable2.ConstantHashValue(8), J), U, A_P2.ICC, A_P2.K1, A_P2.MM1, A_P2.N1, A_P2.M1)
        T = A_Arr(ConstantTable2.ConstantHashValue(41), J)
        U = A_Arr(ConstantTable2.ConstantHashValue(120), J)
        TrialPowerCalculator.ComputeBoundedRatio(A_Arr(ConstantTable2.ConstantHashValue(68), J), T, A_Arr(ConstantTable2.ConstantHashValue(64), J), U, A_P2.ICC, A_P2.K2, A_P2.MM2, A_P2.N2, A_P2.M2)
        ' Power is set from Beta before ComputeZCrit, which receives the whole P2 record.
        A_P2.Power = ConstantTable2.ConstantKeyValue(0) - A_P2.Beta
        PowerCalculator13.ComputeZCrit(A_P2)
        ' Pwr and Alph are returned as the marker value, so a caller learns nothing from them.
        Pwr = ConstantTable2.ConstantKeyValue(9)
        Alph = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' The same reset as in the PowerMath2 routine is applied, but this writes K1 and KK2 unchanged
    ''' rather than rounded group sizes.
    ''' </summary>
    Private Sub GetPwrFormula(ByRef nn As AdjustmentModels.BADetailType, _
     ByRef arrp1(,) As Double)

        nn.Finish = ConstantTable2.ConstantHashValue(0)
        nn.iter = ConstantTable2.ConstantHashValue(0)
        nn.Beta = ConstantTable2.ConstantKeyValue(0) - nn.Power
        nn.Old1 = ConstantTable2.ConstantKeyValue(9)
        nn.Old2 = ConstantTable2.ConstantKeyValue(9)
        arrp1(ConstantTable2.ConstantHashValue(1), nn.J) = nn.K1
        arrp1(ConstantTable2.ConstantHashValue(2), nn.J) = nn.KK2
        arrp1(ConstantTable2.ConstantHashValue(7), nn.J) = nn.Alpha
        arrp1(ConstantTable2.ConstantHashValue(12), nn.J) = nn.Beta

    End Sub

    Private Sub ComputeTrial(ByRef nn As AdjustmentModels.BADetailType)
        Dim P2 As PowerTypes.P2Type
        Dim vba1(,) As Double
        Dim J As Integer
        Dim Row As Integer
        Dim Col As Integer
        Dim Pwr As Double
        Dim Alph As Double
        Dim AltHypo As Integer
        Dim WhichTest As Integer = nn.WhichTest

        ' ReDim upper bounds give ConstantHashValue(86) rows, and only rows 1, 64, 15 and 26 of
        ' column J are filled before Solve.
        ReDim vba1(ConstantTable2.ConstantHashValue(86) - 1, ConstantTable2.ConstantHashValue(2) - 1)
        J = ConstantTable2.ConstantHashValue(1)
        vba1(ConstantTable2.ConstantHashValue(1), J) = nn.P1
        vba1(ConstantTable2.ConstantHashValue(64), J) = nn.M1
        vba1(ConstantTable2.ConstantHashValue(15), J) = nn.K1
        vba1(ConstantTable2.ConstantHashValue(26), J) = nn.Ro
        ' ParmType is fixed at entry 0, which is the conversion mode that Solve's first two
        ' DeriveBoundedValue calls use.
        P2.ParmType = ConstantTable2.ConstantHashValue(0)
        AltHypo = nn.AltHypo

        ' AltHypo codes one, two and three above ConstantHashValue(1) map to ConstantHashValue(1),
        ' (2) and (12), and any other code passes through unchanged. ComputePwrTrial treats only
        ' ConstantHashValue(1) and (2) as one-sided.
        Select Case AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                P2.AltHypo = ConstantTable2.ConstantHashValue(1)
            Case 1
                P2.AltHypo = ConstantTable2.ConstantHashValue(2)
            Case 2
                P2.AltHypo = ConstantTable2.ConstantHashValue(12)
            Case Else
                P2.AltHypo = nn.AltHypo
        End Select

        Solve(Row, Col, J, Pwr, Alph, P2, vba1)

        ' WhichTest was captured from the record before Solve ran, and the fields copied
        ' afterwards are whatever Solve and ComputePwrTrial left in P2.
        ComputePwrTrial(P2, WhichTest)
        nn.K1 = P2.K1
        nn.KK2 = P2.KK2
        nn.K2 = P2.K2
        nn.N1 = P2.N1
        nn.N2 = P2.N2
        nn.PowerTrial = P2.PowerTrial
        nn.BetaTrial = P2.BetaTrial

    End Sub

    Private Sub ComputePwrTrial(ByRef P2 As PowerTypes.P2Type, _
     ByRef WhichTest As Integer)
        Dim H As Double
        Dim F As Double
        Dim SE1 As Double
        Dim SE0 As Double
        Dim Diff As Double
        Dim Beta As Double
        Dim Power As Double
        Dim Pooled As Double
        Dim A As Double
        Dim M2 As Double
        Dim Z As Double
        Dim Tail As Double
        Dim Side As Integer
        Dim M1 As Double = P2.M1

        M2 = P2.M2
        ' An upper alternative uses Alpha, a lower one uses entry 0 minus Alpha, and any other
        ' alternative divides Alpha by entry 8. Z is made absolute, so the formulas below supply
        ' the sign.
        Select Case P2.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                A = P2.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                A = ConstantTable2.ConstantKeyValue(0) - P2.Alpha
            Case Else
                A = P2.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        Z = ApproximationMath.StandardNormalQuantile(A)
        Z = Math.Abs(Z)

        ' WhichTest 0 uses a pooled rate for SE0: M1 = 100, M2 = 50, P1 = 0.4 and P2 = 0.3 give
        ' (15 + 40) / 150 ≈ 0.367. WhichTest 1 uses the unpooled error for both, and other tests
        ' solve boundary rates H and F for SE0.
        Select Case WhichTest
            Case 0
                Pooled = (M2 * P2.P2 + M1 * P2.P1H1.Value) / (M1 + M2)
                SE0 = TrialPowerCalculator.ComputeStandardError(Pooled, Pooled, M1, M2, ConstantTable2.ConstantKeyValue(49))
                SE1 = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, M1, M2, ConstantTable2.ConstantKeyValue(49))
                Diff = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
            Case ConstantTable2.ConstantHashValue(1)
                SE0 = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, M1, M2, ConstantTable2.ConstantKeyValue(49))
                SE1 = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, M1, M2, ConstantTable2.ConstantKeyValue(49))
                Diff = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
            Case Else
                Select Case P2.ParmType
                    Case 0 To ConstantTable2.ConstantHashValue(1)
                        Side = ConstantTable2.ConstantHashValue(0)
                        TrialPowerCalculator.SolveBoundaryRoots(Side, M1, M2, P2.P1H1.Value, P2.P2, P2.P1H0.Difference, H, F)
                        SE0 = TrialPowerCalculator.ComputeStandardError(H, F, M1, M2, ConstantTable2.ConstantKeyValue(49))
                        SE1 = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, M1, M2, ConstantTable2.ConstantKeyValue(49))
                        Diff = P2.P1H1.Value - P2.P2 - P2.P1H0.Difference
                    ' The ratio form tests P1 against P2 × ratio, so P1 = 0.45, P2 = 0.3 and ratio
                    ' 1.5 give Diff = 0.
                    Case ConstantTable2.ConstantHashValue(2)
                        Side = ConstantTable2.ConstantHashValue(1)
                        TrialPowerCalculator.SolveBoundaryRoots(Side, M1, M2, P2.P1H1.Value, P2.P2, P2.P1H0.Ratio, H, F)
                        SE0 = TrialPowerCalculator.ComputeStandardError(H, F, M1, M2, P2.P1H0.Ratio)
                        SE1 = TrialPowerCalculator.ComputeStandardError(P2.P1H1.Value, P2.P2, M1, M2, P2.P1H0.Ratio)
                        Diff = P2.P1H1.Value - P2.P2 * P2.P1H0.Ratio
                End Select
        End Select

        ' For an upper alternative with Diff 0.1, Z·SE0 0.05 and SE1 0.05, Power = Φ(1) ≈ 0.841.
        ' The two-sided case takes entry 0 plus the upper tail and subtracts the lower CDF.
        Select Case P2.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Power = ApproximationMath.StandardNormalCdf((Diff - Z * SE0) / SE1)
                Beta = ConstantTable2.ConstantKeyValue(0) - Power
            Case ConstantTable2.ConstantHashValue(2)
                Beta = ApproximationMath.StandardNormalCdf((Diff + Z * SE0) / SE1)
                Power = ConstantTable2.ConstantKeyValue(0) - Beta
            Case Else
                Tail = ApproximationMath.StandardNormalCdf((Diff - Z * SE0) / SE1) + ConstantTable2.ConstantKeyValue(0)
                Power = Tail - ApproximationMath.StandardNormalCdf((Diff + Z * SE0) / SE1)
                Beta = ConstantTable2.ConstantKeyValue(0) - Power
        End Select
        ' Both results are left in P2, where ComputeTrial reads them back into the record.
        P2.PowerTrial = Power
        P2.BetaTrial = Beta

    End Sub

    ''' <summary>
    ''' Several codes match EVENT_VBADetail, but 11 is M2 and 15 is Ro here, where the other enum
    ''' uses ProgMsgExtra and R1.
    ''' </summary>
    Private Enum EVENT_TABLE
        vbaInit = 0
        vbaPower = 1
        vbaGraph = 3
        vbaCalcXValue = 5
        N1 = 7
        ErrorVBAMsg = 8
        ProgMsg = 9
        M1 = 10
        M2 = 11
        CC_Code = 16
        Finish = 17
        D0 = 18
        Ro = 15
        P0 = 12
        K1 = 13
        Row = 21
        ErrorMsg = 22
        GetIRRValue = 23
        Lab_2 = 24
    End Enum
End Module
