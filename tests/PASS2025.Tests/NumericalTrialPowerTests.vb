Imports System.Reflection
Imports Xunit

''' <summary>
''' The numerical modules written for the calculations, checked against independent values: the
''' closed formulas of the standard errors, the constrained maximum-likelihood proportions found
''' by a direct search of the log-likelihood, and published normal-score tables. The modules are
''' Friend, so they are reached by reflection.
''' </summary>
Public Class NumericalTrialPowerTests

    Private Shared ReadOnly Program As Assembly = Assembly.Load("PASS2025")

    Private Shared Function Call_(ByVal moduleName As String, ByVal member As String, ByVal args As Object()) As Object
        Dim t As Type = Program.GetType("PASS_2025." & moduleName, True)
        Dim m As MethodInfo = t.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).
            First(Function(x) x.Name = member AndAlso x.GetParameters().Length = args.Length AndAlso Not x.IsGenericMethodDefinition)
        Return m.Invoke(Nothing, args)
    End Function

    <Fact>
    Public Sub StandardErrorsFollowTheTextbookFormulas()
        Dim se As Double = CDbl(Call_("TrialPowerCalculator", "ComputeStandardError", New Object() {0.3, 0.2, 40.0, 60.0, 1.5}))
        Assert.Equal(Math.Sqrt(0.21 / 40 + 2.25 * 0.16 / 60), se, 12)
        se = CDbl(Call_("TrialPowerCalculator", "ComputeStandardError", New Object() {0.24, 0.24, 40.0, 60.0, -1.0}))
        Assert.Equal(0.0871779788708135, se, 12)
        se = CDbl(Call_("TrialPowerCalculator", "ComputeRelativeStdError", New Object() {0.3, 0.2, 40.0, 60.0}))
        Assert.Equal(Math.Sqrt(1 / (40 * 0.21) + 1 / (60 * 0.16)), se, 12)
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
        Dim args As Object() = {mode, n1, n2, p1, p2, nullValue, 0.0, 0.0}
        Call_("TrialPowerCalculator", "SolveBoundaryRoots", args)
        Dim r1 As Double = CDbl(args(6)), r2 As Double = CDbl(args(7))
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
        Dim args As Object() = {4.2, -1.0, 20.0, -1.0, 0.05, 0.0, 0.0, 0.0, 0.0}
        Call_("TrialPowerCalculator", "ComputeBoundedRatio", args)
        Assert.Equal(5.0, CDbl(args(5)))
        Assert.Equal(20.0, CDbl(args(6)))
        Assert.Equal(100.0, CDbl(args(7)))
        Assert.Equal(100 / 1.95, CDbl(args(8)), 10)
    End Sub

    <Fact>
    Public Sub NormalScoresMatchTheTables()
        Dim scores As Double() = Nothing
        Dim args As Object() = {5, scores}
        Call_("ApproximationMath", "ComputeNormalScores", args)
        scores = CType(args(1), Double())
        ' Expected normal order statistics for n = 5: 1.16296, 0.49502, 0.
        Assert.Equal(-1.16296, scores(1), 5)
        Assert.Equal(-0.49502, scores(2), 5)
        Assert.Equal(0.0, scores(3), 10)
        Assert.Equal(1.16296, scores(5), 5)
        args = New Object() {2, Nothing}
        Call_("ApproximationMath", "ComputeNormalScores", args)
        Assert.Equal(1 / Math.Sqrt(Math.PI), CType(args(1), Double())(2), 8)
    End Sub

    <Fact>
    Public Sub LogBinomialIsLogOfTheCoefficient()
        Assert.Equal(Math.Log(120), CDbl(Call_("NumericalMethods", "LogBinomialSum", New Object() {10.0, 3.0})), 10)
        Assert.Equal(Math.Log(252), CDbl(Call_("NumericalMethods", "LogBinomialSum", New Object() {10.0, 5.0})), 10)
    End Sub

    <Fact>
    Public Sub SortIndexAndRanks()
        Dim t As Type = Program.GetType("PASS_2025.GradientSorter", True)
        Dim sortIndex As MethodInfo = t.GetMethods(BindingFlags.Public Or BindingFlags.Static).First(Function(x) x.Name = "SortIndex").MakeGenericMethod(GetType(Double))
        Dim keys As Double() = {0, 0.7, 0.2, 0.5, 0.2}
        Dim args As Object() = {4, keys, Nothing}
        sortIndex.Invoke(Nothing, args)
        Assert.Equal(New Integer() {2, 4, 3, 1}, CType(args(2), Integer()).Skip(1).ToArray())
        Dim ranks As MethodInfo = t.GetMethods(BindingFlags.Public Or BindingFlags.Static).First(Function(x) x.Name = "aqjq").MakeGenericMethod(GetType(Integer))
        Dim rargs As Object() = {0, 4, args(2), Nothing}
        ranks.Invoke(Nothing, rargs)
        Assert.Equal(New Integer() {4, 1, 3, 2}, CType(rargs(3), Integer()).Skip(1).ToArray())
    End Sub

End Class
