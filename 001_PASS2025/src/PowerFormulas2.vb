' LoadPassParams reads column NC of Xa into the ByRef inputs of a proportion power routine and
' clamps two of them. ComputeRatioPower turns two ratios into a power value through an
' F-distribution quantile and CDF with degrees of freedom taken from Df and Scale.
Imports System.Math

Module PowerFormulas2

    Private Sub ComputeRatioPower(ByRef RatioA#, ByRef RatioB#, ByRef Df#, ByRef Scale#, ByRef Level#, ByRef Prob#, ByRef Power#, ByRef Temp As PowerTypes.PassProp1Type)
        Dim k#, m#, n#, x#
        ' Only runs when both ratios are below ConstantKeyValue(0); otherwise Prob and Power keep
        ' their incoming values.
        If RatioA < ConstantTable2.ConstantKeyValue(0) And RatioB < ConstantTable2.ConstantKeyValue(0) Then
            ' Each ratio is transformed the same way, and r is the quotient of the first transform
            ' over the second.
            Dim r# = ConstantTable2.ConstantKeyValue(0) + Scale * RatioA / (ConstantTable2.ConstantKeyValue(0) - RatioA)
            r /= ConstantTable2.ConstantKeyValue(0) + Scale * RatioB / (ConstantTable2.ConstantKeyValue(0) - RatioB)
            n = Df - ConstantTable2.ConstantKeyValue(0)
            m = Df * (Scale - ConstantTable2.ConstantKeyValue(0))
            x = ConstantTable2.ConstantKeyValue(0) - Level
            ' The F quantile at the complement of Level is scaled by r, and power is the
            ' complement of the CDF at that scaled point.
            k = ApproximationMath.FDistributionQuantile(x, n, m)
            x = k * r
            Prob = ApproximationMath.FDistributionCdf(x, n, m)
            Power = ConstantTable2.ConstantKeyValue(0) - Prob
        End If
    End Sub

    Public Sub LoadPassParams(ByRef J%, ByRef K%, ByRef NC%, ByRef OldVal#, ByRef OneSamp#, ByRef AA#, ByRef BB#, ByRef BetaT#, ByRef Alpha#, ByRef Beta#, ByRef GroupRatio#, ByRef Xa#(,), ByRef C#, ByRef Temp As PowerTypes.PassProp1Type)
        J = ConstantTable2.ConstantHashValue(0)
        K = ConstantTable2.ConstantHashValue(0)
        AA = Xa(ConstantTable2.ConstantHashValue(1), NC)
        BB = Xa(ConstantTable2.ConstantHashValue(2), NC)
        Beta = Xa(ConstantTable2.ConstantHashValue(12), NC)
        GroupRatio = Xa(ConstantTable2.ConstantHashValue(7), NC)
        ' Beta and GroupRatio are floored at ConstantKeyValue(0).
        If Beta < ConstantTable2.ConstantKeyValue(0) Then
            Beta = ConstantTable2.ConstantKeyValue(0)
        End If
        If GroupRatio < ConstantTable2.ConstantKeyValue(0) Then
            GroupRatio = ConstantTable2.ConstantKeyValue(0)
        End If
        BetaT = Xa(ConstantTable2.ConstantHashValue(15), NC)
        Alpha = Xa(ConstantTable2.ConstantHashValue(8), NC)
        ' C is the complement of Alpha against the same table entry.
        C = ConstantTable2.ConstantKeyValue(0) - Alpha
        OldVal = ConstantTable2.ConstantKeyValue(9)
        OneSamp = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
