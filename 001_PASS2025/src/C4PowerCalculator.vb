''' <summary>
''' Computes a normal-approximation power for a design whose inputs occupy column id of a
''' two-dimensional Double array. _6cBM_Size copies that column into a MixMeanC4Type and derives
''' CC01, CC10 and CC11 from C00 and the raw cells. It computes N when every factor exceeds
''' ConstantKeyValue(5), writes these results back into the column, and resets vard, pow and size.
''' _6cMMS reads the same fields to set C, and to set PowerTrial and BetaTrial only when all four
''' cells pass its gate, so the setup routine must fill mmv first.
''' </summary>
Module C4PowerCalculator
#Region "6cB Setup and Output"

    ''' <summary>
    ''' zPower is |Delta/Sigma| times the square root of |K1*M1*C00*avga/(beth*ratioSum)|, minus the
    ''' quantile zz, and PowerTrial is the normal CDF of that value. Because mmv is ByRef, C,
    ''' PowerTrial and BetaTrial are written to the caller's structure.
    ''' </summary>
    Private Sub _6cMMS(ByRef mmv As PowerTypes.MixMeanC4Type, ByRef frm As PASS_2025.PanelFrm)
        ' Each ratio scales a derived cell by C00, so C00 = 10 with CC11 = 20 gives ratio11 = 2.
        ' Double division by a zero C00 yields infinity or NaN rather than an exception.
        Dim ratio11 As Double = mmv.CC11 / mmv.C00
        Dim ratio10 As Double = mmv.CC10 / mmv.C00
        Dim ratio01 As Double = mmv.CC01 / mmv.C00
        Dim useDefault As Integer
        ' Uses >=, so a cell equal to ConstantKeyValue(5) still counts here, unlike the strict
        ' test in _6cBM_Size. A failing cell sets mmv.C to ConstantKeyValue(9) and skips power.
        If mmv.C00 >= ConstantTable2.ConstantKeyValue(5) And mmv.CC01 >= ConstantTable2.ConstantKeyValue(5) And mmv.CC10 >= ConstantTable2.ConstantKeyValue(5) And mmv.CC11 >= ConstantTable2.ConstantKeyValue(5) Then
            useDefault = 0
        Else
            useDefault = 1
        End If
        If useDefault = 0 Then
            mmv.C = mmv.C00 + mmv.CC01 + mmv.CC10 + mmv.CC11
        Else
            mmv.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' With all four cells equal, every ratio is 1 and ratioSum is ConstantKeyValue(0) + 3.
        Dim ratioSum As Double = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        Dim avga As Double = (mmv.M1 - ConstantTable2.ConstantKeyValue(0)) * (mmv.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        Dim beth As Double = ConstantTable2.ConstantKeyValue(0) - mmv.Rho1 + mmv.Rho2 * mmv.M1 * avga
        Dim vd8 As Double = System.Math.Abs(mmv.Delta / mmv.Sigma)
        Dim x2 As Double = ConstantTable2.ConstantKeyValue(0) - mmv.Alpha / ConstantTable2.ConstantKeyValue(8)
        Dim zz As Double = ApproximationMath.StandardNormalQuantile(x2)
        ' Abs under Sqrt keeps the root real whatever the signs of beth and ratioSum. Since vd8
        ' already drops the sign of Delta, either direction of Delta gives the same power.
        Dim zPower As Double = vd8 * System.Math.Sqrt(System.Math.Abs(mmv.K1 * mmv.M1 * mmv.C00 * avga / (beth * ratioSum))) - zz
        mmv.PowerTrial = ApproximationMath.StandardNormalCdf(zPower)
        mmv.BetaTrial = ConstantTable2.ConstantKeyValue(0) - mmv.PowerTrial
    End Sub

    Private Sub _6cBM_Size(ByRef kprint As Integer, ByRef ic As Integer,
                   ByRef id As Integer, ByRef pow As Double,
                   ByRef size As Double, ByRef mmv As PowerTypes.MixMeanC4Type, ByRef arr As Double(,), ByRef vard As PowerTypes.MixC4Type)
        Dim q As Double
        kprint = 0
        ic = 0
        mmv.RandLevel = vard.RandomLevel
        mmv.Alpha = arr(C4ParamIndex.Alpha, id)
        mmv.Power = arr(C4ParamIndex.Power, id)
        ' A Power equal to ConstantKeyValue(9) is copied into Beta as the same value instead of
        ' being subtracted from ConstantKeyValue(0).
        If mmv.Power = ConstantTable2.ConstantKeyValue(9) Then
            mmv.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            mmv.Beta = ConstantTable2.ConstantKeyValue(0) - mmv.Power
        End If
        mmv.Delta = arr(ConstantTable2.ConstantHashValue(1), id)
        mmv.Sigma = arr(C4ParamIndex.C4Slot2, id)
        mmv.Rho1 = arr(ConstantTable2.ConstantHashValue(3), id)
        ' Rho2 is read from row ConstantHashValue(31), as C4TrialPowerCalculator reads it.
        mmv.Rho2 = arr(ConstantTable2.ConstantHashValue(31), id)
        mmv.K1 = arr(ConstantTable2.ConstantHashValue(15), id)
        mmv.C00 = arr(ConstantTable2.ConstantHashValue(8), id)
        mmv.C01 = arr(ConstantTable2.ConstantHashValue(6), id)
        mmv.C10 = arr(ConstantTable2.ConstantHashValue(24), id)
        mmv.C11 = arr(ConstantTable2.ConstantHashValue(25), id)
        mmv.M1 = arr(ConstantTable2.ConstantHashValue(4), id)
        ' Each call pairs C00 with one raw cell and names the matching CC field as its target. The
        ' CC fields read by the N gate and by _6cMMS come from these calls, while q is scratch
        ' that each call overwrites and nothing reads afterwards.
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C01, mmv.CC01, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C10, mmv.CC10, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C11, mmv.CC11, q)
        ' N stays ConstantKeyValue(9) unless all six factors strictly exceed ConstantKeyValue(5).
        ' For example, K1 = 2, M1 = 3 and cells summing to 40 give N = 240 if they pass.
        mmv.N = ConstantTable2.ConstantKeyValue(9)
        If mmv.K1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.M1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.C00 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC01 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC10 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC11 > ConstantTable2.ConstantKeyValue(5) Then
            mmv.N = mmv.K1 * mmv.M1 * (mmv.C00 + mmv.CC01 + mmv.CC10 + mmv.CC11)
        End If
        arr(ConstantTable2.ConstantHashValue(18), id) = mmv.CC01
        arr(ConstantTable2.ConstantHashValue(67), id) = mmv.CC10
        arr(ConstantTable2.ConstantHashValue(26), id) = mmv.CC11
        arr(ConstantTable2.ConstantHashValue(120), id) = mmv.N
        mmv.AltHypo = vard.AltHypo
        vard.Active = ConstantTable2.ConstantHashValue(1)
        vard.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        vard.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        pow = ConstantTable2.ConstantKeyValue(9)
        size = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Named row positions of arr. This file reads only Alpha, Power and C4Slot2 through it and
    ''' reaches every other row through ConstantHashValue.
    ''' </summary>
    Private Enum C4ParamIndex As Integer
        C4Slot0 = 0
        C4Slot1 = 1
        C4Slot2 = 2
        Alpha = 3
        Power = 4
        C = 5
        C4Slot6 = 6
        C4Slot7 = 7
        C4Slot8 = 8
        C4Slot9 = 9
        M = 10
        C4Slot11 = 11
        M2 = 13
        C4Slot14 = 14
        C4Slot15 = 15
        C4Slot16 = 16
        C4Slot17 = 17
        N1 = 18
        C4Slot19 = 19
        C4Slot20 = 20
        C4Slot21 = 21
        N = 22
        C4Slot23 = 23
        C4Slot24 = 24
    End Enum

#End Region
End Module
