Imports System.Math

Module MediationPowerCalc

    Private Enum MediationField
        Test = 0
        Power = 1
        N = 2
        ThetaX = 3
        BetaM = 4
        SigmaX = 5
        SigmaM = 6
        SigmaE = 7
        R2M1 = 8
        DE = 9
        R2M2 = 10
        Alpha = 11
    End Enum

    ''' <summary>
    ''' Overall power is the product of the two path powers from AnalysisA7 and AnalysisB7; for
    ''' example, 0.8 and 0.9 give 0.72 and Beta 0.28. If either path returns a negative value the
    ''' product is skipped, so Power keeps the ConstantKeyValue(9) value and Beta stays 1.
    ''' </summary>
    Private Sub DesignAndAnalysis7(ByRef Beta As Double, ByRef Power As Double, ByRef PowerA As Double, ByRef PowerB As Double, ByRef MT As PowerTypes.MediationType)
        Power = ConstantTable2.ConstantKeyValue(9)
        Beta = 1
        AnalysisA7(PowerA, MT)
        AnalysisB7(PowerB, MT)
        If PowerA >= 0 And PowerB >= 0 Then
            Power = PowerA * PowerB
            Beta = 1 - Power
        End If
    End Sub

    ''' <summary>
    ''' Power for the ThetaX path: Delta^2 = N*ThetaX^2*SigmaX^2*(1-R2M1) /
    ''' ((1-CorrXM^2)*SigmaM^2*DE), and Power is the normal CDF of Delta minus the quantile at 1 -
    ''' Alpha/Sides. Example: N 100, ThetaX 0.3, SigmaX 1, SigmaM 1, R2M1 0 and DE 1 make CorrXM 0.3
    ''' and Delta^2 = 9/0.91, so Delta is about 3.14; two-sided Alpha 0.05 gives about 1.18 and
    ''' Power about 0.88.
    ''' </summary>
    Private Sub AnalysisA7(ByRef Power As Double, ByRef MT As PowerTypes.MediationType)
        Dim VarM, ThetaSq, Numer, Denom, Sides As Double
        Dim Valid As Integer = 0
        ' Requires CorrXM nonzero with magnitude below 1, ThetaX nonzero and not equal to
        ' ConstantKeyValue(9), R2M1 in [0,1), and SigmaX, SigmaM and DE positive. Otherwise Power
        ' is ConstantKeyValue(9).
        If Abs(MT.CorrXM) < 1 And MT.CorrXM <> 0 Then
            If MT.ThetaX <> 0 And MT.ThetaX <> ConstantTable2.ConstantKeyValue(9) Then
                If (MT.R2M1 >= 0 And MT.R2M1 < 1) AndAlso MT.SigmaX > 0 AndAlso MT.SigmaM > 0 AndAlso MT.DE > 0 AndAlso MT.R2M1 >= 0 AndAlso MT.DE > 0 Then
                    Valid = 1
                End If
            End If
        End If
        If Valid = 1 Then
            Dim VarX As Double = MT.SigmaX * MT.SigmaX
            ' Unlike AnalysisB7, this path always squares SigmaM and ignores MType.
            VarM = MT.SigmaM * MT.SigmaM
            ThetaSq = MT.ThetaX * MT.ThetaX
            Dim OneMinusR2 As Double = 1 - MT.CorrXM * MT.CorrXM
            Numer = MT.N * ThetaSq * VarX * (1 - MT.R2M1)
            Denom = OneMinusR2 * VarM * MT.DE
            If Denom > 0 Then
                If MT.AltHypo = 1 Then
                    Sides = 2
                Else
                    Sides = 1
                End If
                Dim Delta As Double = Sqrt(Abs(Numer / Denom))
                Dim Prob As Double = 1 - MT.Alpha / Sides
                Dim Z As Double = Delta - ApproximationMath.StandardNormalQuantile(Prob)
                Power = ApproximationMath.StandardNormalCdf(Z)
                Exit Sub
            End If
            Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Power for the BetaM path: Delta^2 = N*BetaM^2*VarM*(1-CorrXM^2)*(1-R2M2) / (SigmaE^2*DE).
    ''' VarM is chosen by MType as in the other mediation analyses, and the one- or two-sided
    ''' quantile works the same way.
    ''' </summary>
    Private Sub AnalysisB7(ByRef Power As Double, ByRef MT As PowerTypes.MediationType)
        Dim Numer, Denom, Sides As Double
        Dim Valid As Integer = 0
        If (Abs(MT.CorrXM) < 1 And MT.CorrXM <> 0) AndAlso MT.BetaM <> 0 Then
            If MT.SigmaM > 0 Then
                If (MT.R2M2 >= 0 And MT.R2M2 < 1) AndAlso MT.SigmaE > 0 AndAlso MT.DE > 0 Then
                    Valid = 1
                End If
            End If
        End If
        If Valid = 1 Then
            Dim VarM As Double
            If MT.MType = 0 Then
                VarM = MT.SigmaM * MT.SigmaM
            Else
                VarM = MT.SigmaM * (1 - MT.SigmaM)
            End If
            Dim OneMinusR2 As Double = 1 - MT.CorrXM * MT.CorrXM
            Numer = MT.N * MT.BetaM * MT.BetaM * VarM * OneMinusR2 * (1 - MT.R2M2)
            Denom = MT.SigmaE * MT.SigmaE * MT.DE
            If Denom > 0 Then
                If MT.AltHypo = 1 Then
                    Sides = 2
                Else
                    Sides = 1
                End If
                Dim Delta As Double = Sqrt(Abs(Numer / Denom))
                Dim Prob As Double = 1 - MT.Alpha / Sides
                Dim Z As Double = Delta - ApproximationMath.StandardNormalQuantile(Prob)
                Power = ApproximationMath.StandardNormalCdf(Z)
                Exit Sub
            End If
            Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub RowCalc7(ByRef i As Integer, ByRef j As Integer, ByRef CurrentRow As Integer, ByRef Temp As Double, ByRef pr As Double, ByRef DT As Double(,), ByRef MT As PowerTypes.MediationType)
        i = 0
        j = 0
        MT.Power = DT(MediationField.Power, CurrentRow)
        MT.Beta = 1 - MT.Power
        MT.N = DT(MediationField.N, CurrentRow)
        MT.Alpha = DT(MediationField.Alpha, CurrentRow)
        MT.ThetaX = DT(MediationField.ThetaX, CurrentRow)
        MT.BetaM = DT(MediationField.BetaM, CurrentRow)
        MT.SigmaX = DT(MediationField.SigmaX, CurrentRow)
        MT.SigmaM = DT(MediationField.SigmaM, CurrentRow)
        MT.SigmaE = DT(MediationField.SigmaE, CurrentRow)
        ' DE and R2M1 are found through ConstantHashValue(24) and (25), not through the
        ' MediationField entries.
        MT.DE = DT(ConstantTable2.ConstantHashValue(24), CurrentRow)
        MT.R2M1 = DT(ConstantTable2.ConstantHashValue(25), CurrentRow)
        MT.R2M2 = DT(MediationField.R2M2, CurrentRow)
        ' CorrXM is derived here as ThetaX*SigmaX/SigmaM instead of being read from DT. When
        ' SigmaM is 0 the Double division gives infinity or NaN, and the Abs(CorrXM) < 1 test in
        ' both path analyses rejects either.
        MT.CorrXM = MT.ThetaX * MT.SigmaX / MT.SigmaM
        Temp = ConstantTable2.ConstantKeyValue(9)
        pr = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
