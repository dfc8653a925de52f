Imports PASS_2025

''' <summary>
''' The one-way ANOVA power of PanelPowerCalc.ComputeOneWayPower (key 722) as that routine
''' takes it: the critical value is the (1 - alpha) point of the central F (NoncentralFQuantile
''' with non-centrality 0) and the power is 1 - NoncentralFCdf(critical value, G - 1, N - G,
''' N f^2). The numbers were worked out without the program (python3 mpmath: the noncentral F
''' distribution function as the Poisson(lambda/2) mixture of regularized incomplete beta functions,
''' its critical value by root search), for group means 10, 12, 14, sigma 4 (f^2 = 1/6); the same
''' chain gives 5.488117768 / 0.218521 at alpha 0.01 and 3.158842719 / 0.793312 for N 60.
''' </summary>
Public Class MeansProcedureTests

    <Fact>
    Public Sub OneWayFTestPowerAgreesWithTheNoncentralF()
        ' Three groups of 10 (N 30), alpha 0.05.
        Dim alpha As Double = 0.05, totalN As Double = 30
        Dim groups As Double = 3
        Dim df1 As Double = groups - 1
        Dim df2 As Double = totalN - groups
        Dim confidence As Double = 1 - alpha
        Dim lambda As Double = totalN / 6

        Dim fCrit As Double = CDbl(ApproximationMath.NoncentralFQuantile(confidence, df1, df2, 0.0))
        Dim result As Double = 1 - ApproximationMath.NoncentralFCdf(fCrit, df1, df2, lambda)

        Assert.Equal(3.354130829, fCrit, 6)
        Assert.Equal(0.457992275183, result, 6)
    End Sub

    ''' <summary>
    ''' The t quantile of the t-test routines (ApproximationMath.StudentTQuantile: the inverse
    ''' incomplete beta I^-1(2p - 1; 1/2, df/2) turned into t) with the tolerance the start gives:
    ''' the series under it must end. mpmath: the root of the t distribution function (the
    ''' chi-mixture integral of the normal) gives t(0.975, 18) = 2.100922040241 and t(0.95, 38) =
    ''' 1.685954460167; the t distribution function at 2.100922040241 (18 df) is 0.975; the noncentral t
    ''' distribution function (the same integral with the normal shifted by the noncentrality) gives
    ''' the power 0.657318789549 above t(0.975, 18) at noncentrality 2.5.
    ''' </summary>
    <Fact>
    Public Sub TheTTestQuantileAndPowerEndAndAgreeAfterTheStart()
        ProgramUnderTest.StartBehindTheGate()

        Assert.Equal(2.100922040241, ApproximationMath.StudentTQuantile(0.975, 18.0), 9)
        Assert.Equal(1.685954460167, ApproximationMath.StudentTQuantile(0.95, 38.0), 9)
        ' Back through the t probability (the power routines' NoncentralTCdf, shift 0).
        Assert.Equal(0.975, ApproximationMath.NoncentralTCdf(2.100922040241, 18.0, 0.0), 9)
        ' Two-sample t test, 10 a group (18 df), noncentrality 2.5, alpha 0.025 upper: the power is
        ' the noncentral t tail above the quantile.
        Dim tCrit As Double = ApproximationMath.StudentTQuantile(0.975, 18.0)
        Assert.Equal(0.657318789549, 1 - ApproximationMath.NoncentralTCdf(tCrit, 18.0, 2.5), 9)
    End Sub

    ''' <summary>
    ''' Group-sequential spending with a skipped look (BoundaryCalculator.ComputeCumulativeSpend, the
    ''' spending step of ComputeBoundaryDeltas): a skipped look carries the cumulative alpha of the
    ''' look before it, so it spends nothing. Pocock-type spending alpha*ln(1 + (e - 1)t), 0.05 over
    ''' two sides, looks at 1/3, 2/3, 1, look 2 skipped. mpmath: 0.05*ln(1 + (e - 1)/3) =
    ''' 0.022641621263; the last look spends 0.05 - 0.022641621263 = 0.027358378737 (an independent
    ''' recursive integration puts the bounds at 2.2794 and 2.1381 for looks 1 and 3).
    ''' </summary>
    <Fact>
    Public Sub ASkippedLookOfATwoSidedDesignSpendsNoAlpha()
        Dim cust(3) As Double, spendCum(3) As Double, spendInc(3) As Double
        Dim info() As Double = {0, 1.0 / 3, 2.0 / 3, 1.0}
        Dim skipped() As Integer = {0, 2}
        BoundaryCalculator.ComputeCumulativeSpend(2, 0.0, cust, 3, 1, skipped, 0.05, 2.0, info, spendCum, spendInc, 0.000000000001)

        Assert.Equal(0.022641621263, spendCum(2), 9)
        Assert.Equal(0.0, spendInc(2), 12)
        Assert.Equal(0.05, spendCum(3), 12)
        Assert.Equal(0.027358378737, spendInc(3), 9)
    End Sub

End Class
