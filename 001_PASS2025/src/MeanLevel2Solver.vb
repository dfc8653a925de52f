''' <summary>
''' Estimates power for a two-level cluster-randomized design. LoadSolution copies one scenario
''' column of the parameter array into a Mix3MeanLevel2Type, derives Beta and KK2 and writes both
''' back into the array, then resets the MixM2Type run fields. ComputePowerTrial then works from
''' those fields to fill KK2, PowerTrial, BetaTrial and N. Array row positions and all numeric
''' constants come from ConstantTable2.
''' </summary>
Module MeanLevel2Solver

#Region "Solve_Routines"


#Region "Cluster-Randomized"

    Private Sub ComputePowerTrial(ByRef Solution As PowerTypes.Mix3MeanLevel2Type, ByRef Passform As PASS_2025.PanelFrm)
        Dim rt As Double
        Dim rttr As Double
        Dim r As Double
        Dim r1 As Double
        Dim rtry1 As Double
        Dim rtry2 As Double
        Dim rtr As Double

        Dim alpha As Double
        Dim zalpha As Double
        Dim powtrial As Double
        Dim nu As Double
        Dim ralpha As Double

        Dim s As Integer

        nu = Solution.K1
        rt = Solution.K2
        ' A K2 below table entry 5 is read as a multiple of K1 and rounded up to a whole count.
        ' For example, K2 0.5 with K1 21 gives Ceiling(10.5) = 11.
        If rt < ConstantTable2.ConstantKeyValue(5) Then rt = Math.Ceiling(Math.Abs(Solution.K2 * Solution.K1))
        Solution.KK2 = rt
        ' When the count equals entry 5, only PowerTrial is set. The method then returns before
        ' BetaTrial and N are touched.
        If rt = ConstantTable2.ConstantKeyValue(5) Then
            Solution.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        r = (Solution.M - ConstantTable2.ConstantKeyValue(0)) * (Solution.M + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        rttr = nu / rt
        r1 = ConstantTable2.ConstantKeyValue(0) - Solution.Rho1
        s = Solution.Slopetype
        ' A Slopetype that is neither 0 nor entry 1 leaves rtr at its default of zero. That makes
        ' rtry1, and so the effect term, zero as well.
        If s = 0 Then
            rtr = Solution.Delta / (Solution.M - ConstantTable2.ConstantKeyValue(0))
        ElseIf s = ConstantTable2.ConstantHashValue(1) Then
            rtr = Solution.Delta
        End If
        rtry1 = Math.Abs(rtr / Solution.Sigma)
        ralpha = ConstantTable2.ConstantKeyValue(0) - Solution.Alpha / ConstantTable2.ConstantKeyValue(8)
        powtrial = rt * Solution.C * Solution.M * r
        rtry2 = r1 * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / rttr)
        ' The normal approximation runs only when the variance term rtry2 is positive; otherwise
        ' power and beta take fixed table values. Abs inside the square root keeps it defined if
        ' powtrial is negative.
        If rtry2 > ConstantTable2.ConstantKeyValue(5) Then
            zalpha = ApproximationMath.StandardNormalQuantile(ralpha)
            alpha = rtry1 * Math.Sqrt(Math.Abs(powtrial / rtry2)) - zalpha
            Solution.PowerTrial = ApproximationMath.StandardNormalCdf(alpha)
            Solution.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Solution.PowerTrial
        Else
            Solution.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Solution.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        ' The total counts both K1 and the derived KK2. For example, K1 20, KK2 11, C 2 and M 5
        ' give Ceiling(31 × 10) = 310.
        Solution.N = Math.Ceiling((Solution.K1 + Solution.KK2) * Solution.C * Solution.M)
    End Sub

    ''' <summary>
    ''' excelarray is indexed as (parameter row, scenario column), and index selects the column. A
    ''' Power equal to entry 9 passes through to Beta and row 31 unchanged instead of being
    ''' subtracted from entry 0.
    ''' </summary>
    Private Sub LoadSolution(ByRef parameternumber As Integer, ByRef column As Integer, ByRef index As Integer, ByRef xsing As Double, ByRef ysing As Double, ByRef Solutionx As PowerTypes.Mix3MeanLevel2Type, ByRef excelarray As Double(,), ByRef Passmixm1 As PowerTypes.MixM2Type)
        Dim z As Double

        parameternumber = ConstantTable2.ConstantHashValue(0)
        column = ConstantTable2.ConstantHashValue(0)
        Solutionx.Slopetype = Passmixm1.SlopeType
        Solutionx.Alpha = excelarray(ConstantTable2.ConstantHashValue(12), index)
        Solutionx.Power = excelarray(ConstantTable2.ConstantHashValue(7), index)
        If Solutionx.Power = ConstantTable2.ConstantKeyValue(9) Then
            Solutionx.Beta = ConstantTable2.ConstantKeyValue(9)
            excelarray(ConstantTable2.ConstantHashValue(31), index) = ConstantTable2.ConstantKeyValue(9)
        Else
            Solutionx.Beta = ConstantTable2.ConstantKeyValue(0) - Solutionx.Power
            excelarray(ConstantTable2.ConstantHashValue(31), index) = Solutionx.Beta
        End If
        Solutionx.Delta = excelarray(ConstantTable2.ConstantHashValue(1), index)
        Solutionx.Sigma = excelarray(ConstantTable2.ConstantHashValue(2), index)
        Solutionx.Rho1 = excelarray(ConstantTable2.ConstantHashValue(25), index)
        Solutionx.K1 = excelarray(ConstantTable2.ConstantHashValue(8), index)
        Solutionx.K2 = excelarray(ConstantTable2.ConstantHashValue(6), index)
        Solutionx.M = excelarray(ConstantTable2.ConstantHashValue(24), index)
        Solutionx.C = excelarray(ConstantTable2.ConstantHashValue(15), index)
        ' ComputeSumAndProduct fills KK2, which is then written back to row 18; z is not used
        ' afterwards.
        Call SurvivalPowerCalc.ComputeSumAndProduct(Solutionx.K1, Solutionx.K2, Solutionx.KK2, z)
        excelarray(ConstantTable2.ConstantHashValue(18), index) = Solutionx.KK2
        Passmixm1.Active = ConstantTable2.ConstantHashValue(1)
        Passmixm1.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        Passmixm1.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        xsing = ConstantTable2.ConstantKeyValue(9)
        ysing = ConstantTable2.ConstantKeyValue(9)
    End Sub

#End Region

#End Region

#Region "Enums"

    ''' <summary>
    ''' No member has value 10. C19 shares 13 with Beta, so converting 13 back to a name cannot tell
    ''' the two apart.
    ''' </summary>
    Private Enum Level2SolverField
        Unused0 = 0
        Delta = 1
        Rho1 = 2
        Alpha = 3
        Power = 4
        C = 5
        K1 = 6
        K2 = 7
        M = 8
        KK2 = 9
        N = 11
        Rho2 = 12
        Beta = 13
        Sigma = 14
        C19 = 13
        C20 = 15
    End Enum

#End Region

End Module
