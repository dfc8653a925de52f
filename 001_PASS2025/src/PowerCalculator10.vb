''' <summary>
''' Computes power, beta and actual significance for a test of a single proportion, plus helpers
''' that combine, invert and clamp pairs of values. Every routine takes its inputs and returns its
''' results through ByRef parameters, so callers read outputs from the same variables they passed
''' in. ComputeRejectionThresholds fills R0, R01, R02, ActAlpha and every ZCrit entry of a.T.
''' ComputeTestPower's exact branch reads those cutoffs and each ZCrit, so the thresholds are set
''' before power is computed. ComputeTestPower calls ComputeStandardErrors once per possible outcome
''' count to refresh ZCalc values. The Interpolation and ApproximationMath routines supply the
''' distribution values used throughout.
''' </summary>
Module PowerCalculator10

    ''' <summary>
    ''' Writes f from d and e only when a is 0; any other a leaves f untouched. If either input
    ''' equals ConstantKeyValue(9), f takes that value and the sub exits before clamping, so the
    ''' marker passes straight through. b picks the combination: 0 copies e, 1 adds, 2 multiplies,
    ''' and any other value uses the ratio form. For example, b = 2, e = 0.3 and d = 0.4 give f =
    ''' 0.12 before the bounds are applied.
    ''' </summary>
    Public Sub CalculateCombinedValue(ByRef a As Integer, ByRef b As Integer, ByRef d As Double, ByRef e As Double, ByRef f As Double)
        Select Case a
            Case 0
                If d = ConstantTable2.ConstantKeyValue(9) Or e = ConstantTable2.ConstantKeyValue(9) Then f = ConstantTable2.ConstantKeyValue(9) : Exit Sub
                Select Case b
                    Case Is = 0 : f = e
                    Case Is = 1 : f = e + d
                    Case Is = 2 : f = e * d
                    ' Two steps: e*d is divided by ConstantKeyValue(0) - d, and the result r is
                    ' then mapped to r / (ConstantKeyValue(0) + r).
                    Case Else : f = e * d / (ConstantTable2.ConstantKeyValue(0) - d) : f = f / (ConstantTable2.ConstantKeyValue(0) + f)
                End Select
                ' Results at or below ConstantKeyValue(5) become ConstantKeyValue(29), and results
                ' at or above ConstantKeyValue(0) become ConstantKeyValue(96). The lower test runs
                ' first, and the upper test checks the value it leaves.
                If f <= ConstantTable2.ConstantKeyValue(5) Then f = ConstantTable2.ConstantKeyValue(29)
                If f >= ConstantTable2.ConstantKeyValue(0) Then f = ConstantTable2.ConstantKeyValue(96)
        End Select
    End Sub

    ''' <summary>
    ''' Works like CalculateCombinedValue but yields two outputs, f and h, and the marker case sets
    ''' both. Case 0 copies d into f and e into h. Case 1 gives the difference and the sum, and case
    ''' 2 gives the quotient and the product. For example, d = 0.4 and e = 0.2 under b = 2 give f =
    ''' 2 and h = 0.08, which the swap below reorders to f = 0.08 and h = 2.
    ''' </summary>
    Public Sub CalculateValuePair(ByRef a As Integer, ByRef b As Integer, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Double)
        Select Case a
            Case 0
                If d = ConstantTable2.ConstantKeyValue(9) Or e = ConstantTable2.ConstantKeyValue(9) Then f = ConstantTable2.ConstantKeyValue(9) : h = ConstantTable2.ConstantKeyValue(9) : Exit Sub
                Select Case b
                    Case 0 : h = e : f = d
                    Case 1 : f = d - e : h = d + e
                    Case 2 : f = d / e : h = d * e
                    Case Else
                        f = e * d / (ConstantTable2.ConstantKeyValue(0) - d) : f = f / (ConstantTable2.ConstantKeyValue(0) + f) : h = ConstantTable2.ConstantKeyValue(0) / e * d / (ConstantTable2.ConstantKeyValue(0) - d)
                        h = h / (ConstantTable2.ConstantKeyValue(0) + h)
                End Select
                If f > h Then NumericHelpers.SwapDoubles(f, h) 'makes sense to check here because product might be smaller
                ' The swap runs before the bounds. f and h are each clamped on their own, to
                ' ConstantKeyValue(32) below and ConstantKeyValue(287) above.
                If f <= ConstantTable2.ConstantKeyValue(5) Then f = ConstantTable2.ConstantKeyValue(32)
                If h <= ConstantTable2.ConstantKeyValue(5) Then h = ConstantTable2.ConstantKeyValue(32)
                If f >= ConstantTable2.ConstantKeyValue(0) Then f = ConstantTable2.ConstantKeyValue(287)
                If h >= ConstantTable2.ConstantKeyValue(0) Then h = ConstantTable2.ConstantKeyValue(287)
        End Select
    End Sub

    ''' <summary>
    ''' a chooses which of d, e, f is solved from the other two: 0 solves f, ConstantHashValue(1)
    ''' solves e, and anything else solves d. h starts at ConstantHashValue(0). A clamp changes it
    ''' to ConstantHashValue(1) for the lower bound or ConstantHashValue(2) for the upper bound, so
    ''' callers can tell which bound was hit.
    ''' </summary>
    Public Sub DeriveBoundedValue(ByRef a As Integer, ByRef b As Integer, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Integer)
        h = ConstantTable2.ConstantHashValue(0)
        Select Case a
            Case 0
                If d = ConstantTable2.ConstantKeyValue(9) Then f = ConstantTable2.ConstantKeyValue(9) : Exit Sub
                Select Case b
                    ' An undefined alternative is handled like mode 0: f just copies d, with no
                    ' clamping.
                    Case Is = PASS_2025.Enums._AltHypo.Undefined : f = d
                    Case Is = 0 : f = d
                    Case Is = 1
                        f = d + e
                        ' When the sum is clamped, d is solved again as f - e, so d + e still
                        ' equals the stored f. For example, with e = 0.2 a lower clamp leaves d =
                        ' ConstantKeyValue(29) - 0.2.
                        If f <= ConstantTable2.ConstantKeyValue(5) Then
                            f = ConstantTable2.ConstantKeyValue(29) : d = f - e : h = ConstantTable2.ConstantHashValue(1)
                        End If

                        ' The upper clamp does the same: it refits d to the clamped f and flags h
                        ' with ConstantHashValue(2).
                        If f >= ConstantTable2.ConstantKeyValue(0) Then f = ConstantTable2.ConstantKeyValue(96) : d = f - e : h = ConstantTable2.ConstantHashValue(2)
                    Case Is = 2
                        f = d * e
                        ' For the product, d is refit as f / e, so d * e keeps matching the
                        ' clamped f.
                        If f <= ConstantTable2.ConstantKeyValue(5) Then
                            f = ConstantTable2.ConstantKeyValue(29) : d = f / e : h = ConstantTable2.ConstantHashValue(1)
                        End If

                        If f >= ConstantTable2.ConstantKeyValue(0) Then f = ConstantTable2.ConstantKeyValue(96) : d = f / e : h = ConstantTable2.ConstantHashValue(2)
                    ' The ratio form is not clamped, so h stays ConstantHashValue(0).
                    Case Else : f = d * e / (ConstantTable2.ConstantKeyValue(0) - e) : f = f / (ConstantTable2.ConstantKeyValue(0) + f)
                End Select
            ' Inverts the combinations to solve e. For example, with b = 2, f = 0.12 and d = 0.4,
            ' e = 0.3. A d of ConstantKeyValue(5) in that case yields ConstantKeyValue(0) instead
            ' of dividing.
            Case ConstantTable2.ConstantHashValue(1)
                If d = ConstantTable2.ConstantKeyValue(9) Then e = ConstantTable2.ConstantKeyValue(9) : Exit Sub
                Select Case b
                    Case Is = PASS_2025.Enums._AltHypo.Undefined : e = d
                    Case Is = 0 : e = d
                    Case Is = 1 : e = f - d
                    Case Is = 2 : If d <> ConstantTable2.ConstantKeyValue(5) Then e = f / d Else e = ConstantTable2.ConstantKeyValue(0)
                    Case Else : e = ConstantTable2.ConstantKeyValue(0) / d * f / (ConstantTable2.ConstantKeyValue(0) - f) : e = e / (ConstantTable2.ConstantKeyValue(0) + e)
                End Select
                ' Only e is clamped here; d and f keep the caller's values while h records the
                ' bound that was hit.
                If e <= ConstantTable2.ConstantKeyValue(5) Then
                    e = ConstantTable2.ConstantKeyValue(29) : h = ConstantTable2.ConstantHashValue(1)
                End If
                If e >= ConstantTable2.ConstantKeyValue(0) Then
                    e = ConstantTable2.ConstantKeyValue(96) : h = ConstantTable2.ConstantHashValue(2)
                End If
            ' Solves d from e and f. This branch never clamps, so h stays ConstantHashValue(0).
            Case Else
                If e = ConstantTable2.ConstantKeyValue(9) Or f = ConstantTable2.ConstantKeyValue(9) Then d = ConstantTable2.ConstantKeyValue(9) : Exit Sub
                Select Case b
                    ' This case also overwrites f with e + d, unlike the other cases, which change
                    ' only d.
                    Case PASS_2025.Enums._AltHypo.Undefined : d = f : f = e + d
                    Case 0 : d = f
                    Case 1 : d = f - e
                    Case 2
                        ' A zero-like e of ConstantKeyValue(5) gives the marker
                        ' ConstantKeyValue(9) instead of dividing.
                        If e <> ConstantTable2.ConstantKeyValue(5) Then d = f / e Else d = ConstantTable2.ConstantKeyValue(9)
                    Case Else
                        ' The ratio of f/(ConstantKeyValue(0)-f) to e/(ConstantKeyValue(0)-e) is
                        ' formed only when f and e are inside the guarded ranges. Otherwise d gets
                        ' the marker.
                        If f < ConstantTable2.ConstantKeyValue(0) And e < ConstantTable2.ConstantKeyValue(0) And e > ConstantTable2.ConstantKeyValue(5) Then
                            d = f / (ConstantTable2.ConstantKeyValue(0) - f) : d = d / (e / (ConstantTable2.ConstantKeyValue(0) - e))
                        Else
                            d = ConstantTable2.ConstantKeyValue(9)
                        End If
                End Select
        End Select
    End Sub

    Public Sub ComputeTestPower(ByRef a As PowerTypes.PASSProp1aType, ByRef b As PowerTypes.PassProp1Type)
        Dim d, e, f, h, i, j, k, l, m, n, p, s As Double
        Dim c, g, q, r, t, u, v, w, x, z As Integer
        If b.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Or a.N > b.MaxNExactPower Then
            ' The flag is set only when the sample size forces the approximation, not when
            ' CalcApproxPower asks for it, and it is never cleared here.
            If a.N > b.MaxNExactPower Then b.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            ' The offset of AltHypo from ConstantHashValue(1) picks the probability passed to the
            ' quantile. An offset outside 0 to 2 leaves e at its default of 0.
            Select Case b.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case 0 : e = a.Alpha
                Case 1 : e = ConstantTable2.ConstantKeyValue(0) - a.Alpha
                Case 2 : e = a.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            ''find z critical
            f = ApproximationMath.StandardNormalQuantile(e) : f = Math.Abs(f) 'z-critical
            ' h later enters each statistic as j * h, so entries with j = ConstantKeyValue(5) drop
            ' the term. The closeness test replaces h with ConstantKeyValue(5) for all entries.
            h = ConstantTable2.ConstantKeyValue(11) / Math.Sqrt(a.N) 'deviation boundary
            If Math.Abs(a.P1 - a.P0) < (ConstantTable2.ConstantKeyValue(11) / a.N) Then h = ConstantTable2.ConstantKeyValue(5) 'for approximation if p1 and p0 are close
            ' Every entry from ConstantHashValue(0) to NumTests is reset first, and ActAlpha gets
            ' the marker ConstantKeyValue(9). For x above 4 no case matches, so i, k, m and j keep
            ' the values from the last matched x.
            For x = ConstantTable2.ConstantHashValue(0) To a.NumTests Step ConstantTable2.ConstantHashValue(1)
                a.T(x).Beta = ConstantTable2.ConstantKeyValue(5) : a.T(x).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                d = a.N
                Select Case x
                    Case 0
                        ' k is built from P0 and m from P1. When PopN is above
                        ' ConstantKeyValue(5), both are scaled by sqrt((PopN - N) / (PopN -
                        ' ConstantKeyValue(0))).
                        i = a.P0 - a.P1 : k = Math.Sqrt(a.P0 * (ConstantTable2.ConstantKeyValue(0) - a.P0)) : m = Math.Sqrt(a.P1 * (ConstantTable2.ConstantKeyValue(0) - a.P1)) : j = ConstantTable2.ConstantKeyValue(5)
                        If b.PopN > ConstantTable2.ConstantKeyValue(5) Then k = k * Math.Sqrt((b.PopN - a.N) / (b.PopN - ConstantTable2.ConstantKeyValue(0))) : m = m * Math.Sqrt((b.PopN - a.N) / (b.PopN - ConstantTable2.ConstantKeyValue(0)))
                    Case 1 : i = a.P0 - a.P1 : k = Math.Sqrt(a.P0 * (ConstantTable2.ConstantKeyValue(0) - a.P0)) : m = Math.Sqrt(a.P1 * (ConstantTable2.ConstantKeyValue(0) - a.P1)) : j = ConstantTable2.ConstantKeyValue(5)
                    Case 2 : i = a.P0 - a.P1 : k = Math.Sqrt(a.P0 * (ConstantTable2.ConstantKeyValue(0) - a.P0)) : m = Math.Sqrt(a.P1 * (ConstantTable2.ConstantKeyValue(0) - a.P1)) : j = ConstantTable2.ConstantKeyValue(0)
                    ' Entries 3 and 4 use the P1-based spread for both k and m. They differ only
                    ' in whether the h term is switched on through j.
                    Case 3 : i = a.P0 - a.P1 : m = Math.Sqrt(a.P1 * (ConstantTable2.ConstantKeyValue(0) - a.P1)) : k = m : j = ConstantTable2.ConstantKeyValue(5)
                    Case 4 : i = a.P0 - a.P1 : m = Math.Sqrt(a.P1 * (ConstantTable2.ConstantKeyValue(0) - a.P1)) : k = m : j = ConstantTable2.ConstantKeyValue(0)
                End Select
                Select Case b.AltHypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        ' Beta is the distribution value of (sqrt(N)*i + j*h + f*k)/m. It is
                        ' clamped between ConstantKeyValue(5) and ConstantKeyValue(0), and Power
                        ' is its complement.
                        a.T(x).Beta = ApproximationMath.StandardNormalCdf((Math.Sqrt(d) * i + j * h + f * k) / m)
                        If a.T(x).Beta < ConstantTable2.ConstantKeyValue(5) Then a.T(x).Beta = ConstantTable2.ConstantKeyValue(5)
                        If a.T(x).Beta > ConstantTable2.ConstantKeyValue(0) Then a.T(x).Beta = ConstantTable2.ConstantKeyValue(0)
                        a.T(x).Power = ConstantTable2.ConstantKeyValue(0) - a.T(x).Beta
                    Case 1
                        ' Here the h and z-critical terms are subtracted, and Power is read
                        ' directly from the distribution value instead of through Beta.
                        a.T(x).Power = ApproximationMath.StandardNormalCdf((Math.Sqrt(d) * i - j * h - f * k) / m)
                        If a.T(x).Power < ConstantTable2.ConstantKeyValue(5) Then a.T(x).Power = ConstantTable2.ConstantKeyValue(5)
                        If a.T(x).Power > ConstantTable2.ConstantKeyValue(0) Then a.T(x).Power = ConstantTable2.ConstantKeyValue(0)
                        a.T(x).Beta = ConstantTable2.ConstantKeyValue(0) - a.T(x).Power
                    Case 2
                        ' Power adds the subtracted-term value to the complement of the added-term
                        ' value, then gets the same clamp.
                        a.T(x).Power = ApproximationMath.StandardNormalCdf((Math.Sqrt(d) * i - j * h - f * k) / m) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((Math.Sqrt(a.N) * i + j * h + f * k) / m)
                        If a.T(x).Power < ConstantTable2.ConstantKeyValue(5) Then a.T(x).Power = ConstantTable2.ConstantKeyValue(5)
                        If a.T(x).Power > ConstantTable2.ConstantKeyValue(0) Then a.T(x).Power = ConstantTable2.ConstantKeyValue(0)
                        a.T(x).Beta = ConstantTable2.ConstantKeyValue(0) - a.T(x).Power
                End Select
            Next x
            ' The approximation gives no actual alpha, so ActAlpha is set to the marker
            ' ConstantKeyValue(9).
            With a.T(b.WhichTest)
                a.BetaTrial = .Beta : a.PowerTrial = .Power
                a.ActAlpha = ConstantTable2.ConstantKeyValue(9)
            End With
        Else ''use exact methods for non-approximation
            ' Exact results for entry ConstantHashValue(0) come from the CDF under P1 at the
            ' cutoffs. Offset 0 takes Beta from R0, offset 1 takes Power from R0, and offset 2
            ' takes Beta as CDF(R02) - CDF(R01).
            Select Case b.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case 0 : a.BetaTrial = Interpolation.BinomialOrHypergeometricCdf(a.R0, a.N, a.P1, b.PopN) : a.PowerTrial = ConstantTable2.ConstantKeyValue(0) - a.BetaTrial : a.T(ConstantTable2.ConstantHashValue(0)).Beta = a.BetaTrial : a.T(ConstantTable2.ConstantHashValue(0)).Power = ConstantTable2.ConstantKeyValue(0) - a.T(ConstantTable2.ConstantHashValue(0)).Beta
                Case 1 : a.PowerTrial = Interpolation.BinomialOrHypergeometricCdf(a.R0, a.N, a.P1, b.PopN) : a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - a.PowerTrial : a.T(ConstantTable2.ConstantHashValue(0)).Beta = a.BetaTrial : a.T(ConstantTable2.ConstantHashValue(0)).Power = a.PowerTrial
                Case 2
                    l = Interpolation.BinomialOrHypergeometricCdf(a.R01, a.N, a.P1, b.PopN)
                    n = Interpolation.BinomialOrHypergeometricCdf(a.R02, a.N, a.P1, b.PopN) : a.BetaTrial = n - l : a.PowerTrial = ConstantTable2.ConstantKeyValue(0) - a.BetaTrial : a.T(ConstantTable2.ConstantHashValue(0)).Beta = a.BetaTrial
                    a.T(ConstantTable2.ConstantHashValue(0)).Power = a.PowerTrial
            End Select
            ' CInt rounds N to the nearest whole number, with ties going to even, and this sets
            ' the last outcome count enumerated.
            q = CInt(a.N) ''determine power and type 1 and type 2 error for given sample size
            ' Without ComputeAllTests and with WhichTest of 0, the enumeration is skipped, and the
            ' result comes from the entry filled above.
            If b.ComputeAllTests Or b.WhichTest <> 0 Then 'this is the common option for computing all tests at once
                r = a.NumTests
                ' Beta and ActAlpha act as accumulators here, so both start at ConstantKeyValue(5)
                ' for each entry from ConstantHashValue(1) to NumTests.
                For c = ConstantTable2.ConstantHashValue(1) To r Step ConstantTable2.ConstantHashValue(1)
                    With a.T(c)
                        .Beta = ConstantTable2.ConstantKeyValue(5)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(5)
                    End With
                Next c
                ' For each outcome count z, ComputeStandardErrors refreshes ZCalc for entries
                ' ConstantHashValue(1), (2), (12) and (7) only. Other entries keep the ZCalc they
                ' already hold.
                For z = ConstantTable2.ConstantHashValue(0) To q Step ConstantTable2.ConstantHashValue(1)
                    ComputeStandardErrors(z, a.P0, a.N, a.T(ConstantTable2.ConstantHashValue(1)).ZCalc, a.T(ConstantTable2.ConstantHashValue(2)).ZCalc, a.T(ConstantTable2.ConstantHashValue(12)).ZCalc, a.T(ConstantTable2.ConstantHashValue(7)).ZCalc, ConstantTable2.ConstantKeyValue(5))
                    ' The flags u and v make p (the probability under P1) and s (under P0) load at
                    ' most once per z. They load only if some test accepts that z.
                    u = ConstantTable2.ConstantHashValue(0) : t = a.NumTests : v = ConstantTable2.ConstantHashValue(0)
                    For c = ConstantTable2.ConstantHashValue(1) To t Step ConstantTable2.ConstantHashValue(1)
                        With a.T(c)
                            w = ConstantTable2.ConstantHashValue(0)
                            ' w marks acceptance at this z. Offset 0 needs ZCalc <= ZCrit, offset
                            ' 1 needs ZCalc >= ZCrit, and offset 2 needs ZCalc within plus or
                            ' minus ZCrit.
                            Select Case b.AltHypo - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    If .ZCalc <= .ZCrit Then w = ConstantTable2.ConstantHashValue(1)
                                Case 1
                                    If .ZCalc >= .ZCrit Then w = ConstantTable2.ConstantHashValue(1)
                                Case 2
                                    If (.ZCalc >= -.ZCrit) And (.ZCalc <= .ZCrit) Then w = ConstantTable2.ConstantHashValue(1)
                            End Select
                            If w = ConstantTable2.ConstantHashValue(1) Then
                                If u = 0 Then
                                    u = ConstantTable2.ConstantHashValue(1) : g = ConstantTable2.ConstantHashValue(0) : p = Interpolation.CachedBinomialProbability(g, z, q, a.P1)
                                End If
                                If v = 0 Then
                                    v = ConstantTable2.ConstantHashValue(1) : g = ConstantTable2.ConstantHashValue(0) : s = Interpolation.CachedBinomialProbability(g, z, q, a.P0)
                                End If
                                ' Beta collects the P1 probability of accepted counts, and
                                ' ActAlpha collects their P0 probability. For example, accepted
                                ' counts with P0 probabilities 0.2 and 0.1 give an ActAlpha sum of
                                ' 0.3, which later becomes ConstantKeyValue(0) - 0.3.
                                .Beta += p
                                .ActAlpha += s
                            End If
                        End With
                    Next c
                Next z
                g = a.NumTests
                For c = ConstantTable2.ConstantHashValue(1) To g Step ConstantTable2.ConstantHashValue(1)
                    With a.T(c)
                        ' Each sum is capped at ConstantKeyValue(0) before its complement is
                        ' taken. This stops floating-point excess from summing many terms from
                        ' carrying into Power and ActAlpha.
                        If .Beta > ConstantTable2.ConstantKeyValue(0) Then .Beta = ConstantTable2.ConstantKeyValue(0)
                        .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
                        If .ActAlpha > ConstantTable2.ConstantKeyValue(0) Then .ActAlpha = ConstantTable2.ConstantKeyValue(0)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(0) - .ActAlpha
                    End With
                Next c
            End If
            With a.T(b.WhichTest)
                a.BetaTrial = .Beta : a.PowerTrial = .Power : a.ActAlpha = .ActAlpha
            End With
        End If

    End Sub

    ''' <summary>
    ''' Fills the pair i and j as complements, using the CDF with count d, probability b and k.PopN.
    ''' Offset 0 sets i from the CDF at e, and offset 1 sets j from it. Offset 2 sets i to the mass
    ''' between cutoffs f and h, as CDF(h) - CDF(f).
    ''' </summary>
    Public Sub ComputeConfidenceBounds(ByRef a As Double, ByRef b As Double, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Double, ByRef i As Double, ByRef j As Double, ByRef k As PowerTypes.PassProp1Type)
        Dim m, n As Double
        Select Case k.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case Is = 0 : i = Interpolation.BinomialOrHypergeometricCdf(e, d, b, k.PopN) : j = ConstantTable2.ConstantKeyValue(0) - i
            Case Is = 1 : j = Interpolation.BinomialOrHypergeometricCdf(e, d, b, k.PopN) : i = ConstantTable2.ConstantKeyValue(0) - j
            Case Is = 2
                n = Interpolation.BinomialOrHypergeometricCdf(f, d, b, k.PopN)
                m = Interpolation.BinomialOrHypergeometricCdf(h, d, b, k.PopN)
                i = m - n
                j = ConstantTable2.ConstantKeyValue(0) - i
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing when e equals ConstantKeyValue(5). Otherwise it turns level a into cutoffs
    ''' through the quantile and stores the achieved tail probability in b. Offset 1 moves its
    ''' cutoff down by ConstantKeyValue(0) and floors it at ConstantKeyValue(5).
    ''' </summary>
    Public Sub ComputeIntervalBound(ByRef a As Double, ByRef b As Double, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Double, ByRef i As Double, ByRef j As PowerTypes.PassProp1Type)
        Dim k, m As Double
        If e <> ConstantTable2.ConstantKeyValue(5) Then
            Select Case j.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case 0
                    m = ConstantTable2.ConstantKeyValue(0) - a
                    f = Interpolation.BinomialOrHypergeometricQuantile(m, d, e, j.PopN)
                    b = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(f, d, e, j.PopN)
                Case 1
                    m = a
                    f = Interpolation.BinomialOrHypergeometricQuantile(m, d, e, j.PopN)
                    f = f - ConstantTable2.ConstantKeyValue(0)
                    If f < ConstantTable2.ConstantKeyValue(5) Then f = ConstantTable2.ConstantKeyValue(5)
                    b = Interpolation.BinomialOrHypergeometricCdf(f, d, e, j.PopN)
                Case 2
                    m = a / ConstantTable2.ConstantKeyValue(8)
                    h = Interpolation.BinomialOrHypergeometricQuantile(m, d, e, j.PopN)
                    h = h - ConstantTable2.ConstantKeyValue(0)
                    If h < ConstantTable2.ConstantKeyValue(5) Then h = ConstantTable2.ConstantKeyValue(5)
                    k = ConstantTable2.ConstantKeyValue(0) - m
                    i = Interpolation.BinomialOrHypergeometricQuantile(k, d, e, j.PopN)
                    ' The swap makes i the larger cutoff, so the CDF difference runs from the
                    ' larger cutoff to the smaller one. b is the mass outside the two cutoffs.
                    If h > i Then NumericHelpers.SwapDoubleRefs(h, i)
                    b = ConstantTable2.ConstantKeyValue(0) - (Interpolation.BinomialOrHypergeometricCdf(i, d, e, j.PopN) - Interpolation.BinomialOrHypergeometricCdf(h, d, e, j.PopN))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' R0, R01, R02, ActAlpha and the critical values d and h are computed only when P0 is above
    ''' ConstantKeyValue(5). Otherwise d and h stay 0, and every ZCrit becomes 0.
    ''' </summary>
    Public Sub ComputeRejectionThresholds(ByRef a As PowerTypes.PASSProp1aType, ByRef b As PowerTypes.PassProp1Type)
        Dim d, e, f, h, k As Double : Dim i As Integer
        If a.P0 > ConstantTable2.ConstantKeyValue(5) Then
            Select Case b.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case Is = 0
                    ' R0 is the quantile at Alpha under P0, moved down by ConstantKeyValue(0) and
                    ' floored at ConstantKeyValue(5). The achieved level is the CDF at R0, which
                    ' is also stored in entry ConstantHashValue(0).
                    e = a.Alpha : a.R0 = Interpolation.BinomialOrHypergeometricQuantile(e, a.N, a.P0, b.PopN) : a.R0 = a.R0 - ConstantTable2.ConstantKeyValue(0)
                    If a.R0 < ConstantTable2.ConstantKeyValue(5) Then a.R0 = ConstantTable2.ConstantKeyValue(5)
                    a.ActAlpha = Interpolation.BinomialOrHypergeometricCdf(a.R0, a.N, a.P0, b.PopN) : a.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = a.ActAlpha
                    d = ApproximationMath.StandardNormalQuantile(e)
                    ' StudentTQuantile receives N - ConstantKeyValue(0) only from
                    ' ConstantKeyValue(8) upward; smaller N passes ConstantKeyValue(0).
                    If a.N >= ConstantTable2.ConstantKeyValue(8) Then k = a.N - ConstantTable2.ConstantKeyValue(0) : h = ApproximationMath.StudentTQuantile(e, k) Else k = ConstantTable2.ConstantKeyValue(0) : h = ApproximationMath.StudentTQuantile(e, k)
                Case Is = 1
                    ' This quantile is taken at ConstantKeyValue(0) - Alpha with no shift. The
                    ' achieved level is the upper tail, ConstantKeyValue(0) minus the CDF at R0.
                    e = ConstantTable2.ConstantKeyValue(0) - a.Alpha : a.R0 = Interpolation.BinomialOrHypergeometricQuantile(e, a.N, a.P0, b.PopN) : a.ActAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(a.R0, a.N, a.P0, b.PopN)
                    a.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = a.ActAlpha : d = ApproximationMath.StandardNormalQuantile(e)
                    If a.N >= ConstantTable2.ConstantKeyValue(8) Then k = a.N - ConstantTable2.ConstantKeyValue(0) : h = ApproximationMath.StudentTQuantile(e, k) Else k = ConstantTable2.ConstantKeyValue(0) : h = ApproximationMath.StudentTQuantile(e, k)
                Case Is = 2
                    ' R01 is the shifted lower cutoff and R02 the upper cutoff. After the swap,
                    ' ActAlpha is the P0 mass outside them.
                    e = a.Alpha / ConstantTable2.ConstantKeyValue(8) : a.R01 = Interpolation.BinomialOrHypergeometricQuantile(e, a.N, a.P0, b.PopN) : a.R01 = a.R01 - ConstantTable2.ConstantKeyValue(0)
                    If a.R01 < ConstantTable2.ConstantKeyValue(5) Then a.R01 = ConstantTable2.ConstantKeyValue(5)
                    f = ConstantTable2.ConstantKeyValue(0) - e : a.R02 = Interpolation.BinomialOrHypergeometricQuantile(f, a.N, a.P0, b.PopN)
                    If a.R01 > a.R02 Then NumericHelpers.SwapDoubles(a.R01, a.R02)
                    a.ActAlpha = ConstantTable2.ConstantKeyValue(0) - (Interpolation.BinomialOrHypergeometricCdf(a.R02, a.N, a.P0, b.PopN) - Interpolation.BinomialOrHypergeometricCdf(a.R01, a.N, a.P0, b.PopN))
                    a.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = a.ActAlpha
                    ' Taking the absolute value keeps the critical values non-negative.
                    ' ComputeTestPower relies on this when it checks acceptance between minus
                    ' ZCrit and ZCrit.
                    d = Math.Abs(ApproximationMath.StandardNormalQuantile(e))
                    If a.N >= ConstantTable2.ConstantKeyValue(8) Then k = a.N - ConstantTable2.ConstantKeyValue(0) : h = Math.Abs(ApproximationMath.StudentTQuantile(e, k)) Else k = ConstantTable2.ConstantKeyValue(0) : h = Math.Abs(ApproximationMath.StudentTQuantile(e, k))
            End Select
        End If
        For i = ConstantTable2.ConstantHashValue(1) To a.NumTests Step ConstantTable2.ConstantHashValue(1)
            Select Case i
                ' Select Case takes the first matching case. ConstantHashValue(15) therefore gets
                ' h only if it lies outside the first range, and every other entry gets d.
                Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(12) : a.T(i).ZCrit = d
                Case ConstantTable2.ConstantHashValue(15) : a.T(i).ZCrit = h
                Case Else : a.T(i).ZCrit = d
            End Select
        Next i
    End Sub

    ''' <summary>
    ''' For count a out of d trials against reference proportion b, writes five standardized
    ''' differences to e, f, h, i and j. If d is at or below ConstantKeyValue(5), or b is outside
    ''' the open range between ConstantKeyValue(5) and ConstantKeyValue(0), all five are set to
    ''' ConstantKeyValue(5).
    ''' </summary>
    Public Sub ComputeStandardErrors(ByRef a As Integer, ByRef b As Double, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Double, ByRef i As Double, ByRef j As Double)
        Dim k, l, m, n, p, q, t As Double
        If d <= ConstantTable2.ConstantKeyValue(5) Or b <= ConstantTable2.ConstantKeyValue(5) Or b >= ConstantTable2.ConstantKeyValue(0) Then
            e = ConstantTable2.ConstantKeyValue(5) : f = ConstantTable2.ConstantKeyValue(5) : h = ConstantTable2.ConstantKeyValue(5) : i = ConstantTable2.ConstantKeyValue(5) : j = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' p is the raw proportion, for example a = 5 and d = 20 give p = q = 0.25. Only the counts
        ' 0 and CInt(d) replace q with a value offset by ConstantKeyValue(11)/d.
        p = a / d
        If a = 0 Then
            q = ConstantTable2.ConstantKeyValue(11) / d
        ElseIf a = CInt(d) Then
            q = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(11) / d
        Else
            q = p
        End If
        t = Math.Sqrt(b * (ConstantTable2.ConstantKeyValue(0) - b) / d) 'simple approximation assuming large sample size
        ' With d at or above ConstantKeyValue(0), k uses q's spread over d and m uses it over d -
        ' ConstantKeyValue(0). Otherwise both fall back to t, the spread from b.
        If d >= ConstantTable2.ConstantKeyValue(0) Then
            l = q * (ConstantTable2.ConstantKeyValue(0) - q)
            k = Math.Sqrt(l / d)
            If d > ConstantTable2.ConstantKeyValue(0) Then m = Math.Sqrt(l / (d - ConstantTable2.ConstantKeyValue(0))) Else m = k
        Else
            k = t : m = t
        End If
        ' The correction n depends on which side of b q falls. It is zeroed when q is closer to b
        ' than the correction's size, so small gaps are not pushed past b.
        If q <= b Then n = ConstantTable2.ConstantKeyValue(11) / d Else n = ConstantTable2.ConstantKeyValue(268) / d
        If Math.Abs(q - b) < Math.Abs(n) Then n = ConstantTable2.ConstantKeyValue(5)
        ' e uses the raw p with the spread t. f adds the correction n to q - b over t. h and i
        ' repeat the uncorrected and corrected differences over k, and j uses m.
        e = (p - b) / t
        f = (q - b + n) / t
        h = (q - b) / k
        i = (q - b + n) / k
        j = (q - b) / m
    End Sub
End Module
