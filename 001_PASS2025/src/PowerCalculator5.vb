''' <summary>
''' Computes normal-approximation power for comparing two event rates L1 and L2, one grid row at a
''' time. LoadRateInputs reads alpha, power and the first rate. Depending on RateType, it then reads
''' the second rate, their difference or their ratio, and fills in the other two. It combines the
''' two variation coefficients through SurvivalPowerCalc.ComputeSumAndProduct, derives counts
''' through SumOfCeilingProducts, and writes the derived values back into the row. ComputeRatePower
''' then uses the filled record to form a z value from the squared rate difference and convert it to
''' power with the standard normal quantile and CDF.
''' </summary>
Module PowerCalculator5

    Private Sub ComputeRatePower(ByRef rates As PowerTypes.CREvRtType, ByRef panel As PASS_2025.PanelFrm)

        Dim variance As Double
        Dim zValue As Double
        Dim altHypo As Integer
        ' The numerator scales the squared rate difference by Ki less ConstantKeyValue(0), so
        ' swapping L1 and L2 leaves it unchanged.
        Dim numerator As Double = (rates.Ki - ConstantTable2.ConstantKeyValue(0)) * (rates.L1 - rates.L2) * (rates.L1 - rates.L2)
        Dim alphaLevel As Double
        Dim shifted As Double

        ' The variance adds the two rates divided by M to each rate squared times its squared
        ' coefficient; for the second group it uses CCov2, the value the loader derived, not Cov2.
        variance = (rates.L1 + rates.L2) / rates.M + (rates.Cov1 * rates.Cov1 * rates.L1 * rates.L1 + rates.CCov2 * rates.CCov2 * rates.L2 * rates.L2)

        ' Written as Not (variance > ...), the test also catches NaN, because every comparison
        ' with NaN is false. Such a row gets beta ConstantKeyValue(0) and power
        ' ConstantKeyValue(5) without any division.
        If Not (variance > ConstantTable2.ConstantKeyValue(5)) Then

            rates.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            rates.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Return

        End If

        zValue = numerator / variance
        ' Abs before Sqrt keeps a negative ratio, for example from Ki below ConstantKeyValue(0),
        ' from producing NaN. As a result zValue is never negative, and the direction of the rate
        ' difference does not affect it.
        zValue = Math.Sqrt(Math.Abs(zValue))

        altHypo = rates.AltHypo

        Select Case altHypo

            ' AltHypo 1 and 2 share one one-sided formula because zValue carries no sign: power is
            ' the normal CDF of zValue minus the quantile at ConstantKeyValue(0) − Alpha.
            Case 1, 2

                alphaLevel = ConstantTable2.ConstantKeyValue(0) - rates.Alpha
                shifted = zValue - ApproximationMath.StandardNormalQuantile(alphaLevel)
                rates.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
                rates.BetaTrial = ConstantTable2.ConstantKeyValue(0) - rates.PowerTrial

            ' This label is evaluated at run time, and Select Case takes the first label that
            ' matches, so if ConstantHashValue(12) returned 1 or 2 the branch above would run
            ' instead. This branch divides Alpha by ConstantKeyValue(8) before taking the
            ' quantile. Other AltHypo values leave the trial outputs unchanged.
            Case ConstantTable2.ConstantHashValue(12)

                alphaLevel = ConstantTable2.ConstantKeyValue(0) - rates.Alpha / ConstantTable2.ConstantKeyValue(8)
                shifted = zValue - ApproximationMath.StandardNormalQuantile(alphaLevel)
                rates.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
                rates.BetaTrial = ConstantTable2.ConstantKeyValue(0) - rates.PowerTrial

        End Select

    End Sub

    ''' <summary>
    ''' Loads one grid row into rates, replaces entries that fail the range tests, and writes the
    ''' corrected and derived values back into the same row. status and errorCode start at
    ''' ConstantHashValue(0), and both limits are reset to ConstantKeyValue(9).
    ''' </summary>
    Private Sub LoadRateInputs(ByRef status As Integer, ByRef errorCode As Integer, ByRef row As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef rates As PowerTypes.CREvRtType, ByRef grid(,) As Double, ByRef options As PowerTypes.CRERType)

        Dim covProduct As Double
        Dim scaled1 As Double
        Dim scaled2 As Double
        Dim product2 As Double
        Dim selectedType As Integer
        Dim factor1 As Double
        Dim factor2 As Double

        status = ConstantTable2.ConstantHashValue(0)
        errorCode = ConstantTable2.ConstantHashValue(0)

        rates.RateType = options.RateType
        rates.Alpha = grid(ConstantTable2.ConstantHashValue(15), row)
        rates.Power = grid(ConstantTable2.ConstantHashValue(8), row)

        If rates.Power = ConstantTable2.ConstantKeyValue(9) Then

            rates.Beta = ConstantTable2.ConstantKeyValue(9)
            grid(ConstantTable2.ConstantHashValue(3), row) = ConstantTable2.ConstantKeyValue(9)

        Else

            rates.Beta = ConstantTable2.ConstantKeyValue(0) - rates.Power
            grid(ConstantTable2.ConstantHashValue(3), row) = rates.Beta

        End If

        rates.L1 = grid(ConstantTable2.ConstantHashValue(1), row)

        ' An L1 below ConstantKeyValue(5) is replaced by its absolute value, and an L1 equal to it
        ' by ConstantKeyValue(53); both changes are written back to the grid.
        If rates.L1 < ConstantTable2.ConstantKeyValue(5) Then

            rates.L1 = Math.Abs(rates.L1)
            grid(ConstantTable2.ConstantHashValue(1), row) = rates.L1

        ElseIf rates.L1 = ConstantTable2.ConstantKeyValue(5) Then

            rates.L1 = ConstantTable2.ConstantKeyValue(53)
            grid(ConstantTable2.ConstantHashValue(1), row) = rates.L1

        End If

        selectedType = rates.RateType

        ' RateType chooses which of L2, Diff and Ratio is read from the grid; the other two are
        ' derived from it and L1. For example, type 4 with L1 0.5 and Ratio 1.5, if 1.5 meets none
        ' of the replacement tests, gives L2 0.75 and Diff 0.25. Any other RateType leaves all
        ' three as they were in rates, and they are still written to the grid.
        Select Case selectedType

            Case 2

                rates.L2 = grid(ConstantTable2.ConstantHashValue(2), row)
                rates.Diff = rates.L2 - rates.L1
                rates.Ratio = rates.L2 / rates.L1

            Case 3

                rates.Diff = grid(ConstantTable2.ConstantHashValue(12), row)

                If rates.Diff = ConstantTable2.ConstantKeyValue(5) Then
                    rates.Diff = ConstantTable2.ConstantKeyValue(53)
                End If

                rates.L2 = rates.L1 + rates.Diff
                rates.Ratio = rates.L2 / rates.L1

            Case 4

                rates.Ratio = grid(ConstantTable2.ConstantHashValue(7), row)

                ' The ratio checks run in order: equality with ConstantKeyValue(0) first, then
                ' below ConstantKeyValue(5), then equality with ConstantKeyValue(5). At most one
                ' replacement applies.
                If rates.Ratio = ConstantTable2.ConstantKeyValue(0) Then
                    rates.Ratio = ConstantTable2.ConstantKeyValue(297)
                ElseIf rates.Ratio < ConstantTable2.ConstantKeyValue(5) Then
                    rates.Ratio = Math.Abs(rates.Ratio)
                ElseIf rates.Ratio = ConstantTable2.ConstantKeyValue(5) Then
                    rates.Ratio = ConstantTable2.ConstantKeyValue(53)
                End If

                rates.L2 = rates.L1 * rates.Ratio
                rates.Diff = rates.L2 - rates.L1

        End Select

        grid(ConstantTable2.ConstantHashValue(2), row) = rates.L2
        grid(ConstantTable2.ConstantHashValue(12), row) = rates.Diff
        grid(ConstantTable2.ConstantHashValue(7), row) = rates.Ratio

        rates.Cov1 = grid(ConstantTable2.ConstantHashValue(25), row)
        rates.Cov2 = grid(ConstantTable2.ConstantHashValue(4), row)

        ' Cov2 passes through ComputeSumAndProduct with Cov1 as the base. The resulting CCov2 is
        ' the value the power step uses; it replaces Cov2 in the grid and also fills a second
        ' column.
        SurvivalPowerCalc.ComputeSumAndProduct(rates.Cov1, rates.Cov2, rates.CCov2, covProduct)

        grid(ConstantTable2.ConstantHashValue(4), row) = rates.CCov2
        grid(ConstantTable2.ConstantHashValue(67), row) = rates.CCov2

        rates.Ki = grid(ConstantTable2.ConstantHashValue(6), row)
        rates.M = grid(ConstantTable2.ConstantHashValue(24), row)

        factor1 = ConstantTable2.ConstantKeyValue(49)
        factor2 = ConstantTable2.ConstantKeyValue(49)
        ' With Ki and M as the bases, N1 becomes the ceiling of Ki × M, or ConstantKeyValue(5) if
        ' either equals ConstantKeyValue(9). N adds to it the ceiling of the product of the two
        ' scaled factor terms.
        SurvivalPowerCalc.SumOfCeilingProducts(rates.Ki, factor1, scaled1, rates.K, rates.M, factor2, scaled2, rates.N1, product2, rates.N)

        ' The K produced by SumOfCeilingProducts is overwritten with twice Ki; for example, Ki 6
        ' gives K 12.
        rates.K = rates.Ki + rates.Ki

        grid(ConstantTable2.ConstantHashValue(18), row) = rates.K
        grid(ConstantTable2.ConstantHashValue(31), row) = rates.N1
        grid(ConstantTable2.ConstantHashValue(48), row) = rates.N

        rates.AltHypo = options.AltHypo
        options.Active = ConstantTable2.ConstantHashValue(1)
        options.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        options.PowerTrial = ConstantTable2.ConstantKeyValue(5)

        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Pairs each rate field name with an integer from 0 to 15 in declaration order; the grid
    ''' columns above are chosen through ConstantHashValue, not through these members.
    ''' </summary>
    Private Enum RateField As Integer
        L1 = 0
        L2 = 1
        Diff = 2
        Cov1 = 3
        Ratio = 4
        Alpha = 5
        Power = 6
        Cov2 = 7
        M = 8
        CCov2 = 9
        Ki = 10
        Beta = 11
        AltHypo = 12
        N = 13
        K = 14
        RateType = 15
    End Enum

End Module
