' Evaluates distribution functions (forward probabilities, quantiles and one density) for the F,
' noncentral F, studentized range and regularized lower gamma families, plus a point-biserial
' inverse. Quantiles come either from inverse beta routines followed by an algebraic
' back-transform, or from local root searches. Those searches bracket and then bisect against
' PointBiserialTProbability and RegularizedLowerGamma, or run a secant search against
' StudentizedRangeCdf. RegularizedLowerGamma dispatches to LowerGammaSeries or
' UpperGammaContinuedFraction, and NoncentralityFromRatio scales its input before calling it. The
' iterative routines share GlobalState.Tolerance as a stopping threshold, nearly every constant is
' read from ConstantTable2, and guard clauses return table values instead of raising errors.
Partial Module ApproximationMath
    ''' <summary>
    ''' Inverts PointBiserialTProbability in its last argument pair. It first brackets the target, then
    ''' bisects. ncy counts every evaluation, bracketing included, against maxCy. The result is the
    ''' last midpoint, so it may miss GlobalState.Tolerance when maxCy runs out.
    ''' </summary>
    Function PointBiserialTInverseCdf(ByVal x As Double, ByVal df As Integer, ByVal a As Double, ByVal fa As Double) As Double
        Dim xlo As Double
        Dim xupp As Double
        Dim cdf As Double
        Dim ncy As Integer
        Dim dx As Double
        Dim maxCy As Integer

        Dim df2 As Double
        ' df2 is used only by the guard below, which rejects any df whose df - 2 does not exceed
        ' ConstantKeyValue(5); for example, df = 2 gives df2 = 0 before the comparison.
        df2 = df - 2

        ' The lower-domain check runs before the upper one, so an input failing both returns
        ' ConstantKeyValue(724), not ConstantKeyValue(1179).
        If (x < ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Then
            PointBiserialTInverseCdf = ConstantTable2.ConstantKeyValue(724)
            Exit Function
        End If
        If x > ConstantTable2.ConstantKeyValue(0) Then
            PointBiserialTInverseCdf = ConstantTable2.ConstantKeyValue(1179)
            Exit Function
        End If
        maxCy = ConstantTable2.ConstantHashValue(541)

        '   Find bounds for inverse
        dx = ConstantTable2.ConstantKeyValue(51)
        ' Each probe passes the symmetric pair dx and -dx with the fixed argument 2, so the search
        ' runs along a single scalar; every call is charged to ncy.
        cdf = PointBiserialTProbability(df, a, fa, 2, dx, -dx)
        ncy += 1
        If cdf < x Then
            ' When the start lies below the target, xlo stays at the starting dx and only the
            ' upper end moves, by ConstantKeyValue(8) per probe. If the loop stops because cdf
            ' reached x, the target lies between xlo and xupp; if maxCy stops it first, the
            ' bracket may not contain the target.
            xlo = dx : xupp = dx + ConstantTable2.ConstantKeyValue(8)
            While (cdf < x) And (ncy <= maxCy)
                dx = xupp + ConstantTable2.ConstantKeyValue(8)
                cdf = PointBiserialTProbability(df, a, fa, 2, dx, -dx)
                ncy += 1
                xupp = dx
            End While
        ElseIf cdf > x Then
            ' This is the mirror case: xupp keeps the start and xlo moves down by
            ' ConstantKeyValue(8) per probe until cdf is no longer above x or the budget runs out.
            xupp = dx : xlo = dx
            While (cdf > x) And (ncy <= maxCy)
                dx = xlo - ConstantTable2.ConstantKeyValue(8)
                cdf = PointBiserialTProbability(df, a, fa, 2, dx, -dx)
                ncy += 1
                xlo = dx
            End While
        Else
            ' An exact hit collapses the bracket onto dx, so any bisection steps would keep
            ' returning the same point.
            xupp = dx : xlo = dx
        End If

        '  Bisection code
        While (Math.Abs(x - cdf) > GlobalState.Tolerance) And (ncy <= maxCy)
            ' Each midpoint replaces whichever end lies on the same side of x as its probability.
            ' This assumes the probability rises with dx, the same assumption that chose the
            ' bracketing direction.
            dx = (xupp + xlo) / ConstantTable2.ConstantKeyValue(8)
            cdf = PointBiserialTProbability(df, a, fa, 2, dx, -dx)
            ncy += 1

            If cdf < x Then
                xlo = dx
            ElseIf cdf > x Then
                xupp = dx
            Else
                xlo = dx : xupp = dx
            End If
        End While

        ' The last evaluated point is returned, whether the loop ended on tolerance or on the
        ' budget.
        PointBiserialTInverseCdf = dx
    End Function
    Public Function FDistributionCdf(ByRef x As Double, ByRef df1 As Double, ByRef df2 As Double) As Double
        Dim d1 As Double
        Dim d2 As Double
        Dim fv As Double
        Dim ratio As Double
        Dim half1 As Double
        Dim half2 As Double
        Dim prob As Double

        ' The degrees-of-freedom check comes first, so a bad df returns ConstantKeyValue(0) even
        ' when x is also out of range; a non-positive x alone returns ConstantKeyValue(5).
        If (df1 <= ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Then
            FDistributionCdf = ConstantTable2.ConstantKeyValue(0) : Exit Function
        End If

        If x <= ConstantTable2.ConstantKeyValue(5) Then
            FDistributionCdf = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If
        ' The parameters are ByRef, so they are copied into locals; the swap and the reciprocal
        ' below then change only the copies and never write back to the caller's variables.
        d1 = df1
        d2 = df2
        fv = x
        ' The beta routine always receives the smaller degrees of freedom first. For example, df1
        ' = 5 and df2 = 3 become d1 = 3 and d2 = 5 with fv = ConstantKeyValue(0) / x, and the
        ' later df1 <> d1 test detects the swap and complements the probability.
        If d1 > d2 Then
            NumericHelpers.SwapDoubleRefs(d1, d2)
            fv = ConstantTable2.ConstantKeyValue(0) / fv
        End If

        ' This maps fv monotonically onto a bounded ratio; for d1 = 3, d2 = 5 and fv = 5/3 it
        ' gives 5 / (5 + 5) = 0.5.
        ratio = d1 * fv / (d2 + d1 * fv)
        half1 = d1 / ConstantTable2.ConstantKeyValue(8)
        half2 = d2 / ConstantTable2.ConstantKeyValue(8)
        prob = IncompleteBetaRatio(ratio, half1, half2)
        If df1 <> d1 Then prob = ConstantTable2.ConstantKeyValue(0) - prob
        FDistributionCdf = prob
    End Function
    Function FDistributionQuantile(ByRef p As Double, ByRef df1 As Double, ByRef df2 As Double) As Double
        Dim half1 As Double
        Dim half2 As Double
        Dim q As Double

        ' The default is set first, so both early exits below return ConstantKeyValue(5).
        FDistributionQuantile = ConstantTable2.ConstantKeyValue(5)
        If p <= ConstantTable2.ConstantKeyValue(5) Then Exit Function
        If (df1 <= ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Then Exit Function

        If p >= ConstantTable2.ConstantKeyValue(0) Then
            FDistributionQuantile = ConstantTable2.ConstantKeyValue(1240) : Exit Function
        End If

        half1 = df1 / ConstantTable2.ConstantKeyValue(8) : half2 = df2 / ConstantTable2.ConstantKeyValue(8)
        q = InverseIncompleteBetaRatio(p, half1, half2)
        ' The quotient inverts the ratio mapping used by FDistributionCdf. When q is not below
        ' ConstantKeyValue(0), the factor ConstantKeyValue(0) - q would be zero or negative, so
        ' ConstantKeyValue(1240) is returned instead.
        If q < ConstantTable2.ConstantKeyValue(0) Then
            FDistributionQuantile = df2 * q / (df1 * (ConstantTable2.ConstantKeyValue(0) - q))
        Else
            FDistributionQuantile = ConstantTable2.ConstantKeyValue(1240)
        End If
    End Function
    Function NoncentralFCdf(ByRef x As Double, ByRef df1 As Double, ByRef df2 As Double, ByRef ncp As Double) As Double
        Dim y1 As Double
        Dim half1 As Double
        Dim half2 As Double
        Dim prob As Double

        If (x < ConstantTable2.ConstantKeyValue(5)) Or (df1 <= ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Or (ncp < ConstantTable2.ConstantKeyValue(5)) Then
            NoncentralFCdf = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If

        half1 = df1 / ConstantTable2.ConstantKeyValue(8)
        half2 = df2 / ConstantTable2.ConstantKeyValue(8)
        ' The right side of /= is evaluated with the old y1, so y1 becomes df1·x / (df1·x + df2);
        ' for example, df1 = 4, x = 2 and df2 = 8 give 8 / 16 = 0.5. When the denominator is not
        ' above ConstantKeyValue(5), no division happens and ConstantKeyValue(0) is returned.
        y1 = df1 * x
        If y1 + df2 > ConstantTable2.ConstantKeyValue(5) Then
            y1 /= y1 + df2
            prob = NoncentralBetaCdf(y1, half1, half2, ncp)
        Else
            prob = ConstantTable2.ConstantKeyValue(0)
        End If
        NoncentralFCdf = prob
    End Function
    Function NoncentralFDensity(ByRef x As Double, ByRef df1 As Double, ByRef df2 As Double, ByRef ncp As Double) As Double
        'Compute the density of the non-central F distribution

        If (x < ConstantTable2.ConstantKeyValue(5)) Or (df1 <= ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Or (ncp < ConstantTable2.ConstantKeyValue(5)) Then
            NoncentralFDensity = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If

        ' The density is delegated to the Extreme.Statistics library, with a new distribution
        ' object built from df1, df2 and ncp on every call.
        Dim ncfDistribution As New Extreme.Statistics.Distributions.NonCentralFDistribution(df1, df2, ncp)
        NoncentralFDensity = ncfDistribution.ProbabilityDensityFunction(x)
    End Function
    Function NoncentralFQuantile(ByRef x As Double, ByRef df1 As Double, ByRef df2 As Double, ByRef ncp As Double) As Object
        Dim half1 As Double
        Dim half2 As Double
        Dim prob As Double

        If (x <= ConstantTable2.ConstantKeyValue(5)) Or (df1 <= ConstantTable2.ConstantKeyValue(5)) Or (df2 <= ConstantTable2.ConstantKeyValue(5)) Or (ncp < ConstantTable2.ConstantKeyValue(5)) Then
            NoncentralFQuantile = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If

        ' The upper boundary returns a ConstantHashValue entry rather than a ConstantKeyValue
        ' entry. The return type is Object, so callers receive whatever that lookup yields.
        If x >= ConstantTable2.ConstantKeyValue(0) Then
            NoncentralFQuantile = ConstantTable2.ConstantHashValue(4866) : Exit Function
        End If
        half1 = df1 / ConstantTable2.ConstantKeyValue(8) : half2 = df2 / ConstantTable2.ConstantKeyValue(8)
        prob = NoncentralBetaInverseCdf(x, half1, half2, ncp)
        ' When ConstantKeyValue(0) - prob equals ConstantKeyValue(5), the back-transform quotient
        ' is not formed and ConstantKeyValue(5) is returned; otherwise the same mapping as in
        ' FDistributionQuantile converts the beta quantile back to the F scale.
        If ConstantTable2.ConstantKeyValue(0) - prob = ConstantTable2.ConstantKeyValue(5) Then
            NoncentralFQuantile = ConstantTable2.ConstantKeyValue(5)
        Else
            NoncentralFQuantile = df2 / df1 * prob / (ConstantTable2.ConstantKeyValue(0) - prob)
        End If
    End Function
    Function StudentizedRangeUpperTail(ByRef x As Double, ByRef p As Double, ByRef n As Double) As Double
        'Compute the upper tail (one minus the distribution function) of the studentized range distribution

        Dim innerIdx As Integer
        Dim logTwoP As Double, innerWeight As Double, innerStep As Double, halfPoint As Double
        Dim effDf As Double, limitDf As Double, logScale As Double, expFloor As Double
        Dim nOuter As Integer, nInner As Integer
        Dim logConst As Double, halfWidth As Double, lowerLimit As Double, stepSize As Double
        Dim outerWeight As Double, outerSum As Double
        Dim outerIdx As Integer
        Dim xPoint As Double, scaled As Double, logTerm As Double, innerSum As Double, outerTerm As Double, ratio As Double
        Dim innerPoint As Double, innerTerm As Double, probDiff As Double, logInner As Double

        ' Only nInner differs between the two branches; nOuter receives the same entry in both.
        If (n <= ConstantTable2.ConstantKeyValue(50)) And (p > ConstantTable2.ConstantKeyValue(80)) Then
            nOuter = ConstantTable2.ConstantHashValue(10)
            nInner = ConstantTable2.ConstantHashValue(10)
        Else
            nOuter = ConstantTable2.ConstantHashValue(10)
            nInner = ConstantTable2.ConstantHashValue(68)
        End If

        If x <= ConstantTable2.ConstantKeyValue(5) Then
            StudentizedRangeUpperTail = ConstantTable2.ConstantKeyValue(0) : Exit Function
        End If

        logConst = ConstantTable2.ConstantKeyValue(1241)
        expFloor = ConstantTable2.ConstantKeyValue(230)
        ' logScale depends only on n and is added in log space at the end, so this normalising
        ' factor is never multiplied in directly.
        logScale = Math.Log(ConstantTable2.ConstantKeyValue(8)) + n * Math.Log(Math.Sqrt(ConstantTable2.ConstantKeyValue(228) * n) / ConstantTable2.ConstantKeyValue(50)) - NumericHelpers.LogGamma(n / ConstantTable2.ConstantKeyValue(8))
        ' effDf is the smaller of n and limitDf, which caps how far a large n can shrink the
        ' window through Math.Log(effDf).
        limitDf = Math.Log(x + ConstantTable2.ConstantKeyValue(0)) * ConstantTable2.ConstantKeyValue(10)
        If n <= limitDf Then
            effDf = n
        Else
            effDf = limitDf
        End If

        halfWidth = ConstantTable2.ConstantKeyValue(73) + x * ConstantTable2.ConstantKeyValue(11) - Math.Log(effDf) - ConstantTable2.ConstantKeyValue(0) / Math.Sqrt(x)
        If (halfWidth < ConstantTable2.ConstantKeyValue(5)) Or (x < ConstantTable2.ConstantKeyValue(0)) Then
            ' When the window is empty or x is below ConstantKeyValue(0), the quadrature is
            ' skipped and the complement of StudentizedRangeCdf is returned instead.
            StudentizedRangeUpperTail = ConstantTable2.ConstantKeyValue(0) - StudentizedRangeCdf(x, p, n) : Exit Function
        End If

        ' The window has a floor of ConstantKeyValue(278), and the lower limit is clamped at
        ' ConstantKeyValue(5). stepSize then splits the span from lowerLimit to x + halfWidth into
        ' nOuter - 1 intervals.
        If halfWidth < ConstantTable2.ConstantKeyValue(278) Then halfWidth = ConstantTable2.ConstantKeyValue(278)
        lowerLimit = x - halfWidth
        If lowerLimit < ConstantTable2.ConstantKeyValue(5) Then lowerLimit = ConstantTable2.ConstantKeyValue(5)
        stepSize = (x + halfWidth - lowerLimit) / (nOuter - 1)
        outerWeight = ConstantTable2.ConstantKeyValue(5)
        outerSum = ConstantTable2.ConstantKeyValue(5)

        ' The loop starts at 2, and each node is placed at lowerLimit + stepSize·(outerIdx -
        ' ConstantKeyValue(0)).
        For outerIdx = 2 To nOuter
            xPoint = lowerLimit + stepSize * (outerIdx - ConstantTable2.ConstantKeyValue(0))
            scaled = xPoint / x
            ' The outer integrand is kept as a logarithm scaled by n; the log of the inner result
            ' is added later, and only then is the value exponentiated.
            logTerm = (logConst - scaled * scaled / ConstantTable2.ConstantKeyValue(8) + Math.Log(ConstantTable2.ConstantKeyValue(50) * scaled)) * n
            innerSum = ConstantTable2.ConstantKeyValue(5)

            halfPoint = xPoint / ConstantTable2.ConstantKeyValue(8)
            ' The halfPoint terms cancel, so innerStep equals ConstantKeyValue(59) / (nInner -
            ' ConstantKeyValue(0)), and the inner grid starts at halfPoint.
            innerStep = (halfPoint + ConstantTable2.ConstantKeyValue(59) - halfPoint) / (nInner - ConstantTable2.ConstantKeyValue(0))
            innerWeight = ConstantTable2.ConstantKeyValue(5)
            logTwoP = Math.Log(p + p)
            For innerIdx = 1 To nInner
                innerPoint = (innerIdx - ConstantTable2.ConstantKeyValue(0)) * innerStep + halfPoint
                innerTerm = ConstantTable2.ConstantKeyValue(5)
                ' Math.Log needs a positive argument, so a node contributes only when probDiff
                ' exceeds ConstantKeyValue(5). Math.Exp is applied only while logInner stays above
                ' -expFloor; otherwise innerTerm keeps ConstantKeyValue(5).
                probDiff = StandardNormalCdf(innerPoint) - StandardNormalCdf(innerPoint - xPoint)
                If probDiff > ConstantTable2.ConstantKeyValue(5) Then
                    logInner = logConst - innerPoint * innerPoint / ConstantTable2.ConstantKeyValue(8) + Math.Log(probDiff) * (p - ConstantTable2.ConstantKeyValue(0)) + logTwoP
                    If logInner + expFloor > ConstantTable2.ConstantKeyValue(5) Then innerTerm = Math.Exp(logInner)
                End If
                ' The end nodes get ConstantKeyValue(0), the second node gets
                ' ConstantKeyValue(50), and later nodes alternate between ConstantKeyValue(8) and
                ' ConstantKeyValue(50) because the ElseIf tests the previous weight. The weighted
                ' sum is then scaled by step / ConstantKeyValue(51).
                If (innerIdx = 1) Or (innerIdx = nInner) Then
                    innerWeight = ConstantTable2.ConstantKeyValue(0)
                ElseIf (innerIdx = 2) Or (innerWeight = ConstantTable2.ConstantKeyValue(8)) Then
                    innerWeight = ConstantTable2.ConstantKeyValue(50)
                Else
                    innerWeight = ConstantTable2.ConstantKeyValue(8)
                End If
                If probDiff > ConstantTable2.ConstantKeyValue(5) Then innerSum += innerWeight * innerTerm
            Next
            innerSum = innerStep * innerSum / ConstantTable2.ConstantKeyValue(51)
            ' The closed-form power term is added after the quadrature, so innerSum holds the full
            ' inner quantity used by the ratio below.
            innerSum = innerSum + Math.Pow(ConstantTable2.ConstantKeyValue(8) * (StandardNormalCdf(xPoint / ConstantTable2.ConstantKeyValue(8)) - ConstantTable2.ConstantKeyValue(11)), p)

            outerTerm = ConstantTable2.ConstantKeyValue(5)
            ' A non-positive ratio leaves outerTerm at ConstantKeyValue(5), keeping Math.Log away
            ' from invalid arguments. The exponent is again floored by expFloor.
            ratio = (ConstantTable2.ConstantKeyValue(0) - innerSum) / xPoint
            If ratio > ConstantTable2.ConstantKeyValue(5) Then
                logTerm += Math.Log(ratio)
                If logTerm + expFloor > ConstantTable2.ConstantKeyValue(5) Then outerTerm = Math.Exp(logTerm)
            End If
            If (outerIdx = 1) Or (outerIdx = nOuter) Then
                outerWeight = ConstantTable2.ConstantKeyValue(0)
            ElseIf (outerIdx = 2) Or (outerWeight = ConstantTable2.ConstantKeyValue(8)) Then
                outerWeight = ConstantTable2.ConstantKeyValue(50)
            Else
                outerWeight = ConstantTable2.ConstantKeyValue(8)
            End If
            outerSum += outerWeight * outerTerm
        Next

        ' The scaled total is formed as a single exponent of summed logs, which requires both
        ' outerSum and stepSize to be positive; otherwise the result is ConstantKeyValue(5). The
        ' clamps then keep the result between ConstantKeyValue(5) and ConstantKeyValue(0).
        If (outerSum > ConstantTable2.ConstantKeyValue(5)) And (stepSize > ConstantTable2.ConstantKeyValue(5)) Then
            outerSum = Math.Exp(Math.Log(stepSize) + Math.Log(outerSum) - Math.Log(ConstantTable2.ConstantKeyValue(51)) + logScale)
        Else
            outerSum = ConstantTable2.ConstantKeyValue(5)
        End If
        If outerSum < ConstantTable2.ConstantKeyValue(5) Then outerSum = ConstantTable2.ConstantKeyValue(5)
        If outerSum > ConstantTable2.ConstantKeyValue(0) Then outerSum = ConstantTable2.ConstantKeyValue(0)
        StudentizedRangeUpperTail = outerSum
    End Function
    ''' <summary>
    ''' Secant iteration on StudentizedRangeCdf, starting from StudentizedRangeQuantileApprox. Out-of-range
    ''' cdf returns ConstantKeyValue(9), while bad p or ndf returns ConstantKeyValue(5), so callers
    ''' can tell the two apart.
    ''' </summary>
    Function StudentizedRangeQuantile(ByRef cdf As Double, ByRef ndf As Integer, ByRef p As Double) As Double
        ' cdf - the input cdf (probability) value.
        ' ndf - the input numerator degrees of freedom

        Dim x1 As Double, y1 As Double, x2 As Double, y2 As Double, d1 As Double, d2 As Double
        Dim xNew As Double
        Dim tol As Double
        Dim cy As Integer
        Dim maxCy As Integer

        maxCy = ConstantTable2.ConstantHashValue(65)
        tol = ConstantTable2.ConstantKeyValue(32)
        ' This default is what the early exit for bad p or ndf returns.
        StudentizedRangeQuantile = ConstantTable2.ConstantKeyValue(5)
        xNew = ConstantTable2.ConstantKeyValue(5)

        If (p < ConstantTable2.ConstantKeyValue(0)) Or (ndf < 2) Then
            Exit Function
        End If

        If (cdf < ConstantTable2.ConstantKeyValue(5)) Or (cdf > ConstantTable2.ConstantKeyValue(0)) Then
            StudentizedRangeQuantile = ConstantTable2.ConstantKeyValue(9) : Exit Function
        End If

        'Find bounds for the root
        x1 = StudentizedRangeQuantileApprox(cdf, ndf, p)
        y1 = StudentizedRangeCdf(x1, ndf, p)
        xNew = x1
        StudentizedRangeQuantile = x1
        ' An initial approximation already within tol ends the search without any secant step.
        If Math.Abs(y1 - cdf) < tol Then Exit Function

        If y1 > cdf Then
            ' The second target probability y2 is derived from how y1 misses cdf, so the two
            ' starting points straddle or approach the target from different positions. y2 is
            ' clamped before its approximate quantile becomes x2; an overshoot above
            ' ConstantKeyValue(0) is replaced by ConstantKeyValue(98).
            y2 = ConstantTable2.ConstantKeyValue(195) * cdf - ConstantTable2.ConstantKeyValue(142) * y1
        End If
        If y1 < cdf Then
            y2 = cdf + (cdf - y1) * (ConstantTable2.ConstantKeyValue(0) - cdf) / (ConstantTable2.ConstantKeyValue(0) - y1) * ConstantTable2.ConstantKeyValue(142)
        End If

        If y2 < ConstantTable2.ConstantKeyValue(5) Then y2 = ConstantTable2.ConstantKeyValue(5)
        If y2 > ConstantTable2.ConstantKeyValue(0) Then y2 = ConstantTable2.ConstantKeyValue(98)
        x2 = StudentizedRangeQuantileApprox(y2, ndf, p)

        'Use Secant method to find root
        For cy = 2 To maxCy
            ' The naming is crossed: d2 is the residual at x1 and d1 is the residual at x2. xNew
            ' is the root of the line through the two points; for example, x1 = 2 with d2 = -1 and
            ' x2 = 4 with d1 = 1 gives xNew = (2 + 4) / 2 = 3.
            y2 = StudentizedRangeCdf(x2, ndf, p)
            d2 = y1 - cdf
            d1 = y2 - cdf
            ' Equal residuals would divide by zero, so xNew keeps its previous value in that case.
            If d1 - d2 <> ConstantTable2.ConstantKeyValue(5) Then
                xNew = (d1 * x1 - d2 * x2) / (d1 - d2)
            End If
            StudentizedRangeQuantile = xNew
            ' x1 and y1 keep whichever point has the smaller residual, and x2 is then replaced by
            ' xNew. Convergence is judged on y1 against tol times ConstantKeyValue(154), while the
            ' value returned is xNew.
            If Math.Abs(d2) >= Math.Abs(d1) Then
                x1 = x2 : y1 = y2
            End If
            If Math.Abs(y1 - cdf) < tol * ConstantTable2.ConstantKeyValue(154) Then Exit Function
            x2 = xNew
            StudentizedRangeQuantile = xNew
        Next
    End Function
    Function RegularizedLowerGamma(ByRef x As Double, ByRef a As Double) As Double
        'x - the input x value
        'a - the input a value

        Dim u As Double
        Dim itmax As Integer

        itmax = ConstantTable2.ConstantHashValue(541)

        'Check for invalid arguments
        If (x <= ConstantTable2.ConstantKeyValue(5)) Or (a = ConstantTable2.ConstantKeyValue(5)) Then
            RegularizedLowerGamma = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If

        ' The series is used when x is below a + ConstantKeyValue(0); otherwise the continued
        ' fraction is used and its result is complemented. Both results are then clamped to the
        ' range ConstantKeyValue(5) to ConstantKeyValue(0).
        If x < a + ConstantTable2.ConstantKeyValue(0) Then
            u = LowerGammaSeries(a, x, itmax)
        Else
            u = ConstantTable2.ConstantKeyValue(0) - UpperGammaContinuedFraction(a, x, itmax)
        End If
        If u > ConstantTable2.ConstantKeyValue(0) Then u = ConstantTable2.ConstantKeyValue(0)
        If u < ConstantTable2.ConstantKeyValue(5) Then u = ConstantTable2.ConstantKeyValue(5)

        RegularizedLowerGamma = u
    End Function
    ''' <summary>
    ''' Inverts RegularizedLowerGamma in x for a fixed a. Upward bracketing steps by u, which
    ''' grows with a; downward bracketing scales x0 by ConstantKeyValue(11). Bracketing and
    ''' bisection share the same itmax budget.
    ''' </summary>
    Function InverseRegularizedLowerGamma(ByRef x As Double, ByRef a As Double) As Double
        Dim u As Double
        Dim itmax As Integer
        Dim x0 As Double, x1 As Double, x2 As Double
        Dim ini As Integer

        itmax = ConstantTable2.ConstantHashValue(1392)
        If a < ConstantTable2.ConstantKeyValue(10) Then
            u = ConstantTable2.ConstantKeyValue(186)
        Else
            u = a / ConstantTable2.ConstantKeyValue(14)
        End If
        ' The search starts at x0 = ConstantKeyValue(0), and ini is charged for every evaluation,
        ' including this first one.
        ini = 0 : x0 = ConstantTable2.ConstantKeyValue(0)

        If x < ConstantTable2.ConstantKeyValue(5) Then
            InverseRegularizedLowerGamma = ConstantTable2.ConstantKeyValue(5) : Exit Function
        End If
        If x > ConstantTable2.ConstantKeyValue(0) Then
            InverseRegularizedLowerGamma = ConstantTable2.ConstantKeyValue(1240) : Exit Function
        End If

        'Find upper and lower bounds for the root
        Dim nxtc As Double
        nxtc = RegularizedLowerGamma(x0, a)
        ini += 1
        If nxtc < x Then
            ' x1 keeps the start while x2 climbs by u per probe. In the downward branch, x2 keeps
            ' the start while x1 is repeatedly scaled by ConstantKeyValue(11).
            x1 = x0 : x2 = x0 + u
            While ((nxtc < x) And (ini <= itmax)) = True
                x0 = x2 + u
                nxtc = RegularizedLowerGamma(x0, a)
                ini += 1
                x2 = x0
            End While
        ElseIf nxtc > x Then
            x2 = x0 : x1 = x0
            While ((nxtc > x) And (ini <= itmax)) = True
                x0 = x1 * ConstantTable2.ConstantKeyValue(11)
                nxtc = RegularizedLowerGamma(x0, a)
                ini += 1
                x1 = x0
            End While
        Else
            x2 = x0 : x1 = x0
        End If

        'Refine the interval by bisection
        While ((Math.Abs(x - nxtc) > GlobalState.Tolerance) And (ini <= itmax)) = True
            ' The bisection ends when the gamma value is within GlobalState.Tolerance of x or the
            ' shared budget is spent, and x0, the last probe, is returned.
            x0 = (x2 + x1) / ConstantTable2.ConstantKeyValue(8)
            nxtc = RegularizedLowerGamma(x0, a)
            ini += 1
            If nxtc < x Then
                x1 = x0
            ElseIf nxtc > x Then
                x2 = x0
            Else
                x1 = x0 : x2 = x0
            End If
        End While

        InverseRegularizedLowerGamma = x0
    End Function
    Function LowerGammaSeries(ByRef a As Double, ByRef b As Double, ByRef itmax As Integer) As Double
        'itmax - maximum number of iterations

        Dim u As Double
        Dim itcount As Integer
        Dim y As Double
        Dim p As Double
        Dim ap As Double

        ' LogGamma(a) is subtracted inside the final exponent, so neither Gamma(a) nor b^a is
        ' formed directly.
        u = NumericHelpers.LogGamma(a)

        ap = a
        y = ConstantTable2.ConstantKeyValue(0) / a : p = y
        ' The Do loop always adds at least one term. Because itcount starts at 1 and is
        ' incremented before each term, at most itmax terms follow the first; for example, itmax =
        ' 3 adds terms at itcount 2, 3 and 4 and then stops.
        itcount = 1
        Do
            itcount += 1
            ap += ConstantTable2.ConstantKeyValue(0)
            ' Each term is the previous one times b / ap, with ap growing by ConstantKeyValue(0)
            ' per step. The loop stops when a term is small relative to the running sum.
            p = p * b / ap
            y += p
        Loop Until (Math.Abs(p) < Math.Abs(y) * GlobalState.Tolerance) Or (itcount > itmax)

        LowerGammaSeries = y * Math.Exp(-b + a * Math.Log(b) - u)
    End Function
    Function UpperGammaContinuedFraction(ByRef a As Double, ByRef b As Double, ByRef itmax As Integer) As Double
        '...continued fraction approximation
        'itmax - maximum iteration count

        Dim s As Double
        Dim g As Double
        Dim gold As Double
        Dim a0 As Double
        Dim a1 As Double
        Dim b0 As Double
        Dim b1 As Double
        Dim fac As Double
        Dim ana As Double
        Dim anf As Double
        Dim i As Integer

        s = NumericHelpers.LogGamma(a)
        gold = ConstantTable2.ConstantKeyValue(5)
        a0 = ConstantTable2.ConstantKeyValue(0)
        a1 = b
        b0 = ConstantTable2.ConstantKeyValue(5)
        b1 = ConstantTable2.ConstantKeyValue(0)
        fac = ConstantTable2.ConstantKeyValue(0)

        For i = 1 To itmax
            ana = i - a
            ' Both recurrence pairs are multiplied by fac = ConstantKeyValue(0) / a1 from the
            ' previous step, which keeps them rescaled; their ratio g = b1 · fac is the current
            ' convergent.
            a0 = (a1 + a0 * ana) * fac
            b0 = (b1 + b0 * ana) * fac
            anf = i * fac
            a1 = b * a0 + anf * a1
            b1 = b * b0 + anf * b1
            ' When a1 equals ConstantKeyValue(5), fac, g and gold are left unchanged for that
            ' step. When g equals ConstantKeyValue(5), the relative-change test is skipped to
            ' avoid dividing by it.
            If a1 <> ConstantTable2.ConstantKeyValue(5) Then
                fac = ConstantTable2.ConstantKeyValue(0) / a1
                g = b1 * fac
                If g <> ConstantTable2.ConstantKeyValue(5) Then
                    If Math.Abs((g - gold) / g) < GlobalState.Tolerance Then Exit For
                End If
                gold = g
            End If
        Next

        ' The convergent is scaled by the same log-space prefactor as in LowerGammaSeries.
        UpperGammaContinuedFraction = Math.Exp(-b + a * Math.Log(b) - s) * g
    End Function
    Function NoncentralityFromRatio(ByRef x As Double, ByRef a As Double, ByRef b As Double) As Double
        Dim xx As Double
        ' When b equals ConstantKeyValue(5), the division is dropped and a·x is used, so the gamma
        ' routine always receives a finite scaled argument with shape a.
        If (b = ConstantTable2.ConstantKeyValue(5)) Then
            xx = a * x
        Else
            xx = a * x / b
        End If
        NoncentralityFromRatio = RegularizedLowerGamma(xx, a)
    End Function
End Module
