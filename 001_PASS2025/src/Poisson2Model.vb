' Finds Poisson two-sample sizes by repeatedly evaluating an approximate power, and reads the
' power inputs from one column of a grid. zLoadPoisson2Inputs fills a Poisson2Structure from
' dInput, and ztDoEverythingPoisson2 turns that structure into a power value. zPoisson2Main and
' zPoisson2Alpha call ztDoEverythingPoisson2 inside a geometric growth search followed by a
' bisection, looking for the smallest N1 or N2 whose power reaches the structure's Power. The
' searches change only a deep copy, so the caller's Power stays the target until the result is
' written back. When no size up to GlobalState.MaxSampleSize reaches it, the searched size, Alpha
' and Power all get the same table sentinel.
Imports PASS_2025.Enums

Module Poisson2Model

    Private Enum _eInAdults
        Initial = 0
        Power = 1
        Bracket = 2
        Refine = 3
        T1 = 4
        Converged = 5
        Stalled = 6
        Overflow = 7
        Restart = 8
        RU = 9
        Alpha = 10
        N = 11
        N1 = 12
        Finalize = 13
        R = 14
        L1 = 15
        Fallback = 16
        Unknown = 17
    End Enum

    ''' <summary>
    ''' lPower is not a power: depending on UseR it is N2 itself, the N2/N1 ratio, or the percentage
    ''' from which N2 is derived from each trial N1. Pois2.Power is read as the target and
    ''' overwritten with the achieved power.
    ''' </summary>
    Private Sub zPoisson2Main(ByVal lPower As Double, ByRef Pois2 As PassStructures.Poisson2Structure)
        'Searches for the smallest N1 that reaches the requested power
        Dim yy, ds As Double
        Dim a_min As Double = ConstantTable2.ConstantKeyValue(26)
        Dim maxValue As Double = ConstantTable2.ConstantKeyValue(19)
        Dim pPoisson2 As PassStructures.Poisson2Structure
        Dim incr, iter, irr As Integer

        ' Trials go into the copy so that Pois2.Power keeps holding the requested power used in
        ' both comparisons below.
        pPoisson2 = CType(WindowHelpers.DeepCopy(Pois2), PassStructures.Poisson2Structure)

        incr = ConstantTable2.ConstantHashValue(0)

        ' Growth phase: maxValue is multiplied by a table factor after each failed trial, and
        ' a_min keeps the last failing N1, so a success leaves the answer bracketed between a_min
        ' and maxValue.
        For iter = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            pPoisson2.N1 = maxValue
            Select Case pPoisson2.UseR
                Case _UseRType.N2
                    pPoisson2.N2 = lPower
                Case _UseRType.R
                    pPoisson2.N2 = pPoisson2.N1 * lPower
                Case _UseRType.PercN1
                    pPoisson2.N2 = pPoisson2.N1 * (ConstantTable2.ConstantKeyValue(10) - lPower) / lPower
            End Select
            ztDoEverythingPoisson2(pPoisson2)
            If pPoisson2.Power >= Pois2.Power Then
                maxValue = pPoisson2.N1
                incr = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            maxValue *= ConstantTable2.ConstantKeyValue(20)
            a_min = pPoisson2.N1
            ' Stops growing once the failing N1 passes the global sample-size cap; incr then keeps
            ' its initial value and the sentinel branch at the end runs.
            If a_min > GlobalState.MaxSampleSize Then Exit For
        Next iter

        If incr = ConstantTable2.ConstantHashValue(1) Then
            yy = ConstantTable2.ConstantKeyValue(20)
            ds = ConstantTable2.ConstantKeyValue(27)
            ' Bisection: each trial that meets the target becomes the new upper bound and records
            ' its power in yy, and each failing trial becomes the new lower bound with its power
            ' in ds.
            For irr = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                pPoisson2.N1 = (a_min + maxValue) / ConstantTable2.ConstantKeyValue(8)
                Select Case pPoisson2.UseR
                    Case _UseRType.N2
                        pPoisson2.N2 = lPower
                    Case _UseRType.R
                        pPoisson2.N2 = pPoisson2.N1 * lPower
                    Case _UseRType.PercN1
                        pPoisson2.N2 = pPoisson2.N1 * (ConstantTable2.ConstantKeyValue(10) - lPower) / lPower
                End Select
                ztDoEverythingPoisson2(pPoisson2)
                If pPoisson2.Power >= Pois2.Power Then
                    maxValue = pPoisson2.N1
                    yy = pPoisson2.Power
                Else
                    a_min = pPoisson2.N1
                    ds = pPoisson2.Power
                End If
                ' Ends early when the powers at the two bounds differ by less than the table
                ' tolerance, before the iteration cap is reached.
                If yy - ds < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next irr

            ' The upper bound always met the target, so rounding it up gives a whole N1 that is
            ' not below it; N2 is then rebuilt from that N1 and the real Pois2 gets its final
            ' power.
            Pois2.N1 = Math.Ceiling(maxValue)

            Select Case Pois2.UseR
                Case _UseRType.N2
                    Pois2.N2 = lPower
                Case _UseRType.R
                    Pois2.N2 = Pois2.N1 * lPower
                Case _UseRType.PercN1
                    Pois2.N2 = Pois2.N1 * (ConstantTable2.ConstantKeyValue(10) - lPower) / lPower
            End Select
            ztDoEverythingPoisson2(Pois2)
            Exit Sub
        End If

        Pois2.N1 = ConstantTable2.ConstantKeyValue(9)
        Pois2.Alpha = ConstantTable2.ConstantKeyValue(9)
        Pois2.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Same two-phase search as zPoisson2Main, but N1 stays fixed and N2 is varied directly. Here
    ''' a_min is the upper bound, which meets the target, and yy is the lower bound, which fails.
    ''' UseR is forced first, so it is reset on the caller's structure as well as on the copy.
    ''' </summary>
    Private Sub zPoisson2Alpha(ByRef Pois As PassStructures.Poisson2Structure)
        'Searches for the smallest N2 that reaches the requested power
        Dim yy As Double = ConstantTable2.ConstantKeyValue(26)
        Dim a_min, iWorst, wDelta As Double
        Dim pPoisson2 As PassStructures.Poisson2Structure
        Dim irr, logic, iter As Integer

        a_min = ConstantTable2.ConstantKeyValue(19)
        Pois.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)
        pPoisson2 = CType(WindowHelpers.DeepCopy(Pois), PassStructures.Poisson2Structure)

        logic = ConstantTable2.ConstantHashValue(0)

        For iter = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            pPoisson2.N2 = a_min
            ztDoEverythingPoisson2(pPoisson2)
            If pPoisson2.Power >= Pois.Power Then
                a_min = pPoisson2.N2
                logic = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            a_min *= ConstantTable2.ConstantKeyValue(20)
            yy = pPoisson2.N2
            ' yy holds the last failing N2, and exceeding the cap leaves logic unset, which leads
            ' to the sentinel results.
            If yy > GlobalState.MaxSampleSize Then Exit For
        Next iter

        If logic = ConstantTable2.ConstantHashValue(1) Then
            wDelta = ConstantTable2.ConstantKeyValue(20)
            iWorst = ConstantTable2.ConstantKeyValue(27)
            For irr = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)

                pPoisson2.N2 = (yy + a_min) / ConstantTable2.ConstantKeyValue(8)
                ztDoEverythingPoisson2(pPoisson2)

                If pPoisson2.Power >= Pois.Power Then
                    a_min = pPoisson2.N2
                    wDelta = pPoisson2.Power
                Else
                    yy = pPoisson2.N2
                    iWorst = pPoisson2.Power
                End If
                ' wDelta and iWorst are the powers at the upper and lower bounds, and the loop
                ' stops when they are within the table tolerance.
                If wDelta - iWorst < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next irr
            Pois.N2 = Math.Ceiling(a_min)
            ztDoEverythingPoisson2(Pois)
            Exit Sub
        End If

        Pois.N2 = ConstantTable2.ConstantKeyValue(9)
        Pois.Alpha = ConstantTable2.ConstantKeyValue(9)
        Pois.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Works on a copy and writes back only Power, so every other field of the caller's structure
    ''' is left unchanged. Any guard that fails (a zero divisor or a non-positive variance term)
    ''' gives Power the table sentinel instead of a number.
    ''' </summary>
    Private Sub ztDoEverythingPoisson2(ByRef Pois2 As PassStructures.Poisson2Structure)
        'Uses Disp, Alpha, RL, RU, T1, N1 and N2 to calculate power

        Dim pPoisson2 As PassStructures.Poisson2Structure
        Dim Test, a3, i, n As Double
        Dim mi_seq_rt_ratio As Double
        Dim pi2 As Double
        Dim k2 As Double
        Dim a2 As Double
        Dim lnLRatio, lnRL, lowDiff, upDiff, zLower, zUpper As Double

        pPoisson2 = CType(WindowHelpers.DeepCopy(Pois2), PassStructures.Poisson2Structure)
        Test = ConstantTable2.ConstantKeyValue(0) - pPoisson2.Alpha
        ' a3 is the standard normal quantile at the table constant minus Alpha, the critical value
        ' applied to both one-sided tests.
        a3 = ApproximationMath.StandardNormalQuantileCappedTolerance(Test)

        ' The N2/N1 ratio is only formed when N1 is above the table threshold, which avoids
        ' dividing by a zero or negative N1.
        If pPoisson2.N1 > ConstantTable2.ConstantKeyValue(5) Then
            mi_seq_rt_ratio = pPoisson2.N2 / pPoisson2.N1
        Else
            mi_seq_rt_ratio = ConstantTable2.ConstantKeyValue(5)
        End If

        If (pPoisson2.T1 <> ConstantTable2.ConstantKeyValue(5)) And (pPoisson2.L1 <> ConstantTable2.ConstantKeyValue(5)) And (pPoisson2.L2a <> ConstantTable2.ConstantKeyValue(5)) And (mi_seq_rt_ratio <> ConstantTable2.ConstantKeyValue(5)) Then
            ' a2 is the variance term built from the dispersion, T1 and both rates, with the
            ' second rate scaled by the group-size ratio.
            a2 = pPoisson2.Disp / pPoisson2.T1 * (ConstantTable2.ConstantKeyValue(0) / pPoisson2.L1 + ConstantTable2.ConstantKeyValue(0) / (mi_seq_rt_ratio * pPoisson2.L2a))
        Else
            a2 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType 0 uses a2 for both null variances. The other handled type computes separate
        ' null variances at the lower limit RL and the upper limit RU, using the sentinel when the
        ' denominator is zero.
        Select Case pPoisson2.TestType
            Case 0
                n = a2
                i = a2
            Case ConstantTable2.ConstantHashValue(1)
                k2 = pPoisson2.Disp * (ConstantTable2.ConstantKeyValue(0) + pPoisson2.RL * mi_seq_rt_ratio) ^ ConstantTable2.ConstantKeyValue(8)
                pi2 = pPoisson2.T1 * pPoisson2.RL * mi_seq_rt_ratio * (pPoisson2.L1 + mi_seq_rt_ratio * pPoisson2.L2a)
                If pi2 = ConstantTable2.ConstantKeyValue(5) Then
                    n = ConstantTable2.ConstantKeyValue(9)
                Else
                    n = k2 / pi2
                End If

                k2 = pPoisson2.Disp * (ConstantTable2.ConstantKeyValue(0) + pPoisson2.RU * mi_seq_rt_ratio) ^ ConstantTable2.ConstantKeyValue(8)
                pi2 = pPoisson2.T1 * pPoisson2.RU * mi_seq_rt_ratio * (pPoisson2.L1 + mi_seq_rt_ratio * pPoisson2.L2a)
                If pi2 = ConstantTable2.ConstantKeyValue(5) Then
                    i = ConstantTable2.ConstantKeyValue(9)
                Else
                    i = k2 / pi2
                End If
        End Select

        ' Power is the sum of two one-sided normal probabilities minus the table constant, floored
        ' by Math.Max. For example, with L1=2, L2a=3, RL=0.8 and RU=1.25, lnLRatio≈0.405,
        ' lowDiff≈0.405+0.223=0.629 and upDiff≈0.223-0.405=-0.182.
        If (a2 > ConstantTable2.ConstantKeyValue(5)) And (pPoisson2.L1 <> ConstantTable2.ConstantKeyValue(5)) And (n <> ConstantTable2.ConstantKeyValue(9)) And (i <> ConstantTable2.ConstantKeyValue(9)) Then
            lnLRatio = Math.Log(pPoisson2.L2a / pPoisson2.L1)
            lnRL = Math.Log(pPoisson2.RL)
            lowDiff = lnLRatio - lnRL
            zLower = Math.Sqrt(pPoisson2.N1) * lowDiff - a3 * Math.Sqrt(n)
            zLower /= Math.Sqrt(a2)
            zLower = ApproximationMath.StandardNormalCdf(zLower)
            upDiff = Math.Log(pPoisson2.RU) - lnLRatio
            zUpper = Math.Sqrt(pPoisson2.N1) * upDiff - a3 * Math.Sqrt(i)
            zUpper /= Math.Sqrt(a2)
            zUpper = ApproximationMath.StandardNormalCdf(zUpper)
            pPoisson2.Power = zLower + zUpper - ConstantTable2.ConstantKeyValue(0)
            pPoisson2.Power = Math.Max(pPoisson2.Power, ConstantTable2.ConstantKeyValue(5))
        Else
            pPoisson2.Power = ConstantTable2.ConstantKeyValue(9)
        End If

        Pois2.Power = pPoisson2.Power
    End Sub

    ''' <summary>
    ''' Fills the structure from column iCol, using table-indexed rows, and writes the adjusted RL
    ''' and RU back into dInput.
    ''' </summary>
    Private Sub zLoadPoisson2Inputs(ByRef iCol As Integer, ByRef Pois2 As PassStructures.Poisson2Structure, ByRef dInput(,) As Double)
        'Reads the inputs of one column of the grid into the structure
        Select Case Pois2.UseR
            Case _UseRType.N2
                Pois2.N1 = dInput(ConstantTable2.ConstantHashValue(2), iCol)
                If Pois2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Pois2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Pois2.N2 = dInput(ConstantTable2.ConstantHashValue(12), iCol)
            Case _UseRType.R
                Pois2.N1 = dInput(ConstantTable2.ConstantHashValue(2), iCol)
                If Pois2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Pois2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Pois2.N2 = Pois2.N1 * dInput(ConstantTable2.ConstantHashValue(12), iCol)
            Case _UseRType.PercN1
                Pois2.N1 = dInput(ConstantTable2.ConstantHashValue(2), iCol) * dInput(ConstantTable2.ConstantHashValue(12), iCol) / ConstantTable2.ConstantKeyValue(10)
                If Pois2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Pois2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Pois2.N2 = Math.Abs(dInput(ConstantTable2.ConstantHashValue(2), iCol) - Pois2.N1)
        End Select

        Pois2.L1 = dInput(ConstantTable2.ConstantHashValue(8), iCol)

        ' Only one of L2a and RRa is entered, depending on L2EntryType, and the other is derived
        ' from L1. An unmatched entry type leaves both unchanged.
        Select Case Pois2.L2EntryType
            Case ConstantTable2.ConstantHashValue(26)
                Pois2.L2a = dInput(ConstantTable2.ConstantHashValue(6), iCol)
                Pois2.RRa = Pois2.L2a / Pois2.L1
            Case ConstantTable2.ConstantHashValue(68)
                Pois2.RRa = dInput(ConstantTable2.ConstantHashValue(6), iCol)
                Pois2.L2a = Pois2.RRa * Pois2.L1
        End Select

        Pois2.RL = dInput(ConstantTable2.ConstantHashValue(24), iCol)
        Pois2.RU = dInput(ConstantTable2.ConstantHashValue(25), iCol)

        ' Depending on LimitsEqual, one limit is taken as entered and the other becomes the table
        ' constant divided by it; otherwise both are used as entered. Each entered limit is made
        ' positive, and a zero is replaced by its table default before any division.
        Select Case Pois2.LimitsEqual
            Case ConstantTable2.ConstantHashValue(1)
                Pois2.RU = Math.Abs(Pois2.RU)
                If Pois2.RU = ConstantTable2.ConstantKeyValue(5) Then
                    Pois2.RU = ConstantTable2.ConstantKeyValue(21)
                End If
                Pois2.RL = ConstantTable2.ConstantKeyValue(0) / Pois2.RU
            Case ConstantTable2.ConstantHashValue(2)
                Pois2.RL = Math.Abs(Pois2.RL)
                If Pois2.RL = ConstantTable2.ConstantKeyValue(5) Then
                    Pois2.RL = ConstantTable2.ConstantKeyValue(83)
                End If
                Pois2.RU = ConstantTable2.ConstantKeyValue(0) / Pois2.RL
            Case Else
                Pois2.RL = Math.Abs(Pois2.RL)
                Pois2.RU = Math.Abs(Pois2.RU)
                If Pois2.RL = ConstantTable2.ConstantKeyValue(5) Then
                    Pois2.RL = ConstantTable2.ConstantKeyValue(83)
                End If
                If Pois2.RU = ConstantTable2.ConstantKeyValue(5) Then
                    Pois2.RU = ConstantTable2.ConstantKeyValue(21)
                End If
        End Select

        dInput(ConstantTable2.ConstantHashValue(24), iCol) = Pois2.RL
        dInput(ConstantTable2.ConstantHashValue(25), iCol) = Pois2.RU

        Pois2.Alpha = dInput(ConstantTable2.ConstantHashValue(4), iCol)
        Pois2.T1 = dInput(ConstantTable2.ConstantHashValue(7), iCol)
        Pois2.Disp = dInput(ConstantTable2.ConstantHashValue(15), iCol)
        ' The grid's power row becomes Power, which the search routines treat as the target to
        ' reach.
        Pois2.Power = dInput(ConstantTable2.ConstantHashValue(1), iCol)
    End Sub

End Module
