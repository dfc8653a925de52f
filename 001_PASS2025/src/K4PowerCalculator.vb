''' <summary>
''' Computes a normal-approximation power for the K-cell variant, reading one column of a
''' two-dimensional Double array. _4cBM_Size loads column id into a MixMeanK4Type and derives KK01,
''' KK10 and KK11 from K00. It computes N when every factor exceeds ConstantKeyValue(5), writes
''' these values back, and resets vard, pow and size. _4cMMS uses the filled fields to set K,
''' PowerTrial and BetaTrial.
''' </summary>
Module K4PowerCalculator
#Region " 4cB Setup and Output "

    ''' <summary>
    ''' Unlike the C4 routines, a failed gate only sets K to ConstantKeyValue(9) and does not
    ''' return. PowerTrial and BetaTrial are therefore computed for every input.
    ''' </summary>
    Private Sub _4cMMS(ByRef mmv As PowerTypes.MixMeanK4Type, ByRef frm As PASS_2025.PanelFrm)
        Dim ratio11 As Double = mmv.KK11 / mmv.K00
        Dim ratio10 As Double = mmv.KK10 / mmv.K00
        Dim ratio01 As Double = mmv.KK01 / mmv.K00
        ' With K00 = 5 and KK01 = KK10 = KK11 = 10, each ratio is 2 and ratioSum is
        ' ConstantKeyValue(0) + 6.
        Dim ratioSum As Double = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        Dim useDefault As Integer
        If mmv.K00 >= ConstantTable2.ConstantKeyValue(5) And mmv.KK11 >= ConstantTable2.ConstantKeyValue(5) And mmv.KK10 >= ConstantTable2.ConstantKeyValue(5) And mmv.KK01 >= ConstantTable2.ConstantKeyValue(5) Then
            useDefault = 0
        Else
            useDefault = 1
        End If
        If useDefault = 0 Then
            mmv.K = mmv.K00 + mmv.KK11 + mmv.KK10 + mmv.KK01
        Else
            mmv.K = ConstantTable2.ConstantKeyValue(9)
        End If
        ' vv3 plays the role that beth plays in the C4 form, but it is linear in M1, built from
        ' Rho and Rho2 without any avga factor. It sits in the denominator of zPower beside
        ' ratioSum.
        Dim vv3 As Double = ConstantTable2.ConstantKeyValue(0) + (mmv.M1 - ConstantTable2.ConstantKeyValue(0)) * mmv.Rho - mmv.M1 * mmv.Rho2
        Dim vd8 As Double = System.Math.Abs(mmv.Delta / mmv.Sigma)
        Dim x2 As Double = ConstantTable2.ConstantKeyValue(0) - mmv.Alpha / ConstantTable2.ConstantKeyValue(8)
        Dim zz As Double = ApproximationMath.StandardNormalQuantile(x2)
        ' The numerator is C1*M1*K00, with no avga term. Abs keeps the square root real whatever
        ' the sign of vv3 or ratioSum.
        Dim zPower As Double = vd8 * System.Math.Sqrt(System.Math.Abs(mmv.C1 * mmv.M1 * mmv.K00 / (vv3 * ratioSum))) - zz
        mmv.PowerTrial = ApproximationMath.StandardNormalCdf(zPower)
        mmv.BetaTrial = ConstantTable2.ConstantKeyValue(0) - mmv.PowerTrial
    End Sub

    ''' <summary>
    ''' kprint and ic are zeroed and the column is copied into mmv. The KK cells and N are written
    ''' back into vv1 before vard, pow and size are reset.
    ''' </summary>
    Private Sub _4cBM_Size(ByRef kprint As Integer, ByRef ic As Integer, ByRef id As Integer, ByRef pow As Double, ByRef size As Double, ByRef mmv As PowerTypes.MixMeanK4Type, ByRef vv1 As Double(,), ByRef vard As PowerTypes.MixK4Type)
        Dim q As Double
        kprint = 0
        ic = 0
        mmv.RandLevel = vard.RandomLevel
        mmv.Alpha = vv1(K4ParamIndex.Alpha, id)
        mmv.Power = vv1(K4ParamIndex.Power, id)
        If mmv.Power = ConstantTable2.ConstantKeyValue(9) Then
            mmv.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            mmv.Beta = ConstantTable2.ConstantKeyValue(0) - mmv.Power
        End If
        mmv.Delta = vv1(ConstantTable2.ConstantHashValue(1), id)
        mmv.Sigma = vv1(K4ParamIndex.K4Slot2, id)
        mmv.Rho = vv1(ConstantTable2.ConstantHashValue(3), id)
        mmv.Rho2 = vv1(ConstantTable2.ConstantHashValue(31), id)
        mmv.C1 = vv1(ConstantTable2.ConstantHashValue(15), id)
        mmv.K00 = vv1(ConstantTable2.ConstantHashValue(8), id)
        mmv.K01 = vv1(ConstantTable2.ConstantHashValue(6), id)
        mmv.K10 = vv1(ConstantTable2.ConstantHashValue(24), id)
        mmv.K11 = vv1(ConstantTable2.ConstantHashValue(25), id)
        mmv.M1 = vv1(ConstantTable2.ConstantHashValue(4), id)
        ' K00 is paired with each raw cell to give KK01, KK10 and KK11. q takes the other output
        ' and is overwritten by each call.
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.K00, mmv.K01, mmv.KK01, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.K00, mmv.K10, mmv.KK10, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.K00, mmv.K11, mmv.KK11, q)
        mmv.N = ConstantTable2.ConstantKeyValue(9)
        ' N = C1*M1*(K00+KK01+KK10+KK11) only when all six factors strictly exceed
        ' ConstantKeyValue(5). For example, C1 = 2, M1 = 4 and cells summing to 25 give N = 200 if
        ' they pass.
        If mmv.C1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.M1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.K00 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.KK01 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.KK10 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.KK11 > ConstantTable2.ConstantKeyValue(5) Then
            mmv.N = mmv.C1 * mmv.M1 * (mmv.K00 + mmv.KK01 + mmv.KK10 + mmv.KK11)
        End If
        vv1(ConstantTable2.ConstantHashValue(18), id) = mmv.KK01
        vv1(ConstantTable2.ConstantHashValue(67), id) = mmv.KK10
        vv1(ConstantTable2.ConstantHashValue(26), id) = mmv.KK11
        vv1(ConstantTable2.ConstantHashValue(120), id) = mmv.N
        mmv.AltHypo = vard.AltHypo
        vard.Active = ConstantTable2.ConstantHashValue(1)
        vard.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        vard.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        pow = ConstantTable2.ConstantKeyValue(9)
        size = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Row positions of vv1. This file reads only Alpha, Power and K4Slot2 through this enum.
    ''' </summary>
    Private Enum K4ParamIndex As Integer
        K4Slot0 = 0
        K4Slot1 = 1
        K4Slot2 = 2
        Alpha = 3
        Power = 4
        C = 5
        K4Slot6 = 6
        K4Slot7 = 7
        K4Slot8 = 8
        K4Slot9 = 9
        M = 10
        K4Slot11 = 11
        K4Slot12 = 12
        M2 = 13
        K4Slot14 = 14
        K4Slot15 = 15
        K4Slot16 = 16
        K4Slot17 = 17
        N1 = 18
        K4Slot19 = 19
        K4Slot20 = 20
        K4Slot21 = 21
        N = 22
        K4Slot23 = 23
        K4Slot24 = 24
    End Enum

#End Region
End Module
