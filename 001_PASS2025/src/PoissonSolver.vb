' Finds sample sizes for two groups with rates L1 and L2a by repeated power evaluation.
' SearchOptimalN1 searches N1, with N2 tied to it through UseR and RValue, and
' SolveStructureParameters searches N2 with N1 held fixed. Each search first grows an upper bound
' until CalculatePower reaches the target held in outs.Power, then narrows the bracket between a
' failing and a passing size. Both searches work on a deep copy, so outs.Power keeps the target
' throughout; only at the end do they write the rounded-up size into outs and recompute outs.Power
' as the achieved power. CalculatePower is the shared kernel: it reads rates, time, dispersion,
' ratio and alpha from the structure and writes only Power.
Imports PASS_2025.Enums

Module PoissonSolver

    ''' <summary>
    ''' On entry outs.Power must hold the target power. On success outs.N1, outs.N2 and outs.Power
    ''' are overwritten with the chosen sizes and the achieved power. On failure N1, Alpha and Power
    ''' all get ConstantKeyValue(9), so callers can tell that nothing passed within MaxSampleSize or
    ''' the pass limit.
    ''' </summary>
    Public Sub SearchOptimalN1(ByVal RValue As Double, ByRef outs As PassStructures.Poisson2Structure)
        Dim PwrHigh As Double, PwrLow As Double
        ' If the very first trial at Nhigh already passes, this starting Nlow is never evaluated,
        ' yet it still serves as the lower end of the narrowing bracket.
        Dim Nlow As Double = ConstantTable2.ConstantKeyValue(26)
        Dim Nhigh As Double = ConstantTable2.ConstantKeyValue(19)
        Dim Ans As PassStructures.Poisson2Structure
        Dim Found As Integer
        Dim Ctr As Integer
        Dim X As Integer

        ' The search runs on a copy so that CalculatePower can overwrite Ans.Power on every trial
        ' while outs.Power keeps the target that both loops compare against.
        Ans = CType(WindowHelpers.DeepCopy(outs), PassStructures.Poisson2Structure)
        Found = ConstantTable2.ConstantHashValue(0)
        Ctr = ConstantTable2.ConstantHashValue(1)

        'evaluate N1
        Do
            ' Bracketing phase: each pass tries the current upper value. On failure that value
            ' becomes Nlow and the upper one is multiplied by ConstantKeyValue(20), so Nlow always
            ' ends on a tested size that fell short.
            Ans.N1 = Nhigh
            ' N2 follows N1 according to UseR: fixed at RValue, RValue times N1, or N1 scaled by
            ' (ConstantKeyValue(10) - RValue) / RValue. The same mapping is repeated in the
            ' narrowing loop and for the final answer, so the reported N2 matches the tested one;
            ' an RValue of zero in PercN1 mode gives an infinite or NaN N2 under Double division.
            Select Case Ans.UseR
                Case _UseRType.N2 : Ans.N2 = RValue
                Case _UseRType.R : Ans.N2 = Ans.N1 * RValue
                Case _UseRType.PercN1 : Ans.N2 = Ans.N1 * (ConstantTable2.ConstantKeyValue(10) - RValue) / RValue
            End Select
            CalculatePower(Ans)
            ' A NaN power compares false here and is treated as falling short of the target.
            If Ans.Power >= outs.Power Then
                Nhigh = Ans.N1
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            Nhigh *= ConstantTable2.ConstantKeyValue(20)
            Nlow = Ans.N1
            ' Growth stops once the failed size passes GlobalState.MaxSampleSize; Found stays
            ' unset and the failure markers below are written.
            If Nlow > GlobalState.MaxSampleSize Then Exit Do
            Ctr += ConstantTable2.ConstantHashValue(1)
        Loop While Ctr <= ConstantTable2.ConstantHashValue(541)

        If Found = ConstantTable2.ConstantHashValue(1) Then
            ' These start from fixed constants, not measured powers; until a trial replaces an
            ' end, the tolerance test at the bottom of the loop uses these starting values.
            PwrHigh = ConstantTable2.ConstantKeyValue(20)
            PwrLow = ConstantTable2.ConstantKeyValue(27)

            'iterate
            X = ConstantTable2.ConstantHashValue(1)
            Do
                ' Narrowing keeps Nhigh on a size whose power reached the target. Each trial point
                ' replaces whichever end it matches, and the loop ends when the two end powers
                ' differ by less than ConstantKeyValue(29) or after ConstantHashValue(32) passes.
                Ans.N1 = (Nlow + Nhigh) / ConstantTable2.ConstantKeyValue(8)
                Select Case Ans.UseR
                    Case _UseRType.N2 : Ans.N2 = RValue
                    Case _UseRType.R : Ans.N2 = Ans.N1 * RValue
                    Case _UseRType.PercN1 : Ans.N2 = Ans.N1 * (ConstantTable2.ConstantKeyValue(10) - RValue) / RValue
                End Select
                CalculatePower(Ans)
                If Ans.Power >= outs.Power Then
                    Nhigh = Ans.N1 : PwrHigh = Ans.Power
                Else
                    Nlow = Ans.N1 : PwrLow = Ans.Power
                End If

                If PwrHigh - PwrLow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                X += ConstantTable2.ConstantHashValue(1)
            Loop While X <= ConstantTable2.ConstantHashValue(32)

            ' Rounds up, not to nearest, so the whole number stays at or above the passing end;
            ' for example Nhigh = 37.2 gives N1 = 38. N2 is then derived from this rounded N1 and
            ' is not rounded itself.
            outs.N1 = Math.Ceiling(Nhigh)
            Select Case outs.UseR
                Case _UseRType.N2 : outs.N2 = RValue
                Case _UseRType.R : outs.N2 = outs.N1 * RValue
                Case _UseRType.PercN1 : outs.N2 = outs.N1 * (ConstantTable2.ConstantKeyValue(10) - RValue) / RValue
            End Select
            ' Recomputed on outs itself, so outs.Power changes from the target to the power
            ' actually reached at the rounded sizes.
            CalculatePower(outs)
            Exit Sub
        End If

        ' Reached only when no passing N1 was found; the shared ConstantKeyValue(9) value marks
        ' N1, Alpha and Power as unsolved, while N2 keeps whatever it held.
        outs.N1 = ConstantTable2.ConstantKeyValue(9)
        outs.Alpha = ConstantTable2.ConstantKeyValue(9)
        outs.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Runs the same two-phase search as SearchOptimalN1 but over N2 alone: N1 and every other
    ''' input stay as given, and no UseR mapping is applied while searching. Failure writes the
    ''' ConstantKeyValue(9) marker to N2, Alpha and Power.
    ''' </summary>
    Public Sub SolveStructureParameters(ByRef outs As PassStructures.Poisson2Structure)
        'Controls the search for N2
        Dim Nlow As Double = ConstantTable2.ConstantKeyValue(26)
        Dim Nhigh As Double = ConstantTable2.ConstantKeyValue(19)
        Dim T1 As PassStructures.Poisson2Structure
        Dim Found As Integer
        Dim Ctr As Integer 'counter
        Dim PwrHigh As Double, PwrLow As Double
        Dim X As Integer

        'begin main subroutine
        outs.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)

        ' UseR is set on outs before the copy, so the caller's structure keeps that mode after the
        ' call; CalculatePower itself never reads UseR.
        T1 = CType(WindowHelpers.DeepCopy(outs), PassStructures.Poisson2Structure)
        Found = ConstantTable2.ConstantHashValue(0)
        Ctr = ConstantTable2.ConstantHashValue(1)

        'Evaluate N2
        Do
            ' Each failed N2 becomes the lower bound while the upper one grows by the
            ' ConstantKeyValue(20) factor, bounded by GlobalState.MaxSampleSize and the
            ' ConstantHashValue(541) pass limit.
            T1.N2 = Nhigh
            CalculatePower(T1)
            If T1.Power >= outs.Power Then
                Nhigh = T1.N2
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            Nhigh *= ConstantTable2.ConstantKeyValue(20)
            Nlow = T1.N2
            If Nlow > GlobalState.MaxSampleSize Then Exit Do
            Ctr += ConstantTable2.ConstantHashValue(1)
        Loop While Ctr <= ConstantTable2.ConstantHashValue(541)

        If Found = ConstantTable2.ConstantHashValue(1) Then
            PwrHigh = ConstantTable2.ConstantKeyValue(20)
            PwrLow = ConstantTable2.ConstantKeyValue(27)

            'Iterate
            X = ConstantTable2.ConstantHashValue(1)
            Do
                ' Nhigh stays an N2 that met the target. If the first bracketing trial already
                ' passed, Nlow is still the untested starting value.
                T1.N2 = (Nlow + Nhigh) / ConstantTable2.ConstantKeyValue(8)
                CalculatePower(T1)
                If T1.Power >= outs.Power Then
                    Nhigh = T1.N2 : PwrHigh = T1.Power
                Else
                    Nlow = T1.N2 : PwrLow = T1.Power
                End If
                If PwrHigh - PwrLow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                X += ConstantTable2.ConstantHashValue(1)
            Loop While X <= ConstantTable2.ConstantHashValue(32)
            'end iteration loop

            outs.N2 = Math.Ceiling(Nhigh)
            ' Only N2 was rounded up, so N1 stays fractional if it was; recomputing on outs
            ' replaces the target in outs.Power with the achieved power.
            CalculatePower(outs)
            Exit Sub
        End If

        outs.N2 = ConstantTable2.ConstantKeyValue(9)
        outs.Alpha = ConstantTable2.ConstantKeyValue(9)
        outs.Power = ConstantTable2.ConstantKeyValue(9)

        'end main subroutine

    End Sub

    ''' <summary>
    ''' Computes a normal-approximation power for the log rate ratio: z = (Sqrt(N1) * (Log RR0 -
    ''' Log(L2a / L1)) - ZAlpha * Sqrt(VarH0)) / Sqrt(VarH1), which the normal CDF turns into power.
    ''' Only outs.Power is written back; all other changes stay on the working copy.
    ''' </summary>
    Public Sub CalculatePower(ByRef outs As PassStructures.Poisson2Structure)
        'Controls the calculation of the power given N1 and N2
        Dim QuadB As Double, QuadC As Double, Discrim As Double, VarH0 As Double, Denominator As Double
        Dim QuadA As Double, ZAlpha As Double
        Dim Ans As PassStructures.Poisson2Structure
        Dim Ratio As Double, Numerator As Double, VarH1 As Double
        Dim OneMinusAlpha As Double

        Ans = CType(WindowHelpers.DeepCopy(outs), PassStructures.Poisson2Structure)

        ' The Shift direction takes the quantile of Alpha here and the upper tail of the CDF at
        ' the end; the other direction mirrors both.
        If Ans.AltHypoDirectionNI = _AltHypoDirection3.Shift Then
            ZAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(Ans.Alpha)
        Else
            OneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - Ans.Alpha
            ZAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(OneMinusAlpha)
        End If

        ' Ratio is N2 per N1. When N1 does not exceed ConstantKeyValue(5), Ratio is set to that
        ' same value, which fails every Ratio check below; for TestType 0, 1 and 2 this ends in
        ' Power = ConstantKeyValue(9) rather than a division by N1.
        If Ans.N1 > ConstantTable2.ConstantKeyValue(5) Then
            Ratio = Ans.N2 / Ans.N1
        Else
            Ratio = ConstantTable2.ConstantKeyValue(5)
        End If

        ' VarH1 is built from the reciprocal rates of the two groups, the second weighted by
        ' Ratio, over time T1, plus a dispersion term proportional to Disp. Each divisor is first
        ' checked against ConstantKeyValue(5).
        If Ans.T1 <> ConstantTable2.ConstantKeyValue(5) And Ans.L1 <> ConstantTable2.ConstantKeyValue(5) And _
           Ans.L2a <> ConstantTable2.ConstantKeyValue(5) And Ratio <> ConstantTable2.ConstantKeyValue(5) Then
            VarH1 = ConstantTable2.ConstantKeyValue(0) / Ans.T1 * (ConstantTable2.ConstantKeyValue(0) / Ans.L1 + ConstantTable2.ConstantKeyValue(0) / (Ratio * Ans.L2a)) + _
                    (ConstantTable2.ConstantKeyValue(0) + Ratio) * Ans.Disp / Ratio
        Else
            VarH1 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType chooses the null variance: 0 reuses VarH1, 1 uses a closed form in RR0, and 2
        ' takes a root of the quadratic in QuadA, QuadB and QuadC. Any other value leaves VarH0 at
        ' the Double default of zero.
        Select Case Ans.TestType
            Case 0
                VarH0 = VarH1
            Case 1
                Numerator = Math.Pow(ConstantTable2.ConstantKeyValue(0) + Ans.RR0 * Ratio, ConstantTable2.ConstantKeyValue(8))
                Denominator = Ans.T1 * Ans.RR0 * Ratio * (Ans.L1 + Ratio * Ans.L2a)
                If Denominator <> ConstantTable2.ConstantKeyValue(5) And Ratio <> ConstantTable2.ConstantKeyValue(5) Then
                    VarH0 = Numerator / Denominator + (ConstantTable2.ConstantKeyValue(0) + Ratio) * Ans.Disp / Ratio
                Else
                    VarH0 = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                QuadA = -Ans.Disp * Ans.T1 * Ans.RR0 * (ConstantTable2.ConstantKeyValue(0) + Ratio)
                QuadB = Ans.Disp * Ans.T1 * (Ans.L1 * Ans.RR0 + Ratio * Ans.L2a) - (ConstantTable2.ConstantKeyValue(0) + Ratio * Ans.RR0)
                QuadC = Ans.L1 + Ratio * Ans.L2a
                ' A negative discriminant has no real root, so VarH0 gets the unsolved marker,
                ' which the final check turns into an unsolved power.
                Discrim = Math.Pow(QuadB, ConstantTable2.ConstantKeyValue(8)) - ConstantTable2.ConstantKeyValue(50) * QuadA * QuadC
                If Discrim >= ConstantTable2.ConstantKeyValue(5) Then
                    ' The root is taken as (Sqrt(Discrim) - QuadB) / (2 * QuadC), which stays finite when
                    ' Disp is zero (QuadA = 0, the Poisson case).
                    Denominator = ConstantTable2.ConstantKeyValue(8) * QuadC * Ans.T1
                    If Denominator <> ConstantTable2.ConstantKeyValue(5) And Ratio <> ConstantTable2.ConstantKeyValue(5) And Ans.RR0 <> ConstantTable2.ConstantKeyValue(5) Then
                        VarH0 = (Math.Sqrt(Discrim) - QuadB) / Denominator * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (Ratio * Ans.RR0)) + _
                                (ConstantTable2.ConstantKeyValue(0) + Ratio) * Ans.Disp / Ratio
                    Else
                        VarH0 = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    VarH0 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

        ' A VarH0 equal to the ConstantKeyValue(9) marker from any branch above blocks the
        ' formula, so unsolved variances surface as Power = ConstantKeyValue(9). RR0 and L2a / L1
        ' must be positive, otherwise Math.Log feeds NaN or negative infinity into Power.
        If VarH1 > ConstantTable2.ConstantKeyValue(5) And Ans.L1 <> ConstantTable2.ConstantKeyValue(5) And VarH0 <> ConstantTable2.ConstantKeyValue(9) Then
            If Ans.AltHypoDirectionNI = _AltHypoDirection3.Shift Then
                Ans.Power = Math.Sqrt(Ans.N1) * (Math.Log(Ans.RR0) - Math.Log(Ans.L2a / Ans.L1)) - ZAlpha * Math.Sqrt(VarH0)
                Ans.Power = Ans.Power / Math.Sqrt(VarH1)
                Ans.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Ans.Power)
            Else
                Ans.Power = Math.Sqrt(Ans.N1) * (Math.Log(Ans.RR0) - Math.Log(Ans.L2a / Ans.L1)) - ZAlpha * Math.Sqrt(VarH0)
                Ans.Power = Ans.Power / Math.Sqrt(VarH1)
                Ans.Power = ApproximationMath.StandardNormalCdf(Ans.Power)
            End If
        Else
            Ans.Power = ConstantTable2.ConstantKeyValue(9)
        End If

        outs.Power = Ans.Power
    End Sub

    ''' <summary>
    ''' Status selects the column of ArrayArray to read, and each parameter sits in a row chosen by
    ''' ConstantHashValue. The UseR and L2EntryType already on Ans decide how the (2), (12) and (6)
    ''' rows are read.
    ''' </summary>
    Public Sub LoadStructureFromTable(ByRef Status As Integer, ByRef Ans As PassStructures.Poisson2Structure, ByRef ArrayArray As Double(,))

        Select Case Ans.UseR
            Case _UseRType.N2
                ' N1 is raised to at least ConstantKeyValue(0) before N2 is derived, so in R mode
                ' N2 is the row value times the clamped N1.
                Ans.N1 = ArrayArray(ConstantTable2.ConstantHashValue(2), Status)
                If Ans.N1 < ConstantTable2.ConstantKeyValue(0) Then Ans.N1 = ConstantTable2.ConstantKeyValue(0)
                Ans.N2 = ArrayArray(ConstantTable2.ConstantHashValue(12), Status)
            Case _UseRType.R
                Ans.N1 = ArrayArray(ConstantTable2.ConstantHashValue(2), Status)
                If Ans.N1 < ConstantTable2.ConstantKeyValue(0) Then Ans.N1 = ConstantTable2.ConstantKeyValue(0)
                Ans.N2 = Ans.N1 * ArrayArray(ConstantTable2.ConstantHashValue(12), Status)
            Case _UseRType.PercN1
                ' In PercN1 mode the ConstantHashValue(2) row acts as a total and the (12) row as
                ' N1's share of it. N2 is the remainder, taken as an absolute difference so it
                ' never goes negative even when the clamp pushes N1 above the total.
                Ans.N1 = ArrayArray(ConstantTable2.ConstantHashValue(2), Status) * ArrayArray(ConstantTable2.ConstantHashValue(12), Status) / ConstantTable2.ConstantKeyValue(10)
                If Ans.N1 < ConstantTable2.ConstantKeyValue(0) Then Ans.N1 = ConstantTable2.ConstantKeyValue(0)
                Ans.N2 = Math.Abs(ArrayArray(ConstantTable2.ConstantHashValue(2), Status) - Ans.N1)
        End Select
        Ans.L1 = ArrayArray(ConstantTable2.ConstantHashValue(8), Status) 'rate
        ' The ConstantHashValue(6) row holds either L2a or the ratio RRa, and the other is derived
        ' through L1. For any other L2EntryType both keep their previous values.
        Select Case Ans.L2EntryType
            Case ConstantTable2.ConstantHashValue(67)
                Ans.L2a = ArrayArray(ConstantTable2.ConstantHashValue(6), Status) : Ans.RRa = Ans.L2a / Ans.L1
            Case ConstantTable2.ConstantHashValue(26)
                Ans.RRa = ArrayArray(ConstantTable2.ConstantHashValue(6), Status) : Ans.L2a = Ans.RRa * Ans.L1
        End Select

        Ans.RR0 = ArrayArray(ConstantTable2.ConstantHashValue(24), Status)
        Ans.Disp = ArrayArray(ConstantTable2.ConstantHashValue(15), Status) 'disp
        ' This power becomes the target that SearchOptimalN1 and SolveStructureParameters compare
        ' against.
        Ans.Power = ArrayArray(ConstantTable2.ConstantHashValue(1), Status) 'power
        Ans.T1 = ArrayArray(ConstantTable2.ConstantHashValue(7), Status) 'time
        Ans.Alpha = ArrayArray(ConstantTable2.ConstantHashValue(25), Status) 'alpha
    End Sub

    Private Enum SourceIndex As Integer
        Zero = 0
        Power = 1
        SourceN1 = 2
        SourceCount = 3
        T1 = 4
        LimitValue = 5
        SourceL2a = 6
        SourceT1 = 7
        SourceL1 = 8
        Alpha = 9
        N = 10
        N1 = 11
        SourceN2Ratio = 12
        R = 13
        TestOffset = 14
        SourceDisp = 15
        LastSource = 16
    End Enum

End Module
