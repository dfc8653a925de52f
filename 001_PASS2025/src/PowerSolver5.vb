''' <summary>
''' Computes power, beta and critical limits for two-group mean comparisons under one-sided or
''' interval hypotheses, using either a normal or a noncentral t approximation from
''' ApproximationMath. The Solve routines return every result through ByRef arguments, so callers
''' pass variables that act as both inputs and outputs. The WithDesign variants follow the same
''' steps but read the hypothesis code and switches from an EquivalenceInputSet. The two Fill
''' routines read one row of a table into those variables, derive group sizes and a standard error,
''' and then call SolveEffectSizeWithDesign. FillDesignOutputs also sets inputs.HypothesisCode
''' first, so that call sees the updated code.
''' </summary>
Module PowerSolver5

    ''' <summary>
    ''' Derives a noncentrality from the two means, standard deviations and group sizes, then turns
    ''' margins into test points and passes them through a CDF. The result depends on
    ''' hypothesisCode: the first code yields power directly, the second yields beta directly, and
    ''' any other code yields the probability mass between two points.
    ''' </summary>
    Public Sub SolveSampleSize(ByRef testType As Integer,
                     ByRef mean1 As Double, ByRef mean2 As Double,
                     ByRef degreesOfFreedom As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef noncentrality As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef testPoint As Double, ByRef margin As Double,
                     ByRef lowerMargin As Double, ByRef upperMargin As Double,
                     ByRef scale As Double,
                     ByRef power As Double, ByRef beta As Double,
                     ByRef lowerPoint As Double, ByRef upperPoint As Double,
                     ByRef hypothesisCode As Integer, ByRef useNormal As Integer)

        Dim standardError As Double = 0
        Dim varianceSum As Double = 0
        Dim variance2Term As Double = 0
        Dim secondMean As Double = 0
        Dim upperProbability As Double
        Dim lowerProbability As Double
        Dim variance1Term As Double
        Dim firstMean As Double = mean1

        secondMean = mean2
        ' When the mean difference equals ConstantKeyValue(5), the second mean is moved by
        ' ConstantKeyValue(15) times sd1 + sd2. The effect used below then comes from the combined
        ' spread rather than from that exact difference; mean1 and mean2 themselves are not
        ' changed.
        If firstMean - secondMean = ConstantTable2.ConstantKeyValue(5) Then
            secondMean = firstMean + ConstantTable2.ConstantKeyValue(15) * (sd1 + sd2)
        End If

        ' The offset testType - ConstantHashValue(1) chooses the model. Offsets 0 and 1 set a
        ' fixed noncentrality and keep the caller's degreesOfFreedom, offset 2 pools on sd1, and
        ' every other offset keeps the two variances separate.
        Select Case testType - ConstantTable2.ConstantHashValue(1)
            Case 0, 1
                noncentrality = ConstantTable2.ConstantKeyValue(5)
            Case 2
                degreesOfFreedom = n1 + n2 - ConstantTable2.ConstantKeyValue(8)
                ' The pooled form scales only sd1 by the root of the summed reciprocal group
                ' sizes, so sd2 has no effect in this branch.
                noncentrality = (firstMean - secondMean) / (sd1 * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2))
            Case Else
                ' Example: sd1 = 2, n1 = 4 and sd2 = 3, n2 = 9 give terms 1 and 1, varianceSum 2
                ' and standardError ≈ 1.414. A mean difference of 1 then gives noncentrality ≈
                ' 0.707.
                variance1Term = sd1 * sd1 / n1
                variance2Term = sd2 * sd2 / n2
                varianceSum = variance1Term + variance2Term
                standardError = System.Math.Sqrt(varianceSum)
                noncentrality = (firstMean - secondMean) / standardError
                ' Degrees of freedom equal varianceSum squared divided by the sum of each squared
                ' term over its group size less ConstantKeyValue(0). This yields a fractional df
                ' that NoncentralTCdf receives unchanged.
                degreesOfFreedom = varianceSum / (variance1Term * variance1Term / (n1 - ConstantTable2.ConstantKeyValue(0)) + variance2Term * variance2Term / (n2 - ConstantTable2.ConstantKeyValue(0))) * varianceSum
        End Select

        Select Case hypothesisCode
            Case ConstantTable2.ConstantHashValue(1)
                ' The test point is the margin's distance from the mean difference, measured in
                ' units of scale and shifted by the noncentrality. With useNormal set,
                ' degreesOfFreedom is not consulted.
                testPoint = (margin - (firstMean - secondMean)) / scale + noncentrality
                If useNormal <> 0 Then
                    power = ApproximationMath.StandardNormalCdf(testPoint)
                Else
                    power = ApproximationMath.NoncentralTCdf(testPoint, degreesOfFreedom, noncentrality)
                End If
                ' beta is always the complement of power against ConstantKeyValue(0), whichever of
                ' the two came from the CDF.
                beta = ConstantTable2.ConstantKeyValue(0) - power

            Case ConstantTable2.ConstantHashValue(2)
                testPoint = (margin - (firstMean - secondMean)) / scale + noncentrality
                If useNormal <> 0 Then
                    ' In this branch the CDF value is taken as beta, so the probability roles are
                    ' the reverse of the first code.
                    beta = ApproximationMath.StandardNormalCdf(testPoint)
                Else
                    beta = ApproximationMath.NoncentralTCdf(testPoint, degreesOfFreedom, noncentrality)
                End If
                power = ConstantTable2.ConstantKeyValue(0) - beta

            Case Else
                ' The interval case needs both margins. Here testPoint is left untouched and the
                ' two points go to lowerPoint and upperPoint.
                upperPoint = (upperMargin - (firstMean - secondMean)) / scale + noncentrality
                lowerPoint = (lowerMargin - (firstMean - secondMean)) / scale + noncentrality
                ' A negative scale, or margins given in reverse, can invert the points. For
                ' example, scale = -1, margins -1 and 1, difference 0 and noncentrality 0 give
                ' upper -1 and lower 1. The swap restores the order, so the CDF difference below
                ' is never negative.
                If upperPoint < lowerPoint Then
                    NumericHelpers.SwapDoubleRefs(upperPoint, lowerPoint)
                End If

                If useNormal <> 0 Then
                    lowerProbability = ApproximationMath.StandardNormalCdf(lowerPoint)
                    upperProbability = ApproximationMath.StandardNormalCdf(upperPoint)
                Else
                    lowerProbability = ApproximationMath.NoncentralTCdf(lowerPoint, degreesOfFreedom, noncentrality)
                    upperProbability = ApproximationMath.NoncentralTCdf(upperPoint, degreesOfFreedom, noncentrality)
                End If
                power = upperProbability - lowerProbability
                beta = ConstantTable2.ConstantKeyValue(0) - power
        End Select
    End Sub


    ''' <summary>
    ''' Turns alpha into a critical value and multiplies it by the supplied standardError to get
    ''' either one limit or a symmetric pair. degreesOfFreedom is written only on the t path.
    ''' </summary>
    Public Sub SolveEffectSize(ByRef alpha As Double, ByRef adjustedAlpha As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef degreesOfFreedom As Double, ByRef limit As Double,
                     ByRef lowerLimit As Double, ByRef upperLimit As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef standardError As Double, ByRef hypothesisCode As Integer,
                     ByRef useNormal As Integer, ByRef equalVariances As Integer)

        Dim varianceSum As Double = 0
        Dim variance2Term As Double = 0
        Dim variance1Term As Double
        Dim criticalValue As Double

        ' The first code uses the complement of alpha, the second uses alpha as given, and all
        ' other codes split alpha by ConstantKeyValue(8) between two tails.
        Select Case hypothesisCode
            Case ConstantTable2.ConstantHashValue(1)
                adjustedAlpha = ConstantTable2.ConstantKeyValue(0) - alpha
            Case ConstantTable2.ConstantHashValue(2)
                adjustedAlpha = alpha
            Case Else
                adjustedAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        If useNormal <> 0 Then
            criticalValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
        Else
            ' With equal variances, df come from the group sizes alone. Otherwise the same
            ' separate-variance df formula as in SolveSampleSize is used, so sd1 and sd2 matter
            ' only on this path.
            If equalVariances <> 0 Then
                degreesOfFreedom = n1 + n2 - ConstantTable2.ConstantKeyValue(8)
            Else
                variance1Term = sd1 * sd1 / n1
                variance2Term = sd2 * sd2 / n2
                varianceSum = variance1Term + variance2Term
                degreesOfFreedom = varianceSum / (variance1Term * variance1Term / (n1 - ConstantTable2.ConstantKeyValue(0)) + variance2Term * variance2Term / (n2 - ConstantTable2.ConstantKeyValue(0))) * varianceSum
            End If
            criticalValue = ApproximationMath.StudentTQuantile(adjustedAlpha, degreesOfFreedom)
        End If

        ' After subtracting ConstantHashValue(1), the range 0 To ConstantHashValue(1) covers codes
        ' from ConstantHashValue(1) up to twice that value. Those codes fill only limit; every
        ' other code fills lowerLimit and upperLimit and leaves limit as it was.
        Select Case hypothesisCode - ConstantTable2.ConstantHashValue(1)
            Case 0 To ConstantTable2.ConstantHashValue(1)
                limit = criticalValue * standardError
            Case Else
                ' A critical value below zero makes the pair come out reversed. For example, -2 ×
                ' 0.5 gives upper -1 and lower 1, and the swap turns this into lower -1 and upper
                ' 1.
                upperLimit = criticalValue * standardError
                lowerLimit = -criticalValue * standardError
                If lowerLimit > upperLimit Then
                    NumericHelpers.SwapDoubleRefs(lowerLimit, upperLimit)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Same computation as SolveSampleSize, except that the hypothesis code and the normal switch
    ''' come from inputs instead of separate arguments. Changes to either routine must be mirrored
    ''' in the other.
    ''' </summary>
    Public Sub SolveSampleSizeWithDesign(ByRef testType As Integer,
                     ByRef mean1 As Double, ByRef mean2 As Double,
                     ByRef degreesOfFreedom As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef noncentrality As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef testPoint As Double, ByRef margin As Double,
                     ByRef lowerMargin As Double, ByRef upperMargin As Double,
                     ByRef scale As Double,
                     ByRef power As Double, ByRef beta As Double,
                     ByRef lowerPoint As Double, ByRef upperPoint As Double,
                     ByRef inputs As PassStructures.EquivalenceInputSet)

        Dim standardError As Double = 0
        Dim varianceSum As Double = 0
        Dim variance2Term As Double = 0
        Dim secondMean As Double = 0
        Dim upperProbability As Double
        Dim lowerProbability As Double
        Dim variance1Term As Double
        Dim firstMean As Double = mean1

        secondMean = mean2
        If firstMean - secondMean = ConstantTable2.ConstantKeyValue(5) Then
            secondMean = firstMean + ConstantTable2.ConstantKeyValue(15) * (sd1 + sd2)
        End If

        Select Case testType - ConstantTable2.ConstantHashValue(1)
            Case 0, 1
                noncentrality = ConstantTable2.ConstantKeyValue(5)
            Case 2
                degreesOfFreedom = n1 + n2 - ConstantTable2.ConstantKeyValue(8)
                noncentrality = (firstMean - secondMean) / (sd1 * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2))
            Case Else
                variance1Term = sd1 * sd1 / n1
                variance2Term = sd2 * sd2 / n2
                varianceSum = variance1Term + variance2Term
                standardError = System.Math.Sqrt(varianceSum)
                noncentrality = (firstMean - secondMean) / standardError
                degreesOfFreedom = varianceSum / (variance1Term * variance1Term / (n1 - ConstantTable2.ConstantKeyValue(0)) + variance2Term * variance2Term / (n2 - ConstantTable2.ConstantKeyValue(0))) * varianceSum
        End Select

        ' inputs.HypothesisCode is read here, so a caller that sets it, as FillDesignOutputs does,
        ' must do so before this call.
        Select Case inputs.HypothesisCode
            Case ConstantTable2.ConstantHashValue(1)
                testPoint = (margin - (firstMean - secondMean)) / scale + noncentrality
                If inputs.UseNormal <> 0 Then
                    power = ApproximationMath.StandardNormalCdf(testPoint)
                Else
                    power = ApproximationMath.NoncentralTCdf(testPoint, degreesOfFreedom, noncentrality)
                End If
                beta = ConstantTable2.ConstantKeyValue(0) - power

            Case ConstantTable2.ConstantHashValue(2)
                testPoint = (margin - (firstMean - secondMean)) / scale + noncentrality
                If inputs.UseNormal <> 0 Then
                    beta = ApproximationMath.StandardNormalCdf(testPoint)
                Else
                    beta = ApproximationMath.NoncentralTCdf(testPoint, degreesOfFreedom, noncentrality)
                End If
                power = ConstantTable2.ConstantKeyValue(0) - beta

            Case Else
                upperPoint = (upperMargin - (firstMean - secondMean)) / scale + noncentrality
                lowerPoint = (lowerMargin - (firstMean - secondMean)) / scale + noncentrality
                If upperPoint < lowerPoint Then
                    NumericHelpers.SwapDoubleRefs(upperPoint, lowerPoint)
                End If

                If inputs.UseNormal <> 0 Then
                    lowerProbability = ApproximationMath.StandardNormalCdf(lowerPoint)
                    upperProbability = ApproximationMath.StandardNormalCdf(upperPoint)
                Else
                    lowerProbability = ApproximationMath.NoncentralTCdf(lowerPoint, degreesOfFreedom, noncentrality)
                    upperProbability = ApproximationMath.NoncentralTCdf(upperPoint, degreesOfFreedom, noncentrality)
                End If
                power = upperProbability - lowerProbability
                beta = ConstantTable2.ConstantKeyValue(0) - power
        End Select
    End Sub


    ''' <summary>
    ''' Mirror of SolveEffectSize that reads HypothesisCode, UseNormal and EqualVariances from
    ''' inputs. The Fill routines call this version, so output rows follow it.
    ''' </summary>
    Public Sub SolveEffectSizeWithDesign(ByRef alpha As Double, ByRef adjustedAlpha As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef degreesOfFreedom As Double, ByRef limit As Double,
                     ByRef lowerLimit As Double, ByRef upperLimit As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef standardError As Double,
                     ByRef inputs As PassStructures.EquivalenceInputSet)

        Dim varianceSum As Double = 0
        Dim variance2Term As Double = 0
        Dim variance1Term As Double
        Dim criticalValue As Double

        Select Case inputs.HypothesisCode
            Case ConstantTable2.ConstantHashValue(1)
                adjustedAlpha = ConstantTable2.ConstantKeyValue(0) - alpha
            Case ConstantTable2.ConstantHashValue(2)
                adjustedAlpha = alpha
            Case Else
                adjustedAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        If inputs.UseNormal <> 0 Then
            criticalValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
        Else
            If inputs.EqualVariances <> 0 Then
                degreesOfFreedom = n1 + n2 - ConstantTable2.ConstantKeyValue(8)
            Else
                variance1Term = sd1 * sd1 / n1
                variance2Term = sd2 * sd2 / n2
                varianceSum = variance1Term + variance2Term
                degreesOfFreedom = varianceSum / (variance1Term * variance1Term / (n1 - ConstantTable2.ConstantKeyValue(0)) + variance2Term * variance2Term / (n2 - ConstantTable2.ConstantKeyValue(0))) * varianceSum
            End If
            criticalValue = ApproximationMath.StudentTQuantile(adjustedAlpha, degreesOfFreedom)
        End If

        Select Case inputs.HypothesisCode - ConstantTable2.ConstantHashValue(1)
            Case 0 To ConstantTable2.ConstantHashValue(1)
                limit = criticalValue * standardError
            Case Else
                upperLimit = criticalValue * standardError
                lowerLimit = -criticalValue * standardError
                If lowerLimit > upperLimit Then
                    NumericHelpers.SwapDoubleRefs(lowerLimit, upperLimit)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Loads one table row into the ByRef variables, builds n1 and n2 according to
    ''' inputs.AllocationMode, computes the standard error and calls SolveEffectSizeWithDesign. It
    ''' uses whatever HypothesisCode inputs already holds. The first index of table selects the
    ''' field and the second selects the row.
    ''' </summary>
    Public Sub FillOutputTable(ByRef counter As Integer, ByRef status As Integer, ByRef row As Integer,
                     ByRef resultA As Double, ByRef resultB As Double,
                     ByRef firstBound As Double, ByRef secondBound As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef alpha As Double, ByRef power As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef table(,) As Double, ByRef scaleFactor As Double,
                     ByRef standardError As Double, ByRef beta As Double,
                     ByRef degreesOfFreedom As Double, ByRef limit As Double,
                     ByRef lowerLimit As Double, ByRef upperLimit As Double,
                     ByRef inputs As PassStructures.EquivalenceInputSet)

        Dim adjustedAlpha As Double = 0
        Dim allocationMode As Integer = 0
        Dim product As Double

        ' counter and status are reset on every call, so leftover values from an earlier row never
        ' carry over.
        counter = 0
        status = 0
        firstBound = table(ConstantTable2.ConstantHashValue(1), row)
        secondBound = table(ConstantTable2.ConstantHashValue(2), row)
        sd1 = table(ConstantTable2.ConstantHashValue(12), row)
        sd2 = table(ConstantTable2.ConstantHashValue(7), row)
        alpha = table(ConstantTable2.ConstantHashValue(15), row)
        power = table(ConstantTable2.ConstantHashValue(8), row)
        ' Only modes 0, 1 and 2 assign group sizes. Any other mode leaves n1 and n2 as the caller
        ' passed them, and the clamp below then applies only to n2.
        allocationMode = inputs.AllocationMode

        Select Case allocationMode
            Case 0
                ' Fix truncates toward zero after scaling. For example, 10.8 × 1 gives 10. The
                ' result is raised to a floor of ConstantKeyValue(0) before it is used as a
                ' divisor.
                n1 = Fix(table(ConstantTable2.ConstantHashValue(6), row) * scaleFactor)
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' In mode 0, n2 is read independently from its own column and is clamped only
                ' after the Select.
                n2 = Fix(table(ConstantTable2.ConstantHashValue(24), row) * scaleFactor)
            Case 1
                n1 = Fix(table(ConstantTable2.ConstantHashValue(6), row) * scaleFactor)
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Mode 1 treats the second column as a ratio to the already truncated n1. For
                ' example, n1 = 6 and ratio 1.5 give a product of 9, which is then passed through
                ' RoundHalfAway and made non-negative.
                product = n1 * table(ConstantTable2.ConstantHashValue(24), row)
                n2 = System.Math.Abs(NumericHelpers.RoundHalfAway(product))
            Case 2
                ' Mode 2 treats the first column as a total. The share for group one is that total
                ' passed through RoundHalfAway, times the second column, divided by
                ' ConstantKeyValue(10). Group two receives the remainder.
                product = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(6), row)) * table(ConstantTable2.ConstantHashValue(24), row) / ConstantTable2.ConstantKeyValue(10)
                n1 = System.Math.Abs(NumericHelpers.RoundHalfAway(product))
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                n2 = System.Math.Abs(NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(6), row)) - n1)
                ' In mode 2, scaling and truncation happen after the split, unlike modes 0 and 1
                ' where scaling comes first.
                n1 = Fix(n1 * scaleFactor)
                n2 = Fix(n2 * scaleFactor)
        End Select

        If n2 < ConstantTable2.ConstantKeyValue(0) Then
            n2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' The equal-variance switch chooses between a pooled error on sd1 alone and the
        ' separate-variance root. This should match the df choice made inside
        ' SolveEffectSizeWithDesign.
        If inputs.EqualVariances <> 0 Then
            standardError = sd1 * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2)
        Else
            standardError = System.Math.Sqrt(sd1 * sd1 / n1 + sd2 * sd2 / n2)
        End If

        ' beta is set from the table's power before solving. SolveEffectSizeWithDesign does not
        ' change beta or power.
        beta = ConstantTable2.ConstantKeyValue(0) - power

        ' Order matters here: n1, n2, sd1, sd2 and standardError must all be final before this
        ' call, because the call derives df and the limits from them.
        SolveEffectSizeWithDesign(alpha, adjustedAlpha, n1, n2, degreesOfFreedom, limit, lowerLimit, upperLimit, sd1, sd2, standardError, inputs)
        ' resultA and resultB are always overwritten with ConstantKeyValue(9) after the solve,
        ' whatever the computed limits are.
        resultA = ConstantTable2.ConstantKeyValue(9)
        resultB = ConstantTable2.ConstantKeyValue(9)
    End Sub


    ''' <summary>
    ''' Same row loading and solving as FillOutputTable, but inputs.HypothesisCode is first derived
    ''' from the direction or hypothesis settings and the row's bounds. Because inputs is ByRef, the
    ''' caller keeps that code after the call.
    ''' </summary>
    Public Sub FillDesignOutputs(ByRef counter As Integer, ByRef status As Integer, ByRef row As Integer,
                     ByRef resultA As Double, ByRef resultB As Double,
                     ByRef firstBound As Double, ByRef secondBound As Double,
                     ByRef sd1 As Double, ByRef sd2 As Double,
                     ByRef alpha As Double, ByRef power As Double,
                     ByRef n1 As Double, ByRef n2 As Double,
                     ByRef table(,) As Double, ByRef scaleFactor As Double,
                     ByRef standardError As Double, ByRef beta As Double,
                     ByRef degreesOfFreedom As Double, ByRef limit As Double,
                     ByRef lowerLimit As Double, ByRef upperLimit As Double,
                     ByRef inputs As PassStructures.EquivalenceInputSet)

        Dim adjustedAlpha As Double = 0
        Dim direction As PASS_2025.Enums._AltHypoDirection2
        Dim allocationMode As Integer = 0
        Dim hypothesis As PASS_2025.Enums._AltHypo2
        Dim product As Double

        counter = 0
        status = 0
        firstBound = table(ConstantTable2.ConstantHashValue(1), row)
        secondBound = table(ConstantTable2.ConstantHashValue(2), row)

        ' DirectionSource picks which setting drives the hypothesis code: AltDirection when it
        ' equals ConstantHashValue(1), and AltHypothesis otherwise.
        If inputs.DirectionSource = ConstantTable2.ConstantHashValue(1) Then
            direction = inputs.AltDirection
            ' Direction offsets 0, 1 and 3 map to codes ConstantHashValue(2), ConstantHashValue(1)
            ' and ConstantHashValue(12). Any other offset, including 2, leaves the previous
            ' HypothesisCode in place.
            Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.HypothesisCode = ConstantTable2.ConstantHashValue(2)
                Case 1
                    inputs.HypothesisCode = ConstantTable2.ConstantHashValue(1)
                Case 3
                    inputs.HypothesisCode = ConstantTable2.ConstantHashValue(12)
            End Select
        Else
            hypothesis = inputs.AltHypothesis
            Select Case CInt(hypothesis)
                Case ConstantTable2.ConstantHashValue(1)
                    ' For this hypothesis the side comes from the row. A first bound above the
                    ' second selects ConstantHashValue(1); an equal or lower first bound selects
                    ' ConstantHashValue(2).
                    If firstBound > secondBound Then
                        inputs.HypothesisCode = ConstantTable2.ConstantHashValue(1)
                    Else
                        inputs.HypothesisCode = ConstantTable2.ConstantHashValue(2)
                    End If
                Case ConstantTable2.ConstantHashValue(2)
                    ' Hypothesis values other than the two listed leave HypothesisCode unchanged,
                    ' so a stale code from an earlier row can persist.
                    inputs.HypothesisCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If

        ' The remaining fields are read only after the code is set. From here on, the steps match
        ' FillOutputTable line for line.
        sd1 = table(ConstantTable2.ConstantHashValue(12), row)
        sd2 = table(ConstantTable2.ConstantHashValue(7), row)
        alpha = table(ConstantTable2.ConstantHashValue(15), row)
        power = table(ConstantTable2.ConstantHashValue(8), row)
        allocationMode = inputs.AllocationMode

        Select Case allocationMode
            Case 0
                n1 = Fix(table(ConstantTable2.ConstantHashValue(6), row) * scaleFactor)
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                n2 = Fix(table(ConstantTable2.ConstantHashValue(24), row) * scaleFactor)
            Case 1
                n1 = Fix(table(ConstantTable2.ConstantHashValue(6), row) * scaleFactor)
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                product = n1 * table(ConstantTable2.ConstantHashValue(24), row)
                n2 = System.Math.Abs(NumericHelpers.RoundHalfAway(product))
            Case 2
                product = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(6), row)) * table(ConstantTable2.ConstantHashValue(24), row) / ConstantTable2.ConstantKeyValue(10)
                n1 = System.Math.Abs(NumericHelpers.RoundHalfAway(product))
                If n1 < ConstantTable2.ConstantKeyValue(0) Then
                    n1 = ConstantTable2.ConstantKeyValue(0)
                End If
                n2 = System.Math.Abs(NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(6), row)) - n1)
                n1 = Fix(n1 * scaleFactor)
                n2 = Fix(n2 * scaleFactor)
        End Select

        If n2 < ConstantTable2.ConstantKeyValue(0) Then
            n2 = ConstantTable2.ConstantKeyValue(0)
        End If

        If inputs.EqualVariances <> 0 Then
            standardError = sd1 * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / n1 + ConstantTable2.ConstantKeyValue(0) / n2)
        Else
            standardError = System.Math.Sqrt(sd1 * sd1 / n1 + sd2 * sd2 / n2)
        End If

        beta = ConstantTable2.ConstantKeyValue(0) - power

        ' This call reads the HypothesisCode set above to choose between one limit and a pair, and
        ' how alpha is adjusted.
        SolveEffectSizeWithDesign(alpha, adjustedAlpha, n1, n2, degreesOfFreedom, limit, lowerLimit, upperLimit, sd1, sd2, standardError, inputs)
        resultA = ConstantTable2.ConstantKeyValue(9)
        resultB = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
