''' <summary>
''' Computes a trial power figure for a single group by combining the Rho-based variance used in
''' CoxPowerSolver with the HI-driven added term used in ProportionPowerSolver. LoadDesign copies
''' one column of values, plus AltHypo and HeteroInputType from logRank, into the design record.
''' ComputePower sets N and SN from N1 and builds VW from N1, Rho and Deviation1. It then derives
''' VB, R and I2 from HI and divides Deviation1 − Deviation0 by Sqrt(|(VW + VB)/K|) before
''' converting the result into PowerTrial and BetaTrial. ComputePower reads only the record, so
''' LoadDesign must fill it first.
''' </summary>
Module RhoPowerSolver
    Private Enum RhoStep As Integer
        Begin = 0
        Ready = 1
        Compute = 2
        Verify = 3
        Scale = 4
        D0 = 5
        D1 = 6
        Adjust = 7
        Refine = 8
        Combine = 9
        Pending = 12
        SD = 13
        Settle = 14
        Finish = 15
        R = 16
        Report = 17
        Done = 20
    End Enum

    'Retrieve and Save Design Variables
    Private Sub LoadDesign(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef design As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        ' status and errorCode are reset to ConstantHashValue(0) and stay unchanged in this
        ' routine.
        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)
        design.AltHypo = logRank.AltHypo
        design.HeteroInputType = logRank.HeteroInputType
        design.Power = values(ConstantTable2.ConstantHashValue(1), column)
        ' Beta complements Power against ConstantKeyValue(0), but the ConstantKeyValue(9) marker
        ' passes through as is.
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            design.Beta = ConstantTable2.ConstantKeyValue(0) - design.Power
        End If
        design.Alpha = values(ConstantTable2.ConstantHashValue(2), column)

        'Transfer variables
        design.N1 = values(ConstantTable2.ConstantHashValue(7), column)
        design.K = values(ConstantTable2.ConstantHashValue(12), column)
        design.Rho = values(ConstantTable2.ConstantHashValue(6), column)
        design.Deviation0 = values(ConstantTable2.ConstantHashValue(15), column)
        design.Deviation1 = values(ConstantTable2.ConstantHashValue(8), column)
        ' HI from row ConstantHashValue(24) is the only input beyond those CoxPowerSolver reads,
        ' and the other rows are the same as there.
        design.HI = values(ConstantTable2.ConstantHashValue(24), column)
    End Sub

    Private Sub ComputePower(ByRef design As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim factor As Double
        Dim variance As Double
        Dim heteroType As Integer
        Dim deviation As Double, effect As Double
        Dim side As Integer
        Dim arg As Double, tail As Double

        ' N is just N1, and SN is N times K; both are overwritten on every call.
        design.N = design.N1
        design.SN = design.N * design.K
        ' VW needs N above ConstantKeyValue(8) and |Rho| below ConstantKeyValue(0). Otherwise it
        ' becomes the ConstantKeyValue(9) marker, and VB below is still scaled from that marker.
        If design.N > ConstantTable2.ConstantKeyValue(8) And Math.Abs(design.Rho) < ConstantTable2.ConstantKeyValue(0) Then
            variance = ConstantTable2.ConstantKeyValue(0) / design.N + design.Deviation1 * design.Deviation1 / (ConstantTable2.ConstantKeyValue(8) * design.N)
            factor = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - design.Rho)
            design.VW = variance * factor
        Else
            design.VW = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Type 0 reads HI as R and sets VB = VW·HI. Type ConstantHashValue(1) reads HI as I2 and
        ' converts it to R = HI/(ConstantKeyValue(0) − HI) before scaling VW. Other types keep the
        ' previous VB, R and I2.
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
        If design.K > ConstantTable2.ConstantKeyValue(5) And design.VW > ConstantTable2.ConstantKeyValue(5) Then
            ' The divisor is taken only when K and VW both exceed ConstantKeyValue(5). VW = 0.2,
            ' VB = 0.1 and K = 0.3 give 1, so a gap of 0.5 gives an effect of 0.5.
            deviation = Math.Sqrt(Math.Abs((design.VW + design.VB) / design.K))
        Else
            deviation = ConstantTable2.ConstantKeyValue(9)
        End If
        ' effect stays at the marker unless deviation exceeds ConstantKeyValue(5), and the marker
        ' routes to the fallback below.
        effect = ConstantTable2.ConstantKeyValue(9)
        If deviation > ConstantTable2.ConstantKeyValue(5) Then
            effect = (design.Deviation1 - design.Deviation0) / deviation
        End If

        ' ConstantHashValue(1) takes the upper tail and ConstantHashValue(2) the lower tail; any
        ' other testType halves the quantile's Alpha through ConstantKeyValue(8) and sums both
        ' tails.
        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            side = testType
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
                ' tail stores the upper-tail part so the lower tail can be added to it on the next
                ' step.
                tail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(arg)
                arg = -design.ZAlpha - effect
                design.PowerTrial = tail + ApproximationMath.StandardNormalCdf(arg)
            End If
            ' PowerTrial is held between ConstantKeyValue(5) and ConstantKeyValue(0), and
            ' BetaTrial is its complement.
            If design.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If design.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            design.BetaTrial = ConstantTable2.ConstantKeyValue(0) - design.PowerTrial
            Exit Sub
        End If
        ' This fallback, used when no effect was formed, puts PowerTrial at the clamp's lower
        ' bound.
        design.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub
End Module
