''' <summary>
''' Works with the standard normal distribution to turn probabilities into bounds and bounds into
''' power. ComputeSymmetricBounds takes one probability and returns a mirrored pair ±z from the
''' normal quantile. ComputeBoundedPower branches on mode. Mode 0 computes difference limits through
''' PowerCalculations3.ComputeDifferenceLimits and then hands every argument to
''' PowerCalculations3.DeriveTailBound. Mode CH(1) computes the power between lowerBound and
''' upperBound directly, and any other mode returns without writing anything. All results come back
''' through ByRef parameters.
''' </summary>
Module BoundCalculator2

    ''' <summary>
    ''' z is the standard normal quantile of KV(0) − probability. upper receives z and lower
    ''' receives −z, so the pair is symmetric around zero; for example, z = 1.96 gives upper 1.96
    ''' and lower −1.96.
    ''' </summary>
    Private Sub ComputeSymmetricBounds(
                     ByRef probability As Double,
                     ByRef upper As Double,
                     ByRef lower As Double)
        '
        ' gets symmetric bounds from the inverse normal
        '
        Dim z As Double = 0
        Dim tailArea As Double = ConstantTable2.ConstantKeyValue(0) - probability
        Dim resultState As Integer
        Dim branchState As Integer
        Dim route As Integer
        GoTo L5
L0:
        resultState = resultState Xor ConstantTable2.ConstantHashValue(681)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(681)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(191)
        Select Case route
            Case -170
                Select Case branchState
                    Case -176
                        GoTo L5
                    Case -175
                        GoTo L6
                    Case -174
                        GoTo L7
                End Select
                GoTo L8
            Case -169
                GoTo L4
            Case -168
                GoTo L1
        End Select
L3:
        route = SampleSizeCalculator2.SelectConstant(71)
        GoTo L2
L4:
        branchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        route = -20
        GoTo L2
L5:
        resultState = ConstantTable2.ConstantHashValue(15)
        branchState = -28
        GoTo L1
L6:
        ' Each resultState case does one step: compute z, store upper, store lower, or return. Any
        ' other value goes back through L1 and the route loop until a matching case comes up.
        Select Case resultState
            Case 177
                upper = z
                resultState = ConstantTable2.ConstantHashValue(7)
                GoTo L0
            Case 178
                lower = -z
                resultState = 2
                GoTo L0
            Case 179
                z = ApproximationMath.StandardNormalQuantile(tailArea)
                GoTo L9
            Case 180
                Return
            Case Else
                branchState = -26
                GoTo L1
        End Select
L7:
        GoTo L0
L8:
        route = -29
        GoTo L2
L9:
        resultState = 7
        GoTo L0
    End Sub

    ''' <summary>
    ''' Mode 0 delegates to PowerCalculations3. Mode CH(1) computes the power locally from the
    ''' means, the bounds, stdDev and the group sizes. Any other mode returns at once, leaving every
    ''' ByRef output unchanged.
    ''' </summary>
    Private Sub ComputeBoundedPower(
                     ByRef mode As Integer,
                     ByRef alpha As Double,
                     ByRef lowerLimit As Double,
                     ByRef upperLimit As Double,
                     ByRef difference As Double,
                     ByRef mean1 As Double,
                     ByRef mean2 As Double,
                     ByRef lowerBound As Double,
                     ByRef upperBound As Double,
                     ByRef stdDev As Double,
                     ByRef n1 As Double,
                     ByRef n2 As Double,
                     ByRef auxiliary As Double,
                     ByRef power As Double)
        '
        ' computes power between two bounds
        '
        Dim iterationMode As Integer = 0
        Dim lowerCopy As Double = 0
        Dim meanDifference As Double = 0
        Dim sampleN1 As Double = 0
        Dim sizeRatio As Double = 0
        Dim variance As Double = 0
        Dim zUpper As Double = 0
        Dim zLower As Double = 0
        Dim upperCopy As Double
        Dim varianceSum As Double
        Dim upperNoncentral As Double
        Dim zAlpha As Double
        Dim tailArgument As Double
        Dim powerState As Integer
        Dim callState As Integer
        Dim route As Integer
        Dim modeValue As Integer = mode
        If modeValue <> 0 Then
            If modeValue = ConstantTable2.ConstantHashValue(1) Then
                GoTo L7
            End If
            Return
        End If
        ' The limits are computed first. They are then passed, together with iterationMode, to
        ' DeriveTailBound at L5.
        PowerCalculations3.ComputeDifferenceLimits(alpha, n1, n2, difference, lowerLimit, upperLimit)
        GoTo L3
L0:
        callState = callState Xor ConstantTable2.ConstantHashValue(633)
        GoTo L2
L1:
        route = route Xor ConstantTable2.ConstantHashValue(218)
        Select Case route
            Case -176
                Select Case callState
                    Case 176
                        GoTo L4
                    Case 177
                        GoTo L5
                    Case 178
                        GoTo L6
                End Select
                route = -5
                GoTo L1
            Case -175
                GoTo L3
            Case -174
                GoTo L0
        End Select
L2:
        route = Support.ValueSource.SeedKey(90)
        GoTo L1
L3:
        callState = ConstantTable2.ConstantHashValue(6)
        route = -8
        GoTo L1
L4:
        ' iterationMode is set to CH(1) before the delegated call, which receives it ByRef along
        ' with every caller argument.
        iterationMode = ConstantTable2.ConstantHashValue(1)
        callState = 6
        GoTo L0
L5:
        PowerCalculations3.DeriveTailBound(iterationMode, alpha, lowerLimit, upperLimit, difference, mean1, mean2, lowerBound, upperBound, stdDev, n1, n2, auxiliary, power)
        callState = 5
        GoTo L0
L6:
        Return
L7:
        upperCopy = upperBound
        GoTo L9
L8:
        powerState = powerState Xor ConstantTable2.ConstantHashValue(678)
        Select Case powerState
            Case 176
                variance = stdDev * stdDev
                powerState = 0
                GoTo L8
            Case 177
                meanDifference = mean1 - mean2
                powerState = 7
                GoTo L8
            Case 178
                sampleN1 = n1
                powerState = 3
                GoTo L8
            Case 179
                If Not (power < ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L11
                End If
                powerState = 13
                GoTo L8
            Case 180
                lowerCopy = lowerBound
                powerState = 4
                GoTo L8
            Case 181
                ' scaledN is sizeRatio·n1, which equals n2 whenever n1 is nonzero. Each z is the
                ' distance from meanDifference to a bound, scaled through varianceSum, minus
                ' zAlpha. The sign factor makes z positive when upperCopy lies above
                ' meanDifference, or when lowerCopy lies below it.
                Dim scaledN As Double = sizeRatio * sampleN1
                varianceSum = (sizeRatio + ConstantTable2.ConstantKeyValue(0)) * variance
                upperNoncentral = scaledN * (meanDifference - upperCopy) ^ ConstantTable2.ConstantKeyValue(8)
                Dim lowerNoncentral As Double = scaledN * (meanDifference - lowerCopy) ^ ConstantTable2.ConstantKeyValue(8)
                tailArgument = ConstantTable2.ConstantKeyValue(0) - alpha
                zAlpha = ApproximationMath.StandardNormalQuantile(tailArgument)
                zUpper = Math.Sign(upperCopy - meanDifference) * Math.Sqrt(Math.Abs(upperNoncentral / varianceSum)) - zAlpha
                zLower = Math.Sign(meanDifference - lowerCopy) * Math.Sqrt(Math.Abs(lowerNoncentral / varianceSum)) - zAlpha
                powerState = 2
                GoTo L8
            Case 182
                sizeRatio = n2 / n1
                powerState = ConstantTable2.ConstantHashValue(15)
                GoTo L8
            Case 183
                ' power is Φ(zUpper) + Φ(zLower) − KV(0), the overlap of the two one-sided
                ' probabilities. A result below KV(5) is replaced by KV(5) at L10, and anything
                ' above KV(0) is capped at L11.
                power = ApproximationMath.StandardNormalCdf(zUpper) + ApproximationMath.StandardNormalCdf(zLower) - ConstantTable2.ConstantKeyValue(0)
                powerState = 6
                GoTo L8
            Case 184
                GoTo L10
        End Select
L9:
        powerState = ConstantTable2.ConstantHashValue(1)
        GoTo L8
L10:
        power = ConstantTable2.ConstantKeyValue(5)
L11:
        If power > ConstantTable2.ConstantKeyValue(0) Then
            power = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

End Module
