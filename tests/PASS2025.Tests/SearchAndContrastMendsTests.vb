Imports Xunit
Imports PASS_2025

''' <summary>
''' Calculations mended in the design search and contrast routines, checked against values worked
''' out without the program (python3 mpmath, 30 digits, from the textbook formulas).
''' </summary>
Public Class SearchAndContrastMendsTests

    Private Shared Function SolverCPower(ByVal m As Double, ByVal n1 As Double, ByVal n2 As Double, ByVal alpha As Double, ByVal r1 As Double) As Double
        Dim inputs As New PassStructures.RiskInputs
        inputs.M = m : inputs.N1 = n1 : inputs.N2 = n2 : inputs.Alpha = alpha : inputs.R1 = r1
        Dim args As Object() = {inputs, New PassStructures.BinaryInputSet}
        GetType(PanelFrm).Assembly.GetType("PASS_2025.SectionStressSolverC").GetMethod("ComputePower", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        Return CType(args(0), PassStructures.RiskInputs).Result
    End Function

    ''' <summary>
    ''' Two-sided variance-ratio test with df1 = (M - 1) N1, df2 = (M - 1) N2 and true ratio R1:
    ''' the statistic over R1 is central F(df1, df2), so power = F_cdf(q(alpha/2) / R1) + 1 -
    ''' F_cdf(q(1 - alpha/2) / R1), q the central F quantile. Expected (mpmath): M 3, N1 10, N2 12,
    ''' alpha 0.05 gives 0.560498863856963 at R1 2.5 and 0.539907388990488 at R1 0.4; M 4, N1 8,
    ''' N2 6, alpha 0.1, R1 3 gives 0.780033397578010; R1 1 gives alpha.
    ''' </summary>
    <Theory>
    <InlineData(3.0, 10.0, 12.0, 0.05, 2.5, 0.560498863856963)>
    <InlineData(3.0, 10.0, 12.0, 0.05, 0.4, 0.539907388990488)>
    <InlineData(4.0, 8.0, 6.0, 0.1, 3.0, 0.78003339757801)>
    <InlineData(2.0, 15.0, 15.0, 0.05, 1.0, 0.05)>
    Public Sub TwoSidedVarianceRatioPowerDividesTheBoundsByTheTrueRatio(ByVal m As Double, ByVal n1 As Double, ByVal n2 As Double, ByVal alpha As Double, ByVal r1 As Double, ByVal expected As Double)
        Assert.Equal(expected, SolverCPower(m, n1, n2, alpha, r1), 6)
    End Sub

    ''' <summary>
    ''' Two-group normal sample size with n2 fixed (UseR 0), two-sided alpha 0.05, power 0.8 (the
    ''' slot holds 1 - power, as the power branch writes it), delta 1, variance 1: the harmonic size
    ''' nCalc = (z(0.975) + z(0.8))^2 = 7.848880 (mpmath) and n1 = nCalc n2 / (n2 - nCalc), 12.918775
    ''' at n2 20, so 13; no n1 reaches the power with n2 5, and n1 is 0.
    ''' </summary>
    <Theory>
    <InlineData(20.0, 13.0)>
    <InlineData(5.0, 0.0)>
    Public Sub FixedSecondGroupSampleSizeIsZeroWhereNoFirstGroupReachesThePower(ByVal n2 As Double, ByVal expected As Double)
        ProgramUnderTest.StartBehindTheGate()
        Dim tad As New PowerTypes.PassTADType
        tad.TestType = 1
        Dim args As Object() = {2, 0.0, n2, 1.0, 1.0, 1.0, 0.05, 0.2, tad}
        GetType(PanelFrm).Assembly.GetType("PASS_2025.SectionSolver2").GetMethod("SolveForParameter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args)
        Assert.Equal(expected, CDbl(args(1)))
    End Sub

End Class
