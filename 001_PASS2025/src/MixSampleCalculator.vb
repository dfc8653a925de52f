' Computes statistical power and a total size for a two-level mixed design using a normal
' approximation. Mix3MeanLevel1CI copies column i of the parameter table into the record and
' resets state; Mix3MeanLevel1PROC then derives PowerTrial, BetaTrial and N from that record.
Imports System.Math

Module MixSampleCalculator

    Private Sub Mix3MeanLevel1PROC(ByRef Mix3MeanLevel1 As PowerTypes.Mix3MeanLevel1Type, ByRef F As PASS_2025.PanelFrm)
        Dim M1, MM2, K1, z, PowerTermk, Sum1, ZAlpha, Deviate, Prob As Double
        M1 = Mix3MeanLevel1.M1
        MM2 = Mix3MeanLevel1.M2
        ' A negative M2 is scaled by M1: M1=10, M2=-2 gives MM2=20.
        If MM2 < 0 Then
            MM2 = Abs(Mix3MeanLevel1.M2 * Mix3MeanLevel1.M1)
        End If
        Mix3MeanLevel1.MM2 = MM2
        ' Exits before dividing by MM2; BetaTrial and N then keep their earlier values.
        If MM2 = 0 Then Mix3MeanLevel1.PowerTrial = 0 : Exit Sub
        K1 = M1 / MM2
        Dim Rho1Term As Double = 1.0# - Mix3MeanLevel1.Rho1
        z = Abs(Mix3MeanLevel1.Delta / Mix3MeanLevel1.Sigma)
        PowerTermk = Mix3MeanLevel1.C * Mix3MeanLevel1.K * MM2
        Sum1 = Rho1Term * (1.0# + (1.0# / K1))
        If Sum1 > 0 Then
            Prob = 1.0# - Mix3MeanLevel1.Alpha / 2.0#
            ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
            ' Deviate = z*sqrt(C*K*MM2/((1-Rho1)(1+MM2/M1))) - ZAlpha. Example: Delta=1, Sigma=2,
            ' C=K=1, M1=MM2=10, Rho1=0 gives 0.5*sqrt(5)-1.96 ≈ -0.84, so power ≈ 0.20 at Alpha
            ' 0.05.
            Deviate = z * Sqrt(Abs(PowerTermk / Sum1)) - ZAlpha
            Mix3MeanLevel1.PowerTrial = ApproximationMath.StandardNormalCdf(Deviate)
            Mix3MeanLevel1.BetaTrial = 1.0# - Mix3MeanLevel1.PowerTrial
        Else
            Mix3MeanLevel1.PowerTrial = 0
            Mix3MeanLevel1.BetaTrial = 1.0#
        End If
        ' N is computed on both branches; with the example above it is ceil(20*1*1)=20.
        Mix3MeanLevel1.N = Ceiling((Mix3MeanLevel1.M1 + Mix3MeanLevel1.MM2) * Mix3MeanLevel1.K * Mix3MeanLevel1.C)
    End Sub

    Private Sub Mix3MeanLevel1CI(ByRef active As Integer, ByRef itstwo As Integer, ByRef i As Integer, ByRef NF As Double, ByRef pow As Double, ByRef Mix3MeanLevel1 As PowerTypes.Mix3MeanLevel1Type, ByRef one(,) As Double, ByRef two As PowerTypes.MixM2Type)
        Dim SumTerm As Double
        active = 0
        itstwo = 0
        Mix3MeanLevel1.Alpha = one(MixIndex.Alpha, i)
        Mix3MeanLevel1.Power = one(MixIndex.Power, i)
        ' The ConstantKeyValue(9) marker is passed through to Beta and to the table row instead of
        ' being used to compute 1-Power.
        If Mix3MeanLevel1.Power = ConstantTable2.ConstantKeyValue(9) Then
            Mix3MeanLevel1.Beta = ConstantTable2.ConstantKeyValue(9)
            one(ConstantTable2.ConstantHashValue(31), i) = ConstantTable2.ConstantKeyValue(9)
        Else
            Mix3MeanLevel1.Beta = 1.0# - Mix3MeanLevel1.Power
            one(ConstantTable2.ConstantHashValue(31), i) = Mix3MeanLevel1.Beta
        End If
        Mix3MeanLevel1.Delta = one(MixIndex.Delta, i)
        Mix3MeanLevel1.Sigma = one(MixIndex.Sigma, i)
        Mix3MeanLevel1.Rho1 = one(9, i)
        Mix3MeanLevel1.C = one(MixIndex.C, i)
        Mix3MeanLevel1.M1 = one(MixIndex.M1, i)
        Mix3MeanLevel1.M2 = one(MixIndex.M2, i)
        Mix3MeanLevel1.K = one(MixIndex.K, i)
        SurvivalPowerCalc.ComputeSumAndProduct(Mix3MeanLevel1.M1, Mix3MeanLevel1.M2, Mix3MeanLevel1.MM2, SumTerm)
        two.Active = 1
        two.ActAlpha = 0
        two.PowerTrial = 0
        ' NF and pow start at the same ConstantKeyValue(9) value as the marker tested above.
        NF = ConstantTable2.ConstantKeyValue(9)
        pow = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum MixIndex As Integer
        Start = 0
        Delta = 1
        Sigma = 2
        Alpha = 3
        Power = 4
        C = 5
        K = 6
        M1 = 7
        M2 = 8
        Beta = 9
        Rho1 = 10
        N = 11
        Sample = 12
        Target = 13
        Total = 12
        Cutoff = 13
    End Enum

End Module
