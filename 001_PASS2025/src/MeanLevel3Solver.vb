''' <summary>
''' Estimates power for a three-level cluster-randomized design. LoadSolution reads one scenario
''' column of the parameter array, including the second correlation Rho2, into a Mix3MeanLevel3Type,
''' writes Beta back and resets the MixM2Type run fields. ComputePowerTrial then uses C1, C2, K, M
''' and both correlations to fill CC2, PowerTrial, BetaTrial and N. Row positions and constants come
''' from ConstantTable2.
''' </summary>
Module MeanLevel3Solver

#Region "Solve_Routines"

#Region "Cluster-Randomized"

    Private Sub ComputePowerTrial(ByRef Solution As PowerTypes.Mix3MeanLevel3Type, ByRef Passform As PASS_2025.PanelFrm)
        Dim rt As Double
        Dim rttr As Double
        Dim r As Double
        Dim r3 As Double
        Dim rtry1 As Double
        Dim rtry2 As Double
        Dim rtr As Double

        Dim alpha As Double
        Dim zalpha As Double
        Dim powtrial As Double
        Dim nu As Double
        Dim ralpha As Double

        Dim s As Integer

        nu = Solution.C1
        ' A C2 below table entry 5 is treated as a fraction of C1 and rounded up to a whole count,
        ' while larger values are used as given. For example, C2 0.25 with C1 10 gives
        ' Ceiling(2.5) = 3.
        If Solution.C2 < ConstantTable2.ConstantKeyValue(5) Then

            rt = Math.Ceiling(Math.Abs(Solution.C2 * Solution.C1))
        Else

            rt = Solution.C2
        End If
        Solution.CC2 = rt
        ' When the derived count equals entry 5, the method exits with only PowerTrial set.
        ' BetaTrial and N keep whatever values they held before.
        If rt = ConstantTable2.ConstantKeyValue(5) Then
            Solution.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        r = (Solution.M - ConstantTable2.ConstantKeyValue(0)) * (Solution.M + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        rttr = nu / rt
        r3 = ConstantTable2.ConstantKeyValue(0) - Solution.Rho1
        s = Solution.SlopeType
        ' Slope type 0 divides Delta by M minus entry 0, and type entry 1 uses Delta directly. Any
        ' other value leaves rtr at zero, so the effect term vanishes.
        If s = 0 Then
            rtr = Solution.Delta / (Solution.M - ConstantTable2.ConstantKeyValue(0))
        ElseIf s = ConstantTable2.ConstantHashValue(1) Then
            rtr = Solution.Delta
        End If
        rtry1 = Math.Abs(rtr / Solution.Sigma)
        ralpha = ConstantTable2.ConstantKeyValue(0) - Solution.Alpha / ConstantTable2.ConstantKeyValue(8)
        powtrial = rt * Solution.K * Solution.M * r
        ' The variance term adds Rho2 scaled by M and r to r3, then multiplies by the factor built
        ' from the cluster ratio rttr. Power is computed only when this product is positive.
        rtry2 = (Solution.Rho2 * Solution.M * r + r3) * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / rttr)
        If rtry2 > ConstantTable2.ConstantKeyValue(5) Then
            zalpha = ApproximationMath.StandardNormalQuantile(ralpha)
            ' The argument is the standardized effect minus the quantile for ralpha. Abs keeps the
            ' square root defined if powtrial turns negative.
            alpha = rtry1 * Math.Sqrt(Math.Abs(powtrial / rtry2)) - zalpha
            Solution.PowerTrial = ApproximationMath.StandardNormalCdf(alpha)
            Solution.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Solution.PowerTrial
        Else
            Solution.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Solution.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        ' For example, C1 10, CC2 3, K 4 and M 6 give Ceiling(13 × 24) = 312.
        Solution.N = Math.Ceiling((Solution.C1 + Solution.CC2) * Solution.K * Solution.M)
    End Sub

    ''' <summary>
    ''' Reads scenario column index of excelarray at fixed table rows. A Power equal to entry 9
    ''' passes straight into Beta and into row 31.
    ''' </summary>
    Private Sub LoadSolution(ByRef parameternumber As Integer, ByRef column As Integer, ByRef index As Integer, ByRef xsing As Double, ByRef ysing As Double, ByRef Solutionx As PowerTypes.Mix3MeanLevel3Type, ByRef excelarray As Double(,), ByRef Passmixm1 As PowerTypes.MixM2Type)
        Dim z As Double

        parameternumber = ConstantTable2.ConstantHashValue(0)
        column = ConstantTable2.ConstantHashValue(0)
        Solutionx.SlopeType = Passmixm1.SlopeType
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
        Solutionx.Rho2 = excelarray(ConstantTable2.ConstantHashValue(4), index)
        Solutionx.C1 = excelarray(ConstantTable2.ConstantHashValue(15), index)
        Solutionx.C2 = excelarray(ConstantTable2.ConstantHashValue(8), index)
        Solutionx.M = excelarray(ConstantTable2.ConstantHashValue(24), index)
        Solutionx.K = excelarray(ConstantTable2.ConstantHashValue(6), index)
        ' CC2 is filled by ComputeSumAndProduct from C1 and C2, and z is discarded.
        Call SurvivalPowerCalc.ComputeSumAndProduct(Solutionx.C1, Solutionx.C2, Solutionx.CC2, z)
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
    ''' C19 reuses 12 (Rho2) and C20 reuses 13 (Beta), so mapping 12 or 13 back to a name is
    ''' ambiguous.
    ''' </summary>
    Private Enum Level3SolverField
        Unused0 = 0
        Delta = 1
        Rho1 = 2
        Alpha = 3
        Power = 4
        K4 = 5
        C1 = 6
        K = 7
        M = 8
        C2 = 9
        CC2 = 10
        N = 11
        Rho2 = 12
        Beta = 13
        C19 = 12
        C20 = 13
    End Enum

#End Region

End Module
