' Turns a standardized mean difference, two correlations and allocation counts into a
' normal-approximation power and a total size N. LoadTrialParameters copies column Calc of
' PowerArray into the record Q, derives Beta and KK2, and writes both back to that column.
' ComputePowerTrial then reads those Q fields and sets KK2, PowerTrial, BetaTrial and N, so the
' loader's fields must be filled before it runs.
Option Explicit On
Imports System.Math

Module MeanLevel2Trials
    Private Sub ComputePowerTrial(ByRef Q As PowerTypes.Mix3MeanLevel2Type, ByRef PF As PASS_2025.PanelFrm)
        Dim DeltaStar As Double, Ratio As Double
        Dim M1 As Double
        Dim Q1 As Double

        'Updates PowerTrial
        M1 = Q.K1
        ' A K2 below ConstantKeyValue(5) is read as a multiple of K1: if K2 = -2 is below it and
        ' K1 = 10, KK2 becomes Abs(-2 * 10) = 20.
        DeltaStar = Q.K2
        If DeltaStar < ConstantTable2.ConstantKeyValue(5) Then
            ' TwoSampleCompute
            DeltaStar = Abs(Q.K2 * Q.K1)
        End If
        Q.KK2 = DeltaStar
        ' Returning here avoids dividing by DeltaStar at Ratio; BetaTrial and N keep whatever
        ' values they held before.
        If DeltaStar = ConstantTable2.ConstantKeyValue(5) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' K1 = 10 and KK2 = 20 give Ratio = 0.5, so ConstantKeyValue(0) / Ratio in VarZ is twice
        ' ConstantKeyValue(0).
        Ratio = M1 / DeltaStar
        Dim A As Double
        Dim Sigmastar As Double
        Dim DeltaS As Double
        Dim VarZ As Double
        Dim Vary As Double
        Dim QQ As Double
        A = ConstantTable2.ConstantKeyValue(0) - Q.Alpha / ConstantTable2.ConstantKeyValue(8)
        Q1 = ApproximationMath.StandardNormalQuantile(A)
        Sigmastar = ConstantTable2.ConstantKeyValue(0) + (Q.M - ConstantTable2.ConstantKeyValue(0)) * Q.Rho1 - Q.M * Q.Rho2
        DeltaS = Abs(Q.Delta / Q.Sigma)
        ' Vary grows linearly with C, so quadrupling C doubles the first term of QQ through the
        ' square root.
        Vary = Q.C * DeltaStar * Q.M
        VarZ = Sigmastar * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / Ratio)
        ' Any comparison with NaN is False, so a NaN VarZ also takes this fallback instead of
        ' reaching Sqrt(Vary / VarZ).
        If Not (VarZ > ConstantTable2.ConstantKeyValue(5)) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        Else
            QQ = DeltaS * Sqrt(Abs(Vary / VarZ)) - Q1
            Q.PowerTrial = ApproximationMath.StandardNormalCdf(QQ)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Q.PowerTrial
        End If
        ' N is set on both branches: K1 = 10, KK2 = 20, C = 1.5 and M = 2.5 give Ceiling(112.5) =
        ' 113.
        Q.N = Ceiling((Q.K1 + Q.KK2) * Q.C * Q.M)
    End Sub

    Private Sub LoadTrialParameters(ByRef Set1 As Integer, ByRef Test As Integer, ByRef Calc As Integer,
                     ByRef Power As Double, ByRef Beta As Double, ByRef Q As PowerTypes.Mix3MeanLevel2Type,
                     ByRef PowerArray(,) As Double, ByRef Q2 As PowerTypes.MixM2Type)
        Dim DeltaStar As Double
        Set1 = ConstantTable2.ConstantHashValue(0)
        Test = ConstantTable2.ConstantHashValue(0)
        Q.Alpha = PowerArray(ConstantTable2.ConstantHashValue(12), Calc)
        Q.Power = PowerArray(ConstantTable2.ConstantHashValue(7), Calc)
        ' A Power equal to ConstantKeyValue(9) is passed on unchanged as Beta; any other Power is
        ' replaced by its complement.
        If Q.Power = ConstantTable2.ConstantKeyValue(9) Then
            Q.Beta = ConstantTable2.ConstantKeyValue(9)
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = ConstantTable2.ConstantKeyValue(9)
        Else
            Q.Beta = ConstantTable2.ConstantKeyValue(0) - Q.Power
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = Q.Beta
        End If
        Q.Delta = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
        Q.Sigma = PowerArray(ConstantTable2.ConstantHashValue(2), Calc)
        Q.Rho1 = PowerArray(ConstantTable2.ConstantHashValue(25), Calc)
        Q.Rho2 = PowerArray(ConstantTable2.ConstantHashValue(4), Calc)
        Q.C = PowerArray(ConstantTable2.ConstantHashValue(15), Calc)
        Q.K1 = PowerArray(ConstantTable2.ConstantHashValue(8), Calc)
        Q.K2 = PowerArray(ConstantTable2.ConstantHashValue(6), Calc)
        Q.M = PowerArray(ConstantTable2.ConstantHashValue(24), Calc)
        ' Whatever Q.KK2 holds after ComputeSumAndProduct is stored in row ConstantHashValue(48)
        ' of the same column.
        SurvivalPowerCalc.ComputeSumAndProduct(Q.K1, Q.K2, Q.KK2, DeltaStar)
        PowerArray(ConstantTable2.ConstantHashValue(48), Calc) = Q.KK2
        Q2.Active = ConstantTable2.ConstantHashValue(1)
        Q2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        Q2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        ' The Power and Beta outputs get ConstantKeyValue(9), the same value tested in the Power
        ' check above.
        Power = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum MeanLevel2Index
        Kappa = 0
        Delta = 1
        Sigma = 2
        Alpha = 3
        Power = 4
        C = 5
        K1 = 6
        K2 = 7
        M = 8
        Beta = 9
        Rho1 = 10
        N = 11
        Rho2 = 12
        KK2 = 13
        PowerTrial = 14
    End Enum
End Module
