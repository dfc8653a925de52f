' Computes approximate normal-theory power for two cluster-based designs: one on proportions,
' carried in a SplitMouthConDetailType, and a stratified two-group comparison of means, carried in
' an Mn2StrCRDetailType. On the proportions path, ComputeProportions turns the hypothesis value H1
' into P1, Delta, Ratio and OddsRatio according to ParmType, and ComputeSplitMouthPower then turns
' the log-odds difference into a z statistic and two-sided power. On the means path,
' InitializeClusterTrial resets iteration fields, replaces out-of-range inputs and records them in
' one column of a results matrix, and ComputeClusterPower pools strata into a standard error and
' evaluates one- or two-sided power. ConstantKeyValue(9) marks an undefined result throughout, and
' all outputs come back through ByRef arguments. ComputeEffectSize maps two proportions back to a
' difference, ratio or odds ratio using the same parmType codes.
Option Strict Off
Option Explicit On

Module PowerSolver14

    ''' <summary>
    ''' Derives the alternative proportion P1 from H1 and the reference P2, reading H1 as P1 itself
    ''' (parmType 0), an additive difference (1), a ratio (2) or an odds ratio (3); an unknown
    ''' parmType leaves every output except errorCode untouched.
    ''' </summary>
    Private Sub ComputeProportions(ByRef parmType As Integer, ByRef h1 As Double, ByRef h1Out As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef delta As Double, ByRef ratio As Double, ByRef oddsRatio As Double, ByRef errorCode As Integer)
        Dim altOdds As Double
        Dim nullOdds As Double
        Dim nullOddsDiff As Double
        ' errorCode is reset on entry; only cases 1 and 2 change it later, using
        ' ConstantHashValue(1) when P1 is at or below ConstantKeyValue(5) and ConstantHashValue(2)
        ' when it is at or above ConstantKeyValue(0).
        errorCode = ConstantTable2.ConstantHashValue(0)
        ' A marker in H1 propagates to P1, and the other outputs keep their incoming values.
        If h1 = ConstantTable2.ConstantKeyValue(9) Then
            p1 = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

        Select Case parmType
            Case 0
                ' H1 is taken directly as P1, so H1 0.3 with P2 0.2 gives delta 0.1; unlike cases
                ' 1 and 2, P1 is not bounded before the odds are formed.
                p1 = h1
                delta = p1 - p2
                h1Out = h1
                altOdds = p1 / (ConstantTable2.ConstantKeyValue(0) - p1)
                nullOdds = p2 / (ConstantTable2.ConstantKeyValue(0) - p2)
                oddsRatio = altOdds / nullOdds
                Return
            Case 1
                h1Out = h1
                ' H1 is an additive shift: H1 0.1 with P2 0.2 gives P1 0.3; a P1 outside the open
                ' interval bounded by ConstantKeyValue(5) and ConstantKeyValue(0) is replaced by
                ' the marker.
                delta = h1
                p1 = delta + p2
                If p1 <= ConstantTable2.ConstantKeyValue(5) Then
                    p1 = ConstantTable2.ConstantKeyValue(9)
                    errorCode = ConstantTable2.ConstantHashValue(1)
                End If

                If p1 >= ConstantTable2.ConstantKeyValue(0) Then
                    p1 = ConstantTable2.ConstantKeyValue(9)
                    errorCode = ConstantTable2.ConstantHashValue(2)
                End If

                ' Either failed bound ends the case here with oddsRatio also set to the marker, so
                ' the odds formula only sees a P1 inside the bounds.
                If p1 = ConstantTable2.ConstantKeyValue(9) Then
                    oddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If

                Dim altOddsDiff As Double
                altOddsDiff = p1 / (ConstantTable2.ConstantKeyValue(0) - p1)
                nullOddsDiff = p2 / (ConstantTable2.ConstantKeyValue(0) - p2)
                oddsRatio = altOddsDiff / nullOddsDiff
                Return
            Case 2
                h1Out = h1
                ' H1 is a multiplier: H1 1.5 with P2 0.2 gives P1 0.3, with the same bounds and
                ' marker handling as case 1.
                ratio = h1
                p1 = ratio * p2
                If p1 <= ConstantTable2.ConstantKeyValue(5) Then
                    p1 = ConstantTable2.ConstantKeyValue(9)
                    errorCode = ConstantTable2.ConstantHashValue(1)
                End If

                If p1 >= ConstantTable2.ConstantKeyValue(0) Then
                    p1 = ConstantTable2.ConstantKeyValue(9)
                    errorCode = ConstantTable2.ConstantHashValue(2)
                End If

                If p1 = ConstantTable2.ConstantKeyValue(9) Then
                    oddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If

                Dim altOddsRatio As Double
                Dim nullOddsRatio As Double
                altOddsRatio = p1 / (ConstantTable2.ConstantKeyValue(0) - p1)
                nullOddsRatio = p2 / (ConstantTable2.ConstantKeyValue(0) - p2)
                oddsRatio = altOddsRatio / nullOddsRatio
                Return
            Case 3
                h1Out = h1
                ' Multiplies P2 / (ConstantKeyValue(0) - P2) by H1 and maps that value x back
                ' through x / (ConstantKeyValue(0) + x), the inverse of the transform used in the
                ' other cases; no bounds check or errorCode change follows.
                oddsRatio = h1
                p1 = oddsRatio * p2 / (ConstantTable2.ConstantKeyValue(0) - p2)
                p1 = p1 / (ConstantTable2.ConstantKeyValue(0) + p1)
                Return
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Combines value1 and value2 into the effect named by parmType, using the same codes as
    ''' ComputeProportions: value1 itself (0), the difference (1), the ratio (2) or the ratio of
    ''' their v / (ConstantKeyValue(0) - v) transforms (3).
    ''' </summary>
    Private Sub ComputeEffectSize(ByRef parmType As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef result As Double)
        Dim scaled1 As Double
        Dim scaled2 As Double
        ' A marker in value1 passes straight through, and an unknown parmType leaves result
        ' unchanged.
        If value1 = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

        Select Case parmType
            Case 0
                result = value1
                Return
            Case 1
                result = value1 - value2
                Return
            Case 2
                ' The divisor must exceed ConstantKeyValue(5), or result becomes the marker; for
                ' example value1 0.3 and value2 0.2 give 1.5 when 0.2 passes that test.
                If Not (value2 > ConstantTable2.ConstantKeyValue(5)) Then
                    result = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If

                result = value1 / value2
                Return
            Case 3
                ' Both inputs must exceed ConstantKeyValue(5), and the transformed divisor is
                ' tested again before the division.
                If Not (value1 > ConstantTable2.ConstantKeyValue(5) And value2 > ConstantTable2.ConstantKeyValue(5)) Then
                    result = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If

                scaled1 = value1 / (ConstantTable2.ConstantKeyValue(0) - value1)
                scaled2 = value2 / (ConstantTable2.ConstantKeyValue(0) - value2)
                If Not (scaled2 > ConstantTable2.ConstantKeyValue(5)) Then
                    result = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If

                result = scaled1 / scaled2
                Return
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Computes two-sided power for the proportions in detail from the log-odds difference between
    ''' P1 and P2, scaled by a variance built from M and the correlation fields, and writes
    ''' PowerTrial and BetaTrial back into detail.
    ''' </summary>
    Private Sub ComputeSplitMouthPower(ByRef detail As SampleSizeCalc.SplitMouthConDetailType)
        Dim zLower As Double
        Dim zUpper As Double
        Dim q1 As Double
        Dim q2 As Double
        Dim logOddsDiff As Double
        Dim tailArg As Double
        Dim rhoType As Integer
        Dim varFactor As Double
        Dim clusterVar As Double
        Dim varRatio As Double
        Dim zEffect As Double
        Dim tail1 As Double
        Dim tail2 As Double
        Dim varFactorB As Double
        Dim clusterVarB As Double
        Dim varRatioB As Double
        Dim zEffectB As Double
        Dim tail1B As Double
        Dim tail2B As Double
        Dim errorCode As Integer = ConstantTable2.ConstantHashValue(0)
        ' Passing the structure's fields ByRef lets ComputeProportions overwrite P1, Delta, Ratio,
        ' OddsRatio and H1Out in place before they are used below.
        ComputeProportions(detail.ParmType, detail.H1, detail.H1Out, detail.P1, detail.P2, detail.Delta, detail.Ratio, detail.OddsRatio, errorCode)
        ' Any error reported by ComputeProportions skips to the end, where both outputs receive
        ' the marker.
        If errorCode = 0 Then
            ' Alpha divided by ConstantKeyValue(8) is the probability for each tail: zLower is its
            ' quantile and zUpper the quantile of ConstantKeyValue(0) minus it.
            Dim halfAlpha As Double = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
            zLower = ApproximationMath.StandardNormalQuantile(halfAlpha)
            tailArg = ConstantTable2.ConstantKeyValue(0) - halfAlpha
            zUpper = ApproximationMath.StandardNormalQuantile(tailArg)
            q1 = ConstantTable2.ConstantKeyValue(0) - detail.P1
            q2 = ConstantTable2.ConstantKeyValue(0) - detail.P2
            Dim logOdds1 As Double = Math.Log(detail.P1 / q1)
            Dim logOdds2 As Double = Math.Log(detail.P2 / q2)
            ' logOddsDiff is the effect whose square drives zEffect below.
            logOddsDiff = logOdds1 - logOdds2
            rhoType = detail.RhoType
            ' RhoType ConstantHashValue(1) uses one correlation Rho in both variance terms,
            ' ConstantHashValue(2) uses RhoW for the inflation term and RhoB for the cross term,
            ' and any other value returns with PowerTrial and BetaTrial unchanged.
            If rhoType = ConstantTable2.ConstantHashValue(1) Then
                Dim product As Double = detail.P1 * detail.P2 * q1 * q2
                ' The sum of the two P*Q terms is inflated by (ConstantKeyValue(0) + (M -
                ' ConstantKeyValue(0)) * Rho); a cross term in Rho and the square root of the
                ' four-way product is then subtracted, with Math.Abs keeping that root defined.
                varFactor = (ConstantTable2.ConstantKeyValue(0) + (detail.M - ConstantTable2.ConstantKeyValue(0)) * detail.Rho) * (detail.P1 * q1 + detail.P2 * q2)
                varFactor -= ConstantTable2.ConstantKeyValue(8) * detail.M * detail.Rho * Math.Sqrt(Math.Abs(product))
                clusterVar = detail.M * product
                ' A clusterVar equal to ConstantKeyValue(5) returns before the division, with
                ' PowerTrial ConstantKeyValue(5) and BetaTrial ConstantKeyValue(0).
                If clusterVar = ConstantTable2.ConstantKeyValue(5) Then
                    detail.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    detail.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                    Return
                End If

                varRatio = varFactor / clusterVar
                ' zEffect is sqrt(N * logOddsDiff^2 / varRatio) taken in absolute value; power
                ' adds Phi(zEffect - zUpper) and Phi(zLower - zEffect), and BetaTrial is its
                ' complement from ConstantKeyValue(0).
                zEffect = Math.Sqrt(Math.Abs(detail.N * logOddsDiff * logOddsDiff / varRatio))
                tailArg = zEffect - zUpper
                tail1 = ApproximationMath.StandardNormalCdf(tailArg)
                tailArg = zLower - zEffect
                tail2 = ApproximationMath.StandardNormalCdf(tailArg)
                detail.PowerTrial = tail1 + tail2
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                Return
            End If

            If rhoType = ConstantTable2.ConstantHashValue(2) Then
                Dim productB As Double = detail.P1 * detail.P2 * q1 * q2
                ' The same computation as the single-Rho branch, except that RhoW scales the
                ' inflation factor and RhoB the cross term.
                varFactorB = (ConstantTable2.ConstantKeyValue(0) + (detail.M - ConstantTable2.ConstantKeyValue(0)) * detail.RhoW) * (detail.P1 * q1 + detail.P2 * q2)
                varFactorB -= ConstantTable2.ConstantKeyValue(8) * detail.M * detail.RhoB * Math.Sqrt(Math.Abs(productB))
                clusterVarB = detail.M * productB
                If clusterVarB = ConstantTable2.ConstantKeyValue(5) Then
                    detail.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    detail.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                    Return
                End If

                varRatioB = varFactorB / clusterVarB
                zEffectB = Math.Sqrt(Math.Abs(detail.N * logOddsDiff * logOddsDiff / varRatioB))
                tailArg = zEffectB - zUpper
                tail1B = ApproximationMath.StandardNormalCdf(tailArg)
                tailArg = zLower - zEffectB
                tail2B = ApproximationMath.StandardNormalCdf(tailArg)
                detail.PowerTrial = tail1B + tail2B
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                Return
            End If

            Return
        End If

        ' Reached only when ComputeProportions reported a nonzero errorCode.
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Members number from zero in declaration order, NoneParam 0 through BetaParam 10.
    ''' </summary>
    Private Enum ClusterSSizeDetailType
        NoneParam
        Power
        Alpha
        N
        M
        H1
        RhoParam
        DeltaParam
        RatioParam
        OddsRatioParam
        BetaParam
    End Enum

    ''' <summary>
    ''' ZeroField is pinned to 1, so the members after it count on from there, N 2 through
    ''' PowerField 11.
    ''' </summary>
    Private Enum ClusterRCtrlDetailType
        ZeroField = 1
        N
        M
        SigmaField
        RhoField
        DeltaField
        RatioField
        OddsRatioField
        BetaField
        H1
        PowerField
    End Enum

End Module

Module ClusterPowerSolver

    ''' <summary>
    ''' Prepares a stratified cluster trial: resets Finish, Iter and both previous-value slots,
    ''' replaces invalid inputs, derives Power from Beta and stores the resulting inputs in column
    ''' detail.J of results.
    ''' </summary>
    Private Sub InitializeClusterTrial(ByRef detail As PowerTypes.Mn2StrCRDetailType, ByRef results As Double(,))
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.Iter = ConstantTable2.ConstantHashValue(0)
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Alpha outside the open interval from ConstantKeyValue(5) to ConstantKeyValue(0) is
        ' replaced by a fixed default rather than clamped, ConstantKeyValue(55) when low and
        ' ConstantKeyValue(60) when high.
        If detail.Alpha <= ConstantTable2.ConstantKeyValue(5) Then
            detail.Alpha = ConstantTable2.ConstantKeyValue(55)
        End If

        If detail.Alpha >= ConstantTable2.ConstantKeyValue(0) Then
            detail.Alpha = ConstantTable2.ConstantKeyValue(60)
        End If

        ' Sigma not above ConstantKeyValue(5) falls back to ConstantKeyValue(0), and a Delta
        ' exactly equal to ConstantKeyValue(5) becomes ConstantKeyValue(47).
        If detail.Sigma <= ConstantTable2.ConstantKeyValue(5) Then
            detail.Sigma = ConstantTable2.ConstantKeyValue(0)
        End If

        If detail.Delta = ConstantTable2.ConstantKeyValue(5) Then
            detail.Delta = ConstantTable2.ConstantKeyValue(47)
        End If

        ' RVal is handled asymmetrically: values below ConstantKeyValue(53) are replaced by
        ' ConstantKeyValue(47), while values above ConstantKeyValue(227) are clamped to that
        ' bound.
        If detail.RVal < ConstantTable2.ConstantKeyValue(53) Then
            detail.RVal = ConstantTable2.ConstantKeyValue(47)
        End If

        If detail.RVal > ConstantTable2.ConstantKeyValue(227) Then
            detail.RVal = ConstantTable2.ConstantKeyValue(227)
        End If

        detail.BetaTrial = detail.Beta
        detail.Power = ConstantTable2.ConstantKeyValue(0) - detail.Beta
        ' Each input goes to a fixed row given by a ConstantHashValue index; results must already
        ' have those rows and column detail.J, or the assignment throws IndexOutOfRangeException.
        results(ConstantTable2.ConstantHashValue(15), detail.J) = detail.Delta
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.Beta
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.N
        results(ConstantTable2.ConstantHashValue(6), detail.J) = detail.Rho
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.RVal
        results(ConstantTable2.ConstantHashValue(8), detail.J) = detail.Sigma
    End Sub

    ''' <summary>
    ''' Computes power for a two-group difference in means under stratified cluster sampling: strata
    ''' build a pooled variance, RVal splits it between the groups, and AltHypo selects a lower,
    ''' upper or two-sided test.
    ''' </summary>
    Private Sub ComputeClusterPower(ByRef detail As PowerTypes.Mn2StrCRDetailType, ByRef strata As PowerTypes.StrataType(), ByVal strataCount As Integer)
        Dim stratumSize As Double
        Dim designEffect As Double
        Dim standardError As Double
        Dim zUpper As Double
        Dim zLower As Double
        Dim zCritical As Double
        Dim tail1 As Double
        Dim tail2 As Double
        Dim probValue As Double
        Dim varianceSum As Double = ConstantTable2.ConstantKeyValue(5)
        Dim sizeSum As Double = ConstantTable2.ConstantKeyValue(5)
        detail.NumClusters = ConstantTable2.ConstantKeyValue(5)
        Dim index As Integer
        Dim clustersPerStratum As Double
        Dim variance1 As Double
        Dim variance2 As Double
        Dim tailArg As Double
        ' Strata are read from index ConstantHashValue(1) through strataCount inclusive; a stratum
        ' whose NMean does not exceed ConstantKeyValue(5) adds neither clusters nor variance.
        For index = ConstantTable2.ConstantHashValue(1) To strataCount Step ConstantTable2.ConstantHashValue(1)
            With strata(index)
                If .NMean > ConstantTable2.ConstantKeyValue(5) Then
                    ' stratumSize reduces to Frac * N, so Frac 0.5 and N 100 give 50 whatever
                    ' NMean is, while clustersPerStratum is 50 / NMean, 5 when NMean is 10;
                    ' NumClusters accumulates these fractional counts.
                    clustersPerStratum = .Frac * detail.N / .NMean
                    detail.NumClusters += clustersPerStratum
                    stratumSize = clustersPerStratum * .NMean
                    ' NCV scales the Rho term, so more variable cluster sizes enlarge this
                    ' stratum's contribution NMean * stratumSize * designEffect.
                    designEffect = (ConstantTable2.ConstantKeyValue(0) - detail.Rho) / .NMean + (ConstantTable2.ConstantKeyValue(0) + .NCV * .NCV) * detail.Rho
                    varianceSum += .NMean * stratumSize * designEffect
                    sizeSum += stratumSize
                End If
            End With
        Next

        ' Continues only when the If indicator for sizeSum squared equalling ConstantKeyValue(5)
        ' matches ConstantHashValue(0) and RVal lies strictly between ConstantKeyValue(5) and
        ' ConstantKeyValue(10); otherwise both outputs become the marker.
        If If(sizeSum * sizeSum = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And detail.RVal > ConstantTable2.ConstantKeyValue(5) And ConstantTable2.ConstantKeyValue(10) - detail.RVal > ConstantTable2.ConstantKeyValue(5) Then
            Dim pooledVariance As Double = detail.Sigma * detail.Sigma * varianceSum / (sizeSum * sizeSum)
            ' RVal / ConstantKeyValue(10) is group one's share and its complement from
            ' ConstantKeyValue(0) is group two's; each group's variance is the pooled variance
            ' divided by its share, and their sum gives the standard error.
            variance1 = pooledVariance / (detail.RVal / ConstantTable2.ConstantKeyValue(10))
            variance2 = pooledVariance / (ConstantTable2.ConstantKeyValue(0) - detail.RVal / ConstantTable2.ConstantKeyValue(10))
            standardError = Math.Sqrt(Math.Abs(variance1 + variance2))
            ' AltHypo ConstantHashValue(1) puts the critical value at Alpha, ConstantHashValue(2)
            ' at the complement of Alpha, and any other value splits Alpha over two tails; only
            ' the variables for the chosen case are assigned.
            Select Case detail.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    probValue = detail.Alpha
                    zCritical = ApproximationMath.StandardNormalQuantile(probValue)
                Case ConstantTable2.ConstantHashValue(2)
                    probValue = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
                    zCritical = ApproximationMath.StandardNormalQuantile(probValue)
                Case Else
                    probValue = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                    zLower = ApproximationMath.StandardNormalQuantile(probValue)
                    tailArg = ConstantTable2.ConstantKeyValue(0) - probValue
                    zUpper = ApproximationMath.StandardNormalQuantile(tailArg)
            End Select

            ' A standard error not above ConstantKeyValue(5) skips the power formulas and falls
            ' through to the marker assignment.
            If standardError > ConstantTable2.ConstantKeyValue(5) Then
                Select Case detail.AltHypo
                    Case ConstantTable2.ConstantHashValue(1)
                        ' Lower-tail power is Phi(zCritical - Delta / standardError), so it grows
                        ' as Delta becomes more negative.
                        tailArg = zCritical - detail.Delta / standardError
                        detail.PowerTrial = ApproximationMath.StandardNormalCdf(tailArg)
                        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                        Return
                    Case ConstantTable2.ConstantHashValue(2)
                        ' Upper-tail power mirrors the lower-tail case as Phi(Delta /
                        ' standardError - zCritical).
                        tailArg = detail.Delta / standardError - zCritical
                        detail.PowerTrial = ApproximationMath.StandardNormalCdf(tailArg)
                        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                        Return
                    Case Else
                        ' Two-sided power adds the probability above zUpper to the probability
                        ' below zLower for the standardized Delta.
                        tailArg = detail.Delta / standardError - zUpper
                        tail1 = ApproximationMath.StandardNormalCdf(tailArg)
                        tailArg = zLower - detail.Delta / standardError
                        tail2 = ApproximationMath.StandardNormalCdf(tailArg)
                        detail.PowerTrial = tail1 + tail2
                        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                        Return
                End Select
            End If

            detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

        detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Members number from zero in declaration order, NoneClusterParam 0 through Power 8.
    ''' </summary>
    Private Enum MeanTMleRCrvDetailType
        NoneClusterParam
        BetaClusterParam
        Alpha
        N
        R
        DeltaClusterParam
        RhoClusterParam
        SigmaClusterParam
        Power
    End Enum

End Module
