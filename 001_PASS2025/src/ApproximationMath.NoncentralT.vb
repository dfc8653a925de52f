' Computes Student t quantiles, noncentral t cumulative values, quantiles and densities, and a
' binomially weighted point-biserial probability, reading every fixed number from ConstantTable2
' by index. NoncentralTCdf is the dispatcher. It picks StudentTCdf, the Poisson-weighted series in
' NoncentralTCdfSeries or the parity recurrence in NoncentralTCdfWholeDegrees, and for fractional
' degrees it blends two whole-degree calls. The quantile and density functions work on top of
' these cumulative functions, searching or differencing them. PointBiserialTProbability sums
' NoncentralTCdf results over the success counts. The series and both quantile searches stop on
' the shared GlobalState.Tolerance.
Partial Module ApproximationMath

    ''' <summary>
    ''' Returns a signed statistic for a probability and degrees. Probabilities at or beyond the
    ''' table bounds, and degrees below entry 5, return fixed table entries without iterating.
    ''' Degrees above entry 1236 go to StandardNormalQuantile. All other inputs are inverted through
    ''' InverseIncompleteBetaRatio.
    ''' </summary>
    Public Function StudentTQuantile(ByRef probability As Double, ByRef degrees As Double) As Double
        Dim value As Double
        Dim flag As Integer
        Dim argument, halfDegrees As Double
        Dim result As Double
        ' The bounds checks run in a fixed order. The probability bounds are tested before the
        ' degree checks, so an out-of-range probability returns its table entry even when degrees
        ' are invalid.
        If probability >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(1179)
        ElseIf probability <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf degrees > ConstantTable2.ConstantKeyValue(1236) Then
            ' Past this degree threshold no beta inversion is done, and the normal quantile of the
            ' same probability is returned unchanged.
            result = StandardNormalQuantile(probability)
        ElseIf degrees < ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim ratio As Double
            ' The shape for the inverse beta is fixed at entry 11. Only the second shape, half the
            ' degrees, depends on the input.
            Dim shape As Double = ConstantTable2.ConstantKeyValue(11)
            halfDegrees = degrees / ConstantTable2.ConstantKeyValue(8)
            ' The probability is folded onto one side of entry 11. flag records which side it came
            ' from, so the magnitude is computed once and the sign is restored at the end.
            If probability >= ConstantTable2.ConstantKeyValue(11) Then
                argument = ConstantTable2.ConstantKeyValue(8) * probability - ConstantTable2.ConstantKeyValue(0)
                flag = 0
            Else
                flag = -1
                ' The mirrored branch uses entry 0 - probability. The same argument formula then
                ' applies, and the result is negated through flag.
                argument = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - probability) - ConstantTable2.ConstantKeyValue(0)
            End If
            ' The returned ratio is turned back into a t magnitude by degrees*ratio/(entry 0 -
            ' ratio).
            ratio = InverseIncompleteBetaRatio(argument, shape, halfDegrees)
            ' The ratio from InverseIncompleteBetaRatio becomes degrees*ratio/(entry 0 - ratio). This
            ' divides by zero if ratio equals entry 0, so the iteration has to return a ratio
            ' below it.
            value = degrees * ratio / (ConstantTable2.ConstantKeyValue(0) - ratio)
            ' Math.Sqrt gives NaN for a negative input, so the ratio has to lie between entry 5
            ' and entry 0 for a real result.
            value = Math.Sqrt(value)
            If flag <> 0 Then value = -value
            result = value
        End If
        Return result
    End Function

    ''' <summary>
    ''' Same steps as StudentTQuantile, except that degrees above entry 635 switch to
    ''' StandardNormalQuantileCappedTolerance.
    ''' </summary>
    Public Function StudentTQuantileCappedNormalFallback(ByRef probability As Double, ByRef degrees As Double) As Double
        Dim value As Double
        Dim flag As Integer
        Dim argument, halfDegrees As Double
        Dim result As Double
        If probability >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(1179)
        ElseIf probability <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf degrees > ConstantTable2.ConstantKeyValue(635) Then
            result = StandardNormalQuantileCappedTolerance(probability)
        ElseIf degrees < ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim ratio As Double
            Dim shape As Double = ConstantTable2.ConstantKeyValue(11)
            halfDegrees = degrees / ConstantTable2.ConstantKeyValue(8)
            ' The folding and sign restore are the same as in StudentTQuantile: flag -1 marks the
            ' mirrored side and negates the root at the end.
            If probability >= ConstantTable2.ConstantKeyValue(11) Then
                argument = ConstantTable2.ConstantKeyValue(8) * probability - ConstantTable2.ConstantKeyValue(0)
                flag = 0
            Else
                flag = -1
                argument = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - probability) - ConstantTable2.ConstantKeyValue(0)
            End If
            ratio = InverseIncompleteBetaRatio(argument, shape, halfDegrees)
            value = degrees * ratio / (ConstantTable2.ConstantKeyValue(0) - ratio)
            value = Math.Sqrt(value)
            If flag <> 0 Then value = -value
            result = value
        End If
        Return result
    End Function

    ''' <summary>
    ''' Chooses a method by shift. Shift equal to entry 5 uses StudentTCdf. A small absolute
    ''' shift uses the series in NoncentralTCdfSeries. Anything larger uses NoncentralTCdfWholeDegrees.
    ''' </summary>
    Public Function NoncentralTCdf(ByRef t As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim result, fraction As Double
        If shift = ConstantTable2.ConstantKeyValue(5) Then
            result = StudentTCdf(t, degrees)
        ElseIf Math.Abs(shift) < ConstantTable2.ConstantKeyValue(1237) Then
            ' NoncentralTCdfSeries returns its Double boxed in an Object, so CDbl is needed here.
            result = CDbl(NoncentralTCdfSeries(t, degrees, shift))
        Else
            Dim lowerValue, upperValue As Double
            ' Fix truncates toward zero, so whole is the integer part of positive degrees.
            Dim whole As Double = Fix(degrees)
            fraction = degrees - whole
            ' NoncentralTCdfWholeDegrees selects its recurrence by degree parity, so fractional
            ' degrees are never passed to it. They are handled by evaluating at the truncated
            ' degrees and one step above.
            If fraction = ConstantTable2.ConstantKeyValue(5) Then
                result = NoncentralTCdfWholeDegrees(t, degrees, shift)
            Else
                ' For example, degrees 7.25 gives whole 7 and fraction 0.25. The two evaluations
                ' are at 7 and at 7 + entry 0, and the result moves from upperValue toward
                ' lowerValue by (entry 0 - fraction).
                lowerValue = NoncentralTCdfWholeDegrees(t, whole, shift)
                upperValue = NoncentralTCdfWholeDegrees(t, whole + ConstantTable2.ConstantKeyValue(0), shift)
                result = (ConstantTable2.ConstantKeyValue(0) - fraction) * (lowerValue - upperValue) + upperValue
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Computes the noncentral t cumulative value for whole degrees. Negative shifts are reflected,
    ''' large degrees use a normal approximation, and otherwise even and odd terms are built by
    ''' recurrence and finished with StandardNormalCdf and OwensT.
    ''' </summary>
    Public Function NoncentralTCdfWholeDegrees(ByRef t As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim result, oddTerm, total, shiftRatio, weight, ratio, rootWeight, scaledShift As Double
        Dim owenValue, previous As Double
        Dim index, parity As Integer
        Dim constant, inverseRoot, reciprocal, dof, evenTerm, factor, counter, argument As Double
        If shift < ConstantTable2.ConstantKeyValue(5) Then
            ' The reflection negates both t and shift and takes the complement from entry 0, so
            ' the rest of the method sees a shift of at least entry 5.
            result = ConstantTable2.ConstantKeyValue(0) - NoncentralTCdfWholeDegrees(-t, degrees, -shift)
        Else
            constant = ConstantTable2.ConstantKeyValue(269)
            reciprocal = ConstantTable2.ConstantKeyValue(0) / constant
            inverseRoot = ConstantTable2.ConstantKeyValue(0) / Math.Sqrt(constant)
            ' constant is overwritten here with entry 0 / inverseRoot. The later even-parity
            ' scaling uses this value, not entry 269 directly.
            constant = ConstantTable2.ConstantKeyValue(0) / inverseRoot
            dof = degrees
            ' Large degrees skip the recurrence. t is standardized with an approximate mean
            ' (ratio) and a spread built from dof*(entry 0 + shift^2)/(dof - entry 8) - ratio^2,
            ' then passed to StandardNormalCdf.
            If degrees > ConstantTable2.ConstantKeyValue(1137) Then
                ' ratio is an approximate mean: sqrt(entry 11*dof) times a gamma ratio times
                ' shift. The gamma ratio is taken as the exponential of a difference of LogGamma
                ' values, so large gamma values are never formed on their own.
                Dim root As Double = Math.Sqrt(ConstantTable2.ConstantKeyValue(11) * dof)
                argument = ConstantTable2.ConstantKeyValue(11) * (dof - ConstantTable2.ConstantKeyValue(0))
                Dim logNumerator As Double = NumericHelpers.LogGamma(argument)
                argument = ConstantTable2.ConstantKeyValue(11) * dof
                ratio = root * Math.Exp(logNumerator - NumericHelpers.LogGamma(argument)) * shift
                ' The square root needs dof*(entry 0 + shift^2)/(dof - entry 8) to exceed ratio^2.
                ' With dof above entry 1137 this sets the spread of the normal approximation.
                argument = (t - ratio) / Math.Sqrt(dof * (ConstantTable2.ConstantKeyValue(0) + shift * shift) / (dof - ConstantTable2.ConstantKeyValue(8)) - ratio * ratio)
                result = StandardNormalCdf(argument)
            Else
                ' CInt rounds the remainder. The totals below are assigned only when parity comes
                ' out as 0 or 1.
                parity = CInt(degrees Mod ConstantTable2.ConstantKeyValue(8))
                ratio = t / Math.Sqrt(dof)
                ' weight = dof/(dof + t^2) and rootWeight is its square root. Every recurrence
                ' term below is multiplied by weight, and scaledShift is shift rescaled by
                ' rootWeight.
                weight = dof / (dof + t * t)
                rootWeight = Math.Sqrt(weight)
                shiftRatio = shift * ratio
                scaledShift = shift * rootWeight
                total = ConstantTable2.ConstantKeyValue(5)
                ' This degree value returns before the recurrence and uses the
                ' OwensT form directly.
                If degrees = ConstantTable2.ConstantKeyValue(0) Then
                    result = ConstantTable2.ConstantKeyValue(0) - StandardNormalCdf(scaledShift) + ConstantTable2.ConstantKeyValue(8) * (total + OwensT(scaledShift, ratio))
                Else
                    evenTerm = ConstantTable2.ConstantKeyValue(5)
                    ' baseValue and the two terms seed the recurrence. evenTerm uses
                    ' StandardNormalCdf of ratio*scaledShift, and oddTerm adds a second
                    ' exponential term in shift^2 scaled by reciprocal.
                    Dim baseValue As Double = ratio * rootWeight * Math.Exp(ConstantTable2.ConstantKeyValue(268) * scaledShift * scaledShift)
                    argument = ratio * scaledShift
                    evenTerm = baseValue * StandardNormalCdf(argument) * inverseRoot
                    oddTerm = weight * shiftRatio * evenTerm
                    oddTerm += weight * ratio * reciprocal * Math.Exp(ConstantTable2.ConstantKeyValue(268) * shift * shift)
                    If parity = 0 Then total = evenTerm
                    If parity = 1 Then total = oddTerm
                    ' Below entry 50 degrees the loop is skipped, and total holds only the seed
                    ' term for its parity.
                    If degrees >= ConstantTable2.ConstantKeyValue(50) Then
                        factor = ConstantTable2.ConstantKeyValue(0)
                        counter = ConstantTable2.ConstantKeyValue(8)
                        ' Each pass advances counter by entry 8. evenTerm is updated first, and
                        ' the new value feeds the oddTerm update in the same pass, so swapping
                        ' these two lines changes every later term.
                        For index = ConstantTable2.ConstantHashValue(2) To CInt(degrees - ConstantTable2.ConstantKeyValue(8)) Step ConstantTable2.ConstantHashValue(2)
                            previous = counter - ConstantTable2.ConstantKeyValue(0)
                            evenTerm = weight * (shiftRatio * factor * oddTerm + evenTerm) * previous / counter
                            ' factor is replaced by a reciprocal twice per pass, once with
                            ' previous and once with counter. This keeps the running product that
                            ' couples the even and odd updates through shiftRatio.
                            factor = ConstantTable2.ConstantKeyValue(0) / (factor * previous)
                            oddTerm = weight * (shiftRatio * factor * evenTerm + oddTerm) * counter / (counter + ConstantTable2.ConstantKeyValue(0))
                            If parity = 0 Then total += evenTerm
                            If parity = 1 Then total += oddTerm
                            factor = ConstantTable2.ConstantKeyValue(0) / (factor * counter)
                            counter += ConstantTable2.ConstantKeyValue(8)
                        Next
                    End If
                    ' Even parity finishes with StandardNormalCdf(shift) and total scaled by
                    ' constant. Odd parity uses scaledShift and adds the OwensT
                    ' term before scaling by entry 8.
                    If parity = 0 Then
                        ' The even-parity finish uses the unscaled shift in StandardNormalCdf. The
                        ' odd branch uses scaledShift.
                        result = ConstantTable2.ConstantKeyValue(0) - StandardNormalCdf(shift) + total * constant
                    Else
                        owenValue = OwensT(scaledShift, ratio)
                        result = ConstantTable2.ConstantKeyValue(0) - StandardNormalCdf(scaledShift) + ConstantTable2.ConstantKeyValue(8) * (total + owenValue)
                    End If
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns a noncentral t cumulative value from a series, boxed as Object, so callers convert
    ''' it with CDbl. Terms of regularized incomplete beta values are weighted by Poisson-type
    ''' factors in absShift^2 until an error bound drops below GlobalState.Tolerance.
    ''' </summary>
    Public Function NoncentralTCdfSeries(ByRef t As Double, ByRef degrees As Double, ByRef shift As Double) As Object
        Dim logEvenTerm, betaEven, logOddTerm, logComplementPower, betaOdd, logBeta, logGammaSum, work, logGammaBeta, complement, beta, alpha, logPoissonOdd, logPoisson, logSquared, lowerLimit As Double
        Dim result As Object
        Dim tail, errorBound, remaining, oddWeight, poissonWeight, squared, logRatio, ratio, iteration As Double
        Dim negative As Integer
        Dim absShift As Double
        Dim sign As Integer
        Dim total, logConstant, logFactor, tolerance, maxIterations As Double
        If lowerLimit < ConstantTable2.ConstantKeyValue(5) Then
            result = CDbl(ConstantTable2.ConstantKeyValue(0) - NoncentralTCdfSeries(-t, degrees, -shift))
        Else
            ' maxIterations caps the loop, and tolerance is read from shared state on each call,
            ' so changing GlobalState.Tolerance changes the stopping point of later calls.
            maxIterations = ConstantTable2.ConstantKeyValue(57)
            tolerance = GlobalState.Tolerance
            logFactor = ConstantTable2.ConstantKeyValue(1238)
            logConstant = ConstantTable2.ConstantKeyValue(1239)
            total = ConstantTable2.ConstantKeyValue(5)
            ' With degrees not above entry 5, none of the series runs and the method returns total
            ' as set just above.
            If degrees > ConstantTable2.ConstantKeyValue(5) Then
                ' For negative t the shift is negated and sign is recorded. At the end the total
                ' is complemented, so the series itself only handles the t >= entry 5 side.
                If t < ConstantTable2.ConstantKeyValue(5) Then
                    sign = -1
                    absShift = -shift
                Else
                    absShift = shift
                    sign = 0
                End If
                ' negative records a negative absShift so that its magnitude can be used in
                ' logarithms. The sign goes back into oddWeight and, after the loop, into
                ' absShift.
                If absShift < ConstantTable2.ConstantKeyValue(5) Then
                    negative = -1
                    absShift = -absShift
                Else
                    negative = 0
                End If
                iteration = ConstantTable2.ConstantKeyValue(0)
                Dim squareT As Double = t * t
                ' ratio = t^2/(t^2 + degrees) is the beta argument. It is entry 5 when t is, which
                ' skips the series branch.
                ratio = squareT / (squareT + degrees)
                ' When ratio is not positive, the series is skipped and only the StandardNormalCdf
                ' term is added.
                If ratio > ConstantTable2.ConstantKeyValue(5) Then
                    logRatio = Math.Log(ratio)
                    If absShift <> ConstantTable2.ConstantKeyValue(5) Then
                        squared = absShift * absShift
                        logSquared = Math.Log(squared)
                        ' The Poisson weights are held as logarithms and advanced by adding
                        ' logSquared, so each term costs an addition and one Math.Exp instead of
                        ' building powers and factorials.
                        logPoisson = Math.Log(ConstantTable2.ConstantKeyValue(11)) - ConstantTable2.ConstantKeyValue(11) * squared
                        logPoissonOdd = Math.Log(logFactor) + logPoisson + Math.Log(absShift)
                        poissonWeight = Math.Exp(logPoisson)
                        oddWeight = Math.Exp(logPoissonOdd)
                        If negative <> 0 Then oddWeight = -oddWeight
                    Else
                        ' At zero absShift the log of squared is undefined, so fixed weights are
                        ' used instead. oddWeight is entry 5, which removes the odd-index terms.
                        squared = ConstantTable2.ConstantKeyValue(5)
                        poissonWeight = ConstantTable2.ConstantKeyValue(11) * Math.Exp(ConstantTable2.ConstantKeyValue(5))
                        oddWeight = ConstantTable2.ConstantKeyValue(5)
                    End If
                    ' remaining tracks the Poisson mass not yet used, and it is reduced by each
                    ' new poissonWeight. It scales the error bound below.
                    remaining = ConstantTable2.ConstantKeyValue(11) - poissonWeight
                    alpha = ConstantTable2.ConstantKeyValue(11)
                    beta = ConstantTable2.ConstantKeyValue(11) * degrees
                    complement = ConstantTable2.ConstantKeyValue(0) - ratio
                    logGammaBeta = NumericHelpers.LogGamma(beta)
                    work = alpha + beta
                    logGammaSum = NumericHelpers.LogGamma(work)
                    ' logBeta combines logConstant with LogGamma(beta) - LogGamma(alpha + beta).
                    ' The first odd-term increment is formed in log space from it.
                    logBeta = logConstant + logGammaBeta - logGammaSum
                    betaOdd = IncompleteBetaRatio(ratio, alpha, beta)
                    logComplementPower = beta * Math.Log(complement)
                    logOddTerm = Math.Log(ConstantTable2.ConstantKeyValue(8)) + logComplementPower + alpha * logRatio - logBeta
                    ' The even-index beta starts from its closed form with complement^beta, and
                    ' the odd one from IncompleteBetaRatio, so the two sequences are offset by
                    ' half a step in alpha.
                    betaEven = ConstantTable2.ConstantKeyValue(0) - complement ^ beta
                    logEvenTerm = Math.Log(beta) + logRatio + logComplementPower
                    total = poissonWeight * betaOdd + oddWeight * betaEven
                    Do
                        alpha += ConstantTable2.ConstantKeyValue(0)
                        ' Each pass subtracts the next term from both beta values before the log
                        ' terms advance. The subtracted amounts are the ones computed in the
                        ' previous pass, so the order of these lines matters.
                        betaOdd -= Math.Exp(logOddTerm)
                        betaEven -= Math.Exp(logEvenTerm)
                        work = alpha + beta
                        logOddTerm = logOddTerm + logRatio + Math.Log((work - ConstantTable2.ConstantKeyValue(0)) / alpha)
                        logEvenTerm = logEvenTerm + logRatio + Math.Log((work - ConstantTable2.ConstantKeyValue(11)) / (alpha + ConstantTable2.ConstantKeyValue(11)))
                        ' work is twice iteration before the increment below. The even Poisson log
                        ' weight divides by work, and the odd one by work + entry 0.
                        work = iteration + iteration
                        logPoisson = logPoisson + logSquared - Math.Log(work)
                        logPoissonOdd = logPoissonOdd + logSquared - Math.Log(work + ConstantTable2.ConstantKeyValue(0))
                        poissonWeight = Math.Exp(logPoisson)
                        oddWeight = Math.Exp(logPoissonOdd)
                        If negative <> 0 Then oddWeight = -oddWeight
                        remaining -= poissonWeight
                        iteration += ConstantTable2.ConstantKeyValue(0)
                        total = total + poissonWeight * betaOdd + oddWeight * betaEven
                        ' errorBound is twice remaining times the odd beta after the next term is
                        ' removed. The loop ends once this is at most tolerance or iteration
                        ' passes maxIterations.
                        errorBound = remaining * (betaOdd - Math.Exp(logOddTerm))
                        errorBound += errorBound
                    Loop While errorBound > tolerance And iteration <= maxIterations
                End If
                ' absShift gets its original sign back, so the normal tail below uses the signed
                ' shift.
                If negative = -1 Then absShift = -absShift
                tail = ConstantTable2.ConstantKeyValue(0) - StandardNormalCdf(absShift)
                total += tail
                ' The complement undoes the reflection for negative t. The two clamps then keep
                ' the result between entry 5 and entry 0 despite rounding in the series.
                If sign <> 0 Then total = ConstantTable2.ConstantKeyValue(0) - total
                If total < ConstantTable2.ConstantKeyValue(5) Then total = ConstantTable2.ConstantKeyValue(5)
                If total > ConstantTable2.ConstantKeyValue(0) Then total = ConstantTable2.ConstantKeyValue(0)
            End If
            result = total
        End If
        Return result
    End Function

    ''' <summary>
    ''' Finds t where NoncentralTCdfWholeDegrees reaches probability, assuming that value rises with t.
    ''' It starts at entry 51 and steps outward by entry 8 until the target is bracketed, then
    ''' bisects.
    ''' </summary>
    Public Function NoncentralTQuantileWholeDegrees(ByRef probability As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim upper, lower As Double
        Dim count As Integer
        Dim current, estimate As Double
        Dim valid As Integer
        ' Probabilities below entry 5 and degrees at or below entry 5 both take the entry 724
        ' result.
        If probability < ConstantTable2.ConstantKeyValue(5) Or degrees <= ConstantTable2.ConstantKeyValue(5) Then
            valid = 0
        Else
            valid = 1
        End If
        Dim result As Double
        If valid = 0 Then
            result = ConstantTable2.ConstantKeyValue(724)
        ElseIf probability > ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(1179)
        Else
            ' limit is compared with count only in the bisection loop. Calls made during
            ' bracketing add to count but do not stop the stepping.
            Dim limit As Integer = ConstantTable2.ConstantHashValue(541)
            estimate = ConstantTable2.ConstantKeyValue(51)
            current = NoncentralTCdfWholeDegrees(estimate, degrees, shift)
            count += 1
            ' Stepping up, lower stays at the start and upper moves out by entry 8 per call. The
            ' first probe is at the start plus twice entry 8, so the bracket can be wide before
            ' bisection starts.
            If current < probability Then
                lower = estimate
                upper = estimate + ConstantTable2.ConstantKeyValue(8)
                Do While current < probability
                    estimate = upper + ConstantTable2.ConstantKeyValue(8)
                    current = NoncentralTCdfWholeDegrees(estimate, degrees, shift)
                    count += 1
                    upper = estimate
                Loop
            ElseIf current > probability Then
                upper = estimate
                lower = estimate
                ' Stepping down, upper stays at the start and lower moves down by entry 8 per call
                ' until the value is no longer above probability.
                Do While current > probability
                    estimate = lower - ConstantTable2.ConstantKeyValue(8)
                    current = NoncentralTCdfWholeDegrees(estimate, degrees, shift)
                    count += 1
                    lower = estimate
                Loop
            Else
                upper = estimate
                lower = estimate
            End If
            ' Bisection halves [lower, upper] until the value is within GlobalState.Tolerance of
            ' probability or count passes limit.
            Do While Math.Abs(probability - current) > GlobalState.Tolerance And count <= limit
                estimate = (upper + lower) / ConstantTable2.ConstantKeyValue(8)
                current = NoncentralTCdfWholeDegrees(estimate, degrees, shift)
                count += 1
                If current < probability Then
                    lower = estimate
                ElseIf current > probability Then
                    upper = estimate
                Else
                    ' An exact match collapses the bracket, so later midpoints stay at the same
                    ' estimate.
                    lower = estimate
                    upper = estimate
                End If
            Loop
            ' The result is the last estimate evaluated, not the midpoint of the final bracket.
            result = estimate
        End If
        Return result
    End Function

    ''' <summary>
    ''' Same search as NoncentralTQuantileWholeDegrees, but through NoncentralTCdf, so fractional degrees
    ''' are accepted.
    ''' </summary>
    Public Function NoncentralTQuantile(ByRef probability As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim upper, lower As Double
        Dim count As Integer
        Dim current, estimate As Double
        Dim valid As Integer
        ' The same validity rule as NoncentralTQuantileWholeDegrees: the probability has to be at
        ' least entry 5 and degrees above entry 5.
        If probability < ConstantTable2.ConstantKeyValue(5) Or degrees <= ConstantTable2.ConstantKeyValue(5) Then
            valid = 0
        Else
            valid = 1
        End If
        Dim result As Double
        If valid = 0 Then
            result = ConstantTable2.ConstantKeyValue(724)
        ElseIf probability > ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(1179)
        Else
            Dim limit As Integer = ConstantTable2.ConstantHashValue(541)
            estimate = ConstantTable2.ConstantKeyValue(51)
            current = NoncentralTCdf(estimate, degrees, shift)
            count += 1
            If current < probability Then
                lower = estimate
                upper = estimate + ConstantTable2.ConstantKeyValue(8)
                ' Each bracketing and bisection step calls NoncentralTCdf, so the method chosen by
                ' the shift applies to every probe.
                Do While current < probability
                    estimate = upper + ConstantTable2.ConstantKeyValue(8)
                    current = NoncentralTCdf(estimate, degrees, shift)
                    count += 1
                    upper = estimate
                Loop
            ElseIf current > probability Then
                upper = estimate
                lower = estimate
                Do While current > probability
                    estimate = lower - ConstantTable2.ConstantKeyValue(8)
                    current = NoncentralTCdf(estimate, degrees, shift)
                    count += 1
                    lower = estimate
                Loop
            Else
                upper = estimate
                lower = estimate
            End If
            Do While Math.Abs(probability - current) > GlobalState.Tolerance And count <= limit
                ' This midpoint step matches the whole-degrees search: the bracket shrinks toward
                ' probability under the same tolerance and count limit.
                estimate = (upper + lower) / ConstantTable2.ConstantKeyValue(8)
                current = NoncentralTCdf(estimate, degrees, shift)
                count += 1
                If current < probability Then
                    lower = estimate
                ElseIf current > probability Then
                    upper = estimate
                Else
                    lower = estimate
                    upper = estimate
                End If
            Loop
            result = estimate
        End If
        Return result
    End Function

    ''' <summary>
    ''' Degrees at or below entry 5 return entry 5, which also keeps the division by degrees below
    ''' from running. At t equal to entry 5, a closed form is used instead of the difference
    ''' quotient. Otherwise the result is degrees/t times the change between two
    ''' NoncentralTCdf calls, the second at degrees + entry 8 with t rescaled.
    ''' </summary>
    Public Function NoncentralTDensity(ByRef t As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim argument, upperValue As Double
        Dim result As Double
        If degrees <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf t = ConstantTable2.ConstantKeyValue(5) Then
            ' At t equal to entry 5 the difference quotient below would divide by t. This branch
            ' instead uses a closed form from LogGamma at (degrees + entry 0)/entry 8 and
            ' degrees/entry 8, with the exp(-shift^2/entry 8) factor.
            argument = (degrees + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
            Dim logGammaUpper As Double = NumericHelpers.LogGamma(argument)
            argument = degrees / ConstantTable2.ConstantKeyValue(8)
            Dim logGammaLower As Double = NumericHelpers.LogGamma(argument)
            Dim logScale As Double = Math.Log(ConstantTable2.ConstantKeyValue(228) * degrees) / ConstantTable2.ConstantKeyValue(8)
            Dim exponent As Double = -shift * shift / ConstantTable2.ConstantKeyValue(8)
            result = Math.Exp(logGammaUpper + exponent - logScale - logGammaLower)
        Else
            Dim baseValue As Double = NoncentralTCdf(t, degrees, shift)
            ' The second evaluation rescales t by sqrt(entry 0 + entry 8/degrees) and raises
            ' degrees by entry 8. The density then comes from the change in the cumulative value,
            ' multiplied by degrees/t.
            argument = t * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(8) / degrees)
            upperValue = NoncentralTCdf(argument, degrees + ConstantTable2.ConstantKeyValue(8), shift)
            result = degrees / t * (upperValue - baseValue)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Same as NoncentralTDensity but through NoncentralTCdfWholeDegrees, whose parity recurrence
    ''' needs whole degrees.
    ''' </summary>
    Public Function NoncentralTDensityWholeDegrees(ByRef t As Double, ByRef degrees As Double, ByRef shift As Double) As Double
        Dim argument, upperValue As Double
        Dim result As Double
        If degrees <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf t = ConstantTable2.ConstantKeyValue(5) Then
            argument = (degrees + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
            Dim logGammaUpper As Double = NumericHelpers.LogGamma(argument)
            argument = degrees / ConstantTable2.ConstantKeyValue(8)
            Dim logGammaLower As Double = NumericHelpers.LogGamma(argument)
            Dim logScale As Double = Math.Log(ConstantTable2.ConstantKeyValue(228) * degrees) / ConstantTable2.ConstantKeyValue(8)
            Dim exponent As Double = -shift * shift / ConstantTable2.ConstantKeyValue(8)
            result = Math.Exp(logGammaUpper + exponent - logScale - logGammaLower)
        Else
            ' Both evaluations go through NoncentralTCdfWholeDegrees, so degrees and degrees +
            ' entry 8 are passed to it without the fractional blending done in NoncentralTCdf.
            Dim baseValue As Double = NoncentralTCdfWholeDegrees(t, degrees, shift)
            argument = t * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(8) / degrees)
            upperValue = NoncentralTCdfWholeDegrees(argument, degrees + ConstantTable2.ConstantKeyValue(8), shift)
            result = degrees / t * (upperValue - baseValue)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sums the probability from NoncentralTCdf over success counts from 0 to trials. Each count
    ''' gets its own shift from correlation and is weighted by its binomial probability.
    ''' </summary>
    Public Function PointBiserialTProbability(ByVal trials As Integer, ByVal probability As Double, ByVal correlation As Double, ByVal mode As Integer, ByVal lowerLimit As Double, ByVal upperLimit As Double) As Double
        Dim complement, degrees, logFactorial, logPartial As Double
        Dim total As Double = ConstantTable2.ConstantKeyValue(5)
        Dim scale As Double
        Dim logValues(), logCoefficients() As Double
        Dim highCount As Integer
        Dim logP, logQ As Double
        Dim index, lowCount, successes As Integer
        Dim shiftValue, chance, logTerm, lowerValue, upperValue As Double
        ' If any guard fails, no terms are added and total keeps its entry 5 start. trials has to
        ' exceed hash entry 12, probability has to lie strictly between entry 5 and entry 0, and
        ' the absolute correlation has to be below entry 0.
        If trials > ConstantTable2.ConstantHashValue(12) And ConstantTable2.ConstantKeyValue(5) < probability And probability < ConstantTable2.ConstantKeyValue(0) And Math.Abs(correlation) < ConstantTable2.ConstantKeyValue(0) Then
            degrees = trials - ConstantTable2.ConstantKeyValue(8)
            complement = ConstantTable2.ConstantKeyValue(0) - probability
            scale = trials * probability * complement
            ' logValues(index) holds Math.Log(index) for 1 to trials. It is built once and reused
            ' for the binomial coefficients.
            ReDim logValues(trials)
            For index = 1 To trials
                logValues(index) = Math.Log(index)
            Next
            ReDim logCoefficients(trials)
            ' The coefficients fill from both ends at once. For trials 5, lowCount 1 adds log 5
            ' and log 1, and lowCount 2 adds log 4 and log 2, giving log(5*4) - log(1*2) for
            ' indices 2 and 3. The loop exits at lowCount 3 because highCount 2 is below it.
            For lowCount = 0 To trials
                highCount = trials - lowCount
                If highCount < lowCount Then Exit For
                If lowCount > 0 Then
                    logFactorial += logValues(lowCount)
                    logPartial += logValues(highCount + 1)
                    logCoefficients(lowCount) = logPartial - logFactorial
                    logCoefficients(highCount) = logCoefficients(lowCount)
                Else
                    logFactorial = ConstantTable2.ConstantKeyValue(5)
                    logPartial = ConstantTable2.ConstantKeyValue(5)
                    logCoefficients(lowCount) = ConstantTable2.ConstantKeyValue(5)
                    logCoefficients(highCount) = logCoefficients(lowCount)
                End If
            Next
            logP = Math.Log(probability)
            logQ = Math.Log(complement)
            For successes = 0 To trials
                If correlation = ConstantTable2.ConstantKeyValue(5) Then
                    shiftValue = ConstantTable2.ConstantKeyValue(5)
                ElseIf Math.Abs(correlation) >= ConstantTable2.ConstantKeyValue(0) Then
                    shiftValue = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' The shift is sqrt(|s*(trials - s)/scale/(entry 0 - correlation^2)|) times
                    ' correlation. It grows with the balance of the two counts, and its sign
                    ' follows the correlation.
                    shiftValue = successes * (trials - successes) / scale
                    shiftValue /= ConstantTable2.ConstantKeyValue(0) - correlation * correlation
                    shiftValue = Math.Sqrt(Math.Abs(shiftValue))
                    shiftValue *= correlation
                End If
                chance = ConstantTable2.ConstantKeyValue(5)
                ' In mode 2 the chance is the cumulative value at lowerLimit, and in mode 1 its
                ' complement. In mode 3 it is the complement of the mass between the two limits,
                ' in either order. Any other mode leaves chance at entry 5.
                Select Case mode
                    Case 2
                        chance = NoncentralTCdf(lowerLimit, degrees, shiftValue)
                    Case 1
                        chance = ConstantTable2.ConstantKeyValue(0) - NoncentralTCdf(lowerLimit, degrees, shiftValue)
                    Case 3
                        lowerValue = NoncentralTCdf(lowerLimit, degrees, shiftValue)
                        upperValue = NoncentralTCdf(upperLimit, degrees, shiftValue)
                        If lowerLimit < upperLimit Then
                            chance = upperValue - lowerValue
                        Else
                            chance = lowerValue - upperValue
                        End If
                        chance = ConstantTable2.ConstantKeyValue(0) - chance
                End Select
                ' The binomial weight is computed as log coefficient plus s*log p plus (trials -
                ' s)*log q, then exponentiated. Large trials then never form huge coefficients
                ' directly.
                logTerm = logCoefficients(successes) + logP * successes + logQ * (trials - successes)
                logTerm = Math.Exp(logTerm)
                total += logTerm * chance
            Next
        End If
        Return total
    End Function
End Module
