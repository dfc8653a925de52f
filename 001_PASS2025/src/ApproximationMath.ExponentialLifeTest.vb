Imports System.Math

Partial Friend Module ApproximationMath
    ''' <summary>
    ''' Walks indexes ConstantHashValue(1) through termCount, building a coefficient total, a
    ''' coefficient-weighted sum of Log(rate) and a coefficient-weighted sum of a per-rate term,
    ''' then normalises both sums and combines them into result. Only average and result are written
    ''' back through ByRef. Both arrays must hold every index up to termCount, or the loop raises
    ''' IndexOutOfRangeException. Paths that meet a forbidden denominator set result to
    ''' ConstantKeyValue(5) and return at once.
    ''' </summary>
    Public Sub FitRateParameters(ByRef termCount As Integer, ByRef coefficients() As Double, ByRef rates() As Double, ByRef evaluationPoint As Double, ByRef result As Double, ByRef average As Double)
        Dim term As Double
        Dim coefficientSum As Double
        Dim index As Integer
        Dim lastIndex As Integer
        Dim logRate As Double
        Dim denominator As Double
        Dim rate As Double
        Dim skipTerm As Integer
        Dim finishState As Integer
        Dim termState As Integer
        Dim setupState As Integer
        ' weightedLogSum, coefficientSum and average all begin at ConstantKeyValue(5) before any
        ' index is read, so they behave as plain running sums.
        Dim weightedLogSum As Double = ConstantTable2.ConstantKeyValue(5)
        GoTo StartSetup
NextSetup:
        ' Each setup case stores a code that, XORed with ConstantHashValue(218), names the next
        ' case. The cases set lastIndex, index, coefficientSum and average, and Case -176 runs the
        ' loop that reads all four. The first code comes from ComputeSelectorCode(116) at
        ' StartSetup.
        setupState = setupState Xor ConstantTable2.ConstantHashValue(218)
        Select Case setupState
            Case -180
                ' The loop bound is inclusive, so termCount is the last index read, not a count
                ' past it.
                lastIndex = termCount
                GoTo ContinueSetup
            Case -179
                index = ConstantTable2.ConstantHashValue(1)
                setupState = -6
                GoTo NextSetup
            Case -178
                coefficientSum = ConstantTable2.ConstantKeyValue(5)
                setupState = -26
                GoTo NextSetup
            Case -177
                average = ConstantTable2.ConstantKeyValue(5)
                setupState = -28
                GoTo NextSetup
            Case -176
                ' coefficientSum takes in every coefficient, including those whose rate is
                ' rejected below. A rejected rate therefore still enlarges the divisor used at
                ' normalisation.
                Do While index <= lastIndex
                    rate = rates(index)
                    coefficientSum += coefficients(index)
                    ' The inner If yields 1 when rate is above ConstantKeyValue(0) and 0
                    ' otherwise. A rate is used only when that flag equals ConstantHashValue(0)
                    ' and rate is above ConstantKeyValue(5). Log is called only after this test
                    ' passes.
                    If (If(Not (rate <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) And rate > ConstantTable2.ConstantKeyValue(5) Then
                        skipTerm = 0
                    Else
                        skipTerm = 1
                    End If
                    If skipTerm = 0 Then
                        ' logRate is computed once and shared by the weighted log sum and by the
                        ' power term, because Exp(evaluationPoint * logRate) equals rate raised to
                        ' evaluationPoint.
                        logRate = Log(rate)
                        GoTo StartTerm
NextTerm:
                        ' Term dispatch: the stored code XORed with ConstantHashValue(633) picks
                        ' the step. The steps raise the rate to evaluationPoint, transform the
                        ' term by ConstantKeyValue(0) minus its reciprocal and by dividing logRate
                        ' by it, and add the coefficient-weighted log. Cases 184 and 185 send a
                        ' term that equals ConstantKeyValue(5), or is not above it, straight to
                        ' NextIndex. Such a term bypasses AddTerm and adds nothing to average.
                        termState = termState Xor ConstantTable2.ConstantHashValue(633)
                        Select Case termState
                            Case 182
                                weightedLogSum += logRate * coefficients(index)
                                termState = 12
                                GoTo NextTerm
                            Case 183
                                ' This division and the reciprocal in Case 186 are the steps the
                                ' zero and sign checks in Cases 184 and 185 are placed around.
                                term = logRate / term
                                termState = 11
                                GoTo NextTerm
                            Case 184
                                If term = ConstantTable2.ConstantKeyValue(5) Then
                                    GoTo NextIndex
                                End If
                                termState = 0
                                GoTo NextTerm
                            Case 185
                                If Not (term > ConstantTable2.ConstantKeyValue(5)) Then
                                    GoTo NextIndex
                                End If
                                termState = 13
                                GoTo NextTerm
                            Case 186
                                term = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(0) / term
                                termState = 15
                                GoTo NextTerm
                            Case 187
                                term = Exp(evaluationPoint * logRate)
                                termState = ConstantTable2.ConstantHashValue(18)
                                GoTo NextTerm
                            Case 188
                                GoTo AddTerm
                        End Select
StartTerm:
                        termState = ConstantTable2.ConstantHashValue(1)
                        GoTo NextTerm
AddTerm:
                        ' Only terms that reach AddTerm enter average, each weighted by its own
                        ' coefficient.
                        average = average + term * coefficients(index)
                    End If
NextIndex:
                    ' index advances by ConstantHashValue(1) whether the term was used, rejected
                    ' by the rate test, or dropped by the term checks.
                    index = index + ConstantTable2.ConstantHashValue(1)
                Loop
                ' Normalisation happens only when the coefficient total is above
                ' ConstantKeyValue(5); otherwise both sums stay unnormalised. Example:
                ' coefficients 2 and 3 with accepted terms 0.5 and 1.0 give average (1 + 3) / 5 =
                ' 0.8.
                If coefficientSum > ConstantTable2.ConstantKeyValue(5) Then
                    average = average / coefficientSum
                    weightedLogSum /= coefficientSum
                End If
                ' The first denominator is ConstantKeyValue(0) minus evaluationPoint times
                ' average. It is checked before the next line divides by it, and ZeroDenominator
                ' handles the failing case.
                denominator = ConstantTable2.ConstantKeyValue(0) - evaluationPoint * average
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ZeroDenominator
                End If
                ' denominator is reused for the ratio (e²·average + e·average −
                ' ConstantKeyValue(0)) / (ConstantKeyValue(0) − e·average), where e is
                ' evaluationPoint. The finish dispatch reads only this ratio.
                denominator = (evaluationPoint * evaluationPoint * average + evaluationPoint * average - ConstantTable2.ConstantKeyValue(0)) / denominator
                GoTo StartFinish
        End Select
StartSetup:
        ' The entry code for setup comes from ComputeSelectorCode(116), so the first setup case
        ' depends on that call's return value.
        setupState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo NextSetup
NextFinish:
        ' Finish dispatch: the code XORed with ConstantHashValue(53) picks the case. If the ratio
        ' equals ConstantKeyValue(5) or ConstantKeyValue(49), control goes to a fallback that
        ' stores ConstantKeyValue(5) and exits without reaching the formula in Case 183.
        finishState = finishState Xor ConstantTable2.ConstantHashValue(53)
        Select Case finishState
            Case 181
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo FallbackResultB
                End If
                finishState = 24
                GoTo NextFinish
            Case 182
                If denominator = ConstantTable2.ConstantKeyValue(49) Then
                    GoTo FallbackResultA
                End If
                finishState = ConstantTable2.ConstantHashValue(88)
                GoTo NextFinish
            Case 183
                ' result = K0/(d + K0) + K0/(evaluationPoint + d + K0) + weightedLogSum, where d
                ' is the ratio from the setup loop and K0 is ConstantKeyValue(0).
                result = ConstantTable2.ConstantKeyValue(0) / (denominator + ConstantTable2.ConstantKeyValue(0)) + ConstantTable2.ConstantKeyValue(0) / (evaluationPoint + denominator + ConstantTable2.ConstantKeyValue(0)) + weightedLogSum
                GoTo AfterResult
            Case 184
                Exit Sub
        End Select
StartFinish:
        finishState = ConstantTable2.ConstantHashValue(458)
        GoTo NextFinish
ContinueSetup:
        setupState = -25
        GoTo NextSetup
AfterResult:
        ' After the result is stored, control re-enters the finish dispatch with code 22 rather
        ' than returning directly. Case 184 is where the dispatch exits.
        finishState = 22
        GoTo NextFinish
FallbackResultA:
        result = ConstantTable2.ConstantKeyValue(5)
        Exit Sub
FallbackResultB:
        result = ConstantTable2.ConstantKeyValue(5)
        Exit Sub
' Reached only when the first denominator equalled ConstantKeyValue(5). average keeps its
' normalised value, but result is overwritten.
ZeroDenominator:
        result = ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' If the magnitude of factor is above ConstantKeyValue(0), the function returns
    ''' ConstantKeyValue(5) without summing. Otherwise it starts sum at ConstantKeyValue(0)/start
    ''' and divisor at start, then on each pass raises divisor by ConstantKeyValue(0), multiplies
    ''' power by factor and adds power/divisor. So sum is K0/start plus the terms K0·factor^k/(start
    ''' + k·K0). At most maxTerms passes run, and summing stops early on convergence.
    ''' </summary>
    Public Function SolveIterativeLimit(ByRef factor As Double, ByRef start As Double, ByRef tolerance As Double, ByRef maxTerms As Integer) As Double
        Dim increment As Double
        Dim sum As Double
        Dim power As Double
        Dim divisor As Double
        Dim termIndex As Integer
        Dim lastTerm As Integer
        Dim previousSum As Double
        Dim stepState As Integer
        Dim setupState As Integer
        Dim dispatchState As Integer
        Dim converged As Integer
        ' The magnitude test keeps factor inside the range where the geometric numerator power
        ' does not grow from pass to pass.
        If Abs(factor) > ConstantTable2.ConstantKeyValue(0) Then
            sum = ConstantTable2.ConstantKeyValue(5)
        Else
            ' previousSum starts at ConstantKeyValue(5), so the unchanged-sum test on the first
            ' pass compares against that starting value.
            previousSum = ConstantTable2.ConstantKeyValue(5)
            GoTo BeginSetup
NextSetup:
            ' Two-level dispatch: setupState is XORed with ConstantHashValue(62) and dispatchState
            ' with ConstantHashValue(678). Case -181 of the outer switch then jumps to the setup
            ' label named by setupState. Each label sets one of termIndex, divisor, lastTerm, sum
            ' or power, picks its next code and returns through NextSetup, until SumTerms is
            ' chosen.
            setupState = setupState Xor ConstantTable2.ConstantHashValue(62)
            GoTo ResetDispatch
NextDispatch:
            dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(678)
            Select Case dispatchState
                Case -182
                    GoTo BeginSetup
                Case -181
                    Select Case setupState
                        Case 180
                            GoTo SetFirstTerm
                        Case 181
                            GoTo SetDivisor
                        Case 182
                            GoTo SetLastTerm
                        Case 183
                            GoTo SetSum
                        Case 184
                            GoTo SetPower
                        Case 185
                            GoTo SumTerms
                    End Select
                    dispatchState = -1
                    GoTo NextDispatch
                Case -180
                    GoTo NextSetup
            End Select
ResetDispatch:
            ' Every pass through NextSetup resets dispatchState from SelectConstant(70), so the
            ' dispatch walk restarts from the same entry for each setup step.
            dispatchState = SampleSizeCalculator2.SelectConstant(70)
            GoTo NextDispatch
BeginSetup:
            setupState = ConstantTable2.ConstantHashValue(4)
            dispatchState = -7
            GoTo NextDispatch
SetFirstTerm:
            termIndex = ConstantTable2.ConstantHashValue(1)
            setupState = 11
            GoTo NextSetup
SetDivisor:
            divisor = start
            setupState = 5
            GoTo NextSetup
SetLastTerm:
            ' lastTerm is an inclusive bound. A maxTerms below ConstantHashValue(1) skips the
            ' loop, so sum stays ConstantKeyValue(0)/start.
            lastTerm = maxTerms
            setupState = 6
            GoTo NextSetup
SetSum:
            sum = ConstantTable2.ConstantKeyValue(0) / start
            setupState = ConstantTable2.ConstantHashValue(7)
            GoTo NextSetup
SetPower:
            power = ConstantTable2.ConstantKeyValue(0)
            setupState = 7
            GoTo NextSetup
SumTerms:
            ' Step dispatch inside the loop: stepState is XORed with ConstantHashValue(271), and
            ' it always restarts from ConstantHashValue(7) at ResetStep. Cases 171, 173 and 172
            ' update power, increment and sum. Case 170 tests convergence, and Case 174 records
            ' success.
            Do While termIndex <= lastTerm
                ' divisor grows by ConstantKeyValue(0) on every pass, giving the start +
                ' k·ConstantKeyValue(0) denominators of the series.
                divisor += ConstantTable2.ConstantKeyValue(0)
                GoTo ResetStep
NextStep:
                stepState = stepState Xor ConstantTable2.ConstantHashValue(271)
                Select Case stepState
                    Case 170
                        ' The loop stops when the sum did not change from the last pass, which
                        ' happens once the increment is lost to rounding, or when the increment's
                        ' magnitude falls below tolerance. Either condition alone ends it.
                        If Not (sum = previousSum Or Abs(increment) < tolerance) Then
                            GoTo NotConverged
                        End If
                        stepState = ConstantTable2.ConstantHashValue(1)
                        GoTo NextStep
                    Case 171
                        power *= factor
                        stepState = 2
                        GoTo NextStep
                    Case 172
                        sum += increment
                        stepState = 5
                        GoTo NextStep
                    Case 173
                        increment = power / divisor
                        stepState = 3
                        GoTo NextStep
                    Case 174
                        converged = 1
                        GoTo CheckConverged
                End Select
ResetStep:
                stepState = ConstantTable2.ConstantHashValue(7)
                GoTo NextStep
NotConverged:
                converged = 0
CheckConverged:
                ' With converged set, Exit Do leaves before previousSum and termIndex update, so
                ' sum holds the value from the passing step.
                If converged <> 0 Then
                    Exit Do
                End If
                ' previousSum is refreshed only on passes that did not converge, which is what
                ' lets the next pass detect an unchanged sum.
                previousSum = sum
                termIndex = termIndex + ConstantTable2.ConstantHashValue(1)
            Loop
        End If
        Return sum
    End Function

    ''' <summary>
    ''' Mode 0 routes to ComputeBoundedProbability, and any other mode to
    ''' CensoredExponentialMeanCdf, with the same four arguments. Both callees return
    ''' ConstantKeyValue(5) themselves when probability equals ConstantKeyValue(9).
    ''' </summary>
    Public Function SelectEvaluator(ByRef mode As Integer, ByRef probability As Double, ByRef count As Double, ByRef scale As Double, ByRef rate As Double) As Double
        Dim value As Double
        If probability = ConstantTable2.ConstantKeyValue(9) Then
            value = ConstantTable2.ConstantKeyValue(0)
        End If
        If mode = 0 Then
            value = ComputeBoundedProbability(probability, count, scale, rate)
        Else
            value = CensoredExponentialMeanCdf(probability, count, scale, rate)
        End If
        Return value
    End Function

    ''' <summary>
    ''' Returns ConstantKeyValue(5) for probability equal to ConstantKeyValue(9), and
    ''' ComputeBoundedProbability's value directly when count is at least ConstantKeyValue(185).
    ''' Otherwise it sums, for outerIndex from ConstantKeyValue(0) to count, binomial(count,
    ''' outerIndex) times an alternating inner sum. The total is divided by ConstantKeyValue(0) −
    ''' Exp(−count·rate/scale), clamped, and complemented. Loop bounds are Doubles, so count need
    ''' not be whole.
    ''' </summary>
    Public Function CensoredExponentialMeanCdf(ByRef probability As Double, ByRef count As Double, ByRef scale As Double, ByRef rate As Double) As Double
        Dim innerIndex As Double
        Dim term As Double
        Dim outerIndex As Double
        Dim argument As Double
        Dim alternatingSum As Double
        Dim sign As Integer
        Dim outerLimit As Double
        Dim innerLimit As Double
        Dim result As Double
        Dim doubledIndex As Double
        Dim offset As Double
        Dim total As Double
        Dim termState As Integer
        Dim innerSetupState As Integer
        Dim outerState As Integer
        Dim inRange As Integer
        If probability = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf count >= ConstantTable2.ConstantKeyValue(185) Then
            result = ComputeBoundedProbability(probability, count, scale, rate)
        Else
            ' total is the outer accumulator and is never reset inside the loops.
            total = ConstantTable2.ConstantKeyValue(5)
            GoTo ResetOuter
NextOuter:
            ' Outer dispatch: outerState is XORed with ConstantHashValue(61). Cases -183 and -182
            ' set outerLimit and outerIndex, and Case -181 runs both loops and jumps to Finish.
            outerState = outerState Xor ConstantTable2.ConstantHashValue(61)
            Select Case outerState
                Case -183
                    outerLimit = count
                    outerState = -5
                    GoTo NextOuter
                Case -182
                    outerIndex = ConstantTable2.ConstantKeyValue(0)
                    outerState = -6
                    GoTo NextOuter
                Case -181
                    Do While outerIndex <= outerLimit
                        ' doubledIndex, twice outerIndex, serves as both a factor in the
                        ' chi-square argument and the second argument passed to ChiSquareCdf.
                        doubledIndex = outerIndex + outerIndex
                        GoTo ResetInnerSetup
NextInnerSetup:
                        ' Inner setup runs again on each outer pass. It XORs with
                        ' ConstantHashValue(218) and resets innerLimit, alternatingSum, sign and
                        ' innerIndex, because all four belong to a single outer index.
                        innerSetupState = innerSetupState Xor ConstantTable2.ConstantHashValue(218)
                        Select Case innerSetupState
                            Case -179
                                innerLimit = outerIndex
                                innerSetupState = -6
                                GoTo NextInnerSetup
                            Case -178
                                alternatingSum = ConstantTable2.ConstantKeyValue(5)
                                innerSetupState = -27
                                GoTo NextInnerSetup
                            Case -177
                                ' sign restarts at -1 on each outer pass, so every inner sum
                                ' begins with the same sign pattern.
                                sign = -1
                                innerSetupState = -25
                                GoTo NextInnerSetup
                            Case -176
                                innerIndex = ConstantTable2.ConstantKeyValue(5)
                                innerSetupState = Support.ValueSource.SeedKey(88)
                                GoTo NextInnerSetup
                            Case -175
                                GoTo SumInner
                        End Select
ResetInnerSetup:
                        innerSetupState = SampleSizeCalculator2.SelectConstant(73)
                        GoTo NextInnerSetup
SumInner:
                        ' The inner index runs from ConstantKeyValue(5) to outerIndex inclusive,
                        ' giving binomial(outerIndex, innerIndex) a full row of terms.
                        Do While innerIndex <= innerLimit
                            ' offset = count − outerIndex + innerIndex enters both the exponential
                            ' decay and the chi-square argument.
                            offset = count - outerIndex + innerIndex
                            GoTo ResetTerm
NextTerm:
                            ' Term dispatch: termState is XORed with ConstantHashValue(191). The
                            ' cases build argument and the exponential term, flip the sign, and
                            ' choose between ScaleTerm and AdvanceInner.
                            termState = termState Xor ConstantTable2.ConstantHashValue(191)
                            Select Case termState
                                Case 177
                                    ' argument = doubledIndex/scale · (probability −
                                    ' rate/outerIndex · offset). If this is not above
                                    ' ConstantKeyValue(5), the chi-square factor is skipped.
                                    argument = doubledIndex / scale * (probability - rate / outerIndex * offset)
                                    termState = 0
                                    GoTo NextTerm
                                Case 178
                                    ' The binomial coefficient and the decay exponent are added in
                                    ' log space and passed to Exp once, so a large coefficient is
                                    ' never formed next to a tiny decay factor.
                                    term = Exp(NumericalMethods.LogBinomialCoefficient(outerIndex, innerIndex) - rate / scale * offset)
                                    termState = 5
                                    GoTo NextTerm
                                Case 179
                                    ' sign = ConstantHashValue(0) − sign, applied repeatedly,
                                    ' switches between -1 and ConstantHashValue(0) + 1 on every
                                    ' inner term.
                                    sign = ConstantTable2.ConstantHashValue(0) - sign
                                    termState = ConstantTable2.ConstantHashValue(8)
                                    GoTo NextTerm
                                Case 180
                                    ' Only an argument above ConstantKeyValue(5) gets the
                                    ' ChiSquareCdf factor; otherwise the term goes to
                                    ' AdvanceInner and enters alternatingSum unscaled.
                                    If Not (argument > ConstantTable2.ConstantKeyValue(5)) Then
                                        GoTo AdvanceInner
                                    End If
                                    termState = 1
                                    GoTo NextTerm
                                Case 181
                                    GoTo ScaleTerm
                            End Select
ResetTerm:
                            termState = ConstantTable2.ConstantHashValue(6)
                            GoTo NextTerm
ScaleTerm:
                            ' The term is multiplied by ConstantKeyValue(0) minus the chi-square
                            ' CDF at argument with doubledIndex as the second argument.
                            term *= ConstantTable2.ConstantKeyValue(0) - ChiSquareCdf(argument, doubledIndex)
AdvanceInner:
                            alternatingSum += term * sign
                            innerIndex += ConstantTable2.ConstantKeyValue(0)
                        Loop
                        ' The outer weight binomial(count, outerIndex) also comes from Exp of
                        ' LogBinomialCoefficient, then scales the finished inner sum.
                        total += Exp(NumericalMethods.LogBinomialCoefficient(count, outerIndex)) * alternatingSum
                        outerIndex += ConstantTable2.ConstantKeyValue(0)
                    Loop
                    ' The accumulated sum is divided by ConstantKeyValue(0) −
                    ' Exp(−count·rate/scale) before the range check.
                    total /= ConstantTable2.ConstantKeyValue(0) - Exp(-count * rate / scale)
                    ' A total outside [ConstantKeyValue(5), ConstantKeyValue(0)] means the exact
                    ' sum is not used.
                    If total < ConstantTable2.ConstantKeyValue(5) Or total > ConstantTable2.ConstantKeyValue(0) Then
                        inRange = 0
                    Else
                        inRange = 1
                    End If
                    If inRange = 0 Then
                        ' The fallback stores the complement of ComputeBoundedProbability, so the
                        ' final complement on the later line returns that function's value when it
                        ' lies in range.
                        total = ConstantTable2.ConstantKeyValue(0) - ComputeBoundedProbability(probability, count, scale, rate)
                    End If
                    ' Clamping to [ConstantKeyValue(5), ConstantKeyValue(0)] happens after the
                    ' fallback too, so the returned complement always stays inside that interval.
                    If total < ConstantTable2.ConstantKeyValue(5) Then
                        total = ConstantTable2.ConstantKeyValue(5)
                    End If
                    If total > ConstantTable2.ConstantKeyValue(0) Then
                        total = ConstantTable2.ConstantKeyValue(0)
                    End If
                    total = ConstantTable2.ConstantKeyValue(0) - total
                    result = total
                    GoTo Finish
            End Select
ResetOuter:
            outerState = SampleSizeCalculator2.SelectConstant(84)
            GoTo NextOuter
        End If
Finish:
        Return result
    End Function

    ''' <summary>
    ''' Builds a score z from the relative gap between probability and scale and passes it to
    ''' StandardNormalCdf. A probability equal to ConstantKeyValue(9) returns ConstantKeyValue(5)
    ''' without evaluation.
    ''' </summary>
    Public Function ComputeBoundedProbability(ByRef probability As Double, ByRef count As Double, ByRef scale As Double, ByRef rate As Double) As Double
        Dim decay As Double
        Dim result As Double
        Dim z As Double
        Dim relativeDifference As Double
        Dim complement As Double
        Dim spread As Double
        Dim numerator As Double
        Dim valueState As Integer
        Dim routeState As Integer
        Dim dispatchState As Integer
        If probability = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            ' relativeDifference is the signed gap of probability from scale as a fraction of
            ' scale. Example: probability 12 and scale 10 give 0.2, and probability 8 gives -0.2.
            relativeDifference = (probability - scale) / scale
            GoTo SelectValue
NextValue:
            ' Three-level dispatch: valueState, routeState and dispatchState are XORed with
            ' ConstantHashValue(681), ConstantHashValue(52) and ConstantHashValue(678). Case 184
            ' of the dispatch switch sends routeState 179 to EvaluateValue, where valueState picks
            ' the decay step. Any valueState not listed sets routeState to 31 and goes round
            ' again.
            valueState = valueState Xor ConstantTable2.ConstantHashValue(681)
            GoTo ResetRoute
NextRoute:
            routeState = routeState Xor ConstantTable2.ConstantHashValue(52)
            GoTo ResetDispatch
NextDispatch:
            dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(678)
            Select Case dispatchState
                Case 183
                    GoTo ResetRoute
                Case 184
                    Select Case routeState
                        Case 178
                            GoTo SelectValue
                        Case 179
                            GoTo EvaluateValue
                        Case 180
                            GoTo ReturnToValue
                    End Select
                    dispatchState = 2
                    GoTo NextDispatch
                Case 185
                    GoTo NextRoute
            End Select
ResetDispatch:
            dispatchState = ConstantTable2.ConstantHashValue(48)
            GoTo NextDispatch
ResetRoute:
            routeState = ConstantTable2.ConstantHashValue(107)
            dispatchState = 12
            GoTo NextDispatch
SelectValue:
            ' The starting valueState comes from ComputeSelectorCode(118), so the first decay step
            ' depends on that call.
            valueState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            routeState = 25
            GoTo NextRoute
EvaluateValue:
            ' Case -175 sets decay to the magnitude of Exp(−rate/scale). Case -176 moves on to
            ' ComputeValue only when decay differs from ConstantKeyValue(5). Otherwise dispatch
            ' continues, and Case -174 jumps to DefaultDecay.
            Select Case valueState
                Case -176
                    If decay <> ConstantTable2.ConstantKeyValue(5) Then
                        GoTo ComputeValue
                    End If
                    valueState = -28
                    GoTo NextValue
                Case -175
                    decay = Abs(Exp(-rate / scale))
                    valueState = -26
                    GoTo NextValue
                Case -174
                    GoTo DefaultDecay
                Case Else
                    routeState = 31
                    GoTo NextRoute
            End Select
ReturnToValue:
            GoTo NextValue
DefaultDecay:
            ' DefaultDecay replaces the decay value before Log(decay) is taken in the spread
            ' formula. It is reached only through Case -174.
            decay = ConstantTable2.ConstantKeyValue(15)
ComputeValue:
            ' complement is the magnitude of ConstantKeyValue(0) − decay. It scales the numerator
            ' and divides the log term in the spread.
            complement = Abs(ConstantTable2.ConstantKeyValue(0) - decay)
            ' numerator = relativeDifference · Sqrt(count · complement), so it keeps the sign of
            ' relativeDifference. Example: relativeDifference 0.2, count 25 and complement 0.36
            ' give 0.2 · 3 = 0.6.
            numerator = relativeDifference * Sqrt(count * complement)
            spread = ConstantTable2.ConstantKeyValue(8) * relativeDifference * decay * Log(decay) / complement
            ' The spread squares relativeDifference, so its sign never reaches the spread. The
            ' outer Abs keeps Sqrt from seeing a negative argument.
            spread = Sqrt(Abs(ConstantTable2.ConstantKeyValue(0) - spread + decay * relativeDifference * relativeDifference))
            z = numerator / spread
            ' z carries the sign of numerator, so probability above scale gives a z above zero
            ' before StandardNormalCdf.
            result = StandardNormalCdf(z)
        End If
        Return result
    End Function

    ''' <summary>
    ''' The closed-form path solves a quadratic in the relative deviation and keeps the root on the
    ''' same side as the score from StandardNormalQuantile. The search path brackets the answer with two
    ''' closed-form evaluations and calls FindZero. Every recursive call passes mode
    ''' ConstantHashValue(0), which always takes the closed-form path, so recursion is one level
    ''' deep.
    ''' </summary>
    Public Function EvaluateRecursiveBound(ByRef mode As Integer, ByRef probability As Double, ByRef sumOfCoefficients As Double, ByRef leftParameter As Double, ByRef rightParameter As Double, ByRef panel As PASS_2025.PanelFrm) As Double
        Dim tolerance As Double
        Dim secondEstimate As Double
        Dim zSquared As Double
        Dim lowValue As Double
        Dim linearCoefficient As Double
        Dim zValue As Double
        Dim complement As Double
        Dim quadraticCoefficient As Double
        Dim constantCoefficient As Double
        Dim discriminant As Double
        Dim result As Double
        Dim upperBound As Double
        Dim lowerBound As Double
        Dim maxIterations As Integer
        Dim firstEstimate As Double
        Dim decay As Double
        Dim highValue As Double
        ' parameters has ConstantHashValue(15) slots. The search path fills those at
        ' ConstantHashValue(1), (2), (7) and (12) with sumOfCoefficients, leftParameter,
        ' probability and rightParameter, then passes the array to FindZero.
        Dim parameters(ConstantTable2.ConstantHashValue(15) - 1) As Double
        Dim useSearch As Integer
        Dim useSecond As Integer
        Dim quadraticState As Integer
        Dim selectState As Integer
        Dim setupState As Integer
        ' The closed form is used when mode equals ConstantHashValue(0) or sumOfCoefficients is
        ' above ConstantKeyValue(6). Otherwise the search path runs.
        If mode = ConstantTable2.ConstantHashValue(0) Or sumOfCoefficients > ConstantTable2.ConstantKeyValue(6) Then
            useSearch = 0
        Else
            useSearch = 1
        End If
        If useSearch = 0 Then
            decay = Abs(Exp(-rightParameter / leftParameter))
            GoTo ResetQuadratic
NextQuadratic:
            ' Quadratic dispatch: quadraticState is XORed with ConstantHashValue(53). The cases
            ' compute z from StandardNormalQuantile, z², complement, the coefficients a = decay·z²
            ' − n·complement, b = ConstantKeyValue(48)·z²·decay·Log(decay)/complement and c = z²,
            ' and the discriminant b² − ConstantKeyValue(50)·a·c. Here n is sumOfCoefficients.
            quadraticState = quadraticState Xor ConstantTable2.ConstantHashValue(53)
            Select Case quadraticState
                Case 170
                    ' A negative discriminant goes to ClearDiscriminant, which zeroes it so both
                    ' roots collapse to −b/(2a) rather than Sqrt being asked for a negative.
                    If Not (discriminant >= ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo ClearDiscriminant
                    End If
                    quadraticState = ConstantTable2.ConstantHashValue(107)
                    GoTo NextQuadratic
                Case 171
                    complement = Abs(ConstantTable2.ConstantKeyValue(0) - decay)
                    quadraticState = 2
                    GoTo NextQuadratic
                Case 172
                    zValue = StandardNormalQuantile(probability)
                    quadraticState = 31
                    GoTo NextQuadratic
                Case 173
                    quadraticCoefficient = decay * zSquared - sumOfCoefficients * complement
                    quadraticState = 28
                    GoTo NextQuadratic
                Case 174
                    constantCoefficient = zSquared
                    quadraticState = 1
                    GoTo NextQuadratic
                Case 175
                    discriminant = linearCoefficient * linearCoefficient - ConstantTable2.ConstantKeyValue(50) * quadraticCoefficient * constantCoefficient
                    quadraticState = 4
                    GoTo NextQuadratic
                Case 176
                    discriminant = Sqrt(discriminant)
                    quadraticState = 29
                    GoTo NextQuadratic
                Case 177
                    zSquared = zValue * zValue
                    quadraticState = 3
                    GoTo NextQuadratic
                Case 178
                    linearCoefficient = ConstantTable2.ConstantKeyValue(48) * zSquared * decay * Log(decay) / complement
                    quadraticState = 0
                    GoTo NextQuadratic
                Case 179
                    GoTo SolveQuadratic
            End Select
ResetQuadratic:
            quadraticState = ConstantTable2.ConstantHashValue(15)
            GoTo NextQuadratic
ClearDiscriminant:
            discriminant = ConstantTable2.ConstantKeyValue(5)
SolveQuadratic:
            ' The two roots (−b ± √D)/(2a) are relative deviations. If a equals
            ' ConstantKeyValue(5), both are set to ConstantKeyValue(5) to avoid dividing by zero.
            If quadraticCoefficient <> ConstantTable2.ConstantKeyValue(5) Then
                lowValue = (-linearCoefficient + discriminant) / (quadraticCoefficient + quadraticCoefficient)
                highValue = (-linearCoefficient - discriminant) / (quadraticCoefficient + quadraticCoefficient)
            Else
                lowValue = ConstantTable2.ConstantKeyValue(5)
                highValue = ConstantTable2.ConstantKeyValue(5)
            End If
            ' Each root becomes a candidate estimate by scaling leftParameter by
            ' ConstantKeyValue(0) plus the root.
            firstEstimate = leftParameter * (ConstantTable2.ConstantKeyValue(0) + lowValue)
            GoTo ResetSelect
NextSelect:
            selectState = selectState Xor ConstantTable2.ConstantHashValue(636)
            Select Case selectState
                Case 173
                    ' lowValue and highValue are recomputed from the estimates as (estimate −
                    ' leftParameter)/leftParameter, so the sign test uses the deviation each
                    ' estimate actually carries.
                    lowValue = (firstEstimate - leftParameter) / leftParameter
                    selectState = 31
                    GoTo NextSelect
                Case 174
                    secondEstimate = leftParameter * (ConstantTable2.ConstantKeyValue(0) + highValue)
                    selectState = ConstantTable2.ConstantHashValue(102)
                    GoTo NextSelect
                Case 175
                    highValue = (secondEstimate - leftParameter) / leftParameter
                    selectState = 0
                    GoTo NextSelect
                Case 176
                    ' The first estimate is kept only when its deviation and zValue are both above
                    ' or both below ConstantKeyValue(5). Example: zValue 1.64 with a first
                    ' deviation of −0.05 fails the test, so secondEstimate is returned.
                    If Not (lowValue > ConstantTable2.ConstantKeyValue(5) And zValue > ConstantTable2.ConstantKeyValue(5) Or lowValue < ConstantTable2.ConstantKeyValue(5) And zValue < ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo PickSecond
                    End If
                    selectState = 1
                    GoTo NextSelect
                Case 177
                    useSecond = 0
                    GoTo PickEstimate
            End Select
ResetSelect:
            selectState = ConstantTable2.ConstantHashValue(107)
            GoTo NextSelect
PickSecond:
            useSecond = 1
PickEstimate:
            If useSecond = 0 Then
                result = firstEstimate
            Else
                result = secondEstimate
            End If
        Else
            parameters(ConstantTable2.ConstantHashValue(1)) = sumOfCoefficients
            GoTo ResetSetup
NextSetup:
            setupState = setupState Xor ConstantTable2.ConstantHashValue(61)
            Select Case setupState
                Case 175
                    parameters(ConstantTable2.ConstantHashValue(2)) = leftParameter
                    setupState = 2
                    GoTo NextSetup
                Case 176
                    If Not (lowValue <= ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo SetHighValue
                    End If
                    setupState = ConstantTable2.ConstantHashValue(7)
                    GoTo NextSetup
                Case 177
                    parameters(ConstantTable2.ConstantHashValue(7)) = probability
                    setupState = 3
                    GoTo NextSetup
                Case 178
                    ' tolerance is ConstantKeyValue(29) and is passed unchanged to FindZero.
                    tolerance = ConstantTable2.ConstantKeyValue(29)
                    setupState = 5
                    GoTo NextSetup
                Case 179
                    parameters(ConstantTable2.ConstantHashValue(12)) = rightParameter
                    setupState = 0
                    GoTo NextSetup
                Case 180
                    ' The low bracket probability is probability minus ConstantKeyValue(47). Case
                    ' 176 sends a value not at or below ConstantKeyValue(5) straight to
                    ' SetHighValue; otherwise DefaultLowValue replaces it with
                    ' ConstantKeyValue(25).
                    lowValue = probability - ConstantTable2.ConstantKeyValue(47)
                    setupState = 1
                    GoTo NextSetup
                Case 181
                    GoTo DefaultLowValue
            End Select
ResetSetup:
            setupState = ConstantTable2.ConstantHashValue(107)
            GoTo NextSetup
DefaultLowValue:
            lowValue = ConstantTable2.ConstantKeyValue(25)
SetHighValue:
            highValue = probability + ConstantTable2.ConstantKeyValue(47)
            ' A high bracket probability at or above ConstantKeyValue(0) is replaced by
            ' ConstantKeyValue(86) before it is evaluated.
            If highValue >= ConstantTable2.ConstantKeyValue(0) Then
                highValue = ConstantTable2.ConstantKeyValue(86)
            End If
            maxIterations = ConstantTable2.ConstantHashValue(451)
            ' Both bracket ends come from the closed form with mode ConstantHashValue(0), run at
            ' the low and high probabilities, so the interval endpoints are already estimates.
            lowerBound = EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(0), lowValue, sumOfCoefficients, leftParameter, rightParameter, panel)
            upperBound = EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(0), highValue, sumOfCoefficients, leftParameter, rightParameter, panel)
            ' If the high end comes out below the low one, it is rebuilt as lowerBound times
            ' ConstantKeyValue(154) rather than swapping the two.
            If upperBound < lowerBound Then
                upperBound = lowerBound * ConstantTable2.ConstantKeyValue(154)
            End If
            ' FindZero searches between the two closed-form estimates using selector
            ' ConstantHashValue(3), the parameters array, tolerance, maxIterations and the panel.
            firstEstimate = NumericalMethods.FindZero(ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(0), lowerBound, upperBound, tolerance, parameters, maxIterations, panel)
            ' A FindZero return equal to ConstantKeyValue(9) is replaced by the closed form at the
            ' original probability, and a negative result is raised to ConstantKeyValue(5).
            If firstEstimate = ConstantTable2.ConstantKeyValue(9) Then
                firstEstimate = EvaluateRecursiveBound(ConstantTable2.ConstantHashValue(0), probability, sumOfCoefficients, leftParameter, rightParameter, panel)
            End If
            If firstEstimate < ConstantTable2.ConstantKeyValue(5) Then
                firstEstimate = ConstantTable2.ConstantKeyValue(5)
            End If
            result = firstEstimate
        End If
        Return result
    End Function

    ''' <summary>
    ''' Evaluates a rational approximation in scaled = value/ConstantKeyValue(22). At or below
    ''' ConstantKeyValue(22), it is a ratio of even polynomials in scaled up to power 12, multiplied
    ''' by value. Above it, it is a ratio of series in inverse powers of scaled, from 1/scaled to
    ''' 1/scaled⁸, each led by ConstantKeyValue(1243).
    ''' </summary>
    Public Function ComputePolynomialSeries(ByRef value As Double) As Double
        Dim denominator As Double
        Dim result As Double
        Dim power10 As Double
        Dim power7 As Double
        Dim power5 As Double
        Dim power3 As Double
        Dim power2 As Double
        Dim power4 As Double
        Dim power6 As Double
        Dim power8 As Double
        Dim power12 As Double
        Dim largeState As Integer
        Dim smallState As Integer
        Dim rangeState As Integer
        ' scaled is computed once and read by both branches. The branch test compares value
        ' itself, not its magnitude.
        Dim scaled As Double = value / ConstantTable2.ConstantKeyValue(22)
        GoTo ResetRange
NextRange:
        ' Range dispatch: rangeState is XORed with ConstantHashValue(53). Case 182 sends value
        ' above ConstantKeyValue(22) to SquareLarge, and Case 183 enters the small-argument
        ' dispatch.
        rangeState = rangeState Xor ConstantTable2.ConstantHashValue(53)
        Select Case rangeState
            Case 181
                power2 = scaled * scaled
                GoTo SetSmallRange
            Case 182
                If Not (value <= ConstantTable2.ConstantKeyValue(22)) Then
                    GoTo SquareLarge
                End If
                rangeState = 27
                GoTo NextRange
            Case 183
                GoTo ResetSmall
NextSmall:
                smallState = smallState Xor ConstantTable2.ConstantHashValue(636)
                Select Case smallState
                    Case -178
                        ' Small-branch dispatch: smallState is XORed with ConstantHashValue(636).
                        ' Powers 4 through 12 are each one more multiplication by power2, so only
                        ' even powers of scaled appear.
                        power8 = power6 * power2
                        smallState = SampleSizeCalculator2.SelectConstant(81)
                        GoTo NextSmall
                    Case -177
                        power4 = power2 * power2
                        smallState = -31
                        GoTo NextSmall
                    Case -176
                        power10 = power8 * power2
                        smallState = -28
                        GoTo NextSmall
                    Case -175
                        power6 = power4 * power2
                        smallState = -2
                        GoTo NextSmall
                    Case -174
                        denominator = denominator + ConstantTable2.ConstantKeyValue(1255) * power8 + ConstantTable2.ConstantKeyValue(1256) * power10 + ConstantTable2.ConstantKeyValue(1257) * power12
                        smallState = -27
                        GoTo NextSmall
                    Case -173
                        ' The small denominator is built in two parts: ConstantKeyValue(0) plus
                        ' the power 2, 4 and 6 terms here, with Case -174 adding the power 8, 10
                        ' and 12 terms onto it.
                        denominator = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(1252) * power2 + ConstantTable2.ConstantKeyValue(1253) * power4 + ConstantTable2.ConstantKeyValue(1254) * power6
                        smallState = -30
                        GoTo NextSmall
                    Case -172
                        power12 = power10 * power2
                        smallState = -29
                        GoTo NextSmall
                    Case -171
                        ' The even numerator over the even denominator, multiplied by value, gives
                        ' the small-branch result. Case -170 then leaves through Finish.
                        result = (ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(1258) * power2 + ConstantTable2.ConstantKeyValue(1259) * power4 + ConstantTable2.ConstantKeyValue(1260) * power6 + ConstantTable2.ConstantKeyValue(1261) * power8 + ConstantTable2.ConstantKeyValue(1262) * power10 + ConstantTable2.ConstantKeyValue(1263) * power12) / denominator * value
                        smallState = -26
                        GoTo NextSmall
                    Case -170
                        GoTo Finish
                End Select
ResetSmall:
                smallState = Support.ValueSource.SeedKey(80)
                GoTo NextSmall
        End Select
ResetRange:
        rangeState = ConstantTable2.ConstantHashValue(87)
        GoTo NextRange
SquareLarge:
        power2 = scaled * scaled
        GoTo ResetLarge
NextLarge:
        ' Large-branch dispatch: largeState is XORed with ConstantHashValue(633). Odd powers 3, 5
        ' and 7 are also built here because the inverse series alternates through every power up
        ' to 8.
        largeState = largeState Xor ConstantTable2.ConstantHashValue(633)
        Select Case largeState
            Case -182
                denominator = denominator + ConstantTable2.ConstantKeyValue(1267) / power4 - ConstantTable2.ConstantKeyValue(1268) / power5
                largeState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                GoTo NextLarge
            Case -181
                power8 = power6 * power2
                largeState = -29
                GoTo NextLarge
            Case -180
                denominator += ConstantTable2.ConstantKeyValue(1271) / power8
                largeState = -30
                GoTo NextLarge
            Case -179
                power6 = power4 * power2
                largeState = -26
                GoTo NextLarge
            Case -178
                power4 = power2 * power2
                largeState = -25
                GoTo NextLarge
            Case -177
                power3 = power2 * scaled
                largeState = -7
                GoTo NextLarge
            Case -176
                power5 = power2 * power3
                largeState = -6
                GoTo NextLarge
            Case -175
                power7 = power4 * power3
                largeState = -4
                GoTo NextLarge
            Case -174
                denominator = denominator + ConstantTable2.ConstantKeyValue(1269) / power6 - ConstantTable2.ConstantKeyValue(1270) / power7
                largeState = -5
                GoTo NextLarge
            Case -173
                denominator = denominator + ConstantTable2.ConstantKeyValue(1265) / power2 - ConstantTable2.ConstantKeyValue(1266) / power3
                largeState = -3
                GoTo NextLarge
            Case -172
                ' The large denominator starts at ConstantKeyValue(1243) plus
                ' ConstantKeyValue(1264)/scaled. Cases -173, -182, -174 and -180 add the
                ' inverse-power terms through 1/scaled⁸.
                denominator = ConstantTable2.ConstantKeyValue(1243) + ConstantTable2.ConstantKeyValue(1264) / scaled
                largeState = -28
                GoTo NextLarge
            Case -171
                GoTo ExpandLarge
        End Select
ResetLarge:
        largeState = SampleSizeCalculator2.SelectConstant(84)
        GoTo NextLarge
ExpandLarge:
        ' The large result is not multiplied by value, unlike the small branch. Its numerator
        ' mirrors the denominator's inverse-power layout.
        result = (ConstantTable2.ConstantKeyValue(1243) - ConstantTable2.ConstantKeyValue(1272) / scaled - ConstantTable2.ConstantKeyValue(1273) / power2 + ConstantTable2.ConstantKeyValue(1274) / power3 - ConstantTable2.ConstantKeyValue(1275) / power4 + ConstantTable2.ConstantKeyValue(1276) / power5 - ConstantTable2.ConstantKeyValue(1277) / power6 + ConstantTable2.ConstantKeyValue(1278) / power7 - ConstantTable2.ConstantKeyValue(1279) / power8) / denominator
' Finish sits between the large formula and Return, so both branches share a single exit.
' SetSmallRange after it is reached only by GoTo.
Finish:
        Return result
SetSmallRange:
        rangeState = 25
        GoTo NextRange
    End Function

    ''' <summary>
    ''' Shifts value by offset and, for a non-zero mode, rescales it by
    ''' period/ConstantKeyValue(231). When order is at most ConstantKeyValue(5), the result is
    ''' shifted/period. Otherwise the shifted angle is reduced modulo period, and either a
    ''' normal-CDF approximation (order above ConstantKeyValue(1280)) or a backward sine series
    ''' supplies the correction. Every path ends by clamping to [ConstantKeyValue(5),
    ''' ConstantKeyValue(0)].
    ''' </summary>
    Public Function ComputeRoundedIterate(ByRef mode As Integer, ByRef value As Double, ByRef offset As Double, ByRef order As Double) As Double
        Dim partA As Double
        Dim factor As Double
        Dim partB As Double
        Dim reduced As Double
        Dim result As Double
        Dim stepIndex As Integer
        Dim termIndex As Double
        Dim angle As Double
        Dim current As Double
        Dim largeShift As Double
        Dim sineTerm As Double
        Dim helper As Double
        Dim termOffset As Double
        Dim termSlope As Double
        Dim termBase As Double
        Dim termShift As Double
        Dim largeThreshold As Double
        Dim cosineTerm As Double
        Dim shifted As Double
        Dim start As Double
        Dim argument As Double
        Dim termCount As Integer
        Dim stepCount As Integer
        Dim reduceState As Integer
        Dim largeState As Integer
        Dim stepState As Integer
        Dim period As Double = ConstantTable2.ConstantKeyValue(269)
        If mode = 0 Then
            shifted = value - offset
        Else
            shifted = (value - offset) / ConstantTable2.ConstantKeyValue(231) * period
        End If
        If order <= ConstantTable2.ConstantKeyValue(5) Then
            result = shifted / period
        Else
            start = shifted
            ' termBase, termSlope, termShift and termOffset set how many series terms a given
            ' order gets, through the formula in the series branch.
            termBase = ConstantTable2.ConstantKeyValue(138)
            termSlope = ConstantTable2.ConstantKeyValue(83)
            termShift = ConstantTable2.ConstantKeyValue(59)
            termOffset = ConstantTable2.ConstantKeyValue(0)
            largeThreshold = ConstantTable2.ConstantKeyValue(1280)
            largeShift = ConstantTable2.ConstantKeyValue(696)
            current = order
            ' ConstantKeyValue(228) is added before reduction and taken off again after, so the
            ' remainder is taken about that shifted origin.
            argument = start + ConstantTable2.ConstantKeyValue(228)
            GoTo ResetReduce
NextReduce:
            reduceState = reduceState Xor ConstantTable2.ConstantHashValue(681)
            Select Case reduceState
                Case 176
                    ' ComputeTruncatedRatio's remainder has the sign of its dividend, so a
                    ' negative argument gives a negative reduced value. Case 177 catches this and
                    ' sends it to WrapReduced.
                    reduced = ComputeTruncatedRatio(argument, period)
                    reduceState = 7
                    GoTo NextReduce
                Case 177
                    If Not (reduced < ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo SetAngle
                    End If
                    reduceState = 4
                    GoTo NextReduce
                Case 178
                    GoTo WrapReduced
            End Select
ResetReduce:
            reduceState = ConstantTable2.ConstantHashValue(8)
            GoTo NextReduce
WrapReduced:
            ' Adding period once moves a negative remainder into [0, period). Example: argument
            ' −1.5 with period 4 reduces to −1.5 and wraps to 2.5.
            reduced += period
SetAngle:
            angle = reduced - ConstantTable2.ConstantKeyValue(228)
            ' current still equals order here, so this test alone chooses the normal-CDF branch
            ' over the series.
            If current > largeThreshold Then
                ' Large-order dispatch: largeState is XORed with ConstantHashValue(61). The cases
                ' derive helper, partA = current², partB and a new angle, build an argument from
                ' them, pass it to StandardNormalCdf, and jump to Clamp without reaching the
                ' series code.
                helper = ConstantTable2.ConstantKeyValue(684) * current
                GoTo ResetLarge
NextLarge:
                largeState = largeState Xor ConstantTable2.ConstantHashValue(61)
                Select Case largeState
                    Case -183
                        factor = Sqrt((ConstantTable2.ConstantKeyValue(694) / (ConstantTable2.ConstantKeyValue(1281) / partB + ConstantTable2.ConstantKeyValue(222) - helper) - ConstantTable2.ConstantKeyValue(14) + helper) / ConstantTable2.ConstantKeyValue(14))
                        largeState = -32
                        GoTo NextLarge
                    Case -182
                        partB = partB - partA + ConstantTable2.ConstantKeyValue(51)
                        largeState = -3
                        GoTo NextLarge
                    Case -181
                        argument = current - partA / (angle * angle) * current
                        largeState = -31
                        GoTo NextLarge
                    Case -180
                        angle = (helper - partA - partA - ConstantTable2.ConstantKeyValue(325)) / ConstantTable2.ConstantKeyValue(51)
                        largeState = -4
                        GoTo NextLarge
                    Case -179
                        angle = ((partA + ConstantTable2.ConstantKeyValue(195)) * partA + ConstantTable2.ConstantKeyValue(1282)) / partB - angle
                        largeState = -6
                        GoTo NextLarge
                    Case -178
                        partA = current * current
                        largeState = Support.ValueSource.SeedKey(88)
                        GoTo NextLarge
                    Case -177
                        partB = helper - largeShift
                        largeState = -8
                        GoTo NextLarge
                    Case -176
                        result = StandardNormalCdf(argument)
                        largeState = -29
                        GoTo NextLarge
                    Case -175
                        ' current is rebuilt from the sine of the scaled angle times factor, and
                        ' Case -181 then folds it into the argument given to StandardNormalCdf.
                        current = Sin(angle * ConstantTable2.ConstantKeyValue(11)) * factor
                        largeState = -1
                        GoTo NextLarge
                    Case -174
                        GoTo Clamp
                End Select
ResetLarge:
                largeState = SampleSizeCalculator2.SelectConstant(70)
                GoTo NextLarge
            End If
            ' partB collects the series correction and starts at ConstantKeyValue(5), so it adds
            ' nothing if no series step runs.
            partB = ConstantTable2.ConstantKeyValue(5)
            If current > ConstantTable2.ConstantKeyValue(5) Then
                ' The term count grows with current. CInt rounds to the nearest whole number, with
                ' ties going to the even one, before the value sets both the loop bound and the
                ' starting index.
                termCount = CInt(current * termSlope - termShift / (current + termOffset) + termBase)
                termIndex = termCount
                ' partA and helper hold the sine and cosine of the base angle θ. angle then
                ' becomes termCount·θ, so sineTerm and cosineTerm start at the highest multiple.
                partA = Sin(angle)
                helper = Cos(angle)
                angle = termIndex * angle
                sineTerm = Sin(angle)
                cosineTerm = Cos(angle)
                factor = ConstantTable2.ConstantKeyValue(5)
                ' current is replaced by ConstantKeyValue(8)/current, which the factor recurrence
                ' multiplies by termIndex.
                current = ConstantTable2.ConstantKeyValue(8) / current
                stepCount = termCount
                stepIndex = ConstantTable2.ConstantHashValue(2)
                ' The loop starts at ConstantHashValue(2), so it makes one pass fewer than
                ' termCount. termIndex counts down from termCount by ConstantKeyValue(0) on each
                ' pass.
                Do While stepIndex <= stepCount
                    termIndex -= ConstantTable2.ConstantKeyValue(0)
                    GoTo ResetStep
NextStep:
                    ' Step dispatch: stepState is XORed with ConstantHashValue(678) and restarts
                    ' from ConstantHashValue(67) on each pass. Case 188 ends the pass.
                    stepState = stepState Xor ConstantTable2.ConstantHashValue(678)
                    Select Case stepState
                        Case 188
                            GoTo AdvanceStep
                        Case 183
                            ' Together with Case 185, this applies the angle-subtraction
                            ' identities: sin((k−1)θ) = sin kθ·cos θ − cos kθ·sin θ, and likewise
                            ' for cosine. Each pass steps both values down one multiple without
                            ' calling Sin or Cos.
                            sineTerm = sineTerm * helper - cosineTerm * partA
                            stepState = 12
                            GoTo NextStep
                        Case 184
                            ' factor = ConstantKeyValue(0)/(termIndex·current + factor) is a
                            ' backward recurrence that reuses the factor from the previous, higher
                            ' index.
                            factor = ConstantTable2.ConstantKeyValue(0) / (termIndex * current + factor)
                            stepState = 14
                            GoTo NextStep
                        Case 185
                            ' This reads angle, which Case 186 sets to a copy of sineTerm, so the
                            ' cosine update uses a sine value kept apart from the one Case 183
                            ' overwrites.
                            cosineTerm = cosineTerm * helper + angle * partA
                            stepState = 13
                            GoTo NextStep
                        Case 186
                            angle = sineTerm
                            stepState = 2
                            GoTo NextStep
                        Case 187
                            ' Each pass adds sineTerm/termIndex to partB and scales the running
                            ' total by factor, nesting the contributions of lower indexes inside
                            ' those of higher ones.
                            partB = (sineTerm / termIndex + partB) * factor
                            stepState = ConstantTable2.ConstantHashValue(25)
                            GoTo NextStep
                    End Select
ResetStep:
                    stepState = ConstantTable2.ConstantHashValue(67)
                    GoTo NextStep
AdvanceStep:
                    stepIndex = stepIndex + ConstantTable2.ConstantHashValue(1)
                Loop
            End If
            ' The series result combines the reduced angle, scaled by ConstantKeyValue(11), with
            ' the partB correction and divides by ConstantKeyValue(228). It is then clamped.
            result = (reduced * ConstantTable2.ConstantKeyValue(11) + partB) / ConstantTable2.ConstantKeyValue(228)
        End If
Clamp:
        ' The clamp applies to every path, including the simple shifted/period result and the
        ' StandardNormalCdf result.
        If result < ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        End If
        If result > ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(0)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns dividend minus divisor times the quotient truncated toward zero, so the remainder
    ''' has the sign of dividend. A divisor equal to ConstantKeyValue(5) returns
    ''' ConstantKeyValue(5). Example: 7.5 and 2 give Fix(3.75) = 3 and remainder 1.5, while −7.5
    ''' gives −1.5.
    ''' </summary>
    Public Function ComputeTruncatedRatio(ByRef dividend As Double, ByRef divisor As Double) As Double
        Dim remainder As Double
        Dim wholeQuotient As Integer
        Dim quotient As Double
        Dim valueState As Integer
        Dim routeState As Integer
        Dim dispatchState As Integer
        If divisor = ConstantTable2.ConstantKeyValue(5) Then
            remainder = ConstantTable2.ConstantKeyValue(5)
        Else
            quotient = Fix(dividend / divisor)
            GoTo StartRoute
NextValue:
            ' Three-level dispatch: valueState, routeState and dispatchState are XORed with
            ' ConstantHashValue(52), (49) and (53). Case 175 with routeState 182 runs
            ' EvaluateValue on valueState, and any unlisted valueState sets routeState to 28 and
            ' goes round again.
            valueState = valueState Xor ConstantTable2.ConstantHashValue(52)
            GoTo ResetRoute
NextRoute:
            routeState = routeState Xor ConstantTable2.ConstantHashValue(49)
            GoTo ResetDispatch
NextDispatch:
            dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(53)
            Select Case dispatchState
                Case 175
                    Select Case routeState
                        Case 182
                            GoTo EvaluateValue
                        Case 183
                            GoTo StartRoute
                        Case 184
                            GoTo ReturnToValue
                    End Select
                    dispatchState = 30
                    GoTo NextDispatch
                Case 176
                    GoTo ResetRoute
                Case 177
                    GoTo NextRoute
            End Select
ResetDispatch:
            dispatchState = ConstantTable2.ConstantHashValue(1)
            GoTo NextDispatch
ResetRoute:
            routeState = ConstantTable2.ConstantHashValue(102)
            dispatchState = 31
            GoTo NextDispatch
EvaluateValue:
            Select Case valueState
                Case 180
                    ' quotient is already whole from Fix, so CInt only changes its type. The
                    ' integer product in the next step then holds the same value as the Double
                    ' product.
                    wholeQuotient = CInt(quotient)
                    valueState = ConstantTable2.ConstantHashValue(87)
                    GoTo NextValue
                Case 181
                    remainder = dividend - wholeQuotient * divisor
                    valueState = 26
                    GoTo NextValue
                Case 182
                    ' CInt is applied only when quotient's magnitude is below
                    ' ConstantKeyValue(659). CInt raises OverflowException outside the Integer
                    ' range, and UseQuotient handles larger quotients with the Double value
                    ' directly.
                    If Not (Abs(quotient) < ConstantTable2.ConstantKeyValue(659)) Then
                        GoTo UseQuotient
                    End If
                    valueState = 25
                    GoTo NextValue
                Case 183
                    GoTo Finish
                Case Else
                    routeState = 28
                    GoTo NextRoute
            End Select
StartRoute:
            valueState = ConstantTable2.ConstantHashValue(458)
            routeState = 19
            GoTo NextRoute
ReturnToValue:
            GoTo NextValue
UseQuotient:
            ' For large quotients the remainder is formed in Double arithmetic, matching the
            ' integer path's formula.
            remainder = dividend - quotient * divisor
        End If
Finish:
        Return remainder
    End Function
End Module
