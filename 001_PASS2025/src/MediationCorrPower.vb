Imports System.Math

Module MediationCorrPower

    Private Enum MediationVarianceField
        Test = 0
        Alpha = 1
        Power = 2
        N = 3
        BetaM = 4
        CorrXM = 5
        SigmaM = 6
        SigmaE = 7
    End Enum

    ''' <summary>
    ''' Normal-approximation power for the BetaM effect. Delta^2 =
    ''' N*BetaM^2*VarM*(1-CorrXM^2)/SigmaE^2, and Power is the normal CDF of Delta minus the normal
    ''' quantile at 1 - Alpha/Sides, so only the upper tail counts even when two-sided. Example: N
    ''' 100, BetaM 0.5, SigmaM 1 with MType 0, CorrXM 0.6 and SigmaE 1 give Delta 4; two-sided Alpha
    ''' 0.05 gives about 4 - 1.96 = 2.04 and Power about 0.979.
    ''' </summary>
    Private Sub Analysis10(ByRef Beta As Double, ByRef Power As Double, ByRef MT As PowerTypes.MediationType)
        Dim Numer, Denom, Sides As Double
        Dim Valid As Integer = 0
        ' Any failed check leaves Valid at 0, which returns Beta 1 and Power as
        ' ConstantKeyValue(9). A zero or negative CorrXM fails.
        If MT.BetaM <> 0 AndAlso MT.SigmaM > 0 Then
            If MT.CorrXM > 0 AndAlso MT.SigmaE > 0 Then
                Valid = 1
            End If
        End If
        If Valid = 1 Then
            Dim VarM As Double
            If MT.MType = 0 Then
                VarM = MT.SigmaM * MT.SigmaM
            Else
                ' For any MType other than 0, SigmaM is treated as a proportion p and the variance
                ' is p(1-p); for example, 0.5 gives 0.25.
                VarM = MT.SigmaM * (1 - MT.SigmaM)
            End If
            Dim OneMinusR2 As Double = 1 - MT.CorrXM * MT.CorrXM
            Numer = MT.N * MT.BetaM * MT.BetaM * VarM * OneMinusR2
            Denom = MT.SigmaE * MT.SigmaE
            If Denom > 0 Then
                If MT.AltHypo = 1 Then
                    Sides = 2
                Else
                    Sides = 1
                End If
                Dim Delta As Double = Sqrt(Abs(Numer / Denom))
                Dim Prob As Double = 1 - MT.Alpha / Sides
                Dim Z As Double = Delta - ApproximationMath.StandardNormalQuantile(Prob)
                Beta = 1 - ApproximationMath.StandardNormalCdf(Z)
                Power = 1 - Beta
                Exit Sub
            End If
            Beta = 1
            Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Beta = 1
        Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub RowCalc10(ByRef i As Integer, ByRef j As Integer, ByRef CurrentRow As Integer, ByRef Temp As Double, ByRef pr As Double, ByRef DT As Double(,), ByRef MT As PowerTypes.MediationType)
        ' Loads column CurrentRow of DT into MT, one MediationVarianceField row per field, and
        ' derives Beta from the stored Power. The Test row is not read, and i, j, Temp and pr are
        ' reset.
        i = 0
        j = 0
        MT.Power = DT(MediationVarianceField.Power, CurrentRow)
        MT.Beta = 1 - MT.Power
        MT.N = DT(MediationVarianceField.N, CurrentRow)
        MT.Alpha = DT(MediationVarianceField.Alpha, CurrentRow)
        MT.BetaM = DT(MediationVarianceField.BetaM, CurrentRow)
        MT.SigmaM = DT(MediationVarianceField.SigmaM, CurrentRow)
        MT.CorrXM = DT(MediationVarianceField.CorrXM, CurrentRow)
        MT.SigmaE = DT(MediationVarianceField.SigmaE, CurrentRow)
        Temp = ConstantTable2.ConstantKeyValue(9)
        pr = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
