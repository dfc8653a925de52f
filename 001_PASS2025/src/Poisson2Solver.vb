''' <summary>
''' Finds the group 1 size, group 2 size, alternative rate ratio or follow-up time at which a
''' two-group Poisson rate comparison reaches a target power, and loads a design from a table row.
''' Each search reads its target from design.Power, runs trials on a deep copy, and calls
''' ComputePower on that copy. An expanding phase grows the upper end until a trial meets the
''' target. A narrowing phase then moves lower or upper toward each other until the power gap falls
''' under a tolerance or a step limit is reached. Results are written back through the ByRef design
''' only on success; otherwise table markers replace the outputs. LoadRow fills the fields these
''' searches read, including the Power they treat as the target.
''' </summary>
Module Poisson2Solver
    ''' <summary>
    ''' Integer codes for the design's parameters, with 0 reserved for Unset; the values do not
    ''' follow declaration order, since Iterations is 16 while Limit and Tolerance take 17 and 18.
    ''' </summary>
    Private Enum PoissonParameter As Integer
        Unset = 0
        Power = 1
        TwoNodes = 2
        ThreeNodes = 3
        T1 = 4
        T2 = 5
        Alpha2 = 6
        H1 = 7
        H0 = 8
        Alpha = 9
        N = 10
        N1 = 11
        Exponent = 12
        R = 13
        Scale = 14
        Offset = 15
        Limit = 17
        Tolerance = 18
        Iterations = 16
    End Enum

    ''' <summary>
    ''' Solves for N1 at the target power held in design.Power, with N2 derived from N1 through
    ''' setting in the way UseR selects; on success, design holds the rounded N1, its N2 and the
    ''' power they achieve, which replaces the target.
    ''' </summary>
    Public Sub SolveForTargetPower(ByVal setting As Double, ByRef design As PassStructures.Poisson2Structure)
        Dim upperPower, lowerPower As Double
        ' Both ends start as table constants; if the very first trial already meets the target,
        ' the narrowing phase keeps this starting lower.
        Dim lower As Double = ConstantTable2.ConstantKeyValue(26)
        Dim upper As Double = ConstantTable2.ConstantKeyValue(19)
        Dim work As PassStructures.Poisson2Structure
        Dim found As Integer
        Dim iteration As Integer
        Dim bisection As Integer
        ' Trials run on a deep copy, so the caller's N1, N2 and target Power stay untouched until
        ' a result is accepted, and design.Power keeps serving as the target throughout.
        work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        found = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(1)
        ' Expanding phase: each pass tries upper, and if its power is still short, it moves lower
        ' to that size and grows upper by a table factor, so after any failed pass lower holds a
        ' size whose power fell short.
        Do
            work.N1 = upper
            ' N2 follows N1 by UseR: with N2 it is setting itself, with R it is N1 times setting
            ' (N1 40 and setting 1.5 give N2 60), and with PercN1 it is N1 times (a table constant
            ' minus setting) divided by setting; any other UseR leaves N2 as copied.
            Select Case work.UseR
                Case PASS_2025.Enums._UseRType.N2
                    work.N2 = setting
                Case PASS_2025.Enums._UseRType.R
                    work.N2 = work.N1 * setting
                Case PASS_2025.Enums._UseRType.PercN1
                    work.N2 = work.N1 * (ConstantTable2.ConstantKeyValue(10) - setting) / setting
            End Select
            ComputePower(work)
            ' The comparison is >=, so a trial exactly at the target counts as reaching it.
            If work.Power >= design.Power Then
                upper = work.N1
                found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            upper *= ConstantTable2.ConstantKeyValue(20)
            lower = work.N1
            ' Passing GlobalState.SampleSizeCeiling ends the search as not found, the same as running out of
            ' iterations.
            If lower > GlobalState.SampleSizeCeiling Then Exit Do
            iteration += ConstantTable2.ConstantHashValue(1)
        Loop While iteration <= ConstantTable2.ConstantHashValue(541)
        If found = ConstantTable2.ConstantHashValue(1) Then
            ' The recorded end powers start as table constants and are replaced as each side is
            ' evaluated, so the gap test always compares the latest values held.
            upperPower = ConstantTable2.ConstantKeyValue(20)
            lowerPower = ConstantTable2.ConstantKeyValue(27)
            bisection = ConstantTable2.ConstantHashValue(1)
            ' Narrowing phase: each trial sits at (lower + upper) divided by a table constant; a
            ' trial meeting the target becomes the new upper, otherwise the new lower, so upper
            ' stays a size known to reach the target.
            Do
                work.N1 = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                Select Case work.UseR
                    Case PASS_2025.Enums._UseRType.N2
                        work.N2 = setting
                    Case PASS_2025.Enums._UseRType.R
                        work.N2 = work.N1 * setting
                    Case PASS_2025.Enums._UseRType.PercN1
                        work.N2 = work.N1 * (ConstantTable2.ConstantKeyValue(10) - setting) / setting
                End Select
                ComputePower(work)
                If work.Power >= design.Power Then
                    upper = work.N1
                    upperPower = work.Power
                Else
                    lower = work.N1
                    lowerPower = work.Power
                End If
                ' Stops once the power difference between the two ends falls under a table
                ' tolerance; otherwise the step count bounds the loop.
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                bisection += ConstantTable2.ConstantHashValue(1)
            Loop While bisection <= ConstantTable2.ConstantHashValue(32)
            ' Rounding up the final upper gives an integer at or above a size that reached the
            ' target; for example, upper 37.2 gives N1 38, and with UseR R and setting 1.5, N2 57.
            design.N1 = Math.Ceiling(upper)
            ' N2 is recomputed from the rounded N1 rather than copied from work, so it matches the
            ' integer N1; the final ComputePower then overwrites the target in design.Power with
            ' the power actually achieved.
            Select Case design.UseR
                Case PASS_2025.Enums._UseRType.N2
                    design.N2 = setting
                Case PASS_2025.Enums._UseRType.R
                    design.N2 = design.N1 * setting
                Case PASS_2025.Enums._UseRType.PercN1
                    design.N2 = design.N1 * (ConstantTable2.ConstantKeyValue(10) - setting) / setting
            End Select
            ComputePower(design)
            Return
        End If
        ' Failure path: N1, Alpha and Power all receive the same table marker, and N2 is left as
        ' it was.
        design.N1 = ConstantTable2.ConstantKeyValue(9)
        design.Alpha = ConstantTable2.ConstantKeyValue(9)
        design.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Holds N1 fixed and searches N2 for the target in design.Power, using the same
    ''' expand-then-narrow scheme as SolveForTargetPower.
    ''' </summary>
    Public Sub SearchN2ForPower(ByRef design As PassStructures.Poisson2Structure)
        Dim upper As Double
        Dim lower As Double = ConstantTable2.ConstantKeyValue(26)
        Dim work As PassStructures.Poisson2Structure
        Dim found As Integer
        Dim iteration As Integer
        Dim upperPower, lowerPower As Double
        Dim bisection As Integer
        upper = ConstantTable2.ConstantKeyValue(19)
        ' UseR is overwritten on the caller's design before the copy, so the change persists
        ' whether or not the search succeeds.
        design.UseR = CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._UseRType)
        work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        found = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(1)
        Do
            ' Only N2 varies from trial to trial; N1 stays as supplied.
            work.N2 = upper
            ComputePower(work)
            If work.Power >= design.Power Then
                upper = work.N2
                found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            upper *= ConstantTable2.ConstantKeyValue(20)
            lower = work.N2
            ' Once the last size tried passes GlobalState.SampleSizeCeiling, the search ends as
            ' not found.
            If lower > GlobalState.SampleSizeCeiling Then Exit Do
            iteration += ConstantTable2.ConstantHashValue(1)
        Loop While iteration <= ConstantTable2.ConstantHashValue(541)
        If found = ConstantTable2.ConstantHashValue(1) Then
            upperPower = ConstantTable2.ConstantKeyValue(20)
            lowerPower = ConstantTable2.ConstantKeyValue(27)
            bisection = ConstantTable2.ConstantHashValue(1)
            Do
                work.N2 = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(work)
                If work.Power >= design.Power Then
                    upper = work.N2
                    upperPower = work.Power
                Else
                    lower = work.N2
                    lowerPower = work.Power
                End If
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                bisection += ConstantTable2.ConstantHashValue(1)
            Loop While bisection <= ConstantTable2.ConstantHashValue(32)
            ' N2 is rounded up, then power is recomputed on design itself, so design.Power ends as
            ' the achieved power for the integer N2.
            design.N2 = Math.Ceiling(upper)
            ComputePower(design)
            Return
        End If
        ' Failure marks N2, Alpha and Power with the table marker; N1 is unchanged.
        design.N2 = ConstantTable2.ConstantKeyValue(9)
        design.Alpha = ConstantTable2.ConstantKeyValue(9)
        design.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes power for the current N1, N2, T1, T2, L1, L21, RR0, RRa and Alpha and stores it in
    ''' design.Power, leaving every other field as passed. TestType picks one of five
    ''' normal-approximation formulas, and within each, L1 &lt; L21 decides which group's events and
    ''' exposure form the base; the other branch swaps the group roles and divides a table constant
    ''' by RRa and RR0 instead.
    ''' </summary>
    Private Sub ComputePower(ByRef design As PassStructures.Poisson2Structure)
        Dim work As PassStructures.Poisson2Structure
        Dim zCrit, zValue, ratio, events, shift, variance As Double
        Dim rateRatio, scaled As Double
        Dim nullRoot, altRoot, effect As Double
        Dim nullRoot2, altRoot2, effect2 As Double
        Dim total, relative, rootNum, rootDen As Double
        Dim exposure1, exposure2, exposure1b, exposure2b As Double
        ' Intermediate work happens on a copy; only Power is copied back at the end.
        work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        ' zCrit is the normal quantile of a table constant minus Alpha; for the AltHypo value
        ' matched here, Alpha is first divided by a table constant.
        If CInt(work.AltHypo) = ConstantTable2.ConstantHashValue(2) Then
            zCrit = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - work.Alpha / ConstantTable2.ConstantKeyValue(8))
        Else
            zCrit = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - work.Alpha)
        End If
        ' For a TestType outside 0 to 4, no case runs, so Power keeps the value it came in with.
        Select Case work.TestType
            Case 0
                If work.L1 < work.L21 Then
                    ' ratio is group 1 exposure T1*N1 over group 2 exposure T2*N2, and events is
                    ' group 1's expected count; for example, T1 2, N1 50, T2 2 and N2 100 give
                    ' ratio 0.5, and L1 0.3 gives events 30.
                    ratio = work.T1 * work.N1 / (work.T2 * work.N2)
                    events = work.L1 * work.T1 * work.N1
                    shift = events * (work.RRa - work.RR0) / ratio
                    variance = events * (ratio * work.RRa + work.RR0 * work.RR0) / (ratio * ratio)
                Else
                    ' Group 2 is the base here: ratio is inverted to T2*N2 over T1*N1, and events
                    ' use L21.
                    ratio = work.T2 * work.N2 / (work.T1 * work.N1)
                    events = work.L21 * work.T2 * work.N2
                    shift = events * (ConstantTable2.ConstantKeyValue(0) / work.RRa - ConstantTable2.ConstantKeyValue(0) / work.RR0) / ratio
                    variance = events * (ratio * ConstantTable2.ConstantKeyValue(0) / work.RRa + ConstantTable2.ConstantKeyValue(0) / work.RR0 * ConstantTable2.ConstantKeyValue(0) / work.RR0) / (ratio * ratio)
                End If
                ' Taking the absolute value before the square root keeps a negative estimate from
                ' producing NaN; variance then holds a standard deviation.
                variance = Math.Sqrt(Math.Abs(variance))
                ' Power is a table constant minus the normal CDF of (zCrit*sd - shift)/sd, so a
                ' larger shift relative to sd lowers zValue and raises the computed power.
                zValue = (zCrit * variance - shift) / variance
                work.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zValue)
            Case 1
                If work.L1 < work.L21 Then
                    ratio = work.T1 * work.N1 / (work.T2 * work.N2)
                    events = work.L1 * work.T1 * work.N1
                    scaled = work.RR0 / ratio
                    rateRatio = work.RR0 / work.RRa
                    ' The critical value is scaled by nullRoot and the effect is divided by
                    ' altRoot, so the null and alternative spreads differ, unlike case 0, which
                    ' uses one spread for both.
                    effect = Math.Sqrt(scaled * events) * (ConstantTable2.ConstantKeyValue(0) - rateRatio)
                    nullRoot = Math.Sqrt(rateRatio * rateRatio + rateRatio * scaled)
                    altRoot = Math.Sqrt(rateRatio * (ConstantTable2.ConstantKeyValue(0) + rateRatio * scaled))
                    zValue = (zCrit * nullRoot - effect) / altRoot
                Else
                    ratio = work.T2 * work.N2 / (work.T1 * work.N1)
                    events = work.L21 * work.T2 * work.N2
                    scaled = ConstantTable2.ConstantKeyValue(0) / work.RR0 / ratio
                    rateRatio = work.RRa / work.RR0
                    effect2 = Math.Sqrt(scaled * events) * (ConstantTable2.ConstantKeyValue(0) - rateRatio)
                    nullRoot2 = Math.Sqrt(rateRatio * rateRatio + rateRatio * scaled)
                    altRoot2 = Math.Sqrt(rateRatio * (ConstantTable2.ConstantKeyValue(0) + rateRatio * scaled))
                    zValue = (zCrit * nullRoot2 - effect2) / altRoot2
                End If
                work.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zValue)
            Case 2
                If work.L1 < work.L21 Then
                    ratio = work.T1 * work.N1 / (work.T2 * work.N2)
                    events = work.L1 * work.T1 * work.N1
                    shift = work.RRa / work.RR0
                    ' Only a ratio above the table threshold is logged; otherwise shift takes a
                    ' fixed table value, so Math.Log is never applied to ratios at or below that
                    ' threshold.
                    If shift > ConstantTable2.ConstantKeyValue(5) Then
                        shift = Math.Log(shift)
                    Else
                        shift = ConstantTable2.ConstantKeyValue(179)
                    End If
                    ' Expected events sit in the denominator, so the spread falls as sample sizes
                    ' or follow-up grow, and the computed power rises.
                    variance = (ratio + work.RRa) / (work.RRa * events)
                Else
                    ratio = work.T2 * work.N2 / (work.T1 * work.N1)
                    events = work.L21 * work.T2 * work.N2
                    shift = work.RR0 / work.RRa
                    If shift > ConstantTable2.ConstantKeyValue(5) Then
                        shift = Math.Log(shift)
                    Else
                        shift = ConstantTable2.ConstantKeyValue(179)
                    End If
                    variance = (ratio + ConstantTable2.ConstantKeyValue(0) / work.RRa) / (ConstantTable2.ConstantKeyValue(0) / work.RRa * events)
                End If
                variance = Math.Sqrt(Math.Abs(variance))
                zValue = (zCrit * variance - shift) / variance
                work.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zValue)
            Case 3
                If work.L1 < work.L21 Then
                    ratio = work.T1 * work.N1 / (work.T2 * work.N2)
                    events = work.L1 * work.T1 * work.N1
                    shift = work.RRa / work.RR0
                    If shift > ConstantTable2.ConstantKeyValue(5) Then
                        shift = Math.Log(shift)
                    Else
                        shift = ConstantTable2.ConstantKeyValue(179)
                    End If
                    ' Same log-ratio shift as case 2, but the variance combines the exposure ratio
                    ' and RR0 in both directions and divides by a factor built from RRa and the
                    ' ratio.
                    variance = (ConstantTable2.ConstantKeyValue(8) + ratio / work.RR0 + work.RR0 / ratio) / ((ConstantTable2.ConstantKeyValue(0) + work.RRa / ratio) * events)
                Else
                    ratio = work.T2 * work.N2 / (work.T1 * work.N1)
                    events = work.L21 * work.T2 * work.N2
                    shift = work.RR0 / work.RRa
                    If shift > ConstantTable2.ConstantKeyValue(5) Then
                        shift = Math.Log(shift)
                    Else
                        shift = ConstantTable2.ConstantKeyValue(179)
                    End If
                    variance = (ConstantTable2.ConstantKeyValue(8) + ratio / (ConstantTable2.ConstantKeyValue(0) / work.RR0) + ConstantTable2.ConstantKeyValue(0) / work.RR0 / ratio) / ((ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / work.RRa / ratio) * events)
                End If
                variance = Math.Sqrt(Math.Abs(variance))
                zValue = (zCrit * variance - shift) / variance
                work.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zValue)
            ' Case 4 adds a table constant to the expected count and works on square roots of the
            ' rate ratio; its power is the normal CDF of zValue directly, with the effect term
            ' gap*sqrt(total) positive in the numerator, rather than a constant minus the CDF.
            Case 4
                If work.L1 < work.L21 Then
                    exposure1 = work.T1 * work.N1
                    exposure2 = work.T2 * work.N2
                    total = work.L1 * exposure1 + ConstantTable2.ConstantKeyValue(180)
                    ratio = exposure1 / exposure2
                    scaled = work.RR0 / ratio
                    rateRatio = work.RR0 / work.RRa
                Else
                    exposure1b = work.T1 * work.N1
                    exposure2b = work.T2 * work.N2
                    total = work.L21 * exposure2b + ConstantTable2.ConstantKeyValue(180)
                    ratio = exposure2b / exposure1b
                    scaled = ConstantTable2.ConstantKeyValue(0) / work.RR0 / ratio
                    rateRatio = work.RRa / work.RR0
                End If
                relative = rateRatio / scaled
                ' gap uses the absolute distance of sqrt(rateRatio) from a table constant, so the
                ' direction of the effect does not change it; Math.Abs inside the two roots below
                ' keeps them real.
                Dim gap As Double = ConstantTable2.ConstantKeyValue(8) * Math.Abs(ConstantTable2.ConstantKeyValue(0) - Math.Sqrt(rateRatio))
                rootNum = Math.Sqrt(Math.Abs(relative + rateRatio))
                rootDen = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) + relative))
                zValue = (gap * Math.Sqrt(total) - zCrit * rootNum) / rootDen
                work.Power = ApproximationMath.StandardNormalCdf(zValue)
        End Select
        ' Only Power leaves this method; the copy's other fields are discarded.
        design.Power = work.Power
    End Sub

    ''' <summary>
    ''' Solves for the alternative rate ratio RRa that reaches the target in design.Power, keeping
    ''' L21 equal to RRa*L1 on every trial; on success, it writes back Power, RRa, L21 and VE1.
    ''' </summary>
    Public Sub SearchRatioByDirection(ByRef design As PassStructures.Poisson2Structure)
        Dim direction As PASS_2025.Enums._Search = design.RatioSearchDirection
        Dim lower, upper As Double
        Dim work As PassStructures.Poisson2Structure
        Dim found As Integer
        Dim iteration As Integer
        Dim upperPower, lowerPower As Double
        Dim bisection As Integer
        Dim passRatio, failRatio As Double
        Dim trial As PassStructures.Poisson2Structure
        Dim testType As Integer
        Dim failPower, passPower As Double
        Dim step2 As Integer
        ' A zero direction uses a fixed pass/fail bracket, and a direction equal to
        ' ConstantHashValue(1) expands upward from VE0; any other nonzero direction leaves design
        ' as given.
        If CInt(direction) <> 0 Then
            If CInt(direction) = ConstantTable2.ConstantHashValue(1) Then
                ' Both ends start as multiples of VE0 by table constants, so the bracket scales
                ' with the null value.
                lower = design.VE0 * ConstantTable2.ConstantKeyValue(181)
                upper = design.VE0 * ConstantTable2.ConstantKeyValue(20)
                work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
                found = ConstantTable2.ConstantHashValue(0)
                iteration = ConstantTable2.ConstantHashValue(1)
                Do
                    work.RRa = upper
                    ' L21 is rebuilt from each trial RRa; without this, ComputePower would keep
                    ' the original L21 and its L1 < L21 branch choice.
                    work.L21 = work.RRa * work.L1
                    ComputePower(work)
                    If work.Power >= design.Power Then
                        upper = work.RRa
                        found = ConstantTable2.ConstantHashValue(1)
                        Exit Do
                    End If
                    upper *= ConstantTable2.ConstantKeyValue(20)
                    lower = work.RRa
                    ' Unlike the size searches, no ceiling check applies here; only the pass count
                    ' bounds the expansion.
                    iteration += ConstantTable2.ConstantHashValue(1)
                Loop While iteration <= ConstantTable2.ConstantHashValue(541)
                If found = ConstantTable2.ConstantHashValue(1) Then
                    upperPower = ConstantTable2.ConstantKeyValue(20)
                    lowerPower = ConstantTable2.ConstantKeyValue(27)
                    bisection = ConstantTable2.ConstantHashValue(1)
                    Do
                        work.RRa = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                        work.L21 = work.RRa * work.L1
                        ComputePower(work)
                        If work.Power >= design.Power Then
                            upper = work.RRa
                            upperPower = work.Power
                        Else
                            lower = work.RRa
                            lowerPower = work.Power
                        End If
                        If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                        bisection += ConstantTable2.ConstantHashValue(1)
                    Loop While bisection <= ConstantTable2.ConstantHashValue(32)
                    ' The accepted ratio is the final upper, left unrounded; for example, RRa 0.6
                    ' with L1 0.5 gives L21 0.3, and power is recomputed there before fields are
                    ' copied back.
                    work.RRa = upper
                    work.L21 = work.RRa * work.L1
                    ComputePower(work)
                    design.Power = work.Power
                    design.L21 = work.L21
                    design.RRa = work.RRa
                    ' VE1 is kept as a table constant minus RRa, the same relation LoadRow uses.
                    design.VE1 = ConstantTable2.ConstantKeyValue(0) - design.RRa
                    Return
                End If
                ' Failure marks Alpha, Power, RRa, VE1 and L21; RR0, L20 and VE0 keep their
                ' values.
                design.Alpha = ConstantTable2.ConstantKeyValue(9)
                design.Power = ConstantTable2.ConstantKeyValue(9)
                design.RRa = ConstantTable2.ConstantKeyValue(9)
                design.VE1 = ConstantTable2.ConstantKeyValue(9)
                design.L21 = ConstantTable2.ConstantKeyValue(9)
                Return
            End If
        Else
            testType = design.TestType
            Select Case testType
                ' The starting pass ratio depends on TestType: types 0 through
                ' ConstantHashValue(1), and ConstantHashValue(12), take one table value, and all
                ' others take another.
                Case 0 To ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)
                    passRatio = ConstantTable2.ConstantKeyValue(26)
                Case Else
                    passRatio = ConstantTable2.ConstantKeyValue(45)
            End Select
            ' failRatio is VE0 times a table constant; both ends are fixed, with no expanding
            ' phase.
            failRatio = design.VE0 * ConstantTable2.ConstantKeyValue(81)
            trial = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
            trial.RRa = passRatio
            trial.L21 = trial.RRa * trial.L1
            ComputePower(trial)
            ' Narrowing runs only when the pass end strictly exceeds the target power; equality or
            ' a shortfall goes straight to the failure markers.
            If trial.Power > design.Power Then
                failPower = ConstantTable2.ConstantKeyValue(27)
                passPower = ConstantTable2.ConstantKeyValue(20)
                step2 = ConstantTable2.ConstantHashValue(1)
                Do
                    ' Trials sit at (passRatio + failRatio) over a table constant; meeting the
                    ' target moves passRatio, otherwise failRatio, so passRatio stays a ratio
                    ' known to reach the target.
                    trial.RRa = (passRatio + failRatio) / ConstantTable2.ConstantKeyValue(8)
                    trial.L21 = trial.RRa * trial.L1
                    ComputePower(trial)
                    If trial.Power >= design.Power Then
                        passRatio = trial.RRa
                        passPower = trial.Power
                    Else
                        failRatio = trial.RRa
                        failPower = trial.Power
                    End If
                    If passPower - failPower < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                    step2 += ConstantTable2.ConstantHashValue(1)
                Loop While step2 <= ConstantTable2.ConstantHashValue(32)
                ' The result is the final passRatio, recomputed with its matching L21 before being
                ' written back.
                trial.RRa = passRatio
                trial.L21 = trial.RRa * trial.L1
                ComputePower(trial)
                design.Power = trial.Power
                design.RRa = trial.RRa
                design.VE1 = ConstantTable2.ConstantKeyValue(0) - design.RRa
                design.L21 = trial.L21
                Return
            End If
            ' Failure marks the same five fields as the upward branch.
            design.Alpha = ConstantTable2.ConstantKeyValue(9)
            design.Power = ConstantTable2.ConstantKeyValue(9)
            design.RRa = ConstantTable2.ConstantKeyValue(9)
            design.VE1 = ConstantTable2.ConstantKeyValue(9)
            design.L21 = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Solves for a common follow-up time: T2 is tied to T1 on every trial, and both are written
    ''' back. Unlike the N searches, the result is not rounded and there is no SampleSizeCeiling limit.
    ''' </summary>
    Public Sub SearchT1ForPower(ByRef design As PassStructures.Poisson2Structure)
        Dim upperPower, lowerPower As Double
        ' The bracket starts from table constants, not from the incoming T1, so supplied follow-up
        ' times do not seed the search.
        Dim lower As Double = ConstantTable2.ConstantKeyValue(40)
        Dim upper As Double = ConstantTable2.ConstantKeyValue(20)
        Dim work As PassStructures.Poisson2Structure
        Dim found As Integer
        Dim iteration As Integer
        Dim bisection As Integer
        work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        found = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(1)
        Do
            work.T1 = upper
            ' Setting T2 from T1 on every trial means ComputePower always sees equal follow-up in
            ' both groups.
            work.T2 = work.T1
            ComputePower(work)
            If work.Power >= design.Power Then
                upper = work.T1
                found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            upper *= ConstantTable2.ConstantKeyValue(20)
            lower = work.T1
            iteration += ConstantTable2.ConstantHashValue(1)
        Loop While iteration <= ConstantTable2.ConstantHashValue(541)
        If found = ConstantTable2.ConstantHashValue(1) Then
            upperPower = ConstantTable2.ConstantKeyValue(20)
            lowerPower = ConstantTable2.ConstantKeyValue(27)
            bisection = ConstantTable2.ConstantHashValue(1)
            Do
                work.T1 = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                work.T2 = work.T1
                ComputePower(work)
                If work.Power >= design.Power Then
                    upper = work.T1
                    upperPower = work.Power
                Else
                    lower = work.T1
                    lowerPower = work.Power
                End If
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                bisection += ConstantTable2.ConstantHashValue(1)
            Loop While bisection <= ConstantTable2.ConstantHashValue(32)
            ' Power is recomputed at the final upper, with T2 equal to it, before Power, T1 and T2
            ' are copied back.
            work.T1 = upper
            work.T2 = work.T1
            ComputePower(work)
            design.Power = work.Power
            design.T1 = work.T1
            design.T2 = work.T2
            Return
        End If
        ' Failure marks Power, T1 and T2, and Alpha is left as supplied, unlike the N searches.
        design.Power = ConstantTable2.ConstantKeyValue(9)
        design.T1 = ConstantTable2.ConstantKeyValue(9)
        design.T2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Fills design from one row of table, where the first index picks a column through
    ''' ConstantHashValue and the second is row; row is only read. Sizes, rates or VE values, Alpha,
    ''' T1, T2 and the target Power all come from that row.
    ''' </summary>
    Private Sub LoadRow(ByRef row As Integer, ByRef design As PassStructures.Poisson2Structure, ByRef table(,) As Double)
        ' How N1 and N2 are formed depends on the UseR already set on design: the second column is
        ' read as N2 itself, as a multiplier of N1, or as a share of a total.
        Select Case design.UseR
            Case PASS_2025.Enums._UseRType.N2
                design.N1 = table(ConstantTable2.ConstantHashValue(2), row)
                ' N1 is held at or above a table floor in every UseR case; N2 is not clamped.
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    design.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                design.N2 = table(ConstantTable2.ConstantHashValue(12), row)
            Case PASS_2025.Enums._UseRType.R
                design.N1 = table(ConstantTable2.ConstantHashValue(2), row)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    design.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                design.N2 = design.N1 * table(ConstantTable2.ConstantHashValue(12), row)
            Case PASS_2025.Enums._UseRType.PercN1
                ' PercN1 treats the first column as a total and scales it by the second over a
                ' table constant; N2 is the remainder, kept non-negative by Math.Abs, so total 200
                ' and N1 80 give N2 120.
                design.N1 = table(ConstantTable2.ConstantHashValue(2), row) * table(ConstantTable2.ConstantHashValue(12), row) / ConstantTable2.ConstantKeyValue(10)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    design.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                design.N2 = Math.Abs(table(ConstantTable2.ConstantHashValue(2), row) - design.N1)
        End Select
        design.L1 = table(ConstantTable2.ConstantHashValue(8), row)
        ' L2EntryType picks whether the row gives group 2 rates or VE values; for any other type,
        ' L21, L20, RR0, RRa, VE0 and VE1 keep their previous values.
        Dim entryType As Integer = design.L2EntryType
        If entryType = ConstantTable2.ConstantHashValue(67) Then
            design.L21 = table(ConstantTable2.ConstantHashValue(6), row)
            design.L20 = table(ConstantTable2.ConstantHashValue(24), row)
            ' Rate ratios are group 2 rates over L1, so L1 2 and L21 1.5 give RRa 0.75; VE values
            ' are a table constant minus these ratios.
            design.RR0 = design.L20 / design.L1
            design.RRa = design.L21 / design.L1
            design.VE1 = ConstantTable2.ConstantKeyValue(0) - design.RRa
            design.VE0 = ConstantTable2.ConstantKeyValue(0) - design.RR0
        ElseIf entryType = ConstantTable2.ConstantHashValue(26) Then
            design.VE1 = table(ConstantTable2.ConstantHashValue(6), row)
            design.VE0 = table(ConstantTable2.ConstantHashValue(24), row)
            ' In the reverse direction, ratios come from the VE values and rates are rebuilt as
            ' ratio times L1, so both entry types leave all six fields consistent.
            design.RR0 = ConstantTable2.ConstantKeyValue(0) - design.VE0
            design.RRa = ConstantTable2.ConstantKeyValue(0) - design.VE1
            design.L21 = design.RRa * design.L1
            design.L20 = design.RR0 * design.L1
        End If
        design.Alpha = table(ConstantTable2.ConstantHashValue(25), row)
        design.T1 = table(ConstantTable2.ConstantHashValue(7), row)
        design.T2 = table(ConstantTable2.ConstantHashValue(15), row)
        ' The Power read here is the target that the search methods compare against and later
        ' overwrite.
        design.Power = table(ConstantTable2.ConstantHashValue(1), row)
    End Sub
End Module
