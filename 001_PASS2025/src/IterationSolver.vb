''' <summary>
''' Computes a power value for one trial record, comparing R1 against R0 on the scale set by COV.
''' PrepareTrial resets the iteration fields and turns the two raw size inputs into rounded sizes
''' according to UseR. It then stores the settled record in saved and copies its input parameters
''' into column trial.J of results. ComputePower reads those rounded N1 and N2, picks a one-sided or
''' two-sided branch from AltHypo and a distribution from TestStatistic, and writes only PowerTrial.
''' Because ComputePower divides by N2 and uses N1 and N2 as sizes, it expects them in the form
''' PrepareTrial leaves them.
''' </summary>
Module IterationSolver

    Private Enum PowerFieldIndex As Integer
        Field0 = 0
        Field1 = 1
        R1 = 2
        Field3 = 3
        Field4 = 4
        Field5 = 5
        Field6 = 6
        Field7 = 7
        Field8 = 8
        Field9 = 9
    End Enum

    Private Enum StateFieldIndex As Integer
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
        R1 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
    End Enum

    ''' <summary>
    ''' Clears Finish, iter, Old1 and Old2 for a new run and sets Power from Beta. It records the
    ''' caller's raw N1 and N2 in results, then replaces N1 and N2 with rounded sizes chosen by
    ''' UseR. The copy into saved happens only after rounding, so saved carries the sizes used for
    ''' the power calculation.
    ''' </summary>
    Private Sub PrepareTrial(ByRef trial As AdjustmentModels.PASSEquivRType, ByRef saved As AdjustmentModels.PASSEquivRType, ByRef results As Double(,))

        Dim Ntotal As Double, H As Double
        Dim Vartemp As Double
        trial.Finish = ConstantTable2.ConstantHashValue(0)
        trial.iter = ConstantTable2.ConstantHashValue(0)
        ' ComputePower never reads Power; it fills PowerTrial, which a caller can compare against
        ' this target.
        trial.Power = ConstantTable2.ConstantKeyValue(0) - trial.Beta
        ' Old1 and Old2 both start from the same ConstantKeyValue(9) entry, so they hold equal
        ' values before any iteration step.
        trial.Old1 = ConstantTable2.ConstantKeyValue(9)
        trial.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' These writes must precede the Select, which overwrites trial.N1 and trial.N2; results
        ' therefore keeps the unrounded inputs.
        results(ConstantTable2.ConstantHashValue(6), trial.J) = trial.N1
        results(ConstantTable2.ConstantHashValue(24), trial.J) = trial.N2

        ' Case 0 rounds both inputs separately. Case 1 treats N2 as a multiplier of the rounded
        ' first size. Case 2 treats N1 as a total and N2 as a share that is scaled down by
        ' ConstantKeyValue(10). Any other UseR leaves Ntotal and H at their Double default of
        ' zero, so only N2 then gets the floor applied below.
        Select Case trial.UseR
            Case 0
                Ntotal = NumericHelpers.RoundHalfAway(trial.N1)
                ' This raises the first size to at least ConstantKeyValue(0), so the later N1 / N2
                ' ratio never works from a first size below that bound.
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                H = NumericHelpers.RoundHalfAway(trial.N2)
            Case 1
                Ntotal = NumericHelpers.RoundHalfAway(trial.N1)
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                ' For example, if RoundHalfAway returns 20 for N1 and N2 is 1.5, Vartemp is 30 and
                ' the second size is the rounded 30.
                Vartemp = Ntotal * trial.N2
                ' Math.Abs keeps the second size non-negative even when the multiplier in N2 is
                ' negative.
                H = Math.Abs(NumericHelpers.RoundHalfAway(Vartemp))
            Case 2
                ' The rounded total times the share, divided by ConstantKeyValue(10), is rounded
                ' and made non-negative to give the first size.
                Vartemp = NumericHelpers.RoundHalfAway(trial.N1) * trial.N2 / ConstantTable2.ConstantKeyValue(10)
                Ntotal = Math.Abs(NumericHelpers.RoundHalfAway(Vartemp))
                If Ntotal < ConstantTable2.ConstantKeyValue(0) Then Ntotal = ConstantTable2.ConstantKeyValue(0)
                ' trial.N1 is still the unrounded input here, because it is replaced only after
                ' the Select. The second size is the remainder of the rounded total after the first
                ' share.
                H = Math.Abs(NumericHelpers.RoundHalfAway(trial.N1) - Ntotal)
        End Select

        trial.N1 = Ntotal
        trial.N2 = H
        ' In cases 0 to 2 the first size is floored inside the Select, so this floor on N2 gives
        ' both sizes a lower bound.
        If trial.N2 < ConstantTable2.ConstantKeyValue(0) Then trial.N2 = ConstantTable2.ConstantKeyValue(0)
        saved = trial

        ' Rows come from ConstantHashValue entries and the column is saved.J, so each trial fills
        ' its own column. A J outside the second dimension of results raises
        ' IndexOutOfRangeException.
        results(ConstantTable2.ConstantHashValue(1), saved.J) = saved.R0
        results(ConstantTable2.ConstantHashValue(2), saved.J) = saved.R1
        results(ConstantTable2.ConstantHashValue(12), saved.J) = saved.COV
        results(ConstantTable2.ConstantHashValue(7), saved.J) = saved.Lam
        results(ConstantTable2.ConstantHashValue(15), saved.J) = saved.Alpha
        results(ConstantTable2.ConstantHashValue(8), saved.J) = saved.Beta
        results(ConstantTable2.ConstantHashValue(25), saved.J) = saved.HoldInputPower

    End Sub

    ''' <summary>
    ''' Works on current and assigns only PowerTrial, then copies that single field back to trial.
    ''' Every branch scales the effect (R1 - R0) / COV by Sqrt(|N2 / ZCOV|), takes a critical value
    ''' from a quantile at Varjunk, and evaluates a CDF at the shifted effect.
    ''' </summary>
    Private Sub ComputePower(ByRef trial As AdjustmentModels.PASSEquivRType)

        Dim current As AdjustmentModels.PASSEquivRType = trial
        Dim Numtrial As Double, Varjunk As Double, P2 As Double, psi0 As Double
        Dim critical As Double, mirrored As Double, ZCOV As Double, scale As Double
        Dim numerator As Double, denominator As Double, shifted As Double
        Dim upperValue As Double, lowerValue As Double, baseValue As Double

        Select Case current.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ' Alternative hypothesis #1
                Numtrial = current.N1 / current.N2
                Varjunk = ConstantTable2.ConstantKeyValue(0) - trial.Alpha
                Select Case current.TestStatistic
                    Case 0 ' t-test
                        ' Degrees of freedom here depend only on the two sizes. Case 2 replaces
                        ' them with a value computed from the variance terms.
                        P2 = current.N1 + current.N2 - ConstantTable2.ConstantKeyValue(8)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        ' Example: R1 = 1.1, R0 = 1.0 and COV = 0.5 give psi0 = 0.2. With Lam = 1,
                        ' Numtrial = 1 and R0 = 1, ZCOV = 2, and N2 = 50 gives scale = 5, so psi0
                        ' becomes 1.0.
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        ' Math.Abs keeps the square root defined when ZCOV turns negative, which
                        ' happens if Numtrial is negative.
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        ' Case 2 ends with the same formula and differs from this case only in how
                        ' P2 is obtained.
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                    Case 1 ' normal
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        ' The normal form needs no degrees of freedom. Power is the normal CDF at
                        ' the effect minus the critical value.
                        shifted = psi0 - critical
                        current.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
                    Case 2
                        ' The degrees of freedom come from R0, Lam and Numtrial, with N2 -
                        ' ConstantKeyValue(0) and Numtrial * N2 - ConstantKeyValue(0) in the
                        ' denominator terms. If either of those factors is zero, the ratio and P2
                        ' become infinite or NaN.
                        numerator = (current.R0 ^ ConstantTable2.ConstantKeyValue(8) + current.Lam ^ ConstantTable2.ConstantKeyValue(8) / Numtrial) ^ ConstantTable2.ConstantKeyValue(8)
                        denominator = current.Lam ^ ConstantTable2.ConstantKeyValue(50) / (Numtrial ^ ConstantTable2.ConstantKeyValue(8) * (Numtrial * current.N2 - ConstantTable2.ConstantKeyValue(0))) + current.R0 ^ ConstantTable2.ConstantKeyValue(50) / (current.N2 - ConstantTable2.ConstantKeyValue(0))
                        ' Ceiling turns the ratio into a whole number before it is passed to
                        ' StudentTQuantile.
                        P2 = Math.Ceiling(numerator / denominator)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                    Case 3
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ' This differs from case 1 only here: ZCOV uses R1 squared instead of R0
                        ' squared, which changes the scale and therefore the power.
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R1 * current.R1
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        shifted = psi0 - critical
                        current.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
                End Select

            Case ConstantTable2.ConstantHashValue(2)
                ' Alternative hypothesis #2
                Numtrial = current.N1 / current.N2
                ' The quantile is taken at Alpha itself rather than at ConstantKeyValue(0) minus
                ' Alpha. Each power formula below mirrors the first branch: the t cases use the
                ' CDF directly, and the normal cases subtract it from ConstantKeyValue(0).
                Varjunk = current.Alpha
                Select Case current.TestStatistic
                    Case 0 ' t-test
                        P2 = current.N1 + current.N2 - ConstantTable2.ConstantKeyValue(8)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        current.PowerTrial = ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                    Case 1 ' normal
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        shifted = psi0 - critical
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(shifted)
                    Case 2
                        numerator = (current.R0 ^ ConstantTable2.ConstantKeyValue(8) + current.Lam ^ ConstantTable2.ConstantKeyValue(8) / Numtrial) ^ ConstantTable2.ConstantKeyValue(8)
                        denominator = current.Lam ^ ConstantTable2.ConstantKeyValue(50) / (Numtrial ^ ConstantTable2.ConstantKeyValue(8) * (Numtrial * current.N2 - ConstantTable2.ConstantKeyValue(0))) + current.R0 ^ ConstantTable2.ConstantKeyValue(50) / (current.N2 - ConstantTable2.ConstantKeyValue(0))
                        P2 = Math.Ceiling(numerator / denominator)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        current.PowerTrial = ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                    Case 3
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R1 * current.R1
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        shifted = psi0 - critical
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(shifted)
                End Select

            Case Else
                ' Two-sided equivalence
                Varjunk = trial.Alpha / ConstantTable2.ConstantKeyValue(8)
                Numtrial = current.N1 / current.N2
                Select Case current.TestStatistic
                    Case 0 ' t-test
                        P2 = current.N1 + current.N2 - ConstantTable2.ConstantKeyValue(8)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        mirrored = -critical
                        ' After this swap critical <= mirrored, whatever sign StudentTQuantile
                        ' returns. So critical is always the lower bound and mirrored the upper.
                        If mirrored < critical Then
                            NumericHelpers.SwapDoubleRefs(mirrored, critical)
                        End If
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        ' upperValue is the CDF at the lower bound and lowerValue the CDF at the
                        ' upper bound. Power is ConstantKeyValue(0) minus the noncentral t mass
                        ' between the two bounds.
                        upperValue = ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                        lowerValue = ApproximationMath.NoncentralTCdf(mirrored, P2, psi0)
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (lowerValue - upperValue)
                    Case 1 ' normal
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        mirrored = -critical
                        If mirrored < critical Then
                            NumericHelpers.SwapDoubleRefs(mirrored, critical)
                        End If
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        ' The normal two-sided power adds the two tails: ConstantKeyValue(0) minus
                        ' the CDF at psi0 - critical, plus the CDF at psi0 - mirrored.
                        baseValue = ConstantTable2.ConstantKeyValue(0)
                        shifted = psi0 - critical
                        lowerValue = baseValue - ApproximationMath.StandardNormalCdf(shifted)
                        shifted = psi0 - mirrored
                        upperValue = ApproximationMath.StandardNormalCdf(shifted)
                        current.PowerTrial = upperValue + lowerValue
                    Case 2
                        numerator = (current.R0 ^ ConstantTable2.ConstantKeyValue(8) + current.Lam ^ ConstantTable2.ConstantKeyValue(8) / Numtrial) ^ ConstantTable2.ConstantKeyValue(8)
                        denominator = current.Lam ^ ConstantTable2.ConstantKeyValue(50) / (Numtrial ^ ConstantTable2.ConstantKeyValue(8) * (Numtrial * current.N2 - ConstantTable2.ConstantKeyValue(0))) + current.R0 ^ ConstantTable2.ConstantKeyValue(50) / (current.N2 - ConstantTable2.ConstantKeyValue(0))
                        P2 = Math.Ceiling(numerator / denominator)
                        critical = ApproximationMath.StudentTQuantile(Varjunk, P2)
                        mirrored = -critical
                        If mirrored < critical Then
                            NumericHelpers.SwapDoubleRefs(mirrored, critical)
                        End If
                        psi0 = (current.R1 - current.R0) / current.COV
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R0 * current.R0
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        upperValue = ApproximationMath.NoncentralTCdf(critical, P2, psi0)
                        lowerValue = ApproximationMath.NoncentralTCdf(mirrored, P2, psi0)
                        current.PowerTrial = ConstantTable2.ConstantKeyValue(0) - (lowerValue - upperValue)
                    Case 3
                        critical = ApproximationMath.StandardNormalQuantile(Varjunk)
                        mirrored = -critical
                        If mirrored < critical Then
                            NumericHelpers.SwapDoubleRefs(mirrored, critical)
                        End If
                        psi0 = (current.R1 - current.R0) / current.COV
                        ' As in the one-sided branches, case 3 builds ZCOV from R1 squared instead
                        ' of R0 squared.
                        ZCOV = current.Lam * current.Lam / Numtrial + current.R1 * current.R1
                        scale = Math.Sqrt(Math.Abs(current.N2 / ZCOV))
                        psi0 *= scale
                        baseValue = ConstantTable2.ConstantKeyValue(0)
                        shifted = psi0 - critical
                        lowerValue = baseValue - ApproximationMath.StandardNormalCdf(shifted)
                        shifted = psi0 - mirrored
                        upperValue = ApproximationMath.StandardNormalCdf(shifted)
                        current.PowerTrial = lowerValue + upperValue
                End Select
        End Select

        ' Only PowerTrial reaches the caller; the other fields of current are read and never
        ' assigned.
        trial.PowerTrial = current.PowerTrial
    End Sub

End Module
