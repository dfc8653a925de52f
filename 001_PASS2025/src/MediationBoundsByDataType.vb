''' <summary>
''' Computes the same normal-approximation probability, choosing the formula by the data type held
''' in the record. Type33_Sum fills the shared MediationType record from column Temp of Units,
''' loading only the extra fields the record's current DataType needs. Type33_ZTestForM branches on
''' that same DataType to turn those fields into a z statistic, so DataType must be set before both
''' calls, and AltHypo before the test. Cases 0 and 2 scale SigmaM times BetaM by an information
''' term. Case 1 builds exponential weights around the proportion FM. Case 3 builds a two-by-two
''' table of joint proportions from FX, FM and CorrXM.
''' </summary>
Module MediationBoundsByDataType

    '**************************************************
    Private Sub Type33_ZTestForM(ByRef TypeI As Double, ByRef TypeII As Double, ByRef MedType As PowerTypes.MediationType)

        Dim Top As Double
        Dim Bottom As Double = 0.0
        Dim Q1 As Double = 0.0
        Dim Q2 As Double = 0.0
        Dim Var3 As Double = 0.0
        Dim Denom As Double = 0.0
        Dim Num As Double = 0.0
        Dim P11 As Double = 0.0
        Dim P10 As Double
        Dim P01 As Double = 0.0
        Dim P00 As Double = 0.0
        Dim W10 As Double = 0.0
        Dim W01 As Double = 0.0
        Dim W11 As Double = 0.0
        Dim Scale As Double
        Dim Info As Double
        Dim Tails As Double = 0.0
        Dim ZStat As Double
        Dim AlphaTerm As Double
        Dim Shift As Double

        Dim Ok As Integer = 0

        ' Every valid case ends by either computing TypeI and TypeII or applying the fallback of
        ' TypeI 1 and TypeII from constant-table key 9. Any DataType other than 0 to 3 leaves
        ' TypeI and TypeII as they were.
        Select Case MedType.DataType

            Case 0

                ' This case needs BetaM nonzero and SigmaM, CorrXM and EY all positive. Otherwise
                ' Ok stays 0 and the fallback below applies.
                If MedType.BetaM <> 0 Then

                    If MedType.SigmaM > 0 AndAlso MedType.CorrXM > 0 AndAlso MedType.EY > 0 Then
                        Ok = 1
                    End If

                End If

                If Ok = 1 Then

                    ' Example: SigmaM 1 and BetaM 0.5 give Scale 0.5. N 100, CorrXM 0.6 and EY
                    ' 0.25 give Info = 100 × 0.64 × 0.25 = 16, so ZStat = 0.5 × 4 = 2.
                    Scale = Math.Abs(MedType.SigmaM * MedType.BetaM)
                    Info = MedType.N * (1.0 - MedType.CorrXM * MedType.CorrXM) * Math.Abs(MedType.EY)
                    ZStat = Scale * Math.Sqrt(Math.Abs(Info))

                    ' The gates above already make ZStat positive unless N is zero. A zero N
                    ' therefore lands in the fallback rather than producing a probability.
                    If ZStat > 0.0 Then
                        If MedType.AltHypo = 1 Then
                            Tails = 2.0
                        Else
                            Tails = 1.0
                        End If
                        AlphaTerm = 1.0 - MedType.Alpha / Tails
                        Shift = ZStat - ApproximationMath.StandardNormalQuantile(AlphaTerm)
                        TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)
                        TypeII = 1.0 - TypeI
                        Exit Sub
                    End If

                    TypeI = 1.0
                    TypeII = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub

                End If

                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)
                Exit Sub

            ' This case needs BetaX and BetaM nonzero and SigmaX, FM, CorrXM and EY all positive.
            Case 1

                If MedType.BetaX <> 0 AndAlso MedType.BetaM <> 0 AndAlso MedType.SigmaX > 0 AndAlso MedType.FM > 0 AndAlso MedType.CorrXM > 0 AndAlso MedType.EY > 0 Then
                    Ok = 1
                End If


                If Ok = 1 Then

                    ' Top is always negative and Bottom positive. With FM 0.5 both square-root
                    ' factors are 1, so CorrXM 0.5 and SigmaX 1 give Top −0.5 and Bottom 0.5.
                    Top = -MedType.CorrXM * MedType.SigmaX * Math.Sqrt(Math.Abs(MedType.FM / (1.0 - MedType.FM)))

                    Bottom = MedType.CorrXM * MedType.SigmaX * Math.Sqrt(Math.Abs((1.0 - MedType.FM) / MedType.FM))

                    ' Q1 weights the FM share by exp(BetaX·Bottom + BetaM), and Q2 weights the 1 −
                    ' FM share by exp(BetaX·Top). Both feed Denom and Num below.
                    Q1 = MedType.FM * Math.Exp(MedType.BetaX * Bottom + MedType.BetaM)

                    Q2 = (1.0 - MedType.FM) * Math.Exp(MedType.BetaX * Top)

                    Var3 = MedType.SigmaX * MedType.SigmaX * (1.0 - MedType.CorrXM * MedType.CorrXM)

                    ' Denom adds the residual variance of X, scaled by (Q1 + Q2) squared, to a
                    ' spread term built from the squared gap between Bottom and Top.
                    Denom = (Q1 + Q2) * (Q1 + Q2) * Var3 + Q1 * Q2 * (Bottom - Top) * (Bottom - Top)

                    Num = MedType.BetaM * MedType.BetaM * Q1 * Q2 * Var3 * MedType.EY

                    ' The negated comparison also sends a NaN Denom to the fallback, because NaN >
                    ' 0 is false.
                    If Not (Denom > 0.0) Then
                        TypeI = 1.0
                        TypeII = ConstantTable2.ConstantKeyValue(9)
                        Exit Sub
                    End If

                    If MedType.AltHypo = 1 Then
                        Tails = 2.0
                    Else
                        Tails = 1.0
                    End If

                    ' N multiplies the ratio before the square root, so quadrupling N doubles
                    ' ZStat.
                    ZStat = Math.Sqrt(Math.Abs(MedType.N * Num / Denom))
                    AlphaTerm = 1.0 - MedType.Alpha / Tails
                    Shift = ZStat - ApproximationMath.StandardNormalQuantile(AlphaTerm)
                    TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)
                    TypeII = 1.0 - TypeI
                    Exit Sub

                End If

                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)
                Exit Sub

            ' The gate and formula match case 0 exactly. Type33_Sum also loads the same SigmaM row
            ' for both.
            Case 2

                If MedType.BetaM <> 0 AndAlso MedType.SigmaM > 0 AndAlso MedType.CorrXM > 0 AndAlso MedType.EY > 0 Then
                    Ok = 1
                End If

                If Ok = 1 Then

                    Scale = Math.Abs(MedType.SigmaM * MedType.BetaM)
                    Info = MedType.N * (1.0 - MedType.CorrXM * MedType.CorrXM) * Math.Abs(MedType.EY)
                    ZStat = Scale * Math.Sqrt(Math.Abs(Info))

                    If ZStat > 0.0 Then
                        If MedType.AltHypo = 1 Then
                            Tails = 2.0
                        Else
                            Tails = 1.0
                        End If
                        AlphaTerm = 1.0 - MedType.Alpha / Tails
                        Shift = ZStat - ApproximationMath.StandardNormalQuantile(AlphaTerm)
                        TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)
                        TypeII = 1.0 - TypeI
                        Exit Sub
                    End If

                    TypeI = 1.0
                    TypeII = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub

                End If

                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)
                Exit Sub

            ' P11 is computed only when BetaX and BetaM are nonzero and FX, FM, CorrXM and EY are
            ' positive.
            Case 3

                If MedType.BetaX <> 0 AndAlso MedType.BetaM <> 0 AndAlso MedType.FX > 0 AndAlso MedType.FM > 0 AndAlso MedType.CorrXM > 0 AndAlso MedType.EY > 0 Then

                    ' Example: FX 0.5, FM 0.4 and CorrXM 0.2 give sqrt(0.5 × 0.5 × 0.4 × 0.6) ≈
                    ' 0.245. P11 is then 0.2 + 0.049 ≈ 0.249.
                    P11 = MedType.FX * MedType.FM + MedType.CorrXM * Math.Sqrt(Math.Abs(MedType.FX * (1.0 - MedType.FX) * MedType.FM * (1.0 - MedType.FM)))

                    ' P11 must fall below the smaller marginal so that P10 and P01 below stay
                    ' positive. With the example, 0.249 < 0.4 passes.
                    If P11 > 0.0 AndAlso P11 < Math.Min(MedType.FX, MedType.FM) Then
                        Ok = 1
                    End If

                End If

                If Ok = 1 Then

                    ' The four cells of the table sum to 1. From the example, P10 ≈ 0.251, P01 ≈
                    ' 0.151 and P00 ≈ 0.349.
                    P10 = MedType.FX - P11

                    P01 = MedType.FM - P11

                    P00 = 1.0 - P11 - P10 - P01

                    ' Each cell other than P00 is weighted by exp of the coefficients that apply
                    ' to it. P00 keeps weight 1 because neither applies.
                    W10 = P10 * Math.Exp(MedType.BetaX)

                    W01 = P01 * Math.Exp(MedType.BetaM)

                    W11 = P11 * Math.Exp(MedType.BetaX + MedType.BetaM)

                    ' Num sums the products of every three of the four weighted cells, then scales
                    ' by BetaM squared and EY.
                    Num = MedType.BetaM * MedType.BetaM * (P00 * W10 * W01 + P00 * W10 * W11 + P00 * W01 * W11 + W10 * W01 * W11) * MedType.EY

                    Denom = (P00 + W10 + W01 + W11) * (P00 + W01) * (W10 + W11)

                    If Not (Denom > 0.0) Then
                        TypeI = 1.0
                        TypeII = ConstantTable2.ConstantKeyValue(9)
                        Exit Sub
                    End If

                    If MedType.AltHypo = 1 Then
                        Tails = 2.0
                    Else
                        Tails = 1.0
                    End If

                    ZStat = Math.Sqrt(Math.Abs(MedType.N * Num / Denom))
                    AlphaTerm = 1.0 - MedType.Alpha / Tails
                    Shift = ZStat - ApproximationMath.StandardNormalQuantile(AlphaTerm)
                    TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)
                    TypeII = 1.0 - TypeI
                    Exit Sub

                End If

                ' Unlike the other cases, this fallback reaches End Select instead of Exit Sub,
                ' which ends the routine just the same.
                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)

            Case Else

                Exit Sub

        End Select

    End Sub
    '**************************************************
    Private Sub Type33_Sum(ByRef State As Integer, ByRef NState As Integer, ByRef Temp As Integer, ByRef TypeI As Double, ByRef TypeII As Double, ByRef Units(,) As Double, ByRef MedType As PowerTypes.MediationType)

        ' DataType is copied from the record, not from Units, so the record must already hold it.
        Dim DataType As Integer = 0

        State = 0

        NState = 0

        MedType.Power = Units(MediationBoundsByTypeParam.Power, Temp)

        MedType.Beta = 1.0 - MedType.Power

        MedType.N = Units(MediationBoundsByTypeParam.N, Temp)

        MedType.Alpha = Units(MediationBoundsByTypeParam.Alpha, Temp)

        ' BetaM, CorrXM and EY always come from Units rows 4, 6 and 10, whatever the data type.
        MedType.BetaM = Units(4, Temp)

        MedType.CorrXM = Units(6, Temp)

        MedType.EY = Units(10, Temp)

        DataType = MedType.DataType

        ' Only the fields the matching case of Type33_ZTestForM reads are loaded. For example,
        ' DataType 3 loads BetaX, FX and FM but leaves SigmaM untouched.
        Select Case DataType
            Case 0
                MedType.SigmaM = Units(7, Temp)
            Case 1
                MedType.BetaX = Units(3, Temp)
                MedType.FM = Units(9, Temp)
                MedType.SigmaX = Units(5, Temp)
            Case 2
                MedType.SigmaM = Units(7, Temp)
            Case 3
                MedType.BetaX = Units(3, Temp)
                MedType.FX = Units(8, Temp)
                MedType.FM = Units(9, Temp)
        End Select

        ' Both results start at the constant-table key 9 value until the test routine overwrites
        ' them.
        TypeI = ConstantTable2.ConstantKeyValue(9)

        TypeII = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Enum MediationBoundsByTypeParam
        Test = 0
        Power = 1
        N = 2
        BetaM = 3
        CorrXM = 4
        Beta = 5
        DataType = 6
        EY = 7
        FX = 8
        FM = 9
        SigmaX = 10
        Alpha = 11
    End Enum

End Module
