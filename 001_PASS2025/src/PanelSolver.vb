''' <summary>
''' Sizes and evaluates a test that sets a null mean against an alternative mean over a test
''' duration, and writes every result back through ByRef parameters so the caller's own variables
''' carry the outputs. Each SolveStage routine settles a different unknown: the attained error
''' rates, the failure count or sample size that meets a beta target, the alternative mean, or the
''' null mean. ExchangeState settles alpha. The routines branch the same way. solveFor values up to
''' ConstantHashValue(1) take a gamma-based route and then derive testDuration or sampleSize. Other
''' solveFor values split on replacement into a binomial route, built on Math.Exp(-testDuration /
''' mean), or a Poisson route, built on sampleSize * testDuration / mean. Several searches mark
''' failure with ConstantKeyValue(9), and each SolveStage routine ends by capping actualAlpha at
''' ConstantKeyValue(0) unless it has already returned early.
''' </summary>
Module PanelSolver

    Public Sub SolveStageOne(ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Computes attained alpha and beta for a fully given design and, in the first solveFor
        ' group, also derives testDuration or sampleSize. It takes no beta target, so nothing here
        ' searches against one. Results go back through the ByRef parameters. Inputs such as
        ' failures, upperFailures and the critical values are overwritten on the branches that
        ' compute them, so a caller must not expect them unchanged afterwards.
        Dim upperTail, lowerTail, upperValue, lowerValue As Double
        Dim probAlternative, probNull, ratio, lambdaNull, lambdaAlternative, total, mean, index, factor As Double

        ' mean is the value the duration and size formulas scale by: meanNull when useAlternative
        ' is zero, meanAlternative for any other value. The alpha and beta calculations never read
        ' mean; they name meanNull or meanAlternative directly.
        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        ' solveFor values from 0 to ConstantHashValue(1) take the gamma route with failures
        ' treated as given. Every other value falls to Case Else. There failures stays given only
        ' for solveFor equal to ConstantHashValue(2) without replacement; otherwise it is computed
        ' from the null distribution.
        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                ' Only the ConstantHashValue(1) and ConstantHashValue(2) hypothesis cases exist
                ' here. Any other hypothesis leaves ratio at its zero default and actualBeta
                ' holding whatever the caller passed in, while actualAlpha is still set to alpha
                ' below.
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        ' The critical ratio is fixed under meanNull and then evaluated under
                        ' meanAlternative by NoncentralityFromRatio. The first hypothesis case
                        ' passes ConstantKeyValue(0) minus alpha to GammaQuantileWithMean; the
                        ' second passes alpha itself.
                        ratio = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - alpha, failures, meanNull))
                        actualBeta = ApproximationMath.NoncentralityFromRatio(ratio, failures, meanAlternative)
                    Case ConstantTable2.ConstantHashValue(2)
                        ratio = CDbl(ApproximationMath.GammaQuantileWithMean(alpha, failures, meanNull))
                        ' The second case reports ConstantKeyValue(0) minus the same evaluation,
                        ' where the first case uses the evaluation as it stands.
                        actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, failures, meanAlternative)
                End Select
                ' The gamma route places the critical ratio from alpha directly, so the requested
                ' alpha is reported as the attained one.
                actualAlpha = alpha
                ' Without replacement, solveFor 0 derives testDuration from a running sum and any
                ' other solveFor in this group derives sampleSize from an exponential expression.
                ' With replacement the same split uses the direct proportion between mean *
                ' failures and sampleSize * testDuration.
                If replacement = 0 Then
                    If solveFor = 0 Then
                        ' For each index from ConstantKeyValue(0) up to failures, total adds
                        ' ConstantKeyValue(0) divided by (sampleSize - index +
                        ' ConstantKeyValue(0)), and testDuration is mean times the sum. The
                        ' divisor shrinks as index grows, so later terms weigh more. If failures
                        ' is below the start value, the loop runs zero times and total stays
                        ' ConstantKeyValue(5). sampleSize has to stay large enough that no divisor
                        ' reaches zero, because a zero divisor gives Infinity for Double division
                        ' rather than an exception.
                        total = ConstantTable2.ConstantKeyValue(5)
                        For index = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                            total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - index + ConstantTable2.ConstantKeyValue(0))
                        Next
                        testDuration = mean * total
                    Else
                        ' factor is the ratio of duration to mean. Math.Exp is applied only while
                        ' factor is below ConstantKeyValue(219), because Math.Exp returns
                        ' PositiveInfinity for large arguments. With an infinite factor the
                        ' quotient below would become NaN. At or above the guard, sampleSize
                        ' simply becomes failures.
                        factor = testDuration / mean
                        If factor < ConstantTable2.ConstantKeyValue(219) Then
                            factor = Math.Exp(factor)
                            ' Math.Abs keeps the derived sampleSize non-negative whatever the sign
                            ' of ConstantKeyValue(0) - factor. The numerator combines the
                            ' exponentiated ratio with ConstantKeyValue(11) and failures.
                            sampleSize = Math.Abs((factor * (ConstantTable2.ConstantKeyValue(11) - failures) - ConstantTable2.ConstantKeyValue(11)) / (ConstantTable2.ConstantKeyValue(0) - factor))
                        Else
                            sampleSize = failures
                        End If
                    End If
                ElseIf solveFor = 0 Then
                    ' With replacement, testDuration and sampleSize are tied by mean * failures =
                    ' sampleSize * testDuration, so either one follows by division. For example,
                    ' mean 200, failures 3 and sampleSize 12 give testDuration 50.
                    testDuration = mean * failures / sampleSize
                Else
                    ' This is the same relation solved the other way: mean 200, failures 3 and
                    ' testDuration 50 give sampleSize 12. A zero testDuration yields Infinity, or
                    ' NaN when the numerator is also zero, and no exception is raised.
                    sampleSize = mean * failures / testDuration
                End If
            Case Else
                ' Without replacement, solveFor equal to ConstantHashValue(2) evaluates a critical
                ' bound through EvaluateRecursiveBound for the given sampleSize and testDuration.
                ' Every other solveFor in Case Else uses a binomial model over sampleSize units
                ' and computes failures from it.
                If replacement = 0 Then
                    If solveFor = ConstantTable2.ConstantHashValue(2) Then
                        actualAlpha = alpha
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                ' The bound is found under meanNull and then evaluated under
                                ' meanAlternative with SelectEvaluator. A bound not above
                                ' ConstantKeyValue(5) is treated as unusable, and actualBeta gets
                                ' the marker ConstantKeyValue(9) instead of an evaluated value.
                                lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - alpha, sampleSize, meanNull, testDuration, form)
                                If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                    actualBeta = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, sampleSize, meanAlternative, testDuration)
                                Else
                                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                                End If
                            Case ConstantTable2.ConstantHashValue(2)
                                lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), alpha, sampleSize, meanNull, testDuration, form)
                                If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                    actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, sampleSize, meanAlternative, testDuration)
                                Else
                                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                                End If
                            Case Else
                                ' The Case Else hypothesis finds two bounds. The lower one uses
                                ' alpha divided by ConstantKeyValue(8), and the upper one uses
                                ' ConstantKeyValue(0) minus that share. actualBeta is the
                                ' evaluator's value at the upper bound less its value at the lower
                                ' one. The upper bound is computed only after the lower one proves
                                ' usable, so a failed lower bound leaves upperCritical as the
                                ' caller passed it.
                                lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, meanNull, testDuration, form)
                                If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                    lowerValue = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, sampleSize, meanAlternative, testDuration)
                                    upperCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, meanNull, testDuration, form)
                                    If upperCritical > ConstantTable2.ConstantKeyValue(5) Then
                                        upperValue = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), upperCritical, sampleSize, meanAlternative, testDuration)
                                        actualBeta = upperValue - lowerValue
                                    Else
                                        actualBeta = ConstantTable2.ConstantKeyValue(9)
                                    End If
                                Else
                                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                                End If
                        End Select
                    Else
                        ' probNull and probAlternative each come from Math.Exp(-testDuration /
                        ' mean) under their own mean, subtracted from ConstantKeyValue(0). For
                        ' example, testDuration 100 and meanNull 100 give Exp(-1), about 0.368.
                        ' With a zero mean and positive testDuration the division yields negative
                        ' infinity and Math.Exp returns 0.
                        probNull = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanNull)
                        probAlternative = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanAlternative)
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                ' The critical count is the binomial quantile at alpha, less
                                ' ConstantKeyValue(0), and floored at ConstantKeyValue(5).
                                ' actualAlpha is the tail under probNull at that count, and
                                ' actualBeta is ConstantKeyValue(0) minus the same tail under
                                ' probAlternative. Because the count is a whole number of
                                ' failures, actualAlpha can differ from the requested alpha.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), alpha, sampleSize, probNull) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                actualAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probNull)
                                actualBeta = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probAlternative)
                            Case ConstantTable2.ConstantHashValue(2)
                                ' The second hypothesis sets the count ConstantKeyValue(0) above
                                ' the quantile at ConstantKeyValue(0) minus alpha and caps it so
                                ' it never exceeds sampleSize. The attained levels then use the
                                ' tail at failures - ConstantKeyValue(0).
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - alpha, sampleSize, probNull) + ConstantTable2.ConstantKeyValue(0)
                                If failures > sampleSize Then
                                    failures = sampleSize
                                End If
                                ' When failures - ConstantKeyValue(0) would fall below
                                ' ConstantKeyValue(5), no tail is evaluated at such a count. Fixed
                                ' values are reported instead: ConstantKeyValue(0) for actualAlpha
                                ' and ConstantKeyValue(5) for actualBeta.
                                If failures - ConstantTable2.ConstantKeyValue(0) >= ConstantTable2.ConstantKeyValue(5) Then
                                    actualAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, probNull)
                                    actualBeta = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, probAlternative)
                                Else
                                    actualAlpha = ConstantTable2.ConstantKeyValue(0)
                                    actualBeta = ConstantTable2.ConstantKeyValue(5)
                                End If
                            Case Else
                                ' The Case Else hypothesis sets a lower count from alpha divided
                                ' by ConstantKeyValue(8) and an upper count from
                                ' ConstantKeyValue(0) minus that share. Each is clamped like its
                                ' one-sided counterpart. actualAlpha adds the two null tails, and
                                ' actualBeta is ConstantKeyValue(0) minus the two alternative
                                ' tails together.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, probNull) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                upperFailures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, probNull) + ConstantTable2.ConstantKeyValue(0)
                                If upperFailures > sampleSize Then
                                    upperFailures = sampleSize
                                End If
                                lowerTail = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probNull)
                                upperTail = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, probNull)
                                actualAlpha = lowerTail + upperTail
                                lowerValue = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probAlternative)
                                upperValue = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, probAlternative)
                                actualBeta = ConstantTable2.ConstantKeyValue(0) - (upperValue + lowerValue)
                        End Select
                    End If
                Else
                    ' With replacement, the Poisson parameter is sampleSize * testDuration / mean.
                    ' For example, 10 units, testDuration 50 and meanNull 100 give lambdaNull 5,
                    ' and meanAlternative 50 gives lambdaAlternative 10.
                    lambdaNull = sampleSize * testDuration / meanNull
                    lambdaAlternative = sampleSize * testDuration / meanAlternative
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            ' PoissonCriticalCount and PoissonCdfOrUpperTail receive the same
                            ' selector, ConstantHashValue(0) in the first hypothesis and
                            ' ConstantHashValue(1) in the second, so the count and its tail refer
                            ' to the same side. actualBeta is ConstantKeyValue(0) minus the tail
                            ' under lambdaAlternative.
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), alpha, lambdaNull)
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaNull)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                        Case ConstantTable2.ConstantHashValue(2)
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), alpha, lambdaNull)
                            ' Only counts obtained with the ConstantHashValue(1) selector are
                            ' capped at sampleSize. The ConstantHashValue(0) count is used as
                            ' returned, here and in the Case Else below.
                            If failures > sampleSize Then
                                failures = sampleSize
                            End If
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, lambdaNull)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, lambdaAlternative)
                        Case Else
                            ' The Case Else hypothesis uses both selectors with alpha divided by
                            ' ConstantKeyValue(8). actualAlpha sums the two null tails, and
                            ' actualBeta is the upper alternative value less the lower one.
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                            lowerTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaNull)
                            lowerValue = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                            upperFailures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                            If upperFailures > sampleSize Then
                                upperFailures = sampleSize
                            End If
                            upperTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaNull)
                            upperValue = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaAlternative)
                            actualAlpha = lowerTail + upperTail
                            actualBeta = upperValue - lowerValue
                    End Select
                End If
        End Select

        ' Whatever branch produced actualAlpha, it never leaves this routine above
        ' ConstantKeyValue(0). Summed tails and complements are not bounded anywhere else here.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Public Sub SolveStageTwo(ByRef searchFlag As Integer, ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Searches for the smallest failures count or sample size that brings actualBeta below the
        ' beta target, and in the binomial and Poisson branches also actualAlpha below alpha. Each
        ' search scans upward in steps of ConstantKeyValue(0) and stops at the first value that
        ' passes. When a scan finds nothing, the solved value keeps the marker
        ' ConstantKeyValue(9), so callers must test for it before using the result.
        Dim termAlternative, termNull, upperValue, lowerValue As Double
        Dim counter As Integer
        Dim lambdaNull As Double
        ' These locals carry the running Poisson sums for the replacement scans. logNull and
        ' logAlternative are fixed for each size. termNull and termAlternative are log-scale terms
        ' updated for each count, and sumNull and sumAlternative accumulate their exponentials.
        Dim shifted, logCount, logAlternative, sumAlternative, sumNull, logNull As Double
        Dim probAlternative, probNull, size, ratio, count, total, mean, index, factor, lambdaAlternative As Double

        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                ' The gamma route scans count from ConstantKeyValue(0) up to sampleSize and
                ' recomputes the null critical ratio for each count. The first count whose
                ' actualBeta drops below beta becomes failures, and actualAlpha is evaluated at
                ' that same ratio under meanNull. Because the loop exits at the first hit,
                ' failures is the smallest passing count.
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        ' failures starts at the marker so a scan with no hit can be detected
                        ' after the loop.
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - alpha, count, meanNull))
                            actualBeta = ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                ' actualAlpha is derived from the same ratio under meanNull rather
                                ' than copied from alpha, in step with actualBeta, which used
                                ' meanAlternative.
                                actualAlpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                    Case ConstantTable2.ConstantHashValue(2)
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(alpha, count, meanNull))
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                actualAlpha = ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                End Select
                ' When no count up to sampleSize met beta, both attained levels get the marker and
                ' Exit Sub returns at once. This skips the duration or size step and the final
                ' actualAlpha cap, so testDuration and sampleSize stay as passed in.
                If failures = ConstantTable2.ConstantKeyValue(9) Then
                    actualAlpha = ConstantTable2.ConstantKeyValue(9)
                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' mean is chosen again from useAlternative before the duration or size step, by
                ' the same rule as at entry.
                If useAlternative = 0 Then
                    mean = meanNull
                Else
                    mean = meanAlternative
                End If
                ' From here the found failures count feeds the same duration and size formulas as
                ' in SolveStageOne. The copies in the different stages have to be kept identical
                ' if the routines are to agree with each other.
                If replacement = 0 Then
                    If solveFor = 0 Then
                        total = ConstantTable2.ConstantKeyValue(5)
                        For index = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                            total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - index + ConstantTable2.ConstantKeyValue(0))
                        Next
                        testDuration = mean * total
                    Else
                        factor = testDuration / mean
                        If factor < ConstantTable2.ConstantKeyValue(219) Then
                            factor = Math.Exp(factor)
                            sampleSize = Math.Abs((factor * (ConstantTable2.ConstantKeyValue(11) - failures) - ConstantTable2.ConstantKeyValue(11)) / (ConstantTable2.ConstantKeyValue(0) - factor))
                        Else
                            sampleSize = failures
                        End If
                    End If
                ElseIf solveFor = 0 Then
                    testDuration = mean * failures / sampleSize
                Else
                    sampleSize = mean * failures / testDuration
                End If
            Case Else
                If replacement = 0 Then
                    ' Without replacement and with solveFor equal to ConstantHashValue(2), size
                    ' runs from ConstantKeyValue(8) up to GlobalState.SizeScanLimit. At each size
                    ' the EvaluateRecursiveBound calculation of SolveStageOne is repeated. Only
                    ' beta is tested because actualAlpha is simply set to alpha. If SizeScanLimit
                    ' is below the start, the loop never runs and sampleSize keeps the marker.
                    If solveFor = ConstantTable2.ConstantHashValue(2) Then
                        sampleSize = ConstantTable2.ConstantKeyValue(9)
                        ' counter limits how often progress is written. Each time it reaches
                        ' ConstantHashValue(4), the current size is appended to
                        ' form.RichTextBox_Notes after a StringTable text, HighlightSelectionRed
                        ' is called, and counter restarts. A long scan therefore reports progress
                        ' without adding a note for every size.
                        counter = ConstantTable2.ConstantHashValue(0)
                        For size = ConstantTable2.ConstantKeyValue(8) To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                            counter = counter + ConstantTable2.ConstantHashValue(1)
                            If counter = ConstantTable2.ConstantHashValue(4) Then
                                RichTextFormatter.InsertTaggedText(form.RichTextBox_Notes, StringTable.GetString(2781879) & CStr(size))
                                WindowHelpers.HighlightSelectionRed()
                                counter = ConstantTable2.ConstantHashValue(0)
                            End If
                            actualAlpha = alpha
                            Select Case hypothesis
                                Case ConstantTable2.ConstantHashValue(1)
                                    lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - alpha, size, meanNull, testDuration, form)
                                    If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                        actualBeta = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, size, meanAlternative, testDuration)
                                    Else
                                        ' A failed bound sets actualBeta to ConstantKeyValue(0)
                                        ' here, not to the marker as SolveStageOne does. That
                                        ' value then goes through the same comparison against beta
                                        ' as any computed actualBeta.
                                        actualBeta = ConstantTable2.ConstantKeyValue(0)
                                    End If
                                Case ConstantTable2.ConstantHashValue(2)
                                    lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), alpha, size, meanNull, testDuration, form)
                                    If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                        actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, size, meanAlternative, testDuration)
                                    Else
                                        actualBeta = ConstantTable2.ConstantKeyValue(0)
                                    End If
                                Case Else
                                    lowerCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), alpha / ConstantTable2.ConstantKeyValue(8), size, meanNull, testDuration, form)
                                    If lowerCritical > ConstantTable2.ConstantKeyValue(5) Then
                                        lowerValue = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), lowerCritical, size, meanAlternative, testDuration)
                                        upperCritical = ApproximationMath.EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8), size, meanNull, testDuration, form)
                                        If upperCritical > ConstantTable2.ConstantKeyValue(5) Then
                                            upperValue = ApproximationMath.SelectEvaluator(ConstantTable2.ConstantHashValue(1), upperCritical, size, meanAlternative, testDuration)
                                            actualBeta = upperValue - lowerValue
                                        Else
                                            actualBeta = ConstantTable2.ConstantKeyValue(0)
                                        End If
                                    Else
                                        actualBeta = ConstantTable2.ConstantKeyValue(0)
                                    End If
                            End Select
                            ' The first size whose actualBeta is below beta is copied into
                            ' sampleSize before Exit For. Without that copy, sampleSize would
                            ' still hold the marker after the loop.
                            If actualBeta < beta Then
                                sampleSize = size
                                Exit For
                            End If
                        Next
                        ' When the scan ends without a hit, the attained levels get the marker as
                        ' well, so the caller sees the failure in all three outputs.
                        If sampleSize = ConstantTable2.ConstantKeyValue(9) Then
                            actualAlpha = ConstantTable2.ConstantKeyValue(9)
                            actualBeta = ConstantTable2.ConstantKeyValue(9)
                        End If
                    Else
                        ' In this binomial branch failures is an input, and size runs from
                        ' failures up to GlobalState.SizeScanLimit, so the result is never below
                        ' the given count. At each size actualAlpha must first fall below alpha
                        ' before beta is checked, and the first size that passes both is kept.
                        ' Only two hypothesis cases exist. This branch does not overwrite the
                        ' levels with the marker when nothing passes, so they keep the values from
                        ' the last size tried.
                        probNull = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanNull)
                        probAlternative = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanAlternative)
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                sampleSize = ConstantTable2.ConstantKeyValue(9)
                                For size = failures To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                                    actualAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, size, probNull)
                                    If actualAlpha < alpha Then
                                        actualBeta = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, size, probAlternative)
                                        If actualBeta < beta Then
                                            sampleSize = size
                                            Exit For
                                        End If
                                    End If
                                Next
                            Case ConstantTable2.ConstantHashValue(2)
                                sampleSize = ConstantTable2.ConstantKeyValue(9)
                                For size = failures To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                                    ' The second hypothesis evaluates tails at failures -
                                    ' ConstantKeyValue(0) and reports actualAlpha as
                                    ' ConstantKeyValue(0) minus the null tail, the same form
                                    ' SolveStageOne uses for this case.
                                    actualAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), size, probNull)
                                    If actualAlpha < alpha Then
                                        actualBeta = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), size, probAlternative)
                                        If actualBeta < beta Then
                                            sampleSize = size
                                            Exit For
                                        End If
                                    End If
                                Next
                        End Select
                    End If
                Else
                    ' With replacement, the first two hypotheses walk candidate failure counts
                    ' inside each size, so the outer scan stops at the first size for which some
                    ' count meets the targets. The Case Else hypothesis takes its counts from
                    ' PoissonCriticalCount instead.
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            sampleSize = ConstantTable2.ConstantKeyValue(9)
                            counter = ConstantTable2.ConstantHashValue(0)
                            For size = ConstantTable2.ConstantKeyValue(8) To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                                counter = counter + ConstantTable2.ConstantHashValue(1)
                                ' These replacement scans report progress when counter reaches
                                ' ConstantHashValue(32). That is a different threshold from the
                                ' one used by the non-replacement scan and the Case Else scan.
                                If counter = ConstantTable2.ConstantHashValue(32) Then
                                    RichTextFormatter.InsertTaggedText(form.RichTextBox_Notes, StringTable.GetString(2781879) & CStr(size))
                                    WindowHelpers.HighlightSelectionRed()
                                    counter = ConstantTable2.ConstantHashValue(0)
                                End If
                                ' Both Poisson parameters grow in proportion to size. For example,
                                ' size 10, testDuration 50, meanNull 100 and meanAlternative 50
                                ' give lambdaNull 5 and lambdaAlternative 10.
                                lambdaNull = size * testDuration / meanNull
                                lambdaAlternative = size * testDuration / meanAlternative
                                ' Math.Log needs positive parameters, so testDuration and both
                                ' means must be positive for the log terms to stay finite. The
                                ' logs are taken once per size because only the count changes
                                ' inside the inner loop.
                                logNull = Math.Log(lambdaNull)
                                logAlternative = Math.Log(lambdaAlternative)
                                sumNull = ConstantTable2.ConstantKeyValue(5)
                                sumAlternative = ConstantTable2.ConstantKeyValue(5)
                                ' failures starts at ConstantKeyValue(5) and serves as the inner
                                ' loop counter. Whatever count the loop stopped on is what the
                                ' caller receives, even when no size succeeds.
                                failures = ConstantTable2.ConstantKeyValue(5)
                                Do While failures <= size
                                    ' termNull holds the log of the current Poisson term. It is
                                    ' seeded with -lambda at the starting count and later advanced
                                    ' by Log(lambda) - Log(failures). Each step therefore
                                    ' multiplies Exp(term) by lambda / failures without forming
                                    ' factorials or powers that could overflow. For example,
                                    ' lambdaNull 4 at failures 2 multiplies the previous term by
                                    ' 2.
                                    If failures = ConstantTable2.ConstantKeyValue(5) Then
                                        termNull = -lambdaNull
                                        termAlternative = -lambdaAlternative
                                    Else
                                        logCount = Math.Log(failures)
                                        termNull = termNull + logNull - logCount
                                        termAlternative = termAlternative + logAlternative - logCount
                                    End If
                                    ' sumNull is the running sum of terms up to the current count
                                    ' and is read directly as actualAlpha. Every added term is a
                                    ' positive exponential, so once the sum is no longer below
                                    ' alpha larger counts cannot bring it back. The inner loop
                                    ' therefore stops and the next size is tried.
                                    sumNull += Math.Exp(termNull)
                                    sumAlternative += Math.Exp(termAlternative)
                                    actualAlpha = sumNull
                                    If Not actualAlpha < alpha Then Exit Do
                                    ' actualBeta is ConstantKeyValue(0) minus the alternative sum.
                                    ' The first count that meets beta fixes sampleSize.
                                    actualBeta = ConstantTable2.ConstantKeyValue(0) - sumAlternative
                                    If actualBeta < beta Then
                                        sampleSize = size
                                        Exit Do
                                    End If
                                    failures = failures + ConstantTable2.ConstantKeyValue(0)
                                Loop
                                ' Exit Do leaves only the inner loop, so the outer loop uses
                                ' sampleSize moving off the marker as its signal to stop.
                                If sampleSize <> ConstantTable2.ConstantKeyValue(9) Then Exit For
                            Next
                        ' The second hypothesis runs the same walk but starts failures at
                        ' ConstantKeyValue(0). It uses shifted = failures - ConstantKeyValue(0) as
                        ' the count in the recursion and seeds the terms when shifted equals
                        ' ConstantKeyValue(5).
                        Case ConstantTable2.ConstantHashValue(2)
                            sampleSize = ConstantTable2.ConstantKeyValue(9)
                            counter = ConstantTable2.ConstantHashValue(0)
                            For size = ConstantTable2.ConstantKeyValue(8) To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                                counter = counter + ConstantTable2.ConstantHashValue(1)
                                If counter = ConstantTable2.ConstantHashValue(32) Then
                                    RichTextFormatter.InsertTaggedText(form.RichTextBox_Notes, StringTable.GetString(2781879) & CStr(size))
                                    WindowHelpers.HighlightSelectionRed()
                                    counter = ConstantTable2.ConstantHashValue(0)
                                End If
                                ' lambdaAlternative first holds size * testDuration. That is
                                ' divided by meanNull to get lambdaNull, and then
                                ' lambdaAlternative itself is divided by meanAlternative, which
                                ' gives the same values as the direct formulas in the first
                                ' hypothesis case.
                                lambdaAlternative = size * testDuration
                                lambdaNull = lambdaAlternative / meanNull
                                lambdaAlternative /= meanAlternative
                                logNull = Math.Log(lambdaNull)
                                logAlternative = Math.Log(lambdaAlternative)
                                sumNull = ConstantTable2.ConstantKeyValue(5)
                                sumAlternative = ConstantTable2.ConstantKeyValue(5)
                                failures = ConstantTable2.ConstantKeyValue(0)
                                Do While failures <= size
                                    shifted = failures - ConstantTable2.ConstantKeyValue(0)
                                    If shifted = ConstantTable2.ConstantKeyValue(5) Then
                                        termNull = -lambdaNull
                                        termAlternative = -lambdaAlternative
                                    Else
                                        logCount = Math.Log(shifted)
                                        termNull = termNull + logNull - logCount
                                        termAlternative = termAlternative + logAlternative - logCount
                                    End If
                                    sumNull += Math.Exp(termNull)
                                    ' Both sums are capped at ConstantKeyValue(0), so the
                                    ' complement ConstantKeyValue(0) - sumNull used for
                                    ' actualAlpha cannot go below zero.
                                    If sumNull > ConstantTable2.ConstantKeyValue(0) Then
                                        sumNull = ConstantTable2.ConstantKeyValue(0)
                                    End If
                                    sumAlternative += Math.Exp(termAlternative)
                                    If sumAlternative > ConstantTable2.ConstantKeyValue(0) Then
                                        sumAlternative = ConstantTable2.ConstantKeyValue(0)
                                    End If
                                    actualAlpha = ConstantTable2.ConstantKeyValue(0) - sumNull
                                    ' Here the inner loop stops at the first count whose
                                    ' actualAlpha is below alpha, whether or not beta is then met.
                                    ' That single count decides the size, and a miss moves the
                                    ' scan on to the next size.
                                    If actualAlpha < alpha Then
                                        actualBeta = sumAlternative
                                        If actualBeta < beta Then
                                            sampleSize = size
                                        End If
                                        Exit Do
                                    End If
                                    failures = failures + ConstantTable2.ConstantKeyValue(0)
                                Loop
                                If sampleSize <> ConstantTable2.ConstantKeyValue(9) Then Exit For
                            Next
                        ' The Case Else hypothesis does not walk counts. It takes both critical
                        ' counts from PoissonCriticalCount at alpha divided by ConstantKeyValue(8)
                        ' and caps the upper one at size. It keeps the first size whose summed
                        ' null tails are under alpha and whose alternative difference is under
                        ' beta.
                        Case Else
                            sampleSize = ConstantTable2.ConstantKeyValue(9)
                            For size = ConstantTable2.ConstantKeyValue(8) To GlobalState.SizeScanLimit Step ConstantTable2.ConstantKeyValue(0)
                                counter = counter + ConstantTable2.ConstantHashValue(1)
                                If counter = ConstantTable2.ConstantHashValue(4) Then
                                    RichTextFormatter.InsertTaggedText(form.RichTextBox_Notes, StringTable.GetString(2781879) & CStr(size))
                                    WindowHelpers.HighlightSelectionRed()
                                    counter = ConstantTable2.ConstantHashValue(0)
                                End If
                                lambdaAlternative = size * testDuration
                                lambdaNull = lambdaAlternative / meanNull
                                lambdaAlternative /= meanAlternative
                                failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                                upperFailures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                                If upperFailures > size Then
                                    upperFailures = size
                                End If
                                ' actualAlpha adds the lower tail at failures and the upper tail
                                ' at upperFailures, both under lambdaNull. The alternative values
                                ' are computed only when that sum passes, which saves two
                                ' evaluations per rejected size.
                                actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaNull) + ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaNull)
                                If actualAlpha < alpha Then
                                    lowerValue = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                                    upperValue = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaAlternative)
                                    actualBeta = upperValue - lowerValue
                                    If actualBeta < beta Then
                                        sampleSize = size
                                        Exit For
                                    End If
                                End If
                            Next
                    End Select
                    ' A sentinel sampleSize means no size up to GlobalState.SizeScanLimit met both targets,
                    ' so the attained levels are marked as well.
                    If sampleSize = ConstantTable2.ConstantKeyValue(9) Then
                        actualAlpha = ConstantTable2.ConstantKeyValue(9)
                        actualBeta = ConstantTable2.ConstantKeyValue(9)
                    End If
                End If
        End Select

        ' Branches that reach this line, including those that set the marker, pass through the
        ' same cap. Only the gamma route's early Exit Sub skips it.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Public Sub SolveStageThree(ByRef searchFlag As Integer, ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Finds the smallest failures count that meets the targets while sampleSize and
        ' testDuration stay fixed. The gamma route scans counts against beta and then derives
        ' testDuration or sampleSize as SolveStageTwo does. The binomial and Poisson routes scan
        ' count from ConstantKeyValue(0) to sampleSize and keep the first count whose attained
        ' alpha and beta both fall below their targets. A scan with no hit leaves failures at the
        ' marker ConstantKeyValue(9).
        Dim probAlternative, lambdaAlternative As Double
        Dim probNull, ratio, count, lambdaNull, total, mean, index, factor As Double

        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                ' This gamma scan is the same as the ones in SolveStageTwo and SolveStageFour, so
                ' a change to it belongs in all three.
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - alpha, count, meanNull))
                            actualBeta = ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                actualAlpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                    Case ConstantTable2.ConstantHashValue(2)
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(alpha, count, meanNull))
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                actualAlpha = ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                End Select
                ' As in SolveStageTwo, a scan without a hit marks both levels and returns early,
                ' skipping the duration or size step and the final cap.
                If failures = ConstantTable2.ConstantKeyValue(9) Then
                    actualAlpha = ConstantTable2.ConstantKeyValue(9)
                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                If useAlternative = 0 Then
                    mean = meanNull
                Else
                    mean = meanAlternative
                End If
                ' The found count now sets testDuration or sampleSize through the same formulas as
                ' SolveStageOne. In the replacement branches, for example, mean 100 and failures 4
                ' give testDuration 20 for sampleSize 20.
                If replacement = 0 Then
                    If solveFor = 0 Then
                        total = ConstantTable2.ConstantKeyValue(5)
                        For index = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                            total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - index + ConstantTable2.ConstantKeyValue(0))
                        Next
                        testDuration = mean * total
                    Else
                        factor = testDuration / mean
                        If factor < ConstantTable2.ConstantKeyValue(219) Then
                            factor = Math.Exp(factor)
                            sampleSize = Math.Abs((factor * (ConstantTable2.ConstantKeyValue(11) - failures) - ConstantTable2.ConstantKeyValue(11)) / (ConstantTable2.ConstantKeyValue(0) - factor))
                        Else
                            sampleSize = failures
                        End If
                    End If
                ElseIf solveFor = 0 Then
                    testDuration = mean * failures / sampleSize
                Else
                    sampleSize = mean * failures / testDuration
                End If
            Case Else
                If replacement = 0 Then
                    ' Without replacement, only solveFor values other than ConstantHashValue(2)
                    ' are handled. For ConstantHashValue(2) this routine changes nothing except
                    ' the final cap on actualAlpha.
                    If solveFor <> ConstantTable2.ConstantHashValue(2) Then
                        probNull = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanNull)
                        probAlternative = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanAlternative)
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                failures = ConstantTable2.ConstantKeyValue(9)
                                For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                                    ' In the first hypothesis both levels come from the tail at
                                    ' count: actualAlpha under probNull, and actualBeta as
                                    ' ConstantKeyValue(0) minus that tail under probAlternative.
                                    ' Beta is evaluated only after alpha is met. When no count
                                    ' passes, failures keeps the marker and the levels hold the
                                    ' last values evaluated.
                                    actualAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), count, sampleSize, probNull)
                                    If actualAlpha < alpha Then
                                        actualBeta = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), count, sampleSize, probAlternative)
                                        If actualBeta < beta Then
                                            failures = count
                                            Exit For
                                        End If
                                    End If
                                Next
                            Case ConstantTable2.ConstantHashValue(2)
                                failures = ConstantTable2.ConstantKeyValue(9)
                                For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                                    ' The second hypothesis shifts the tail to count -
                                    ' ConstantKeyValue(0) and complements it for actualAlpha,
                                    ' matching this case in SolveStageOne and SolveStageTwo.
                                    actualAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), count - ConstantTable2.ConstantKeyValue(0), sampleSize, probNull)
                                    If actualAlpha < alpha Then
                                        actualBeta = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), count - ConstantTable2.ConstantKeyValue(0), sampleSize, probAlternative)
                                        If actualBeta < beta Then
                                            failures = count
                                            Exit For
                                        End If
                                    End If
                                Next
                        End Select
                    End If
                Else
                    ' With replacement, the Poisson parameters are computed once before the scan
                    ' because neither sampleSize nor testDuration changes inside it; only the
                    ' count varies.
                    lambdaNull = sampleSize * testDuration / meanNull
                    lambdaAlternative = sampleSize * testDuration / meanAlternative
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            failures = ConstantTable2.ConstantKeyValue(9)
                            For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                                ' PoissonCdfOrUpperTail gets the same selector for the null and
                                ' alternative evaluations: ConstantHashValue(0) for the first
                                ' hypothesis and ConstantHashValue(1) for the second. Hypotheses
                                ' other than these two leave failures and both levels as passed
                                ' in.
                                actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), count, lambdaNull)
                                If actualAlpha < alpha Then
                                    actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), count, lambdaAlternative)
                                    If actualBeta < beta Then
                                        failures = count
                                        Exit For
                                    End If
                                End If
                            Next
                        Case ConstantTable2.ConstantHashValue(2)
                            failures = ConstantTable2.ConstantKeyValue(9)
                            For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                                actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), count, lambdaNull)
                                If actualAlpha < alpha Then
                                    actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), count, lambdaAlternative)
                                    If actualBeta < beta Then
                                        failures = count
                                        Exit For
                                    End If
                                End If
                            Next
                    End Select
                End If
        End Select

        ' Branches that did not return early pass through the same actualAlpha cap as the other
        ' stages.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Public Sub SolveStageFour(ByRef searchFlag As Integer, ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Handles only the first solveFor group. It scans for the smallest failures count whose
        ' actualBeta is below beta and then always derives testDuration from that count. solveFor
        ' values outside the group change nothing except the final cap on actualAlpha.
        Dim ratio, count As Double
        Dim total, mean, index As Double

        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - alpha, count, meanNull))
                            actualBeta = ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                actualAlpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                    Case ConstantTable2.ConstantHashValue(2)
                        failures = ConstantTable2.ConstantKeyValue(9)
                        For count = ConstantTable2.ConstantKeyValue(0) To sampleSize Step ConstantTable2.ConstantKeyValue(0)
                            ratio = CDbl(ApproximationMath.GammaQuantileWithMean(alpha, count, meanNull))
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralityFromRatio(ratio, count, meanAlternative)
                            If actualBeta < beta Then
                                failures = count
                                actualAlpha = ApproximationMath.NoncentralityFromRatio(ratio, count, meanNull)
                                Exit For
                            End If
                        Next
                End Select
                ' A scan with no hit marks both levels and returns before testDuration is touched,
                ' so the caller's duration survives.
                If failures = ConstantTable2.ConstantKeyValue(9) Then
                    actualAlpha = ConstantTable2.ConstantKeyValue(9)
                    actualBeta = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                If useAlternative = 0 Then
                    mean = meanNull
                Else
                    mean = meanAlternative
                End If
                ' Unlike the other stages, solveFor is not consulted here, so sampleSize is never
                ' solved in this routine. Without replacement, testDuration is mean times the
                ' summed terms. With replacement it is mean * failures / sampleSize; for example,
                ' mean 100, failures 4 and sampleSize 20 give 20.
                If replacement = 0 Then
                    total = ConstantTable2.ConstantKeyValue(5)
                    For index = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                        total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - index + ConstantTable2.ConstantKeyValue(0))
                    Next
                    testDuration = mean * total
                Else
                    testDuration = mean * failures / sampleSize
                End If
        End Select

        ' The actualAlpha cap applies only on the path that did not return early.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Public Sub SolveStageFive(ByRef searchFlag As Integer, ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Solves for meanAlternative given alpha, beta and the other design values. The gamma
        ' route inverts it directly from a gamma quantile under meanNull and
        ' InverseRegularizedLowerGamma at the beta target. The EvaluateRecursiveBound case hands
        ' the whole design to NumericalMethods.SearchRoot. The binomial and Poisson routes solve a
        ' probability or Poisson parameter, in closed form for the first two hypotheses and
        ' through SearchRoot for Case Else, and convert it back to a mean. An unusable result sets
        ' meanAlternative to the marker ConstantKeyValue(9).
        Dim upperTail, lowerTail As Double
        Dim values As Double()
        Dim upperStart, lowerStart, upperValue, lowerValue, root, probNull, limit, quotient, lambdaNull, total, mean As Double
        Dim index, factor, probAlternative As Double

        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        ' meanAlternative = failures * quotient / limit, where quotient is fixed
                        ' by alpha under meanNull and limit by beta. For example, failures 5,
                        ' quotient 300 and limit 10 give 150. The first hypothesis passes
                        ' ConstantKeyValue(0) minus alpha and beta itself, and the second swaps
                        ' which of the two arguments is complemented. A zero limit makes the
                        ' result infinite.
                        quotient = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - alpha, failures, meanNull))
                        limit = ApproximationMath.InverseRegularizedLowerGamma(beta, failures)
                        meanAlternative = failures * quotient / limit
                    Case ConstantTable2.ConstantHashValue(2)
                        quotient = CDbl(ApproximationMath.GammaQuantileWithMean(alpha, failures, meanNull))
                        limit = ApproximationMath.InverseRegularizedLowerGamma(ConstantTable2.ConstantKeyValue(0) - beta, failures)
                        meanAlternative = failures * quotient / limit
                End Select
                ' mean is chosen again after meanAlternative has been solved. When useAlternative
                ' is non-zero, the duration and size formulas then use the new value rather than
                ' the caller's input.
                If useAlternative = 0 Then
                    mean = meanNull
                Else
                    mean = meanAlternative
                End If
                ' The gamma route builds meanAlternative from both targets directly, so the
                ' requested alpha and beta are reported as attained.
                actualAlpha = alpha
                actualBeta = beta
                If replacement = 0 Then
                    If solveFor = 0 Then
                        total = ConstantTable2.ConstantKeyValue(5)
                        For index = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                            total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - index + ConstantTable2.ConstantKeyValue(0))
                        Next
                        testDuration = mean * total
                    Else
                        factor = testDuration / mean
                        If factor < ConstantTable2.ConstantKeyValue(219) Then
                            factor = Math.Exp(factor)
                            sampleSize = Math.Abs((factor * (ConstantTable2.ConstantKeyValue(11) - failures) - ConstantTable2.ConstantKeyValue(11)) / (ConstantTable2.ConstantKeyValue(0) - factor))
                        Else
                            sampleSize = failures
                        End If
                    End If
                ElseIf solveFor = 0 Then
                    testDuration = mean * failures / sampleSize
                Else
                    sampleSize = mean * failures / testDuration
                End If
            Case Else
                If replacement = 0 Then
                    If solveFor = ConstantTable2.ConstantHashValue(2) Then
                        ' The slot indexes here are a layout shared with the SearchRoot call: the same
                        ' indexes are read back after it returns. The layout depends on the first
                        ' argument to SearchRoot, so slot numbers from one call type cannot be reused
                        ' for another.
                        values = New Double(ConstantTable2.ConstantHashValue(68) - 1) {}
                        ' Integer inputs such as hypothesis and solveFor are widened to Double and
                        ' stored in the same array, so the search receives the whole design in one
                        ' buffer.
                        values(ConstantTable2.ConstantHashValue(1)) = meanNull
                        values(ConstantTable2.ConstantHashValue(2)) = meanAlternative
                        values(ConstantTable2.ConstantHashValue(12)) = testDuration
                        values(ConstantTable2.ConstantHashValue(7)) = alpha
                        values(ConstantTable2.ConstantHashValue(15)) = actualAlpha
                        values(ConstantTable2.ConstantHashValue(8)) = actualBeta
                        values(ConstantTable2.ConstantHashValue(6)) = sampleSize
                        values(ConstantTable2.ConstantHashValue(24)) = failures
                        values(ConstantTable2.ConstantHashValue(25)) = upperFailures
                        values(ConstantTable2.ConstantHashValue(4)) = lowerCritical
                        values(ConstantTable2.ConstantHashValue(3)) = upperCritical
                        values(ConstantTable2.ConstantHashValue(31)) = hypothesis
                        values(ConstantTable2.ConstantHashValue(48)) = replacement
                        values(ConstantTable2.ConstantHashValue(18)) = solveFor
                        values(ConstantTable2.ConstantHashValue(67)) = useAlternative
                        values(ConstantTable2.ConstantHashValue(26)) = beta
                        ' searchFlag picks one of two argument pairs for the search. With zero,
                        ' the pair is ConstantKeyValue(15) and meanNull scaled by
                        ' ConstantKeyValue(98). Otherwise both are meanNull scaled, by
                        ' ConstantKeyValue(1175) and ConstantKeyValue(10). Both calls use call
                        ' type ConstantHashValue(18), which ties the search to the slot layout
                        ' above.
                        If searchFlag = 0 Then
                            meanAlternative = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(15), meanNull * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                        Else
                            meanAlternative = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(0), meanNull * ConstantTable2.ConstantKeyValue(1175), meanNull * ConstantTable2.ConstantKeyValue(10), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                        End If
                        ' When SearchRoot returns the marker, both levels are marked too. Any
                        ' other return takes the attained levels from their slots in the array.
                        If meanAlternative = ConstantTable2.ConstantKeyValue(9) Then
                            actualBeta = ConstantTable2.ConstantKeyValue(9)
                            actualAlpha = ConstantTable2.ConstantKeyValue(9)
                        Else
                            actualBeta = values(ConstantTable2.ConstantHashValue(8))
                            actualAlpha = values(ConstantTable2.ConstantHashValue(15))
                        End If
                        ' These outputs are read back whether or not the search succeeded, so the
                        ' caller gets whatever the array holds after SearchRoot returns.
                        sampleSize = values(ConstantTable2.ConstantHashValue(6))
                        failures = values(ConstantTable2.ConstantHashValue(24))
                        upperFailures = values(ConstantTable2.ConstantHashValue(25))
                        lowerCritical = values(ConstantTable2.ConstantHashValue(4))
                        upperCritical = values(ConstantTable2.ConstantHashValue(3))
                        testDuration = values(ConstantTable2.ConstantHashValue(12))
                    Else
                        ' Only probNull is computed beforehand. The alternative probability is the
                        ' unknown in this branch and is solved as root.
                        probNull = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanNull)
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), alpha, sampleSize, probNull) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                actualAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probNull)
                                ' ComputeParameterized solves the probability for the fixed count,
                                ' sampleSize, and ConstantKeyValue(0) minus beta. actualBeta is
                                ' then evaluated again at that root, so it reports the level
                                ' actually attained.
                                root = Interpolation.ComputeParameterized(failures, sampleSize, ConstantTable2.ConstantKeyValue(0) - beta)
                                actualBeta = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, root)
                                ' A root at or below ConstantKeyValue(5), or at or above
                                ' ConstantKeyValue(0), gets the marker, so Log is applied only
                                ' inside that open range. Otherwise the mean comes from inverting
                                ' root = ConstantKeyValue(0) - Exp(-testDuration / mean). For
                                ' example, if ConstantKeyValue(0) - root is 0.5, Log gives about
                                ' -0.693, and testDuration 100 yields a mean of about 144.
                                If root <= ConstantTable2.ConstantKeyValue(5) Then
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                Else
                                    meanAlternative = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                End If
                            Case ConstantTable2.ConstantHashValue(2)
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - alpha, sampleSize, probNull) + ConstantTable2.ConstantKeyValue(0)
                                If failures > sampleSize Then
                                    failures = sampleSize
                                End If
                                actualAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, probNull)
                                ' The second hypothesis works at failures - ConstantKeyValue(0)
                                ' and passes beta itself to ComputeParameterized, mirroring the
                                ' complements used in the first case.
                                root = Interpolation.ComputeParameterized(failures - ConstantTable2.ConstantKeyValue(0), sampleSize, beta)
                                actualBeta = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, root)
                                If root <= ConstantTable2.ConstantKeyValue(5) Then
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                Else
                                    meanAlternative = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                End If
                            Case Else
                                ' The two counts are set exactly as in the Case Else branch of
                                ' SolveStageOne, so actualAlpha sums the same two null tails.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, probNull) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                lowerTail = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probNull)
                                upperFailures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8), sampleSize, probNull) + ConstantTable2.ConstantKeyValue(0)
                                If upperFailures > sampleSize Then
                                    upperFailures = sampleSize
                                End If
                                upperTail = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, probNull)
                                actualAlpha = lowerTail + upperTail
                                ' This case packs only sampleSize, both counts and beta into a
                                ' smaller array for SearchRoot call type ConstantHashValue(67).
                                ' That layout is separate from the ConstantHashValue(68)-sized one
                                ' above.
                                values = New Double(ConstantTable2.ConstantHashValue(15) - 1) {}
                                values(ConstantTable2.ConstantHashValue(1)) = sampleSize
                                values(ConstantTable2.ConstantHashValue(2)) = failures
                                values(ConstantTable2.ConstantHashValue(12)) = upperFailures
                                values(ConstantTable2.ConstantHashValue(7)) = beta
                                ' With searchFlag zero the two search arguments are probNull
                                ' scaled by ConstantKeyValue(98) and ConstantKeyValue(98).
                                ' Otherwise they are ConstantKeyValue(206) and probNull scaled by
                                ' ConstantKeyValue(98).
                                If searchFlag = 0 Then
                                    root = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(0), probNull * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                                Else
                                    root = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(206), probNull * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                                End If
                                ' Only a root above ConstantKeyValue(5) is evaluated. actualBeta
                                ' is then ConstantKeyValue(0) minus both alternative tails at that
                                ' root, and the root becomes meanAlternative through the same Log
                                ' inversion as in the one-sided cases.
                                If root > ConstantTable2.ConstantKeyValue(5) Then
                                    lowerValue = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, root)
                                    upperValue = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, root)
                                    actualBeta = ConstantTable2.ConstantKeyValue(0) - (upperValue + lowerValue)
                                    If root <= ConstantTable2.ConstantKeyValue(5) Then
                                        meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                    ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                        meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                    Else
                                        meanAlternative = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                    End If
                                Else
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                End If
                        End Select
                    End If
                Else
                    ' With replacement only lambdaNull is needed beforehand. probAlternative
                    ' receives the value from ComputeBivariateProbability, which is then passed to
                    ' PoissonCdfOrUpperTail in the position where lambdaNull goes.
                    lambdaNull = sampleSize * testDuration / meanNull
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), alpha, lambdaNull)
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaNull)
                            ' The first hypothesis solves that parameter at ConstantKeyValue(0)
                            ' minus beta for the found count. actualBeta is evaluated at it again
                            ' to report what is attained.
                            probAlternative = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(0), failures, ConstantTable2.ConstantKeyValue(0) - beta)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, probAlternative)
                            ' Because lambda = sampleSize * testDuration / mean, the mean follows
                            ' as sampleSize * testDuration divided by the solved parameter. For
                            ' example, 10 units over testDuration 50 with a parameter of 2.5 give
                            ' 200. A parameter not above ConstantKeyValue(5) gets the marker.
                            If probAlternative > ConstantTable2.ConstantKeyValue(5) Then
                                meanAlternative = sampleSize * testDuration / probAlternative
                            Else
                                meanAlternative = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Case ConstantTable2.ConstantHashValue(2)
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), alpha, lambdaNull)
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, lambdaNull)
                            ' The second hypothesis uses the ConstantHashValue(1) selector
                            ' throughout but solves at the same ConstantKeyValue(0) minus beta.
                            probAlternative = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(1), failures, ConstantTable2.ConstantKeyValue(0) - beta)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, probAlternative)
                            If probAlternative > ConstantTable2.ConstantKeyValue(5) Then
                                meanAlternative = sampleSize * testDuration / probAlternative
                            Else
                                meanAlternative = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Case Else
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                            lowerTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaNull)
                            upperFailures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), alpha / ConstantTable2.ConstantKeyValue(8), lambdaNull)
                            upperTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaNull)
                            actualAlpha = lowerTail + upperTail
                            ' The Case Else hypothesis packs both counts and beta into a small
                            ' array and solves the parameter with SearchRoot call type
                            ' ConstantHashValue(26). With searchFlag zero, the two search
                            ' arguments are sampleSize * testDuration divided by meanNull scaled
                            ' by ConstantKeyValue(98), and that product divided by
                            ' ConstantKeyValue(206). Otherwise they are ConstantKeyValue(206) and
                            ' lambdaNull scaled by ConstantKeyValue(98).
                            values = New Double(ConstantTable2.ConstantHashValue(7) - 1) {}
                            values(ConstantTable2.ConstantHashValue(1)) = failures
                            values(ConstantTable2.ConstantHashValue(2)) = upperFailures
                            values(ConstantTable2.ConstantHashValue(12)) = beta
                            If searchFlag = 0 Then
                                lowerStart = sampleSize * testDuration / (meanNull * ConstantTable2.ConstantKeyValue(98))
                                upperStart = sampleSize * testDuration / ConstantTable2.ConstantKeyValue(206)
                                probAlternative = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), lowerStart, upperStart, ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                            Else
                                probAlternative = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(206), lambdaNull * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                            End If
                            ' A parameter above ConstantKeyValue(5) gives actualBeta as the upper
                            ' alternative value less the lower one and converts to meanAlternative
                            ' by the same inversion. Otherwise meanAlternative gets the marker and
                            ' actualBeta keeps its incoming value.
                            If probAlternative > ConstantTable2.ConstantKeyValue(5) Then
                                lowerValue = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, probAlternative)
                                upperValue = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, probAlternative)
                                actualBeta = upperValue - lowerValue
                                If probAlternative > ConstantTable2.ConstantKeyValue(5) Then
                                    meanAlternative = sampleSize * testDuration / probAlternative
                                Else
                                    meanAlternative = ConstantTable2.ConstantKeyValue(9)
                                End If
                            Else
                                meanAlternative = ConstantTable2.ConstantKeyValue(9)
                            End If
                    End Select
                End If
        End Select

        ' Every path in this routine reaches the actualAlpha cap.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    Public Sub SolveStageSix(ByRef searchFlag As Integer, ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef actualAlpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        ' Solves for meanNull while meanAlternative stays fixed, mirroring SolveStageFive with the
        ' two roles swapped. The beta target fixes quantities under meanAlternative, and the alpha
        ' target is inverted to find the null mean. Unlike SolveStageFive, the gamma route here
        ' also has a Case Else hypothesis, and the Poisson Case Else refines its counts in a loop.
        Dim upperAlpha, lowerAlpha, upperBetaTail, lowerBetaTail, root As Double
        Dim upperEstimate, startFailures, lowerEstimate, lowerRoot, upperRoot, probAlternative, limit, quotient, combined, total, mean As Double
        Dim factor, lambdaAlternative As Double
        ' The array is allocated once on entry, although only the SearchRoot branch fills and
        ' reads it.
        Dim values As Double() = New Double(ConstantTable2.ConstantHashValue(68) - 1) {}

        If useAlternative = 0 Then
            mean = meanNull
        Else
            mean = meanAlternative
        End If

        Select Case solveFor
            Case 0 To ConstantTable2.ConstantHashValue(1)
                Select Case hypothesis
                    Case ConstantTable2.ConstantHashValue(1)
                        ' meanNull = failures * quotient / limit. quotient is a gamma quantile
                        ' under meanAlternative at beta or its complement, and limit comes from
                        ' InverseRegularizedLowerGamma at an alpha term. For example, failures 4,
                        ' quotient 120 and limit 6 give meanNull 80. The Case Else hypothesis uses
                        ' alpha divided by ConstantKeyValue(8) for limit.
                        quotient = CDbl(ApproximationMath.GammaQuantileWithMean(beta, failures, meanAlternative))
                        limit = ApproximationMath.InverseRegularizedLowerGamma(ConstantTable2.ConstantKeyValue(0) - alpha, failures)
                        meanNull = failures * quotient / limit
                    Case ConstantTable2.ConstantHashValue(2)
                        quotient = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - beta, failures, meanAlternative))
                        limit = ApproximationMath.InverseRegularizedLowerGamma(alpha, failures)
                        meanNull = failures * quotient / limit
                    Case Else
                        quotient = CDbl(ApproximationMath.GammaQuantileWithMean(ConstantTable2.ConstantKeyValue(0) - beta, failures, meanAlternative))
                        limit = ApproximationMath.InverseRegularizedLowerGamma(alpha / ConstantTable2.ConstantKeyValue(8), failures)
                        meanNull = failures * quotient / limit
                End Select
                ' mean is chosen again after meanNull is solved, so a zero useAlternative sends
                ' the new null mean into the duration and size formulas.
                If useAlternative = 0 Then
                    mean = meanNull
                Else
                    mean = meanAlternative
                End If
                actualAlpha = alpha
                actualBeta = beta
                If replacement = 0 Then
                    If solveFor = 0 Then
                        total = ConstantTable2.ConstantKeyValue(5)
                        ' This copy of the summation uses factor as its loop variable. factor
                        ' holds the duration ratio only in the other solveFor branch, so the two
                        ' uses never overlap.
                        For factor = ConstantTable2.ConstantKeyValue(0) To failures Step ConstantTable2.ConstantKeyValue(0)
                            total += ConstantTable2.ConstantKeyValue(0) / (sampleSize - factor + ConstantTable2.ConstantKeyValue(0))
                        Next
                        testDuration = mean * total
                    Else
                        factor = testDuration / mean
                        If factor < ConstantTable2.ConstantKeyValue(219) Then
                            factor = Math.Exp(factor)
                            sampleSize = Math.Abs((factor * (ConstantTable2.ConstantKeyValue(11) - failures) - ConstantTable2.ConstantKeyValue(11)) / (ConstantTable2.ConstantKeyValue(0) - factor))
                        Else
                            sampleSize = failures
                        End If
                    End If
                ElseIf solveFor = 0 Then
                    testDuration = mean * failures / sampleSize
                Else
                    sampleSize = mean * failures / testDuration
                End If
            Case Else
                If replacement = 0 Then
                    ' These slots must match the layout used by SolveStageFive, because the same
                    ' SearchRoot call type reads them.
                    If solveFor = ConstantTable2.ConstantHashValue(2) Then
                        values(ConstantTable2.ConstantHashValue(1)) = meanNull
                        values(ConstantTable2.ConstantHashValue(2)) = meanAlternative
                        values(ConstantTable2.ConstantHashValue(12)) = testDuration
                        values(ConstantTable2.ConstantHashValue(7)) = alpha
                        values(ConstantTable2.ConstantHashValue(15)) = actualAlpha
                        values(ConstantTable2.ConstantHashValue(8)) = actualBeta
                        values(ConstantTable2.ConstantHashValue(6)) = sampleSize
                        values(ConstantTable2.ConstantHashValue(24)) = failures
                        values(ConstantTable2.ConstantHashValue(25)) = upperFailures
                        values(ConstantTable2.ConstantHashValue(4)) = lowerCritical
                        values(ConstantTable2.ConstantHashValue(3)) = upperCritical
                        values(ConstantTable2.ConstantHashValue(31)) = hypothesis
                        values(ConstantTable2.ConstantHashValue(48)) = replacement
                        values(ConstantTable2.ConstantHashValue(18)) = solveFor
                        values(ConstantTable2.ConstantHashValue(67)) = useAlternative
                        values(ConstantTable2.ConstantHashValue(26)) = beta
                        ' Search call type ConstantHashValue(48) returns meanNull. Its two
                        ' searchFlag-dependent arguments scale meanAlternative, and
                        ' ConstantKeyValue(26) is the fixed first argument when searchFlag is
                        ' zero.
                        If searchFlag = 0 Then
                            meanNull = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(26), meanAlternative * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                        Else
                            meanNull = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantHashValue(0), meanAlternative * ConstantTable2.ConstantKeyValue(1175), meanAlternative * ConstantTable2.ConstantKeyValue(10), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
                        End If
                        ' Every output, including both attained levels, is copied back from its
                        ' slot after the search returns, whatever value meanNull came back with.
                        actualBeta = values(ConstantTable2.ConstantHashValue(8))
                        actualAlpha = values(ConstantTable2.ConstantHashValue(15))
                        sampleSize = values(ConstantTable2.ConstantHashValue(6))
                        failures = values(ConstantTable2.ConstantHashValue(24))
                        upperFailures = values(ConstantTable2.ConstantHashValue(25))
                        lowerCritical = values(ConstantTable2.ConstantHashValue(4))
                        upperCritical = values(ConstantTable2.ConstantHashValue(3))
                        testDuration = values(ConstantTable2.ConstantHashValue(12))
                    Else
                        ' Only the alternative probability is known in advance. The null
                        ' probability is the unknown; it is found as root and converted to
                        ' meanNull with the same Log inversion used in SolveStageFive.
                        probAlternative = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-testDuration / meanAlternative)
                        Select Case hypothesis
                            Case ConstantTable2.ConstantHashValue(1)
                                ' Here beta sets the count. The first hypothesis takes the
                                ' binomial quantile of probAlternative at ConstantKeyValue(0)
                                ' minus beta, steps down by ConstantKeyValue(0) and floors at
                                ' ConstantKeyValue(5). ComputeParameterized then finds the null
                                ' probability that gives alpha at that count, and actualAlpha is
                                ' evaluated there again.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - beta, sampleSize, probAlternative) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                actualBeta = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probAlternative)
                                root = Interpolation.ComputeParameterized(failures, sampleSize, alpha)
                                actualAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, root)
                                If root <= ConstantTable2.ConstantKeyValue(5) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                Else
                                    meanNull = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                End If
                            Case ConstantTable2.ConstantHashValue(2)
                                ' The second hypothesis takes the quantile at beta, steps up and
                                ' caps at sampleSize. It then solves the null probability at
                                ' failures - ConstantKeyValue(0) for ConstantKeyValue(0) minus
                                ' alpha.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), beta, sampleSize, probAlternative) + ConstantTable2.ConstantKeyValue(0)
                                If failures > sampleSize Then
                                    failures = sampleSize
                                End If
                                actualBeta = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, probAlternative)
                                root = Interpolation.ComputeParameterized(failures - ConstantTable2.ConstantKeyValue(0), sampleSize, ConstantTable2.ConstantKeyValue(0) - alpha)
                                actualAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures - ConstantTable2.ConstantKeyValue(0), sampleSize, root)
                                If root <= ConstantTable2.ConstantKeyValue(5) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                Else
                                    meanNull = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                End If
                            Case Else
                                ' The Case Else hypothesis sets its two counts from quantiles at
                                ' ConstantKeyValue(0) - beta and ConstantKeyValue(0) + beta, each
                                ' divided by ConstantKeyValue(8). It solves a separate null
                                ' probability for each tail at alpha divided by
                                ' ConstantKeyValue(8) and combines them as their sum divided by
                                ' ConstantKeyValue(8). actualAlpha is evaluated again at that
                                ' combined root, so it need not equal alpha.
                                failures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), (ConstantTable2.ConstantKeyValue(0) - beta) / ConstantTable2.ConstantKeyValue(8), sampleSize, probAlternative) - ConstantTable2.ConstantKeyValue(0)
                                If failures < ConstantTable2.ConstantKeyValue(5) Then
                                    failures = ConstantTable2.ConstantKeyValue(5)
                                End If
                                upperFailures = Interpolation.BinomialQuantile(ConstantTable2.ConstantHashValue(0), (ConstantTable2.ConstantKeyValue(0) + beta) / ConstantTable2.ConstantKeyValue(8), sampleSize, probAlternative) + ConstantTable2.ConstantKeyValue(0)
                                If upperFailures > sampleSize Then
                                    upperFailures = sampleSize
                                End If
                                lowerBetaTail = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, probAlternative)
                                upperBetaTail = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, probAlternative)
                                actualBeta = ConstantTable2.ConstantKeyValue(0) - (upperBetaTail + lowerBetaTail)
                                lowerRoot = Interpolation.ComputeParameterized(failures, sampleSize, alpha / ConstantTable2.ConstantKeyValue(8))
                                upperRoot = Interpolation.ComputeParameterized(upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8))
                                root = (lowerRoot + upperRoot) / ConstantTable2.ConstantKeyValue(8)
                                lowerAlpha = Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), failures, sampleSize, root)
                                upperAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialTailProbability(ConstantTable2.ConstantHashValue(0), upperFailures - ConstantTable2.ConstantKeyValue(0), sampleSize, root)
                                actualAlpha = lowerAlpha + upperAlpha
                                ' The combined root goes through the same range check and Log
                                ' inversion as the one-sided cases.
                                If root <= ConstantTable2.ConstantKeyValue(5) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                ElseIf root >= ConstantTable2.ConstantKeyValue(0) Then
                                    meanNull = ConstantTable2.ConstantKeyValue(9)
                                Else
                                    meanNull = -testDuration / Math.Log(ConstantTable2.ConstantKeyValue(0) - root)
                                End If
                        End Select
                    End If
                Else
                    ' With replacement, lambdaAlternative is fixed from the inputs. For example,
                    ' 20 units, testDuration 30 and meanAlternative 60 give 10. The count comes
                    ' from beta under this parameter, and the null parameter solved from alpha
                    ' then sets meanNull = sampleSize * testDuration / combined.
                    lambdaAlternative = sampleSize * testDuration / meanAlternative
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - beta, lambdaAlternative)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                            ' combined is solved from alpha for the fixed count. actualAlpha is
                            ' evaluated at it again so the reported level matches the parameter
                            ' actually used.
                            combined = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(0), failures, alpha)
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, combined)
                            If combined > ConstantTable2.ConstantKeyValue(5) Then
                                meanNull = sampleSize * testDuration / combined
                            Else
                                meanNull = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Case ConstantTable2.ConstantHashValue(2)
                            failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - beta, lambdaAlternative)
                            actualBeta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, lambdaAlternative)
                            combined = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(1), failures, alpha)
                            actualAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), failures, combined)
                            If combined > ConstantTable2.ConstantKeyValue(5) Then
                                meanNull = sampleSize * testDuration / combined
                            Else
                                meanNull = ConstantTable2.ConstantKeyValue(9)
                            End If
                        Case Else
                            ' searchFlag decides which count is held and which is adjusted. With
                            ' zero, the lower count comes from beta and the upper count from the
                            ' beta left after the lower tail. The loop then raises upperFailures
                            ' by ConstantKeyValue(0) while actualAlpha exceeds alpha, and stops
                            ' once the count has moved ConstantKeyValue(106) from its start. The
                            ' other setting fixes the upper count first and lowers failures
                            ' instead, stopping once failures drops below ConstantKeyValue(5).
                            If searchFlag = 0 Then
                                failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - beta, lambdaAlternative)
                                lowerBetaTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                                ' upperBetaTail first holds the share of beta left after the lower
                                ' tail, with Math.Abs keeping it non-negative, and it seeds the
                                ' upper critical count. Inside the loop it is reassigned to the
                                ' alternative value at the current upper count.
                                upperBetaTail = Math.Abs(beta - lowerBetaTail)
                                upperFailures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), upperBetaTail, lambdaAlternative)
                                lowerEstimate = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(0), failures, alpha / ConstantTable2.ConstantKeyValue(8))
                                startFailures = upperFailures
                                ' Each pass recomputes the upper estimate for the current upper
                                ' count and sets combined to the two estimates' sum divided by
                                ' ConstantKeyValue(8). Both null tails are then evaluated at
                                ' combined. The lower estimate is computed once, before the loop,
                                ' because failures does not change inside it.
                                Do
                                    upperBetaTail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaAlternative)
                                    actualBeta = upperBetaTail - lowerBetaTail
                                    upperEstimate = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(1), upperFailures, alpha / ConstantTable2.ConstantKeyValue(8))
                                    combined = (lowerEstimate + upperEstimate) / ConstantTable2.ConstantKeyValue(8)
                                    lowerAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, combined)
                                    upperAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, combined)
                                    actualAlpha = lowerAlpha + upperAlpha
                                    If actualAlpha > alpha Then
                                        upperFailures = upperFailures + ConstantTable2.ConstantKeyValue(0)
                                    End If
                                Loop While actualAlpha > alpha And Math.Abs(upperFailures - startFailures) < ConstantTable2.ConstantKeyValue(106)
                            Else
                                upperFailures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0) - beta, lambdaAlternative)
                                upperBetaTail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, lambdaAlternative)
                                lowerBetaTail = Math.Abs(beta - upperBetaTail)
                                failures = ApproximationMath.PoissonCriticalCount(ConstantTable2.ConstantHashValue(0), lowerBetaTail, lambdaAlternative)
                                upperEstimate = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(1), upperFailures, alpha / ConstantTable2.ConstantKeyValue(8))
                                ' The mirror loop keeps upperEstimate fixed because upperFailures
                                ' does not change. For each failures value it recomputes the lower
                                ' alternative tail, the lower estimate and the combined parameter.
                                Do
                                    lowerBetaTail = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, lambdaAlternative)
                                    actualBeta = upperBetaTail - lowerBetaTail
                                    lowerEstimate = ProbabilityFunctions2.ComputeBivariateProbability(ConstantTable2.ConstantHashValue(0), failures, alpha / ConstantTable2.ConstantKeyValue(8))
                                    combined = (lowerEstimate + upperEstimate) / ConstantTable2.ConstantKeyValue(8)
                                    lowerAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(0), failures, combined)
                                    upperAlpha = ApproximationMath.PoissonCdfOrUpperTail(ConstantTable2.ConstantHashValue(1), upperFailures, combined)
                                    actualAlpha = lowerAlpha + upperAlpha
                                    If actualAlpha > alpha Then
                                        failures = failures - ConstantTable2.ConstantKeyValue(0)
                                    End If
                                Loop While actualAlpha > alpha And failures >= ConstantTable2.ConstantKeyValue(5)
                            End If
                            ' Whichever loop ran, combined from its last pass becomes the null
                            ' parameter. meanNull follows by the same inversion as the one-sided
                            ' cases, or gets the marker when combined is not above
                            ' ConstantKeyValue(5).
                            If combined > ConstantTable2.ConstantKeyValue(5) Then
                                meanNull = sampleSize * testDuration / combined
                            Else
                                meanNull = ConstantTable2.ConstantKeyValue(9)
                            End If
                    End Select
                End If
        End Select

        ' All paths in this routine pass through the actualAlpha cap.
        If actualAlpha > ConstantTable2.ConstantKeyValue(0) Then
            actualAlpha = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Solves for alpha through SearchRoot over a fixed interval, using the remaining design values
    ''' packed in the shared layout. alpha is overwritten by the return value, and the other outputs
    ''' are read back from the array.
    ''' </summary>
    Public Sub ExchangeState(ByRef statusCode As Integer, ByRef meanNull As Double, ByRef meanAlternative As Double, ByRef testDuration As Double, ByRef alpha As Double, ByRef beta As Double, ByRef actualBeta As Double, ByRef sampleSize As Double, ByRef failures As Double, ByRef upperFailures As Double, ByRef lowerCritical As Double, ByRef upperCritical As Double, ByRef hypothesis As Integer, ByRef replacement As Integer, ByRef solveFor As Integer, ByRef useAlternative As Integer, ByRef form As PASS_2025.PanelFrm)
        Dim extraValue As Double
        ' The array uses the ConstantHashValue(68)-sized layout that SolveStageFive and
        ' SolveStageSix share, so each quantity goes into the same slot those routines use.
        Dim values As Double() = New Double(ConstantTable2.ConstantHashValue(68) - 1) {}

        values(ConstantTable2.ConstantHashValue(1)) = meanNull
        values(ConstantTable2.ConstantHashValue(2)) = meanAlternative
        values(ConstantTable2.ConstantHashValue(12)) = testDuration
        ' Slot ConstantHashValue(7), which those routines fill from alpha, receives extraValue
        ' here. alpha goes into slot ConstantHashValue(15), which they fill from actualAlpha.
        values(ConstantTable2.ConstantHashValue(7)) = extraValue
        values(ConstantTable2.ConstantHashValue(15)) = alpha
        values(ConstantTable2.ConstantHashValue(8)) = actualBeta
        values(ConstantTable2.ConstantHashValue(6)) = sampleSize
        values(ConstantTable2.ConstantHashValue(24)) = failures
        values(ConstantTable2.ConstantHashValue(25)) = upperFailures
        values(ConstantTable2.ConstantHashValue(4)) = lowerCritical
        values(ConstantTable2.ConstantHashValue(3)) = upperCritical
        values(ConstantTable2.ConstantHashValue(31)) = hypothesis
        values(ConstantTable2.ConstantHashValue(48)) = replacement
        values(ConstantTable2.ConstantHashValue(18)) = solveFor
        values(ConstantTable2.ConstantHashValue(67)) = useAlternative
        values(ConstantTable2.ConstantHashValue(26)) = beta
        ' SearchRoot runs with call type ConstantHashValue(31) and the fixed arguments
        ' ConstantKeyValue(206) and ConstantKeyValue(98), with no searchFlag choice. Its return
        ' replaces alpha outright, and statusCode and form are passed through to it.
        alpha = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(206), ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), values, statusCode, form)
        ' The remaining outputs are copied back from their slots. This routine has no actualAlpha
        ' parameter, so slot ConstantHashValue(15) is not read back.
        actualBeta = values(ConstantTable2.ConstantHashValue(8))
        sampleSize = values(ConstantTable2.ConstantHashValue(6))
        failures = values(ConstantTable2.ConstantHashValue(24))
        upperFailures = values(ConstantTable2.ConstantHashValue(25))
        lowerCritical = values(ConstantTable2.ConstantHashValue(4))
        upperCritical = values(ConstantTable2.ConstantHashValue(3))
        testDuration = values(ConstantTable2.ConstantHashValue(12))
    End Sub

End Module
