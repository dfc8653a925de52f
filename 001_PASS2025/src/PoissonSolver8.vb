''' <summary>
''' Finds the smallest sample size, smallest second-group size, rate ratio or follow-up time that
''' reaches a target power when comparing two Poisson rates. The caller's Power field is the target
''' on input and the achieved power on output. Each public Fit routine works on a deep copy and
''' calls ComputePower on it repeatedly. It first grows the unknown by a fixed factor until a trial
''' reaches the target, then narrows the bracket between the last failing and first passing values.
''' It writes back only the passing bound and the power recomputed for it. LoadRow fills a structure
''' from one column of a numeric table.
''' </summary>
Module PoissonSolver8
    ''' <summary>
    ''' Solves for N1, with N2 tied to it through c2 according to UseR. For N2, c2 is the fixed
    ''' second-group size. For R, c2 is the N2/N1 ratio. For PercN1, c2 enters through the
    ''' ConstantKeyValue(10) expression. On success N1 is rounded up and Power is replaced by the
    ''' power achieved at that N1.
    ''' </summary>
    Public Sub FitStructure(c2 As Double, ByRef Poisson2 As PassStructures.Poisson2Structure)
        Dim s2 As Double, s1 As Double
        Dim N21 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim E21 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim poisson9 As PassStructures.Poisson2Structure
        Dim done As Integer
        Dim K As Integer

        ' Trials run on a copy so that Poisson2.Power keeps holding the target throughout both
        ' loops.
        poisson9 = WindowHelpers.DeepCopy(Poisson2)
        done = ConstantTable2.ConstantHashValue(0)

        ' Growth phase: N1 is multiplied up until power reaches the target, a trial passes
        ' GlobalState.SampleSizeCeiling, or the iteration cap is hit. N21 ends as the last failing size and
        ' E21 as the first passing one.
        For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            poisson9.N1 = E21
            ' Keeps N2 consistent with each trial N1. For example, under R with N1 = 40 and c2 =
            ' 0.5, the trial N2 is 20.
            Select Case poisson9.UseR
                Case Enums._UseRType.N2
                    poisson9.N2 = c2
                Case Enums._UseRType.R
                    poisson9.N2 = poisson9.N1 * c2
                Case Enums._UseRType.PercN1
                    poisson9.N2 = poisson9.N1 * (ConstantTable2.ConstantKeyValue(10) - c2) / c2
            End Select
            ComputePower(poisson9)
            ' A trial passes when its power is at least the caller's target. The first passing N1
            ' becomes the upper bound of the bracket.
            If poisson9.Power >= Poisson2.Power Then
                E21 = poisson9.N1
                done = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If

            E21 = E21 * ConstantTable2.ConstantKeyValue(20)
            N21 = poisson9.N1
            ' The trial just failed and is above the ceiling, so the search stops and done stays
            ' unset.
            If N21 > GlobalState.SampleSizeCeiling Then Exit For
        Next K

        ' No passing size was found. N1, Alpha and Power all receive the ConstantKeyValue(9)
        ' marker so the caller can tell the search failed.
        If done <> ConstantTable2.ConstantHashValue(1) Then
            Poisson2.N1 = ConstantTable2.ConstantKeyValue(9)
            Poisson2.Alpha = ConstantTable2.ConstantKeyValue(9)
            Poisson2.Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        ' Each refinement trial overwrites one of these two power values. The loop ends once the
        ' passing power s2 and the failing power s1 differ by less than ConstantKeyValue(29).
        s2 = ConstantTable2.ConstantKeyValue(20)
        s1 = ConstantTable2.ConstantKeyValue(27)

        For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
            ' The trial is built from the sum of the failing bound N21 and the passing bound E21.
            ' A passing trial replaces E21 and a failing one replaces N21, so E21 always holds a
            ' size whose trial met the target.
            poisson9.N1 = (N21 + E21) / ConstantTable2.ConstantKeyValue(8)

            Select Case poisson9.UseR
                Case Enums._UseRType.N2
                    poisson9.N2 = c2
                Case Enums._UseRType.R
                    poisson9.N2 = poisson9.N1 * c2
                Case Enums._UseRType.PercN1
                    poisson9.N2 = poisson9.N1 * (ConstantTable2.ConstantKeyValue(10) - c2) / c2
            End Select

            ComputePower(poisson9)
            If poisson9.Power >= Poisson2.Power Then
                E21 = poisson9.N1
                s2 = poisson9.Power
            Else
                N21 = poisson9.N1
                s1 = poisson9.Power
            End If

            ' If the gap never closes, the loop still ends after ConstantHashValue(32) trials and
            ' E21 is used as it stands.
            If (s2 - s1) < ConstantTable2.ConstantKeyValue(29) Then Exit For
        Next K

        ' Sizes are rounded up, so 37.2 becomes 38. N2 is then rederived for the rounded N1, and
        ' the power is recomputed for this final pair rather than reusing a trial power.
        Poisson2.N1 = Math.Ceiling(E21)
        Select Case Poisson2.UseR
            Case Enums._UseRType.N2
                Poisson2.N2 = c2
            Case Enums._UseRType.R
                Poisson2.N2 = Poisson2.N1 * c2
            Case Enums._UseRType.PercN1
                Poisson2.N2 = Poisson2.N1 * (ConstantTable2.ConstantKeyValue(10) - c2) / c2
        End Select
        ComputePower(Poisson2)
    End Sub

    ''' <summary>
    ''' Solves for N2 with N1 and all other fields held fixed. It uses the same grow-then-narrow
    ''' scheme as FitStructure, with s21 as the failing bound and N21 as the passing bound.
    ''' </summary>
    Public Sub FitN2(ByRef Poisson2 As PassStructures.Poisson2Structure)
        Dim s21 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim N21 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim eq2 As PassStructures.Poisson2Structure
        Dim done As Integer
        Dim s1 As Double, s2 As Double
        Dim K As Integer

        ' UseR is overwritten on the caller's structure, not on the copy, so the change persists
        ' after return.
        Poisson2.UseR = CType(ConstantTable2.ConstantHashValue(0), Enums._UseRType)
        eq2 = WindowHelpers.DeepCopy(Poisson2)
        done = ConstantTable2.ConstantHashValue(0)

        ' s21 tracks the last failing N2 and N21 the first passing one. The search gives up
        ' once a trial N2 exceeds GlobalState.SampleSizeCeiling.
        For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ' Only N2 changes between trials. UseR is not consulted here, so N2 is never rederived
            ' from N1.
            eq2.N2 = N21
            ComputePower(eq2)
            If eq2.Power >= Poisson2.Power Then
                N21 = eq2.N2
                done = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            N21 = N21 * ConstantTable2.ConstantKeyValue(20)
            s21 = eq2.N2
            If s21 > GlobalState.SampleSizeCeiling Then Exit For
        Next K

        ' On failure N2, Alpha and Power get the ConstantKeyValue(9) marker. N1 and the other
        ' fields keep their input values.
        If done <> ConstantTable2.ConstantHashValue(1) Then
            Poisson2.N2 = ConstantTable2.ConstantKeyValue(9)
            Poisson2.Alpha = ConstantTable2.ConstantKeyValue(9)
            Poisson2.Power = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        s2 = ConstantTable2.ConstantKeyValue(20)
        s1 = ConstantTable2.ConstantKeyValue(27)

        For K = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
            ' A passing trial lowers N21 and a failing one raises s21. The loop stops on the same
            ' power-gap tolerance or iteration cap as FitStructure.
            eq2.N2 = (s21 + N21) / ConstantTable2.ConstantKeyValue(8)
            ComputePower(eq2)

            If eq2.Power >= Poisson2.Power Then
                N21 = eq2.N2
                s2 = eq2.Power
            Else
                s21 = eq2.N2
                s1 = eq2.Power
            End If
            If (s2 - s1) < ConstantTable2.ConstantKeyValue(29) Then Exit For
        Next K

        ' N2 is rounded up, and Power becomes the power at the rounded N2 instead of the target.
        Poisson2.N2 = Math.Ceiling(N21)
        ComputePower(Poisson2)
    End Sub

    ''' <summary>
    ''' Computes a normal-approximation power for the structure and writes it to the structure's
    ''' Power field. TestType picks one of five statistics, 0 through 4. In each, the group with the
    ''' smaller rate (L1 against L21) is the reference, and ratios and exposures are taken relative
    ''' to it.
    ''' </summary>
    Private Sub ComputePower(ByRef Poisson2 As PassStructures.Poisson2Structure)
        Dim eq2 As PassStructures.Poisson2Structure
        Dim A60 As Double, F60 As Double, power1 As Double, power2 As Double
        Dim t2 As Double, expr As Double
        Dim scaled As Double, quotient As Double, shift As Double, sdNull As Double, sdAlt As Double
        Dim t1 As Double, J1 As Double, c As Double, G As Double, eq21 As Double, effect As Double, D As Double

        ' The formulas read fields from the copy, and only Power is copied back at the end.
        eq2 = WindowHelpers.DeepCopy(Poisson2)

        ' When AltHypo equals ConstantHashValue(2), Alpha is divided by ConstantKeyValue(8) before
        ' taking the quantile; every other AltHypo value uses Alpha whole.
        If eq2.AltHypo = ConstantTable2.ConstantHashValue(2) Then
            expr = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - eq2.Alpha / ConstantTable2.ConstantKeyValue(8))
        Else
            expr = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - eq2.Alpha)
        End If

        ' No Case Else exists, so for any other TestType eq2.Power is never assigned and the
        ' copy's value is written back.
        Select Case eq2.TestType

            Case 0
                ' A60 is the exposure ratio of the reference group to the other group. For
                ' example, with T1 = 1, N1 = 100, T2 = 1 and N2 = 50, A60 is 2. F60 is the
                ' reference group's expected count.
                If eq2.L1 < eq2.L21 Then
                    ' L21 greater than L1 population
                    A60 = eq2.T1 * eq2.N1 / (eq2.T2 * eq2.N2)
                    F60 = eq2.L1 * eq2.T1 * eq2.N1
                    power1 = F60 * (eq2.RRa - eq2.RR0) / A60
                    power2 = F60 * (A60 * eq2.RRa + eq2.RR0 * eq2.RR0) / (A60 * A60)
                Else
                    A60 = eq2.T2 * eq2.N2 / (eq2.T1 * eq2.N1)
                    F60 = eq2.L21 * eq2.T2 * eq2.N2
                    power1 = F60 * (ConstantTable2.ConstantKeyValue(0) / eq2.RRa - ConstantTable2.ConstantKeyValue(0) / eq2.RR0) / A60
                    power2 = F60 * (A60 * ConstantTable2.ConstantKeyValue(0) / eq2.RRa + ConstantTable2.ConstantKeyValue(0) / eq2.RR0 * ConstantTable2.ConstantKeyValue(0) / eq2.RR0) /
                             (A60 * A60)
                End If
                ' Math.Abs keeps Math.Sqrt from returning NaN when the variance expression comes
                ' out negative.
                power2 = Math.Sqrt(Math.Abs(power2))

                ' The critical value is shifted by the standardized effect, and power is the upper
                ' tail beyond t2.
                t2 = (expr * power2 - power1) / power2
                eq2.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(t2)

            Case 1
                If eq2.L1 < eq2.L21 Then
                    ' L21 greater than L1 population
                    A60 = eq2.T1 * eq2.N1 / (eq2.T2 * eq2.N2)
                    F60 = eq2.L1 * eq2.T1 * eq2.N1
                    ' In the else branch below, scaled, quotient and the two standard deviations
                    ' use inverted ratios because the roles of the groups are swapped there.
                    scaled = eq2.RR0 / A60
                    quotient = eq2.RR0 / eq2.RRa
                    shift = Math.Sqrt(scaled * F60) * (ConstantTable2.ConstantKeyValue(0) - quotient)
                    sdNull = Math.Sqrt(quotient * quotient + quotient * scaled)
                    sdAlt = Math.Sqrt(quotient * (ConstantTable2.ConstantKeyValue(0) + quotient * scaled))
                    ' The null and alternative spreads differ, so the critical term expr*sdNull is
                    ' divided by sdAlt rather than by sdNull.
                    t2 = (expr * sdNull - shift) / sdAlt
                Else
                    A60 = eq2.T2 * eq2.N2 / (eq2.T1 * eq2.N1)
                    F60 = eq2.L21 * eq2.T2 * eq2.N2
                    scaled = ConstantTable2.ConstantKeyValue(0) / eq2.RR0 / A60
                    quotient = eq2.RRa / eq2.RR0
                    shift = Math.Sqrt(scaled * F60) * (ConstantTable2.ConstantKeyValue(0) - quotient)
                    sdNull = Math.Sqrt(quotient * quotient + quotient * scaled)
                    sdAlt = Math.Sqrt(quotient * (ConstantTable2.ConstantKeyValue(0) + quotient * scaled))
                    t2 = (expr * sdNull - shift) / sdAlt
                End If

                eq2.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(t2)

            Case 2
                If eq2.L1 < eq2.L21 Then
                    ' L21 greater than L1 population
                    A60 = eq2.T1 * eq2.N1 / (eq2.T2 * eq2.N2)
                    F60 = eq2.L1 * eq2.T1 * eq2.N1
                    power1 = eq2.RRa / eq2.RR0
                    ' Only ratios above ConstantKeyValue(5) are logged. Any other ratio uses the
                    ' fixed ConstantKeyValue(179) as the effect instead of calling Math.Log.
                    If power1 > ConstantTable2.ConstantKeyValue(5) Then
                        power1 = Math.Log(power1)
                    Else
                        power1 = ConstantTable2.ConstantKeyValue(179)
                    End If

                    ' power2 holds a variance here and becomes a standard deviation after the Abs
                    ' and Sqrt step below.
                    power2 = (A60 + eq2.RRa) / (eq2.RRa * F60)
                Else
                    A60 = eq2.T2 * eq2.N2 / (eq2.T1 * eq2.N1)
                    F60 = eq2.L21 * eq2.T2 * eq2.N2
                    power1 = eq2.RR0 / eq2.RRa
                    If power1 > ConstantTable2.ConstantKeyValue(5) Then
                        power1 = Math.Log(power1)
                    Else
                        power1 = ConstantTable2.ConstantKeyValue(179)
                    End If

                    power2 = (A60 + ConstantTable2.ConstantKeyValue(0) / eq2.RRa) / (ConstantTable2.ConstantKeyValue(0) / eq2.RRa * F60)
                End If
                power2 = Math.Sqrt(Math.Abs(power2))
                t2 = (expr * power2 - power1) / power2
                eq2.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(t2)

            Case 3
                If eq2.L1 < eq2.L21 Then
                    ' L21 greater than L1 population
                    A60 = eq2.T1 * eq2.N1 / (eq2.T2 * eq2.N2)
                    F60 = eq2.L1 * eq2.T1 * eq2.N1
                    power1 = eq2.RRa / eq2.RR0
                    If power1 > ConstantTable2.ConstantKeyValue(5) Then
                        power1 = Math.Log(power1)
                    Else
                        power1 = ConstantTable2.ConstantKeyValue(179)
                    End If
                    ' The variance combines both rate ratios with A60, and the else branch uses
                    ' the reciprocal ratios in the same layout.
                    power2 = (ConstantTable2.ConstantKeyValue(8) + A60 / eq2.RR0 + eq2.RR0 / A60) / ((ConstantTable2.ConstantKeyValue(0) + eq2.RRa / A60) * F60)
                Else
                    A60 = eq2.T2 * eq2.N2 / (eq2.T1 * eq2.N1)
                    F60 = eq2.L21 * eq2.T2 * eq2.N2
                    power1 = eq2.RR0 / eq2.RRa
                    If power1 > ConstantTable2.ConstantKeyValue(5) Then
                        power1 = Math.Log(power1)
                    Else
                        power1 = ConstantTable2.ConstantKeyValue(179)
                    End If

                    power2 = (ConstantTable2.ConstantKeyValue(8) + A60 / (ConstantTable2.ConstantKeyValue(0) / eq2.RR0) + ConstantTable2.ConstantKeyValue(0) / eq2.RR0 / A60) / ((ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / eq2.RRa / A60) * F60)
                End If
                power2 = Math.Sqrt(Math.Abs(power2))

                t2 = (expr * power2 - power1) / power2
                eq2.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(t2)

            Case 4
                If eq2.L1 < eq2.L21 Then
                    t1 = eq2.T1 * eq2.N1
                    J1 = eq2.T2 * eq2.N2
                    ' c is the reference group's expected count plus ConstantKeyValue(180). Its
                    ' square root scales the effect in t2.
                    c = eq2.L1 * t1 + ConstantTable2.ConstantKeyValue(180)
                    A60 = t1 / J1
                    scaled = eq2.RR0 / A60
                    G = eq2.RR0 / eq2.RRa
                Else
                    t1 = eq2.T1 * eq2.N1
                    J1 = eq2.T2 * eq2.N2
                    c = eq2.L21 * J1 + ConstantTable2.ConstantKeyValue(180)
                    A60 = J1 / t1
                    scaled = ConstantTable2.ConstantKeyValue(0) / eq2.RR0 / A60
                    G = eq2.RRa / eq2.RR0
                End If
                ' eq21 folds the ratio G and the exposure-scaled ratio into one term. That term
                ' feeds both the null spread sdNull and the denominator D.
                eq21 = G / scaled
                effect = ConstantTable2.ConstantKeyValue(8) * Math.Abs(ConstantTable2.ConstantKeyValue(0) - Math.Sqrt(G))
                sdNull = Math.Sqrt(Math.Abs(eq21 + G))
                D = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) + eq21))
                t2 = (effect * Math.Sqrt(c) - expr * sdNull) / D
                ' Unlike the other cases, t2 is formed as effect minus critical value, so the
                ' power is the CDF itself and not its complement.
                eq2.Power = ApproximationMath.StandardNormalCdf(t2)
        End Select
        ' Only Power is copied back, so sample sizes, rates and ratios on the caller's structure
        ' are never altered here.
        Poisson2.Power = eq2.Power
    End Sub

    ''' <summary>
    ''' Solves for the alternative rate ratio RRa, keeping L21 = RRa * L1 and VE1 tied to RRa.
    ''' RatioSearchDirection picks which way the search moves. Any direction other than Decrease or
    ''' Increase leaves the structure unchanged.
    ''' </summary>
    Public Sub FitRatio(ByRef Poisson2 As PassStructures.Poisson2Structure)
        Dim E2 As Double, E4 As Double
        Dim done As Integer, eq2 As PassStructures.Poisson2Structure
        Dim P1 As Double, power2 As Double, p As Integer, delta As Double
        Dim s1 As Double, s2 As Double, m As Integer

        Select Case Poisson2.RatioSearchDirection

            Case Enums._Search.Decrease
                E2 = Poisson2.VE0 * ConstantTable2.ConstantKeyValue(181)
                E4 = Poisson2.VE0 * ConstantTable2.ConstantKeyValue(20)
                ' Decrease search: the failing bound E2 starts at VE0 times ConstantKeyValue(181)
                ' and the passing bound E4 at VE0 times ConstantKeyValue(20). E4 is then stepped
                ' by the ConstantKeyValue(20) factor until a trial passes.
                eq2 = WindowHelpers.DeepCopy(Poisson2)
                done = ConstantTable2.ConstantHashValue(0)
                ' Unlike the size searches there is no GlobalState.SampleSizeCeiling cap, so only the
                ' iteration count ends a failing growth phase. E2 tracks the last failing
                ' ratio and E4 the first passing one.
                For m = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                    eq2.RRa = E4
                    ' L21 is rederived from every trial ratio, because ComputePower reads L21 to
                    ' choose the reference group.
                    eq2.L21 = eq2.RRa * eq2.L1
                    ComputePower(eq2)
                    If eq2.Power >= Poisson2.Power Then
                        E4 = eq2.RRa
                        done = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    E4 = E4 * ConstantTable2.ConstantKeyValue(20)

                    E2 = eq2.RRa
                Next m

                ' Narrowing uses the same tolerance and iteration cap as the size searches. E4
                ' remains a ratio whose trial met the target.
                If done = ConstantTable2.ConstantHashValue(1) Then
                    s2 = ConstantTable2.ConstantKeyValue(20)
                    s1 = ConstantTable2.ConstantKeyValue(27)
                    For m = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                        eq2.RRa = (E2 + E4) / ConstantTable2.ConstantKeyValue(8)
                        eq2.L21 = eq2.RRa * eq2.L1
                        ComputePower(eq2)
                        If eq2.Power >= Poisson2.Power Then
                            E4 = eq2.RRa
                            s2 = eq2.Power
                        Else
                            E2 = eq2.RRa
                            s1 = eq2.Power
                        End If
                        If s2 - s1 < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next m
                    ' Power is recomputed at the final passing ratio, so the returned Power is the
                    ' achieved value.
                    eq2.RRa = E4
                    eq2.L21 = eq2.RRa * eq2.L1
                    ComputePower(eq2)

                    Poisson2.Power = eq2.Power
                    Poisson2.L21 = eq2.L21
                    Poisson2.RRa = eq2.RRa
                    ' This is the same VE1 relation that LoadRow uses for its rate-entry rows.
                    Poisson2.VE1 = ConstantTable2.ConstantKeyValue(0) - Poisson2.RRa
                Else
                    ' On failure the ratio, its derived fields, Alpha and Power all receive the
                    ' ConstantKeyValue(9) marker.
                    Poisson2.Alpha = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.Power = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.RRa = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.VE1 = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.L21 = ConstantTable2.ConstantKeyValue(9)
                End If

            Case Enums._Search.Increase
                delta = ConstantTable2.ConstantKeyValue(62)

                ' TestType 0 through ConstantHashValue(1), and ConstantHashValue(12), start from
                ' the ConstantKeyValue(26) ratio. Every other TestType starts from
                ' ConstantKeyValue(45).
                Select Case Poisson2.TestType
                    Case 0 To ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)
                        delta = ConstantTable2.ConstantKeyValue(26)
                    Case Else
                        delta = ConstantTable2.ConstantKeyValue(45)
                End Select

                ' E2 is the failing end of the bracket, set from VE0. There is no growth phase
                ' here: the starting delta must already pass or the search fails.
                E2 = Poisson2.VE0 * ConstantTable2.ConstantKeyValue(81)
                eq2 = WindowHelpers.DeepCopy(Poisson2)
                eq2.RRa = delta
                eq2.L21 = eq2.RRa * eq2.L1
                ComputePower(eq2)
                ' The starting check uses a strict comparison, but refinement trials pass at
                ' equality.
                If eq2.Power > Poisson2.Power Then
                    power2 = ConstantTable2.ConstantKeyValue(27)
                    P1 = ConstantTable2.ConstantKeyValue(20)

                    For p = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                        ' A passing trial moves delta toward E2 and a failing one moves E2 toward
                        ' delta. P1 and power2 track the two powers for the tolerance test.
                        eq2.RRa = (delta + E2) / ConstantTable2.ConstantKeyValue(8)
                        eq2.L21 = eq2.RRa * eq2.L1
                        ComputePower(eq2)
                        If eq2.Power >= Poisson2.Power Then
                            delta = eq2.RRa
                            P1 = eq2.Power
                        Else
                            E2 = eq2.RRa
                            power2 = eq2.Power
                        End If

                        If P1 - power2 < ConstantTable2.ConstantKeyValue(29) Then
                            Exit For
                        End If
                    Next p
                    ' The final power is recomputed at delta, the last passing ratio, together
                    ' with its derived L21 and VE1.
                    eq2.RRa = delta
                    eq2.L21 = eq2.RRa * eq2.L1
                    ComputePower(eq2)
                    Poisson2.Power = eq2.Power
                    Poisson2.RRa = eq2.RRa
                    Poisson2.VE1 = ConstantTable2.ConstantKeyValue(0) - Poisson2.RRa
                    Poisson2.L21 = eq2.L21
                Else
                    Poisson2.Alpha = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.Power = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.RRa = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.VE1 = ConstantTable2.ConstantKeyValue(9)
                    Poisson2.L21 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Solves for a common follow-up time T1 = T2. The passing bound E4 and the growth factor both
    ''' come from ConstantKeyValue(20), and the failing bound E21 starts at ConstantKeyValue(40).
    ''' </summary>
    Public Sub FitT1(ByRef Poisson2 As PassStructures.Poisson2Structure)
        Dim s1 As Double, power2 As Double
        Dim E21 As Double = ConstantTable2.ConstantKeyValue(40)
        Dim E4 As Double = ConstantTable2.ConstantKeyValue(20)
        Dim done As Integer, eq2 As PassStructures.Poisson2Structure
        Dim m As Integer

        eq2 = WindowHelpers.DeepCopy(Poisson2)
        done = ConstantTable2.ConstantHashValue(0)
        For m = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            eq2.T1 = E4
            ' Both groups share the trial time, so any T2 given on input is replaced by T1.
            eq2.T2 = eq2.T1
            ComputePower(eq2)

            If eq2.Power >= Poisson2.Power Then
                E4 = eq2.T1
                done = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                ' E21 records the time that just failed. Without a size ceiling, only the
                ' iteration cap ends a failing growth phase.
                E4 = E4 * ConstantTable2.ConstantKeyValue(20)
                E21 = eq2.T1
            End If
        Next m

        If done = ConstantTable2.ConstantHashValue(1) Then
            s1 = ConstantTable2.ConstantKeyValue(20)
            power2 = ConstantTable2.ConstantKeyValue(27)
            For m = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                eq2.T1 = (E21 + E4) / ConstantTable2.ConstantKeyValue(8)
                eq2.T2 = eq2.T1
                ComputePower(eq2)
                If eq2.Power >= Poisson2.Power Then
                    E4 = eq2.T1
                    s1 = eq2.Power
                Else
                    E21 = eq2.T1
                    power2 = eq2.Power
                End If
                If s1 - power2 < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next m
            ' Recomputing at the passing bound E4 makes Power, T1 and T2 match one another on
            ' return.
            eq2.T1 = E4
            eq2.T2 = eq2.T1
            ComputePower(eq2)

            Poisson2.Power = eq2.Power
            Poisson2.T1 = eq2.T1
            Poisson2.T2 = eq2.T2
        Else
            ' On failure Power, T1 and T2 get the ConstantKeyValue(9) marker. Alpha is left as it
            ' was.
            Poisson2.Power = ConstantTable2.ConstantKeyValue(9)
            Poisson2.T1 = ConstantTable2.ConstantKeyValue(9)
            Poisson2.T2 = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Fills the structure from column m5 of d0, with each field read from a fixed row index. UseR
    ''' must be set beforehand because it decides how N1 and N2 are read. L2EntryType decides
    ''' whether the table holds rates or VE values.
    ''' </summary>
    Private Sub LoadRow(ByRef m5 As Integer, ByRef Poisson2 As PassStructures.Poisson2Structure, ByRef d0 As Double(,))

        Select Case Poisson2.UseR

            Case Enums._UseRType.N2
                Poisson2.N1 = d0(ConstantTable2.ConstantHashValue(2), m5)
                ' N1 is raised to at least ConstantKeyValue(0), and the same clamp is applied in
                ' each UseR branch. N2 is not clamped.
                If Poisson2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Poisson2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Poisson2.N2 = d0(ConstantTable2.ConstantHashValue(12), m5)

            Case Enums._UseRType.R
                Poisson2.N1 = d0(ConstantTable2.ConstantHashValue(2), m5)
                If Poisson2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Poisson2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Poisson2.N2 = Poisson2.N1 * d0(ConstantTable2.ConstantHashValue(12), m5)

            Case Enums._UseRType.PercN1
                ' Under PercN1, the first row is a total and the second a share of it. N2 is the
                ' absolute remainder of the total minus N1.
                Poisson2.N1 = d0(ConstantTable2.ConstantHashValue(2), m5) * d0(ConstantTable2.ConstantHashValue(12), m5) / ConstantTable2.ConstantKeyValue(10)
                If Poisson2.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    Poisson2.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Poisson2.N2 = Math.Abs(d0(ConstantTable2.ConstantHashValue(2), m5) - Poisson2.N1)
        End Select

        Poisson2.L1 = d0(ConstantTable2.ConstantHashValue(8), m5)

        ' Either the two rates are read and the ratios and VE values derived, or VE values are
        ' read and the ratios and rates derived. Any other entry type leaves all six fields as
        ' they were.
        Select Case Poisson2.L2EntryType
            Case ConstantTable2.ConstantHashValue(67)
                Poisson2.L21 = d0(ConstantTable2.ConstantHashValue(6), m5)
                Poisson2.L20 = d0(ConstantTable2.ConstantHashValue(24), m5)
                ' For example, with L1 = 0.02 and L20 = 0.01, RR0 is 0.5. Division by L1 means a
                ' zero L1 gives infinite or NaN ratios.
                Poisson2.RR0 = Poisson2.L20 / Poisson2.L1
                Poisson2.RRa = Poisson2.L21 / Poisson2.L1
                Poisson2.VE1 = ConstantTable2.ConstantKeyValue(0) - Poisson2.RRa
                Poisson2.VE0 = ConstantTable2.ConstantKeyValue(0) - Poisson2.RR0

            Case ConstantTable2.ConstantHashValue(26)
                Poisson2.VE1 = d0(ConstantTable2.ConstantHashValue(6), m5)
                Poisson2.VE0 = d0(ConstantTable2.ConstantHashValue(24), m5)
                Poisson2.RR0 = ConstantTable2.ConstantKeyValue(0) - Poisson2.VE0
                Poisson2.RRa = ConstantTable2.ConstantKeyValue(0) - Poisson2.VE1
                Poisson2.L21 = Poisson2.RRa * Poisson2.L1
                Poisson2.L20 = Poisson2.RR0 * Poisson2.L1
        End Select

        Poisson2.Alpha = d0(ConstantTable2.ConstantHashValue(25), m5)
        Poisson2.T1 = d0(ConstantTable2.ConstantHashValue(7), m5)
        Poisson2.T2 = d0(ConstantTable2.ConstantHashValue(15), m5)
        ' The power read here serves as the target that the Fit routines compare trials against.
        Poisson2.Power = d0(ConstantTable2.ConstantHashValue(1), m5)
    End Sub

    ''' <summary>
    ''' Values are explicit and Lambda is listed last with 16, so declaration order does not match
    ''' numeric order.
    ''' </summary>
    Private Enum StructureParameter As Integer
        Empty = 0
        Power = 1
        Beta = 2
        Gamma = 3
        T1 = 4
        T2 = 5
        Delta = 6
        H1 = 7
        H0 = 8
        Alpha = 9
        N = 10
        N1 = 11
        Rho = 12
        R = 13
        Sigma = 14
        Tau = 15
        Omega = 17
        Kappa = 18
        Lambda = 16
    End Enum
End Module
