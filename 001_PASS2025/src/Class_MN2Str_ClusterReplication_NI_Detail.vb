' Computes power and sample size for two kinds of design: a stratified cluster-replication trial
' and a two-group comparison of event rates with exposure time and a dispersion term. On the
' cluster side, InitializeDetailRow writes a detail row's inputs into one results column, and
' ComputeTrialPower turns per-stratum cluster counts into a standard error and then into
' PowerTrial/BetaTrial. On the rate side, LoadFromGrid fills a design from one grid column, and
' ComputePower gives the power of a test on the log rate ratio against the margin RR0. SearchN1
' and SearchN2 call ComputePower many times on a deep copy, first widening an upper bound and then
' bisecting, before writing a whole-number size back. Any failure is signalled by writing
' ConstantKeyValue(9) into the affected output fields.
Imports System.Math
Imports PASS_2025.Enums

Module ClusterTrialPlanner
    ''' <summary>
    ''' Resets the iteration bookkeeping (Finish, iter, Old1, Old2) and stores the row's inputs in
    ''' column detail.J of results. Each parameter goes to its own row slot, so results must already
    ''' be sized to hold those slots and column J.
    ''' </summary>
    Private Sub InitializeDetailRow(ByRef detail As PowerTypes.Mn2StrCRDetailType, ByRef results As Double(,))
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.iter = ConstantTable2.ConstantHashValue(0)
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' BetaTrial starts at the requested Beta, and Power is set as its complement.
        ' ComputeTrialPower keeps the same relation later, with BetaTrial = ConstantKeyValue(0) -
        ' PowerTrial.
        detail.BetaTrial = detail.Beta
        detail.Power = ConstantTable2.ConstantKeyValue(0) - detail.Beta
        results(ConstantTable2.ConstantHashValue(15), detail.J) = detail.Delta
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.Beta
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.CM
        results(ConstantTable2.ConstantHashValue(6), detail.J) = detail.Rho
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.RVal
        results(ConstantTable2.ConstantHashValue(8), detail.J) = detail.Sigma
    End Sub

    ''' <summary>
    ''' Sums cluster and subject counts over strata ConstantHashValue(1)..strataCount and builds a
    ''' size-weighted variance from them. It splits that variance between two arms by the share RVal
    ''' and converts the resulting standard error into power for the chosen alternative.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef hold As PowerTypes.Mn2StrCRHoldType, ByVal strataCount As Integer)
        Dim variancePart As Double
        Dim standardError As Double
        Dim zUpper As Double
        Dim zLower As Double
        Dim zCritical As Double
        Dim altHypo As Integer
        Dim powerLower As Double
        Dim powerUpper As Double
        Dim prob As Double
        Dim weightedSum As Double = ConstantTable2.ConstantKeyValue(5)
        Dim totalSubjects As Double = ConstantTable2.ConstantKeyValue(5)
        ' These totals are reset here because the stratum loop adds to them with +=. Without the
        ' reset, repeated calls on the same hold would keep growing them.
        hold.Detail.NumClusters = ConstantTable2.ConstantKeyValue(5)
        hold.Detail.NumClustersC = ConstantTable2.ConstantKeyValue(5)
        hold.Detail.N = ConstantTable2.ConstantKeyValue(5)
        For stratum As Integer = ConstantTable2.ConstantHashValue(1) To strataCount Step ConstantTable2.ConstantHashValue(1)
            With hold.StrataList(stratum)
                ' A stratum whose NMean is not above ConstantKeyValue(5) is skipped completely.
                ' Its NumClustersC and NumSubjects are left untouched.
                If .NMean > ConstantTable2.ConstantKeyValue(5) Then
                    ' The stratum's cluster count is scaled by CM and passed through
                    ' TruncateTowardZero. A stratum whose scaled count does not exceed
                    ' ConstantKeyValue(5) still keeps that overwritten NumClustersC, but adds
                    ' nothing to the totals.
                    .NumClustersC = NumericHelpers.TruncateTowardZero(.NumClusters * hold.Detail.CM)
                    If .NumClustersC > ConstantTable2.ConstantKeyValue(5) Then
                        hold.Detail.NumClustersC += .NumClustersC
                        .NumSubjects = NumericHelpers.TruncateTowardZero(.NumClustersC * .NMean)
                        hold.Detail.N += .NumSubjects
                        ' This is a per-stratum design effect with two parts: a within-cluster
                        ' term divided by NMean, and a Rho term inflated by the squared
                        ' cluster-size coefficient of variation NCV.
                        variancePart = (ConstantTable2.ConstantKeyValue(0) - hold.Detail.Rho) / .NMean + (ConstantTable2.ConstantKeyValue(0) + .NCV * .NCV) * hold.Detail.Rho
                        ' Each stratum's term is weighted by NMean times its subject count.
                        ' Dividing by totalSubjects squared at the variance step makes the total a
                        ' size-weighted average, so larger strata weigh more.
                        weightedSum += .NMean * .NumSubjects * variancePart
                        totalSubjects += .NumSubjects
                    End If
                End If
            End With
        Next stratum
        ' Three conditions must hold: totalSubjects squared must differ from ConstantKeyValue(5),
        ' and RVal must lie strictly between ConstantKeyValue(5) and ConstantKeyValue(10). RVal /
        ' ConstantKeyValue(10) and its complement are the two arms' shares, and both are divisors
        ' in the next lines. If any condition fails, both outputs get the ConstantKeyValue(9)
        ' sentinel.
        If (If(totalSubjects * totalSubjects = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (hold.Detail.RVal > ConstantTable2.ConstantKeyValue(5)) And ((ConstantTable2.ConstantKeyValue(10) - hold.Detail.RVal) > ConstantTable2.ConstantKeyValue(5)) Then
            Dim variance As Double = hold.Detail.Sigma * hold.Detail.Sigma * weightedSum / (totalSubjects * totalSubjects)
            ' The pooled variance is divided by each arm's share, so the smaller arm contributes
            ' the larger part. Abs in the standard-error line keeps Sqrt defined if the sum comes
            ' out negative.
            Dim varianceA As Double = variance / (hold.Detail.RVal / ConstantTable2.ConstantKeyValue(10))
            Dim varianceB As Double = variance / (ConstantTable2.ConstantKeyValue(0) - hold.Detail.RVal / ConstantTable2.ConstantKeyValue(10))
            standardError = Sqrt(Abs(varianceA + varianceB))
            altHypo = hold.Detail.AltHypo
            ' An AltHypo of ConstantHashValue(1) uses the Alpha quantile, and ConstantHashValue(2)
            ' uses the quantile of its complement. Any other value is treated as two-sided: Alpha
            ' is divided by ConstantKeyValue(8), and quantiles are taken at both ends.
            If altHypo = ConstantTable2.ConstantHashValue(1) Then
                prob = hold.Detail.Alpha
                zCritical = ApproximationMath.StandardNormalQuantile(prob)
            ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                prob = ConstantTable2.ConstantKeyValue(0) - hold.Detail.Alpha
                zCritical = ApproximationMath.StandardNormalQuantile(prob)
            Else
                prob = hold.Detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                zLower = ApproximationMath.StandardNormalQuantile(prob)
                Dim upperProb As Double = ConstantTable2.ConstantKeyValue(0) - prob
                zUpper = ApproximationMath.StandardNormalQuantile(upperProb)
            End If
            With hold.Detail
                ' A standard error that is not above ConstantKeyValue(5) would make Delta /
                ' standardError meaningless, so both outputs get the same sentinel used when the
                ' guard above fails.
                If standardError > ConstantTable2.ConstantKeyValue(5) Then
                    Dim z As Double
                    Select Case .AltHypo
                        Case ConstantTable2.ConstantHashValue(1)
                            ' Lower-tail power is the normal CDF at zCritical - Delta/SE. For
                            ' example, Delta 0.5 with SE 0.25 gives Delta/SE = 2, so z = zCritical
                            ' - 2.
                            z = zCritical - .Delta / standardError
                            .PowerTrial = ApproximationMath.StandardNormalCdf(z)
                            .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
                        Case ConstantTable2.ConstantHashValue(2)
                            z = .Delta / standardError - zCritical
                            .PowerTrial = ApproximationMath.StandardNormalCdf(z)
                            .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
                        Case Else
                            ' Two-sided power adds the probability of crossing the upper bound to
                            ' the probability of crossing the lower bound. BetaTrial is the
                            ' complement of that sum.
                            z = .Delta / standardError - zUpper
                            powerLower = ApproximationMath.StandardNormalCdf(z)
                            z = zLower - .Delta / standardError
                            powerUpper = ApproximationMath.StandardNormalCdf(z)
                            .PowerTrial = powerLower + powerUpper
                            .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
                    End Select
                Else
                    .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                    .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                End If
            End With
        Else
            hold.Detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            hold.Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub
End Module

Module PoissonRateSolver
    ''' <summary>
    ''' Finds the smallest N1 whose power reaches the target already held in design.Power. How
    ''' allocation sets N2 depends on UseR: a fixed N2, a ratio applied to N1, or a share used to
    ''' derive N2 from N1. All trial work happens on a deep copy, so design changes only when the
    ''' result is written back.
    ''' </summary>
    Private Sub SearchN1(ByVal allocation As Double, ByRef design As PassStructures.Poisson2Structure)
        Dim powerAbove As Double
        Dim powerBelow As Double
        Dim allocationType As _UseRType
        Dim lower As Double = ConstantTable2.ConstantKeyValue(26)
        Dim upper As Double = ConstantTable2.ConstantKeyValue(19)
        Dim trial As PassStructures.Poisson2Structure
        Dim found As Integer
        trial = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        found = ConstantTable2.ConstantHashValue(0)
        For attempt As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            trial.N1 = upper
            ' N2 is recomputed from each candidate N1 so the pair keeps the chosen allocation. A
            ' UseR value outside these three cases leaves N2 as it was copied.
            Select Case trial.UseR
                Case _UseRType.N2
                    trial.N2 = allocation
                Case _UseRType.R
                    trial.N2 = trial.N1 * allocation
                Case _UseRType.PercN1
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
            End Select
            ComputePower(trial)
            ' design.Power is compared here because it still holds the target. Each ComputePower
            ' call overwrites trial.Power.
            If trial.Power >= design.Power Then
                upper = trial.N1
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            ' Geometric expansion: upper grows by the ConstantKeyValue(20) factor on each miss,
            ' and lower records the last failing N1. The search gives up once lower passes
            ' GlobalState.SampleSizeCeiling or the attempt cap runs out, and then falls through to the failure
            ' values below.
            upper *= ConstantTable2.ConstantKeyValue(20)
            lower = trial.N1
            If lower > GlobalState.SampleSizeCeiling Then Exit For
        Next attempt
        If found = ConstantTable2.ConstantHashValue(1) Then
            ' Both power bounds start from fixed constants and are replaced by the powers seen on
            ' each side. Bisection stops when their gap drops below ConstantKeyValue(29), or after
            ' ConstantHashValue(32) halvings.
            powerAbove = ConstantTable2.ConstantKeyValue(20)
            powerBelow = ConstantTable2.ConstantKeyValue(27)
            For bisection As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                ' Each midpoint keeps the invariant that upper reaches the target power. lower is
                ' either the last failing N1 from the expansion or, if the very first attempt
                ' passed, its starting value ConstantKeyValue(26).
                trial.N1 = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                allocationType = trial.UseR
                Select Case allocationType
                    Case _UseRType.N2
                        trial.N2 = allocation
                    Case _UseRType.R
                        trial.N2 = trial.N1 * allocation
                    Case _UseRType.PercN1
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
                End Select
                ComputePower(trial)
                If trial.Power >= design.Power Then
                    upper = trial.N1
                    powerAbove = trial.Power
                Else
                    lower = trial.N1
                    powerBelow = trial.Power
                End If
                If (powerAbove - powerBelow) < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
            Next bisection
            ' Ceiling rounds N1 to a whole number on the passing side of the bound. N2 is then
            ' rebuilt from the rounded N1, and ComputePower replaces the target in design.Power
            ' with the power actually achieved.
            design.N1 = System.Math.Ceiling(upper)
            Select Case design.UseR
                Case _UseRType.N2
                    design.N2 = allocation
                Case _UseRType.R
                    design.N2 = design.N1 * allocation
                Case _UseRType.PercN1
                    design.N2 = design.N1 * (ConstantTable2.ConstantKeyValue(10) - allocation) / allocation
            End Select
            ComputePower(design)
            Return
        End If
        ' The sentinel in N1, Alpha and Power tells the caller no N1 reached the target within the
        ' attempt cap or SampleSizeCeiling. N2 is left unchanged.
        design.N1 = ConstantTable2.ConstantKeyValue(9)
        design.Alpha = ConstantTable2.ConstantKeyValue(9)
        design.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Performs the same widen-then-bisect search as SearchN1, but over N2 alone with N1 held
    ''' fixed. No allocation rule is applied here.
    ''' </summary>
    Private Sub SearchN2(ByRef design As PassStructures.Poisson2Structure)
        Dim upper As Double
        Dim lower As Double = ConstantTable2.ConstantKeyValue(26)
        Dim trial As PassStructures.Poisson2Structure
        Dim found As Integer
        Dim powerAbove As Double
        Dim powerBelow As Double
        upper = ConstantTable2.ConstantKeyValue(19)
        ' UseR is overwritten on the caller's design before the copy is taken, so this mode change
        ' stays in effect after the call returns.
        design.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)
        trial = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        found = ConstantTable2.ConstantHashValue(0)
        For attempt As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541) Step ConstantTable2.ConstantHashValue(1)
            trial.N2 = upper
            ComputePower(trial)
            If trial.Power >= design.Power Then
                upper = trial.N2
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            ' After k misses, upper equals ConstantKeyValue(19) multiplied by ConstantKeyValue(20)
            ' k times. lower follows the most recent failing N2.
            upper *= ConstantTable2.ConstantKeyValue(20)
            lower = trial.N2
            If lower > GlobalState.SampleSizeCeiling Then Exit For
        Next attempt
        If found = ConstantTable2.ConstantHashValue(1) Then
            powerAbove = ConstantTable2.ConstantKeyValue(20)
            powerBelow = ConstantTable2.ConstantKeyValue(27)
            For bisection As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32) Step ConstantTable2.ConstantHashValue(1)
                trial.N2 = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(trial)
                If trial.Power >= design.Power Then
                    upper = trial.N2
                    powerAbove = trial.Power
                Else
                    lower = trial.N2
                    powerBelow = trial.Power
                End If
                If (powerAbove - powerBelow) < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
            Next bisection
            ' N2 is rounded up and design.Power is recomputed. On return, design.Power holds the
            ' achieved power, no longer the requested target.
            design.N2 = System.Math.Ceiling(upper)
            ComputePower(design)
            Return
        End If
        design.N2 = ConstantTable2.ConstantKeyValue(9)
        design.Alpha = ConstantTable2.ConstantKeyValue(9)
        design.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Gives the power of a normal-approximation test of the log rate ratio log(L21/L1) against
    ''' log(RR0). baseVariance is the variance under the design rates. testVariance, chosen by
    ''' TestType, scales the critical value. Only Power is copied back to design.
    ''' </summary>
    Private Sub ComputePower(ByRef design As PassStructures.Poisson2Structure)
        Dim coefB As Double
        Dim coefA As Double
        Dim discriminant As Double
        Dim testVariance As Double
        Dim denominator As Double
        Dim coefC As Double
        Dim zAlpha As Double
        Dim work As PassStructures.Poisson2Structure
        Dim numerator As Double
        Dim ratio As Double
        Dim baseVariance As Double
        work = CType(WindowHelpers.DeepCopy(design), PassStructures.Poisson2Structure)
        ' For a Positive alternative the quantile is taken at Alpha; otherwise it is taken at the
        ' complement of Alpha.
        If work.AltHypoDirectionNI = _AltHypoDirection3.Positive Then
            zAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(work.Alpha)
        Else
            Dim complement As Double = ConstantTable2.ConstantKeyValue(0) - work.Alpha
            zAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(complement)
        End If
        ' An N1 that is not above ConstantKeyValue(5) sets ratio to ConstantKeyValue(5). The ratio
        ' checks below treat that value as invalid and send both variances to the sentinel.
        If work.N1 > ConstantTable2.ConstantKeyValue(5) Then
            ratio = work.N2 / work.N1
        Else
            ratio = ConstantTable2.ConstantKeyValue(5)
        End If
        ' The base variance is built from T1, L1, ratio*L21, and a Disp term weighted through
        ' ratio. If T1, L1, L21 or ratio equals ConstantKeyValue(5), it gets the sentinel instead
        ' of dividing by it.
        If (If(work.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(work.L1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(work.L21 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(ratio = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            baseVariance = ConstantTable2.ConstantKeyValue(0) / work.T1 * (ConstantTable2.ConstantKeyValue(0) / work.L1 + ConstantTable2.ConstantKeyValue(0) / (ratio * work.L21)) + (ConstantTable2.ConstantKeyValue(0) + ratio) * work.Disp / ratio
        Else
            baseVariance = ConstantTable2.ConstantKeyValue(9)
        End If
        ' TestType 0 reuses baseVariance. TestType 1 rebuilds the variance from RR0. TestType 2
        ' takes the root of the quadratic coefA*x^2 + coefB*x + coefC. Any other TestType leaves
        ' testVariance at its Double default.
        Select Case work.TestType
            Case 0
                testVariance = baseVariance
            Case 1
                numerator = (ConstantTable2.ConstantKeyValue(0) + work.RR0 * ratio) ^ ConstantTable2.ConstantKeyValue(8)
                denominator = work.T1 * work.RR0 * ratio * (work.L1 + ratio * work.L21)
                If (If(denominator = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(ratio = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    testVariance = numerator / denominator + (ConstantTable2.ConstantKeyValue(0) + ratio) * work.Disp / ratio
                Else
                    testVariance = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                coefC = -work.Disp * work.T1 * work.RR0 * (ConstantTable2.ConstantKeyValue(0) + ratio)
                coefB = work.Disp * work.T1 * (work.L1 * work.RR0 + ratio * work.L21) - (ConstantTable2.ConstantKeyValue(0) + ratio * work.RR0)
                coefA = work.L1 + ratio * work.L21
                ' A negative discriminant means there is no real root, so testVariance gets the
                ' sentinel. The guard before the power formula then turns that sentinel into a
                ' sentinel Power.
                discriminant = coefB ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * coefC * coefA
                If discriminant >= ConstantTable2.ConstantKeyValue(5) Then
                    ' The root is taken as (Sqrt(discriminant) - coefB) / (2 * coefA), which stays finite
                    ' when Disp is zero (coefC = 0, the Poisson case).
                    denominator = ConstantTable2.ConstantKeyValue(8) * coefA * work.T1
                    ' The denominator, ratio and RR0 are all divisors in the next formula, so each
                    ' is checked against ConstantKeyValue(5) first.
                    If (If(denominator = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(ratio = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(work.RR0 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        testVariance = (Sqrt(discriminant) - coefB) / denominator * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (ratio * work.RR0)) + (ConstantTable2.ConstantKeyValue(0) + ratio) * work.Disp / ratio
                    Else
                        testVariance = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    testVariance = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select
        ' Power is computed only when baseVariance is positive, L1 differs from
        ' ConstantKeyValue(5), and testVariance is not the sentinel. Otherwise Power gets the
        ' sentinel.
        If (baseVariance > ConstantTable2.ConstantKeyValue(5)) And (If(work.L1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(testVariance = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            If work.AltHypoDirectionNI = _AltHypoDirection3.Positive Then
                ' With N1 = 100, Sqrt(N1) is 10. A log-ratio gap of 0.2 then contributes 2, from
                ' which zAlpha * Sqrt(testVariance) is subtracted before dividing by
                ' Sqrt(baseVariance).
                work.Power = Sqrt(work.N1) * (Log(work.RR0) - Log(work.L21 / work.L1)) - zAlpha * Sqrt(testVariance)
                work.Power = work.Power / Sqrt(baseVariance)
                ' A Positive alternative takes the upper tail by complementing the CDF. The other
                ' direction in the Else branch uses the CDF directly.
                work.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(work.Power)
            Else
                work.Power = Sqrt(work.N1) * (Log(work.RR0) - Log(work.L21 / work.L1)) - zAlpha * Sqrt(testVariance)
                work.Power = work.Power / Sqrt(baseVariance)
                work.Power = ApproximationMath.StandardNormalCdf(work.Power)
            End If
        Else
            work.Power = ConstantTable2.ConstantKeyValue(9)
        End If
        design.Power = work.Power
    End Sub

    ''' <summary>
    ''' Fills design from one column of grid. Sample sizes are set according to UseR, rates or VE
    ''' values according to L2EntryType, and then Alpha, T1, Disp and the target Power. The value of
    ''' column is only read.
    ''' </summary>
    Private Sub LoadFromGrid(ByRef column As Integer, ByRef design As PassStructures.Poisson2Structure, ByRef grid As Double(,))
        Select Case design.UseR
            Case _UseRType.N2
                design.N1 = grid(ConstantTable2.ConstantHashValue(2), column)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = grid(ConstantTable2.ConstantHashValue(12), column)
            Case _UseRType.R
                design.N1 = grid(ConstantTable2.ConstantHashValue(2), column)
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = design.N1 * grid(ConstantTable2.ConstantHashValue(12), column)
            Case _UseRType.PercN1
                ' In PercN1 mode the size row holds a total, and row ConstantHashValue(12) holds
                ' N1's share of it, scaled by ConstantKeyValue(10). N2 is whatever remains of the
                ' total.
                design.N1 = grid(ConstantTable2.ConstantHashValue(2), column) * grid(ConstantTable2.ConstantHashValue(12), column) / ConstantTable2.ConstantKeyValue(10)
                ' N1 is clamped to at least ConstantKeyValue(0) before N2 is derived, so N2 is
                ' always computed from the clamped value.
                If design.N1 < ConstantTable2.ConstantKeyValue(0) Then design.N1 = ConstantTable2.ConstantKeyValue(0)
                design.N2 = System.Math.Abs(grid(ConstantTable2.ConstantHashValue(2), column) - design.N1)
        End Select
        design.L1 = grid(ConstantTable2.ConstantHashValue(8), column)
        ' L2EntryType decides which values are read and which are derived. Under
        ' ConstantHashValue(67) the rows hold rates, and the ratios RRa/RR0 and VE values are
        ' derived from them. Under ConstantHashValue(26) the rows hold VE values, and the ratios
        ' and rates are derived from those. Any other code leaves all six fields unchanged.
        Select Case design.L2EntryType
            Case ConstantTable2.ConstantHashValue(67)
                design.L21 = grid(ConstantTable2.ConstantHashValue(6), column)
                design.L20 = grid(ConstantTable2.ConstantHashValue(24), column)
                ' Both ratios divide by L1 as read from the grid, so an L1 of zero here yields
                ' infinite or undefined ratios.
                design.RRa = design.L21 / design.L1
                design.RR0 = design.L20 / design.L1
                design.VE0 = ConstantTable2.ConstantKeyValue(0) - design.RR0
                design.VE1 = ConstantTable2.ConstantKeyValue(0) - design.RRa
            Case ConstantTable2.ConstantHashValue(26)
                design.VE1 = grid(ConstantTable2.ConstantHashValue(6), column)
                design.VE0 = grid(ConstantTable2.ConstantHashValue(24), column)
                design.RRa = ConstantTable2.ConstantKeyValue(0) - design.VE1
                design.RR0 = ConstantTable2.ConstantKeyValue(0) - design.VE0
                design.L20 = design.RR0 * design.L1
                design.L21 = design.RRa * design.L1
        End Select
        design.Alpha = grid(ConstantTable2.ConstantHashValue(25), column)
        design.T1 = grid(ConstantTable2.ConstantHashValue(7), column)
        design.Disp = grid(ConstantTable2.ConstantHashValue(15), column)
        ' The Power read here is the target that SearchN1 and SearchN2 compare each trial against.
        design.Power = grid(ConstantTable2.ConstantHashValue(1), column)
    End Sub

    ''' <summary>
    ''' Assigns names to the integer codes 0 through 18 for design fields. Codes without a specific
    ''' name are labelled by their number.
    ''' </summary>
    Private Enum DesignField
        None = 0
        Power = 1
        Parameter2 = 2
        Parameter3 = 3
        T1 = 4
        Parameter5 = 5
        Parameter6 = 6
        H1 = 7
        H0 = 8
        Alpha = 9
        N = 10
        N1 = 11
        Parameter12 = 12
        R = 13
        Parameter14 = 14
        Parameter15 = 15
        Parameter16 = 16
        Parameter17 = 17
        Parameter18 = 18
    End Enum
End Module
