Imports Xunit
Imports PASS_2025

''' <summary>
''' ApproximationMath.NoncentralFDensity, as the F-test pricing solvers call it, against
''' values worked out here without the program: the central F density in closed form when the
''' non-centrality is 0, and for a non-zero non-centrality the Poisson(ncp/2) mixture of scaled
''' central F densities, summed term by term. Its integral over x must be 1.
''' </summary>
Public Class NoncentralFTests

    ''' <summary>ln Gamma(z), z &gt; 0 (Lanczos, g = 7, nine terms).</summary>
    Private Shared Function LogGamma(ByVal z As Double) As Double
        Dim c As Double() = {0.99999999999980993, 676.5203681218851, -1259.1392167224028, 771.32342877765313,
            -176.61502916214059, 12.507343278686905, -0.13857109526572012, 0.0000099843695780195716, 0.00000015056327351493116}
        If z < 0.5 Then Return Math.Log(Math.PI / Math.Sin(Math.PI * z)) - LogGamma(1 - z)
        z -= 1
        Dim sum As Double = c(0)
        For i As Integer = 1 To 8
            sum += c(i) / (z + i)
        Next
        Dim t As Double = z + 7.5
        Return 0.5 * Math.Log(2 * Math.PI) + (z + 0.5) * Math.Log(t) - t + Math.Log(sum)
    End Function

    ''' <summary>Central F density in closed form.</summary>
    Private Shared Function CentralF(ByVal x As Double, ByVal d1 As Double, ByVal d2 As Double) As Double
        Dim logB As Double = LogGamma(d1 / 2) + LogGamma(d2 / 2) - LogGamma((d1 + d2) / 2)
        Return Math.Exp(d1 / 2 * Math.Log(d1) + d2 / 2 * Math.Log(d2) + (d1 / 2 - 1) * Math.Log(x) -
                        (d1 + d2) / 2 * Math.Log(d2 + d1 * x) - logB)
    End Function

    ''' <summary>
    ''' Non-central F density as sum over k of Poisson(k; ncp/2) times the density of
    ''' (d1 + 2k)/d1 times a central F(d1 + 2k, d2) variable.
    ''' </summary>
    Private Shared Function MixtureF(ByVal x As Double, ByVal d1 As Double, ByVal d2 As Double, ByVal ncp As Double) As Double
        Dim sum As Double = 0
        For k As Integer = 0 To 400
            Dim dk As Double = d1 + 2 * k
            Dim logWeight As Double = -ncp / 2 + k * Math.Log(ncp / 2) - LogGamma(k + 1)
            sum += Math.Exp(logWeight) * d1 / dk * CentralF(d1 * x / dk, dk, d2)
        Next
        Return sum
    End Function

    Private Shared Function Density(ByVal x As Double, ByVal d1 As Double, ByVal d2 As Double, ByVal ncp As Double) As Double
        Return ApproximationMath.NoncentralFDensity(x, d1, d2, ncp)
    End Function

    <Theory>
    <InlineData(0.3, 3.0, 10.0)>
    <InlineData(1.7, 5.0, 24.0)>
    <InlineData(4.0, 1.0, 7.0)>
    Public Sub WithoutNoncentralityItIsTheCentralFDensity(ByVal x As Double, ByVal d1 As Double, ByVal d2 As Double)
        Dim expected As Double = CentralF(x, d1, d2)
        Assert.Equal(expected, Density(x, d1, d2, 0.0), 12)
    End Sub

    <Theory>
    <InlineData(0.5, 3.0, 10.0, 2.5)>
    <InlineData(2.2, 4.0, 30.0, 12.0)>
    <InlineData(6.0, 2.0, 15.0, 40.0)>
    <InlineData(0.05, 1.0, 5.0, 0.7)>
    Public Sub WithNoncentralityItIsThePoissonMixture(ByVal x As Double, ByVal d1 As Double, ByVal d2 As Double, ByVal ncp As Double)
        Dim expected As Double = MixtureF(x, d1, d2, ncp)
        Assert.InRange(Density(x, d1, d2, ncp), expected * (1 - 0.000000001), expected * (1 + 0.000000001))
    End Sub

    <Fact>
    Public Sub TheDensityIntegratesToOne()
        ' x = u / (1 - u) maps (0, 1) onto (0, infinity); composite Simpson in u.
        Const n As Integer = 4000
        Dim total As Double = 0
        For i As Integer = 1 To n - 1
            Dim u As Double = i / n
            Dim x As Double = u / (1 - u)
            total += If(i Mod 2 = 1, 4, 2) * Density(x, 4.0, 20.0, 6.5) / ((1 - u) * (1 - u))
        Next
        total /= 3 * n
        Assert.Equal(1.0, total, 6)
    End Sub

    <Fact>
    Public Sub ArgumentsOutsideTheDomainGiveZero()
        Assert.Equal(0.0, Density(-0.5, 3.0, 10.0, 1.0))
        Assert.Equal(0.0, Density(1.0, 0.0, 10.0, 1.0))
        Assert.Equal(0.0, Density(1.0, 3.0, -2.0, 1.0))
        Assert.Equal(0.0, Density(1.0, 3.0, 10.0, -0.1))
    End Sub

    ''' <summary>
    ''' ApproximationMath.SquaredMultipleCorrelationCdf, the distribution function of the squared
    ''' multiple correlation, with a small population value (mixture mode 0) must sum the whole
    ''' negative-binomial mixture of beta integrals, not stop after the first forward term. Expected
    ''' values: sum over k of Gamma(d/2 + k) / (k! Gamma(d/2)) rho^k (1 - rho)^(d/2) I_x(p/2 + k, (d - p)/2),
    ''' d = n - 1, summed to k = 400 with mpmath (30 digits).
    ''' </summary>
    <Theory>
    <InlineData(20, 2, 0.1, 0.02, 0.527988735583157)>
    <InlineData(20, 2, 0.3, 0.02, 0.926906872306880)>
    <InlineData(30, 3, 0.05, 0.01, 0.255917239283629)>
    Public Sub SquaredMultipleCorrelationSumsTheWholeMixture(ByVal n As Integer, ByVal p As Integer, ByVal x As Double, ByVal rho As Double, ByVal expected As Double)
        Assert.Equal(expected, ApproximationMath.SquaredMultipleCorrelationCdf(n, p, x, rho, 0.0000000001, 1000), 8)
    End Sub

End Class
