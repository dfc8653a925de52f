''' <summary>
''' Turns one row of a numeric grid into a record for comparing two group means, then computes the
''' trial power and beta for that record. LoadMeanInputs copies alpha, power, effect, spread, Rho,
''' COV and the cluster counts and sizes from the row. It derives the second group's values and the
''' totals through SurvivalPowerCalc.SumOfCeilingProducts and writes them back into the same row. It
''' also resets the caller's status, limits and option flags. ComputeMeanVariances then works on the
''' filled record: it builds per-group factors, a combined standard error and degrees of freedom,
''' and evaluates noncentral t probabilities for the AltHypo selected. The loader has to run first,
''' because the computation reads KK2 and MM2, which the loader derives.
''' </summary>
Module MeanPowerCalc

    Public Sub ComputeMeanVariances(ByRef means As PowerTypes.CRMeanType)

        Dim design1 As Double
        Dim design2 As Double
        Dim icc1 As Double
        Dim icc2 As Double
        Dim size1 As Double
        Dim size2 As Double
        Dim degrees As Double
        Dim effect As Double
        Dim variance1 As Double
        Dim variance2 As Double
        Dim ncp As Double
        Dim altHypo As Integer
        Dim bound As Double
        Dim alphaLevel As Double
        Dim upperBound As Double
        Dim lowerBound As Double
        Dim upperCdf As Double
        Dim lowerCdf As Double

        ' DE1 and DE2 grow linearly with the per-cluster size M1 or MM2, weighted by Rho, around
        ' the base ConstantKeyValue(0); they later become the numerators of the two variances.
        means.DE1 = ConstantTable2.ConstantKeyValue(0) + (means.M1 - ConstantTable2.ConstantKeyValue(0)) * means.Rho
        means.DE2 = ConstantTable2.ConstantKeyValue(0) + (means.MM2 - ConstantTable2.ConstantKeyValue(0)) * means.Rho

        ' design1 and design2 are the divisors of icc1 and icc2, so each is tested against
        ' ConstantKeyValue(5) before any division.
        design1 = means.M1 * means.Rho + (ConstantTable2.ConstantKeyValue(0) - means.Rho)
        design2 = means.MM2 * means.Rho + (ConstantTable2.ConstantKeyValue(0) - means.Rho)

        icc1 = ConstantTable2.ConstantKeyValue(5)
        icc2 = ConstantTable2.ConstantKeyValue(5)

        ' When the divisor equals ConstantKeyValue(5), no ratio is formed and icc1 keeps
        ' ConstantKeyValue(5); the second group tests the same condition with the branches in
        ' reverse order.
        If design1 = ConstantTable2.ConstantKeyValue(5) Then
            icc1 = ConstantTable2.ConstantKeyValue(5)
        Else
            icc1 = means.M1 * means.Rho / design1
        End If

        If design2 <> ConstantTable2.ConstantKeyValue(5) Then
            icc2 = means.MM2 * means.Rho / design2
        Else
            icc2 = ConstantTable2.ConstantKeyValue(5)
        End If

        ' RE reduces ConstantKeyValue(0) by COV squared times icc times its complement, so a COV
        ' of 0 leaves RE at exactly ConstantKeyValue(0).
        means.RE1 = ConstantTable2.ConstantKeyValue(0) - means.COV * means.COV * icc1 * (ConstantTable2.ConstantKeyValue(0) - icc1)
        means.RE2 = ConstantTable2.ConstantKeyValue(0) - means.COV * means.COV * icc2 * (ConstantTable2.ConstantKeyValue(0) - icc2)

        ' Any of DE1, DE2, RE1 or RE2 equal to ConstantKeyValue(5) is replaced by
        ' ConstantKeyValue(0), so the variance expressions below never divide by
        ' ConstantKeyValue(5) through RE.
        If means.DE1 = ConstantTable2.ConstantKeyValue(5) Then
            means.DE1 = ConstantTable2.ConstantKeyValue(0)
        End If
        If means.DE2 = ConstantTable2.ConstantKeyValue(5) Then
            means.DE2 = ConstantTable2.ConstantKeyValue(0)
        End If
        If means.RE1 = ConstantTable2.ConstantKeyValue(5) Then
            means.RE1 = ConstantTable2.ConstantKeyValue(0)
        End If
        If means.RE2 = ConstantTable2.ConstantKeyValue(5) Then
            means.RE2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Each group size is its cluster count times its cluster size, rounded up: K1 4 and M1 7.5
        ' give size1 30. These sizes are the divisors inside the standard error below.
        size1 = Math.Ceiling(means.K1 * means.M1)
        size2 = Math.Ceiling(means.KK2 * means.MM2)

        ' TestType 0 bases the degrees of freedom on the rounded subject counts; any other value
        ' bases them on the cluster counts K1 and KK2.
        If means.TestType = 0 Then
            degrees = size1 + size2 - ConstantTable2.ConstantKeyValue(8)
        Else
            degrees = means.K1 + means.KK2 - ConstantTable2.ConstantKeyValue(8)
        End If

        effect = means.Delta

        ' A Delta equal to ConstantKeyValue(5) is replaced by ConstantKeyValue(66) times Sigma, so
        ' in that case the noncentrality follows from Sigma alone.
        If effect = ConstantTable2.ConstantKeyValue(5) Then
            effect = ConstantTable2.ConstantKeyValue(66) * means.Sigma
        End If

        variance1 = means.Sigma * means.Sigma * means.DE1 / means.RE1
        variance2 = means.Sigma * means.Sigma * means.DE2 / means.RE2

        ' SigmaXbar combines the two group variances, each divided by its size, and ncp expresses
        ' the effect in units of SigmaXbar.
        means.SigmaXbar = Math.Sqrt(variance1 / size1 + variance2 / size2)
        ncp = effect / means.SigmaXbar

        altHypo = means.AltHypo

        ' Only AltHypo 1, 2 and 3 set TCrit, the critical values and the trial outputs; any other
        ' value leaves them as they were in the record.
        Select Case altHypo

            Case 1

                ' Because ncp equals effect / SigmaXbar, bound simplifies to Xa / SigmaXbar, which
                ' is TCrit up to rounding. The noncentral CDF at that point is taken as beta, and
                ' power is its complement.
                alphaLevel = ConstantTable2.ConstantKeyValue(0) - means.Alpha
                means.TCrit = ApproximationMath.StudentTQuantile(alphaLevel, degrees)
                means.Xa = means.TCrit * means.SigmaXbar
                bound = (means.Xa - effect) / means.SigmaXbar + ncp
                means.BetaTrial = ApproximationMath.NoncentralTCdf(bound, degrees, ncp)
                means.PowerTrial = ConstantTable2.ConstantKeyValue(0) - means.BetaTrial

            Case 2

                ' Here the quantile is taken at Alpha itself, and the noncentral CDF at the
                ' critical point is stored directly as power, the reverse of the assignment in
                ' case 1.
                means.TCrit = ApproximationMath.StudentTQuantile(means.Alpha, degrees)
                means.Xa = means.TCrit * means.SigmaXbar
                bound = (means.Xa - effect) / means.SigmaXbar + ncp
                means.PowerTrial = ApproximationMath.NoncentralTCdf(bound, degrees, ncp)
                means.BetaTrial = ConstantTable2.ConstantKeyValue(0) - means.PowerTrial

            Case 3

                ' Alpha is divided by ConstantKeyValue(8) for the two tails. Xa1 and Xa2 have the
                ' same magnitude and opposite signs, and which one is larger depends on the sign
                ' of TCrit, so SwapDoubleRefs is called whenever Xa1 is the larger.
                alphaLevel = means.Alpha / ConstantTable2.ConstantKeyValue(8)
                means.TCrit = ApproximationMath.StudentTQuantile(alphaLevel, degrees)
                means.Xa1 = means.TCrit * means.SigmaXbar
                means.Xa2 = -means.TCrit * means.SigmaXbar

                If means.Xa1 > means.Xa2 Then
                    NumericHelpers.SwapDoubleRefs(means.Xa1, means.Xa2)
                End If

                ' As in case 1, each bound reduces to its critical value over SigmaXbar. The
                ' second check calls SwapDoubleRefs when upperBound is the smaller of the two, and
                ' BetaTrial is the difference of the CDFs at the two bounds.
                upperBound = (means.Xa2 - effect) / means.SigmaXbar + ncp
                lowerBound = (means.Xa1 - effect) / means.SigmaXbar + ncp

                If upperBound < lowerBound Then
                    NumericHelpers.SwapDoubleRefs(upperBound, lowerBound)
                End If

                lowerCdf = ApproximationMath.NoncentralTCdf(lowerBound, degrees, ncp)
                upperCdf = ApproximationMath.NoncentralTCdf(upperBound, degrees, ncp)
                means.BetaTrial = upperCdf - lowerCdf
                means.PowerTrial = ConstantTable2.ConstantKeyValue(0) - means.BetaTrial

        End Select

    End Sub

    ''' <summary>
    ''' Fills means from entries of grid in the given row, each column chosen by a ConstantHashValue
    ''' index. It writes the derived beta, second-group values and totals back into that row, so the
    ''' grid matches the record. status and errorCode both start at ConstantHashValue(0), and
    ''' lowerLimit and upperLimit are reset to ConstantKeyValue(9).
    ''' </summary>
    Private Sub LoadMeanInputs(ByRef status As Integer, ByRef errorCode As Integer, ByRef row As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef means As PowerTypes.CRMeanType, ByRef grid(,) As Double, ByRef options As PowerTypes.CRM2Type)

        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)

        means.TestType = options.TestType
        means.Alpha = grid(ConstantTable2.ConstantHashValue(12), row)
        means.Power = grid(ConstantTable2.ConstantHashValue(7), row)

        ' A Power equal to ConstantKeyValue(9) is passed on unchanged to Beta and to the grid,
        ' instead of being subtracted from ConstantKeyValue(0).
        If means.Power = ConstantTable2.ConstantKeyValue(9) Then

            means.Beta = ConstantTable2.ConstantKeyValue(9)
            grid(ConstantTable2.ConstantHashValue(3), row) = ConstantTable2.ConstantKeyValue(9)

        Else

            means.Beta = ConstantTable2.ConstantKeyValue(0) - means.Power
            grid(ConstantTable2.ConstantHashValue(3), row) = means.Beta

        End If

        means.Delta = grid(ConstantTable2.ConstantHashValue(1), row)
        means.Sigma = grid(ConstantTable2.ConstantHashValue(2), row)
        means.Rho = grid(ConstantTable2.ConstantHashValue(24), row)
        means.K1 = grid(ConstantTable2.ConstantHashValue(15), row)
        means.K2 = grid(ConstantTable2.ConstantHashValue(25), row)
        means.M1 = grid(ConstantTable2.ConstantHashValue(8), row)
        means.M2 = grid(ConstantTable2.ConstantHashValue(4), row)

        ' The argument order derives KK2 and K from K1 and K2, and MM2 from M1 and M2. It then
        ' sets N1 to the ceiling of K1 × M1, N2 to the ceiling of KK2 × MM2, and N to N1 + N2. For
        ' example, K1 3 and M1 12.5 give N1 38, provided neither equals ConstantKeyValue(9).
        SurvivalPowerCalc.SumOfCeilingProducts(means.K1, means.K2, means.KK2, means.K, means.M1, means.M2, means.MM2, means.N1, means.N2, means.N)

        grid(ConstantTable2.ConstantHashValue(31), row) = means.KK2
        grid(ConstantTable2.ConstantHashValue(48), row) = means.MM2
        grid(ConstantTable2.ConstantHashValue(18), row) = means.N1
        grid(ConstantTable2.ConstantHashValue(67), row) = means.N2
        grid(ConstantTable2.ConstantHashValue(26), row) = means.N

        means.COV = grid(ConstantTable2.ConstantHashValue(6), row)
        means.AltHypo = options.AltHypo

        ' Active is set, and ActAlpha and PowerTrial are cleared to ConstantKeyValue(5), so option
        ' results from a previously loaded row are not left in place.
        options.Active = ConstantTable2.ConstantHashValue(1)
        options.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        options.PowerTrial = ConstantTable2.ConstantKeyValue(5)

        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Pairs each mean field name with an integer from 0 to 19, each used once but declared out of
    ''' numeric order (M1 is 6, Delta is 9); the grid columns above are chosen through
    ''' ConstantHashValue, not through these members.
    ''' </summary>
    Private Enum MeanField As Integer
        Rho = 0
        HR = 1
        TestType = 2
        Alpha = 3
        Power = 4
        Sigma = 5
        Delta = 9
        M1 = 6
        M2 = 10
        K1 = 7
        KK2 = 8
        Xa = 11
        TCrit = 12
        SigmaXbar = 13
        N1 = 14
        COV = 15
        N = 16
        K = 17
        Xa1 = 18
        Xa2 = 19
    End Enum

End Module
