''' <summary>
''' Copies one sample-size scenario from a count detail record into column a.J of a results matrix,
''' and approximates the power of a trial with clustered counts. Each fill routine resets the
''' record's search fields and seeds BetaTrial and Power from Beta. It then reconciles rate, ratio
''' or effect inputs according to L1orDFlag, calls SurvivalPowerCalc.SumOfCeilingProducts, and
''' writes parameters and sizes to rows chosen by ConstantTable2.ConstantHashValue. The power
''' routines read the same record. They turn a log rate ratio, a variance inflation built from mean
''' cluster size, CV and Rho, and the unit counts into a standardized effect, then apply normal
''' tails chosen by AltHypo.
''' </summary>
Module SampleSizeStepA

    ''' <summary>
    ''' Both arguments are changed: the record gains derived and reset fields, and only column a.J
    ''' of b is written.
    ''' </summary>
    Private Sub FillDetailColumnA(ByRef a As PowerTypes.CRCountDetailType, ByRef b As Double(,))
        ' Clears the search bookkeeping so that a later iteration starts fresh; Old1 and Old2 both
        ' get the same table value.
        a.Finish = ConstantTable2.ConstantHashValue(0)
        a.iter = ConstantTable2.ConstantHashValue(0)
        a.Old1 = ConstantTable2.ConstantKeyValue(9)
        a.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' BetaTrial begins at the target Beta, and Power is set to key value 0 minus Beta.
        a.BetaTrial = a.Beta
        a.Power = ConstantTable2.ConstantKeyValue(0) - a.Beta
        b(ConstantTable2.ConstantHashValue(6), a.J) = a.L2
        ' Flag 0 takes L10 and L11 as given and derives ratios R0, R1 to L2, VE0, VE1 and
        ' differences D0, D1. For example, L10 = 0.3 and L2 = 0.5 give R0 = 0.6 and D0 = -0.2. The
        ' ConstantHashValue(1) case takes VE0 and VE1 as given and rebuilds the rates from them.
        ' Any other flag runs neither branch, but the rows below are still written.
        Select Case a.L1orDFlag
            Case 0
                ' With Double operands a zero L2 yields Infinity or NaN rather than raising an
                ' error.
                a.R0 = a.L10 / a.L2
                a.R1 = a.L11 / a.L2
                a.VE0 = ConstantTable2.ConstantKeyValue(0) - a.R0
                a.VE1 = ConstantTable2.ConstantKeyValue(0) - a.R1
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                ' Rows ConstantHashValue(15) and (8) hold whichever pair was supplied: rates under
                ' flag 0, VE values under the other case.
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.L10
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.L11
            Case ConstantTable2.ConstantHashValue(1)
                a.R0 = ConstantTable2.ConstantKeyValue(0) - a.VE0
                a.R1 = ConstantTable2.ConstantKeyValue(0) - a.VE1
                a.L10 = a.R0 * a.L2
                a.L11 = a.R1 * a.L2
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.VE0
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.VE1
        End Select
        ' These rows are filled whatever the flag, so they hold the rates and VE values after
        ' reconciliation.
        b(ConstantTable2.ConstantHashValue(18), a.J) = a.L10
        b(ConstantTable2.ConstantHashValue(67), a.J) = a.L11
        b(ConstantTable2.ConstantHashValue(31), a.J) = a.VE0
        b(ConstantTable2.ConstantHashValue(48), a.J) = a.VE1
        b(ConstantTable2.ConstantHashValue(2), a.J) = a.Alpha
        b(ConstantTable2.ConstantHashValue(1), a.J) = a.Beta
        b(ConstantTable2.ConstantHashValue(4), a.J) = a.Rho
        ' The size rows below are written after this call, so they show the record's K, CS, MM2
        ' and N fields as they stand once it returns.
        SurvivalPowerCalc.SumOfCeilingProducts(a.K1, a.K2, a.KK2, a.K, a.CSAve, a.CSAve, a.MM2, a.N1, a.N2, a.N)
        b(ConstantTable2.ConstantHashValue(24), a.J) = a.CSAve
        b(ConstantTable2.ConstantHashValue(25), a.J) = a.CSCV
        b(ConstantTable2.ConstantHashValue(7), a.J) = a.K2
        b(ConstantTable2.ConstantHashValue(12), a.J) = a.K1
        b(ConstantTable2.ConstantHashValue(26), a.J) = a.KK2
        b(ConstantTable2.ConstantHashValue(65), a.J) = a.MM2
        b(ConstantTable2.ConstantHashValue(68), a.J) = a.N1
        b(ConstantTable2.ConstantHashValue(64), a.J) = a.N2
        b(ConstantTable2.ConstantHashValue(121), a.J) = a.N
    End Sub

    Private Enum DetailSlotsA
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
        Power = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
        Slot15 = 15
        Slot16 = 16
        N1 = 17
        Slot18 = 18
        N = 19
        Slot20 = 20
        Slot21 = 21
    End Enum

    Private Enum DetailFlagsA
        Flag0 = 0
        FlagD = 1
    End Enum

End Module

Module SampleSizeStepB

    ''' <summary>
    ''' Works like FillDetailColumnA but in rate ratios instead of VE. Under the
    ''' ConstantHashValue(1) case, R0 and R1 are taken as given and scaled by L2 to get L10 and L11.
    ''' </summary>
    Private Sub FillDetailColumnB(ByRef a As PowerTypes.CRCountDetailType, ByRef b As Double(,))
        a.Finish = ConstantTable2.ConstantHashValue(0)
        a.iter = ConstantTable2.ConstantHashValue(0)
        a.Old1 = ConstantTable2.ConstantKeyValue(9)
        a.Old2 = ConstantTable2.ConstantKeyValue(9)
        a.BetaTrial = a.Beta
        a.Power = ConstantTable2.ConstantKeyValue(0) - a.Beta
        b(ConstantTable2.ConstantHashValue(6), a.J) = a.L2
        Select Case a.L1orDFlag
            Case 0
                a.R0 = a.L10 / a.L2
                a.R1 = a.L11 / a.L2
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.L10
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.L11
            Case ConstantTable2.ConstantHashValue(1)
                a.L10 = a.R0 * a.L2
                a.L11 = a.R1 * a.L2
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                ' The supplied ratios go to the same rows that hold the rates under flag 0.
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.R0
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.R1
        End Select
        b(ConstantTable2.ConstantHashValue(18), a.J) = a.L10
        b(ConstantTable2.ConstantHashValue(67), a.J) = a.L11
        ' Rows ConstantHashValue(31) and (48) store ratios here, where the A variant stores VE
        ' values.
        b(ConstantTable2.ConstantHashValue(31), a.J) = a.R0
        b(ConstantTable2.ConstantHashValue(48), a.J) = a.R1
        b(ConstantTable2.ConstantHashValue(2), a.J) = a.Alpha
        b(ConstantTable2.ConstantHashValue(1), a.J) = a.Beta
        b(ConstantTable2.ConstantHashValue(4), a.J) = a.Rho
        SurvivalPowerCalc.SumOfCeilingProducts(a.K1, a.K2, a.KK2, a.K, a.CSAve, a.CSAve, a.MM2, a.N1, a.N2, a.N)
        b(ConstantTable2.ConstantHashValue(24), a.J) = a.CSAve
        b(ConstantTable2.ConstantHashValue(25), a.J) = a.CSCV
        b(ConstantTable2.ConstantHashValue(7), a.J) = a.K2
        b(ConstantTable2.ConstantHashValue(12), a.J) = a.K1
        b(ConstantTable2.ConstantHashValue(26), a.J) = a.KK2
        b(ConstantTable2.ConstantHashValue(65), a.J) = a.MM2
        b(ConstantTable2.ConstantHashValue(68), a.J) = a.N1
        b(ConstantTable2.ConstantHashValue(64), a.J) = a.N2
        b(ConstantTable2.ConstantHashValue(121), a.J) = a.N
    End Sub

    ''' <summary>
    ''' Sets PowerTrial and BetaTrial for the record's current K1, KK2 and cluster settings,
    ''' comparing rates L10 and L11 via L2. It reads only fields that a fill routine and
    ''' SumOfCeilingProducts have populated.
    ''' </summary>
    Public Sub ComputeTrialPowerA(ByRef a As PowerTypes.CRCountDetailType)
        Dim avgSize As Double, avgSizeSq As Double, sizeSd As Double, rateVar As Double, inflation As Double, effect As Double
        Dim altHypo As Integer
        Dim zCrit As Double, lowerArg As Double, zLower As Double, lowerTailArg As Double, lowerPower As Double, zUpper As Double, upperTailArg As Double, upperPower As Double
        ' K1, L10 and L11 must all exceed table value 5; otherwise the Else branch stores a marker
        ' instead of a power. The non-short-circuit And evaluates all three comparisons.
        If a.K1 > ConstantTable2.ConstantKeyValue(5) And a.L10 > ConstantTable2.ConstantKeyValue(5) And a.L11 > ConstantTable2.ConstantKeyValue(5) Then
            ' The share of units in the K1 group: K1 = 10 and KK2 = 30 give 0.25. The share and
            ' its complement weight the two variance terms.
            Dim share As Double = a.K1 / (a.K1 + a.KK2)
            avgSize = a.CSAve
            avgSizeSq = avgSize * avgSize
            sizeSd = a.CSCV * avgSize
            ' Sums a reciprocal term for L2 weighted by the complement share and one for L11
            ' weighted by the share; a zero share or zero rate makes a term infinite.
            rateVar = ConstantTable2.ConstantKeyValue(0) / (a.L2 * (ConstantTable2.ConstantKeyValue(0) - share)) + ConstantTable2.ConstantKeyValue(0) / (a.L11 * share)
            ' Inflation is (m + (m² + s² − m)·Rho) / m², where s is CSCV times m. For m = 10, CSCV
            ' = 0.5 and Rho = 0.1: s = 5, and (100 + 25 − 10)·0.1 = 11.5. Adding 10 gives 21.5,
            ' and dividing by 100 gives 0.215.
            inflation = (avgSize + (avgSizeSq + sizeSd * sizeSd - avgSize) * a.Rho) / avgSizeSq
            ' The L2 terms cancel, so this equals Log(L11 / L10); L11 = 0.2 and L10 = 0.4 give
            ' about -0.693.
            Dim logRatio As Double = Math.Log(a.L11 / a.L2) - Math.Log(a.L10 / a.L2)
            Dim totalUnits As Double = a.K1 + a.KK2
            Dim scale As Double = Math.Sqrt(inflation * rateVar)
            ' Standardized effect: the log ratio times the square root of total units, divided by
            ' the square root of inflation times rateVar. Its sign follows the log ratio, which
            ' decides which tail carries the power.
            effect = logRatio * Math.Sqrt(totalUnits) / scale
            altHypo = a.AltHypo
            Dim prob As Double
            ' ConstantHashValue(1) evaluates the lower tail and ConstantHashValue(2) the upper
            ' tail, each with the full Alpha. Any other AltHypo value takes the two-sided branch,
            ' which divides Alpha by key value 8 and adds both tails.
            If altHypo = ConstantTable2.ConstantHashValue(1) Then
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha
                zCrit = ApproximationMath.StandardNormalQuantile(prob)
                lowerArg = -effect - zCrit
                a.PowerTrial = ApproximationMath.StandardNormalCdf(lowerArg)
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha
                Dim zOneSided As Double = ApproximationMath.StandardNormalQuantile(prob)
                Dim upperArg As Double = effect - zOneSided
                a.PowerTrial = ApproximationMath.StandardNormalCdf(upperArg)
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            Else
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha / ConstantTable2.ConstantKeyValue(8)
                zLower = ApproximationMath.StandardNormalQuantile(prob)
                lowerTailArg = -effect - zLower
                lowerPower = ApproximationMath.StandardNormalCdf(lowerTailArg)
                ' Repeats the quantile from the lower tail, so zUpper always equals zLower.
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha / ConstantTable2.ConstantKeyValue(8)
                zUpper = ApproximationMath.StandardNormalQuantile(prob)
                upperTailArg = effect - zUpper
                upperPower = ApproximationMath.StandardNormalCdf(upperTailArg)
                a.PowerTrial = lowerPower + upperPower
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            End If
        Else
            ' Guard failure stores the same table value in both outputs, the value the fill
            ' routines give Old1 and Old2.
            a.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            a.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Enum DetailSlotsB
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        Slot6 = 6
        Slot7 = 7
        CS = 8
        Slot9 = 9
        Slot10 = 10
        Power = 11
        Slot12 = 12
        R1 = 13
        Slot14 = 14
        Slot15 = 15
        Slot16 = 16
        N1 = 17
        Slot18 = 18
        N = 19
        Slot20 = 20
        Slot21 = 21
    End Enum

    Private Enum TrialIndexB
        Index1 = 1
        Index2 = 2
        Index3 = 3
        Index4 = 4
        Index5 = 5
        Index6 = 6
        Index7 = 7
        Index8 = 8
        Index9 = 9
        Index10 = 10
        Index11 = 11
        Index12 = 12
        R1 = 13
        Index14 = 14
        Index15 = 15
    End Enum

End Module

Module SampleSizeStepC

    ''' <summary>
    ''' Records a single-rate scenario with no derivation: row ConstantHashValue(15) takes L1 under
    ''' flag 0 or D under the ConstantHashValue(1) case. L1, L2 and D are also written
    ''' unconditionally. Several fields use different rows than in the A and B variants, for example
    ''' Rho at ConstantHashValue(25) and CSAve at ConstantHashValue(6).
    ''' </summary>
    Private Sub FillDetailColumnC(ByRef a As PowerTypes.CRCountDetailType, ByRef b As Double(,))
        Dim flag As Integer
        a.Finish = ConstantTable2.ConstantHashValue(0)
        a.iter = ConstantTable2.ConstantHashValue(0)
        a.Old1 = ConstantTable2.ConstantKeyValue(9)
        a.Old2 = ConstantTable2.ConstantKeyValue(9)
        a.BetaTrial = a.Beta
        a.Power = ConstantTable2.ConstantKeyValue(0) - a.Beta
        flag = a.L1orDFlag
        Select Case flag
            Case 0
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.L1
            Case ConstantTable2.ConstantHashValue(1)
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.D
        End Select
        b(ConstantTable2.ConstantHashValue(31), a.J) = a.L1
        b(ConstantTable2.ConstantHashValue(8), a.J) = a.L2
        b(ConstantTable2.ConstantHashValue(3), a.J) = a.D
        b(ConstantTable2.ConstantHashValue(2), a.J) = a.Alpha
        b(ConstantTable2.ConstantHashValue(1), a.J) = a.Beta
        b(ConstantTable2.ConstantHashValue(25), a.J) = a.Rho
        SurvivalPowerCalc.SumOfCeilingProducts(a.K1, a.K2, a.KK2, a.K, a.CSAve, a.CSAve, a.MM2, a.N1, a.N2, a.N)
        b(ConstantTable2.ConstantHashValue(6), a.J) = a.CSAve
        b(ConstantTable2.ConstantHashValue(24), a.J) = a.CSCV
        b(ConstantTable2.ConstantHashValue(7), a.J) = a.K2
        b(ConstantTable2.ConstantHashValue(12), a.J) = a.K1
        b(ConstantTable2.ConstantHashValue(48), a.J) = a.KK2
        b(ConstantTable2.ConstantHashValue(68), a.J) = a.MM2
        b(ConstantTable2.ConstantHashValue(18), a.J) = a.N1
        b(ConstantTable2.ConstantHashValue(67), a.J) = a.N2
        b(ConstantTable2.ConstantHashValue(26), a.J) = a.N
    End Sub

    ''' <summary>
    ''' Same normal approximation as ComputeTrialPowerA, but it compares the single rate L1 with L2.
    ''' The guard checks only K1 and L1, and L1 replaces L11 in the variance term.
    ''' </summary>
    Private Sub ComputeTrialPowerC(ByRef a As PowerTypes.CRCountDetailType)
        Dim avgSize As Double, avgSizeSq As Double, sizeSd As Double, rateVar As Double, inflation As Double, effect As Double
        Dim altHypo As Integer
        Dim zCrit As Double, lowerArg As Double, zLower As Double, lowerTailArg As Double, lowerPower As Double, zUpper As Double, upperTailArg As Double, upperPower As Double
        If a.K1 > ConstantTable2.ConstantKeyValue(5) And a.L1 > ConstantTable2.ConstantKeyValue(5) Then
            Dim share As Double = a.K1 / (a.K1 + a.KK2)
            avgSize = a.CSAve
            avgSizeSq = avgSize * avgSize
            sizeSd = a.CSCV * avgSize
            rateVar = ConstantTable2.ConstantKeyValue(0) / (a.L2 * (ConstantTable2.ConstantKeyValue(0) - share)) + ConstantTable2.ConstantKeyValue(0) / (a.L1 * share)
            inflation = (avgSize + (avgSizeSq + sizeSd * sizeSd - avgSize) * a.Rho) / avgSizeSq
            ' A direct log ratio of L1 to L2; L1 = 0.4 and L2 = 0.5 give about -0.223.
            Dim logRatio As Double = Math.Log(a.L1 / a.L2)
            Dim totalUnits As Double = a.K1 + a.KK2
            Dim scale As Double = Math.Sqrt(inflation * rateVar)
            effect = logRatio * Math.Sqrt(totalUnits) / scale
            altHypo = a.AltHypo
            Dim prob As Double
            If altHypo = ConstantTable2.ConstantHashValue(1) Then
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha
                zCrit = ApproximationMath.StandardNormalQuantile(prob)
                lowerArg = -effect - zCrit
                a.PowerTrial = ApproximationMath.StandardNormalCdf(lowerArg)
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha
                Dim zOneSided As Double = ApproximationMath.StandardNormalQuantile(prob)
                Dim upperArg As Double = effect - zOneSided
                a.PowerTrial = ApproximationMath.StandardNormalCdf(upperArg)
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            Else
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha / ConstantTable2.ConstantKeyValue(8)
                zLower = ApproximationMath.StandardNormalQuantile(prob)
                lowerTailArg = -effect - zLower
                lowerPower = ApproximationMath.StandardNormalCdf(lowerTailArg)
                ' Same quantile as the lower tail; both tails use Alpha split by key value 8.
                prob = ConstantTable2.ConstantKeyValue(0) - a.Alpha / ConstantTable2.ConstantKeyValue(8)
                zUpper = ApproximationMath.StandardNormalQuantile(prob)
                upperTailArg = effect - zUpper
                upperPower = ApproximationMath.StandardNormalCdf(upperTailArg)
                a.PowerTrial = lowerPower + upperPower
                a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial
            End If
        Else
            ' Without enough units or a positive-enough L1, both outputs get the shared marker
            ' value instead of a power.
            a.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            a.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Enum DetailSlotsC
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        Slot6 = 6
        CS = 7
        Slot8 = 8
        Slot9 = 9
        Power = 10
        D = 11
        Slot12 = 12
        Slot13 = 13
        N1 = 14
        Slot15 = 15
        N = 16
        Slot17 = 17
        Slot18 = 18
    End Enum

    Private Enum DetailFlagsB
        Flag0 = 0
        D = 1
    End Enum

End Module
