' Turns one column of a numeric parameter grid into a four-cell record and computes a power value
' for it through normal-distribution approximations. LoadColumn copies alpha, power, delta, sigma,
' rho, the cell values and M1 from the chosen column into the ByRef MixMeanK4 record. It then
' derives the KK cell values and N, and writes them back into the grid. CalcPower reads that same
' record, so LoadColumn must fill K00, the KK fields, M1, Rho, Delta, Sigma and Alpha first.
' CalcPower stores PowerTrial and BetaTrial back in the record.
#Region "Imports"
Imports System.Math
#End Region

Module MixPowerCalc
    Private Sub CalcPower(ByRef MixMeanK4 As PowerTypes.MixMeanK4Type, ByRef frm2 As PanelFrm)

        Dim J1, J2, J3 As Double
        Dim Denom As Double
        Dim A1 As Double
        Dim EffectSize As Double
        Dim Prob As Double
        Dim ZAlpha As Double
        Dim k As Double

        ' K starts from the threshold constant and gains each cell value that is at least that
        ' constant, so a cell below the threshold is left out of the total.
        MixMeanK4.K = ConstantTable2.ConstantKeyValue(5)
        If MixMeanK4.K00 >= ConstantTable2.ConstantKeyValue(5) Then MixMeanK4.K += MixMeanK4.K00
        If MixMeanK4.KK01 >= ConstantTable2.ConstantKeyValue(5) Then MixMeanK4.K += MixMeanK4.KK01
        If MixMeanK4.KK10 >= ConstantTable2.ConstantKeyValue(5) Then MixMeanK4.K += MixMeanK4.KK10
        If MixMeanK4.KK11 >= ConstantTable2.ConstantKeyValue(5) Then MixMeanK4.K += MixMeanK4.KK11

        ' Each ratio divides by K00, so a K00 of zero gives a Double infinity or NaN rather than
        ' an exception, and that value flows into Denom and the power.
        J1 = MixMeanK4.KK11 / MixMeanK4.K00
        J2 = MixMeanK4.KK10 / MixMeanK4.K00
        J3 = MixMeanK4.KK01 / MixMeanK4.K00
        Denom = ConstantTable2.ConstantKeyValue(0) + J1 + J2 + J3
        ' A1 scales the M1 term by Rho; A1 sits in the divisor under the square root in k.
        A1 = ConstantTable2.ConstantKeyValue(0) + (MixMeanK4.M1 - ConstantTable2.ConstantKeyValue(0)) * MixMeanK4.Rho

        EffectSize = Abs(MixMeanK4.Delta / MixMeanK4.Sigma)
        ' Alpha is divided by a table constant before the quantile is taken, giving the critical z
        ' that is subtracted below.
        Prob = ConstantTable2.ConstantKeyValue(0) - MixMeanK4.Alpha / ConstantTable2.ConstantKeyValue(8)
        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
        ' Abs inside Sqrt keeps the root defined when A1 or Denom is negative; k is the
        ' standardized shift minus the critical z.
        k = EffectSize * Sqrt(Abs(MixMeanK4.M1 * MixMeanK4.K00 / (A1 * Denom))) - ZAlpha

        MixMeanK4.PowerTrial = ApproximationMath.StandardNormalCdf(k)
        ' BetaTrial is the table constant minus the computed power.
        MixMeanK4.BetaTrial = ConstantTable2.ConstantKeyValue(0) - MixMeanK4.PowerTrial

    End Sub
    ''' <summary>
    ''' Names integer keys 0 to 21 for parameters of the record.
    ''' </summary>
    Private Enum ParamKey
        Delta = 0
        Sigma = 1
        K10 = 2
        Alpha = 3
        Power = 4
        K01 = 5
        K11 = 6
        KK01 = 7
        KK10 = 8
        M = 9
        KK11 = 10
        M2 = 11
        Rho = 12
        RandLevel = 13
        Beta = 14
        Active = 15
        N1 = 16
        ActAlpha = 17
        AltHypo = 18
        PowerTrial = 19
        N = 20
        K = 21

    End Enum
    ''' <summary>
    ''' Every row index comes from ConstantHashValue. RowIn, ShowRow, Anum and BNum are reset here
    ''' as side results.
    ''' </summary>
    Private Sub LoadColumn(ByRef RowIn As Integer, _
                    ByRef ShowRow As Integer, _
                    ByRef Col As Integer, _
                    ByRef Anum As Double, _
                    ByRef BNum As Double, _
                    ByRef MixMeanK4 As PowerTypes.MixMeanK4Type, _
                    ByRef NumberArray As Double(,), ByRef MixK4 As PowerTypes.MixK4Type)

        Dim Test1 As Double

        RowIn = ConstantTable2.ConstantHashValue(0)
        ShowRow = ConstantTable2.ConstantHashValue(0)
        MixMeanK4.RandLevel = MixK4.RandomLevel
        MixMeanK4.Alpha = NumberArray(ConstantTable2.ConstantHashValue(12), Col)
        MixMeanK4.Power = NumberArray(ConstantTable2.ConstantHashValue(7), Col)
        ' When Power equals the same constant used as N's default, Beta takes that constant too
        ' instead of a difference.
        If MixMeanK4.Power <> ConstantTable2.ConstantKeyValue(9) Then
            MixMeanK4.Beta = ConstantTable2.ConstantKeyValue(0) - MixMeanK4.Power
        Else
            MixMeanK4.Beta = ConstantTable2.ConstantKeyValue(9)
        End If

        MixMeanK4.Delta = NumberArray(ConstantTable2.ConstantHashValue(1), Col)
        MixMeanK4.Sigma = NumberArray(ConstantTable2.ConstantHashValue(2), Col)
        MixMeanK4.Rho = NumberArray(ConstantTable2.ConstantHashValue(4), Col)
        MixMeanK4.K00 = NumberArray(ConstantTable2.ConstantHashValue(15), Col)
        MixMeanK4.K01 = NumberArray(ConstantTable2.ConstantHashValue(8), Col)
        MixMeanK4.K10 = NumberArray(ConstantTable2.ConstantHashValue(6), Col)
        MixMeanK4.K11 = NumberArray(ConstantTable2.ConstantHashValue(24), Col)
        MixMeanK4.M1 = NumberArray(ConstantTable2.ConstantHashValue(25), Col)

        ' Each call pairs K00 with one of K01, K10 or K11 and passes the matching KK field by
        ' reference so the call can set it.
        SurvivalPowerCalc.ComputeSumAndProduct(MixMeanK4.K00, MixMeanK4.K01, MixMeanK4.KK01, Test1)
        SurvivalPowerCalc.ComputeSumAndProduct(MixMeanK4.K00, MixMeanK4.K10, MixMeanK4.KK10, Test1)
        SurvivalPowerCalc.ComputeSumAndProduct(MixMeanK4.K00, MixMeanK4.K11, MixMeanK4.KK11, Test1)

        ' N keeps the default constant unless M1 and all four cell values exceed the threshold. In
        ' that case N is M1 times their sum.
        MixMeanK4.N = ConstantTable2.ConstantKeyValue(9)
        If MixMeanK4.M1 > ConstantTable2.ConstantKeyValue(5) AndAlso _
           MixMeanK4.K00 > ConstantTable2.ConstantKeyValue(5) AndAlso _
           MixMeanK4.KK01 > ConstantTable2.ConstantKeyValue(5) AndAlso _
           MixMeanK4.KK10 > ConstantTable2.ConstantKeyValue(5) AndAlso _
           MixMeanK4.KK11 > ConstantTable2.ConstantKeyValue(5) Then
            MixMeanK4.N = MixMeanK4.M1 * (MixMeanK4.K00 + MixMeanK4.KK01 + MixMeanK4.KK10 + MixMeanK4.KK11)
        End If

        ' The derived KK values and N are written back so the grid column holds them.
        NumberArray(ConstantTable2.ConstantHashValue(31), Col) = MixMeanK4.KK01
        NumberArray(ConstantTable2.ConstantHashValue(48), Col) = MixMeanK4.KK10
        NumberArray(ConstantTable2.ConstantHashValue(18), Col) = MixMeanK4.KK11
        NumberArray(ConstantTable2.ConstantHashValue(65), Col) = MixMeanK4.N
        MixMeanK4.AltHypo = MixK4.AltHypo
        MixK4.Active = ConstantTable2.ConstantHashValue(1)
        MixK4.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        MixK4.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Anum = ConstantTable2.ConstantKeyValue(9)
        BNum = ConstantTable2.ConstantKeyValue(9)
    End Sub


End Module
