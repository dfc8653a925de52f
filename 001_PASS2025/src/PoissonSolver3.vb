''' <summary>
''' Finds the group size needed to reach a requested power for a test of a rate ratio against lower
''' and upper limits, and computes that power. FindN1 and FindN2 each search on one group size: they
''' grow an upper end until ComputePower on a deep-copied trial meets target.Power, then narrow the
''' bracket, round up, and call ComputePower on the target itself so its Power becomes the achieved
''' value. ComputePower reads sizes, rates, exposure, dispersion, Alpha, the limits RL and RU and
''' TestType, and writes only Power. LoadTestParameters fills a Poisson2Structure from one column of
''' a parameter matrix and writes the cleaned limits back into that column. The table value
''' ConstantKeyValue(9) acts as a sentinel for results that could not be computed.
''' </summary>
Module PoissonSolver3
    ''' <summary>
    ''' Searches for N1 with the goal read from target.Power. n2Value is read according to UseR: as
    ''' N2 itself, as a multiplier of N1, or as a percentage-style input. On success target.N1, N2
    ''' and Power hold the rounded result; on failure N1, Alpha and Power are set to the sentinel.
    ''' </summary>
    Private Sub FindN1(
        n2Value As Double,
        ByRef target As PassStructures.Poisson2Structure)
        Dim LowN1 As Double
        Dim HighN1 As Double
        Dim GoodPower As Double
        Dim PoorPower As Double
        Dim Found As Integer
        Dim Loop1 As Integer
        Dim Loop2 As Integer
        Dim trial As PassStructures.Poisson2Structure
        ' The search starts with the bracket LowN1..HighN1; only HighN1 is tried in the growth
        ' phase.
        LowN1 = ConstantTable2.ConstantKeyValue(26)
        HighN1 = ConstantTable2.ConstantKeyValue(19)
        ' Trials run on a deep copy, so target.Power stays the fixed goal through both loops and
        ' is only overwritten by the final ComputePower call.
        trial = CType(WindowHelpers.DeepCopy(target), PassStructures.Poisson2Structure)
        Found = ConstantTable2.ConstantHashValue(0)
        Loop1 = ConstantTable2.ConstantHashValue(1)
        ' Growth phase: each pass tries HighN1. If the goal is met the bracket is closed;
        ' otherwise the tried value becomes the new low end and HighN1 is multiplied by a table
        ' factor.
        Do
            trial.N1 = HighN1
            Select Case trial.UseR
                Case PASS_2025.Enums._UseRType.N2
                    trial.N2 = n2Value
                Case PASS_2025.Enums._UseRType.R
                    trial.N2 = trial.N1 * n2Value
                Case PASS_2025.Enums._UseRType.PercN1
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - n2Value) / n2Value
            End Select
            ComputePower(trial)
            ' The comparison is against the requested power in target, not a value from the
            ' previous trial.
            If trial.Power >= target.Power Then
                HighN1 = trial.N1
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            HighN1 *= ConstantTable2.ConstantKeyValue(20)
            LowN1 = trial.N1
            ' Stops growing once the low end passes GlobalState.MaxSampleSize; Found stays unset,
            ' so the sentinel branch at the end runs.
            If LowN1 > GlobalState.MaxSampleSize Then
                Exit Do
            End If
            Loop1 += ConstantTable2.ConstantHashValue(1)
        Loop While Loop1 <= ConstantTable2.ConstantHashValue(541)
        ' Only reached with a bracket whose high end has already met the goal, so the refinement
        ' below never loses a qualifying size.
        If Found = ConstantTable2.ConstantHashValue(1) Then
            ' Start values for the power gap test. Each pass replaces only one of the two, so the
            ' gap always compares the latest qualifying and latest failing powers.
            GoodPower = ConstantTable2.ConstantKeyValue(20)
            PoorPower = ConstantTable2.ConstantKeyValue(27)
            Loop2 = ConstantTable2.ConstantHashValue(1)
            Do
                ' N2 must be rederived from the new N1 in every pass, because under R and PercN1
                ' it depends on N1. For example, with UseR = R, N1 = 40 and n2Value = 1.5, N2 =
                ' 60.
                trial.N1 = (LowN1 + HighN1) / ConstantTable2.ConstantKeyValue(8)
                Select Case trial.UseR
                    Case PASS_2025.Enums._UseRType.N2
                        trial.N2 = n2Value
                    Case PASS_2025.Enums._UseRType.R
                        trial.N2 = trial.N1 * n2Value
                    Case PASS_2025.Enums._UseRType.PercN1
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - n2Value) / n2Value
                End Select
                ComputePower(trial)
                ' A qualifying midpoint pulls the high end down and a failing one pushes the low
                ' end up, so HighN1 always holds a size that met the goal.
                If trial.Power >= target.Power Then
                    HighN1 = trial.N1
                    GoodPower = trial.Power
                Else
                    LowN1 = trial.N1
                    PoorPower = trial.Power
                End If
                ' Ends when the powers at the two ends differ by less than a table tolerance; the
                ' pass limit on the loop caps the work otherwise.
                If GoodPower - PoorPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit Do
                End If
                Loop2 += ConstantTable2.ConstantHashValue(1)
            Loop While Loop2 <= ConstantTable2.ConstantHashValue(32)
            ' Rounds up HighN1, a size that met the goal, so the reported N1 is a whole number at
            ' or above it.
            target.N1 = Math.Ceiling(HighN1)
            Select Case target.UseR
                Case PASS_2025.Enums._UseRType.N2
                    target.N2 = n2Value
                Case PASS_2025.Enums._UseRType.R
                    target.N2 = target.N1 * n2Value
                Case PASS_2025.Enums._UseRType.PercN1
                    target.N2 = target.N1 * (ConstantTable2.ConstantKeyValue(10) - n2Value) / n2Value
            End Select
            ' Overwrites target.Power with the power reached at the rounded sizes, replacing the
            ' goal it held during the search.
            ComputePower(target)
            Exit Sub
        End If
        ' Failure path: no size within the growth limits met the goal.
        target.N1 = ConstantTable2.ConstantKeyValue(9)
        target.Alpha = ConstantTable2.ConstantKeyValue(9)
        target.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Same two-phase search as FindN1, but only N2 varies and N1 stays as given in target.
    ''' </summary>
    Private Sub FindN2(
        ByRef target As PassStructures.Poisson2Structure)
        Dim LowN2 As Double
        Dim HighN2 As Double
        Dim GoodPower As Double
        Dim PoorPower As Double
        Dim Found As Integer
        Dim Loop1 As Integer
        Dim Loop2 As Integer
        Dim trial As PassStructures.Poisson2Structure
        LowN2 = ConstantTable2.ConstantKeyValue(26)
        HighN2 = ConstantTable2.ConstantKeyValue(19)
        ' UseR is forced to a fixed mode before the copy so the trial inherits it. No N2-from-N1
        ' rule is applied here, since N2 is set directly on each pass.
        target.UseR = CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._UseRType)
        trial = CType(WindowHelpers.DeepCopy(target), PassStructures.Poisson2Structure)
        Found = ConstantTable2.ConstantHashValue(0)
        Loop1 = ConstantTable2.ConstantHashValue(1)
        Do
            trial.N2 = HighN2
            ComputePower(trial)
            If trial.Power >= target.Power Then
                HighN2 = trial.N2
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            HighN2 *= ConstantTable2.ConstantKeyValue(20)
            LowN2 = trial.N2
            ' Same growth stop as FindN1, using the N2 value just tried.
            If LowN2 > GlobalState.MaxSampleSize Then
                Exit Do
            End If
            Loop1 += ConstantTable2.ConstantHashValue(1)
        Loop While Loop1 <= ConstantTable2.ConstantHashValue(541)
        If Found = ConstantTable2.ConstantHashValue(1) Then
            GoodPower = ConstantTable2.ConstantKeyValue(20)
            PoorPower = ConstantTable2.ConstantKeyValue(27)
            Loop2 = ConstantTable2.ConstantHashValue(1)
            Do
                trial.N2 = (LowN2 + HighN2) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(trial)
                If trial.Power >= target.Power Then
                    HighN2 = trial.N2
                    GoodPower = trial.Power
                Else
                    LowN2 = trial.N2
                    PoorPower = trial.Power
                End If
                If GoodPower - PoorPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit Do
                End If
                Loop2 += ConstantTable2.ConstantHashValue(1)
            Loop While Loop2 <= ConstantTable2.ConstantHashValue(32)
            ' The result is rounded up from the high end, which always met the goal, and the final
            ' call replaces target.Power with the achieved power.
            target.N2 = Math.Ceiling(HighN2)
            ComputePower(target)
            Exit Sub
        End If
        ' Failure path mirrors FindN1, but writes the sentinel into N2 instead of N1.
        target.N2 = ConstantTable2.ConstantKeyValue(9)
        target.Alpha = ConstantTable2.ConstantKeyValue(9)
        target.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes power from the normal approximation on the log scale and stores only Power back
    ''' into target. All other fields of target are left as they were.
    ''' </summary>
    Private Sub ComputePower(
        ByRef target As PassStructures.Poisson2Structure)
        Dim b As Double
        Dim c As Double
        Dim d As Double
        Dim discriminant As Double
        Dim numerator As Double
        Dim CL As Double
        Dim zAlpha As Double
        Dim RA As Double
        Dim Disp As Double
        Dim DispL As Double
        Dim DispU As Double
        Dim T As Double
        Dim logRL As Double
        Dim distL As Double
        Dim distU As Double
        Dim zL As Double
        Dim zU As Double
        Dim work As PassStructures.Poisson2Structure
        ' Works on a deep copy so the intermediate Power assignments stay off target until the
        ' final line.
        work = CType(WindowHelpers.DeepCopy(target), PassStructures.Poisson2Structure)
        ' The critical value comes from Alpha through the normal quantile, and the same value is
        ' used for both limits.
        zAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - work.Alpha)
        ' RA is the group size ratio N2/N1, for example 60/40 = 1.5. When N1 fails the guard, RA
        ' takes the guard value, and the next test then marks Disp unusable.
        If work.N1 > ConstantTable2.ConstantKeyValue(5) Then
            RA = work.N2 / work.N1
        Else
            RA = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Each divisor in the variance formula is compared with the guard constant before
        ' dividing. If any matches, Disp becomes the sentinel and power is later reported as the
        ' sentinel.
        If If(work.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(work.L1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(work.L2a = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(RA = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            Disp = ConstantTable2.ConstantKeyValue(0) / work.T1 * (ConstantTable2.ConstantKeyValue(0) / work.L1 + ConstantTable2.ConstantKeyValue(0) / (RA * work.L2a)) + (ConstantTable2.ConstantKeyValue(0) + RA) * work.Disp / RA
        Else
            Disp = ConstantTable2.ConstantKeyValue(9)
        End If
        ' TestType picks how the variance is taken at each limit. Type 0 reuses Disp for both,
        ' type 1 evaluates the same form with the limit ratio, and type 2 solves a quadratic per
        ' limit.
        Select Case work.TestType
            Case 0
                DispL = Disp
                DispU = Disp
            Case 1
                ' Lower limit: the squared term and divisor CL both carry RL, so the variance
                ' reflects a rate ratio fixed at RL. A zero CL or RA leads to the sentinel.
                numerator = (ConstantTable2.ConstantKeyValue(0) + work.RL * RA) ^ ConstantTable2.ConstantKeyValue(8)
                CL = work.T1 * work.RL * RA * (work.L1 + RA * work.L2a)
                If If(CL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                   If(RA = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    DispL = numerator / CL + (ConstantTable2.ConstantKeyValue(0) + RA) * work.Disp / RA
                Else
                    DispL = ConstantTable2.ConstantKeyValue(9)
                End If
                numerator = (ConstantTable2.ConstantKeyValue(0) + work.RU * RA) ^ ConstantTable2.ConstantKeyValue(8)
                CL = work.T1 * work.RU * RA * (work.L1 + RA * work.L2a)
                If If(CL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                   If(RA = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    DispU = numerator / CL + (ConstantTable2.ConstantKeyValue(0) + RA) * work.Disp / RA
                Else
                    DispU = ConstantTable2.ConstantKeyValue(9)
                End If
            ' Per limit, the quadratic coefficients combine Disp, T1, the limit ratio and both
            ' rates; d is the same for both limits.
            Case 2
                b = -work.Disp * work.T1 * work.RL * (ConstantTable2.ConstantKeyValue(0) + RA)
                c = work.Disp * work.T1 * (work.L1 * work.RL + RA * work.L2a) - (ConstantTable2.ConstantKeyValue(0) + RA * work.RL)
                d = work.L1 + RA * work.L2a
                discriminant = c ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * b * d
                ' A negative discriminant has no real root, so the variance at that limit is
                ' marked unusable. The root is taken as (Sqrt(discriminant) - c) / (2 * d), which stays
                ' finite when Disp is zero (b = 0, the Poisson case).
                If discriminant >= ConstantTable2.ConstantKeyValue(5) Then
                    CL = ConstantTable2.ConstantKeyValue(8) * d * work.T1
                    If If(CL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                       If(RA = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                       If(work.RL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        DispL = (Math.Sqrt(discriminant) - c) / CL * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (RA * work.RL)) + (ConstantTable2.ConstantKeyValue(0) + RA) * work.Disp / RA
                    Else
                        DispL = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    DispL = ConstantTable2.ConstantKeyValue(9)
                End If
                ' Upper limit repeats the lower-limit calculation with RU in place of RL.
                b = -work.Disp * work.T1 * work.RU * (ConstantTable2.ConstantKeyValue(0) + RA)
                c = work.Disp * work.T1 * (work.L1 * work.RU + RA * work.L2a) - (ConstantTable2.ConstantKeyValue(0) + RA * work.RU)
                d = work.L1 + RA * work.L2a
                discriminant = c ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * b * d
                If discriminant >= ConstantTable2.ConstantKeyValue(5) Then
                    CL = ConstantTable2.ConstantKeyValue(8) * d * work.T1
                    If If(CL = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                       If(RA = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                       If(work.RU = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        DispU = (Math.Sqrt(discriminant) - c) / CL * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (RA * work.RU)) + (ConstantTable2.ConstantKeyValue(0) + RA) * work.Disp / RA
                    Else
                        DispU = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    DispU = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select
        ' Power is computed only when Disp is positive, L1 passes the guard, and neither limit
        ' variance holds the sentinel; otherwise Power is the sentinel.
        If Disp > ConstantTable2.ConstantKeyValue(5) And
           If(work.L1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(DispL = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(DispU = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            ' T is the observed log rate ratio. With L1 = 2 and L2a = 3, T = log 1.5 ≈ 0.405. With
            ' RL = 0.8, distL ≈ 0.405 + 0.223 = 0.629.
            T = Math.Log(work.L2a / work.L1)
            logRL = Math.Log(work.RL)
            distL = T - logRL
            ' Each one-sided statistic scales the distance from the limit by sqrt(N1), subtracts
            ' the critical value times that limit's standard error, and divides by the overall
            ' standard error.
            zL = Math.Sqrt(work.N1) * distL - zAlpha * Math.Sqrt(DispL)
            zL /= Math.Sqrt(Disp)
            zL = ApproximationMath.StandardNormalCdf(zL)
            distU = Math.Log(work.RU) - T
            zU = Math.Sqrt(work.N1) * distU - zAlpha * Math.Sqrt(DispU)
            zU /= Math.Sqrt(Disp)
            zU = ApproximationMath.StandardNormalCdf(zU)
            ' Combines the two one-sided normal probabilities and then floors the result with
            ' Math.Max, so it cannot go below the guard constant.
            work.Power = zL + zU - ConstantTable2.ConstantKeyValue(0)
            work.Power = Math.Max(work.Power, ConstantTable2.ConstantKeyValue(5))
        Else
            work.Power = ConstantTable2.ConstantKeyValue(9)
        End If
        ' This is the only field written back to the caller's structure.
        target.Power = work.Power
    End Sub

    ''' <summary>
    ''' Reads one column of d into b, choosing the row for each field from the hash table. It clamps
    ''' and derives dependent fields, and writes the adjusted RL and RU back into d, so the caller's
    ''' matrix changes.
    ''' </summary>
    Private Sub LoadTestParameters(
        ByRef Column As Integer,
        ByRef b As PassStructures.Poisson2Structure,
        ByRef d(,) As Double)
        Select Case b.UseR
            Case PASS_2025.Enums._UseRType.N2
                ' N1 is raised to a table minimum when the entry is below it; N2 is taken from the
                ' second row as is.
                b.N1 = d(ConstantTable2.ConstantHashValue(2), Column)
                If b.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    b.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                b.N2 = d(ConstantTable2.ConstantHashValue(12), Column)
            Case PASS_2025.Enums._UseRType.R
                b.N1 = d(ConstantTable2.ConstantHashValue(2), Column)
                If b.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    b.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Under R the second row is a multiplier, for example N1 = 40 and 1.5 give N2 =
                ' 60.
                b.N2 = b.N1 * d(ConstantTable2.ConstantHashValue(12), Column)
            Case PASS_2025.Enums._UseRType.PercN1
                ' Under PercN1 the first row is a total: N1 is that total scaled by the second
                ' row's percentage, and N2 is the remainder, taken as an absolute value.
                b.N1 = d(ConstantTable2.ConstantHashValue(2), Column) * d(ConstantTable2.ConstantHashValue(12), Column) / ConstantTable2.ConstantKeyValue(10)
                If b.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    b.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                b.N2 = Math.Abs(d(ConstantTable2.ConstantHashValue(2), Column) - b.N1)
        End Select
        b.L1 = d(ConstantTable2.ConstantHashValue(8), Column)
        ' L2EntryType says whether the row holds L2a itself or the ratio RRa, and the other is
        ' derived from L1. With L1 = 2 and an entry of 3, the first choice gives RRa = 1.5 and the
        ' second gives L2a = 6.
        Select Case b.L2EntryType
            Case ConstantTable2.ConstantHashValue(26)
                b.L2a = d(ConstantTable2.ConstantHashValue(6), Column)
                b.RRa = b.L2a / b.L1
            Case ConstantTable2.ConstantHashValue(68)
                b.RRa = d(ConstantTable2.ConstantHashValue(6), Column)
                b.L2a = b.RRa * b.L1
        End Select
        b.RL = d(ConstantTable2.ConstantHashValue(24), Column)
        b.RU = d(ConstantTable2.ConstantHashValue(25), Column)
        ' LimitsEqual chooses which limit is entered. When only one is entered, the other is
        ' derived from it by division; otherwise both are kept. Entries equal to the guard are
        ' replaced by table values so the later logs and divisions stay defined.
        Select Case b.LimitsEqual
            Case ConstantTable2.ConstantHashValue(1)
                b.RU = Math.Abs(b.RU)
                If b.RU = ConstantTable2.ConstantKeyValue(5) Then
                    b.RU = ConstantTable2.ConstantKeyValue(21)
                End If
                b.RL = ConstantTable2.ConstantKeyValue(0) / b.RU
            Case ConstantTable2.ConstantHashValue(2)
                b.RL = Math.Abs(b.RL)
                If b.RL = ConstantTable2.ConstantKeyValue(5) Then
                    b.RL = ConstantTable2.ConstantKeyValue(83)
                End If
                b.RU = ConstantTable2.ConstantKeyValue(0) / b.RL
            Case Else
                b.RL = Math.Abs(b.RL)
                b.RU = Math.Abs(b.RU)
                If b.RL = ConstantTable2.ConstantKeyValue(5) Then
                    b.RL = ConstantTable2.ConstantKeyValue(83)
                End If
                If b.RU = ConstantTable2.ConstantKeyValue(5) Then
                    b.RU = ConstantTable2.ConstantKeyValue(21)
                End If
        End Select
        ' Writes back the adjusted limits so the matrix shows the values actually used.
        d(ConstantTable2.ConstantHashValue(24), Column) = b.RL
        d(ConstantTable2.ConstantHashValue(25), Column) = b.RU
        ' Power is loaded as the goal that FindN1 and FindN2 compare against.
        b.Alpha = d(ConstantTable2.ConstantHashValue(4), Column)
        b.T1 = d(ConstantTable2.ConstantHashValue(7), Column)
        b.Disp = d(ConstantTable2.ConstantHashValue(15), Column)
        b.Power = d(ConstantTable2.ConstantHashValue(1), Column)
    End Sub

    ''' <summary>
    ''' Named integer positions, numbered consecutively from Start = 0 to Height = 17.
    ''' </summary>
    Private Enum ParamIndex As Integer
        Start = 0
        Power = 1
        Limit = 2
        Lower = 3
        T1 = 4
        Upper = 5
        Scale = 6
        Shift = 7
        Gain = 8
        RU = 9
        Alpha = 10
        N = 11
        N1 = 12
        [Step] = 13
        R = 14
        Offset = 15
        Width = 16
        Height = 17
    End Enum
End Module
