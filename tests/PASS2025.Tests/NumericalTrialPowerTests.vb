Imports Xunit
Imports PASS_2025

''' <summary>
''' The numerical modules written for the calculations, checked against independent values: the
''' closed formulas of the standard errors, the constrained maximum-likelihood proportions found
''' by a direct search of the log-likelihood, published normal-score and normal-probability tables,
''' and the generic root searches and integrals of NumericalMethods, which dispatch on the objective
''' code a procedure registers (the test registers its own objectives under codes no procedure uses
''' and calls the solvers with the arguments the procedures pass).
''' </summary>
Public Class NumericalTrialPowerTests

    <Fact>
    Public Sub StandardErrorsFollowTheTextbookFormulas()
        ' With a ratio, as PowerCalculations10 passes its margin.
        Assert.Equal(Math.Sqrt(0.21 / 40 + 2.25 * 0.16 / 60), TrialPowerCalculator.ComputeStandardError(0.3, 0.2, 40.0, 60.0, 1.5), 12)
        ' With ConstantKeyValue(49), as PowerCalculations13 passes it (pooled proportion 0.24).
        Assert.Equal(0.0871779788708135, TrialPowerCalculator.ComputeStandardError(0.24, 0.24, 40.0, 60.0, ConstantTable2.ConstantKeyValue(49)), 12)
        Assert.Equal(Math.Sqrt(1 / (40 * 0.21) + 1 / (60 * 0.16)), TrialPowerCalculator.ComputeRelativeStdError(0.3, 0.2, 40.0, 60.0), 12)
    End Sub

    Private Shared Function LogLik(ByVal n1 As Double, ByVal n2 As Double, ByVal p1 As Double, ByVal p2 As Double, ByVal q1 As Double, ByVal q2 As Double) As Double
        Return n1 * (p1 * Math.Log(q1) + (1 - p1) * Math.Log(1 - q1)) + n2 * (p2 * Math.Log(q2) + (1 - p2) * Math.Log(1 - q2))
    End Function

    <Theory>
    <InlineData(0, 50.0, 50.0, 0.6, 0.7, -0.2)>
    <InlineData(0, 40.0, 80.0, 0.35, 0.3, 0.1)>
    <InlineData(1, 50.0, 50.0, 0.6, 0.7, 0.8)>
    <InlineData(1, 40.0, 100.0, 0.25, 0.2, 1.5)>
    <InlineData(2, 50.0, 50.0, 0.6, 0.7, 0.5)>
    <InlineData(2, 40.0, 100.0, 0.25, 0.2, 2.5)>
    Public Sub BoundaryRootsMaximiseTheLikelihoodOnTheNull(ByVal mode As Integer, ByVal n1 As Double, ByVal n2 As Double, ByVal p1 As Double, ByVal p2 As Double, ByVal nullValue As Double)
        Dim r1 As Double, r2 As Double
        TrialPowerCalculator.SolveBoundaryRoots(mode, n1, n2, p1, p2, nullValue, r1, r2)
        ' On the null boundary.
        Select Case mode
            Case 0 : Assert.Equal(nullValue, r1 - r2, 10)
            Case 1 : Assert.Equal(nullValue, r1 / r2, 10)
            Case Else : Assert.Equal(nullValue, r1 * (1 - r2) / (r2 * (1 - r1)), 8)
        End Select
        ' No point of the boundary has a larger likelihood (direct search over p2).
        Dim best As Double = LogLik(n1, n2, p1, p2, r1, r2)
        For k As Integer = 1 To 9999
            Dim q2 As Double = k / 10000.0, q1 As Double
            Select Case mode
                Case 0 : q1 = q2 + nullValue
                Case 1 : q1 = q2 * nullValue
                Case Else : q1 = q2 * nullValue / (1 + q2 * (nullValue - 1))
            End Select
            If q1 > 0 AndAlso q1 < 1 Then Assert.True(LogLik(n1, n2, p1, p2, q1, q2) <= best + 0.000000001)
        Next k
    End Sub

    <Fact>
    Public Sub ClusterSizesRoundUpAndApplyTheDesignEffect()
        Dim clusters, clusterSize, totalSize, effectiveSize As Double
        TrialPowerCalculator.ComputeBoundedRatio(4.2, -1.0, 20.0, -1.0, 0.05, clusters, clusterSize, totalSize, effectiveSize)
        Assert.Equal(5.0, clusters)
        Assert.Equal(20.0, clusterSize)
        Assert.Equal(100.0, totalSize)
        Assert.Equal(100 / 1.95, effectiveSize, 10)
    End Sub

    <Fact>
    Public Sub ClusterTwoProportionPowerWeightsEachArmByItsOwnClusters()
        ' K1 = 10 and K2 = 20 clusters of 20 (200 and 400 subjects), ICC 0.05, P1 0.3 against P2
        ' 0.2, two-sided alpha 0.05. Expected (mpmath): Phi((0.1 - 1.96 * sqrt(V0)) / sqrt(V1)),
        ' V0 = 1.95 * pbar(1 - pbar)(1/200 + 1/400) with pbar = (200 * 0.3 + 400 * 0.2) / 600,
        ' V1 = 1.95 * (0.21/200 + 0.16/400).
        Dim pp As New PowerTypes.P2Type
        pp.K1 = 10 : pp.K2 = 20 : pp.M1 = 20 : pp.ICC = 0.05
        pp.P1 = 0.3 : pp.P2 = 0.2 : pp.Alpha = 0.05
        Dim pass As New PowerTypes.PassP2Type
        ReDim pass.T(0)
        TrialCalculations.ComputeTrialPower(pp, pass, Nothing)
        Assert.Equal(0.4981186, pp.PowerTrial, 5)
    End Sub

    <Fact>
    Public Sub NormalScoresMatchTheTables()
        Dim scores As Double() = Nothing
        ApproximationMath.ComputeNormalScores(5, scores)
        ' Expected normal order statistics for n = 5: 1.16296, 0.49502, 0.
        Assert.Equal(-1.16296, scores(1), 5)
        Assert.Equal(-0.49502, scores(2), 5)
        Assert.Equal(0.0, scores(3), 10)
        Assert.Equal(1.16296, scores(5), 5)
        ApproximationMath.ComputeNormalScores(2, scores)
        Assert.Equal(1 / Math.Sqrt(Math.PI), scores(2), 8)
    End Sub

    <Fact>
    Public Sub LogBinomialIsLogOfTheCoefficient()
        Assert.Equal(Math.Log(120), NumericalMethods.LogBinomialCoefficient(10.0, 3.0), 10)
        Assert.Equal(Math.Log(252), NumericalMethods.LogBinomialCoefficient(10.0, 5.0), 10)
    End Sub

    <Fact>
    Public Sub SortIndexAndRanks()
        Dim keys As Double() = {0, 0.7, 0.2, 0.5, 0.2}
        Dim order As Integer() = Nothing
        GradientSorter.SortIndex(Of Double)(4, keys, order)
        Assert.Equal(New Integer() {2, 4, 3, 1}, order.Skip(1).ToArray())
        Dim ranks As Integer() = Nothing
        GradientSorter.SortIndexRange(Of Integer)(0, 4, order, ranks)
        Assert.Equal(New Integer() {4, 1, 3, 2}, ranks.Skip(1).ToArray())
    End Sub

    ' Objective codes for the test's own objectives; no procedure registers these.
    Private Const QuantileCode As Integer = 990001
    Private Const PowerCode As Integer = 990002
    Private Const DensityCode As Integer = 990003
    Private Const UnregisteredCode As Integer = 990099
    Private Const Z975 As Double = 1.959963984540054

    Shared Sub New()
        ' Phi(x) - params(1): its root is the params(1) quantile.
        NumericalMethods.RegisterObjective(QuantileCode, Function(x As Double, ByRef p() As Double, ByRef aux As Integer, owner As Object) NumericalMethods.NormalCdf(x) - p(1))
        ' Power of a two-sided one-sample z test with effect size params(1) at n, less params(2).
        NumericalMethods.RegisterObjective(PowerCode, Function(n As Double, ByRef p() As Double, ByRef aux As Integer, owner As Object) NumericalMethods.NormalCdf(p(1) * Math.Sqrt(n) - Z975) - p(2))
        ' Exponential density with rate params(1), as the survival integrands take slot 1.
        NumericalMethods.RegisterObjective(DensityCode, Function(t As Double, ByRef p() As Double, ByRef aux As Integer, owner As Object) p(1) * Math.Exp(-p(1) * t))
    End Sub

    <Theory>
    <InlineData(1.0, 0.8413447460685429)>
    <InlineData(-1.959963984540054, 0.025)>
    <InlineData(2.5, 0.9937903346742239)>
    <InlineData(3.5, 0.9997673709209645)>
    <InlineData(-5.0, 0.0000002866515718791939)>
    Public Sub NormalProbabilitiesMatchTheTables(ByVal x As Double, ByVal expected As Double)
        Dim p As Double = NumericalMethods.NormalCdf(x)
        Assert.InRange(p, expected * (1 - 0.000000000001), expected * (1 + 0.000000000001))
    End Sub

    <Fact>
    Public Sub RootSearchWidensToTheBracketAndFindsTheQuantile()
        ' As FitParameterSolver calls SearchRoot: mode ConstantHashValue(0), a start interval that does
        ' not hold the root.
        Dim params As Double() = {0.0, 0.975}
        Dim aux As Integer = 100
        Dim root As Double = NumericalMethods.SearchRoot(QuantileCode, ConstantTable2.ConstantHashValue(0), 0.0, 1.0, 0.000000000001, params, aux, Nothing)
        Assert.Equal(Z975, root, 9)
    End Sub

    <Fact>
    Public Sub SampleSizeSearchFindsTheSmallestSufficientN()
        ' As FitParameterSolver calls SearchRoot for a sample size: mode ConstantHashValue(1), from
        ' ConstantKeyValue(8). Effect 0.5, power 0.8: n = ((1.959964 + 0.841621) / 0.5)^2 = 31.4.
        Dim params As Double() = {0.0, 0.5, 0.8}
        Dim aux As Integer = 100
        Dim n As Double = NumericalMethods.SearchRoot(PowerCode, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), GlobalState.SampleSizeCeiling, 0.0, params, aux, Nothing)
        Assert.Equal(Math.Ceiling(((Z975 + 0.8416212335729143) / 0.5) ^ 2), n)
    End Sub

    <Fact>
    Public Sub BrentZeroDoesNotWidenAndMarksAMissingBracket()
        ' As LimitCalculator calls BrentMinimize: flag ConstantHashValue(0) is the zero finder.
        Dim params As Double() = {0.0, 0.025}
        Dim root As Double = NumericalMethods.BrentMinimize(QuantileCode, ConstantTable2.ConstantHashValue(0), -5.0, 0.0, 0.000000000001, params, 500)
        Assert.Equal(-Z975, root, 9)
        root = NumericalMethods.BrentMinimize(QuantileCode, ConstantTable2.ConstantHashValue(0), 0.0, 1.0, 0.000000000001, params, 500)
        Assert.Equal(ConstantTable2.ConstantKeyValue(9), root)
    End Sub

    <Fact>
    Public Sub IntegralsOfARegisteredIntegrand()
        ' As CureModelSolver calls IntegrateDistribution: from ConstantKeyValue(5), parameters in
        ' slots 1..7.
        Dim value As Double = CDbl(NumericalMethods.IntegrateDistribution(DensityCode, ConstantTable2.ConstantKeyValue(5), 3.0, 0.7, 0, 0, 0, 0, 0, 0))
        Assert.Equal(1 - Math.Exp(-2.1), value, 10)
        ' As ModelFormulas calls ComputeIntegral.
        Dim params As Double() = {0.0, 0.7}
        Dim depth As Integer = 0
        Assert.Equal(Math.Exp(-0.35) - Math.Exp(-2.1), NumericalMethods.ComputeIntegral(DensityCode, 0, 0.5, 3.0, 0.0000000001, params, depth, Nothing), 10)
    End Sub

    <Fact>
    Public Sub AnUnregisteredObjectiveStopsTheJobNamingItsCode()
        Dim params As Double() = {0.0, 0.5}
        Dim aux As Integer = 0
        Dim ex = Assert.Throws(Of NotImplementedException)(Function() NumericalMethods.SearchRoot(UnregisteredCode, 0, 0.0, 1.0, 0.000001, params, aux, Nothing))
        Assert.Contains(UnregisteredCode.ToString(), ex.Message)
    End Sub

    ''' <summary>
    ''' Clustered two proportions (P2PowerCalculator.P2Calc) with the left-sided alternative and no
    ''' effect (Pc = Pt): the spreads under the null and the alternative are equal, so the power is
    ''' the rejection rate alpha, for the difference (TestType 0) and the ratio (TestType 1).
    ''' </summary>
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub ClusteredProportionsLeftSidedPowerIsAlphaWithNoEffect(ByVal testType As Integer)
        Dim p2 As New PowerTypes.P2Type
        p2.TestType = testType
        p2.AltHypo = Enums._AltHypo.OneSidedLeft
        p2.Alpha = 0.05
        p2.Pc = 0.4
        p2.Pt = 0.4
        p2.SD = 0.1
        p2.K = 10
        p2.M = 20
        Dim p2t As New PowerTypes.PassP2Type
        ReDim p2t.T(0)
        Dim args As Object() = {p2, p2t, Nothing}
        GetType(PanelFrm).Assembly.GetType("PASS_2025.P2PowerCalculator").GetMethod("P2Calc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        p2 = CType(args(0), PowerTypes.P2Type)
        Assert.Equal(0.05, p2.PowerTrial, 6)
        Assert.Equal(0.95, p2.BetaTrial, 6)
    End Sub

    <Fact>
    Public Sub TwoSidedCoxPowerDependsOnTheHazardRatio()
        ' N 200 split 100/100, both event probabilities 0.5, HR 0.6, two-sided z 1.959964 (AltHypo
        ' 0): power = Phi(|ln 0.6| * Sqrt(0.5 * 0.5 * 0.5 * 200) - 1.959964) (mpmath: 0.7237988307).
        Dim cox As New PowerTypes.CoxRegType()
        cox.N = 200.0 : cox.P1 = 0.5 : cox.Deviation1 = 0.5 : cox.Deviation2 = 0.5
        cox.HR = 0.6 : cox.ZAlpha = 1.959963984540054
        Dim logRank As New PowerTypes.PASSLogRankType()
        logRank.AltHypo = 0
        Dim args As Object() = {cox, logRank}
        GetType(CoxPowerCalculator).GetMethod("CalculatePower", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        cox = CType(args(0), PowerTypes.CoxRegType)
        Assert.Equal(0.7237988306842049, cox.PowerTrial, 6)
        Assert.Equal(1.0 - 0.7237988306842049, cox.BetaTrial, 6)
    End Sub

    <Fact>
    Public Sub TwoSidedClusteredCoxPowerDependsOnTheHazardRatio()
        ' N 300 split 120/180, event probabilities 0.4 and 0.6, HR 1.5, alpha 0.05 two-sided (AltHypo
        ' 3), Rho 0 so the design effect is 1: power = Phi(|ln 1.5| * Sqrt(0.4 * 0.6 * 0.52 * 300) -
        ' 1.959964) (mpmath: 0.6988184999).
        Dim cox As New PowerTypes.CoxRegType()
        cox.N = 300.0 : cox.N1 = 120.0 : cox.N2 = 180.0 : cox.Pev1 = 0.4 : cox.Pev2 = 0.6
        cox.HR1 = 1.5 : cox.Alpha = 0.05 : cox.AltHypo = 3
        cox.K1 = 10.0 : cox.KK2 = 15.0 : cox.M1 = 12.0 : cox.MM2 = 12.0 : cox.COV = 0.0 : cox.Rho = 0.0
        Dim args As Object() = {cox}
        GetType(PanelFrm).Assembly.GetType("PASS_2025.PowerCalculations7").GetMethod("ComputePower", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        cox = CType(args(0), PowerTypes.CoxRegType)
        Assert.Equal(0.6988184998776136, cox.PowerTrial, 5)
        Assert.Equal(1.0 - 0.6988184998776136, cox.BetaTrial, 5)
        ' SampleSizeCalculator8's twin: N 300 split 150/150, both event probabilities 0.5, HR 0.7,
        ' two-sided alpha 0.05 (AltHypo 0): power = Phi(|ln 0.7| * Sqrt(0.5 * 0.5 * 0.5 * 300) -
        ' 1.959964) (mpmath: 0.5887050161).
        cox = New PowerTypes.CoxRegType()
        cox.AltHypo = 0 : cox.Alpha = 0.05
        cox.N = 300.0 : cox.N1 = 150.0 : cox.Pev1 = 0.5 : cox.Pev2 = 0.5
        cox.HR0 = 1.0 : cox.HR1 = 0.7
        cox.K1 = 15.0 : cox.M1 = 10.0 : cox.KK2 = 15.0 : cox.MM2 = 10.0 : cox.COV = 0.0 : cox.Rho = 0.0
        args = New Object() {cox}
        GetType(PanelFrm).Assembly.GetType("PASS_2025.SampleSizeCalculator8").GetMethod("CalculateCoxPower", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        cox = CType(args(0), PowerTypes.CoxRegType)
        Assert.Equal(0.5887050161073794, cox.PowerTrial, 6)
    End Sub

End Class
