' Computes and solves power for a two-group rate-ratio comparison, using a normal approximation on
' the log scale with dispersion (Disp) and exposure (T1) terms. LoadParameters fills a
' Poisson2Structure from one column of a parameter grid. The loaded Power is the target that
' SolveN1 or SolveN2 must reach. Each solver repeatedly runs CalculatePower on a deep copy while
' it searches for the smallest group size. It then writes the rounded-up size back and recomputes
' the achieved power on the caller's structure. CalculatePower changes only the Power field of the
' structure it is given.
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports PASS_2025.Enums

Module PoissonSolver5
    ''' <summary>
    ''' Keys for the module's parameters, plus the None, Unassigned, Tail, Ident and Fixed markers.
    ''' </summary>
    Private Enum ParamKey
        None
        Power
        Disp
        L2a
        T1
        L1
        RR0
        RRa
        N2
        Alpha
        N
        N1
        Unassigned
        R
        Tail
        Ident
        Fixed
    End Enum
    ''' <summary>
    ''' Finds the smallest N1 whose power reaches b.Power, which is read as the target. On each
    ''' trial, N2 is rederived from a according to UseR.
    ''' </summary>
    Private Sub SolveN1(ByVal a As Double, ByRef b As PassStructures.Poisson2Structure)
        Dim n, r As Double
        Dim d As Double = ConstantTable2.ConstantKeyValue(26), e As Double = ConstantTable2.ConstantKeyValue(19)
        Dim f As PassStructures.Poisson2Structure
        Dim found As Integer
        With b
            ' Trials run on the copy f, so b.Power stays the fixed target for the whole search.
            f = WindowHelpers.DeepCopy(b)
            found = ConstantTable2.ConstantHashValue(0)

            ' Growth phase: e is multiplied by a table factor until power reaches the target. d
            ' holds the last failing N1. The phase stops once d passes GlobalState.MaxSampleSize
            ' or the iteration limit is reached.
            For g As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                With f
                    .N1 = e
                    Select Case f.UseR
                        Case _UseRType.N2
                            .N2 = a
                        Case _UseRType.R
                            .N2 = f.N1 * a
                        Case _UseRType.PercN1
                            .N2 = f.N1 * (ConstantTable2.ConstantKeyValue(10) - a) / a
                    End Select

                    CalculatePower(f)

                    If f.Power >= b.Power Then
                        e = f.N1
                        found = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If

                    e = e * ConstantTable2.ConstantKeyValue(20)
                    d = f.N1
                    If d > GlobalState.MaxSampleSize Then Exit For
                End With
            Next

            ' Narrowing phase: the interval between failing d and passing e shrinks. n and r track
            ' the power at the passing and failing ends. The phase stops when their gap drops
            ' below the table tolerance.
            If found = ConstantTable2.ConstantHashValue(1) Then
                n = ConstantTable2.ConstantKeyValue(20)
                r = ConstantTable2.ConstantKeyValue(27)

                For x As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    With f
                        .N1 = (d + e) / ConstantTable2.ConstantKeyValue(8)
                        Select Case f.UseR
                            Case _UseRType.N2
                                .N2 = a
                            Case _UseRType.R
                                .N2 = f.N1 * a
                            Case _UseRType.PercN1
                                .N2 = f.N1 * (ConstantTable2.ConstantKeyValue(10) - a) / a
                        End Select

                        CalculatePower(f)

                        If f.Power >= b.Power Then
                            e = f.N1
                            n = f.Power
                        Else
                            d = f.N1
                            r = f.Power
                        End If

                        If n - r < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    End With
                Next

                ' Ceiling rounds the passing size up, so the chosen N1 never falls below the
                ' searched value. CalculatePower(b) then replaces the target with the achieved
                ' power.
                .N1 = Ceiling(e)
                Select Case .UseR
                    Case _UseRType.N2
                        .N2 = a
                    Case _UseRType.R
                        .N2 = .N1 * a
                    Case _UseRType.PercN1
                        .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - a) / a
                End Select
                CalculatePower(b)
                Exit Sub
            End If

            ' Without a passing size, N1, Alpha and Power all get the table value that
            ' CalculatePower also writes when power cannot be computed.
            .N1 = ConstantTable2.ConstantKeyValue(9) 'Special addition here... In one version of calc, when a=ptErrn this wasn't setting the N1 needed
            .Alpha = ConstantTable2.ConstantKeyValue(9)
            .Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End With
    End Sub
    ''' <summary>
    ''' Finds the smallest N2 reaching the target c.Power while N1 stays fixed. The search mirrors
    ''' SolveN1: geometric growth, then narrowing the bracket between the failing Hi and the passing
    ''' f.
    ''' </summary>
    Private Sub SolveN2(ByRef c As PassStructures.Poisson2Structure)
        Dim Hi As Double = ConstantTable2.ConstantKeyValue(26), f As Double = ConstantTable2.ConstantKeyValue(19)
        Dim e As PassStructures.Poisson2Structure
        Dim found As Integer

        With c
            ' UseR is overwritten on the caller's structure before copying. It therefore stays
            ' changed after return and governs any later use of c.
            c.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)
            e = WindowHelpers.DeepCopy(c)

            found = ConstantTable2.ConstantHashValue(0)
            For g As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                e.N2 = f
                CalculatePower(e)

                If e.Power >= c.Power Then
                    f = e.N2
                    found = ConstantTable2.ConstantHashValue(1)
                    Exit For
                End If

                f = f * ConstantTable2.ConstantKeyValue(20)

                Hi = e.N2
                ' The growth phase gives up once the last failing N2 exceeds
                ' GlobalState.MaxSampleSize.
                If Hi > GlobalState.MaxSampleSize Then Exit For
            Next

            If found = ConstantTable2.ConstantHashValue(1) Then
                Dim Lo As Double = ConstantTable2.ConstantKeyValue(20), Meg As Double = ConstantTable2.ConstantKeyValue(27)

                For j As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    e.N2 = (Hi + f) / ConstantTable2.ConstantKeyValue(8)

                    CalculatePower(e)

                    If e.Power >= c.Power Then
                        f = e.N2
                        Lo = e.Power
                    Else
                        Hi = e.N2
                        Meg = e.Power
                    End If

                    ' Lo and Meg are the powers at the passing and failing ends. Their gap below
                    ' the tolerance ends the narrowing loop.
                    If (Lo - Meg) < ConstantTable2.ConstantKeyValue(29) Then Exit For
                Next

                ' The rounded-up N2 is written back, and c.Power becomes the achieved power, no
                ' longer the target.
                c.N2 = Ceiling(f)
                CalculatePower(c)
                Exit Sub
            End If

            ' Failure leaves N2, Alpha and Power set to the not-computable marker.
            c.N2 = ConstantTable2.ConstantKeyValue(9)
            c.Alpha = ConstantTable2.ConstantKeyValue(9)
            c.Power = ConstantTable2.ConstantKeyValue(9)
        End With

    End Sub
    ''' <summary>
    ''' Computes power on a copy and returns it by writing only b.Power back. The solvers therefore
    ''' keep their target fields untouched.
    ''' </summary>
    Private Sub CalculatePower(ByRef b As PassStructures.Poisson2Structure)
        With b
            Dim par, temp, tmp As Double
            Dim numer, denom As Double

            Dim c As PassStructures.Poisson2Structure
            c = WindowHelpers.DeepCopy(b)

            ' The one-sided and two-sided cases pass different arguments to StandardNormalQuantileCappedTolerance for
            ' the critical value.
            If c.AltHypoDirectionNI = _AltHypoDirection3.OneTail Then
                par = ApproximationMath.StandardNormalQuantileCappedTolerance(c.Alpha)
            Else
                par = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - c.Alpha)
            End If

            Dim ap9 As Double

            ap9 = ConstantTable2.ConstantKeyValue(5)

            ' ap9 is the group ratio N2/N1 and is used only when N1 is above the table threshold.
            ' For example, N1 = 50 and N2 = 100 give ap9 = 2.
            If c.N1 > ConstantTable2.ConstantKeyValue(5) Then
                ap9 = c.N2 / c.N1
            End If

            ' tmp is the variance term built from Disp, T1, L1 and ap9·L2a. It is computed only
            ' when none of those divisors equals the threshold value. Otherwise it gets the
            ' not-computable marker.
            Select Case If(c.T1 <> ConstantTable2.ConstantKeyValue(5) And c.L1 <> ConstantTable2.ConstantKeyValue(5) And c.L2a <> ConstantTable2.ConstantKeyValue(5) And ap9 <> ConstantTable2.ConstantKeyValue(5), False, True)
                Case False
                    tmp = c.Disp / c.T1 * (ConstantTable2.ConstantKeyValue(0) / c.L1 + ConstantTable2.ConstantKeyValue(0) / (ap9 * c.L2a))
                Case Else
                    tmp = ConstantTable2.ConstantKeyValue(9)
            End Select

            ' TestType 0 reuses tmp for the null variance. TestType 1 (Wald) builds it from RR0
            ' and ap9, with a zero-denominator guard. Any other TestType leaves temp at its
            ' default.
            Select Case c.TestType
                Case 0 'Generalised
                    temp = tmp

                Case ConstantTable2.ConstantHashValue(1) 'Wald
                    numer = c.Disp * (ConstantTable2.ConstantKeyValue(0) + c.RR0 * ap9) ^ ConstantTable2.ConstantKeyValue(8)
                    denom = c.T1 * c.RR0 * ap9 * (c.L1 + ap9 * c.L2a)

                    If denom = ConstantTable2.ConstantKeyValue(5) Then
                        temp = ConstantTable2.ConstantKeyValue(9)
                    Else
                        temp = numer / denom
                    End If
            End Select

            ' Power is computed only when tmp is positive, L1 is nonzero-valued per the table and
            ' temp is usable. The statistic is √N1·(log RR0 − log(L2a/L1)) minus the critical
            ' value times √temp, all divided by √tmp.
            Select Case If(tmp > ConstantTable2.ConstantKeyValue(5) And c.L1 <> ConstantTable2.ConstantKeyValue(5) And temp <> ConstantTable2.ConstantKeyValue(9), False, True)
                Case False
                    Select Case c.AltHypoDirectionNI
                        Case _AltHypoDirection3.OneTail
                            c.Power = Sqrt(c.N1) * (Log(c.RR0) - Log(c.L2a / c.L1)) - par * Sqrt(temp)

                            c.Power = c.Power / Sqrt(tmp)
                            ' The one-sided branch takes the upper tail of the normal CDF, and the
                            ' other branch takes the CDF directly.
                            c.Power = (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(c.Power))

                        Case Else
                            c.Power = Sqrt(c.N1) * (Log(c.RR0) - Log(c.L2a / c.L1)) - par * Sqrt(temp)

                            c.Power = c.Power / Sqrt(tmp)
                            c.Power = ApproximationMath.StandardNormalCdf(c.Power)

                    End Select
                Case Else

                    c.Power = ConstantTable2.ConstantKeyValue(9)
            End Select

            b.Power = c.Power

        End With
    End Sub
    ''' <summary>
    ''' Reads column h of grid d into c. Row indices come from ConstantHashValue, and the loaded
    ''' Power becomes the solvers' target.
    ''' </summary>
    Private Sub LoadParameters(ByRef h As Integer, ByRef c As PassStructures.Poisson2Structure, ByRef d(,) As Double)
        Dim ill As Integer
        With c
            Select Case .UseR
                ' UseR decides how the group sizes are derived. For N2, both are read. For R, N2 =
                ' N1 × ratio, e.g. 50 × 2 = 100. For PercN1, N1 is a share of the total, and N2 is
                ' the remainder.
                Case _UseRType.N2
                    .N1 = d(ConstantTable2.ConstantHashValue(2), h)
                    ' N1 is floored at the table minimum before N2 is derived from it.
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = d(ConstantTable2.ConstantHashValue(12), h)

                Case _UseRType.R
                    .N1 = d(ConstantTable2.ConstantHashValue(2), h)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = .N1 * d(ConstantTable2.ConstantHashValue(12), h)

                Case _UseRType.PercN1
                    .N1 = d(ConstantTable2.ConstantHashValue(2), h) * d(ConstantTable2.ConstantHashValue(12), h) / ConstantTable2.ConstantKeyValue(10)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then .N1 = ConstantTable2.ConstantKeyValue(0)
                    .N2 = Abs(d(ConstantTable2.ConstantHashValue(2), h) - .N1)

            End Select
            .L1 = d(ConstantTable2.ConstantHashValue(8), h)

            ' L2EntryType says whether the row holds L2a or the ratio RRa, and the other is
            ' derived. For example, L2a = 3 and L1 = 1.5 give RRa = 2. With any other entry type,
            ' both stay unchanged.
            ill = .L2EntryType
            Select Case ill
                Case ConstantTable2.ConstantHashValue(67)
                    .L2a = d(ConstantTable2.ConstantHashValue(6), h)
                    .RRa = .L2a / .L1
                Case ConstantTable2.ConstantHashValue(26)
                    .RRa = d(ConstantTable2.ConstantHashValue(6), h)
                    .L2a = .RRa * .L1
            End Select
            .RR0 = d(ConstantTable2.ConstantHashValue(24), h)

            .Alpha = d(ConstantTable2.ConstantHashValue(25), h)
            .T1 = d(ConstantTable2.ConstantHashValue(7), h)
            .Disp = d(ConstantTable2.ConstantHashValue(15), h)
            .Power = d(ConstantTable2.ConstantHashValue(1), h)
        End With
    End Sub

End Module
