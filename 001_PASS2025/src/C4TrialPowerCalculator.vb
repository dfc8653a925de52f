''' <summary>
''' Computes the same trial power as the C4 module from one column of a two-dimensional Double
''' array. _6cBM_Pow loads column id into a MixMeanC4Type, derives the CC cells and N, stores them
''' back into the column, and resets vard, power and size. _6cMMS then needs those filled fields to
''' produce C, PowerTrial and BetaTrial. The two routines share state only through the mmv and arr
''' arguments.
''' </summary>
Module C4TrialPowerCalculator
#Region "6cB Setup and Output"

    ''' <summary>
    ''' ratioSum and avga are computed before the gate here, but they are read only after it passes.
    ''' Moving them below the Return would therefore change no result.
    ''' </summary>
    Private Sub _6cMMS(ByRef mmv As PowerTypes.MixMeanC4Type, ByRef frm As PASS_2025.PanelFrm)
        Dim ratio11 As Double = mmv.CC11 / mmv.C00
        Dim ratio10 As Double = mmv.CC10 / mmv.C00
        Dim ratio01 As Double = mmv.CC01 / mmv.C00
        Dim ratioSum As Double = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        ' avga depends on M1 alone. When M1 equals ConstantKeyValue(0), the first factor is zero,
        ' so the numerator under the square root is zero and zPower becomes -zz, provided
        ' beth*ratioSum is nonzero.
        Dim avga As Double = (mmv.M1 - ConstantTable2.ConstantKeyValue(0)) * (mmv.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        Dim useDefault As Integer
        ' A failing cell sets mmv.C to ConstantKeyValue(9) and skips the power lines.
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
        Dim beth As Double = ConstantTable2.ConstantKeyValue(0) - mmv.Rho1 + mmv.Rho2 * mmv.M1 * avga
        Dim vd8 As Double = System.Math.Abs(mmv.Delta / mmv.Sigma)
        ' x2 divides Alpha by ConstantKeyValue(8) before the quantile is taken, so zz is the
        ' critical value that zPower subtracts.
        Dim x2 As Double = ConstantTable2.ConstantKeyValue(0) - mmv.Alpha / ConstantTable2.ConstantKeyValue(8)
        Dim zz As Double = ApproximationMath.StandardNormalQuantile(x2)
        Dim zPower As Double = vd8 * System.Math.Sqrt(System.Math.Abs(mmv.K1 * mmv.M1 * mmv.C00 * avga / (beth * ratioSum))) - zz
        mmv.PowerTrial = ApproximationMath.StandardNormalCdf(zPower)
        mmv.BetaTrial = ConstantTable2.ConstantKeyValue(0) - mmv.PowerTrial
    End Sub

    ''' <summary>
    ''' Performs the same setup as the size routine of the C4 module, addressed through
    ''' C4TrialParamIndex. kprint and ic are zeroed on every call, and power and size end as
    ''' ConstantKeyValue(9).
    ''' </summary>
    Private Sub _6cBM_Pow(ByRef kprint As Integer, ByRef ic As Integer,
                   ByRef id As Integer, ByRef power As Double, ByRef size As Double,
                  ByRef mmv As PowerTypes.MixMeanC4Type, ByRef arr As Double(,), ByRef vard As PowerTypes.MixC4Type)
        Dim q As Double
        kprint = 0
        ic = 0
        mmv.RandLevel = vard.RandomLevel
        mmv.Alpha = arr(C4TrialParamIndex.Alpha, id)
        mmv.Power = arr(C4TrialParamIndex.Power, id)
        ' Beta mirrors Power: the ConstantKeyValue(9) value is copied unchanged, and any other
        ' value becomes ConstantKeyValue(0) - Power.
        If mmv.Power = ConstantTable2.ConstantKeyValue(9) Then
            mmv.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            mmv.Beta = ConstantTable2.ConstantKeyValue(0) - mmv.Power
        End If
        mmv.Delta = arr(ConstantTable2.ConstantHashValue(1), id)
        mmv.Sigma = arr(C4TrialParamIndex.C4TrialSlot2, id)
        mmv.Rho1 = arr(ConstantTable2.ConstantHashValue(3), id)
        mmv.Rho2 = arr(ConstantTable2.ConstantHashValue(31), id)
        mmv.K1 = arr(ConstantTable2.ConstantHashValue(15), id)
        mmv.C00 = arr(ConstantTable2.ConstantHashValue(8), id)
        mmv.C01 = arr(ConstantTable2.ConstantHashValue(6), id)
        mmv.C10 = arr(ConstantTable2.ConstantHashValue(24), id)
        mmv.C11 = arr(ConstantTable2.ConstantHashValue(25), id)
        mmv.M1 = arr(ConstantTable2.ConstantHashValue(4), id)
        ' The CC01, CC10 and CC11 fields read by the N gate and by _6cMMS come from these three
        ' calls, each pairing C00 with one raw cell. q only takes their other output.
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C01, mmv.CC01, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C10, mmv.CC10, q)
        SurvivalPowerCalc.ComputeSumAndProduct(mmv.C00, mmv.C11, mmv.CC11, q)
        mmv.N = ConstantTable2.ConstantKeyValue(9)
        ' All six factors must strictly exceed ConstantKeyValue(5) before N replaces its
        ' ConstantKeyValue(9) default. AndAlso stops at the first failing factor, and the stricter
        ' test here differs from the >= gate in _6cMMS.
        If mmv.K1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.M1 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.C00 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC01 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC10 > ConstantTable2.ConstantKeyValue(5) AndAlso mmv.CC11 > ConstantTable2.ConstantKeyValue(5) Then
            mmv.N = mmv.K1 * mmv.M1 * (mmv.C00 + mmv.CC01 + mmv.CC10 + mmv.CC11)
        End If
        ' Writing into column id makes the derived cells and N visible to the caller, because arr
        ' refers to the caller's array.
        arr(ConstantTable2.ConstantHashValue(18), id) = mmv.CC01
        arr(ConstantTable2.ConstantHashValue(67), id) = mmv.CC10
        arr(ConstantTable2.ConstantHashValue(26), id) = mmv.CC11
        arr(ConstantTable2.ConstantHashValue(120), id) = mmv.N
        mmv.AltHypo = vard.AltHypo
        vard.Active = ConstantTable2.ConstantHashValue(1)
        vard.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        vard.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        power = ConstantTable2.ConstantKeyValue(9)
        size = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Row positions of arr. Only Alpha, Power and C4TrialSlot2 are read through this enum here.
    ''' </summary>
    Private Enum C4TrialParamIndex As Integer
        C4TrialSlot0 = 0
        C4TrialSlot1 = 1
        C4TrialSlot2 = 2
        Alpha = 3
        Power = 4
        C = 5
        C4TrialSlot6 = 6
        C4TrialSlot7 = 7
        C4TrialSlot8 = 8
        C4TrialSlot9 = 9
        M = 10
        C4TrialSlot11 = 11
        C4TrialSlot12 = 12
        M2 = 13
        C4TrialSlot14 = 14
        C4TrialSlot15 = 15
        C4TrialSlot16 = 16
        C4TrialSlot17 = 17
        N1 = 18
        C4TrialSlot19 = 19
        C4TrialSlot20 = 20
        C4TrialSlot21 = 21
        N = 22
        C4TrialSlot23 = 23
        C4TrialSlot24 = 24
    End Enum

#End Region
End Module
