' Computes power for a comparison of two rates on the log scale using a normal approximation, and
' searches for the sample size that reaches a target power. LoadRow fills a Poisson2Structure from
' one row of ArrayCR, including the target in Power. SolvePower turns N1, N2, L1, L2a, T1, Disp
' and RR0 into an achieved Power. SolveN1 and SolveN2 call SolvePower repeatedly on a DeepCopy
' result: they first grow the size geometrically until the target is met, then bisect between the
' last failing size and the first passing one. Each search ends with a rounded-up size and a final
' SolvePower, so the stored power matches the stored size.
Imports PASS_2025.Enums

Module PoissonSolver7
    Private Enum Poisson2Column
        Column0
        Power
        Column2
        Column3
        T1
        Column5
        Column6
        Column7
        Column8
        Alpha
        N
        N1
        Column12
        R
        Column14
        Column15
        Column16
    End Enum

    ''' <summary>
    ''' Finds the smallest N1 whose power reaches intN2.Power. The alpha argument links N2 to N1
    ''' according to UseR: it is a fixed N2, a ratio with N2 = N1 * alpha, or for PercN1 gives N2 =
    ''' N1 * (ConstantKeyValue(10) - alpha) / alpha. The search runs on new1, and each computed
    ''' power is compared with intN2.Power as the target. If the growth phase never meets the
    ''' target, N1, Alpha and Power on intN2 are all set to ConstantKeyValue(9).
    ''' </summary>
    Private Sub SolveN1(ByVal alpha As Double, ByRef intN2 As PassStructures.Poisson2Structure)
        Dim T1 As Double
        Dim N1 As Double
        Dim Disp As Double
        Dim T2 As Double
        Disp = ConstantTable2.ConstantKeyValue(26)
        N1 = ConstantTable2.ConstantKeyValue(19)
        Dim new1 As PassStructures.Poisson2Structure = CType(WindowHelpers.DeepCopy(intN2), PassStructures.Poisson2Structure)
        With new1
            Dim Loop2, Loop1 As Integer
            Loop1 = ConstantTable2.ConstantHashValue(0)
            Loop2 = ConstantTable2.ConstantHashValue(1)
            ' Growth phase: N1 is multiplied by a fixed factor until power reaches the target, N1
            ' passes GlobalState.SampleSizeCeiling, or the iteration cap runs out. Disp keeps the last N1 that
            ' fell short, which becomes the lower bracket.
            Do
                .N1 = N1
                Select Case .UseR
                    Case _UseRType.N2
                        .N2 = alpha
                    Case _UseRType.R
                        .N2 = .N1 * alpha
                    Case _UseRType.PercN1
                        .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
                End Select
                SolvePower(new1)
                If .Power >= intN2.Power Then
                    N1 = .N1
                    Loop1 = ConstantTable2.ConstantHashValue(1)
                    Exit Do

                End If
                N1 = N1 * ConstantTable2.ConstantKeyValue(20)
                Disp = .N1
                If Disp > GlobalState.SampleSizeCeiling Then Exit Do
                Loop2 = Loop2 + ConstantTable2.ConstantHashValue(1)
            Loop While Loop2 <= ConstantTable2.ConstantHashValue(541)

            ' Bisects between Disp, the last N1 that fell short, and N1, the first that met the
            ' target. Each midpoint replaces the end with the same outcome, so N1 always holds a
            ' size that met the target. T1 and T2 track the powers at the upper and lower ends,
            ' and the loop stops when their gap drops below ConstantKeyValue(29) or after
            ' ConstantHashValue(32) steps.
            If Loop1 = ConstantTable2.ConstantHashValue(1) Then
                T1 = ConstantTable2.ConstantKeyValue(20)
                T2 = ConstantTable2.ConstantKeyValue(27)
                Dim LoopD As Integer
                For LoopD = 1 To ConstantTable2.ConstantHashValue(32)
                    .N1 = (Disp + N1) / ConstantTable2.ConstantKeyValue(8)
                    Select Case .UseR
                        Case _UseRType.N2 : .N2 = alpha
                        Case _UseRType.R : .N2 = .N1 * alpha
                        Case _UseRType.PercN1
                            .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
                    End Select
                    SolvePower(new1)
                    If .Power >= intN2.Power Then
                        N1 = .N1
                        T1 = .Power
                    Else
                        Disp = .N1
                        T2 = .Power
                    End If
                    If T1 - T2 < ConstantTable2.ConstantKeyValue(29) Then Exit For
                Next
                ' N1 is rounded up to a whole size no smaller than the passing value found, and N2
                ' is rebuilt from the rounded N1 so the pair stays consistent. The final
                ' SolvePower overwrites intN2.Power, so the target is replaced by the power
                ' actually reached.
                intN2.N1 = System.Math.Ceiling(N1)
                'Trim off resulting fraction first
                Select Case intN2.UseR
                    Case _UseRType.N2
                        intN2.N2 = alpha

                    Case _UseRType.R
                        intN2.N2 = intN2.N1 * alpha
                    Case _UseRType.PercN1
                        intN2.N2 = intN2.N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
                End Select
                SolvePower(intN2)
                Exit Sub
            End If

            intN2.N1 = ConstantTable2.ConstantKeyValue(9)
            intN2.Alpha = ConstantTable2.ConstantKeyValue(9)
            intN2.Power = ConstantTable2.ConstantKeyValue(9)
        End With
    End Sub

    ''' <summary>
    ''' Runs the same grow-then-bisect search as SolveN1, but varies N2 directly and leaves N1 as
    ''' loaded. UseR is set from ConstantHashValue(0) before new3 is made, so new3 is made with that
    ''' setting already in place. new1 and new2 hold the powers at the upper and lower ends, and
    ''' Loop2 is reused as the bisection counter. On failure, N2, Alpha and Power are set to
    ''' ConstantKeyValue(9).
    ''' </summary>
    Private Sub SolveN2(ByRef intN2 As PassStructures.Poisson2Structure)
        Dim Disp As Double
        Dim N1 As Double
        Dim Loop1 As Integer
        Dim Loop2 As Integer
        Dim new1 As Double
        Dim new2 As Double
        Dim new3 As PassStructures.Poisson2Structure
        Disp = ConstantTable2.ConstantKeyValue(26)
        N1 = ConstantTable2.ConstantKeyValue(19)
        With intN2
            .UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)
            new3 = CType(WindowHelpers.DeepCopy(intN2), PassStructures.Poisson2Structure)
            With new3

                Loop1 = ConstantTable2.ConstantHashValue(0)
                Loop2 = ConstantTable2.ConstantHashValue(1)
                Do
                    .N2 = N1
                    SolvePower(new3)
                    If .Power >= intN2.Power Then
                        N1 = .N2
                        Loop1 = ConstantTable2.ConstantHashValue(1)
                        Exit Do
                    End If
                    N1 = N1 * ConstantTable2.ConstantKeyValue(20)
                    Disp = .N2
                    If Disp > GlobalState.SampleSizeCeiling Then Exit Do
                    Loop2 = Loop2 + ConstantTable2.ConstantHashValue(1)
                Loop While Loop2 <= ConstantTable2.ConstantHashValue(541)
                If Loop1 = ConstantTable2.ConstantHashValue(1) Then
                    new1 = ConstantTable2.ConstantKeyValue(20)
                    new2 = ConstantTable2.ConstantKeyValue(27)
                    For Loop2 = 1 To ConstantTable2.ConstantHashValue(32)
                        .N2 = (Disp + N1) / ConstantTable2.ConstantKeyValue(8)
                        SolvePower(new3)
                        If .Power >= intN2.Power Then
                            N1 = .N2
                            new1 = .Power
                        Else
                            Disp = .N2
                            new2 = .Power
                        End If
                        If new1 - new2 < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next
                    ' The N2 found is rounded up, and SolvePower runs on intN2 itself, so its
                    ' Power becomes the power at that whole size rather than the target.
                    intN2.N2 = System.Math.Ceiling(N1)
                    SolvePower(intN2)
                Else
                    intN2.N2 = ConstantTable2.ConstantKeyValue(9)
                    intN2.Alpha = ConstantTable2.ConstantKeyValue(9)
                    intN2.Power = ConstantTable2.ConstantKeyValue(9)
                End If
            End With

        End With

    End Sub

    ''' <summary>
    ''' Works on a DeepCopy result and copies only Power back to intN2, so N1, N2 and the other
    ''' inputs keep the values they came in with. The critical z comes from StandardNormalQuantile:
    ''' at Alpha for OneTail1, at its complement for OneTail2, and at the complement of Alpha /
    ''' ConstantKeyValue(8) for TwoTail.
    ''' </summary>
    Private Sub SolvePower(ByRef intN2 As PassStructures.Poisson2Structure)
        Dim alpha As Double : Dim temp As Double
        Dim X As Double
        Dim stdev As Double
        Dim powerX As Double
        Dim denom As Double
        Dim L2alt As Double
        Dim len1 As Double
        Dim len2 As Double
        Dim incr As Double
        Dim len3 As Double
        Dim tempalt As _AltHypo2
        Dim work As PassStructures.Poisson2Structure = CType(WindowHelpers.DeepCopy(intN2), PassStructures.Poisson2Structure)
        With work
            Select Case .AltHypo
                Case _AltHypo2.OneTail1
                    alpha = ApproximationMath.StandardNormalQuantile(.Alpha)
                Case _AltHypo2.OneTail2
                    alpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha)
                Case _AltHypo2.TwoTail
                    alpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha / ConstantTable2.ConstantKeyValue(8))
            End Select
            ' L2alt is the ratio of N2 to N1. When N1 is not above ConstantKeyValue(5), L2alt
            ' becomes ConstantKeyValue(5), which also fails the check below and sends stdev to
            ' ConstantKeyValue(9).
            If .N1 > ConstantTable2.ConstantKeyValue(5) Then
                L2alt = .N2 / .N1
            Else
                L2alt = ConstantTable2.ConstantKeyValue(5)
            End If
            If (.T1 <> ConstantTable2.ConstantKeyValue(5)) And (.L1 <> ConstantTable2.ConstantKeyValue(5)) And (.L2a <> ConstantTable2.ConstantKeyValue(5)) And (L2alt <> ConstantTable2.ConstantKeyValue(5)) Then
                temp = 0
            Else
                temp = 1
            End If
            ' stdev is computed only when T1, L1, L2a and L2alt all differ from
            ' ConstantKeyValue(5), since each of them sits in a divisor. It is Disp / T1 times the
            ' sum of ConstantKeyValue(0) / L1 and ConstantKeyValue(0) / (L2alt * L2a).
            If temp = 0 Then
                stdev = .Disp / .T1 * (ConstantTable2.ConstantKeyValue(0) / .L1 + ConstantTable2.ConstantKeyValue(0) / (L2alt * .L2a))
            Else
                stdev = ConstantTable2.ConstantKeyValue(9)
            End If
            ' Variance takes stdev as denom. StdDev builds denom as Disp * (ConstantKeyValue(0) +
            ' RR0 * L2alt) raised to ConstantKeyValue(8), divided by T1 * RR0 * L2alt * (L1 +
            ' L2alt * L2a). When that divisor equals ConstantKeyValue(5), denom is set to
            ' ConstantKeyValue(9) and the jump to PAS skips the division. Any other TestType
            ' leaves denom at its default of 0.
            Select Case .TestType
                Case _TestType2.Variance
                    denom = stdev
                Case _TestType2.StdDev
                    len2 = .Disp * Math.Pow((ConstantTable2.ConstantKeyValue(0) + .RR0 * L2alt), ConstantTable2.ConstantKeyValue(8))
                    len3 = (.T1 * .RR0 * L2alt * (.L1 + L2alt * .L2a)) 'used on both sides of '='. Just do once
                    If len3 = ConstantTable2.ConstantKeyValue(5) Then
                        denom = ConstantTable2.ConstantKeyValue(9)
                        GoTo PAS
                    End If
                    denom = len2 / len3
            End Select

PAS:
            ' Power is computed only when stdev, denom, L1 and L2a all exceed ConstantKeyValue(5);
            ' otherwise Power is ConstantKeyValue(5). len1 is Sqrt(N1) times the gap between log
            ' RR0 and log(L2a / L1). Each tail turns (len1 minus or plus alpha * Sqrt(denom)) /
            ' Sqrt(stdev) into a normal CDF value, and TwoTail adds the lower CDF to the
            ' upper-tail complement.
            If (stdev > ConstantTable2.ConstantKeyValue(5)) And (denom > ConstantTable2.ConstantKeyValue(5)) And (.L1 > ConstantTable2.ConstantKeyValue(5)) And (.L2a > ConstantTable2.ConstantKeyValue(5)) Then
                len1 = Math.Sqrt(.N1) * (System.Math.Log(.RR0) - System.Math.Log(.L2a / .L1))
                tempalt = .AltHypo
                Select Case tempalt
                    Case _AltHypo2.OneTail1
                        incr = (len1 - alpha * Math.Sqrt(denom)) / Math.Sqrt(stdev)
                        .Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(incr)
                    Case _AltHypo2.OneTail2
                        incr = (len1 - alpha * Math.Sqrt(denom)) / Math.Sqrt(stdev)
                        .Power = ApproximationMath.StandardNormalCdf(incr)
                    Case _AltHypo2.TwoTail
                        powerX = (len1 - alpha * Math.Sqrt(denom)) / Math.Sqrt(stdev)

                        X = (len1 + alpha * Math.Sqrt(denom)) / Math.Sqrt(stdev)
                        .Power = ApproximationMath.StandardNormalCdf(powerX) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(X)
                End Select
            Else
                .Power = ConstantTable2.ConstantKeyValue(5)
            End If

        End With

        intN2.Power = work.Power
    End Sub

    ''' <summary>
    ''' Fills intN2 from row X of ArrayCR, with every column position taken from
    ''' ConstantTable2.ConstantHashValue. For the N2 and R settings, N1 is read directly, and N2 is
    ''' read as is or taken as N1 times the row ratio. For PercN1, the row total is split: N1 is the
    ''' total times the percentage over ConstantKeyValue(10), and N2 is the absolute remainder. Any
    ''' other UseR keeps the sizes already in intN2.
    ''' </summary>
    Private Sub LoadRow(ByRef X As Integer, ByRef intN2 As PassStructures.Poisson2Structure, ByRef ArrayCR As Double(,))
        With intN2
            Select Case .UseR
                Case _UseRType.N2
                    .N1 = ArrayCR(ConstantTable2.ConstantHashValue(2), X)
                    ' N1 is raised to ConstantKeyValue(0) when it is below that value. In the R
                    ' case this happens before N2 is derived, so N2 scales the raised N1.
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = ArrayCR(ConstantTable2.ConstantHashValue(12), X)
                Case _UseRType.R
                    .N1 = ArrayCR(ConstantTable2.ConstantHashValue(2), X)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = .N1 * ArrayCR(ConstantTable2.ConstantHashValue(12), X)
                Case _UseRType.PercN1
                    .N1 = ArrayCR(ConstantTable2.ConstantHashValue(2), X) * ArrayCR(ConstantTable2.ConstantHashValue(12), X) / ConstantTable2.ConstantKeyValue(10)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = Math.Abs(ArrayCR(ConstantTable2.ConstantHashValue(2), X) - .N1)
                Case Else ' Case Done, to not modify values
            End Select
            .L1 = ArrayCR(ConstantTable2.ConstantHashValue(8), X)
            ' One of L2a or RRa is read and the other is derived from L1, so L2a = RRa * L1 holds
            ' after either branch; L1 = 4 with an entered RR of 1.5 gives L2a = 6.
            Select Case .L2EntryType ' L2 Option
                Case _L2Type2.L2
                    .L2a = ArrayCR(ConstantTable2.ConstantHashValue(6), X) : .RRa = .L2a / .L1
                Case _L2Type2.RR
                    .RRa = ArrayCR(ConstantTable2.ConstantHashValue(6), X) : .L2a = .RRa * .L1
            End Select
            .RR0 = ArrayCR(ConstantTable2.ConstantHashValue(24), X)
            With intN2
                ' The Power read here is the target that SolveN1 and SolveN2 compare against, and
                ' SolvePower later overwrites it with the achieved value.
                .Alpha = ArrayCR(ConstantTable2.ConstantHashValue(25), X)
                .T1 = ArrayCR(ConstantTable2.ConstantHashValue(7), X)
                .Disp = ArrayCR(ConstantTable2.ConstantHashValue(15), X)
                .Power = ArrayCR(ConstantTable2.ConstantHashValue(1), X)
            End With
        End With
    End Sub
End Module
