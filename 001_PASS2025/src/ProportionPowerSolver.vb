''' <summary>
''' Computes a trial power figure for two groups, dividing the deviation gap by the square root of a
''' variance VW plus an added term VB over K. LoadDesign copies one column of values, plus AltHypo
''' and HeteroInputType from logRank, into the design record, and stores NN2 back into the grid.
''' ComputePower rebuilds N2 from NN2 and forms VW from both group sizes and Deviation1. It then
''' derives VB, R and I2 from HI according to HeteroInputType and converts the scaled gap into
''' PowerTrial and BetaTrial. LoadDesign has to run first on the same record.
''' </summary>
Module ProportionPowerSolver
    Private Enum ProportionStep As Integer
        Begin = 0
        Ready = 1
        Compute = 2
        Verify = 3
        N1 = 4
        Finish = 5
        D0 = 6
        D1 = 7
        Scale = 8
        Adjust = 9
        Refine = 10
        N = 11
        Combine = 12
        SD = 13
        Pending = 14
        Settled = 15
        R = 16
        Report = 17
        Done = 20
    End Enum

    'Retrieve and Save Design Variables
    Private Sub LoadDesign(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef design As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        ' status and errorCode are reset to ConstantHashValue(0) and not touched again here.
        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)
        design.AltHypo = logRank.AltHypo
        design.HeteroInputType = logRank.HeteroInputType
        design.Power = values(ConstantTable2.ConstantHashValue(1), column)
        ' Beta is the complement of Power, except that the ConstantKeyValue(9) marker is carried
        ' over unchanged.
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            design.Beta = ConstantTable2.ConstantKeyValue(0) - design.Power
        End If
        design.Alpha = values(ConstantTable2.ConstantHashValue(2), column)

        'Transfer variables
        design.N1 = values(ConstantTable2.ConstantHashValue(7), column)
        design.N2 = values(ConstantTable2.ConstantHashValue(15), column)
        ' The NN2 present after SurvivalPowerCalc.ComputeSumAndProduct is stored in row
        ' ConstantHashValue(4), and ComputePower rebuilds N2 from it.
        SurvivalPowerCalc.ComputeSumAndProduct(design.N1, design.N2, design.NN2, design.N)
        values(ConstantTable2.ConstantHashValue(4), column) = design.NN2
        design.K = values(ConstantTable2.ConstantHashValue(12), column)
        ' Here Deviation0 comes from row ConstantHashValue(8) and Deviation1 from row (6), while
        ' the single-group modules use rows (15) and (8). HI from row (24) drives VB, R and I2.
        design.Deviation0 = values(ConstantTable2.ConstantHashValue(8), column)
        design.Deviation1 = values(ConstantTable2.ConstantHashValue(6), column)
        design.HI = values(ConstantTable2.ConstantHashValue(24), column)
    End Sub

    Private Sub ComputePower(ByRef design As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim heteroType As Integer
        Dim deviation As Double, effect As Double
        Dim side As Integer
        Dim arg As Double, tail As Double

        ' An NN2 below ConstantKeyValue(5) scales N1; otherwise it is the size of the second
        ' group, taken as an absolute value either way.
        If design.NN2 < ConstantTable2.ConstantKeyValue(5) Then
            design.N2 = Math.Abs(design.NN2 * design.N1)
        Else
            design.N2 = Math.Abs(design.NN2)
        End If
        design.N = design.N1 + design.N2
        design.SN = design.N * design.K
        ' VW has no guard: N1 = 40 and N2 = 60 give 100/2400 ≈ 0.0417 for the first term. A zero
        ' group size makes this Double division produce Infinity or NaN rather than an exception.
        design.VW = (design.N1 + design.N2) / (design.N1 * design.N2) + design.Deviation1 * design.Deviation1 / (ConstantTable2.ConstantKeyValue(8) * (design.N1 + design.N2))
        ' VW must already be set because VB scales it. Type 0 reads HI as R, with VB = VW·HI and
        ' I2 = ConstantKeyValue(0)/(ConstantKeyValue(0) + ConstantKeyValue(0)/R), or I2 =
        ' ConstantKeyValue(5) when R equals that value. Type ConstantHashValue(1) reads HI as I2,
        ' converting it to R = HI/(ConstantKeyValue(0) − HI) before VB = VW·R. Any other type
        ' leaves VB, R and I2 as they were.
        heteroType = design.HeteroInputType
        If heteroType = 0 Then
            design.VB = design.VW * design.HI
            design.R = design.HI
            If design.R = ConstantTable2.ConstantKeyValue(5) Then
                design.I2 = ConstantTable2.ConstantKeyValue(5)
            Else
                design.I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / design.R
                design.I2 = ConstantTable2.ConstantKeyValue(0) / design.I2
            End If
        ElseIf heteroType = ConstantTable2.ConstantHashValue(1) Then
            design.R = design.HI / (ConstantTable2.ConstantKeyValue(0) - design.HI)
            design.VB = design.VW * design.R
            design.I2 = design.HI
        End If

        'Determine d Given VW and K
        If design.K > ConstantTable2.ConstantKeyValue(5) Then
            ' The divisor includes VB, so VW = 0.2, VB = 0.1 and K = 0.3 give Sqrt(1) = 1. A K at
            ' or below ConstantKeyValue(5) leaves deviation at the marker.
            deviation = Math.Sqrt(Math.Abs((design.VW + design.VB) / design.K))
        Else
            deviation = ConstantTable2.ConstantKeyValue(9)
        End If
        ' effect needs deviation above ConstantKeyValue(5) and neither deviation input equal to
        ' the ConstantKeyValue(9) marker. Each marker test becomes a 1/0 flag compared with
        ' ConstantHashValue(0).
        If deviation > ConstantTable2.ConstantKeyValue(5) And If(design.Deviation1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(design.Deviation0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            effect = (design.Deviation1 - design.Deviation0) / deviation
        Else
            effect = ConstantTable2.ConstantKeyValue(9)
        End If

        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            side = testType
            ' ConstantHashValue(1) selects the upper tail, ConstantHashValue(2) the lower tail,
            ' and any other testType splits Alpha by ConstantKeyValue(8) and adds both tails.
            If side = ConstantTable2.ConstantHashValue(1) Then
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = design.ZAlpha - effect
                design.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(arg)
            ElseIf side = ConstantTable2.ConstantHashValue(2) Then
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = -design.ZAlpha - effect
                design.PowerTrial = ApproximationMath.StandardNormalCdf(arg)
            Else
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha / ConstantTable2.ConstantKeyValue(8)
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = design.ZAlpha - effect
                tail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(arg)
                arg = -design.ZAlpha - effect
                design.PowerTrial = tail + ApproximationMath.StandardNormalCdf(arg)
            End If
            ' PowerTrial is clamped into the range from ConstantKeyValue(5) to ConstantKeyValue(0)
            ' before BetaTrial is derived from it.
            If design.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If design.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            design.BetaTrial = ConstantTable2.ConstantKeyValue(0) - design.PowerTrial
            Exit Sub
        End If
        ' This is the fallback when no effect could be formed.
        design.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub
End Module
