' Cumulative, inverse, density and link functions for several probability distributions, written
' entirely against numeric constants from ConstantTable2 and two settings from GlobalState. Most
' series functions build each term in log space by adding a log ratio to the previous term, then
' exponentiate and accumulate, which avoids forming large products directly. The noncentral
' routines layer on each other: NoncentralChiSquareInverseCdf brackets and bisects on
' NoncentralChiSquareCdf, which starts from ChiSquareCdf and hence RegularizedLowerGamma.
' Out-of-range arguments do not raise; each function returns a fixed table constant instead. No
' member writes shared state, so calls may come in any order.
Partial Module ApproximationMath
    ''' <summary>
    ''' Inverts the regularized lower gamma at probability a with shape b, then rescales the result
    ''' by d; the return is a boxed Double because the function is declared As Object.
    ''' </summary>
    Public Function GammaQuantileWithMean(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Object
        Dim qz As Double = InverseRegularizedLowerGamma(a, b)
        ' The division by b is skipped only when b equals ConstantKeyValue(5) exactly; any other
        ' b, including negative, divides.
        If b <> ConstantTable2.ConstantKeyValue(5) Then
            GammaQuantileWithMean = qz * d / b
        Else
            GammaQuantileWithMean = qz * d
        End If
    End Function

    ''' <summary>
    ''' Maps probability a through StandardNormalQuantile, applies scale d and shift b, and
    ''' exponentiates the result.
    ''' </summary>
    Public Function LogNormalQuantile(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        Dim u As Double = StandardNormalQuantile(a) * d + b
        ' The exponent is capped at ConstantKeyValue(184), so the result is never above
        ' Math.Exp(ConstantKeyValue(184)), however extreme a is.
        If u < ConstantTable2.ConstantKeyValue(184) Then
            LogNormalQuantile = Math.Exp(u)
        Else
            LogNormalQuantile = Math.Exp(ConstantTable2.ConstantKeyValue(184))
        End If
    End Function

    ''' <summary>
    ''' Works like LogNormalQuantile but takes its base quantile from StudentTQuantile, passing e as
    ''' that function's second argument.
    ''' </summary>
    Public Function LogStudentTQuantile(ByRef a As Double, ByRef b As Double, ByRef d As Double, ByRef e As Double) As Double
        Dim f As Double = StudentTQuantile(a, e) * d + b
        ' The same cap as LogNormalQuantile, applied to the StudentTQuantile result.
        If f < ConstantTable2.ConstantKeyValue(184) Then
            LogStudentTQuantile = Math.Exp(f)
        Else
            LogStudentTQuantile = Math.Exp(ConstantTable2.ConstantKeyValue(184))
        End If
    End Function

    ''' <summary>
    ''' Scales both arguments by ConstantKeyValue(8) and passes the scaled a as the first argument
    ''' to RegularizedLowerGamma and the scaled b as the second.
    ''' </summary>
    Public Function ChiSquareCdf(ByRef a As Double, ByRef b As Double) As Double
        Dim ce As Double
        ' VB And evaluates both comparisons; a non-positive a or b, or NaN in either, yields
        ' ConstantKeyValue(5) without calling RegularizedLowerGamma.
        If a > ConstantTable2.ConstantKeyValue(5) And b > ConstantTable2.ConstantKeyValue(5) Then
            Dim bx As Double
            Dim g As Double = b / ConstantTable2.ConstantKeyValue(8)
            bx = a / ConstantTable2.ConstantKeyValue(8)
            ce = RegularizedLowerGamma(bx, g)
        Else
            ce = ConstantTable2.ConstantKeyValue(5)
        End If
        ChiSquareCdf = ce
    End Function

    ''' <summary>
    ''' Inverse of ChiSquareCdf: the shape is scaled by ConstantKeyValue(8) the same way, and the
    ''' gamma quantile is multiplied back by it.
    ''' </summary>
    Public Function ChiSquareInverseCdf(ByRef a As Double, ByRef b As Double) As Double
        Dim bx As Double
        Dim g As Double = b / ConstantTable2.ConstantKeyValue(8)
        ' Probabilities at or below ConstantKeyValue(5) and at or above ConstantKeyValue(0) get
        ' fixed results, so InverseRegularizedLowerGamma only sees a strictly inside that range.
        If a <= ConstantTable2.ConstantKeyValue(5) Then
            bx = ConstantTable2.ConstantKeyValue(5)
        ElseIf a >= ConstantTable2.ConstantKeyValue(0) Then
            bx = ConstantTable2.ConstantKeyValue(1178)
        Else
            bx = InverseRegularizedLowerGamma(a, g) * ConstantTable2.ConstantKeyValue(8)
        End If
        ChiSquareInverseCdf = bx
    End Function

    ''' <summary>
    ''' Mixes central values from ChiSquareCdf, weighted by a running Exp(-d/ConstantKeyValue(8))
    ''' series, and clamps the sum into [ConstantKeyValue(5), ConstantKeyValue(0)].
    ''' </summary>
    Public Function NoncentralChiSquareCdf(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        Dim e As Integer
        ' e becomes 0, giving ConstantKeyValue(5), when the 0/1 flag for a or for b equals
        ' ConstantHashValue(0).
        If If(a <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(b <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
            e = 0
        Else
            e = 1
        End If
        If e = 0 Then
            NoncentralChiSquareCdf = ConstantTable2.ConstantKeyValue(5)
        Else
            ' A non-positive noncentrality reduces the result to the plain ChiSquareCdf value.
            If d <= ConstantTable2.ConstantKeyValue(5) Then
                NoncentralChiSquareCdf = ChiSquareCdf(a, b)
            Else
                Dim p, bx, dz, cw, ru, rt, ry, rx, gl, gk As Double
                Dim i As Integer
                ' hx is the largest series index tried, so the loop runs at most up to
                ' ConstantKeyValue(1250) even when the early exit never fires.
                Dim hx As Double = ConstantTable2.ConstantKeyValue(1250)
                Dim df As Double = d / ConstantTable2.ConstantKeyValue(8)
                Dim g As Double = b / ConstantTable2.ConstantKeyValue(8)
                ' gk holds the log of the current weight. Each pass adds Log(df) - Log(bx), so rt
                ' equals Exp(-df) times the product of df/bx over the indices visited.
                gk = -df
                gl = System.Math.Log(df)
                rt = Math.Exp(gk)
                ry = ChiSquareCdf(a, b)
                dz = NumericHelpers.LogGamma(g)
                Dim hf As Double = g - ConstantTable2.ConstantKeyValue(0)
                ru = System.Math.Log(a)
                ' Has the same form as the exponent in GammaDensity(a, b), except that
                ' Log(ConstantKeyValue(8)) is multiplied by hf rather than by g. cw is the first
                ' amount taken off ry.
                rx = hf * (ru - System.Math.Log(ConstantTable2.ConstantKeyValue(8))) - a / ConstantTable2.ConstantKeyValue(8) - dz
                cw = Math.Exp(rx)
                ' The series starts with the weight Exp(-df) applied to the unreduced ChiSquareCdf
                ' value.
                p = rt * ry
                bx = ConstantTable2.ConstantKeyValue(5)
                i = ConstantTable2.ConstantHashValue(0)
                ' bx is a Double loop counter, and it also serves as the divisor in the weight
                ' recurrence and in the shape step of the rx recurrence.
                For bx = ConstantTable2.ConstantKeyValue(0) To hx Step ConstantTable2.ConstantKeyValue(0)
                    gk = gl - System.Math.Log(bx) + gk
                    rt = Math.Exp(gk)
                    ' rx follows the same kind of log recurrence. Each cw it yields is taken off
                    ' ry, so ry starts at the ChiSquareCdf value and shrinks term by term.
                    rx = rx + ru - System.Math.Log(b + ConstantTable2.ConstantKeyValue(8) * bx - ConstantTable2.ConstantKeyValue(8))
                    cw = Math.Exp(rx)
                    ry = -cw + ry
                    p += rt * ry
                    ' The loop first waits until the weight rises above ConstantKeyValue(5). After
                    ' i is changed, it stops at the first pass whose weight equals
                    ' ConstantKeyValue(5). A weight that never reaches that value runs the loop to
                    ' hx.
                    If i = 0 Then
                        If rt > ConstantTable2.ConstantKeyValue(5) Then i = ConstantTable2.ConstantHashValue(1)
                    ElseIf rt = ConstantTable2.ConstantKeyValue(5) Then
                        Exit For
                    End If
                Next bx
                ' Rounding in the subtracted terms can push the sum outside the range, so it is
                ' clamped at both ends.
                If p < ConstantTable2.ConstantKeyValue(5) Then p = ConstantTable2.ConstantKeyValue(5)
                If p > ConstantTable2.ConstantKeyValue(0) Then p = ConstantTable2.ConstantKeyValue(0)
                NoncentralChiSquareCdf = p
            End If
        End If
    End Function

    ''' <summary>
    ''' Solves NoncentralChiSquareCdf(p, b, d) = a for p. It first finds a bracket [h, hx], with h
    ''' on the low side and hx on the high side, then halves that bracket.
    ''' </summary>
    Public Function NoncentralChiSquareInverseCdf(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        Dim y, x, p As Double
        Dim aa As Integer
        Dim e As Integer
        ' Negative a or non-positive b returns ConstantKeyValue(5), and a above
        ' ConstantKeyValue(0) returns ConstantKeyValue(1179). No bracket search runs in those
        ' cases.
        If a < ConstantTable2.ConstantKeyValue(5) Or If(b <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
            e = 0
        Else
            e = 1
        End If
        If e = 0 Then
            NoncentralChiSquareInverseCdf = ConstantTable2.ConstantKeyValue(5)
        ElseIf a > ConstantTable2.ConstantKeyValue(0) Then
            NoncentralChiSquareInverseCdf = ConstantTable2.ConstantKeyValue(1179)
        Else
            Dim h, hx As Double
            ' df caps the total count of CDF evaluations. Here it is an Integer call limit, not a
            ' degrees-of-freedom value.
            Dim df As Integer = ConstantTable2.ConstantHashValue(1514)
            aa = ConstantTable2.ConstantHashValue(0)
            p = ConstantTable2.ConstantKeyValue(0)
            x = NoncentralChiSquareCdf(p, b, d)
            aa += ConstantTable2.ConstantHashValue(1)
            y = b + d
            ' The search step y is derived from b + d: small sums use the fixed
            ' ConstantKeyValue(59), and larger ones are divided by ConstantKeyValue(14), so the
            ' step grows with the distribution's parameters.
            If y < ConstantTable2.ConstantKeyValue(10) Then
                y = ConstantTable2.ConstantKeyValue(59)
            Else
                y /= ConstantTable2.ConstantKeyValue(14)
            End If
            ' Upward search: with start s, probes fall at s+2y, s+3y, and so on, until the CDF
            ' reaches a. hx ends at that probe, and h stays at s.
            If x < a Then
                h = p
                hx = p + y
                Do While x < a
                    p = hx + y
                    x = NoncentralChiSquareCdf(p, b, d)
                    aa += ConstantTable2.ConstantHashValue(1)
                    hx = p
                Loop
            ElseIf x > a Then
                hx = p
                h = p
                ' Downward search: p is multiplied by ConstantKeyValue(11) on each probe until the
                ' CDF falls to a or below. h ends at that probe, and hx stays at the start.
                Do While x > a
                    p = h * ConstantTable2.ConstantKeyValue(11)
                    x = NoncentralChiSquareCdf(p, b, d)
                    aa += ConstantTable2.ConstantHashValue(1)
                    h = p
                Loop
            Else
                hx = p
                h = p
            End If
            ' aa counts every NoncentralChiSquareCdf call, bracketing probes included, so a long
            ' bracket search leaves fewer bisection steps under the ConstantHashValue(1514) cap.
            ' The bracketing loops are not stopped by this cap.
            Do While Math.Abs(a - x) > GlobalState.ConvergenceTolerance And If(aa > df, 1, 0) = ConstantTable2.ConstantHashValue(0)
                ' Midpoint of the current bracket. A probe below target moves the low end h and a
                ' probe above moves the high end hx, which matches how both searches above assign
                ' h and hx.
                p = (hx + h) / ConstantTable2.ConstantKeyValue(8)
                x = NoncentralChiSquareCdf(p, b, d)
                aa += ConstantTable2.ConstantHashValue(1)
                If x < a Then
                    h = p
                ElseIf x > a Then
                    hx = p
                Else
                    h = p
                    hx = p
                End If
            Loop
            ' Returns the last probe. If the start point already met a exactly, bisection never
            ' runs and the start value ConstantKeyValue(0) is returned.
            NoncentralChiSquareInverseCdf = p
        End If
    End Function

    ''' <summary>
    ''' Takes a and b ByVal, unlike its neighbours. a is passed to Math.Log unchecked, so zero gives
    ''' a zero result through Exp(-Infinity), and a negative a gives NaN.
    ''' </summary>
    Public Function GammaDensity(ByVal a As Double, ByVal b As Double) As Double
        Dim ty As Double = b / ConstantTable2.ConstantKeyValue(8)
        GammaDensity = Math.Exp((ty - ConstantTable2.ConstantKeyValue(0)) * Math.Log(a) - a / ConstantTable2.ConstantKeyValue(8) - (ty * Math.Log(ConstantTable2.ConstantKeyValue(8)) + NumericHelpers.LogGamma(ty)))
    End Function

    ''' <summary>
    ''' Sums Exp-weighted terms of a count series with mean d up to count b. A nonzero a turns the
    ''' sum into its complement ConstantKeyValue(0) - e. A non-positive d or a negative b gives
    ''' ConstantKeyValue(5).
    ''' </summary>
    Public Function PoissonCdfOrUpperTail(ByVal a As Integer, ByVal b As Double, ByVal d As Double) As Double
        If d <= ConstantTable2.ConstantKeyValue(5) Then
            PoissonCdfOrUpperTail = ConstantTable2.ConstantKeyValue(5)
        ElseIf b < ConstantTable2.ConstantKeyValue(5) Then
            PoissonCdfOrUpperTail = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim e, p, bx As Double
            Dim t As Double
            t = System.Math.Log(d)
            e = ConstantTable2.ConstantKeyValue(5)
            ' With a nonzero, the sum stops one step before b, so the complement taken below
            ' excludes the b term from the subtracted part.
            If a = 0 Then
                bx = b
            Else
                bx = b - ConstantTable2.ConstantKeyValue(0)
            End If
            If bx >= ConstantTable2.ConstantKeyValue(5) Then
                Dim g As Double
                ' The first pass seeds the log term with -d. Each later pass adds Log(d) - Log(g),
                ' so each term is the previous one times d/g.
                For g = ConstantTable2.ConstantKeyValue(5) To bx Step ConstantTable2.ConstantKeyValue(0)
                    If g > ConstantTable2.ConstantKeyValue(5) Then
                        p = p + t - System.Math.Log(g)
                    Else
                        p = -d
                    End If
                    e += Math.Exp(p)
                Next g
            End If
            Dim au As Integer
            ' au is just the inverse of the a flag: 0 means take the complement.
            If a <> 0 Then
                au = 0
            Else
                au = 1
            End If
            If au = 0 Then
                e = ConstantTable2.ConstantKeyValue(0) - e
            End If
            ' The complement can drift slightly outside the range through rounding, so the result
            ' is clamped to [ConstantKeyValue(5), ConstantKeyValue(0)].
            If e < ConstantTable2.ConstantKeyValue(5) Then
                e = ConstantTable2.ConstantKeyValue(5)
            End If
            If e > ConstantTable2.ConstantKeyValue(0) Then
                e = ConstantTable2.ConstantKeyValue(0)
            End If
            PoissonCdfOrUpperTail = e
        End If
    End Function

    ''' <summary>
    ''' Walks the same count series as PoissonCdfOrUpperTail until the running sum passes a
    ''' threshold, and returns the count where that happens. No series is walked past
    ''' GlobalState.SeriesLimit.
    ''' </summary>
    Public Function PoissonCriticalCount(ByVal a As Integer, ByVal b As Double, ByVal d As Double) As Double
        Dim c, bx, t, i, msg, j, end1 As Double
        c = ConstantTable2.ConstantKeyValue(5)
        Select Case a
            Case 0
                msg = b
                t = System.Math.Log(d)
                i = -d
                j = Math.Exp(i)
                ' If the first term alone already exceeds b, the answer is ConstantKeyValue(5).
                ' Otherwise c is preset to ConstantKeyValue(0), and that value is kept if the sum
                ' never passes b before SeriesLimit.
                If j > msg Then
                    c = ConstantTable2.ConstantKeyValue(5)
                Else
                    c = ConstantTable2.ConstantKeyValue(0)
                    end1 = GlobalState.SeriesLimit
                    For bx = ConstantTable2.ConstantKeyValue(0) To end1 Step ConstantTable2.ConstantKeyValue(0)
                        i = i + t - System.Math.Log(bx)
                        j += Math.Exp(i)
                        If j > msg Then
                            c = bx
                            Exit For
                        End If
                    Next bx
                End If
            ' For any nonzero a, the threshold is ConstantKeyValue(0) - b. c tracks each index
            ' visited and ends one step past the first count whose sum exceeds the threshold, or
            ' one step past SeriesLimit if none does.
            Case Else
                msg = ConstantTable2.ConstantKeyValue(0) - b
                end1 = GlobalState.SeriesLimit
                For bx = ConstantTable2.ConstantKeyValue(5) To end1 Step ConstantTable2.ConstantKeyValue(0)
                    If bx = ConstantTable2.ConstantKeyValue(5) Then
                        t = System.Math.Log(d)
                        i = -d
                        j = Math.Exp(i)
                    Else
                        i = i + t - System.Math.Log(bx)
                        j += Math.Exp(i)
                    End If
                    c = bx
                    If j > msg Then Exit For
                Next bx
                c += ConstantTable2.ConstantKeyValue(0)
        End Select
        ' The result is never returned below ConstantKeyValue(5).
        If c < ConstantTable2.ConstantKeyValue(5) Then
            c = ConstantTable2.ConstantKeyValue(5)
        End If
        PoissonCriticalCount = c
    End Function

    ''' <summary>
    ''' Computes ConstantKeyValue(0) - Exp(-(b*a)^d), with rate b, shape d and point a. Invalid
    ''' rate, shape or negative a return the fixed ConstantKeyValue(9).
    ''' </summary>
    Public Function WeibullDistributionCdf(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        If b <= ConstantTable2.ConstantKeyValue(5) Then
            WeibullDistributionCdf = ConstantTable2.ConstantKeyValue(9)
        ElseIf d <= ConstantTable2.ConstantKeyValue(5) Then
            WeibullDistributionCdf = ConstantTable2.ConstantKeyValue(9)
        ElseIf a < ConstantTable2.ConstantKeyValue(5) Then
            WeibullDistributionCdf = ConstantTable2.ConstantKeyValue(9)
        ElseIf d = ConstantTable2.ConstantKeyValue(0) Then
            WeibullDistributionCdf = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-b * a)
        Else
            WeibullDistributionCdf = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-Math.Pow(b * a, d))
        End If
    End Function

    ''' <summary>
    ''' Inverse of WeibullDistributionCdf: solves for the point from probability a, using the same
    ''' rate and shape checks and the same special shape value.
    ''' </summary>
    Public Function WeibullQuantile(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        Dim e As Double
        If b <= ConstantTable2.ConstantKeyValue(5) Then
            WeibullQuantile = ConstantTable2.ConstantKeyValue(9)
        ElseIf d <= ConstantTable2.ConstantKeyValue(5) Then
            WeibullQuantile = ConstantTable2.ConstantKeyValue(9)
        Else
            Dim au As Integer
            ' au becomes 0, giving ConstantKeyValue(9), when a is below ConstantKeyValue(5) or
            ' when the 0/1 flag for a >= ConstantKeyValue(0) equals ConstantHashValue(0).
            If a < ConstantTable2.ConstantKeyValue(5) Or If(a >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
                au = 0
            Else
                au = 1
            End If
            If au = 0 Then
                WeibullQuantile = ConstantTable2.ConstantKeyValue(9)
            Else
                ' Raising to ConstantKeyValue(0)/d undoes the Pow in the CDF, and dividing by b
                ' undoes the rate scaling.
                If d = ConstantTable2.ConstantKeyValue(0) Then
                    WeibullQuantile = -System.Math.Log(ConstantTable2.ConstantKeyValue(0) - a) / b
                Else
                    WeibullQuantile = System.Math.Pow(-System.Math.Log(ConstantTable2.ConstantKeyValue(0) - a), ConstantTable2.ConstantKeyValue(0) / d) / b
                End If
                e = System.Math.Pow(-System.Math.Log(ConstantTable2.ConstantKeyValue(0) - a), ConstantTable2.ConstantKeyValue(0) / d) / b
                WeibullDistributionCdf(e, b, d)
            End If
        End If
    End Function

    ''' <summary>
    ''' Log-odds of a. At or beyond either end it returns ConstantKeyValue(28) or
    ''' ConstantKeyValue(80) rather than taking Log at the boundary.
    ''' </summary>
    Public Function LogitTransform(ByRef a As Double) As Double
        Dim b As Double
        If a <= ConstantTable2.ConstantKeyValue(5) Then
            b = ConstantTable2.ConstantKeyValue(28)
        ElseIf a >= ConstantTable2.ConstantKeyValue(0) Then
            b = ConstantTable2.ConstantKeyValue(80)
        Else
            b = System.Math.Log(a / (ConstantTable2.ConstantKeyValue(0) - a))
        End If
        LogitTransform = b
    End Function

    ''' <summary>
    ''' Log of -Log(ConstantKeyValue(0) - a), with the same boundary results as LogitTransform.
    ''' </summary>
    Public Function ComplementaryLogLogTransform(ByRef a As Double) As Double
        Dim b As Double
        If a <= ConstantTable2.ConstantKeyValue(5) Then
            b = ConstantTable2.ConstantKeyValue(28)
        ElseIf a >= ConstantTable2.ConstantKeyValue(0) Then
            b = ConstantTable2.ConstantKeyValue(80)
        Else
            b = System.Math.Log(-System.Math.Log(ConstantTable2.ConstantKeyValue(0) - a))
        End If
        ComplementaryLogLogTransform = b
    End Function

    ''' <summary>
    ''' Sums count-series terms from ConstantKeyValue(5) up to a, with size b and probability d.
    ''' Unlike the Poisson sum, the total is not clamped.
    ''' </summary>
    Public Function NegativeBinomialCdf(ByRef a As Double, ByRef b As Double, ByRef d As Double) As Double
        Dim e, p As Double
        If b < ConstantTable2.ConstantKeyValue(0) Then
            NegativeBinomialCdf = ConstantTable2.ConstantKeyValue(5)
        ElseIf d <= ConstantTable2.ConstantKeyValue(5) Then
            NegativeBinomialCdf = ConstantTable2.ConstantKeyValue(5)
        ElseIf d >= ConstantTable2.ConstantKeyValue(0) Then
            NegativeBinomialCdf = ConstantTable2.ConstantKeyValue(0)
        ElseIf a < ConstantTable2.ConstantKeyValue(5) Then
            NegativeBinomialCdf = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim bx, t As Double
            ' t is the per-step log factor Log(ConstantKeyValue(0) - d). The first term's log is
            ' b*Log(d).
            t = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - d)
            bx = System.Math.Log(d) * b
            p = Math.Exp(bx)
            e = p
            If a > ConstantTable2.ConstantKeyValue(5) Then
                Dim c As Double
                ' Each step adds Log(c + b - ConstantKeyValue(0)) - Log(c) + t, so a term is the
                ' previous one times (c + b - ConstantKeyValue(0))/c times (ConstantKeyValue(0) -
                ' d).
                For c = ConstantTable2.ConstantKeyValue(0) To a Step ConstantTable2.ConstantKeyValue(0)
                    bx = bx + System.Math.Log(c + b - ConstantTable2.ConstantKeyValue(0)) - System.Math.Log(c) + t
                    p = Math.Exp(bx)
                    e += p
                Next c
            End If
            NegativeBinomialCdf = e
        End If
    End Function

    ''' <summary>
    ''' Product of two binomial-form terms, one over (a, d, f) and one over (b, e, h), computed as a
    ''' single log sum and exponentiated once.
    ''' </summary>
    Public Function ExpandedBetaIntegral(ByRef a As Double, ByRef b As Double, ByRef d As Double, ByRef e As Double, ByRef f As Double, ByRef h As Double) As Double
        Dim au As Integer
        ' Any non-positive count d or e, or either probability f or h whose range flag equals
        ' ConstantHashValue(0), returns ConstantKeyValue(5).
        If If(d <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(e <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(f <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(f >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(h <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(h >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
            au = 0
        Else
            au = 1
        End If
        If au = 0 Then
            ExpandedBetaIntegral = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim c, t, dz, cw, ru, rt, ry, i, j, gk, hx, rp As Double
            ' Int rounds toward negative infinity, so a fractional count such as 3.7 enters as 3
            ' and -0.5 enters as -1.
            i = Int(a)
            cw = Int(b)
            t = Int(d)
            dz = Int(e)
            ru = System.Math.Log(f)
            rt = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - f)
            ry = System.Math.Log(h)
            j = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - h)
            ' The log coefficients and the log-probability powers are added before Exp, so large
            ' counts do not overflow the intermediate products.
            gk = NumericalMethods.LogBinomialCoefficient(t, i)
            hx = NumericalMethods.LogBinomialCoefficient(dz, cw)
            rp = i * ru + cw * ry + (t - i) * rt + (dz - cw) * j
            c = gk + hx + rp
            ' A log sum at or above ConstantKeyValue(5) returns ConstantKeyValue(0) instead of
            ' exponentiating.
            If c < ConstantTable2.ConstantKeyValue(5) Then
                ExpandedBetaIntegral = Math.Exp(c)
            Else
                ExpandedBetaIntegral = ConstantTable2.ConstantKeyValue(0)
            End If
        End If
    End Function

    ''' <summary>
    ''' Sums exponentiated log ratios over a range of the first argument, with b as total, d as
    ''' draws and e as marked count.
    ''' </summary>
    Public Function IncompleteBetaSum(ByRef a As Double, ByRef b As Double, ByRef d As Double, ByRef e As Double) As Double
        Dim u, c, g, gkmax, gkmin, sum, low, dt, parta, mm, mindd As Double
        Dim dt1, dt2, dy As Double
        u = ConstantTable2.ConstantKeyValue(5)
        ' The arguments are copied into locals, so the clamps below never write back through the
        ' ByRef parameters.
        mm = a
        parta = b
        dt = e
        c = d
        If parta <= ConstantTable2.ConstantKeyValue(5) Then GoTo ExitLabel
        If c <= ConstantTable2.ConstantKeyValue(5) Then GoTo ExitLabel
        ' Draws and marked count are capped at the total, and the upper index mm is capped at both
        ' of them.
        If c > parta Then c = parta
        If dt <= ConstantTable2.ConstantKeyValue(5) Then GoTo ExitLabel
        If dt > parta Then dt = parta
        If mm < ConstantTable2.ConstantKeyValue(5) Then GoTo ExitLabel
        If mm > dt Then mm = dt
        If mm > c Then mm = c
        low = ConstantTable2.ConstantKeyValue(5)
        ' The lower index gkmax is dt + c - parta when that is positive, and ConstantKeyValue(5)
        ' otherwise.
        If dt + c - parta > ConstantTable2.ConstantKeyValue(5) Then
            gkmax = dt + c - parta
        Else
            gkmax = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Each index adds Exp of two forward log-products minus a third. Each product sums Log(dy
        ' - gkmin + ConstantKeyValue(0)) - Log(gkmin) for gkmin running up to dt2.
        For dt1 = gkmax To mm Step ConstantTable2.ConstantKeyValue(0)
            dy = dt
            dt2 = dt1
            mindd = ConstantTable2.ConstantKeyValue(5)
            If dt2 > ConstantTable2.ConstantKeyValue(5) Then
                For gkmin = ConstantTable2.ConstantKeyValue(0) To dt2 Step ConstantTable2.ConstantKeyValue(0)
                    mindd = mindd + System.Math.Log(dy - gkmin + ConstantTable2.ConstantKeyValue(0)) - System.Math.Log(gkmin)
                Next gkmin
            End If
            g = mindd
            dy = parta - dt
            dt2 = c - dt1
            mindd = ConstantTable2.ConstantKeyValue(5)
            If dt2 > ConstantTable2.ConstantKeyValue(5) Then
                For gkmin = ConstantTable2.ConstantKeyValue(0) To dt2 Step ConstantTable2.ConstantKeyValue(0)
                    mindd = mindd + System.Math.Log(dy - gkmin + ConstantTable2.ConstantKeyValue(0)) - System.Math.Log(gkmin)
                Next gkmin
            End If
            g += mindd
            dy = parta
            dt2 = c
            mindd = ConstantTable2.ConstantKeyValue(5)
            If dt2 > ConstantTable2.ConstantKeyValue(5) Then
                For gkmin = ConstantTable2.ConstantKeyValue(0) To dt2 Step ConstantTable2.ConstantKeyValue(0)
                    mindd = mindd + System.Math.Log(dy - gkmin + ConstantTable2.ConstantKeyValue(0)) - System.Math.Log(gkmin)
                Next gkmin
            End If
            ' The third product uses the total and the draws, and it is the same for every index;
            ' it is recomputed on each pass.
            g -= mindd
            sum = Math.Exp(g)
            low += sum
        Next dt1
        ' When the index range is empty the loop body never runs, and the result stays
        ' ConstantKeyValue(5).
        If mm < gkmax Then
            sum = ConstantTable2.ConstantKeyValue(5)
            low = ConstantTable2.ConstantKeyValue(5)
        End If
        u = low
ExitLabel:
        IncompleteBetaSum = u
    End Function
End Module
