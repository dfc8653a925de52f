''' <summary>
''' Produces a trial power figure for two groups from one column of the values grid. LoadDesign
''' copies Power, Alpha, N1, N2, K, OR0, OR1 and P2 into the design record and stores NN2 back into
''' the grid. It also derives an odds value from P2 and turns it into P10 and P11 using OR0 and OR1.
''' ComputePower then rebuilds N2 from NN2 and forms VW from four cell counts built with P11 and P2.
''' It divides Log(OR1) − Log(OR0) by Sqrt(|VW/K|) and converts the result into PowerTrial and
''' BetaTrial. ComputePower needs the fields LoadDesign fills, so the two must run in that order on
''' the same record.
''' </summary>
Module OddsPowerSolver
    Private Enum OddsStep As Integer
        Begin = 0
        Ready = 1
        Compute = 2
        Verify = 3
        N1 = 4
        Scale = 5
        o0 = 6
        Adjust = 7
        Refine = 8
        Combine = 9
        Pending = 10
        N = 11
        Settle = 12
        SD = 13
        Finish = 14
        Check = 15
        Update = 16
        Done = 20
    End Enum

    'Retrieve and Save Design Variables
    Private Sub LoadDesign(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef design As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        Dim odds As Double
        ' status and errorCode are reset to ConstantHashValue(0) and are not changed again in this
        ' routine.
        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)
        design.AltHypo = logRank.AltHypo
        design.Power = values(ConstantTable2.ConstantHashValue(1), column)
        ' Beta is Power's complement against ConstantKeyValue(0), except that the
        ' ConstantKeyValue(9) marker passes through unchanged.
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            design.Beta = ConstantTable2.ConstantKeyValue(0) - design.Power
        End If
        design.Alpha = values(ConstantTable2.ConstantHashValue(2), column)

        'Transfer variables
        design.N1 = values(ConstantTable2.ConstantHashValue(7), column)
        design.N2 = values(ConstantTable2.ConstantHashValue(15), column)
        ' N1 and N2 go to SurvivalPowerCalc.ComputeSumAndProduct together with NN2 and N. Whatever
        ' NN2 holds afterwards is written into row ConstantHashValue(4) of this column.
        ' ComputePower later derives N2 from NN2, not from the N2 read here.
        SurvivalPowerCalc.ComputeSumAndProduct(design.N1, design.N2, design.NN2, design.N)
        values(ConstantTable2.ConstantHashValue(4), column) = design.NN2
        design.K = values(ConstantTable2.ConstantHashValue(12), column)
        design.OR0 = values(ConstantTable2.ConstantHashValue(8), column)
        design.OR1 = values(ConstantTable2.ConstantHashValue(6), column)
        design.P2 = values(ConstantTable2.ConstantHashValue(24), column)
        ' odds is P2/(ConstantKeyValue(0) − P2), set only when P2 exceeds ConstantKeyValue(5);
        ' otherwise it keeps the ConstantKeyValue(9) marker.
        odds = ConstantTable2.ConstantKeyValue(9)
        If design.P2 > ConstantTable2.ConstantKeyValue(5) Then
            odds = design.P2 / (ConstantTable2.ConstantKeyValue(0) - design.P2)
        End If
        ' P10 applies OR0 to odds as OR0·odds/(ConstantKeyValue(0) + OR0·odds). If odds or OR0
        ' fails its ConstantKeyValue(5) guard, P10 is not assigned and keeps whatever the record
        ' already held.
        If odds > ConstantTable2.ConstantKeyValue(5) And design.OR0 > ConstantTable2.ConstantKeyValue(5) Then
            design.P10 = design.OR0 * odds / (ConstantTable2.ConstantKeyValue(0) + design.OR0 * odds)
        End If
        ' P11 follows the same rule with OR1, and ComputePower's cell counts depend on it.
        If odds > ConstantTable2.ConstantKeyValue(5) And design.OR1 > ConstantTable2.ConstantKeyValue(5) Then
            design.P11 = design.OR1 * odds / (ConstantTable2.ConstantKeyValue(0) + design.OR1 * odds)
        End If
    End Sub

    Private Sub ComputePower(ByRef design As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim count11 As Double, count21 As Double, count10 As Double, count20 As Double
        Dim logOR0 As Double, logOR1 As Double
        Dim deviation As Double, effect As Double
        Dim side As Integer
        Dim arg As Double, tail As Double

        ' An NN2 below ConstantKeyValue(5) is read as a multiplier of N1; any other NN2 is read as
        ' the group size itself, and the absolute value is taken either way. If NN2 = −2 falls
        ' under that threshold and N1 = 50, N2 becomes 100.
        If design.NN2 < ConstantTable2.ConstantKeyValue(5) Then
            design.N2 = Math.Abs(design.NN2 * design.N1)
        Else
            design.N2 = Math.Abs(design.NN2)
        End If
        ' N and SN are recomputed from the N2 just derived, replacing whatever LoadDesign left in
        ' them.
        design.N = design.N1 + design.N2
        design.SN = design.N * design.K
        ' The four counts start at the ConstantKeyValue(9) marker and are filled only for a group
        ' whose size exceeds ConstantKeyValue(5). count11 and count10 split N1 by P11 and its
        ' complement, while count21 and count20 split N2 by P2 and its complement.
        count11 = ConstantTable2.ConstantKeyValue(9)
        count21 = ConstantTable2.ConstantKeyValue(9)
        count10 = ConstantTable2.ConstantKeyValue(9)
        count20 = ConstantTable2.ConstantKeyValue(9)
        If design.N1 > ConstantTable2.ConstantKeyValue(5) Then
            count11 = design.N1 * design.P11
        End If
        If design.N2 > ConstantTable2.ConstantKeyValue(5) Then
            count21 = design.N2 * design.P2
        End If
        If design.N1 > ConstantTable2.ConstantKeyValue(5) Then
            count10 = design.N1 * (ConstantTable2.ConstantKeyValue(0) - design.P11)
        End If
        If design.N2 > ConstantTable2.ConstantKeyValue(5) Then
            count20 = design.N2 * (ConstantTable2.ConstantKeyValue(0) - design.P2)
        End If
        ' VW is the sum of the four reciprocals, built only when every count exceeds
        ' ConstantKeyValue(5); otherwise it keeps the marker. Counts of 10, 20, 40 and 40 give 0.1
        ' + 0.05 + 0.025 + 0.025 = 0.2.
        design.VW = ConstantTable2.ConstantKeyValue(9)
        If count11 > ConstantTable2.ConstantKeyValue(5) And count21 > ConstantTable2.ConstantKeyValue(5) And count10 > ConstantTable2.ConstantKeyValue(5) And count20 > ConstantTable2.ConstantKeyValue(5) Then
            design.VW = ConstantTable2.ConstantKeyValue(0) / count11 + ConstantTable2.ConstantKeyValue(0) / count21 + ConstantTable2.ConstantKeyValue(0) / count10 + ConstantTable2.ConstantKeyValue(0) / count20
        End If

        'Compute Log(OR0) and Log(OR1)
        logOR0 = ConstantTable2.ConstantKeyValue(9)
        logOR1 = ConstantTable2.ConstantKeyValue(9)
        ' Each log is taken only for a ratio above ConstantKeyValue(5), and otherwise stays at the
        ' marker. Math.Log returns NaN for a negative argument and negative infinity for zero.
        If design.OR0 > ConstantTable2.ConstantKeyValue(5) Then
            logOR0 = Math.Log(design.OR0)
        End If
        If design.OR1 > ConstantTable2.ConstantKeyValue(5) Then
            logOR1 = Math.Log(design.OR1)
        End If

        ' deviation is Sqrt(|VW/K|) whenever K exceeds ConstantKeyValue(5); VW is not tested here.
        ' VW = 0.2 with K = 0.05 gives 2.
        If design.K > ConstantTable2.ConstantKeyValue(5) Then
            deviation = Math.Sqrt(Math.Abs(design.VW / design.K))
        Else
            deviation = ConstantTable2.ConstantKeyValue(9)
        End If
        ' effect needs deviation above ConstantKeyValue(5) and neither OR1 nor OR0 equal to the
        ' marker. Each marker test becomes a 1/0 flag that must match ConstantHashValue(0). When
        ' everything passes with OR1 = 2, OR0 = 1 and deviation 2, effect is about 0.693/2 ≈
        ' 0.347.
        If deviation > ConstantTable2.ConstantKeyValue(5) And If(design.OR1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(design.OR0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            effect = (logOR1 - logOR0) / deviation
        Else
            effect = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only an effect different from the marker reaches the power formulas.
        ' ConstantHashValue(1) takes the upper tail and ConstantHashValue(2) the lower tail; any
        ' other testType divides Alpha by ConstantKeyValue(8) and sums both tails.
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
                ApproximationMath.StandardNormalCdf(arg)
                arg = -design.ZAlpha - effect
                ApproximationMath.StandardNormalCdf(arg)
                arg = design.ZAlpha - effect
                ' tail keeps the upper-tail part so the lower-tail probability can be added to it
                ' next.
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
        ' This is the fallback when no effect was formed, with PowerTrial at the clamp's lower
        ' bound.
        design.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub
End Module
