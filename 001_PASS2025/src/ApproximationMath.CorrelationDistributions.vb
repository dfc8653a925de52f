' Evaluates a set of distribution-style quantities from ConstantTable2 constants, returning
' Doubles or filling ByRef outputs. CorrelationCoefficientCdf and SquaredMultipleCorrelationCdf
' sum series of FDistributionCdf or IncompleteBetaRatio terms whose weights are updated by ratio
' recurrences. Each of them has an inverse that bisects a bracket, calling it until the value is
' within GlobalState.Epsilon of the target or an iteration cap is passed. ComputeRangeBounds grows
' an integer interval around trials times probability, term by term, until its accumulated
' coverage passes one minus alpha. EvaluateBracketed, StudentizedRangeQuantileApprox and OwensQ
' stand alone. Shared tolerances and caps come from GlobalState.Epsilon and
' GlobalState.MaxIterations.
Imports System.Math

Partial Module ApproximationMath
    ''' <summary>
    ''' Returns the key-9 constant untouched when count exceeds the hash-23 constant. Otherwise the
    ''' result is built from LookupExactProbability. Mode 0 passes value straight through. Any other
    ''' mode first shifts value down and then looks up whichever side of pairCount is nearer, the
    ''' shifted value or its mirror.
    ''' </summary>
    Public Function EvaluateBracketed(ByRef mode As Integer, ByRef count As Integer, ByRef value As Double) As Double
        Dim result As Double
        Dim probability As Single
        Dim sign As Integer, pairCount As Integer
        Dim tail As Double
        Dim index As Integer
        Dim shifted As Double = value
        Dim startIndex As Integer
        result = ConstantTable2.ConstantKeyValue(9)
        If count > ConstantTable2.ConstantHashValue(23) Then
            Return result
        End If
        ' CInt rounds to the nearest integer, with halves going to the even neighbour, so
        ' pairCount is a whole number even when the division is not exact.
        pairCount = CInt(count * (count + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8))
        If mode = 0 Then
            startIndex = ConstantTable2.ConstantHashValue(0)
            tail = LookupExactProbability(startIndex, count, value)
        Else
            shifted -= ConstantTable2.ConstantKeyValue(0)
            ' A shifted value below the key-5 constant short-circuits to the key-0 constant
            ' without any lookup.
            If shifted < ConstantTable2.ConstantKeyValue(5) Then
                tail = ConstantTable2.ConstantKeyValue(0)
            Else
                ' The mirror position is pairCount minus the shifted value, rounded by CInt. When
                ' it is smaller than the shifted value, the lookup uses the mirror, lowered by the
                ' hash-1 constant, and sign records the switch.
                index = CInt(pairCount - shifted)
                If index < shifted Then
                    sign = -1
                    index = index - ConstantTable2.ConstantHashValue(1)
                Else
                    sign = ConstantTable2.ConstantHashValue(0)
                    index = CInt(shifted)
                End If
                ' A negative index skips the lookup, so tail keeps its Double default of zero and
                ' that is what is returned.
                If index >= ConstantTable2.ConstantHashValue(0) Then
                    startIndex = ConstantTable2.ConstantHashValue(0)
                    ' probability is a Single, so the looked-up value loses precision here before
                    ' it is complemented.
                    probability = LookupExactProbability(startIndex, count, index)
                    If sign = -1 Then
                        ' On the mirrored path the value is complemented twice, so tail ends up
                        ' equal to the lookup itself, apart from Single rounding. On the direct
                        ' path it is complemented once.
                        probability = ConstantTable2.ConstantSingleValue(0) - probability
                    End If
                    tail = ConstantTable2.ConstantSingleValue(0) - probability
                End If
            End If
        End If
        result = tail
        Return result
    End Function

    ''' <summary>
    ''' Three endpoint and special cases return early: r at the key-0 or key-49 constant, and rho at
    ''' the key-5 constant, which goes through StudentTCdf. Otherwise both r and rho are reflected
    ''' so that r is not below the key-5 constant. A series of FDistributionCdf terms in powers of
    ''' rhoSquared is then summed. The original sign of sampleR decides how the sum is combined with
    ''' the betaTail-based complement at the end.
    ''' </summary>
    Public Function CorrelationCoefficientCdf(ByRef sampleR As Double, ByRef sampleSize As Double, ByRef rho As Double) As Double
        Dim result As Double, ratioB As Double, shapeA As Double, termB As Double, termA As Double, twiceIndex As Double, increment As Double, scale As Double
        Dim converged As Integer
        Dim index As Double, total As Double, complement As Double, betaTail As Double, shapeB As Double, betaValue As Double, betaArg As Double
        Dim weightB As Double, weightA As Double, logGammaHalf As Double, degrees As Double, zDifference As Double, power As Double, lambda As Double
        Dim rSquared As Double, exponent As Double, rhoSquared As Double, normalizer As Double, rhoValue As Double, scaledR As Double, shiftedDegrees As Double, rValue As Double
        Dim maxTerms As Integer = ConstantTable2.ConstantHashValue(4868)
        ' An exact key-5 value of sampleR is replaced by GlobalState.Epsilon before any other
        ' test, so the special-case branches never see that exact value.
        If sampleR = ConstantTable2.ConstantKeyValue(5) Then
            rValue = GlobalState.Epsilon
        Else
            rValue = sampleR
        End If
        If rValue = ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(0)
        ElseIf rValue = ConstantTable2.ConstantKeyValue(49) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf rho = ConstantTable2.ConstantKeyValue(5) Then
            ' When rho equals the key-5 constant, r is rescaled by the sample size and handed to
            ' StudentTCdf, and no series is summed.
            shiftedDegrees = sampleSize - ConstantTable2.ConstantKeyValue(8)
            scaledR = rValue * Sqrt(sampleSize - ConstantTable2.ConstantKeyValue(8)) / Sqrt(ConstantTable2.ConstantKeyValue(0) - rValue * rValue)
            result = StudentTCdf(scaledR, shiftedDegrees)
        Else
            rhoValue = rho
            ' Both values are negated together, which keeps their product's sign. sampleR keeps
            ' its original sign and is tested again after the loop.
            If rValue < ConstantTable2.ConstantKeyValue(5) Then
                rValue = -rValue
                rhoValue = -rhoValue
            End If
            normalizer = ConstantTable2.ConstantKeyValue(10441)
            rhoSquared = rhoValue * rhoValue
            exponent = (sampleSize - ConstantTable2.ConstantKeyValue(0)) * ConstantTable2.ConstantKeyValue(11)
            rSquared = rValue * rValue
            lambda = (sampleSize - ConstantTable2.ConstantKeyValue(8)) * rSquared / (ConstantTable2.ConstantKeyValue(0) - rSquared)
            power = (ConstantTable2.ConstantKeyValue(0) - rhoSquared) ^ exponent
            ' This shortcut uses the unreflected sampleR and rho. It returns from
            ' StandardNormalCdf directly, without building the series, and only applies when
            ' sampleSize exceeds the key-51 constant.
            If power = ConstantTable2.ConstantKeyValue(5) AndAlso sampleSize > ConstantTable2.ConstantKeyValue(51) Then
                zDifference = (Log((ConstantTable2.ConstantKeyValue(0) + sampleR) / (ConstantTable2.ConstantKeyValue(0) - sampleR)) - Log((ConstantTable2.ConstantKeyValue(0) + rho) / (ConstantTable2.ConstantKeyValue(0) - rho))) / ConstantTable2.ConstantKeyValue(8)
                ' Dividing zDifference by scale is the same as multiplying it by the square root
                ' of sampleSize minus the key-51 constant, measured in the key-0 unit.
                scale = Sqrt(ConstantTable2.ConstantKeyValue(0) / (sampleSize - ConstantTable2.ConstantKeyValue(51)))
                zDifference /= scale
                result = StandardNormalCdf(zDifference)
                Return result
            End If
            degrees = sampleSize * ConstantTable2.ConstantKeyValue(11)
            ' LogGamma of degrees must be taken here, because degrees is overwritten a few lines
            ' below with sampleSize minus the key-8 constant for the FDistributionCdf calls.
            Dim logGammaFull As Double = NumericHelpers.LogGamma(degrees)
            logGammaHalf = NumericHelpers.LogGamma(exponent)
            weightA = ConstantTable2.ConstantKeyValue(11) * power
            ' The gamma ratio is formed as Exp of a LogGamma difference, so the two gamma values
            ' are never computed on their own.
            weightB = Exp(logGammaFull - logGammaHalf) / normalizer * rhoValue * power
            degrees = sampleSize - ConstantTable2.ConstantKeyValue(8)
            Dim baseTerm As Double = FDistributionCdf(lambda, ConstantTable2.ConstantKeyValue(0), degrees)
            betaArg = lambda * ConstantTable2.ConstantKeyValue(11)
            betaValue = FDistributionCdf(betaArg, ConstantTable2.ConstantKeyValue(8), degrees)
            ' betaArg and shapeB are reused here for the rho-based tail. Both are overwritten
            ' again inside the loop, so betaTail has to be captured before the loop starts.
            betaArg = (sampleSize - ConstantTable2.ConstantKeyValue(0)) * rhoSquared / (ConstantTable2.ConstantKeyValue(0) - rhoSquared)
            shapeB = sampleSize - ConstantTable2.ConstantKeyValue(0)
            betaTail = FDistributionCdf(betaArg, ConstantTable2.ConstantKeyValue(0), shapeB)
            ' The sign rule for complement follows the reflected rhoValue. The negative-sampleR
            ' branch after the loop recomputes complement with the opposite rule.
            If rhoValue < ConstantTable2.ConstantKeyValue(5) Then
                complement = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) - betaTail)
            Else
                complement = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) + betaTail)
            End If
            total = baseTerm * weightA + betaValue * weightB
            index = ConstantTable2.ConstantKeyValue(5)
            converged = ConstantTable2.ConstantHashValue(0)
            ' Each pass advances index by the key-0 constant. It scales the previous weights by a
            ' ratio in twiceIndex times rhoSquared, and adds two FDistributionCdf values whose
            ' first shape grows with twiceIndex while degrees stays fixed.
            Do
                index += ConstantTable2.ConstantKeyValue(0)
                twiceIndex = index + index
                termA = weightA * (twiceIndex + sampleSize - ConstantTable2.ConstantKeyValue(51)) / twiceIndex * rhoSquared
                termB = weightB * (twiceIndex + sampleSize - ConstantTable2.ConstantKeyValue(8)) / (twiceIndex + ConstantTable2.ConstantKeyValue(0)) * rhoSquared
                shapeA = twiceIndex + ConstantTable2.ConstantKeyValue(0)
                shapeB = twiceIndex + ConstantTable2.ConstantKeyValue(8)
                betaArg = lambda / shapeA
                ratioB = lambda / shapeB
                Dim betaA As Double = FDistributionCdf(betaArg, shapeA, degrees)
                betaValue = FDistributionCdf(ratioB, shapeB, degrees)
                increment = betaA * termA + betaValue * termB
                total += increment
                ' The flag is raised once any increment exceeds Epsilon. In the Until test And
                ' binds tighter than Or, so the loop stops after more than maxTerms passes, or
                ' when a small increment follows an earlier large one.
                If increment > GlobalState.Epsilon Then
                    converged = ConstantTable2.ConstantHashValue(1)
                End If
                weightA = termA
                weightB = termB
            Loop Until index > maxTerms Or Abs(increment) < GlobalState.Epsilon And converged = ConstantTable2.ConstantHashValue(1)
            ' Non-negative sampleR keeps the forward sum offset by complement. Negative sampleR
            ' takes the sum away from the key-0 constant after recomputing complement with the
            ' opposite sign rule.
            If sampleR >= ConstantTable2.ConstantKeyValue(5) Then
                total = ConstantTable2.ConstantKeyValue(0) - complement + total
            Else
                If rhoValue > ConstantTable2.ConstantKeyValue(5) Then
                    complement = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) - betaTail)
                Else
                    complement = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) + betaTail)
                End If
                total = ConstantTable2.ConstantKeyValue(0) - total - complement
            End If
            result = total
        End If
        Return result
    End Function

    ''' <summary>
    ''' Bisection for the sampleR at which CorrelationCoefficientCdf equals target. The result is a
    ''' Double boxed in an Object, so callers must convert it.
    ''' </summary>
    Public Function CorrelationCoefficientInverseCdf(ByRef target As Double, ByRef sampleSize As Double, ByRef rho As Double) As Object
        ' The result is declared as Object and every branch stores a Double constant or the
        ' midpoint in it.
        Dim result As Object = Nothing
        Dim midpoint As Double
        Dim iterations As Integer
        Dim value As Double
        If target <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(49)
        ElseIf target >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(0)
        ElseIf Abs(rho) > ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(49)
        Else
            Dim boundA As Double, boundB As Double
            Dim maxIterations As Integer = ConstantTable2.ConstantHashValue(541)
            value = ConstantTable2.ConstantKeyValue(0)
            iterations = ConstantTable2.ConstantHashValue(0)
            ' Sample sizes below the key-51 constant return the key-0 constant without searching.
            If sampleSize < ConstantTable2.ConstantKeyValue(51) Then
                result = ConstantTable2.ConstantKeyValue(0)
            Else
                boundB = ConstantTable2.ConstantKeyValue(49)
                boundA = ConstantTable2.ConstantKeyValue(0)
                ' value starts at the key-0 constant. If target is already within Epsilon of it,
                ' the loop never runs and midpoint keeps its Double default of zero.
                While Abs(target - value) > GlobalState.Epsilon And iterations <= maxIterations
                    midpoint = (boundA + boundB) / ConstantTable2.ConstantKeyValue(8)
                    value = CorrelationCoefficientCdf(midpoint, sampleSize, rho)
                    iterations = iterations + ConstantTable2.ConstantHashValue(1)
                    ' A value below target moves boundB, which starts at the key-49 end, so the
                    ' search assumes the CDF falls as midpoint moves toward boundB.
                    If value < target Then
                        boundB = midpoint
                    ElseIf value > target Then
                        boundA = midpoint
                    Else
                        ' An exact hit collapses the bracket onto midpoint, and the While test
                        ' then sees a zero difference and stops.
                        boundB = midpoint
                        boundA = midpoint
                    End If
                End While
                ' Once the iteration cap is passed, midpoint is returned even if the value is
                ' still outside Epsilon of target.
                result = midpoint
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Starts at the term index mode, which is derived from effect and degrees, and walks outward.
    ''' Forward steps raise the index; backward steps lower it and are taken only while term does
    ''' not exceed mode. Each side keeps its own beta value, density recurrence and weight, and adds
    ''' weight times beta to total. remaining tracks the weight not yet added, so the loop can stop
    ''' once the leftover weight, or a forward error bound built from it, falls to tolerance.
    ''' maxTerms caps the number of steps.
    ''' </summary>
    Public Function SquaredMultipleCorrelationCdf(ByVal sampleSize As Integer, ByVal predictors As Integer, ByVal point As Double, ByVal effect As Double, ByVal tolerance As Double, ByVal maxTerms As Integer) As Double
        Dim total As Double
        Dim mode As Integer
        Dim shapeA As Double, shapeB As Double, betaForward As Double, betaBack As Double, densityForward As Double, densityBack As Double
        Dim weightForward As Double, weightBack As Double, remaining As Double, errorBound As Double
        Dim limit As Integer, position As Integer
        Dim result As Double
        Dim effectValue As Double = effect
        ' An effect exactly equal to the key-5 constant is replaced by the key-40 constant before
        ' the range checks.
        If effectValue = ConstantTable2.ConstantKeyValue(5) Then
            effectValue = ConstantTable2.ConstantKeyValue(40)
        End If
        If predictors < ConstantTable2.ConstantHashValue(1) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim numeratorCount As Integer = predictors + ConstantTable2.ConstantHashValue(1)
            ' The smallest accepted sampleSize is predictors plus the hash-1 constant twice.
            ' Smaller sizes return the key-5 constant.
            If sampleSize < numeratorCount + ConstantTable2.ConstantHashValue(1) Then
                result = ConstantTable2.ConstantKeyValue(5)
            ElseIf point <= ConstantTable2.ConstantKeyValue(5) Then
                result = ConstantTable2.ConstantKeyValue(5)
            ElseIf point >= ConstantTable2.ConstantKeyValue(0) Then
                result = ConstantTable2.ConstantKeyValue(0)
            ElseIf effectValue <= ConstantTable2.ConstantKeyValue(5) Then
                result = ConstantTable2.ConstantKeyValue(5)
            ElseIf effectValue >= ConstantTable2.ConstantKeyValue(0) Then
                result = ConstantTable2.ConstantKeyValue(0)
            Else
                Dim degrees As Integer = sampleSize - ConstantTable2.ConstantHashValue(1)
                ' CInt rounds this starting index to the nearest integer. For example, a quotient
                ' of 3.5 becomes 4 and 2.5 becomes 2.
                mode = CInt(degrees * effectValue / (ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - effectValue)))
                shapeA = (numeratorCount - ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8) + mode
                shapeB = (degrees - numeratorCount + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8)
                betaForward = IncompleteBetaRatio(point, shapeA, shapeB)
                betaBack = betaForward
                ' The starting density is built in log space from powers of point and of its
                ' complement plus LogGamma terms, and then exponentiated once.
                densityForward = Exp((shapeA - ConstantTable2.ConstantKeyValue(0)) * Log(point) + shapeB * Log(ConstantTable2.ConstantKeyValue(0) - point) + NumericHelpers.LogGamma(shapeA + shapeB - ConstantTable2.ConstantKeyValue(0)) - NumericHelpers.LogGamma(shapeA) - NumericHelpers.LogGamma(shapeB))
                ' densityBack is the density one index below the start, derived from
                ' densityForward by a single ratio, so both directions share one Exp evaluation.
                densityBack = densityForward * (shapeA + shapeB - ConstantTable2.ConstantKeyValue(0)) * point / shapeA
                ' The starting weight is also formed in log space. It combines LogGamma of half
                ' the degrees plus mode, mode times Log(effect), and half the degrees times Log of
                ' the effect complement.
                weightForward = Exp(NumericHelpers.LogGamma(degrees / ConstantTable2.ConstantKeyValue(8) + mode) - NumericHelpers.LogGamma(mode + ConstantTable2.ConstantHashValue(1)) - NumericHelpers.LogGamma(degrees / ConstantTable2.ConstantKeyValue(8)) + mode * Log(effectValue) + degrees / ConstantTable2.ConstantKeyValue(8) * Log(ConstantTable2.ConstantKeyValue(0) - effectValue))
                weightBack = weightForward
                remaining = ConstantTable2.ConstantKeyValue(0) - weightForward
                total = weightForward * betaForward
                Dim term As Integer = ConstantTable2.ConstantHashValue(1)
                Do
                    ' Each forward step multiplies the density by a ratio in shapeA, shapeB, term
                    ' and point, and takes it away from betaForward. betaForward therefore falls
                    ' as the index rises.
                    densityForward = densityForward * (shapeA + shapeB + term - ConstantTable2.ConstantKeyValue(8)) * point / (shapeA + term - ConstantTable2.ConstantKeyValue(0))
                    betaForward -= densityForward
                    weightForward = weightForward * (degrees / ConstantTable2.ConstantKeyValue(8) + mode + term - ConstantTable2.ConstantKeyValue(0)) * effectValue / (mode + term)
                    total += weightForward * betaForward
                    ' errorBound is formed from remaining before this step's weight is subtracted,
                    ' so it bounds the whole unsummed forward tail.
                    errorBound = remaining * betaForward
                    remaining -= weightForward
                    limit = mode
                    position = ConstantTable2.ConstantHashValue(1)
                    ' position always holds the key-1 hash constant, so whenever mode is below it
                    ' the loop stops once the forward error bound or the term cap is reached.
                    If position > limit AndAlso (errorBound <= tolerance Or term > maxTerms) Then
                        Exit Do
                    End If
                    ' After the backward side has reached index zero, only the forward stop test
                    ' applies.
                    If term > mode Then
                        If errorBound <= tolerance Or term > maxTerms Then
                            Exit Do
                        End If
                    Else
                        ' The backward density recurrence inverts the forward ratio. Each backward
                        ' density is added to betaBack, so betaBack grows as the index falls.
                        densityBack = densityBack * (shapeA - term + ConstantTable2.ConstantKeyValue(0)) / (point * (shapeA + shapeB - term))
                        betaBack += densityBack
                        weightBack = weightBack * (mode - term + ConstantTable2.ConstantHashValue(1)) / (effectValue * (degrees / ConstantTable2.ConstantKeyValue(8) + mode - term))
                        total += weightBack * betaBack
                        remaining -= weightBack
                        ' The backward branch stops on the leftover weight alone, not on
                        ' errorBound, or when term passes maxTerms.
                        If remaining <= tolerance Or term > maxTerms Then
                            Exit Do
                        End If
                    End If
                    term = term + ConstantTable2.ConstantHashValue(1)
                Loop
                result = total
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Bisection for the point at which SquaredMultipleCorrelationCdf equals target. The bracket starts
    ''' with boundB at the key-5 constant and boundA at the key-0 constant.
    ''' </summary>
    Public Function SquaredMultipleCorrelationInverseCdf(ByRef target As Double, ByVal sampleSize As Integer, ByVal predictors As Integer, ByVal effect As Double, ByVal tolerance As Double, ByVal maxTerms As Integer) As Double
        ' Uses the same bisection scheme and iteration cap as CorrelationCoefficientInverseCdf,
        ' over the bracket described in the summary.
        Dim result As Double, midpoint As Double, value As Double
        Dim maxIterations As Integer
        Dim boundA As Double, boundB As Double
        Dim iterations As Integer = ConstantTable2.ConstantHashValue(0)
        value = ConstantTable2.ConstantKeyValue(0)
        maxIterations = ConstantTable2.ConstantHashValue(541)
        If target <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf target >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(0)
        ElseIf effect > ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf sampleSize < predictors Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            boundB = ConstantTable2.ConstantKeyValue(5)
            boundA = ConstantTable2.ConstantKeyValue(0)
            ' As in the correlation inverse, a target within Epsilon of the starting value skips
            ' the loop and leaves midpoint at its Double default of zero.
            While Abs(target - value) > GlobalState.Epsilon And iterations <= maxIterations
                midpoint = (boundA + boundB) / ConstantTable2.ConstantKeyValue(8)
                value = SquaredMultipleCorrelationCdf(sampleSize, predictors, midpoint, effect, tolerance, maxTerms)
                iterations = iterations + ConstantTable2.ConstantHashValue(1)
                ' As in CorrelationCoefficientInverseCdf, a low value moves boundB, so the search assumes the
                ' tail rises toward boundA.
                If value < target Then
                    boundB = midpoint
                ElseIf value > target Then
                    boundA = midpoint
                Else
                    boundB = midpoint
                    boundA = midpoint
                End If
            End While
            ' When the iteration cap stops the loop, the last midpoint is returned whether or not
            ' it met Epsilon.
            result = midpoint
        End If
        Return result
    End Function

    ''' <summary>
    ''' Fills lower, upper and coverage through ByRef. The incoming values of lower and upper are
    ''' ignored. The interval starts at the integers around trials times probability and grows one
    ''' step per pass toward the side with the larger next term. It stops when coverage passes one
    ''' minus alpha, then tries raising lower by one. On any failure all three outputs are set to
    ''' the key-5 constant.
    ''' </summary>
    Public Sub ComputeRangeBounds(ByRef trials As Double, ByRef probability As Double, ByRef alpha As Double, ByRef lower As Double, ByRef upper As Double, ByRef coverage As Double)
        Dim lowerTail As Double, index As Double, upperTerm As Double, ratioDown As Double, ratioUp As Double, lowerTerm As Double, term As Double, upperTail As Double
        coverage = ConstantTable2.ConstantKeyValue(5)
        Dim combined As Double, withLower As Double, withUpper As Double
        Dim canLower As Integer, canUpper As Integer
        Dim cumulative As Double
        Dim iterations As Integer, failed As Integer
        Dim complement As Double, targetCoverage As Double
        Dim mean As Double = trials * probability
        targetCoverage = ConstantTable2.ConstantKeyValue(0) - alpha
        complement = ConstantTable2.ConstantKeyValue(0) - probability
        ' When complement raised to trials already exceeds alpha, the search is marked failed
        ' before it starts. -1 is used throughout as the failed and can-move flag value.
        If complement ^ trials > alpha Then
            failed = -1
        Else
            failed = ConstantTable2.ConstantHashValue(0)
        End If
        ' Fix truncates toward zero and Int rounds down. For a mean of 3.4, lower becomes 3 and
        ' upper becomes 4. For a whole mean such as 3, both give 3, so the next step spreads them
        ' by the key-0 constant on each side.
        lower = Abs(Fix(-mean))
        upper = Abs(Int(-mean))
        If lower = upper Then
            lower = lower - ConstantTable2.ConstantKeyValue(0)
            upper = upper + ConstantTable2.ConstantKeyValue(0)
        End If
        iterations = ConstantTable2.ConstantHashValue(0)
        If lower < ConstantTable2.ConstantKeyValue(0) Then
            lower = ConstantTable2.ConstantKeyValue(0)
        End If
        If upper > trials Then
            upper = trials
        End If
        ' The search runs only when the clamped interval lies inside the trial range, the mean is
        ' at least the key-0 constant, and the up-front alpha test passed. Anything else is a
        ' failure.
        If lower < trials And upper > ConstantTable2.ConstantKeyValue(0) And mean >= ConstantTable2.ConstantKeyValue(0) And failed = ConstantTable2.ConstantHashValue(0) Then
            ' The term at lower is taken as a difference of two IncompleteBetaRatio calls.
            ' Later terms come from the ratio recurrence, not from fresh integrals.
            cumulative = IncompleteBetaRatio(complement, trials - lower, lower + ConstantTable2.ConstantKeyValue(0))
            upperTail = IncompleteBetaRatio(complement, trials - lower + ConstantTable2.ConstantKeyValue(0), lower)
            coverage = cumulative - upperTail
            term = coverage
            lowerTerm = term
            ' ratioUp and ratioDown are the odds of probability against its complement and their
            ' inverse. They drive the term-to-term recurrence in both directions.
            ratioUp = probability / complement
            ratioDown = complement / probability
            upperTerm = term
            index = lower + ConstantTable2.ConstantKeyValue(0)
            Dim lastIndex As Double = upper - ConstantTable2.ConstantKeyValue(0)
            ' Fills the interior terms from lower plus one up to upper minus one, adding each to
            ' coverage. upperTerm ends as the last interior term and becomes the seed for growing
            ' upward.
            Do While index <= lastIndex
                term = term * ratioUp * (trials - (index - ConstantTable2.ConstantKeyValue(0))) / index
                coverage = coverage + term
                If index = upper - ConstantTable2.ConstantKeyValue(0) Then
                    upperTerm = term
                End If
                index += ConstantTable2.ConstantKeyValue(0)
            Loop
            ' Each pass computes the next term just beyond each edge. If adding both still falls
            ' short of targetCoverage, both edges move. If one side alone is enough, the larger
            ' side moves. If only one edge can move, it moves alone. If neither can move, the
            ' search fails.
            Do
                If upper < trials Then
                    upperTerm = upperTerm * ratioUp * (trials - upper + ConstantTable2.ConstantKeyValue(0)) / upper
                    canUpper = -1
                Else
                    canUpper = ConstantTable2.ConstantHashValue(0)
                End If
                If lower > ConstantTable2.ConstantKeyValue(0) Then
                    lowerTerm = lowerTerm * ratioDown * lower / (trials - lower + ConstantTable2.ConstantKeyValue(0))
                    canLower = -1
                Else
                    canLower = ConstantTable2.ConstantHashValue(0)
                End If
                withUpper = coverage + upperTerm
                withLower = coverage + lowerTerm
                combined = withLower + upperTerm
                If canUpper = -1 Then
                    If canLower = -1 Then
                        If combined < targetCoverage Then
                            upper = upper + ConstantTable2.ConstantKeyValue(0)
                            lower = lower - ConstantTable2.ConstantKeyValue(0)
                            coverage = combined
                        ElseIf withUpper >= targetCoverage Or withLower >= targetCoverage Then
                            If withUpper > withLower Then
                                coverage = withUpper
                                upper = upper + ConstantTable2.ConstantKeyValue(0)
                            Else
                                coverage = withLower
                                lower = lower - ConstantTable2.ConstantKeyValue(0)
                            End If
                        Else
                            upper = upper + ConstantTable2.ConstantKeyValue(0)
                            lower = lower - ConstantTable2.ConstantKeyValue(0)
                            coverage = combined
                        End If
                    Else
                        upper = upper + ConstantTable2.ConstantKeyValue(0)
                        coverage = withUpper
                    End If
                ElseIf canLower = -1 Then
                    lower = lower - ConstantTable2.ConstantKeyValue(0)
                    coverage = withLower
                Else
                    failed = -1
                End If
                iterations = iterations + ConstantTable2.ConstantHashValue(1)
                ' Passing GlobalState.MaxIterations counts as failure, which resets all three
                ' outputs below.
                If iterations > GlobalState.MaxIterations Then
                    failed = -1
                End If
            Loop Until coverage > targetCoverage Or failed = -1
            ' After widening, lower is tried one step higher with coverage recomputed from
            ' IncompleteBetaRatio. The step is kept only if coverage still exceeds
            ' targetCoverage.
            If lower < upper - ConstantTable2.ConstantKeyValue(0) Then
                lower = lower + ConstantTable2.ConstantKeyValue(0)
                ' This step recomputes coverage with IncompleteBetaRatio at the raised lower and
                ' at upper, instead of the recurrence, and stores it in withUpper for the
                ' comparison.
                lowerTail = ConstantTable2.ConstantKeyValue(0) - IncompleteBetaRatio(probability, lower, trials - lower + ConstantTable2.ConstantKeyValue(0))
                withUpper = ConstantTable2.ConstantKeyValue(0) - IncompleteBetaRatio(probability, upper, trials - upper + ConstantTable2.ConstantKeyValue(0)) - lowerTail
                If withUpper > targetCoverage Then
                    coverage = withUpper
                Else
                    lower = lower - ConstantTable2.ConstantKeyValue(0)
                End If
            End If
        Else
            failed = -1
        End If
        ' Failure overwrites any partial interval, so callers see the key-5 constant in lower,
        ' upper and coverage.
        If failed = -1 Then
            lower = ConstantTable2.ConstantKeyValue(5)
            upper = ConstantTable2.ConstantKeyValue(5)
            coverage = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' Turns level into a probability argument, the key-11 constant plus key-11 times level, and
    ''' takes StandardNormalQuantile of it. Only when size is below threshold, a term in a power of
    ''' the quantile over size is added to the quantile, and the slope gets two 1/size corrections.
    ''' The result is the quantile times a linear function of Log(count minus the key-0 constant).
    ''' </summary>
    Public Function StudentizedRangeQuantileApprox(ByRef level As Double, ByRef count As Integer, ByRef size As Double) As Double
        Dim result As Double, slope As Double, quantile As Double, offset As Double, correctionB As Double, correctionA As Double, factor As Double
        Dim threshold As Double = ConstantTable2.ConstantKeyValue(1237)
        Dim baseValue As Double = ConstantTable2.ConstantKeyValue(10442)
        factor = ConstantTable2.ConstantKeyValue(10443)
        correctionA = ConstantTable2.ConstantKeyValue(10444)
        correctionB = ConstantTable2.ConstantKeyValue(10445)
        offset = ConstantTable2.ConstantKeyValue(274)
        Dim probabilityArg As Double = ConstantTable2.ConstantKeyValue(11) + ConstantTable2.ConstantKeyValue(11) * level
        quantile = StandardNormalQuantile(probabilityArg)
        If size < threshold Then
            quantile += quantile ^ ConstantTable2.ConstantKeyValue(50) / size / ConstantTable2.ConstantKeyValue(50)
        End If
        slope = baseValue - factor * quantile
        If size < threshold Then
            slope = slope - correctionA / size + correctionB * quantile / size
        End If
        ' Math.Log returns negative infinity for zero and NaN for a negative argument, so count at
        ' or below the key-0 constant does not give a finite result.
        result = quantile * (slope * Log(count - ConstantTable2.ConstantKeyValue(0)) + offset)
        Return result
    End Function

    ''' <summary>
    ''' Returns the key-5 constant unless degrees exceeds the key-0 constant and limit exceeds the
    ''' key-5 constant. The setup builds starting values from StandardNormalCdf and Exp factors of
    ''' the form normalConstant times Exp(key-268 times a square). The branch on degrees Mod the
    ''' key-8 constant chooses the base probability, seed sum, parity and final multiplier. A loop
    ''' then advances a two-term recurrence in previous and current up to degrees, adding terms only
    ''' on counters of the chosen parity.
    ''' </summary>
    Public Function OwensQ(ByRef degrees As Double, ByRef tValue As Double, ByRef delta As Double, ByRef limit As Double) As Double
        Dim tailTerm As Double, ratio As Double, crossTerm As Double
        Dim parity As Integer
        Dim sum As Double, baseProbability As Double, evenTerm As Double, oddStart As Double, current As Double, densityR As Double, previous As Double, tailAtA As Double
        Dim scaledLimit As Double, work As Double, densityLimit As Double, shiftedLimit As Double, scaledT As Double, product As Double, offset As Double
        Dim deltaT As Double, deltaB As Double, root As Double, ratioSquared As Double, tScaled As Double
        Dim result As Double, nextTerm As Double, factor As Double, fraction As Double, counter As Double
        Dim mode As Integer
        Dim normalConstant As Double = ConstantTable2.ConstantKeyValue(1180)
        Dim multiplier As Double = ConstantTable2.ConstantKeyValue(10446)
        If degrees <= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(5)
        ElseIf limit <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            multiplier = ConstantTable2.ConstantKeyValue(10446)
            normalConstant = ConstantTable2.ConstantKeyValue(1180)
            tScaled = tValue / Sqrt(degrees)
            ratioSquared = degrees / (degrees + tValue * tValue)
            root = Sqrt(ratioSquared)
            deltaB = delta * root
            deltaT = delta * tScaled
            offset = deltaT * ratioSquared - limit
            product = deltaT * root
            scaledT = tScaled * limit
            shiftedLimit = scaledT - delta
            ' densityLimit uses the same Exp form as the density factors below, evaluated at
            ' limit, scaledLimit, product, deltaB and shiftedLimit.
            densityLimit = normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * limit * limit)
            ' work and tailAtA first hold StandardNormalCdf values used to form previous. Lines
            ' below overwrite them with density values, so this order of assignments must be kept.
            work = StandardNormalCdf(product)
            scaledLimit = offset / root
            tailAtA = StandardNormalCdf(scaledLimit)
            previous = tScaled * root * normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * deltaB * deltaB) * (work - tailAtA)
            work = normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * scaledLimit * scaledLimit)
            densityR = normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * product * product)
            tailAtA = normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * deltaB * deltaB)
            current = ratioSquared * (deltaT * previous + tScaled * tailAtA * (densityR - work))
            oddStart = -densityLimit * StandardNormalCdf(shiftedLimit)
            evenTerm = limit * oddStart
            ' degrees is a Double and Mod works on it directly. A non-zero remainder takes the
            ' OwensT-based start and sets mode to the hash-2 constant. The other path starts from
            ' StandardNormalCdf of minus delta and sets mode to the hash-1 constant.
            If degrees Mod ConstantTable2.ConstantKeyValue(8) <> ConstantTable2.ConstantKeyValue(5) Then
                baseProbability = StandardNormalCdf(limit)
                work = shiftedLimit / limit
                densityR = OwensT(limit, work)
                work = offset / (ratioSquared * delta)
                tailAtA = OwensT(deltaB, work)
                crossTerm = OwensT(deltaB, tScaled)
                ' Three OwensT values, two added and one subtracted, are scaled by the key-8
                ' constant and taken from the base probability. A non-negative delta takes a
                ' further key-0 constant off.
                baseProbability -= ConstantTable2.ConstantKeyValue(8) * (densityR + tailAtA - crossTerm)
                If delta >= ConstantTable2.ConstantKeyValue(5) Then
                    baseProbability -= ConstantTable2.ConstantKeyValue(0)
                End If
                sum = evenTerm + current
                parity = ConstantTable2.ConstantHashValue(1)
                mode = ConstantTable2.ConstantHashValue(2)
            Else
                work = -delta
                baseProbability = StandardNormalCdf(work)
                sum = oddStart + previous
                parity = ConstantTable2.ConstantHashValue(0)
                mode = ConstantTable2.ConstantHashValue(1)
            End If
            counter = ConstantTable2.ConstantKeyValue(0)
            While counter <= degrees - ConstantTable2.ConstantKeyValue(8)
                counter += ConstantTable2.ConstantKeyValue(0)
                fraction = (counter - ConstantTable2.ConstantKeyValue(0)) / counter
                ' ratio is reset for the first counters and afterwards recomputed from its
                ' previous value, so it depends on every earlier pass.
                If counter <= ConstantTable2.ConstantKeyValue(51) Then
                    ratio = ConstantTable2.ConstantKeyValue(0)
                Else
                    ratio = ConstantTable2.ConstantKeyValue(0) / ((counter - ConstantTable2.ConstantKeyValue(8)) * ratio)
                End If
                factor = ratio * fraction
                evenTerm = factor * limit * evenTerm
                ' tailTerm is seeded from the shiftedLimit density on the early counters. After
                ' that it is scaled by factor times limit each pass, in the same way as evenTerm.
                If counter > ConstantTable2.ConstantKeyValue(8) Then
                    tailTerm = factor * limit * tailTerm
                Else
                    tailTerm = ConstantTable2.ConstantKeyValue(11) * scaledT * ratioSquared * densityLimit * normalConstant * Exp(ConstantTable2.ConstantKeyValue(268) * shiftedLimit * shiftedLimit)
                End If
                ' The new term combines current, weighted by ratio and deltaT, with previous, and
                ' subtracts tailTerm. previous and current then shift forward by one index.
                nextTerm = fraction * ratioSquared * (ratio * deltaT * current + previous) - tailTerm
                previous = current
                current = nextTerm
                ' evenTerm and the recurrence advance on every counter, but only counters whose
                ' remainder matches parity add to sum.
                If counter Mod ConstantTable2.ConstantKeyValue(8) = parity Then
                    sum = sum + evenTerm + nextTerm
                End If
            End While
            ' The parity branch chosen earlier decides whether sum is scaled by multiplier or by
            ' the key-8 constant before being added to baseProbability.
            If mode = ConstantTable2.ConstantHashValue(1) Then
                result = baseProbability + multiplier * sum
            Else
                result = baseProbability + ConstantTable2.ConstantKeyValue(8) * sum
            End If
        End If
        Return result
    End Function
End Module
