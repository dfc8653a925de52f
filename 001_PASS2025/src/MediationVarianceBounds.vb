''' <summary>
''' Computes a normal-approximation probability for the product of two path coefficients, ThetaX and
''' BetaM. Type34_Sum loads column Temp of Units into the shared MediationType record.
''' Type34_ZTestForAB reads those fields, plus MType, XType and AltHypo, to compute and store AB and
''' its standard error SigmaAB before deriving TypeI and TypeII.
''' </summary>
Module MediationVarianceBounds

    '**************************************************
    Private Sub Type34_ZTestForAB(ByRef TypeI As Double, ByRef TypeII As Double, ByRef MedType As PowerTypes.MediationType)

        Dim SigmaHatM As Double = 0.0
        Dim SigmaHatE As Double = 0.0
        Dim A2 As Double = 0.0
        Dim Tails As Double = 0.0

        Dim Ok As Integer = 0

        ' ThetaX and BetaM must be nonzero, and SigmaM, SigmaX and SigmaE must be positive.
        If MedType.ThetaX <> 0 Then
            If MedType.BetaM <> 0 Then
                If MedType.SigmaM > 0 Then
                    If MedType.SigmaX > 0 Then
                        If MedType.SigmaE > 0 Then
                            Ok = 1
                        End If
                    End If
                End If
            End If
        End If


        ' AB and SigmaAB are preset before the checks, so a failed check leaves both at the
        ' constant-table key 9 value. A failed A2 guard sets AB but leaves SigmaAB at that value.
        MedType.AB = ConstantTable2.ConstantKeyValue(9)
        MedType.SigmaAB = ConstantTable2.ConstantKeyValue(9)
        If Ok = 1 Then
            '
            Dim A As Double
            A = Math.Abs(MedType.ThetaX)
            Dim B As Double
            B = Math.Abs(MedType.BetaM)
            MedType.AB = A * B
            '
            Dim VM As Double
            ' MType and XType choose between a squared standard deviation (type 0) and the p(1 −
            ' p) form of a proportion.
            If MedType.MType = 0 Then
                VM = MedType.SigmaM * MedType.SigmaM
            Else
                VM = MedType.SigmaM * (1.0 - MedType.SigmaM)
            End If
            '
            Dim VX As Double
            If MedType.XType = 0 Then
                VX = MedType.SigmaX * MedType.SigmaX
            Else
                VX = MedType.SigmaX * (1.0 - MedType.SigmaX)
            End If
            Dim BetaTX As Double
            BetaTX = A * MedType.SigmaX / MedType.SigmaM

            ' Example: A 0.3, SigmaX 1 and SigmaM 1 give BetaTX 0.3, so with VM 1, A2 = 1 − 0.09 =
            ' 0.91. A BetaTX of magnitude 1 or more makes A2 non-positive and triggers the
            ' fallback.
            A2 = VM * (1.0 - BetaTX * BetaTX)

            If Not (A2 > 0.0) Then
                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If

            ' Continuing the example with N 100, VX 1 and SigmaE 1: SigmaHatM = 0.0091 and
            ' SigmaHatE ≈ 0.011.
            SigmaHatM = A2 / (MedType.N * VX)

            SigmaHatE = MedType.SigmaE * MedType.SigmaE / (MedType.N * A2)

            ' With B 0.5, SigmaAB = sqrt(0.09 × 0.011 + 0.25 × 0.0091) ≈ 0.0571, so Zab = 0.15 /
            ' 0.0571 ≈ 2.63.
            MedType.SigmaAB = Math.Sqrt(Math.Abs(A * A * SigmaHatE + B * B * SigmaHatM))

            If MedType.AltHypo = 1 Then
                Tails = 2.0
            Else
                Tails = 1.0
            End If

            Dim Zab As Double = A * B / MedType.SigmaAB
            Dim AlphaTerm As Double = 1.0 - MedType.Alpha / Tails
            Dim Shift As Double = Zab - ApproximationMath.StandardNormalQuantile(AlphaTerm)

            TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)
            TypeII = 1.0 - TypeI
            Exit Sub

        End If

        TypeI = 1.0
        TypeII = ConstantTable2.ConstantKeyValue(9)

    End Sub
    '**************************************************
    Private Sub Type34_Sum(ByRef State As Integer, ByRef NState As Integer, ByRef Temp As Integer, ByRef TypeI As Double, ByRef TypeII As Double, ByRef Units(,) As Double, ByRef MedType As PowerTypes.MediationType)

        ' ThetaX comes from the enum's row 4, while BetaM, SigmaM, SigmaX and SigmaE come from
        ' rows 6, 7, 5 and 8. Beta is 1 − Power.
        State = 0

        NState = 0

        MedType.Power = Units(MediationVarianceParam.Power, Temp)

        MedType.Beta = 1.0 - MedType.Power

        MedType.N = Units(MediationVarianceParam.N, Temp)

        MedType.Alpha = Units(MediationVarianceParam.Alpha, Temp)

        MedType.ThetaX = Units(MediationVarianceParam.ThetaX, Temp)

        MedType.BetaM = Units(6, Temp)

        MedType.SigmaM = Units(7, Temp)

        MedType.SigmaX = Units(5, Temp)

        MedType.SigmaE = Units(8, Temp)

        TypeI = ConstantTable2.ConstantKeyValue(9)

        TypeII = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Enum MediationVarianceParam
        Test = 0
        Alpha = 1
        Power = 2
        N = 3
        ThetaX = 4
        SigmaM = 5
        SigmaX = 6
        SigmaE = 7
        BetaM = 8
    End Enum

End Module
