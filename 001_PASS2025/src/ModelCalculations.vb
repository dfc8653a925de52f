''' <summary>
''' Computes statistics for two groups of success and failure counts: quadratic solvers, limits for
''' one proportion, standardized statistics for a difference (Coef1) or a ratio (Ratio, Coef6) of
''' two proportions, and a sum of table probabilities. A caller fills a
''' LinearModelTypes.TestStatistics with Spec counts, a hypothesis value and Flag, then calls
''' EstimateSolverStep, EstimateRatioEffect or EstimateAlternateRatio, which write restricted
''' estimates to Coef9 and Coef10 and the statistic to Coef4. IterateRatioEstimates reruns those
''' estimators over a grid of tables and sums ComputeLogTerm results, which rest on
''' LogBinomialProbability and the logs it caches in Coef14 to Coef17. ComputeByModelType maps a
''' model code onto one of these paths, and results flow back through ByRef arguments.
''' </summary>
Module ModelCalculations

    ''' <summary>
    ''' Fills X, Y and the four Cell fields from OddsRatio and the margins; when OddsRatio equals
    ''' ConstantKeyValue(0) nothing is written, so the holder keeps whatever cells it held before.
    ''' </summary>
    Public Sub ComputeBoundaryTerms(ByRef holder As LimitTypes.LimitHolder)
        WindowHelpers.HighlightSelectionRed()
        If holder.OddsRatio <> ConstantTable2.ConstantKeyValue(0) Then
            ' X and Y are scratch results kept on the holder; Y is a square root of a term built
            ' from X, so a negative radicand leaves Y and every cell as NaN, since Math.Sqrt
            ' returns NaN rather than throwing.
            holder.X = holder.OddsRatio * (holder.Margin1 + holder.Margin3) + (holder.Margin2 - holder.Margin3)
            holder.Y = Math.Sqrt(holder.X * holder.X - ConstantTable2.ConstantKeyValue(50) * holder.Margin1 * holder.Margin3 * holder.OddsRatio * (holder.OddsRatio - ConstantTable2.ConstantKeyValue(0)))
            ' Cell1 takes the minus branch, X - Y, over a divisor built from twice OddsRatio; the
            ' other cells are all derived from it.
            holder.Cell1 = (holder.X - holder.Y) / (holder.OddsRatio + holder.OddsRatio - ConstantTable2.ConstantKeyValue(8))
            ' Cell1 must be set first because Cell2, Cell3 and Cell4 are each Cell1 offset by a
            ' margin, which keeps the cells consistent with Margin1, Margin3 and Margin4.
            holder.Cell2 = holder.Margin1 - holder.Cell1
            holder.Cell3 = holder.Margin3 - holder.Cell1
            holder.Cell4 = holder.Margin4 - holder.Margin1 + holder.Cell1
        End If
    End Sub


    ''' <summary>
    ''' Solves a*x^2 + b*x + c in Single precision and returns the roots through the last two ByRef
    ''' arguments; the inputs are not changed.
    ''' </summary>
    Public Sub SolveQuadraticSingle(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef smallRoot As Single, ByRef largeRoot As Single)
        Dim twoA As Single, disc As Single
        ' Both outputs are preset to ConstantSingleValue(105) and keep it whenever no root is
        ' produced, so a caller can test for that value.
        smallRoot = ConstantTable2.ConstantSingleValue(105)
        largeRoot = ConstantTable2.ConstantSingleValue(105)
        ' When a equals ConstantKeyValue(5) the routine takes the single-root form -c/b in
        ' smallRoot, leaves largeRoot at its preset, and gives up on both if b matches as well.
        If a = ConstantTable2.ConstantKeyValue(5) Then
            If b = ConstantTable2.ConstantKeyValue(5) Then Exit Sub
            smallRoot = -c / b
            Exit Sub
        End If
        twoA = a + a
        ' CSng narrows the Double product back to Single before the sign test.
        disc = CSng(b * b - ConstantTable2.ConstantKeyValue(50) * a * c)
        ' Each If() yields 0 or 1, and roots are written only when both match
        ' ConstantHashValue(0); the first gives 0 when disc is at least ConstantKeyValue(5), the
        ' second when a differs from it, so a negative discriminant leaves both presets.
        If (If(disc >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(a = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            disc = CSng(Math.Sqrt(disc))
            ' The labels hold when twoA is positive; with a negative a, (-b - disc) / twoA is the
            ' larger value and lands in smallRoot.
            smallRoot = (-b - disc) / twoA          ' smaller root
            largeRoot = (-b + disc) / twoA          ' larger root
        End If
    End Sub


    ''' <summary>
    ''' Double twin of SolveQuadraticSingle, step for step; its preset ConstantKeyValue(9) is the
    ''' value that EstimateRatioEffect and EstimateAlternateRatio compare against to detect that no
    ''' root came back.
    ''' </summary>
    Public Sub SolveQuadraticDouble(ByRef a As Double, ByRef b As Double, ByRef c As Double, ByRef smallRoot As Double, ByRef largeRoot As Double)
        Dim twoA As Double, disc As Double
        smallRoot = ConstantTable2.ConstantKeyValue(9)
        largeRoot = ConstantTable2.ConstantKeyValue(9)
        If a = ConstantTable2.ConstantKeyValue(5) Then
            If b = ConstantTable2.ConstantKeyValue(5) Then Exit Sub
            smallRoot = -c / b
            Exit Sub
        End If
        twoA = a + a
        ' No narrowing here, so the discriminant keeps full Double precision before the same sign
        ' and a tests.
        disc = b * b - ConstantTable2.ConstantKeyValue(50) * a * c
        If (If(disc >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(a = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            disc = Math.Sqrt(disc)
            smallRoot = (-b - disc) / twoA          ' smaller root
            largeRoot = (-b + disc) / twoA          ' larger root
        End If
    End Sub


    ''' <summary>
    ''' Method 0 uses FDistributionQuantile. Method 1 uses a centre-and-spread formula in zValue.
    ''' Methods 2 and 3 use a standard-error interval, and method 3 is widened by correction. Any
    ''' other method returns the cleared limits. limits.SE is written only by methods 2 and 3 and is
    ''' not cleared here, so after methods 0 and 1 it still holds its earlier value.
    ''' </summary>
    Public Sub ComputeConfidenceLimits(ByRef method As Integer, ByRef count As Double, ByRef total As Double, ByRef alpha As Double, ByRef zValue As Double, ByRef limits As StatModels.ConLimType)
        Dim upperF As Double, scratch As Double, lowerF As Double
        Dim correction As Double, zSquared As Double, term As Double, proportion As Double, spread As Double, tailProb As Double
        Dim dfA As Double, dfB As Double
        Dim absZ As Double

        ' Clear limits
        limits.Value = ConstantTable2.ConstantKeyValue(9)
        ' Value, Lower and Upper share the preset ConstantKeyValue(9), the same value
        ' SolveQuadraticDouble uses for no result; bad input and unknown methods return them like
        ' this.
        limits.Lower = ConstantTable2.ConstantKeyValue(9)
        limits.Upper = ConstantTable2.ConstantKeyValue(9)

        ' The body runs only when total passes the test against ConstantKeyValue(5), count is not
        ' below ConstantKeyValue(5), and count does not exceed total, so a count larger than its
        ' total returns the cleared limits.
        If Not ((If(total <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or count < ConstantTable2.ConstantKeyValue(5) Or count > total) Then
            Select Case method
                Case 0
                    ' scratch holds the failures, total - count, for method 0's formulas.
                    scratch = total - count
                    ' Both count and failures must be above ConstantKeyValue(5) for the
                    ' two-quantile branch; a table with either on the boundary drops to the closed
                    ' forms below.
                    If count > ConstantTable2.ConstantKeyValue(5) And scratch > ConstantTable2.ConstantKeyValue(5) Then
                        ' tailProb is derived once from alpha and fed to both quantile calls, so
                        ' the two limits share one tail probability.
                        tailProb = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                        ' The degrees of freedom come from doubled counts; dfA and dfB are
                        ' reassigned before the second call, and FDistributionQuantile gets them
                        ' in swapped order (dfB, dfA) for the upper limit.
                        dfA = scratch + scratch + ConstantTable2.ConstantKeyValue(8)
                        dfB = count + count
                        lowerF = ApproximationMath.FDistributionQuantile(tailProb, dfA, dfB)
                        dfB = count + count + ConstantTable2.ConstantKeyValue(8)
                        dfA = scratch + scratch
                        upperF = ApproximationMath.FDistributionQuantile(tailProb, dfB, dfA)
                        limits.Value = count / total
                        ' Lower uses lowerF with the failures and Upper uses upperF with the
                        ' successes, so each limit rests on its own quantile.
                        limits.Lower = count / (count + (scratch + ConstantTable2.ConstantKeyValue(0)) * lowerF)
                        limits.Upper = (count + ConstantTable2.ConstantKeyValue(0)) * upperF / (scratch + (count + ConstantTable2.ConstantKeyValue(0)) * upperF)
                        ' Returning here keeps the boundary code below from overwriting the limits
                        ' just set.
                        Exit Sub
                    End If
                    ' Reached when count or failures sit on the boundary; with total not above
                    ' ConstantKeyValue(5) the cleared limits stand.
                    If Not (total > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
                    ' Zero-success side: Value and Lower are pinned to ConstantKeyValue(5) and
                    ' Upper is derived from Exp(term), where term is Log of an alpha fraction
                    ' divided by total.
                    If count = ConstantTable2.ConstantKeyValue(5) Then
                        term = Math.Log(alpha / ConstantTable2.ConstantKeyValue(8)) / total
                        limits.Value = ConstantTable2.ConstantKeyValue(5)
                        limits.Lower = ConstantTable2.ConstantKeyValue(5)
                        limits.Upper = ConstantTable2.ConstantKeyValue(0) - Math.Exp(term)
                        Exit Sub
                    End If
                    ' Count not above ConstantKeyValue(5) was handled above, so here the failures
                    ' are on the boundary; this mirrors the last branch, pinning Value and Upper
                    ' to ConstantKeyValue(0) and taking Lower from Exp(term).
                    term = Math.Log(alpha / ConstantTable2.ConstantKeyValue(8)) / total
                    limits.Value = ConstantTable2.ConstantKeyValue(0)
                    limits.Lower = Math.Exp(term)
                    limits.Upper = ConstantTable2.ConstantKeyValue(0)

                Case 1
                    ' Math.Abs makes the sign of zValue irrelevant here, unlike methods 2 and 3,
                    ' which use zValue as given, so a negative zValue there swaps the roles of
                    ' Lower and Upper.
                    absZ = Math.Abs(zValue)
                    zSquared = absZ * absZ
                    proportion = count / total
                    limits.Value = proportion
                    ' term is the centre numerator, spread the half-width and scratch the shared
                    ' divisor, so the limits are (term - spread) / scratch and (term + spread) /
                    ' scratch.
                    term = ConstantTable2.ConstantKeyValue(8) * total * proportion + zSquared
                    spread = absZ * Math.Sqrt(zSquared + ConstantTable2.ConstantKeyValue(50) * total * proportion * (ConstantTable2.ConstantKeyValue(0) - proportion))
                    scratch = ConstantTable2.ConstantKeyValue(8) * (total + zSquared)
                    limits.Lower = (term - spread) / scratch
                    limits.Upper = (term + spread) / scratch
                    ' Both limits are clamped into the range ConstantKeyValue(5) to
                    ' ConstantKeyValue(0), which is the same clamp methods 2 and 3 apply.
                    If limits.Lower < ConstantTable2.ConstantKeyValue(5) Then
                        limits.Lower = ConstantTable2.ConstantKeyValue(5)
                    End If
                    If limits.Upper > ConstantTable2.ConstantKeyValue(0) Then
                        limits.Upper = ConstantTable2.ConstantKeyValue(0)
                    End If

                Case 2
                    limits.Value = count / total
                    ' SE is computed from the observed proportion and total and stored on limits,
                    ' so callers can read it after methods 2 and 3.
                    limits.SE = Math.Sqrt(limits.Value * (ConstantTable2.ConstantKeyValue(0) - limits.Value) / total)
                    ' Lower and Upper lie zValue standard errors either side of Value and are
                    ' clamped separately.
                    limits.Lower = limits.Value - zValue * limits.SE
                    If limits.Lower < ConstantTable2.ConstantKeyValue(5) Then
                        limits.Lower = ConstantTable2.ConstantKeyValue(5)
                    End If
                    limits.Upper = limits.Value + zValue * limits.SE
                    If limits.Upper > ConstantTable2.ConstantKeyValue(0) Then
                        limits.Upper = ConstantTable2.ConstantKeyValue(0)
                    End If

                Case 3
                    ' correction depends only on total and shrinks as total grows.
                    correction = ConstantTable2.ConstantKeyValue(0) / (total + total)
                    limits.Value = count / total
                    limits.SE = Math.Sqrt(limits.Value * (ConstantTable2.ConstantKeyValue(0) - limits.Value) / total)
                    ' correction is subtracted from Lower and added to Upper before clamping, so
                    ' method 3's interval contains method 2's for the same inputs.
                    limits.Lower = limits.Value - zValue * limits.SE - correction
                    If limits.Lower < ConstantTable2.ConstantKeyValue(5) Then
                        limits.Lower = ConstantTable2.ConstantKeyValue(5)
                    End If
                    limits.Upper = limits.Value + zValue * limits.SE + correction
                    If limits.Upper > ConstantTable2.ConstantKeyValue(0) Then
                        limits.Upper = ConstantTable2.ConstantKeyValue(0)
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Chooses the method by sample size. At or above ConstantHashValue(2449) trials it uses method
    ''' ConstantHashValue(1) with z from StandardNormalQuantile. Below that it uses method
    ''' ConstantHashValue(0), and zValue is passed at its default without being computed. count and
    ''' total are copied to Double locals, so the ByRef calls cannot write back into the caller's
    ''' integers.
    ''' </summary>
    Public Sub ComputeLimitsForCounts(ByRef alpha As Double, ByRef total As Integer, ByRef count As Integer, ByRef limits As StatModels.ConLimType)
        Dim zValue As Double, totalValue As Double
        Dim method As Integer
        Dim countValue As Double = count
        Dim probability As Double

        totalValue = total
        If total >= ConstantTable2.ConstantHashValue(2449) Then
            ' probability takes the same form from alpha as method 0's tailProb, and
            ' StandardNormalQuantile turns it into the z used by the chosen method.
            probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
            zValue = ApproximationMath.StandardNormalQuantile(probability)
            method = ConstantTable2.ConstantHashValue(1)
            ComputeConfidenceLimits(method, countValue, totalValue, alpha, zValue, limits)
            Exit Sub
        End If
        method = ConstantTable2.ConstantHashValue(0)
        ComputeConfidenceLimits(method, countValue, totalValue, alpha, zValue, limits)
    End Sub


    ''' <summary>
    ''' Builds a statistic for the hypothesis that the first proportion is Ratio times the second:
    ''' it solves a quadratic for the restricted second proportion (Coef10), derives the first
    ''' (Coef9), and writes to Coef4 a standardized difference chosen by Flag (0 plain, 1 scaled by
    ''' total, 2 skew-corrected). Coef4 is preset first, so every early exit leaves that preset.
    ''' </summary>
    Public Sub EstimateRatioEffect(ByRef stats As LinearModelTypes.TestStatistics)
        Dim root2 As Double, root1 As Double, ratio As Double, var1 As Double, var2 As Double, skew As Double
        Dim q2 As Double, q1 As Double, otherRoot As Double, p1 As Double, root As Double, p2 As Double
        Dim flag As Integer
        Dim quadA As Double
        Dim skewBase As Double, zStat As Double, stdErr As Double, coefB As Double, coefA As Double, coefC As Double
        Dim n2 As Double, totalSuccess As Double, failure2 As Double, success2 As Double
        Dim quadB As Double, quadC As Double

        ' The Spec counts are read into Double locals once; nothing below writes back to Spec.
        Dim success1 As Double = stats.Spec.Success1
        success2 = stats.Spec.Success2
        Dim failure1 As Double = stats.Spec.Failure1
        failure2 = stats.Spec.Failure2
        totalSuccess = success1 + success2
        ' With Success1 = 3 and Failure1 = 7, n1 is 10 and p1 is 3 / 10 = 0.3.
        Dim n1 As Double = success1 + failure1
        n2 = success2 + failure2
        Dim total As Double = n1 + n2
        ' The guards keep a group whose size is not above ConstantKeyValue(5) from dividing; p1 or
        ' p2 then stays at the Double default of 0.
        If n1 > ConstantTable2.ConstantKeyValue(5) Then
            p1 = success1 / n1
        End If
        If n2 > ConstantTable2.ConstantKeyValue(5) Then
            p2 = success2 / n2
        End If
        stats.Coef4 = ConstantTable2.ConstantKeyValue(5)
        ' A Ratio equal to ConstantKeyValue(9), the solvers' no-result value, skips all estimation
        ' and leaves Coef4 at its preset.
        If stats.Ratio <> ConstantTable2.ConstantKeyValue(9) Then
            ' The quadratic's coefficients come from the pooled size, the pooled successes and
            ' Ratio; its root is the restricted second proportion.
            coefA = total * stats.Ratio
            coefB = -((success2 + n1) * stats.Ratio + success1 + n2)
            coefC = totalSuccess
            ' root takes the solver's smallRoot; otherRoot is computed but not read.
            SolveQuadraticDouble(coefA, coefB, coefC, root, otherRoot)
            If root <> ConstantTable2.ConstantKeyValue(9) Then
                ' root and then ratioP are each clamped into ConstantKeyValue(5) to
                ' ConstantKeyValue(0); after clamping, Coef9 may differ from Ratio times Coef10.
                If root < ConstantTable2.ConstantKeyValue(5) Then
                    root = ConstantTable2.ConstantKeyValue(5)
                End If
                If root > ConstantTable2.ConstantKeyValue(0) Then
                    root = ConstantTable2.ConstantKeyValue(0)
                End If
                Dim ratioP As Double = stats.Ratio * root
                If ratioP < ConstantTable2.ConstantKeyValue(5) Then
                    ratioP = ConstantTable2.ConstantKeyValue(5)
                End If
                If ratioP > ConstantTable2.ConstantKeyValue(0) Then
                    ratioP = ConstantTable2.ConstantKeyValue(0)
                End If
                stats.Coef10 = root
                stats.Coef9 = ratioP
                ' Both variances use the restricted estimates, not the observed proportions,
                ' paired with each group's own size.
                var1 = stats.Coef9 * (ConstantTable2.ConstantKeyValue(0) - stats.Coef9) / n1
                var2 = stats.Coef10 * (ConstantTable2.ConstantKeyValue(0) - stats.Coef10) / n2
                ratio = stats.Ratio
                ' Coef9 and Coef10 are already written when this exit is taken, but Coef4 keeps
                ' its preset.
                If Not (total > ConstantTable2.ConstantKeyValue(0)) Then Exit Sub
                flag = stats.Flag
                Select Case flag
                    Case 0
                        ' Math.Abs keeps Sqrt off a negative sum, and a stdErr not above
                        ' ConstantKeyValue(5) is replaced by ConstantKeyValue(0), so the division
                        ' below always has a nonzero divisor.
                        stdErr = Math.Sqrt(Math.Abs(var1 + ratio * ratio * var2))
                        If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                            stdErr = ConstantTable2.ConstantKeyValue(0)
                        End If
                        ' The numerator measures how far the observed p1 sits from Ratio times the
                        ' observed p2.
                        stats.Coef4 = (p1 - p2 * stats.Ratio) / stdErr
                    Case 1
                        ' Flag 1 matches flag 0 except that the variance is scaled by total /
                        ' (total - ConstantKeyValue(0)) before the root.
                        stdErr = Math.Sqrt(Math.Abs(var1 + ratio * ratio * var2) * (total / (total - ConstantTable2.ConstantKeyValue(0))))
                        If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                            stdErr = ConstantTable2.ConstantKeyValue(0)
                        End If
                        stats.Coef4 = (p1 - p2 * stats.Ratio) / stdErr
                    Case 2
                        stdErr = Math.Sqrt(Math.Abs(var1 + ratio * ratio * var2))
                        If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                            stdErr = ConstantTable2.ConstantKeyValue(0)
                        End If
                        zStat = (p1 - p2 * stats.Ratio) / stdErr
                        q1 = ConstantTable2.ConstantKeyValue(0) - ratioP
                        q2 = ConstantTable2.ConstantKeyValue(0) - root
                        ' The skew correction needs all four of q1, q2, ratioP and root above
                        ' ConstantKeyValue(5); otherwise the plain zStat is kept.
                        If q1 > ConstantTable2.ConstantKeyValue(5) And q2 > ConstantTable2.ConstantKeyValue(5) And ratioP > ConstantTable2.ConstantKeyValue(5) And root > ConstantTable2.ConstantKeyValue(5) Then
                            ' skewBase sums the two relative variances; skew combines the
                            ' third-moment terms of both groups and is scaled by skewBase raised
                            ' to ConstantKeyValue(257).
                            skewBase = q1 / ratioP / n1 + q2 / root / n2
                            skew = q1 * (q1 - ratioP) / Math.Pow(n1 * ratioP, ConstantTable2.ConstantKeyValue(8))
                            skew -= q2 * (q2 - root) / Math.Pow(n2 * root, ConstantTable2.ConstantKeyValue(8))
                            skew = skew / ConstantTable2.ConstantKeyValue(14) * Math.Pow(skewBase, ConstantTable2.ConstantKeyValue(257))
                            ' The corrected statistic solves -skew*x^2 + ConstantKeyValue(49)*x +
                            ' (zStat + skew) = 0.
                            quadA = -skew
                            quadB = ConstantTable2.ConstantKeyValue(49)
                            quadC = zStat + skew
                            SolveQuadraticDouble(quadA, quadB, quadC, root1, root2)
                            ' Of the two roots, the one nearer zStat is kept; if the solver
                            ' returned its no-result value for a root, that value takes part in
                            ' the distance test as it stands.
                            If Math.Abs(root1 - zStat) < Math.Abs(root2 - zStat) Then
                                stats.Coef4 = root1
                            Else
                                stats.Coef4 = root2
                            End If
                        Else
                            stats.Coef4 = zStat
                        End If
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Variant driven by Coef6: solves a quadratic for the restricted second proportion, derives
    ''' the first through a ratio formula, and writes to Coef4 a score-type statistic that weighs
    ''' each group's residual by its variance. Only Flag 0 and ConstantHashValue(1) produce a
    ''' statistic; other flags leave the ConstantKeyValue(5) preset.
    ''' </summary>
    Public Sub EstimateAlternateRatio(ByRef stats As LinearModelTypes.TestStatistics)
        Dim var1 As Double, var2 As Double, coefB As Double, q2 As Double, q1 As Double, coefC As Double, root1 As Double
        Dim n2 As Double, totalSuccess As Double, n1 As Double, total As Double, p1 As Double, p1Est As Double, p2Est As Double, p2 As Double
        Dim stdErr As Double, coefA As Double
        Dim flag As Integer

        Dim success1 As Double = stats.Spec.Success1
        Dim success2 As Double = stats.Spec.Success2
        Dim failure1 As Double = stats.Spec.Failure1
        Dim failure2 As Double = stats.Spec.Failure2
        totalSuccess = success1 + success2
        n1 = success1 + failure1
        n2 = success2 + failure2
        total = n1 + n2
        If n1 > ConstantTable2.ConstantKeyValue(5) Then
            p1 = success1 / n1
        End If
        If n2 > ConstantTable2.ConstantKeyValue(5) Then
            p2 = success2 / n2
        End If
        stats.Coef4 = ConstantTable2.ConstantKeyValue(5)
        ' Coef6 must exceed ConstantKeyValue(5); otherwise Coef4 stays at its preset and Coef9 and
        ' Coef10 are left untouched.
        If Not (stats.Coef6 > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
        coefA = n2 * (stats.Coef6 - ConstantTable2.ConstantKeyValue(0))
        coefB = n1 * stats.Coef6 + n2 - totalSuccess * (stats.Coef6 - ConstantTable2.ConstantKeyValue(0))
        coefC = -totalSuccess
        ' p2Est takes the solver's largeRoot; root1 is computed but not read.
        SolveQuadraticDouble(coefA, coefB, coefC, root1, p2Est)
        If p2Est <> ConstantTable2.ConstantKeyValue(9) Then
            ' p2Est is clamped into ConstantKeyValue(15) to ConstantKeyValue(111), a band strictly
            ' set by those two values rather than by the range used in EstimateRatioEffect.
            If p2Est < ConstantTable2.ConstantKeyValue(15) Then
                p2Est = ConstantTable2.ConstantKeyValue(15)
            End If
            If p2Est > ConstantTable2.ConstantKeyValue(111) Then
                p2Est = ConstantTable2.ConstantKeyValue(111)
            End If
            ' p1Est first holds the divisor of the ratio formula and is then overwritten with the
            ' estimate itself.
            p1Est = ConstantTable2.ConstantKeyValue(0) + p2Est * (stats.Coef6 - ConstantTable2.ConstantKeyValue(0))
            ' A divisor equal to ConstantKeyValue(5) sets p1Est to the no-result value instead of
            ' dividing.
            If p1Est <> ConstantTable2.ConstantKeyValue(5) Then
                p1Est = p2Est * stats.Coef6 / p1Est
                If p1Est > ConstantTable2.ConstantKeyValue(111) Then
                    p1Est = ConstantTable2.ConstantKeyValue(111)
                End If
                If p1Est < ConstantTable2.ConstantKeyValue(15) Then
                    p1Est = ConstantTable2.ConstantKeyValue(15)
                End If
            Else
                p1Est = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            p1Est = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Coef9 and Coef10 are written only when both estimates pass this test.
        If Not (p1Est > ConstantTable2.ConstantKeyValue(5) And p2Est > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
        stats.Coef10 = p2Est
        stats.Coef9 = p1Est
        q1 = ConstantTable2.ConstantKeyValue(0) - p1Est
        q2 = ConstantTable2.ConstantKeyValue(0) - p2Est
        var1 = p1Est * q1
        var2 = p2Est * q2
        ' var1 and var2 become divisors below, so both must exceed ConstantKeyValue(5).
        If Not (var1 > ConstantTable2.ConstantKeyValue(5) And var2 > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
        flag = stats.Flag
        Select Case flag
            Case 0
                ' stdErr first holds the sum of the reciprocals of var1*n1 and var2*n2 and becomes
                ' a standard error only after the Sqrt.
                stdErr = ConstantTable2.ConstantKeyValue(0) / (var1 * n1) + ConstantTable2.ConstantKeyValue(0) / (var2 * n2)
                stdErr = Math.Sqrt(Math.Abs(stdErr))
                If Not (stdErr > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
                ' Each residual is divided by its own variance before the two are differenced, and
                ' the result is then scaled by stdErr.
                stats.Coef4 = (p1 - p1Est) / var1 - (p2 - p2Est) / var2
                stats.Coef4 = stats.Coef4 / stdErr
            Case ConstantTable2.ConstantHashValue(1)
                stdErr = ConstantTable2.ConstantKeyValue(0) / (var1 * n1) + ConstantTable2.ConstantKeyValue(0) / (var2 * n2)
                ' This case adds the total / (total - ConstantKeyValue(0)) scaling used by flag 1
                ' elsewhere in the module.
                stdErr = stdErr * total / (total - ConstantTable2.ConstantKeyValue(0))
                stdErr = Math.Sqrt(Math.Abs(stdErr))
                If Not (stdErr > ConstantTable2.ConstantKeyValue(5)) Then Exit Sub
                stats.Coef4 = (p1 - p1Est) / var1 - (p2 - p2Est) / var2
                stats.Coef4 = stats.Coef4 / stdErr
        End Select
    End Sub


    ''' <summary>
    ''' Statistic for the hypothesis that the proportions differ by Coef1: the restricted second
    ''' proportion is found as a root of a cubic by its trigonometric form, the first is that plus
    ''' Coef1, and Coef4 gets a standardized difference chosen by Flag (0, 1 or 2). For any other
    ''' Flag, Coef4 keeps the value it held on entry.
    ''' </summary>
    Public Sub EstimateSolverStep(ByRef stats As LinearModelTypes.TestStatistics)
        Dim root2 As Double, root1 As Double, cubicTerm As Double, radius As Double, hTerm As Double, iTerm As Double
        Dim jTerm As Double, kTerm As Double, n2 As Double, totalSuccess As Double, n1 As Double, total As Double, p2 As Double, p1 As Double
        Dim size As Double, var2 As Double, var1 As Double, stdErr As Double
        Dim p2Est As Double, p1Est As Double, skew As Double, zStat As Double, cosArg As Double, angle As Double
        Dim flag As Integer
        Dim quadA As Double, quadB As Double, quadC As Double
        Dim scale As Double, shift As Double

        Dim success1 As Double = stats.Spec.Success1
        Dim success2 As Double = stats.Spec.Success2
        Dim failure1 As Double = stats.Spec.Failure1
        Dim failure2 As Double = stats.Spec.Failure2
        totalSuccess = success1 + success2
        n1 = success1 + failure1
        n2 = success2 + failure2
        total = n1 + n2
        ' There is no size guard here as in the ratio routines; a zero group size gives Infinity
        ' or NaN under Double arithmetic rather than an exception.
        p1 = success1 / n1
        p2 = success2 / n2
        ' The counts were copied into locals above, so a change NormalizeTable makes to Spec does
        ' not alter p1, p2 or the sizes used in this call.
        If stats.Spec.StatCount = 0 Then
            NumericalMethods.NormalizeTable(stats.Spec)
        End If
        ' A total not above ConstantKeyValue(0) sets Coef4 to ConstantKeyValue(5) and leaves Coef9
        ' and Coef10 untouched.
        If Not (total > ConstantTable2.ConstantKeyValue(0)) Then
            stats.Coef4 = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        size = total
        ' kTerm is three times the total; jTerm, iTerm and hTerm are the cubic's remaining
        ' coefficients built from the counts and Coef1.
        kTerm = size + size + size
        jTerm = (total + n2) * stats.Coef1 - totalSuccess - total
        iTerm = (n2 * stats.Coef1 - total - success2 - success2) * stats.Coef1 + totalSuccess
        hTerm = stats.Coef1 * (ConstantTable2.ConstantKeyValue(0) - stats.Coef1) * success2
        radius = jTerm / kTerm
        cubicTerm = radius * radius * radius
        ' radius becomes the square root of |(jTerm/kTerm)^2 - iTerm/kTerm|; Math.Abs keeps Sqrt
        ' off a negative value.
        radius = radius * radius - iTerm / kTerm
        radius = Math.Sqrt(Math.Abs(radius))
        ' cubicTerm starts as (jTerm/kTerm)^3 and is completed here with the iTerm*jTerm and hTerm
        ' parts.
        cubicTerm = cubicTerm - iTerm * jTerm / ConstantTable2.ConstantKeyValue(14) / size / size + hTerm / (size + size)
        ' radius takes the sign of cubicTerm, so radius cubed has that sign as well and cosArg =
        ' cubicTerm / radius^3 is never negative.
        If cubicTerm < ConstantTable2.ConstantKeyValue(5) Then
            radius = -radius
        End If
        ' A zero radius would divide by zero, so cosArg is set to ConstantKeyValue(5) instead;
        ' both branches use the same scale and shift.
        If radius <> ConstantTable2.ConstantKeyValue(5) Then
            scale = ConstantTable2.ConstantKeyValue(636)
            shift = ConstantTable2.ConstantKeyValue(228)
            cosArg = cubicTerm / radius / radius / radius
            angle = scale * (shift + NumericHelpers.ArcCosine(cosArg))
        Else
            scale = ConstantTable2.ConstantKeyValue(636)
            shift = ConstantTable2.ConstantKeyValue(228)
            cosArg = ConstantTable2.ConstantKeyValue(5)
            angle = scale * (shift + NumericHelpers.ArcCosine(cosArg))
        End If
        ' The root is ConstantKeyValue(8) * radius * Cos(angle), shifted back by jTerm/kTerm, then
        ' clamped into ConstantKeyValue(5) to ConstantKeyValue(0).
        p2Est = ConstantTable2.ConstantKeyValue(8) * radius * Math.Cos(angle) - jTerm / kTerm
        If p2Est > ConstantTable2.ConstantKeyValue(0) Then
            p2Est = ConstantTable2.ConstantKeyValue(0)
        End If
        If p2Est < ConstantTable2.ConstantKeyValue(5) Then
            p2Est = ConstantTable2.ConstantKeyValue(5)
        End If
        ' p1Est is clamped on its own, so after clamping p1Est - p2Est may no longer equal Coef1.
        p1Est = p2Est + stats.Coef1
        If p1Est > ConstantTable2.ConstantKeyValue(0) Then
            p1Est = ConstantTable2.ConstantKeyValue(0)
        End If
        If p1Est < ConstantTable2.ConstantKeyValue(5) Then
            p1Est = ConstantTable2.ConstantKeyValue(5)
        End If
        stats.Coef10 = p2Est
        stats.Coef9 = p1Est
        var1 = stats.Coef9 * (ConstantTable2.ConstantKeyValue(0) - stats.Coef9) / n1
        var2 = stats.Coef10 * (ConstantTable2.ConstantKeyValue(0) - stats.Coef10) / n2
        flag = stats.Flag
        Select Case flag
            Case 0
                ' Flag 0 divides the observed difference, less Coef1, by the root of the summed
                ' restricted variances, and a stdErr not above ConstantKeyValue(5) is replaced by
                ' ConstantKeyValue(0).
                stdErr = Math.Sqrt(Math.Abs(var1 + var2))
                If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                    stdErr = ConstantTable2.ConstantKeyValue(0)
                End If
                stats.Coef4 = (p1 - p2 - stats.Coef1) / stdErr
            Case 1
                ' Flag 1 scales the variance by total / (total - ConstantKeyValue(0)) before the
                ' root.
                stdErr = Math.Sqrt(Math.Abs(var1 + var2) * (total / (total - ConstantTable2.ConstantKeyValue(0))))
                If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                    stdErr = ConstantTable2.ConstantKeyValue(0)
                End If
                stats.Coef4 = (p1 - p2 - stats.Coef1) / stdErr
            Case 2
                stdErr = Math.Sqrt(Math.Abs(var1 + var2))
                If stdErr <= ConstantTable2.ConstantKeyValue(5) Then
                    stdErr = ConstantTable2.ConstantKeyValue(0)
                End If
                zStat = (p1 - p2 - stats.Coef1) / stdErr
                ' stdErr is reused to hold |var1 + var2| raised to ConstantKeyValue(257), the
                ' scale for the skew term, or ConstantKeyValue(5) when that sum is not above
                ' ConstantKeyValue(5).
                If Math.Abs(var1 + var2) > ConstantTable2.ConstantKeyValue(5) Then
                    stdErr = Math.Pow(Math.Abs(var1 + var2), ConstantTable2.ConstantKeyValue(257))
                Else
                    stdErr = ConstantTable2.ConstantKeyValue(5)
                End If
                ' skew differences the third-moment terms of the two groups, each weighted by its
                ' variance over its size.
                skew = var1 * (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * p1Est) / n1 - var2 * (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * p2Est) / n2
                skew = stdErr * skew / ConstantTable2.ConstantKeyValue(14)
                quadA = -skew
                quadB = ConstantTable2.ConstantKeyValue(49)
                quadC = zStat + skew
                ' As in EstimateRatioEffect, the quadratic -skew*x^2 + ConstantKeyValue(49)*x +
                ' (zStat + skew) is solved and the root nearer zStat becomes Coef4.
                SolveQuadraticDouble(quadA, quadB, quadC, root1, root2)
                If Math.Abs(root1 - zStat) < Math.Abs(root2 - zStat) Then
                    stats.Coef4 = root1
                Else
                    stats.Coef4 = root2
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Sets stats.Coef3 to the observed statistic, fixes the two proportions used for table
    ''' probabilities (Coef12, Coef13) and their logs, then visits a grid of tables with the same
    ''' group sizes. For each table whose statistic reaches Coef3 within ConstantKeyValue(15), its
    ''' probability is added to Coef11. modelKind 0 selects the difference path and any other value
    ''' the ratio path.
    ''' </summary>
    Public Sub IterateRatioEstimates(ByRef modelKind As Integer, ByRef fixedValue As Double, ByRef stats As LinearModelTypes.TestStatistics)
        Dim count2 As Object
        Dim count1 As Integer, size2 As Integer, limit As Integer
        Dim size1 As Integer
        Dim trial As LinearModelTypes.TestStatistics

        ' StatCount is reset before NormalizeTable so the table is normalized before the observed
        ' statistic is computed.
        stats.Spec.StatCount = ConstantTable2.ConstantHashValue(0)
        NumericalMethods.NormalizeTable(stats.Spec)
        If modelKind = 0 Then
            EstimateSolverStep(stats)
            stats.Coef3 = stats.Coef4
            ' A fixedValue equal to ConstantKeyValue(48) means the restricted estimates from the
            ' call just made become the table proportions.
            If fixedValue = ConstantTable2.ConstantKeyValue(48) Then
                stats.Coef12 = stats.Coef9
                stats.Coef13 = stats.Coef10
            Else
                ' Otherwise Coef13 is fixedValue, and Coef12 is fixedValue plus Coef1, each
                ' clamped into ConstantKeyValue(5) to ConstantKeyValue(0).
                stats.Coef13 = fixedValue
                If stats.Coef13 > ConstantTable2.ConstantKeyValue(0) Then
                    stats.Coef13 = ConstantTable2.ConstantKeyValue(0)
                End If
                If stats.Coef13 < ConstantTable2.ConstantKeyValue(5) Then
                    stats.Coef13 = ConstantTable2.ConstantKeyValue(5)
                End If
                stats.Coef12 = fixedValue + stats.Coef1
                If stats.Coef12 > ConstantTable2.ConstantKeyValue(0) Then
                    stats.Coef12 = ConstantTable2.ConstantKeyValue(0)
                End If
                If stats.Coef12 < ConstantTable2.ConstantKeyValue(5) Then
                    stats.Coef12 = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        Else
            EstimateRatioEffect(stats)
            stats.Coef3 = stats.Coef4
            If fixedValue = ConstantTable2.ConstantKeyValue(48) Then
                stats.Coef12 = stats.Coef9
                stats.Coef13 = stats.Coef10
            Else
                stats.Coef13 = fixedValue
                If stats.Coef13 > ConstantTable2.ConstantKeyValue(0) Then
                    stats.Coef13 = ConstantTable2.ConstantKeyValue(0)
                End If
                If stats.Coef13 < ConstantTable2.ConstantKeyValue(5) Then
                    stats.Coef13 = ConstantTable2.ConstantKeyValue(5)
                End If
                ' On the ratio path Coef12 is fixedValue times Ratio rather than fixedValue plus
                ' Coef1, clamped the same way.
                stats.Coef12 = fixedValue * stats.Ratio
                If stats.Coef12 > ConstantTable2.ConstantKeyValue(0) Then
                    stats.Coef12 = ConstantTable2.ConstantKeyValue(0)
                End If
                If stats.Coef12 < ConstantTable2.ConstantKeyValue(5) Then
                    stats.Coef12 = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        End If

        ' Logs are taken once here instead of once per table. Where a proportion is on a boundary
        ' the log is not taken and ConstantKeyValue(724) is stored. LogBinomialProbability tests the
        ' same boundaries before it reads these logs.
        If stats.Coef12 > ConstantTable2.ConstantKeyValue(5) Then
            stats.Coef14 = Math.Log(stats.Coef12)
        Else
            stats.Coef14 = ConstantTable2.ConstantKeyValue(724)
        End If
        If stats.Coef13 > ConstantTable2.ConstantKeyValue(5) Then
            stats.Coef15 = Math.Log(stats.Coef13)
        Else
            stats.Coef15 = ConstantTable2.ConstantKeyValue(724)
        End If
        ' The complement logs need the proportion below ConstantKeyValue(0); at that bound
        ' ConstantKeyValue(724) is stored, matching what LogBinomialProbability returns for an
        ' impossible outcome.
        If stats.Coef12 < ConstantTable2.ConstantKeyValue(0) Then
            stats.Coef16 = Math.Log(ConstantTable2.ConstantKeyValue(0) - stats.Coef12)
        Else
            stats.Coef16 = ConstantTable2.ConstantKeyValue(724)
        End If
        If stats.Coef13 < ConstantTable2.ConstantKeyValue(0) Then
            stats.Coef17 = Math.Log(ConstantTable2.ConstantKeyValue(0) - stats.Coef13)
        Else
            stats.Coef17 = ConstantTable2.ConstantKeyValue(724)
        End If

        ' CInt rounds N1 and N2 to whole sizes for the loop bounds.
        size1 = CInt(stats.Spec.N1)
        size2 = CInt(stats.Spec.N2)
        ' Coef11 is reset, so each call starts a fresh sum instead of adding to a previous one.
        stats.Coef11 = ConstantTable2.ConstantKeyValue(5)
        limit = size1
        ' count1 runs from ConstantHashValue(0) to size1 and count2 to size2, each stepping by
        ' ConstantHashValue(1); count2 is declared Object, so its uses are converted with CDbl.
        For count1 = ConstantTable2.ConstantHashValue(0) To limit Step ConstantTable2.ConstantHashValue(1)
            For count2 = ConstantTable2.ConstantHashValue(0) To size2 Step ConstantTable2.ConstantHashValue(1)
                ' trial starts from stats, so it carries Coef3, Coef12, Coef13 and the cached logs
                ' into the estimator and into ComputeLogTerm.
                trial = stats
                trial.Spec.Success1 = count1
                trial.Spec.Success2 = CDbl(count2)
                ' Failures are size minus successes, so every visited table keeps the observed
                ' group sizes.
                trial.Spec.Failure1 = size1 - count1
                trial.Spec.Failure2 = CDbl(size2 - count2)
                ' StatCount is reset so NormalizeTable processes each new table before the
                ' estimator runs on it.
                trial.Spec.StatCount = ConstantTable2.ConstantHashValue(0)
                NumericalMethods.NormalizeTable(trial.Spec)
                If modelKind = 0 Then
                    EstimateSolverStep(trial)
                Else
                    EstimateRatioEffect(trial)
                End If
                ' The test compares the observed statistic in Coef3 with the table's Coef4 in
                ' absolute value; ConstantKeyValue(15) is a tolerance, so ties within it are
                ' counted.
                If Math.Abs(trial.Coef3) <= Math.Abs(trial.Coef4) + ConstantTable2.ConstantKeyValue(15) Then
                    ComputeLogTerm(trial)
                    stats.Coef11 = stats.Coef11 + trial.Coef5
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Adds the two groups' log binomial terms under Coef12 and Coef13, using the logs cached by
    ''' IterateRatioEstimates, and stores the exponentiated sum in Coef5. Sizes and counts are
    ''' truncated with Int before use.
    ''' </summary>
    Public Sub ComputeLogTerm(ByRef stats As LinearModelTypes.TestStatistics)
        Dim logSum As Double
        Dim secondTerm As Double
        Dim firstTerm As Double
        Dim count As Double
        Dim size As Double = Int(stats.Spec.N1)

        count = Int(stats.Spec.Success1)
        ' The first group uses Coef12 with its logs Coef14 and Coef16.
        firstTerm = LogBinomialProbability(size, stats.Coef12, stats.Coef14, stats.Coef16, count)
        count = Int(stats.Spec.N2)
        size = Int(stats.Spec.Success2)
        ' The arguments follow LogBinomialProbability's order, with trials first and successes last,
        ' even though the local names swap roles from the first call.
        secondTerm = LogBinomialProbability(count, stats.Coef13, stats.Coef15, stats.Coef17, size)
        logSum = firstTerm + secondTerm
        ' A sum not below ConstantKeyValue(5) stores ConstantKeyValue(0) rather than calling Exp.
        If logSum < ConstantTable2.ConstantKeyValue(5) Then
            stats.Coef5 = Math.Exp(logSum)
        Else
            stats.Coef5 = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub


    ''' <summary>
    ''' Computes one statistic for the model code: codes 0 and 1 use observed proportions directly,
    ''' 7 and 8 find a restricted root through ComplexMath, and the remaining codes fill a
    ''' TestStatistics and call EstimateSolverStep, EstimateRatioEffect or EstimateAlternateRatio.
    ''' For an unmatched code, statistic keeps its value on entry; skew is written only by case 8.
    ''' </summary>
    Public Sub ComputeByModelType(ByRef model As Integer, ByRef success1 As Double, ByRef failure1 As Double, ByRef success2 As Double, ByRef failure2 As Double, ByRef parameter As Double, ByRef statistic As Double, ByRef skew As Double)
        Dim varSum As Double
        Dim errorCode As Integer
        Dim term As Double, spread As Double, p2Root As Double, delta As Double, bestDist As Double, q1 As Double, q2 As Double
        Dim degree As Integer, best As Integer, idx As Integer
        Dim work As LinearModelTypes.TestStatistics
        Dim rootCount As Integer
        Dim invParam As Double, dist As Double, n2 As Double, total As Double, n1 As Double, p1Root As Double, p1 As Double, p2 As Double
        Dim tolerance As Double
        Dim coefs(ConstantTable2.ConstantHashValue(15) - 1) As Double
        Dim realParts(ConstantTable2.ConstantHashValue(15) - 1) As Double
        Dim imagParts(ConstantTable2.ConstantHashValue(15) - 1) As Double

        n1 = success1 + failure1
        n2 = success2 + failure2
        ' p1, p2 and total are computed before dispatch and are read by cases 0, 1, 7 and 8.
        p1 = success1 / n1
        p2 = success2 / n2
        total = n1 + n2
        Select Case model
            Case 0
                delta = p1 - p2 - parameter
                ' Both success counts must exceed ConstantKeyValue(5); otherwise statistic is the
                ' no-result value ConstantKeyValue(9).
                If success1 > ConstantTable2.ConstantKeyValue(5) And success2 > ConstantTable2.ConstantKeyValue(5) Then
                    ' term is the standard error from the observed proportions, not from
                    ' restricted estimates.
                    term = Math.Sqrt(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) / n1 + p2 * (ConstantTable2.ConstantKeyValue(0) - p2) / n2)
                    statistic = delta / term
                Else
                    statistic = ConstantTable2.ConstantKeyValue(9)
                End If

            Case 1
                delta = p1 - p2
                If success1 > ConstantTable2.ConstantKeyValue(5) And success2 > ConstantTable2.ConstantKeyValue(5) Then
                    term = Math.Sqrt(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) / n1 + p2 * (ConstantTable2.ConstantKeyValue(0) - p2) / n2)
                    ' The adjustment is ConstantKeyValue(11) times the sum of
                    ' ConstantKeyValue(0)/n1 and ConstantKeyValue(0)/n2; it is added when
                    ' parameter is above ConstantKeyValue(5) and subtracted otherwise.
                    If parameter > ConstantTable2.ConstantKeyValue(5) Then
                        statistic = (delta - parameter + ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2)) / term
                    Else
                        statistic = (delta - parameter - ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2)) / term
                    End If
                Else
                    statistic = ConstantTable2.ConstantKeyValue(9)
                End If

            Case 3, ConstantTable2.ConstantHashValue(767), ConstantTable2.ConstantHashValue(843)
                work.Spec.Success1 = success1
                work.Spec.Failure1 = failure1
                work.Spec.Success2 = success2
                work.Spec.Failure2 = failure2
                ' parameter goes into Coef1 and the inner Select maps the model code to Flag
                ' before EstimateSolverStep reads both.
                work.Coef1 = parameter
                Select Case model
                    Case ConstantTable2.ConstantHashValue(12)
                        work.Flag = ConstantTable2.ConstantHashValue(0)
                    Case ConstantTable2.ConstantHashValue(767)
                        work.Flag = ConstantTable2.ConstantHashValue(1)
                    Case ConstantTable2.ConstantHashValue(843)
                        work.Flag = ConstantTable2.ConstantHashValue(2)
                End Select
                EstimateSolverStep(work)
                statistic = work.Coef4

            Case 7
                ' parameter is inverted once, and the quadratic's coefficients are laid out in
                ' coefs at the indexes named by ConstantHashValue(12), (2) and (1).
                invParam = ConstantTable2.ConstantKeyValue(0) / parameter
                degree = ConstantTable2.ConstantHashValue(2)
                coefs(ConstantTable2.ConstantHashValue(12)) = total * invParam
                coefs(ConstantTable2.ConstantHashValue(2)) = -((success1 + n2) * invParam + success2 + n1)
                coefs(ConstantTable2.ConstantHashValue(1)) = success1 + success2
                rootCount = ConstantTable2.ConstantHashValue(1)
                tolerance = ConstantTable2.ConstantKeyValue(15)
                ' ComplexMath.PrepareWorkspace fills realParts and imagParts with the polynomial's
                ' roots, which the loop reads from ConstantHashValue(1) up to degree.
                ComplexMath.PrepareWorkspace(rootCount, degree, tolerance, coefs, realParts, imagParts, errorCode)
                best = ConstantTable2.ConstantHashValue(0)
                bestDist = ConstantTable2.ConstantKeyValue(10)
                rootCount = degree
                For idx = ConstantTable2.ConstantHashValue(1) To rootCount Step ConstantTable2.ConstantHashValue(1)
                    ' A root qualifies when its real part lies between ConstantKeyValue(5) and
                    ' ConstantKeyValue(0) and its imaginary part is below ConstantKeyValue(206) in
                    ' size.
                    If (If(ConstantTable2.ConstantKeyValue(5) <= realParts(idx), 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(realParts(idx) <= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) And Math.Abs(imagParts(idx)) < ConstantTable2.ConstantKeyValue(206) Then
                        p2Root = realParts(idx) * invParam
                        If ConstantTable2.ConstantKeyValue(5) < p2Root And p2Root < ConstantTable2.ConstantKeyValue(0) Then
                            ' Among qualifying roots the one nearest the observed pair (p1, p2),
                            ' by summed absolute distance, is kept; bestDist starts at
                            ' ConstantKeyValue(10).
                            dist = Math.Abs(p1 - realParts(idx)) + Math.Abs(p2 - realParts(idx) * invParam)
                            If bestDist > dist Then
                                bestDist = dist
                                best = idx
                            End If
                        End If
                    End If
                Next
                ' best still at ConstantHashValue(0) means no root qualified, and statistic falls
                ' through to ConstantKeyValue(9).
                If best > ConstantTable2.ConstantHashValue(0) Then
                    p1Root = realParts(best)
                    p2Root = p1Root * invParam
                    q1 = ConstantTable2.ConstantKeyValue(0) - p1Root
                    q2 = ConstantTable2.ConstantKeyValue(0) - p2Root
                    ' varSum is built from the restricted pair, and the statistic is the residual
                    ' of the second group's successes divided by q2, then scaled.
                    varSum = q1 / (n1 * p1Root) + q2 / (n2 * p2Root)
                    delta = ConstantTable2.ConstantKeyValue(0) / (invParam * invParam * varSum)
                    spread = Math.Sqrt(Math.Abs(delta))
                    term = (success2 - n2 * p2Root) / q2
                    ' spread * invParam is 1 / Sqrt(varSum), so this is term * Sqrt(varSum), the
                    ' score z of the ratio. Case 8 uses the same form.
                    statistic = term / (spread * invParam)
                    Exit Sub
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)

            Case 8
                invParam = ConstantTable2.ConstantKeyValue(0) / parameter
                degree = ConstantTable2.ConstantHashValue(2)
                coefs(ConstantTable2.ConstantHashValue(12)) = total * invParam
                coefs(ConstantTable2.ConstantHashValue(2)) = -((success1 + n2) * invParam + success2 + n1)
                coefs(ConstantTable2.ConstantHashValue(1)) = success1 + success2
                rootCount = ConstantTable2.ConstantHashValue(1)
                tolerance = ConstantTable2.ConstantKeyValue(15)
                ComplexMath.PrepareWorkspace(rootCount, degree, tolerance, coefs, realParts, imagParts, errorCode)
                best = ConstantTable2.ConstantHashValue(0)
                bestDist = ConstantTable2.ConstantKeyValue(10)
                rootCount = degree
                For idx = ConstantTable2.ConstantHashValue(1) To rootCount Step ConstantTable2.ConstantHashValue(1)
                    If (If(ConstantTable2.ConstantKeyValue(5) <= realParts(idx), 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(realParts(idx) <= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) And Math.Abs(imagParts(idx)) < ConstantTable2.ConstantKeyValue(206) Then
                        p2Root = realParts(idx) * invParam
                        If ConstantTable2.ConstantKeyValue(5) < p2Root And p2Root < ConstantTable2.ConstantKeyValue(0) Then
                            dist = Math.Abs(p1 - realParts(idx)) + Math.Abs(p2 - realParts(idx) * invParam)
                            If bestDist > dist Then
                                bestDist = dist
                                best = idx
                            End If
                        End If
                    End If
                Next
                If best > ConstantTable2.ConstantHashValue(0) Then
                    p1Root = realParts(best)
                    p2Root = p1Root * invParam
                    q1 = ConstantTable2.ConstantKeyValue(0) - p1Root
                    q2 = ConstantTable2.ConstantKeyValue(0) - p2Root
                    varSum = q1 / (n1 * p1Root) + q2 / (n2 * p2Root)
                    delta = ConstantTable2.ConstantKeyValue(0) / (invParam * invParam * varSum)
                    spread = Math.Sqrt(Math.Abs(delta))
                    ' Case 8 differs from case 7 in writing the skew term to the ByRef skew
                    ' argument; statistic is computed the same way.
                    skew = q2 * (q2 - p2Root) / Math.Pow(n2 * p2Root, ConstantTable2.ConstantKeyValue(8))
                    skew = skew - q1 * (q1 - p1Root) / Math.Pow(n1 * p1Root, ConstantTable2.ConstantKeyValue(8))
                    skew = skew * Math.Pow(varSum, ConstantTable2.ConstantKeyValue(257))
                    term = (success2 - n2 * p2Root) / q2
                    statistic = term / (spread * invParam)
                    Exit Sub
                End If
                statistic = ConstantTable2.ConstantKeyValue(9)

            Case ConstantTable2.ConstantHashValue(121), ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(148)
                work.Spec.Success1 = success1
                work.Spec.Failure1 = failure1
                work.Spec.Success2 = success2
                work.Spec.Failure2 = failure2
                work.Ratio = parameter
                Select Case model
                    Case ConstantTable2.ConstantHashValue(121)
                        work.Flag = ConstantTable2.ConstantHashValue(0)
                    Case ConstantTable2.ConstantHashValue(135)
                        work.Flag = ConstantTable2.ConstantHashValue(1)
                    Case ConstantTable2.ConstantHashValue(148)
                        work.Flag = ConstantTable2.ConstantHashValue(2)
                End Select
                ' parameter goes into Ratio here, so EstimateRatioEffect tests that ratio with the
                ' Flag chosen above.
                EstimateRatioEffect(work)
                statistic = work.Coef4

            Case ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(137)
                work.Spec.Success1 = success1
                work.Spec.Failure1 = failure1
                work.Spec.Success2 = success2
                work.Spec.Failure2 = failure2
                work.Coef6 = parameter
                Select Case model
                    Case ConstantTable2.ConstantHashValue(65)
                        work.Flag = ConstantTable2.ConstantHashValue(0)
                    Case ConstantTable2.ConstantHashValue(137)
                        work.Flag = ConstantTable2.ConstantHashValue(1)
                End Select
                ' For these codes parameter becomes Coef6, and only flags 0 and 1 are set,
                ' matching the two cases EstimateAlternateRatio handles.
                EstimateAlternateRatio(work)
                statistic = work.Coef4
        End Select
    End Sub


    ''' <summary>
    ''' Returns the log probability of successes out of trials with proportion prob, using logP and
    ''' logQ as passed rather than computing them from prob, so the caller must keep the three
    ''' consistent.
    ''' </summary>
    Public Function LogBinomialProbability(ByRef trials As Double, ByRef prob As Double, ByRef logP As Double, ByRef logQ As Double, ByRef successes As Double) As Double
        Dim result As Double
        ' With no trials the result is ConstantKeyValue(5), whatever the other inputs.
        If trials <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim logTerm As Double
            ' At the lower bound of prob, a table with successes is impossible and gets
            ' ConstantKeyValue(724); at the upper bound the same holds unless successes reach
            ' trials.
            If prob <= ConstantTable2.ConstantKeyValue(5) Then
                If successes <= ConstantTable2.ConstantKeyValue(5) Then
                    result = ConstantTable2.ConstantKeyValue(5)
                Else
                    result = ConstantTable2.ConstantKeyValue(724)
                End If
            ElseIf prob >= ConstantTable2.ConstantKeyValue(0) Then
                If successes >= trials Then
                    result = ConstantTable2.ConstantKeyValue(5)
                Else
                    result = ConstantTable2.ConstantKeyValue(724)
                End If
            Else
                ' Interior case: log coefficient from NumericalMethods plus successes times logP
                ' plus failures times logQ.
                Dim logCoef As Double = NumericalMethods.LogBinomialCoefficient(trials, successes)
                logTerm = successes * logP + (trials - successes) * logQ
                result = logCoef + logTerm
            End If
        End If
        Return result
    End Function


    ''' <summary>
    ''' Solves inline for the restricted first proportion p1 under ratio, then writes a
    ''' squared-residual statistic to chiSquare and, when mode equals ConstantHashValue(1) and p1 is
    ''' strictly inside its bounds, a skew term to skew; otherwise skew keeps the caller's value.
    ''' </summary>
    Public Sub ComputeDerivativeTerms(ByRef mode As Integer, ByRef ratio As Double, ByRef success1 As Double, ByRef failure1 As Double, ByRef success2 As Double, ByRef failure2 As Double, ByRef chiSquare As Double, ByRef skew As Double)
        Dim expected As Double, n2PlusX1 As Double, n2 As Double, x2 As Double, skewTerm As Double, p1 As Double
        Dim q2 As Double, varSum As Double, n1 As Double, n1PlusX2 As Double, total As Double, q1 As Double
        Dim p2 As Double
        Dim x1 As Double = success1

        x2 = success2
        n1 = success1 + failure1
        n2 = success2 + failure2
        n1PlusX2 = n1 + x2
        n2PlusX1 = n2 + x1
        total = n1 + n2
        ' p1 is the minus-branch root of a quadratic in the pooled counts and ratio; Math.Abs
        ' keeps Sqrt off a negative value.
        p1 = ratio * n1PlusX2 + n2PlusX1
        p1 -= Math.Sqrt(Math.Abs(Math.Pow(ratio * n1PlusX2 + n2PlusX1, ConstantTable2.ConstantKeyValue(8)) - ConstantTable2.ConstantKeyValue(50) * ratio * total * (x1 + x2)))
        p1 /= ConstantTable2.ConstantKeyValue(8) * total
        q1 = ConstantTable2.ConstantKeyValue(0) - p1
        expected = n1 * p1
        chiSquare = x1 - expected
        ' With expected or q1 not above ConstantKeyValue(5), the squared residual is used without
        ' dividing by them.
        If expected > ConstantTable2.ConstantKeyValue(5) And q1 > ConstantTable2.ConstantKeyValue(5) Then
            chiSquare = chiSquare * chiSquare / (expected * q1)
        Else
            chiSquare = chiSquare * chiSquare
        End If
        ' The second factor folds in the second group through ratio - p1; when q1 is not above
        ' ConstantKeyValue(5) the division by n2*q1 is dropped.
        If q1 > ConstantTable2.ConstantKeyValue(5) Then
            chiSquare = chiSquare * (ConstantTable2.ConstantKeyValue(0) + n1 * (ratio - p1) / (n2 * q1))
        Else
            chiSquare = chiSquare * (ConstantTable2.ConstantKeyValue(0) + n1 * (ratio - p1))
        End If
        If mode = ConstantTable2.ConstantHashValue(1) And p1 > ConstantTable2.ConstantKeyValue(5) And p1 < ConstantTable2.ConstantKeyValue(0) Then
            ' p2 follows from p1 through ratio, and the skew term differences the two groups'
            ' third-moment parts.
            p2 = p1 / ratio
            q2 = ConstantTable2.ConstantKeyValue(0) - p2
            varSum = q1 / (n1 * p1) + q2 / (n2 * p2)
            skewTerm = q1 * (q1 - p1) / Math.Pow(n1 * p1, ConstantTable2.ConstantKeyValue(8))
            skewTerm -= q2 * (q2 - p2) / Math.Pow(n2 * p2, ConstantTable2.ConstantKeyValue(8))
            ' skewTerm is scaled by ConstantKeyValue(0)/varSum raised to ConstantKeyValue(33).
            skew = Math.Pow(ConstantTable2.ConstantKeyValue(0) / varSum, ConstantTable2.ConstantKeyValue(33)) * skewTerm
        End If
    End Sub

End Module
