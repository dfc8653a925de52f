' Approximates normal and Student t distribution functions: the normal density, the univariate and
' bivariate normal CDFs, the inverse normal CDF, and the t CDF and density, with every coefficient
' and threshold read from ConstantTable2. StandardNormalCdf is the shared building block. It sends
' moderate arguments through ErrorFunction and RegularizedLowerGamma, and extreme ones through
' ReduceArgument's log-domain rational fits. BivariateNormalUpperOrthant, both quantile functions
' and StudentTCdf for large degrees all call it. The quantile functions seed a corrected Newton
' iteration from LoadCoefficients, which keeps its coefficients in module-level fields that every
' call shares. Tolerance comes from GlobalState.IterationTolerance, and NumericHelpers supplies
' LogGamma, Atan2Safe and Log10Safe.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module ApproximationMath
    '----------- DISTRIB ------------

    '------- Distribution functions --------

    Private RationalValue As Double
    ''' <summary>
    ''' Together with RationalValue, these fields are scratch storage used only by LoadCoefficients.
    ''' Each call reloads every coefficient from ConstantTable2 and overwrites the working values,
    ''' so after any call they hold only that call's state, shared by all callers of the module.
    ''' </summary>
    Private DenCoeffF As Double
    Private NumCoeffI As Double
    Private NumCoeffG As Double
    Private DenCoeffD As Double
    Private DenCoeffB As Double
    Private NumCoeffD As Double
    Private NumCoeffB As Double
    Private NumCoeffA As Double
    Private NumCoeffC As Double
    Private DenCoeffA As Double
    Private DenCoeffC As Double
    Private NumCoeffF As Double
    Private NumCoeffH As Double
    Private DenCoeffE As Double
    ''' <summary>
    ''' CenteredArgument holds p minus ConstantKeyValue(11) and also acts as the loop-control value
    ''' in LoadCoefficients. SquaredArgument holds its square in the central branch and the root-log
    ''' transform of the tail probability in the tail branch.
    ''' </summary>
    Private CenteredArgument As Double
    Private SquaredArgument As Double

    ''' <summary>
    ''' The exponent is evaluated left to right as (-x / ConstantKeyValue(8)) * x, so the result
    ''' depends on x only through x*x and GaussianKernel(-x) equals GaussianKernel(x).
    ''' </summary>
    Function GaussianKernel(ByRef x As Double) As Double
        '        -----------------------------------------------------------------------
        '
        '             STANDARD NORMAL DENSITY FUNCTION
        '
        GaussianKernel = ConstantTable2.ConstantKeyValue(1180) * Math.Exp(-x / ConstantTable2.ConstantKeyValue(8) * x)
    End Function

    ''' <summary>
    ''' Standardises point to z = (point - mean) / sd and divides the unit-kernel value by sd, so
    ''' that rescaling the axis keeps the total area unchanged.
    ''' </summary>
    Function ScaledGaussianKernel(ByRef point As Double, ByRef mean As Double, ByRef sd As Double) As Double
        '
        '     NORMAL DENSITY FUNCTION
        '     sd = standard deviation
        '
        Dim density, z As Double
        ' When sd is not above ConstantKeyValue(5), no division takes place and the function
        ' returns density's default Double value of 0.
        If sd > ConstantTable2.ConstantKeyValue(5) Then
            z = (point - mean) / sd
            density = ConstantTable2.ConstantKeyValue(1180) * Math.Exp(-z / ConstantTable2.ConstantKeyValue(8) * z) / sd
        End If
        ScaledGaussianKernel = density
    End Function


    ''' <summary>
    ''' Below ConstantKeyValue(146) this uses ErrorFunction on a scaled x. Beyond it, only
    ''' the first output of ReduceArgument is used.
    ''' </summary>
    Function StandardNormalCdf(ByRef x As Double) As Double
        '     CUMULATIVE NORMAL FUNCTION
        '
        Dim exponent, lower, value, scaled As Double
        ' Moderate arguments use the error-function route. Larger magnitudes go to
        ' ReduceArgument's tail fits, which are computed from log|x|.
        If Math.Abs(x) < ConstantTable2.ConstantKeyValue(146) Then
            scaled = x * ConstantTable2.ConstantKeyValue(1181)
            value = ErrorFunction(scaled)
            ' ErrorFunction is odd in its argument, so the result for -x mirrors the result for x
            ' around ConstantKeyValue(0) / ConstantKeyValue(8).
            StandardNormalCdf = (value + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
        Else
            ' ReduceArgument reads x without changing it. Only its upper output is returned, and
            ' for negative x that output is already the swapped lower tail.
            Call ReduceArgument(x, value, lower, exponent)
            StandardNormalCdf = value
        End If
    End Function


    ''' <summary>
    ''' Uses a five-term polynomial in t = 1 / (1 + rate*|value|), multiplied by a Gaussian factor.
    ''' It stays a closed-form alternative to StandardNormalCdf, with no call into the gamma
    ''' routines for moderate arguments.
    ''' </summary>
    Function StandardNormalCdfApprox(ByRef value As Double) As Double
        Dim exponent, lower, poly, density, t5, t4, t3, t2, t, rate, absValue As Double
        '     CUMULATIVE NORMAL FUNCTION (INTEGRAL FROM THE LEFT)
        If Math.Abs(value) < ConstantTable2.ConstantKeyValue(137) Then
            If value >= ConstantTable2.ConstantKeyValue(5) Then
                absValue = value
            Else
                absValue = -value
            End If
            rate = ConstantTable2.ConstantKeyValue(1182)
            t = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) + rate * absValue)
            t2 = t * t
            t3 = t2 * t
            t4 = t3 * t
            t5 = t4 * t
            ' density is exp(-value²/ConstantKeyValue(8)) divided by the square root of
            ' ConstantKeyValue(269), the same constant BivariateNormalUpperOrthant uses as twoPi.
            density = Math.Exp(-value * value / ConstantTable2.ConstantKeyValue(8)) / Math.Sqrt(ConstantTable2.ConstantKeyValue(269))
            poly = ConstantTable2.ConstantKeyValue(1183) * t - ConstantTable2.ConstantKeyValue(1184) * t2 + ConstantTable2.ConstantKeyValue(1185) * t3
            poly = poly - ConstantTable2.ConstantKeyValue(1186) * t4 + ConstantTable2.ConstantKeyValue(1187) * t5
            ' Above ConstantKeyValue(5) the tail value is subtracted from ConstantKeyValue(0). At
            ' or below it the tail value itself is the result, so an argument exactly equal to
            ' ConstantKeyValue(5) takes this second branch.
            If value > ConstantTable2.ConstantKeyValue(5) Then
                StandardNormalCdfApprox = ConstantTable2.ConstantKeyValue(0) - density * poly
            Else
                StandardNormalCdfApprox = density * poly
            End If
        Else
            ' rate is reused here only to receive ReduceArgument's upper output. Its earlier role
            ' as the t-scaling constant does not apply on this path.
            Call ReduceArgument(value, rate, lower, exponent)
            StandardNormalCdfApprox = rate
        End If
    End Function

    ''' <summary>
    ''' Returns both tail areas for |x|. Each fitted range gives exponent = exp(numer/denom) and
    ''' lower = ConstantKeyValue(20)^-exponent, and upper is ConstantKeyValue(0) - lower, so upper +
    ''' lower always equals ConstantKeyValue(0). The outputs are swapped at the end when x is
    ''' negative.
    ''' </summary>
    Sub ReduceArgument(ByRef x As Double, ByRef upper As Double, ByRef lower As Double, ByRef exponent As Double)
        '------------------------------------------------------------------------------------
        '
        '     NORMAL CURVE INTEGRALS
        '
        Dim log4, denom, numer, log3, log2 As Double
        Dim logX As Double
        Dim absX As Double = Math.Abs(x)
        ' An argument exactly equal to the ConstantKeyValue(137) threshold is replaced by
        ' ConstantKeyValue(1188) before the range tests. Because of this, the strict comparison at
        ' the ConstantKeyValue(137) branch never sees that exact value.
        If absX = ConstantTable2.ConstantKeyValue(137) Then absX = ConstantTable2.ConstantKeyValue(1188)
        ' Beyond ConstantKeyValue(106) no fit is evaluated. The outputs are pinned to
        ' ConstantKeyValue(0) and ConstantKeyValue(5), with exponent set to ConstantKeyValue(9).
        If absX > ConstantTable2.ConstantKeyValue(106) Then
            upper = ConstantTable2.ConstantKeyValue(0)
            lower = ConstantTable2.ConstantKeyValue(5)
            exponent = ConstantTable2.ConstantKeyValue(9)
        Else
            Dim half As Double
            ' The ElseIf ranges are tested in order, so each later fit only sees values that no
            ' earlier threshold took. Changing a threshold shifts the boundary between
            ' neighbouring fits.
            If absX > ConstantTable2.ConstantKeyValue(6) Then
                ' Cubic-over-cubic rational function in log|x|. Working in the log domain keeps
                ' the polynomials small even for large arguments.
                logX = Math.Log(absX)
                log2 = logX * logX
                log3 = logX * log2
                numer = ConstantTable2.ConstantKeyValue(1189) + ConstantTable2.ConstantKeyValue(1190) * logX - ConstantTable2.ConstantKeyValue(1191) * log2 + ConstantTable2.ConstantKeyValue(1192) * log3
                denom = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(1193) * logX + ConstantTable2.ConstantKeyValue(1194) * log2 + ConstantTable2.ConstantKeyValue(1195) * log3
                ' A denominator exactly equal to ConstantKeyValue(5) would make numer/denom
                ' undefined. lower is set directly instead, and exponent is not assigned on this
                ' path.
                If denom = ConstantTable2.ConstantKeyValue(5) Then
                    lower = ConstantTable2.ConstantKeyValue(0)
                Else
                    exponent = Math.Exp(numer / denom)
                    lower = Math.Pow(ConstantTable2.ConstantKeyValue(20), -exponent)
                End If
                upper = ConstantTable2.ConstantKeyValue(0) - lower
            ElseIf absX > ConstantTable2.ConstantKeyValue(137) Then
                ' Middle range: a cubic numerator over a quartic denominator, both in log|x|, with
                ' their own coefficient block from ConstantKeyValue(1196) onward.
                logX = Math.Log(absX)
                log2 = logX * logX
                log3 = logX * log2
                log4 = logX * log3
                numer = ConstantTable2.ConstantKeyValue(1196) + ConstantTable2.ConstantKeyValue(1197) * logX - ConstantTable2.ConstantKeyValue(1198) * log2 + ConstantTable2.ConstantKeyValue(1199) * log3
                denom = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(1200) * logX + ConstantTable2.ConstantKeyValue(1201) * log2 - ConstantTable2.ConstantKeyValue(1202) * log3 + ConstantTable2.ConstantKeyValue(1203) * log4
                If denom = ConstantTable2.ConstantKeyValue(5) Then
                    lower = ConstantTable2.ConstantKeyValue(0)
                Else
                    exponent = Math.Exp(numer / denom)
                    lower = Math.Pow(ConstantTable2.ConstantKeyValue(20), -exponent)
                End If
                upper = ConstantTable2.ConstantKeyValue(0) - lower
            ElseIf absX > ConstantTable2.ConstantKeyValue(5) Then
                ' Range nearest the origin that still uses a fit, with coefficients from
                ' ConstantKeyValue(1204) onward. Its structure matches the previous branch.
                logX = Math.Log(absX)
                log2 = logX * logX
                log3 = logX * log2
                log4 = logX * log3
                numer = ConstantTable2.ConstantKeyValue(1204) + ConstantTable2.ConstantKeyValue(1205) * logX - ConstantTable2.ConstantKeyValue(1206) * log2 + ConstantTable2.ConstantKeyValue(1207) * log3
                denom = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(1208) * logX + ConstantTable2.ConstantKeyValue(1209) * log2 - ConstantTable2.ConstantKeyValue(1210) * log3 + ConstantTable2.ConstantKeyValue(1211) * log4
                If denom = ConstantTable2.ConstantKeyValue(5) Then
                    lower = ConstantTable2.ConstantKeyValue(0)
                Else
                    exponent = Math.Exp(numer / denom)
                    lower = Math.Pow(ConstantTable2.ConstantKeyValue(20), -exponent)
                End If
                upper = ConstantTable2.ConstantKeyValue(0) - lower
            Else
                ' At or below ConstantKeyValue(5) all three outputs are ConstantKeyValue(11), and
                ' exponent is taken from NumericHelpers.Log10Safe of that same value.
                upper = ConstantTable2.ConstantKeyValue(11)
                lower = ConstantTable2.ConstantKeyValue(11)
                half = ConstantTable2.ConstantKeyValue(11)
                exponent = -NumericHelpers.Log10Safe(half)
            End If
        End If
        ' absX is no longer needed, so it serves as the temporary for the swap. For example, x =
        ' -a returns the a-values with upper and lower exchanged, which gives the left-tail area
        ' as upper.
        If x < ConstantTable2.ConstantKeyValue(5) Then
            absX = upper
            upper = lower
            lower = absX
        End If
    End Sub

    ''' <summary>
    ''' Orthant probability for limits h, k and correlation rho, written as labelled GoTo blocks. L3
    ''' to L4 handle rho equal to ConstantKeyValue(5) and degenerate correlation. L5 to L15 split
    ''' the general case into one series pass per nonzero limit, each adding an arctangent-series
    ''' term. L16 clamps the result into [ConstantKeyValue(5), ConstantKeyValue(0)].
    ''' </summary>
    Function BivariateNormalUpperOrthant(ByRef limitH As Double, ByRef limitK As Double, ByRef rho As Double) As Double
        '------------------------------------------------------------------------------------
        '
        '     BIVARIATE NORMAL INTEGRAL
        '
        Dim tolLimit, prevCount, seriesSum, count, s2, power, weight, expTerm, oneMinusRhoSq, tailK, tailH As Double
        Dim digits As Integer
        Dim prob, sumHK, work As Double
        Dim term, halfSq, ratioSq, tailValue, absRatio, contribution, sign, hSq As Double
        Dim pass As Integer
        Dim twiceTail, ratio, arg, product As Double
        Dim index As Integer
        Dim tolerance, sqrtRr As Double
        Dim twoPi As Double = ConstantTable2.ConstantKeyValue(269)
        sumHK = limitH + limitK
        prob = ConstantTable2.ConstantKeyValue(5)
        digits = ConstantTable2.ConstantHashValue(67)
        work = -limitH
        ' tailH and tailK are the normal CDFs at -h and -k, divided by ConstantKeyValue(8). The
        ' degenerate branches and the series passes reuse them.
        tailH = StandardNormalCdf(work) / ConstantTable2.ConstantKeyValue(8)
        work = -limitK
        tailK = StandardNormalCdf(work) / ConstantTable2.ConstantKeyValue(8)
        ' Zero correlation at L3 reduces to a scaled product of the two independent tails.
        If rho = ConstantTable2.ConstantKeyValue(5) Then GoTo L3
        oneMinusRhoSq = ConstantTable2.ConstantKeyValue(0) - rho * rho
        ' A negative 1 - rho² returns immediately, so this exit is the one path that skips the
        ' clamping at L16.
        If oneMinusRhoSq < ConstantTable2.ConstantKeyValue(5) Then
            BivariateNormalUpperOrthant = ConstantTable2.ConstantKeyValue(5)
            Exit Function
        End If
        ' Only the exactly degenerate case falls through. rho below ConstantKeyValue(5) gives the
        ' difference-type formula (used only when h + k is below ConstantKeyValue(5)), and the
        ' other sign goes to L4.
        If oneMinusRhoSq <> ConstantTable2.ConstantKeyValue(5) Then GoTo L5
        If Not (rho < ConstantTable2.ConstantKeyValue(5)) Then GoTo L4
        If Not (sumHK < ConstantTable2.ConstantKeyValue(5)) Then GoTo L16
        prob = ConstantTable2.ConstantKeyValue(8) * (tailH + tailK) - ConstantTable2.ConstantKeyValue(0)
        GoTo L16
L3:
        prob = ConstantTable2.ConstantKeyValue(50) * tailH * tailK
        GoTo L16
L4:
        ' With perfect positive correlation the result depends on the larger limit. The code
        ' doubles tailK when h - k is below ConstantKeyValue(5), and doubles tailH otherwise.
        If limitH - limitK < ConstantTable2.ConstantKeyValue(5) Then
            prob = tailK + tailK
            GoTo L16
        End If
        prob = tailH + tailH
        GoTo L16
L5:
        sqrtRr = Math.Sqrt(oneMinusRhoSq)
        If digits = ConstantTable2.ConstantHashValue(67) Then
            tolerance = twoPi * ConstantTable2.ConstantKeyValue(41) / ConstantTable2.ConstantKeyValue(8)
        Else
            tolerance = twoPi / ConstantTable2.ConstantKeyValue(8)
            For index = ConstantTable2.ConstantHashValue(1) To digits Step ConstantTable2.ConstantHashValue(1)
                tolerance /= ConstantTable2.ConstantKeyValue(20)
            Next
        End If
        ' When both limits equal ConstantKeyValue(5), the closed form Atan2Safe(rho, sqrt(1 -
        ' rho²)) / twoPi plus ConstantKeyValue(267) is used and no series runs.
        If limitH = ConstantTable2.ConstantKeyValue(5) Then
            If limitK <> ConstantTable2.ConstantKeyValue(5) Then GoTo L6
            prob = NumericHelpers.Atan2Safe(rho, sqrtRr) / twoPi + ConstantTable2.ConstantKeyValue(267)
            GoTo L16
        End If
        prob = tailH
        product = limitH * limitK
        ' Starts from tailH. Opposite-signed limits subtract ConstantKeyValue(11) first. When k
        ' equals ConstantKeyValue(5) and h does not, the code jumps to L7, so tailK is not added.
        If Not (product < ConstantTable2.ConstantKeyValue(5)) Then
            If product <> ConstantTable2.ConstantKeyValue(5) Then GoTo L6
            GoTo L7
        End If
        prob -= ConstantTable2.ConstantKeyValue(11)
L6:
        prob += tailK
        ' When h equals ConstantKeyValue(5), the h pass is skipped because ratio would divide by
        ' h, and only the k pass at L15 runs.
        If limitH = ConstantTable2.ConstantKeyValue(5) Then GoTo L15
L7:
        arg = -limitH
        ' ratio = (k/h - rho) / sqrt(1 - rho²) is the slope argument for the h pass, and arg
        ' starts as -h.
        ratio = (limitK / limitH - rho) / sqrtRr
        twiceTail = tailH + tailH
        pass = -1
L8:
        sign = ConstantTable2.ConstantKeyValue(49)
        contribution = ConstantTable2.ConstantKeyValue(5)
        If ratio <> ConstantTable2.ConstantKeyValue(5) Then
            ' absRatio compares |ratio| with ConstantKeyValue(0). If they are equal, a closed-form
            ' contribution built from twiceTail replaces the series.
            absRatio = Math.Abs(ratio) - ConstantTable2.ConstantKeyValue(0)
            If Not (absRatio < ConstantTable2.ConstantKeyValue(5)) Then
                If absRatio = ConstantTable2.ConstantKeyValue(5) Then
                    contribution = ratio * twiceTail * (ConstantTable2.ConstantKeyValue(0) - twiceTail) / ConstantTable2.ConstantKeyValue(8)
                    GoTo L14
                End If
                ' When |ratio| exceeds ConstantKeyValue(0), the code reflects: it flips sign,
                ' scales arg by ratio, inverts ratio, and corrects prob using the CDF at the new
                ' arg. The series below then always runs with a ratio of magnitude below
                ' ConstantKeyValue(0).
                sign = -sign
                arg *= ratio
                tailValue = StandardNormalCdf(arg)
                ratio = ConstantTable2.ConstantKeyValue(0) / ratio
                If ratio < ConstantTable2.ConstantKeyValue(5) Then prob += ConstantTable2.ConstantKeyValue(11)
                prob = prob - (twiceTail + tailValue) / ConstantTable2.ConstantKeyValue(8) + twiceTail * tailValue
            End If
            hSq = arg * arg
            ratioSq = ratio * ratio
            halfSq = hSq / ConstantTable2.ConstantKeyValue(8)
            expTerm = Math.Exp(-halfSq)
            weight = halfSq * expTerm
            ' Series state: power alternates sign and grows by ratio² per term, weight follows
            ' halfSq^n·exp(-halfSq)/n!, and s2 subtracts each weight in turn. prevCount + count
            ' forms the odd divisor of each term.
            power = ConstantTable2.ConstantKeyValue(0)
            s2 = power - expTerm
            count = power
            seriesSum = ConstantTable2.ConstantKeyValue(5)
            prevCount = seriesSum
            tolLimit = Math.Abs(tolerance / ratio)
            GoTo L13
L12:
            prevCount = count
            count += ConstantTable2.ConstantKeyValue(0)
            s2 -= weight
            weight = weight * halfSq / count
            power = -power * ratioSq
L13:
            term = power * s2 / (prevCount + count)
            seriesSum += term
            ' Adds terms until one falls to tolLimit or below. The loop has no iteration cap, so
            ' termination relies on the terms shrinking.
            If Math.Abs(term) - tolLimit > ConstantTable2.ConstantKeyValue(5) Then GoTo L12
            work = ConstantTable2.ConstantKeyValue(0)
            ' Each pass contributes (Atan2Safe(ratio, ConstantKeyValue(0)) - ratio*seriesSum) /
            ' twoPi, scaled by sign, which the reflection step may have flipped.
            contribution = (NumericHelpers.Atan2Safe(ratio, work) - ratio * seriesSum) / twoPi
L14:
            prob += sign * contribution
        End If
        If pass >= ConstantTable2.ConstantHashValue(0) OrElse limitK = ConstantTable2.ConstantKeyValue(5) Then GoTo L16
L15:
        arg = -limitK
        ratio = (limitH / limitK - rho) / sqrtRr
        twiceTail = tailK + tailK
        pass = ConstantTable2.ConstantHashValue(1)
        GoTo L8
L16:
        ' Rounding in the series can push the sum slightly outside the probability range, so it is
        ' clamped to ConstantKeyValue(5) below and ConstantKeyValue(0) above.
        If prob < ConstantTable2.ConstantKeyValue(5) Then prob = ConstantTable2.ConstantKeyValue(5)
        If prob - ConstantTable2.ConstantKeyValue(0) > ConstantTable2.ConstantKeyValue(5) Then prob = ConstantTable2.ConstantKeyValue(0)
        BivariateNormalUpperOrthant = prob
    End Function

    ''' <summary>
    ''' Inverse of StandardNormalCdf. It starts from the rational estimate in LoadCoefficients and
    ''' refines it with higher-order Newton steps. Targets at or beyond the two table bounds return
    ''' fixed values without iterating.
    ''' </summary>
    Function StandardNormalQuantileCappedTolerance(ByRef p As Double) As Double
        '------------------------------------------------------------------------
        '
        '     INVERSE NORMAL CDF BY NEWTON ITERATION
        Dim delta, correction, stepValue, density, cdf, errorValue, estimate, tolerance As Double
        Dim result As Double
        Dim iteration As Integer
        Dim target As Double
        ' maxIter bounds the Newton loop in case the error never drops below tolerance.
        Dim maxIter As Integer = ConstantTable2.ConstantHashValue(149)
        tolerance = GlobalState.IterationTolerance
        ' The shared tolerance is capped at ConstantKeyValue(679), so a loose global setting still
        ' gives at least that accuracy.
        If tolerance > ConstantTable2.ConstantKeyValue(679) Then tolerance = ConstantTable2.ConstantKeyValue(679)
        target = p
        ' Targets at or beyond the two bounds return ConstantKeyValue(313) or ConstantKeyValue(90)
        ' directly, so LoadCoefficients and the iteration only see p strictly between them.
        If target >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(313)
        ElseIf target <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(90)
        Else
            Call LoadCoefficients(target, estimate)
            iteration = ConstantTable2.ConstantHashValue(0)
            Do
                iteration = iteration + ConstantTable2.ConstantHashValue(1)
                cdf = StandardNormalCdf(estimate)
                ' errorValue is measured before this step's update. The exit test therefore judges
                ' the previous estimate, and one more correction is already applied when the loop
                ' exits.
                errorValue = p - cdf
                density = ConstantTable2.ConstantKeyValue(1180) * Math.Exp(-estimate / ConstantTable2.ConstantKeyValue(8) * estimate)
                stepValue = errorValue / density
                ' stepValue is the plain Newton step error/density. correction and delta add
                ' curvature terms in estimate and stepValue, so each pass corrects beyond first
                ' order.
                correction = (ConstantTable2.ConstantKeyValue(8) * estimate * estimate + ConstantTable2.ConstantKeyValue(0)) * stepValue / ConstantTable2.ConstantKeyValue(51)
                delta = ((estimate + correction) * stepValue / ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(0)) * stepValue
                estimate += delta
            Loop Until Math.Abs(errorValue) < tolerance Or If(iteration < maxIter, 1, 0) = ConstantTable2.ConstantHashValue(0)
            result = estimate
        End If
        StandardNormalQuantileCappedTolerance = result
    End Function

    ''' <summary>
    ''' Same iteration as StandardNormalQuantileCappedTolerance, but here the shared tolerance is used without a cap.
    ''' </summary>
    Function StandardNormalQuantile(ByRef p As Double) As Double
        '------------------------------------------------------------------------
        '
        '     INVERSE NORMAL CDF BY NEWTON ITERATION
        Dim result, delta, correction, stepValue, density, cdf, errorValue, estimate, target, tolerance As Double
        Dim iteration As Integer
        Dim maxIter As Integer = ConstantTable2.ConstantHashValue(149)
        ' Unlike the capped variant, any GlobalState.IterationTolerance is used as given. A loose
        ' value can stop the loop after the first, unconditional step.
        tolerance = GlobalState.IterationTolerance
        target = p
        If target >= ConstantTable2.ConstantKeyValue(0) Then
            result = ConstantTable2.ConstantKeyValue(313)
        ElseIf target <= ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(90)
        Else
            ' The starting estimate comes from LoadCoefficients, which also overwrites the
            ' module-level coefficient fields on every call.
            Call LoadCoefficients(target, estimate)
            iteration = ConstantTable2.ConstantHashValue(0)
            Do
                iteration = iteration + ConstantTable2.ConstantHashValue(1)
                cdf = StandardNormalCdf(estimate)
                errorValue = p - cdf
                density = ConstantTable2.ConstantKeyValue(1180) * Math.Exp(-estimate / ConstantTable2.ConstantKeyValue(8) * estimate)
                stepValue = errorValue / density
                correction = (ConstantTable2.ConstantKeyValue(8) * estimate * estimate + ConstantTable2.ConstantKeyValue(0)) * stepValue / ConstantTable2.ConstantKeyValue(51)
                delta = ((estimate + correction) * stepValue / ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(0)) * stepValue
                estimate += delta
            Loop Until Math.Abs(errorValue) < tolerance Or If(iteration < maxIter, 1, 0) = ConstantTable2.ConstantHashValue(0)
            result = estimate
        End If
        StandardNormalQuantile = result
    End Function

    ''' <summary>
    ''' Writes an initial quantile estimate into z. Probabilities outside ConstantKeyValue(32) to
    ''' ConstantKeyValue(287) get fixed values. Otherwise a central or a tail rational fit is chosen
    ''' by the distance of p from ConstantKeyValue(11).
    ''' </summary>
    Sub LoadCoefficients(ByRef p As Double, ByRef z As Double)
        '-----Inverse Normal CDF (rational approximation)
        If p > ConstantTable2.ConstantKeyValue(287) Then
            z = ConstantTable2.ConstantKeyValue(161)
            Exit Sub
        End If
        If p < ConstantTable2.ConstantKeyValue(32) Then
            z = ConstantTable2.ConstantKeyValue(1212)
            Exit Sub
        End If
        ' Coefficients are reloaded on every call rather than kept in constants, so the fields
        ' always match ConstantTable2 before use.
        NumCoeffA = ConstantTable2.ConstantKeyValue(1213)
        NumCoeffB = ConstantTable2.ConstantKeyValue(1214)
        NumCoeffC = ConstantTable2.ConstantKeyValue(1215)
        NumCoeffD = ConstantTable2.ConstantKeyValue(1216)
        DenCoeffA = ConstantTable2.ConstantKeyValue(1217)
        DenCoeffB = ConstantTable2.ConstantKeyValue(1218)
        DenCoeffC = ConstantTable2.ConstantKeyValue(1219)
        DenCoeffD = ConstantTable2.ConstantKeyValue(1220)
        NumCoeffF = ConstantTable2.ConstantKeyValue(1221)
        NumCoeffG = ConstantTable2.ConstantKeyValue(1222)
        NumCoeffH = ConstantTable2.ConstantKeyValue(1223)
        NumCoeffI = ConstantTable2.ConstantKeyValue(1224)
        DenCoeffE = ConstantTable2.ConstantKeyValue(1225)
        DenCoeffF = ConstantTable2.ConstantKeyValue(1226)
        CenteredArgument = p - ConstantTable2.ConstantKeyValue(11)
        ' The central fit is centred argument times a polynomial in its square, over a polynomial
        ' in its square. It is therefore odd in p - ConstantKeyValue(11), so mirrored
        ' probabilities give estimates of opposite sign.
        Do While Math.Abs(CenteredArgument) <= ConstantTable2.ConstantKeyValue(1227)
            SquaredArgument = CenteredArgument * CenteredArgument
            RationalValue = CenteredArgument * (((NumCoeffD * SquaredArgument + NumCoeffC) * SquaredArgument + NumCoeffB) * SquaredArgument + NumCoeffA)
            z = RationalValue / ((((DenCoeffD * SquaredArgument + DenCoeffC) * SquaredArgument + DenCoeffB) * SquaredArgument + DenCoeffA) * SquaredArgument + ConstantTable2.ConstantKeyValue(0))
            ' The last step overwrites CenteredArgument with a table value, so the loop condition
            ' is then tested on that value instead of on p.
            CenteredArgument = ConstantTable2.ConstantKeyValue(11)
        Loop
        ' CenteredArgument is recomputed from p here because the first loop may have overwritten
        ' it.
        CenteredArgument = p - ConstantTable2.ConstantKeyValue(11)
        Do While Math.Abs(CenteredArgument) > ConstantTable2.ConstantKeyValue(1227)
            SquaredArgument = p
            ' SquaredArgument takes the smaller tail area: p on the low side, ConstantKeyValue(0)
            ' - p on the high side. Then p and ConstantKeyValue(0) - p yield the same root-log
            ' value.
            If CenteredArgument > ConstantTable2.ConstantKeyValue(5) Then SquaredArgument = ConstantTable2.ConstantKeyValue(0) - p
            SquaredArgument = Math.Sqrt(-Math.Log(SquaredArgument))
            RationalValue = ((NumCoeffI * SquaredArgument + NumCoeffH) * SquaredArgument + NumCoeffG) * SquaredArgument + NumCoeffF
            ' The tail fit is a cubic over a quadratic in sqrt(-log(tail)). Its sign is flipped
            ' below the centre, so the estimate falls on the correct side.
            z = RationalValue / ((DenCoeffF * SquaredArgument + DenCoeffE) * SquaredArgument + ConstantTable2.ConstantKeyValue(0))
            If CenteredArgument < ConstantTable2.ConstantKeyValue(5) Then z = -z
            CenteredArgument = ConstantTable2.ConstantKeyValue(5)
        Loop
    End Sub


    ''' <summary>
    ''' Gets the error function from RegularizedLowerGamma(x², ConstantKeyValue(11)). Squaring drops
    ''' the sign, so it is restored for x below ConstantKeyValue(5), which makes the result odd in
    ''' x.
    ''' </summary>
    Function ErrorFunction(ByRef x As Double) As Double
        Dim value, weight As Double
        Dim xSquared As Double = x * x
        weight = ConstantTable2.ConstantKeyValue(11)
        value = RegularizedLowerGamma(xSquared, weight)
        If x < ConstantTable2.ConstantKeyValue(5) Then value = -value
        ErrorFunction = value
    End Function

    Function StudentTCdf(ByRef t As Double, ByRef degrees As Double) As Double
        '------------------------------------------------------------------------------------------
        '
        '     PROBABILITY FOR STUDENT T
        '
        '     DEGREES=DEGREES OF FREEDOM
        Dim ratio, half, prob As Double
        Dim halfDf As Double
        ' degrees is copied so that the zero replacement does not write back through the ByRef
        ' argument.
        Dim dfValue As Double = degrees
        If dfValue = ConstantTable2.ConstantKeyValue(5) Then dfValue = ConstantTable2.ConstantKeyValue(206)
        ' Above ConstantKeyValue(57) degrees of freedom, the normal CDF stands in for the t CDF
        ' and the beta evaluation is skipped.
        If dfValue > ConstantTable2.ConstantKeyValue(57) Then
            prob = StandardNormalCdf(t)
        Else
            halfDf = dfValue / ConstantTable2.ConstantKeyValue(8)
            half = ConstantTable2.ConstantKeyValue(11)
            ratio = dfValue / (dfValue + t * t)
            prob = IncompleteBetaRatio(ratio, halfDf, half)
            If t >= ConstantTable2.ConstantKeyValue(5) Then
                prob = ConstantTable2.ConstantKeyValue(0) - prob + prob / ConstantTable2.ConstantKeyValue(8)
            Else
                prob /= ConstantTable2.ConstantKeyValue(8)
            End If
        End If
        StudentTCdf = prob
    End Function

    Function StudentTDensity(ByRef t As Double, ByRef degrees As Double) As Double
        '------------------------------------------------------------------------------
        '
        '     STUDENT T DENSITY FUNCTION
        '     DEGREES=DEGREES OF FREEDOM
        Dim density, halfDfPlus As Double
        Dim dfValue As Double = degrees
        Dim logGammaTop, logPower, logScale, logGammaHalf, halfDf As Double
        ' The density is assembled in logs as lgamma((df+1)/2) - (df+1)/2·log(1 + t²/df) -
        ' log(df·ConstantKeyValue(228))/2 - lgamma(df/2) and exponentiated once. This avoids
        ' forming gamma values directly, which overflow Double for large arguments.
        halfDfPlus = (dfValue + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
        logGammaTop = NumericHelpers.LogGamma(halfDfPlus)
        ' dfValue divides t*t here, so degrees must be nonzero. This function does not apply
        ' StudentTCdf's zero replacement.
        logPower = -halfDfPlus * Math.Log(ConstantTable2.ConstantKeyValue(0) + t * t / dfValue)
        logScale = Math.Log(dfValue * ConstantTable2.ConstantKeyValue(228)) / ConstantTable2.ConstantKeyValue(8)
        halfDf = dfValue / ConstantTable2.ConstantKeyValue(8)
        logGammaHalf = NumericHelpers.LogGamma(halfDf)
        density = Math.Exp(logGammaTop + logPower - logScale - logGammaHalf)
        StudentTDensity = density
    End Function


End Module
