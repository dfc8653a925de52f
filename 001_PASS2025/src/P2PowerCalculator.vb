''' <summary>
''' PassN loads column LM of the parameter matrix P2C into the P2 record. It works out the treatment
''' proportion, difference and ratio from whichever of them ParmType says was entered, and writes
''' the derived values back into that column. P2Calc reads those P2 fields and computes an
''' intraclass correlation, a critical z value and an approximate normal power. It uses either a
''' difference form (TestType 0) or a relative-reduction form (TestType 1). Power and beta are
''' stored in P2 and copied into P2T.T(0). DetailField names several of the P2C row numbers that
''' PassN reads and writes.
''' </summary>
Module P2PowerCalculator
    ''' <summary>
    ''' Power is the normal probability mass outside a rejection region, with null and alternative
    ''' standard deviations built from Pc, Pt, SD, K and M.
    ''' </summary>
    Private Sub P2Calc(ByRef P2 As PowerTypes.P2Type, ByRef P2T As PowerTypes.PassP2Type, ByRef PanelP2 As PASS_2025.PanelFrm)
        Dim ET, EC, Temp1, Term1, Term2, Term3, Temp2, Temp3, Quad, R1, Scale, Mean As Double
        Dim Temp4, Temp5, Temp6, Temp7 As Double
        Dim ZLower, ZUpper, BetaRoot, Alpha2, Power1, Power2 As Double

        ET = P2.M
        EC = P2.Pc
        Select Case P2.TestType
            Case 0
                ' Temp1 is the control-minus-treatment difference, so R1 = EC - Temp1 equals Pt;
                ' with Pc 0.5 and Pt 0.3, Temp1 is 0.2 and R1 is 0.3.
                Temp1 = P2.Pc - P2.Pt

                Temp3 = P2.SD * P2.SD
                R1 = EC - Temp1
                Quad = EC * (1 - EC)
                Scale = 2 * P2.K * ET
                Mean = P2.K * ET * Temp1
                ' Term3 is the spread under the alternative, using the average of the two binomial
                ' variances less SD squared. Term2 is the null spread, using only the control
                ' variance. Abs keeps the square root defined when SD squared exceeds the
                ' variance.
                Term3 = Scale * ((Quad + R1 * (1 - R1)) / 2 - Temp3)
                Term3 = Math.Sqrt(System.Math.Abs(Term3))
                Term2 = Scale * (Quad - Temp3)
                Term2 = Math.Sqrt(System.Math.Abs(Term2))
                Temp2 = Temp3
                Term1 = R1 * (1 - R1) - Temp3
                ' This reduces to SD^2 / (Pt(1-Pt)); with SD 0.1 and Pt 0.3 the ICC is 0.01/0.21,
                ' about 0.048.
                P2.ICC = Temp2 / (Temp2 + Term1)

                ' The two-sided case splits Alpha between tails, so Alpha 0.05 uses the 0.975
                ' quantile, about 1.96.
                Select Case P2.AltHypo
                    Case 0
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha / 2)
                    Case PASS_2025.Enums._AltHypo.OneSidedRight
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha)
                    Case PASS_2025.Enums._AltHypo.OneSidedLeft
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha)
                End Select

                ' The rejection bounds sit on the same scale as Mean, which is K*M times the
                ' difference.
                ZLower = Mean - P2.ZCrit * Term2
                ZUpper = Mean + P2.ZCrit * Term2
                ' A zero alternative spread would divide by zero, so power is forced to 0 and beta
                ' to 1 instead.
                If Term3 > 0 Then
                    BetaRoot = ZLower / Term3
                    Alpha2 = ZUpper / Term3
                    Power1 = ApproximationMath.StandardNormalCdf(BetaRoot)
                    Power2 = 1 - ApproximationMath.StandardNormalCdf(Alpha2)
                    Select Case P2.AltHypo
                        Case 0
                            ' Two-sided power adds both tails, and each one-sided case keeps a
                            ' single tail.
                            P2.PowerTrial = Power1 + Power2
                        Case PASS_2025.Enums._AltHypo.OneSidedRight
                            P2.PowerTrial = Power1
                        Case PASS_2025.Enums._AltHypo.OneSidedLeft
                            P2.PowerTrial = Power2
                    End Select
                    P2.BetaTrial = 1 - P2.PowerTrial
                Else
                    P2.PowerTrial = 0
                    P2.BetaTrial = 1
                End If

                ' The result is mirrored into the first entry of P2T.T for the caller.
                P2T.T(0).BetaTrial = P2.BetaTrial
                P2T.T(0).PowerTrial = P2.PowerTrial

            Case 1
                ' Temp4 is the relative reduction of Pt from Pc; Pc 0.5 and Pt 0.3 give 0.4.
                Temp4 = 1 - P2.Pt / P2.Pc

                Term2 = P2.K * ET
                Temp6 = P2.SD * P2.SD
                Term3 = Term2 * Temp4 * EC
                Temp3 = EC * (1 - EC)
                ' Term1 is the alternative spread and is made up of three weighted variance parts.
                ' Quad, computed next, is the null spread.
                Term1 = (2 - Temp4) * Term2 * (Temp3 - Temp6) + Temp4 * (1 - Temp4) * Term2 * (Temp6 + EC * EC) + Temp4 * Temp4 * Term2 * ET * Temp6
                Term1 = Math.Sqrt(System.Math.Abs(Term1))
                Quad = 2 * Term2 * (Temp3 - Temp6)
                Quad = Math.Sqrt(System.Math.Abs(Quad))
                Temp5 = Temp6 * (1 - Temp4) ^ 2
                Temp7 = (1 - Temp4) * (Temp3 - Temp6) + Temp4 * (1 - Temp4) * (Temp6 + EC * EC)
                P2.ICC = Temp5 / (Temp5 + Temp7)

                Select Case P2.AltHypo
                    Case 0
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha / 2)
                    Case PASS_2025.Enums._AltHypo.OneSidedRight
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha)
                    Case PASS_2025.Enums._AltHypo.OneSidedLeft
                        P2.ZCrit = ApproximationMath.StandardNormalQuantile(1 - P2.Alpha)
                End Select

                ' The bounds are centred on Term3, which equals K*M*Temp4*Pc.
                Dim ZLPT = (Term3 - P2.ZCrit * Quad)
                Dim ZUPT = (Term3 + P2.ZCrit * Quad)

                If Term1 > 0 Then
                    BetaRoot = ZLPT / Term1
                    Alpha2 = ZUPT / Term1
                    Power1 = ApproximationMath.StandardNormalCdf(BetaRoot)
                    Power2 = 1 - ApproximationMath.StandardNormalCdf(Alpha2)
                    Select Case P2.AltHypo
                        Case 0
                            P2.PowerTrial = Power1 + Power2
                        Case PASS_2025.Enums._AltHypo.OneSidedRight
                            P2.PowerTrial = Power1
                        Case PASS_2025.Enums._AltHypo.OneSidedLeft
                            P2.PowerTrial = Power2
                    End Select
                    P2.BetaTrial = 1 - P2.PowerTrial
                Else
                    P2.PowerTrial = 0
                    P2.BetaTrial = 1
                End If

                P2T.T(0).BetaTrial = P2.BetaTrial
                P2T.T(0).PowerTrial = P2.PowerTrial

            ' Any other TestType returns with P2 and P2T unchanged.
            Case Else
                Exit Sub
        End Select
    End Sub


    ''' <summary>
    ''' The inputs and derived values all move through ByRef parameters; L1In and L2In are zeroed on
    ''' every call.
    ''' </summary>
    Private Sub PassN(ByRef L1In As Integer, ByRef L2In As Integer, ByRef LM As Integer, ByRef I2In As Double, ByRef ISum As Double, ByRef P2 As PowerTypes.P2Type, ByRef P2C As Double(,), ByRef P2T As PowerTypes.PassP2Type)
        Dim K As Integer
        L1In = 0
        L2In = 0
        P2.AltHypo = P2T.AltHypo
        P2.ParmType = P2T.ParmType
        P2.InType = P2T.InType
        P2.TestType = P2T.TestType
        P2.Power = P2C(1, LM)
        P2.Alpha = P2C(2, LM)
        P2.K = P2C(3, LM)
        P2.M = P2C(4, LM)
        ' N is K times M, and NM is twice N.
        P2.N = P2.K * P2.M
        P2.NM = P2.N * 2
        P2.Pc = P2C(ConstantTable2.ConstantHashValue(15), LM)
        P2.SD = P2C(ConstantTable2.ConstantHashValue(8), LM)
        P2.PtDR = P2C(ConstantTable2.ConstantHashValue(6), LM)

        ' ParmType decides how PtDR is read: 0 and 2 as Pt, 1 as a difference, 3 as a ratio. With
        ' Pc 0.5 under ParmType 1 and PtDR -0.2, Pt becomes 0.3 and Ratio 0.6. Other values leave
        ' Pt, Difference and Ratio as they were.
        K = P2.ParmType
        Select Case K
            Case 0
                P2.Pt = P2.PtDR
                P2.Difference = P2.Pt - P2.Pc
                P2.Ratio = P2.Pt / P2.Pc
            Case 1
                P2.Difference = P2.PtDR
                P2.Pt = P2.Difference + P2.Pc
                P2.Ratio = P2.Pt / P2.Pc
            Case 2
                P2.Pt = P2.PtDR
                P2.Ratio = P2.Pt / P2.Pc
                P2.Difference = P2.Pt - P2.Pc
            Case 3
                P2.Ratio = P2.PtDR
                P2.Pt = P2.Ratio * P2.Pc
                P2.Difference = P2.Pt - P2.Pc
        End Select

        ' Writing back lets column LM hold all three forms plus N and NM, whichever one was
        ' entered.
        P2C(ConstantTable2.ConstantHashValue(3), LM) = P2.Pt
        P2C(ConstantTable2.ConstantHashValue(25), LM) = P2.Difference
        P2C(10, LM) = P2.Ratio
        P2C(8, LM) = P2.N
        P2C(13, LM) = P2.NM
        ' I2In and ISum both start from the same table constant.
        I2In = ConstantTable2.ConstantKeyValue(9)
        ISum = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum DetailField As Integer
        Unassigned0 = 0
        Power = 1
        Alpha = 2
        K = 3
        M = 4
        Unassigned5 = 5
        SD = 6
        Unassigned7 = 7
        N = 8
        Unassigned9 = 9
        Ratio = 10
        Unassigned11 = 11
        Unassigned12 = 12
        Unassigned13 = 13
        Unassigned14 = 14
    End Enum

    Private Enum ResultField As Integer
        Unassigned0 = 0
        Ratio = 1
    End Enum

End Module
