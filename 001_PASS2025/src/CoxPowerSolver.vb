''' <summary>
''' Turns one column of the values grid into a trial power figure for a single group. LoadDesign
''' copies that column's inputs into the design record, along with AltHypo from logRank.
''' ComputePower then works only from that record and a test-type code, so LoadDesign has to fill
''' the same record first. ComputePower builds a variance VW from N1, Rho and Deviation1 and divides
''' the Deviation1 − Deviation0 gap by Sqrt(|VW/K|). It turns the result into PowerTrial and
''' BetaTrial through StandardNormalQuantile and StandardNormalCdf. When no usable effect comes out,
''' a fixed fallback pair is written instead of raising an error.
''' </summary>
Module CoxPowerSolver
    Private Enum CoxStep As Integer
        Begin = 0
        Ready = 1
        Compute = 2
        Verify = 3
        Scale = 4
        D0 = 5
        D1 = 6
        Adjust = 7
        Refine = 8
        Combine = 12
        SD = 13
        Pending = 14
        Done = 20
    End Enum

    'Retrieve and Save Design Variables
    Private Sub LoadDesign(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef design As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        ' status and errorCode are both reset to ConstantHashValue(0) before any field is read,
        ' and nothing later in this routine changes them.
        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)
        design.AltHypo = logRank.AltHypo
        design.Power = values(ConstantTable2.ConstantHashValue(1), column)
        ' Beta is the complement of Power against ConstantKeyValue(0). A Power equal to the
        ' ConstantKeyValue(9) marker is passed to Beta unchanged instead of being complemented.
        If design.Power = ConstantTable2.ConstantKeyValue(9) Then
            design.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            design.Beta = ConstantTable2.ConstantKeyValue(0) - design.Power
        End If
        design.Alpha = values(ConstantTable2.ConstantHashValue(2), column)

        'Transfer variables
        design.N1 = values(ConstantTable2.ConstantHashValue(7), column)
        ' Rows read here are ConstantHashValue(7) for N1, (12) for K, (6) for Rho, (15) for
        ' Deviation0 and (8) for Deviation1. ProportionPowerSolver maps Deviation0 and Deviation1
        ' to rows (8) and (6), so the row map is specific to each module.
        design.K = values(ConstantTable2.ConstantHashValue(12), column)
        design.Rho = values(ConstantTable2.ConstantHashValue(6), column)
        design.Deviation0 = values(ConstantTable2.ConstantHashValue(15), column)
        design.Deviation1 = values(ConstantTable2.ConstantHashValue(8), column)
    End Sub

    Private Sub ComputePower(ByRef design As PowerTypes.CoxRegType, ByRef testType As Integer)
        Dim factor As Double
        Dim variance As Double
        Dim deviation As Double, effect As Double
        Dim side As Integer
        Dim arg As Double, tail As Double

        ' N and SN are recomputed on every call from N1 and K, so any earlier N or SN in the
        ' record is overwritten.
        design.N = design.N1
        design.SN = design.N * design.K
        ' VW is built only when N exceeds ConstantKeyValue(8) and |Rho| is below
        ' ConstantKeyValue(0). It is (ConstantKeyValue(0)/N + Deviation1²/(ConstantKeyValue(8)·N))
        ' times ConstantKeyValue(8)·(ConstantKeyValue(0) − Rho); otherwise VW is set to the
        ' ConstantKeyValue(9) marker.
        If design.N > ConstantTable2.ConstantKeyValue(8) And Math.Abs(design.Rho) < ConstantTable2.ConstantKeyValue(0) Then
            variance = ConstantTable2.ConstantKeyValue(0) / design.N + design.Deviation1 * design.Deviation1 / (ConstantTable2.ConstantKeyValue(8) * design.N)
            factor = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - design.Rho)
            design.VW = variance * factor
        Else
            design.VW = ConstantTable2.ConstantKeyValue(9)
        End If

        'Determine d Given VW and K
        If design.K > ConstantTable2.ConstantKeyValue(5) And design.VW > ConstantTable2.ConstantKeyValue(5) Then
            ' The divisor is taken only when both K and VW exceed ConstantKeyValue(5). For example
            ' VW = 0.5 and K = 2 give 0.5, so Deviation1 = 0.8 and Deviation0 = 0.3 then give an
            ' effect of 1.0.
            deviation = Math.Sqrt(Math.Abs(design.VW / design.K))
        Else
            deviation = ConstantTable2.ConstantKeyValue(9)
        End If
        ' effect starts as the ConstantKeyValue(9) marker and is replaced only when deviation
        ' exceeds ConstantKeyValue(5); the power block below tests for that marker.
        effect = ConstantTable2.ConstantKeyValue(9)
        If deviation > ConstantTable2.ConstantKeyValue(5) Then
            effect = (design.Deviation1 - design.Deviation0) / deviation
        End If

        ' Only an effect different from the marker reaches the power formulas. A computed effect
        ' that happens to equal the marker's value also drops to the fallback at the end.
        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            side = testType
            ' A testType equal to ConstantHashValue(1) uses the upper tail: ZAlpha is
            ' StandardNormalQuantile(ConstantKeyValue(0) − Alpha), and PowerTrial is
            ' ConstantKeyValue(0) minus StandardNormalCdf(ZAlpha − effect).
            If side = ConstantTable2.ConstantHashValue(1) Then
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = design.ZAlpha - effect
                design.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(arg)
            ElseIf side = ConstantTable2.ConstantHashValue(2) Then
                ' A testType of ConstantHashValue(2) uses the lower tail with the same ZAlpha,
                ' giving PowerTrial = StandardNormalCdf(−ZAlpha − effect).
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = -design.ZAlpha - effect
                design.PowerTrial = ApproximationMath.StandardNormalCdf(arg)
            Else
                ' Any other testType value divides Alpha by ConstantKeyValue(8) before taking the
                ' quantile, so both tails share that single ZAlpha.
                arg = ConstantTable2.ConstantKeyValue(0) - design.Alpha / ConstantTable2.ConstantKeyValue(8)
                design.ZAlpha = ApproximationMath.StandardNormalQuantile(arg)
                arg = design.ZAlpha - effect
                ApproximationMath.StandardNormalCdf(arg)
                arg = -design.ZAlpha - effect
                ApproximationMath.StandardNormalCdf(arg)
                arg = design.ZAlpha - effect
                ' tail holds the upper-tail part so that the lower-tail probability can be added
                ' to it on the next step.
                tail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(arg)
                arg = -design.ZAlpha - effect
                design.PowerTrial = tail + ApproximationMath.StandardNormalCdf(arg)
            End If
            ' PowerTrial is clamped between ConstantKeyValue(5) and ConstantKeyValue(0) before
            ' BetaTrial is taken as its complement.
            If design.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If design.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                design.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            design.BetaTrial = ConstantTable2.ConstantKeyValue(0) - design.PowerTrial
            Exit Sub
        End If
        ' This is the fallback when no effect could be formed. PowerTrial gets
        ' ConstantKeyValue(5), the same lower bound the clamp above uses, and BetaTrial gets
        ' ConstantKeyValue(0).
        design.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        design.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub
End Module
