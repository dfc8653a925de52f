Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The slope-difference power of the longitudinal cluster designs, run through each procedure's
''' own column loader and power routine (the private routines its Run joins). The expected values
''' were worked out without the program (python3 mpmath): the generalized least-squares variance
''' L'(X'V^-1 X)^-1 L of the slope contrast, X the cell intercepts and slopes at times 0..M-1, V the
''' covariance of a cluster (cluster and subject random intercepts sharing Rho1 sigma^2, a subject
''' random slope of variance Rho2 sigma^2, residual (1 - Rho1) sigma^2), and the power
''' Phi(|Delta| / SE - z(1 - alpha / 2)). Sigma 2, Rho1 0.3, alpha 0.05, four times throughout.
''' </summary>
Public Class PowerCalculatorMendsTests

    Private Shared Function RunPrivate(ByVal moduleName As String, ByVal method As String, ByVal args() As Object) As Object()
        GetType(PanelFrm).Assembly.GetType("PASS_2025." & moduleName).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, args)
        Return args
    End Function

    ''' <summary>
    ''' 2x2 factorial, three clusters of two subjects a cell, the interaction of the slopes 2.0 (C4
    ''' table: Delta 1, Sigma 2, Alpha 3, Power 4, K1 5, cells 6-9, M1 10, Rho1 11, Rho2 12).
    ''' GLS variance 0.506667 with Rho2 0.05, power 0.802280 (0.905460 were Rho2 dropped).
    ''' </summary>
    <Fact>
    Public Sub FactorialClusterPowerTakesTheSecondCorrelationFromTheTable()
        ProgramUnderTest.StartBehindTheGate()
        Dim arr(24, 0) As Double
        arr(1, 0) = 2.0 : arr(2, 0) = 2.0 : arr(3, 0) = 0.05 : arr(4, 0) = 0.8
        arr(5, 0) = 2 : arr(6, 0) = 3 : arr(7, 0) = 3 : arr(8, 0) = 3 : arr(9, 0) = 3
        arr(10, 0) = 4 : arr(11, 0) = 0.3 : arr(12, 0) = 0.05
        Dim args() As Object = RunPrivate("C4PowerCalculator", "_6cBM_Size", New Object() {0, 0, 0, 0.0, 0.0, New PowerTypes.MixMeanC4Type, arr, New PowerTypes.MixC4Type})
        Dim mmv As PowerTypes.MixMeanC4Type = CType(args(5), PowerTypes.MixMeanC4Type)
        Assert.Equal(0.05, mmv.Rho2)

        mmv = CType(RunPrivate("C4PowerCalculator", "_6cMMS", New Object() {mmv, Nothing})(0), PowerTypes.MixMeanC4Type)

        Assert.Equal(0.802280034116, mmv.PowerTrial, 6)
    End Sub

    ''' <summary>
    ''' The same design in PowerTrialCalcC's table (Delta 1, Sigma 2, Alpha 3, Power 4, cells 5-8,
    ''' K1 9, M1 10, Rho1 11, Rho2 12, as PowerTrialCalcA and B read it), interaction 2.4 and Rho2
    ''' 0.1: GLS variance 0.64, power 0.850838 (0.975464 were Rho2 dropped).
    ''' </summary>
    <Fact>
    Public Sub FactorialTrialPowerTakesTheSecondCorrelationFromTheTable()
        ProgramUnderTest.StartBehindTheGate()
        Dim arr(24, 0) As Double
        arr(1, 0) = 2.4 : arr(2, 0) = 2.0 : arr(3, 0) = 0.05 : arr(4, 0) = 0.8
        arr(5, 0) = 3 : arr(6, 0) = 3 : arr(7, 0) = 3 : arr(8, 0) = 3 : arr(9, 0) = 2
        arr(10, 0) = 4 : arr(11, 0) = 0.3 : arr(12, 0) = 0.1
        Dim args() As Object = RunPrivate("PowerTrialCalcC", "LoadPlanColumn", New Object() {0, 0, 0, 0.0, 0.0, New PowerTypes.MixMeanC4Type, arr, New PowerTypes.MixC4Type})
        Dim plan As PowerTypes.MixMeanC4Type = CType(args(5), PowerTypes.MixMeanC4Type)
        Assert.Equal(0.1, plan.Rho2)

        plan = CType(RunPrivate("PowerTrialCalcC", "ComputePowerTrial", New Object() {plan, Nothing})(0), PowerTypes.MixMeanC4Type)

        Assert.Equal(0.850838415796, plan.PowerTrial, 6)
    End Sub

    ''' <summary>
    ''' The two-level factorial of C4Calculator (eight subjects a cell, no cluster level; table
    ''' Delta 1, Sigma 2, Alpha 3, Power 4, cells 5-8, M1 9, Rho1 10, Rho2 11, as C4AltCalculator
    ''' reads it), interaction 2.0: GLS variance 0.38, power 0.900510 (0.965596 were Rho2 dropped).
    ''' </summary>
    <Fact>
    Public Sub TwoLevelFactorialPowerTakesTheSecondCorrelationFromTheTable()
        ProgramUnderTest.StartBehindTheGate()
        Dim arr(24, 0) As Double
        arr(1, 0) = 2.0 : arr(2, 0) = 2.0 : arr(3, 0) = 0.05 : arr(4, 0) = 0.8
        arr(5, 0) = 8 : arr(6, 0) = 8 : arr(7, 0) = 8 : arr(8, 0) = 8
        arr(9, 0) = 4 : arr(10, 0) = 0.3 : arr(11, 0) = 0.05
        Dim args() As Object = RunPrivate("C4Calculator", "LoadParameters", New Object() {0, 0, 0, 0.0, 0.0, New PowerTypes.MixMeanC4Type, arr, New PowerTypes.MixC4Type})
        Dim model As PowerTypes.MixMeanC4Type = CType(args(5), PowerTypes.MixMeanC4Type)
        Assert.Equal(0.05, model.Rho2)

        model = CType(RunPrivate("C4Calculator", "CalculatePower", New Object() {model, Nothing})(0), PowerTypes.MixMeanC4Type)

        Assert.Equal(0.900510250574, model.PowerTrial, 6)
    End Sub

    ''' <summary>
    ''' Two arms of three and two clusters of two subjects, slope difference 1.2 (table as
    ''' MeanLevel3Solver reads it: Delta 1, Sigma 2, Alpha 3, Power 4, C1 5, C2 6, K 7, M 8, Rho1
    ''' 9, Rho2 10): GLS variance 0.316667, power 0.568475 (0.699955 were Rho2 dropped).
    ''' </summary>
    <Fact>
    Public Sub ThreeLevelTrialPowerCountsTheLevelThreeCorrelation()
        ProgramUnderTest.StartBehindTheGate()
        Dim arr(13, 0) As Double
        arr(1, 0) = 1.2 : arr(2, 0) = 2.0 : arr(3, 0) = 0.05 : arr(4, 0) = 0.8
        arr(5, 0) = 3 : arr(6, 0) = 2 : arr(7, 0) = 2 : arr(8, 0) = 4
        arr(9, 0) = 0.3 : arr(10, 0) = 0.05
        Dim settings As New PowerTypes.MixM2Type
        settings.SlopeType = ConstantTable2.ConstantHashValue(1)
        Dim args() As Object = RunPrivate("MeanLevel3Trials", "LoadTrialParameters", New Object() {0, 0, 0, 0.0, 0.0, New PowerTypes.Mix3MeanLevel3Type, arr, settings})
        Dim q As PowerTypes.Mix3MeanLevel3Type = CType(args(5), PowerTypes.Mix3MeanLevel3Type)
        Assert.Equal(0.05, q.Rho2)

        q = CType(RunPrivate("MeanLevel3Trials", "ComputePowerTrial", New Object() {q, Nothing})(0), PowerTypes.Mix3MeanLevel3Type)

        Assert.Equal(0.568474615240, q.PowerTrial, 6)
        Assert.Equal(40.0, q.N)
    End Sub

End Class
