Module SampleSizeCalculator
    Private Enum ParameterSlot
        Unset = 0
        Power = 1
        Alpha = 2
        Theta0 = 3
        Theta1 = 4
        Phi1 = 5
        Phi2 = 6
        Psi = 7
        K = 8
        Tf = 9
        Ta = 10
        Iter = 11
        Tau = 12
        Omega = 13
        Gamma = 16
        Epsilon = 17
        Zeta = 18
        T = 19
        Eta = 21
        H0 = 24
        H1 = 25
        N = 26
        N1 = 27
        Rho = 28
        R = 29
        Kappa = 30
    End Enum

#Region "Find N"
    Private Sub FindN2(ByRef xd As PowerTypes.AnderGillDType)
        'This method is used when the user is trying to find the smallest
        'group size, N2, to have at least a stated statistical power.

        Dim highN2 As Double
        Dim lowPower, prevN1, prevN2 As Double
        'Largest group size tested that did not give enough power
        Dim lowN2 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim trial As PowerTypes.AnderGillDType
        Dim found As Integer
        Dim lastPower As Double

        highN2 = ConstantTable2.ConstantKeyValue(19)
        xd.UseR = 0
        trial = WindowHelpers.DeepCopy(xd)
        found = 0
        lastPower = ConstantTable2.ConstantKeyValue(27)

        'Step up the group size until the power is at least what was requested
        For I2 As Integer = 1 To ConstantTable2.ConstantHashValue(541)
            trial.N2 = highN2
            ComputePower(trial)
            If lastPower = trial.PowerTrial Then
                found = 0
                Exit For
            End If
            lastPower = trial.PowerTrial
            If trial.PowerTrial >= xd.Power Then
                highN2 = trial.N2
                found = 1
                Exit For
            End If
            highN2 *= ConstantTable2.ConstantKeyValue(20)
            lowN2 = trial.N2
            If lowN2 > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next I2

        If found = 1 Then
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            lowPower = ConstantTable2.ConstantKeyValue(27)
            prevN1 = ConstantTable2.ConstantKeyValue(27)
            prevN2 = ConstantTable2.ConstantKeyValue(28)

            'Binary search between the last insufficient and the first sufficient group size
            For I9 As Integer = 1 To ConstantTable2.ConstantHashValue(32)
                trial.N2 = (lowN2 + highN2) / 2
                trial.N2 = Math.Ceiling(trial.N2)
                If trial.N1 = prevN1 And trial.N2 = prevN2 Then
                    Exit For
                End If
                ComputePower(trial)
                If trial.PowerTrial >= xd.Power Then
                    highN2 = trial.N2
                    highPower = trial.PowerTrial
                Else
                    lowN2 = trial.N2
                    lowPower = trial.PowerTrial
                End If
                If highPower - lowPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                prevN1 = trial.N1
                prevN2 = trial.N2
            Next I9
            xd.N2 = highN2
            ComputePower(xd)
        Else
            'No group size gives enough power
            xd.N2 = ConstantTable2.ConstantKeyValue(9)
            xd.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            xd.Alpha = ConstantTable2.ConstantKeyValue(9)
            xd.N = ConstantTable2.ConstantKeyValue(9)
            xd.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If

        If xd.Power <> ConstantTable2.ConstantKeyValue(9) Then
            xd.BetaTrial = 1 - xd.PowerTrial
        Else
            xd.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Sub FindN1(ByVal ratio As Double, ByRef xd As PowerTypes.AnderGillDType)
        'Finds the smallest N1 that achieves sufficient statistical power, with N2
        'set from N1 and the entered value according to UseR.

        Dim lowPower, prevN1, prevN2 As Double
        'Largest N1 tested that did not give enough power
        Dim lowN1 As Double = ConstantTable2.ConstantKeyValue(26)
        'Next value of N1 tried
        Dim highN1 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim trial As PowerTypes.AnderGillDType
        Dim found As Integer
        Dim lastPower As Double

        trial = WindowHelpers.DeepCopy(xd)
        found = 0
        lastPower = ConstantTable2.ConstantKeyValue(27)

        For I2 As Integer = 1 To ConstantTable2.ConstantHashValue(541)
            trial.N1 = highN1
            Select Case trial.UseR
                Case 0
                    trial.N2 = ratio
                Case 1
                    trial.N2 = trial.N1 * ratio
                Case 2
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
            End Select
            trial.N2 = Math.Ceiling(trial.N2)
            ComputePower(trial)
            If lastPower = trial.PowerTrial Then
                found = 0
                Exit For
            End If
            lastPower = trial.PowerTrial
            If trial.PowerTrial >= xd.Power Then
                highN1 = trial.N1
                found = 1
                Exit For
            End If
            highN1 *= ConstantTable2.ConstantKeyValue(20)
            lowN1 = trial.N1
            If lowN1 > GlobalState.MaxSampleSize Then
                Exit For
            End If
        Next I2

        If found = 1 Then
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            lowPower = ConstantTable2.ConstantKeyValue(27)
            prevN1 = ConstantTable2.ConstantKeyValue(27)
            prevN2 = ConstantTable2.ConstantKeyValue(28)

            For I9 As Integer = 1 To ConstantTable2.ConstantHashValue(32)
                trial.N1 = (lowN1 + highN1) / 2
                trial.N1 = Math.Ceiling(trial.N1)
                Select Case trial.UseR
                    Case 0
                        trial.N2 = ratio
                    Case 1
                        trial.N2 = trial.N1 * ratio
                    Case 2
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
                End Select
                trial.N2 = Math.Ceiling(trial.N2)
                trial.N = trial.N1 + trial.N2
                If trial.N1 = prevN1 And trial.N2 = prevN2 Then
                    Exit For
                End If
                ComputePower(trial)
                If trial.PowerTrial >= xd.Power Then
                    highN1 = trial.N1
                    highPower = trial.PowerTrial
                Else
                    lowN1 = trial.N1
                    lowPower = trial.PowerTrial
                End If
                If highPower - lowPower < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
                prevN1 = trial.N1
                prevN2 = trial.N2
            Next I9

            xd.N1 = highN1
            Select Case xd.UseR
                Case 0
                    xd.N2 = ratio
                Case 1
                    xd.N2 = xd.N1 * ratio
                Case 2
                    xd.N2 = xd.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
            End Select
            xd.N2 = Math.Ceiling(xd.N2)
            ComputePower(xd)
        Else
            'No sample size gives enough power
            xd.N1 = ConstantTable2.ConstantKeyValue(9)
            xd.N = ConstantTable2.ConstantKeyValue(9)
            xd.Alpha = ConstantTable2.ConstantKeyValue(9)
            xd.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            xd.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case xd.UseR
                Case 1
                    xd.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2
                    xd.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If

        If xd.Power = ConstantTable2.ConstantKeyValue(9) Then
            xd.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        xd.BetaTrial = 1 - xd.PowerTrial
    End Sub
#End Region

    Private Sub FillDesign(ByVal column As Integer, ByRef xd As PowerTypes.AnderGillDType, ByRef design(,) As Double)
        'Set the values of the design for the given study condition

        With xd
            .Finish = 0
            .iter = 0
            .Alpha = design(ConstantTable2.ConstantHashValue(2), column)
            .Power = design(ConstantTable2.ConstantHashValue(1), column)
            .Ta = design(ConstantTable2.ConstantHashValue(31), column)
            .Tf = design(ConstantTable2.ConstantHashValue(48), column)
            .T = .Ta + .Tf
            .Theta0 = design(ConstantTable2.ConstantHashValue(8), column)
            .Theta1 = design(ConstantTable2.ConstantHashValue(6), column)
            .Phi1 = design(ConstantTable2.ConstantHashValue(4), column)
            .Phi2 = design(ConstantTable2.ConstantHashValue(3), column)
            .Psi = design(ConstantTable2.ConstantHashValue(25), column)
            .K = design(ConstantTable2.ConstantHashValue(24), column)
            .Delta = design(ConstantTable2.ConstantHashValue(15), column)

            ' Set up group sizes
            '----------------------------------------------------
            Select Case .UseR
                Case 0
                    .N1 = design(ConstantTable2.ConstantHashValue(12), column)
                    If .N1 < 1 Then
                        .N1 = 1
                    End If
                    .N2 = design(ConstantTable2.ConstantHashValue(7), column)
                Case 1
                    .N1 = design(ConstantTable2.ConstantHashValue(12), column)
                    If .N1 < 1 Then
                        .N1 = 1
                    End If
                    .N2 = Math.Ceiling(.N1 * design(ConstantTable2.ConstantHashValue(7), column))
                Case 2
                    .N1 = Math.Ceiling(design(ConstantTable2.ConstantHashValue(12), column) *
                        design(ConstantTable2.ConstantHashValue(7), column) / ConstantTable2.ConstantKeyValue(10))
                    If .N1 < 1 Then .N1 = 1
                    .N2 = Math.Abs(design(ConstantTable2.ConstantHashValue(12), column) - .N1)
            End Select
            .N = .N1 + .N2

            .P1 = .N1 / .N 'Allocation to group 1
            .P0 = 1 - .P1 'Allocation to group 0

            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)
        End With
    End Sub

#Region "Power Functions"
    Private Sub ComputePower(ByRef xxN As PowerTypes.AnderGillDType)
        'This method determines the power of the test, given a design.

        Dim events0, moment0, events1, moment1, baseTerm, accrualTerm, baseSquareTerm, accrualSquareTerm As Double
        Dim twoK, twoKPlusOne, kPlusOne, psiSquared, allocation1, allocation0, variance, zAlpha, powerValue As Double
        Dim zInput, statistic, lowerStatistic, upperStatistic As Double

        With xxN
            xxN.N = .N1 + .N2

            events0 = 0
            moment0 = 0
            events1 = 0
            moment1 = 0
            baseTerm = 0
            accrualTerm = 0
            baseSquareTerm = 0
            accrualSquareTerm = 0
            twoK = .K + .K
            twoKPlusOne = twoK + 1
            kPlusOne = .K + 1
            psiSquared = .Psi * .Psi

            If .Delta <> 0 Then
                Dim deltaT As Double = .Delta * .T
                Dim deltaTf As Double = .Delta * .Tf
                Dim deltaPowK As Double = .Delta ^ .K
                Dim deltaPowTwoK As Double = .Delta ^ twoK
                Dim gammaK As Double = GammaIntegral(.K, deltaTf)
                Dim gammaTwoK As Double = GammaIntegral(twoK, deltaTf)
                baseTerm = gammaK * .Psi * .K / deltaPowK
                baseSquareTerm = gammaTwoK * psiSquared * .K / deltaPowTwoK
                If .Ta > 0 Then
                    Dim coefK As Double = .T * .Psi * .K / (.Ta * deltaPowK)
                    Dim coefKPlusOne As Double = .Psi * .K / (.Ta * .Delta ^ kPlusOne)
                    Dim diffK As Double = GammaIntegralDifference(.K, deltaT, deltaTf)
                    Dim diffKPlusOne As Double = GammaIntegralDifference(kPlusOne, deltaT, deltaTf)
                    accrualTerm = coefK * diffK - coefKPlusOne * diffKPlusOne
                    Dim coefTwoK As Double = .T * psiSquared * .K / (.Ta * deltaPowTwoK)
                    Dim coefTwoKPlusOne As Double = psiSquared * .K / (.Ta * .Delta ^ twoKPlusOne)
                    Dim diffTwoK As Double = GammaIntegralDifference(twoK, deltaT, deltaTf)
                    Dim diffTwoKPlusOne As Double = GammaIntegralDifference(twoKPlusOne, deltaT, deltaTf)
                    accrualSquareTerm = coefTwoK * diffTwoK - coefTwoKPlusOne * diffTwoKPlusOne
                End If
            Else
                baseTerm = .Psi * .Tf ^ .K
                baseSquareTerm = psiSquared * .Tf ^ twoK / 2
                If .Ta > 0 Then
                    accrualTerm = .T * .Psi / .Ta * (.T ^ .K - .Tf ^ .K) - .Psi * .K / (.Ta * kPlusOne) * (.T ^ kPlusOne - .Tf ^ kPlusOne)
                    accrualSquareTerm = .T * psiSquared / (.Ta * 2) * (.T ^ twoK - .Tf ^ twoK) - psiSquared * .K / (.Ta * twoKPlusOne) * (.T ^ twoKPlusOne - .Tf ^ twoKPlusOne)
                End If
            End If

            events0 = baseTerm + accrualTerm
            moment0 = baseSquareTerm + accrualSquareTerm
            events1 = .Theta1 * events0
            moment1 = moment0 * .Theta1 * .Theta1
            allocation1 = .N1 / .N
            allocation0 = 1 - allocation1
            variance = 1 / (allocation1 * events1) + 1 / (allocation0 * events0) +
                2 * (.Phi1 * moment1 / (allocation1 * events1 * events1) + .Phi2 * moment0 / (allocation0 * events0 * events0))

            Select Case .AltHypo
                Case 1
                    zInput = 1 - .Alpha
                    zAlpha = ApproximationMath.StandardNormalQuantile(zInput)
                Case 2
                    zInput = 1 - .Alpha
                    zAlpha = ApproximationMath.StandardNormalQuantile(zInput)
                Case 3
                    zInput = 1 - .Alpha / 2
                    zAlpha = ApproximationMath.StandardNormalQuantile(zInput)
            End Select

            Select Case .AltHypo
                Case 1
                    statistic = Math.Sqrt(.N) * (Math.Log(.Theta1) - Math.Log(.Theta0)) / Math.Sqrt(variance) - zAlpha
                    powerValue = ApproximationMath.StandardNormalCdf(statistic)
                Case 2
                    statistic = Math.Sqrt(.N) * (Math.Log(.Theta0) - Math.Log(.Theta1)) / Math.Sqrt(variance) - zAlpha
                    powerValue = ApproximationMath.StandardNormalCdf(statistic)
                Case 3
                    Dim centre As Double = Math.Sqrt(.N) * (Math.Log(.Theta0) - Math.Log(.Theta1)) / Math.Sqrt(variance)
                    lowerStatistic = centre - zAlpha
                    upperStatistic = centre + zAlpha
                    powerValue = ApproximationMath.StandardNormalCdf(lowerStatistic) + 1 - ApproximationMath.StandardNormalCdf(upperStatistic)
            End Select

            .PowerTrial = powerValue
        End With
    End Sub
#End Region

#Region "Miscellaneous Functions"
    Private Function GammaIntegral(ByVal shape As Double, ByVal upper As Double) As Double
        If upper = 0 Then
            GammaIntegral = 0
        Else
            Dim gammaValue As Double = Math.Exp(NumericHelpers.LogGamma(shape))
            Dim fraction As Double = ApproximationMath.RegularizedLowerGamma(upper, shape)
            GammaIntegral = gammaValue * fraction
        End If
    End Function

    Private Function GammaIntegralDifference(ByVal shape As Double, ByVal upper As Double, ByVal lower As Double) As Double
        Dim upperValue As Double = GammaIntegral(shape, upper)
        Dim lowerValue As Double = GammaIntegral(shape, lower)
        GammaIntegralDifference = upperValue - lowerValue
    End Function
#End Region
End Module
