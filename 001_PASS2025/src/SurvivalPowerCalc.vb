''' <summary>
''' Holds a normal-approximation power formula for two clustered groups described by cluster counts
''' and sizes, S1, S2 and HR. It also holds shared helpers that derive a scaled value and a total
''' from a base and an offset, then combine two such pairs into rounded-up or absolute products.
''' ComputeSumAndProduct and its ceiling variant are the building blocks. SumOfCeilingProducts and
''' SumOfAbsProducts call ComputeSumAndProduct once per pair, then multiply the bases together and
''' the scaled values together. MeanPowerCalc and PowerCalculator5 call these helpers while loading
''' grid rows; ComputeSurvivalPower reads only values already in its record.
''' </summary>
Module SurvivalPowerCalc

    Private Sub ComputeSurvivalPower(ByRef surv As PowerTypes.CRSurvType, ByRef panel As PASS_2025.PanelFrm)

        Dim meanSize As Double
        Dim allocation As Double
        Dim designEffect As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim alphaLevel As Double
        Dim zAlpha As Double
        Dim zPower As Double

        ' All six tests are joined with And, so every comparison is evaluated. The formula runs
        ' only when N1 and N2 both exceed ConstantKeyValue(5), S1 lies in [ConstantKeyValue(5),
        ' ConstantKeyValue(0)) and S2 lies strictly between the two. Any other record falls
        ' through to power ConstantKeyValue(5) and beta ConstantKeyValue(0).
        If surv.N1 > ConstantTable2.ConstantKeyValue(5) And surv.N2 > ConstantTable2.ConstantKeyValue(5) And surv.S1 >= ConstantTable2.ConstantKeyValue(5) And surv.S1 < ConstantTable2.ConstantKeyValue(0) And surv.S2 > ConstantTable2.ConstantKeyValue(5) And surv.S2 < ConstantTable2.ConstantKeyValue(0) Then

            Dim clusters As Double = surv.K1 + surv.KK2
            Dim probability As Double

            ' meanSize is the cluster-weighted average size: K1 4, M1 10, KK2 6 and MM2 15 give
            ' (40 + 90) / 10 = 13. allocation is the second group's N divided by the first's.
            meanSize = (surv.K1 * surv.M1 + surv.KK2 * surv.MM2) / clusters
            allocation = surv.N2 / surv.N1
            designEffect = ConstantTable2.ConstantKeyValue(0) + (meanSize - ConstantTable2.ConstantKeyValue(0)) * surv.Rho
            ' The numerator grows with the total cluster count, meanSize, allocation and the
            ' square of ConstantKeyValue(0) − HR. The denominator carries designEffect and the
            ' square of ConstantKeyValue(0) + allocation × HR.
            numerator = (surv.K1 + surv.KK2) * meanSize * (ConstantTable2.ConstantKeyValue(0) - surv.S1 + allocation * (ConstantTable2.ConstantKeyValue(0) - surv.S2)) * allocation * (ConstantTable2.ConstantKeyValue(0) - surv.HR) * (ConstantTable2.ConstantKeyValue(0) - surv.HR)
            denominator = (ConstantTable2.ConstantKeyValue(0) + allocation) * designEffect * (ConstantTable2.ConstantKeyValue(0) + allocation * surv.HR) * (ConstantTable2.ConstantKeyValue(0) + allocation * surv.HR)

            ' Not (denominator > ...) also sends NaN to the no-power result before any division
            ' takes place.
            If Not (denominator > ConstantTable2.ConstantKeyValue(5)) Then

                surv.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                surv.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                Return

            End If

            alphaLevel = surv.Alpha

            ' Only an AltHypo equal to ConstantHashValue(12) divides alpha by ConstantKeyValue(8);
            ' every other value uses the one-sided quantile. Abs before Sqrt keeps a negative
            ' ratio from producing NaN.
            If surv.AltHypo = ConstantTable2.ConstantHashValue(12) Then
                alphaLevel /= ConstantTable2.ConstantKeyValue(8)
            End If

            probability = ConstantTable2.ConstantKeyValue(0) - alphaLevel
            zAlpha = ApproximationMath.StandardNormalQuantile(probability)
            zPower = Math.Sqrt(Math.Abs(numerator / denominator)) - zAlpha
            surv.PowerTrial = ApproximationMath.StandardNormalCdf(zPower)
            surv.BetaTrial = ConstantTable2.ConstantKeyValue(0) - surv.PowerTrial
            Return

        End If

        surv.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        surv.BetaTrial = ConstantTable2.ConstantKeyValue(0)

    End Sub

    ''' <summary>
    ''' Runs ComputeSumAndProduct on (base1, delta1) and on (base2, delta2). It then sets product1
    ''' to the rounded-up product of the bases and product2 to the rounded-up product of the scaled
    ''' values, each falling back to ConstantKeyValue(5) when either factor equals
    ''' ConstantKeyValue(9), and sum to their total. For example, base1 3 and base2 12.5 give
    ''' product1 38. total1 is returned, while the second pair's total stays in a local.
    ''' </summary>
    Public Sub SumOfCeilingProducts(ByRef base1 As Double, ByRef delta1 As Double, ByRef scaled1 As Double, ByRef total1 As Double, ByRef base2 As Double, ByRef delta2 As Double, ByRef scaled2 As Double, ByRef product1 As Double, ByRef product2 As Double, ByRef sum As Double)

        ComputeSumAndProduct(base1, delta1, scaled1, total1)

        Dim total2 As Double

        ComputeSumAndProduct(base2, delta2, scaled2, total2)

        If base1 <> ConstantTable2.ConstantKeyValue(9) And base2 <> ConstantTable2.ConstantKeyValue(9) Then
            product1 = Math.Ceiling(base1 * base2)
        Else
            product1 = ConstantTable2.ConstantKeyValue(5)
        End If

        If scaled1 <> ConstantTable2.ConstantKeyValue(9) And scaled2 <> ConstantTable2.ConstantKeyValue(9) Then
            product2 = Math.Ceiling(scaled1 * scaled2)
        Else
            product2 = ConstantTable2.ConstantKeyValue(5)
        End If

        sum = product1 + product2

    End Sub

    ''' <summary>
    ''' Same sequence as SumOfCeilingProducts but with Math.Abs in place of Math.Ceiling, so
    ''' fractions are kept and the sign is dropped. For example, base1 −2 and base2 3.5, if neither
    ''' equals ConstantKeyValue(9), give product1 7.
    ''' </summary>
    Public Sub SumOfAbsProducts(ByRef base1 As Double, ByRef delta1 As Double, ByRef scaled1 As Double, ByRef total1 As Double, ByRef base2 As Double, ByRef delta2 As Double, ByRef scaled2 As Double, ByRef product1 As Double, ByRef product2 As Double, ByRef sum As Double)

        ComputeSumAndProduct(base1, delta1, scaled1, total1)

        Dim total2 As Double

        ComputeSumAndProduct(base2, delta2, scaled2, total2)

        If base1 <> ConstantTable2.ConstantKeyValue(9) And base2 <> ConstantTable2.ConstantKeyValue(9) Then
            product1 = Math.Abs(base1 * base2)
        Else
            product1 = ConstantTable2.ConstantKeyValue(5)
        End If

        If scaled1 <> ConstantTable2.ConstantKeyValue(9) And scaled2 <> ConstantTable2.ConstantKeyValue(9) Then
            product2 = Math.Abs(scaled1 * scaled2)
        Else
            product2 = ConstantTable2.ConstantKeyValue(5)
        End If

        sum = product1 + product2

    End Sub

    ''' <summary>
    ''' Derives scaledDelta and total in one of three ways. If either input equals
    ''' ConstantKeyValue(9), the offset is copied and total is the base alone. An offset below
    ''' ConstantKeyValue(5) is used as a multiplier of the base when the base is above
    ''' ConstantKeyValue(5): with those tests met, baseValue 10 and delta −0.2 give scaledDelta 2
    ''' and total 12. If the base is not above ConstantKeyValue(5), scaledDelta is
    ''' ConstantKeyValue(5) and total is the base. Otherwise the offset is added unchanged.
    ''' </summary>
    Public Sub ComputeSumAndProduct(ByRef baseValue As Double, ByRef delta As Double, ByRef scaledDelta As Double, ByRef total As Double)

        If baseValue <> ConstantTable2.ConstantKeyValue(9) And delta <> ConstantTable2.ConstantKeyValue(9) Then

            If delta < ConstantTable2.ConstantKeyValue(5) Then

                If baseValue > ConstantTable2.ConstantKeyValue(5) Then

                    scaledDelta = baseValue * Math.Abs(delta)
                    total = baseValue + scaledDelta

                Else

                    scaledDelta = ConstantTable2.ConstantKeyValue(5)
                    total = baseValue

                End If

                Return

            End If

            scaledDelta = delta
            total = baseValue + delta
            Return

        End If

        scaledDelta = delta
        total = baseValue

    End Sub

    ''' <summary>
    ''' Same branches as ComputeSumAndProduct, except the multiplied part is rounded up before it is
    ''' added. For example, with the tests met, baseValue 7 and delta −0.3 give scaledDelta 3 (2.1
    ''' rounded up) and total 10.
    ''' </summary>
    Public Sub ComputeCeilingSumAndProduct(ByRef baseValue As Double, ByRef delta As Double, ByRef scaledDelta As Double, ByRef total As Double)

        If baseValue <> ConstantTable2.ConstantKeyValue(9) And delta <> ConstantTable2.ConstantKeyValue(9) Then

            If delta < ConstantTable2.ConstantKeyValue(5) Then

                If baseValue > ConstantTable2.ConstantKeyValue(5) Then

                    scaledDelta = Math.Ceiling(baseValue * Math.Abs(delta))
                    total = baseValue + scaledDelta

                Else

                    scaledDelta = ConstantTable2.ConstantKeyValue(5)
                    total = baseValue

                End If

                Return

            End If

            scaledDelta = delta
            total = baseValue + delta
            Return

        End If

        scaledDelta = delta
        total = baseValue

    End Sub

    ''' <summary>
    ''' Pairs each survival field name with an integer from 0 to 21, each used once, in declaration
    ''' order.
    ''' </summary>
    Private Enum SurvivalField As Integer
        K1 = 0
        S1 = 1
        S2 = 2
        K2 = 3
        KK2 = 4
        Power = 5
        Alpha = 6
        MM2 = 7
        Rho = 8
        M1 = 9
        M2 = 10
        HR = 11
        COV = 12
        Sigma = 13
        N1 = 14
        Delta = 15
        N = 16
        K = 17
        AltHypo = 18
        TestType = 19
        Xa = 20
        TCrit = 21
    End Enum

End Module
