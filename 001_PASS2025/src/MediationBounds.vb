''' <summary>
''' Computes a normal-approximation probability for a mediator coefficient. Type31_Sum copies column
''' Temp of the Units table into the shared MediationType record and presets both results.
''' Type31_ZTestForM then reads N, Alpha, BetaM, SigmaM, CorrXM and Prev from that record, so the
''' loader has to run first. It also reads MType and AltHypo, which the loader does not set.
''' </summary>
Module MediationBounds

    Private Sub Type31_ZTestForM(ByRef TypeI As Double, ByRef TypeII As Double, ByRef MedType As PowerTypes.MediationType)

        Dim Num As Double : Dim Den As Double : Dim Tails As Double

        Dim Ok As Integer = 0

        ' Ok becomes 1 only if BetaM is nonzero, SigmaM and CorrXM are positive, and Prev lies
        ' strictly between 0 and 1. Any failed check skips to the fallback at the end.
        If MedType.BetaM <> 0 Then

            If MedType.SigmaM > 0 Then

                If MedType.CorrXM > 0 Then

                    If MedType.Prev > 0 And MedType.Prev < 1.0 Then

                        Ok = 1

                    End If

                End If

            End If

        End If


        If Ok = 1 Then

            Dim RelVar As Double

            ' MType 0 squares SigmaM. Any other value treats SigmaM as a proportion, so SigmaM 0.3
            ' gives 0.3 × 0.7 = 0.21.
            If MedType.MType = 0 Then

                RelVar = MedType.SigmaM * MedType.SigmaM

            Else

                RelVar = MedType.SigmaM * (1.0 - MedType.SigmaM)

            End If

            Dim CorTerm As Double

            CorTerm = 1.0 - MedType.CorrXM * MedType.CorrXM

            ' Example: N 100, BetaM 0.5, RelVar 1, CorrXM 0.6 (CorTerm 0.64) and Prev 0.5 give Num
            ' = 100 × 0.25 × 0.64 × 0.25 = 4, so ZStat is 2.
            Num = MedType.N * MedType.BetaM * MedType.BetaM * RelVar * CorTerm * MedType.Prev * (1.0 - MedType.Prev)

            Den = 1.0

            If Not (Den > 0.0) Then
                TypeI = 1.0
                TypeII = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If

            ' AltHypo 1 splits Alpha over two tails, so Alpha 0.05 gives AlphaTerm 0.975. Any
            ' other AltHypo value gives 0.95.
            If MedType.AltHypo = 1 Then
                Tails = 2.0
            Else
                Tails = 1.0
            End If

            Dim ZStat As Double = Math.Sqrt(Math.Abs(Num / Den))
            Dim AlphaTerm As Double = 1.0 - MedType.Alpha / Tails
            Dim Shift As Double = ZStat - ApproximationMath.StandardNormalQuantile(AlphaTerm)

            TypeI = 1.0 - ApproximationMath.StandardNormalCdf(Shift)

            TypeII = 1.0 - TypeI

            Exit Sub

        End If


        ' Reached only when a check failed. TypeI becomes 1 and TypeII takes the value of
        ' constant-table key 9.
        TypeI = 1.0
        TypeII = ConstantTable2.ConstantKeyValue(9)

    End Sub

    '*******************************************************************

    Private Sub Type31_Sum(ByRef State As Integer, ByRef NState As Integer, ByRef Temp As Integer, _
               ByRef TypeI As Double, ByRef TypeII As Double, ByRef Units(,) As Double, ByRef MedType As PowerTypes.MediationType)

        ' Each field comes from column Temp of Units, with the enum member as the row index. Beta
        ' is derived as 1 − Power, so Power 0.8 gives Beta 0.2.
        State = 0

        NState = 0

        MedType.Power = Units(MediationBoundsParam.Power, Temp)

        MedType.Beta = 1.0 - MedType.Power

        MedType.N = Units(MediationBoundsParam.N, Temp)

        MedType.Alpha = Units(MediationBoundsParam.Alpha, Temp)

        MedType.BetaM = Units(MediationBoundsParam.Beta, Temp)

        MedType.SigmaM = Units(MediationBoundsParam.SigmaM, Temp)

        MedType.CorrXM = Units(MediationBoundsParam.CorrXM, Temp)

        MedType.Prev = Units(MediationBoundsParam.Prev, Temp)

        TypeI = ConstantTable2.ConstantKeyValue(9)

        TypeII = ConstantTable2.ConstantKeyValue(9)

    End Sub

    '*******************************************************************

    Private Enum MediationBoundsParam
        Test = 0
        Alpha = 1
        Power = 2
        N = 3
        Beta = 4
        SigmaM = 5
        CorrXM = 6
        Prev = 7
    End Enum

End Module
