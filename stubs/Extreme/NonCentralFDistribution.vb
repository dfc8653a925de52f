' Small working replacement for the Extreme Optimization numerical library.
' The program calls exactly one thing from it:
'     New Extreme.Statistics.Distributions.NonCentralFDistribution(df1, df2, ncp).ProbabilityDensityFunction(x)
' (ApproximationMath.NoncentralFDensity, with Double arguments). This file gives that type and
' member, written from the callers' usage on top of MathNet.Numerics (central F density,
' log-gamma, log-beta). The other Extreme namespaces the program imports are in Namespaces.vb.

Imports MathNet.Numerics
Imports MathNet.Numerics.Distributions

Namespace Extreme.Statistics.Distributions

    ''' <summary>
    ''' Non-central F distribution with numerator degrees of freedom d1, denominator degrees of
    ''' freedom d2 and non-centrality lambda (the Poisson mean of the mixture is lambda / 2).
    ''' Only the density is provided.
    ''' </summary>
    Public NotInheritable Class NonCentralFDistribution

        Private ReadOnly _df1 As Double
        Private ReadOnly _df2 As Double
        Private ReadOnly _ncp As Double

        ' Relative size below which a term no longer changes the sum, and a cap on the number of
        ' terms taken on each side of the peak.
        Private Const RelativeTolerance As Double = 1.0E-17
        Private Const MaxTerms As Integer = 1000000

        Public Sub New(numeratorDegreesOfFreedom As Double, denominatorDegreesOfFreedom As Double, noncentrality As Double)
            If Not (numeratorDegreesOfFreedom > 0.0) OrElse Double.IsInfinity(numeratorDegreesOfFreedom) Then Throw New ArgumentOutOfRangeException(NameOf(numeratorDegreesOfFreedom))
            If Not (denominatorDegreesOfFreedom > 0.0) OrElse Double.IsInfinity(denominatorDegreesOfFreedom) Then Throw New ArgumentOutOfRangeException(NameOf(denominatorDegreesOfFreedom))
            If Not (noncentrality >= 0.0) OrElse Double.IsInfinity(noncentrality) Then Throw New ArgumentOutOfRangeException(NameOf(noncentrality))
            _df1 = numeratorDegreesOfFreedom
            _df2 = denominatorDegreesOfFreedom
            _ncp = noncentrality
        End Sub

        ''' <summary>
        ''' Density at x. With y = d1 x / (d1 x + d2), a = d1/2 + k and b = d2/2 the density is the
        ''' Poisson(lambda/2)-weighted sum over k of the Beta(a, b) density at y, times the Jacobian
        ''' d1 d2 / (d1 x + d2)^2. Successive terms have the ratio
        ''' r(k) = (lambda/2) y (a + b) / ((k + 1) a), which falls as k grows, so the terms rise to
        ''' one peak and then fall. The peak is found in closed form, its term is evaluated once in
        ''' logs, and the sum walks outward from it with the ratio.
        ''' </summary>
        Public Function ProbabilityDensityFunction(x As Double) As Double
            If Double.IsNaN(x) Then Return Double.NaN
            If x < 0.0 OrElse Double.IsPositiveInfinity(x) Then Return 0.0

            Dim d1 As Double = _df1
            Dim d2 As Double = _df2
            Dim halfLambda As Double = _ncp / 2.0
            Dim c As Double = d1 / 2.0
            Dim b As Double = d2 / 2.0

            If x = 0.0 Then
                ' Only the k = 0 term can be non-zero at the origin.
                If c < 1.0 Then Return Double.PositiveInfinity
                If c > 1.0 Then Return 0.0
                ' d1 = 2: Beta(0; 1, b) = b, Jacobian d1 / d2.
                Return Math.Exp(-halfLambda) * b * d1 / d2
            End If
            If halfLambda = 0.0 Then Return FisherSnedecor.PDF(d1, d2, x)

            Dim logS As Double = Math.Log(d1 * x + d2)
            Dim logY As Double = Math.Log(d1 * x) - logS           ' ln y
            Dim log1mY As Double = Math.Log(d2) - logS             ' ln (1 - y), without cancellation
            Dim hy As Double = halfLambda * Math.Exp(logY)

            ' Peak: the smallest k with r(k) <= 1, i.e. k^2 + k (c + 1 - hy) + c - hy (c + b) >= 0.
            Dim p As Double = c + 1.0 - hy
            Dim q As Double = c - hy * (c + b)
            Dim root As Double = (-p + Math.Sqrt(Math.Max(0.0, p * p - 4.0 * q))) / 2.0
            Dim peak As Long = 0
            If root > 0.0 Then peak = CLng(Math.Min(Math.Ceiling(root), 1.0E+15))

            Dim a As Double = c + peak
            Dim logPeak As Double = -halfLambda + peak * Math.Log(halfLambda) - SpecialFunctions.GammaLn(peak + 1.0) +
                                    (a - 1.0) * logY + (b - 1.0) * log1mY - SpecialFunctions.BetaLn(a, b) +
                                    Math.Log(d1) + Math.Log(d2) - 2.0 * logS

            ' sum = total of term(k) / term(peak).
            Dim sum As Double = 1.0
            Dim term As Double = 1.0
            Dim k As Long = peak
            For i As Integer = 1 To MaxTerms
                Dim ak As Double = c + k
                term *= hy * (ak + b) / ((k + 1) * ak)
                k += 1
                sum += term
                If term <= RelativeTolerance * sum Then Exit For
            Next
            term = 1.0
            k = peak
            For i As Integer = 1 To MaxTerms
                If k = 0 Then Exit For
                Dim ak As Double = c + (k - 1)
                term *= (k * ak) / (hy * (ak + b))
                k -= 1
                sum += term
                If term <= RelativeTolerance * sum Then Exit For
            Next
            Return Math.Exp(logPeak + Math.Log(sum))
        End Function

    End Class

End Namespace
