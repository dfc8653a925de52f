''' <summary>
''' Two modules carry the same three private routines, which turn one column of a values grid into
''' critical values, beta and power for a t- or normal-based test. PrepareInputs reads difference,
''' alpha, power and sample size from that column and chooses a tail code, which it stores on the
''' shared inputs structure. It then derives the scale factor and the complement of power and calls
''' ComputeCriticalValues. That routine turns alpha and the tail code into a Student t quantile
''' scaled into either one critical value or a lower/upper pair. ComputePower reads those critical
''' values, the scale factor and inputs.TailCode to write beta and power, and every result travels
''' back through ByRef arguments.
''' </summary>
Module PowerCalculator3

    Private Enum DesignParameter As Integer
        Test = 0
        Distance = 1
        Alpha = 2
        Power = 3
        SampleSizeOne = 4
    End Enum

    ''' <summary>
    ''' Loads one grid column into the scalar ByRef outputs and fixes inputs.TailCode before
    ''' critical values are computed, because ComputeCriticalValues branches on that code. Both
    ''' parameterIndex and stepIndex are reset to the same table entry, and both value1 and value2
    ''' end as ConstantKeyValue(9). If column or any row index read here falls outside values, the
    ''' array access throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub PrepareInputs(
                              ByRef parameterIndex As Integer,
                              ByRef stepIndex As Integer,
                              ByRef column As Integer,
                              ByRef value1 As Double,
                              ByRef value2 As Double,
                              ByRef difference As Double,
                              ByRef alpha As Double,
                              ByRef power As Double,
                              ByRef sampleSize As Double,
                              ByRef values As Double(,),
                              ByRef scaleFactor As Double,
                              ByRef beta As Double,
                              ByRef degreesOfFreedom As Double,
                              ByRef criticalValue As Double,
                              ByRef lowerCritical As Double,
                              ByRef upperCritical As Double,
                              ByRef inputs As PassStructures.EquivalenceInputSet
                              )

        ' Receives the probability level chosen inside ComputeCriticalValues; it stays local and
        ' is not passed back to the caller.
        Dim probability As Double
        Dim direction As PASS_2025.Enums._AltHypoDirection2
        Dim altHypo As PASS_2025.Enums._AltHypo2

        parameterIndex = ConstantTable2.ConstantHashValue(0)
        stepIndex = ConstantTable2.ConstantHashValue(0)
        difference = values(ConstantTable2.ConstantHashValue(1), column)

        ' The tail code is chosen in one of two ways: when DirectionSource differs from
        ' ConstantHashValue(1), AltHypo together with the sign of difference decides; otherwise
        ' AltHypoDirection alone decides. When no branch matches, TailCode keeps the value it
        ' already held.
        If inputs.DirectionSource <> ConstantTable2.ConstantHashValue(1) Then
            altHypo = inputs.AltHypo
            If CInt(altHypo) = ConstantTable2.ConstantHashValue(1) Then
                ' The comparison is strict, so a difference exactly equal to ConstantKeyValue(5)
                ' falls to the ConstantHashValue(2) code, not the ConstantHashValue(1) code.
                If difference > ConstantTable2.ConstantKeyValue(5) Then
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Else
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                End If
            ElseIf CInt(altHypo) = ConstantTable2.ConstantHashValue(2) Then
                inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End If
        Else
            direction = inputs.AltHypoDirection
            ' Subtracting ConstantHashValue(1) maps the enum ordinal to the case labels. An
            ' ordinal of ConstantHashValue(1)+1 picks ConstantHashValue(1), an ordinal equal to
            ' ConstantHashValue(1) picks ConstantHashValue(2), and ConstantHashValue(1)+3 picks
            ' ConstantHashValue(12). Any other offset, +2 included, leaves TailCode untouched.
            Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                Case 1
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                Case 3
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If

        ' Alpha, power and sample size come from rows ConstantHashValue(2), ConstantHashValue(12)
        ' and ConstantHashValue(7) of the same column that supplied the difference.
        alpha = values(ConstantTable2.ConstantHashValue(2), column)
        power = values(ConstantTable2.ConstantHashValue(12), column)
        ' Both the scale factor and the degrees of freedom are derived from this rounded size. A
        ' rounded size of zero makes the Double division under Math.Sqrt non-finite rather than
        ' raising an exception.
        sampleSize = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
        scaleFactor = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)
        ' Seeds beta as ConstantKeyValue(0) minus the column's power. ComputePower overwrites beta
        ' and power on every path except the one where distance equals ConstantKeyValue(5).
        beta = ConstantTable2.ConstantKeyValue(0) - power

        ' Has to come after the tail-code choice above, because both the probability level and
        ' whether one value or two bounds are written depend on inputs.TailCode.
        ComputeCriticalValues(alpha, probability, sampleSize, degreesOfFreedom, criticalValue, lowerCritical, upperCritical, scaleFactor, inputs)

        value1 = ConstantTable2.ConstantKeyValue(9)
        value2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' For the two single-bound codes, the critical value minus distance is divided by scaleFactor
    ''' and noncentrality is added; one CDF is then evaluated at that statistic. Any other code
    ''' evaluates the CDF at both bounds, and beta becomes the mass between them. A nonzero
    ''' inputs.UseNormal selects StandardNormalCdf; otherwise NoncentralTCdf is used with sampleSize
    ''' minus ConstantKeyValue(0) degrees of freedom.
    ''' </summary>
    Private Sub ComputePower(
                             ByRef parameterIndex As Integer,
                             ByRef distance As Double,
                             ByRef degreesOfFreedom As Double,
                             ByRef sampleSize As Double,
                             ByRef noncentrality As Double,
                             ByRef testStatistic As Double,
                             ByRef criticalValue As Double,
                             ByRef lowerCritical As Double,
                             ByRef upperCritical As Double,
                             ByRef scaleFactor As Double,
                             ByRef beta As Double,
                             ByRef power As Double,
                             ByRef lowerStatistic As Double,
                             ByRef upperStatistic As Double,
                             ByRef inputs As PassStructures.EquivalenceInputSet
                             )

        Dim tailCode As Integer
        Dim upperProbability, lowerProbability As Double
        Dim diff As Double = distance

        ' When distance equals ConstantKeyValue(5), the whole body is skipped, so
        ' degreesOfFreedom, noncentrality, both statistics, beta and power keep their entry
        ' values.
        If diff <> ConstantTable2.ConstantKeyValue(5) Then

            degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)
            ' The square-root factor is the same expression that yields scaleFactor. When
            ' scaleFactor came from this same sampleSize, noncentrality therefore equals the
            ' shifted distance over ConstantKeyValue(0) times scaleFactor.
            noncentrality = (diff - ConstantTable2.ConstantKeyValue(5)) / (ConstantTable2.ConstantKeyValue(0) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize))
            tailCode = inputs.TailCode

            If tailCode = ConstantTable2.ConstantHashValue(1) Then
                ' Under the first code the CDF value is beta and power is its complement.
                testStatistic = (criticalValue - diff) / scaleFactor + noncentrality
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    beta = ApproximationMath.StandardNormalCdf(testStatistic)
                Else
                    beta = ApproximationMath.NoncentralTCdf(testStatistic, degreesOfFreedom, noncentrality)
                End If
                power = ConstantTable2.ConstantKeyValue(0) - beta
                Return
            ElseIf tailCode = ConstantTable2.ConstantHashValue(2) Then
                ' The second code reuses the same statistic but reverses the roles: the CDF value
                ' is power and beta is its complement.
                testStatistic = (criticalValue - diff) / scaleFactor + noncentrality
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    power = ApproximationMath.StandardNormalCdf(testStatistic)
                Else
                    power = ApproximationMath.NoncentralTCdf(testStatistic, degreesOfFreedom, noncentrality)
                End If
                beta = ConstantTable2.ConstantKeyValue(0) - power
                Return
            End If

            ' Only codes other than the two single-bound ones reach this path, and it reads the
            ' lowerCritical/upperCritical pair instead of criticalValue.
            upperStatistic = (upperCritical - diff) / scaleFactor + noncentrality
            lowerStatistic = (lowerCritical - diff) / scaleFactor + noncentrality
            ' Keeps upperStatistic the larger of the two. For example, 0.8 and 1.4 arriving as
            ' upper and lower are swapped to 1.4 and 0.8, so beta is the CDF difference taken in
            ' increasing order.
            If upperStatistic < lowerStatistic Then
                NumericHelpers.SwapDoubleRefs(upperStatistic, lowerStatistic)
            End If

            If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                lowerProbability = ApproximationMath.StandardNormalCdf(lowerStatistic)
                upperProbability = ApproximationMath.StandardNormalCdf(upperStatistic)
            Else
                lowerProbability = ApproximationMath.NoncentralTCdf(lowerStatistic, degreesOfFreedom, noncentrality)
                upperProbability = ApproximationMath.NoncentralTCdf(upperStatistic, degreesOfFreedom, noncentrality)
            End If
            beta = upperProbability - lowerProbability
            power = ConstantTable2.ConstantKeyValue(0) - beta

        End If

    End Sub

    ''' <summary>
    ''' Picks a probability level from alpha and TailCode and takes a Student t quantile at
    ''' sampleSize minus ConstantKeyValue(0) degrees of freedom, then scales it. Single-bound codes
    ''' write only criticalValue, while every other code writes only lowerCritical and
    ''' upperCritical. The outputs not chosen keep their entry values.
    ''' </summary>
    Private Sub ComputeCriticalValues(
                                      ByRef alpha As Double,
                                      ByRef probability As Double,
                                      ByRef sampleSize As Double,
                                      ByRef degreesOfFreedom As Double,
                                      ByRef criticalValue As Double,
                                      ByRef lowerCritical As Double,
                                      ByRef upperCritical As Double,
                                      ByRef scaleFactor As Double,
                                      ByRef inputs As PassStructures.EquivalenceInputSet
                                      )

        Dim quantile As Double
        Dim tailCode As Integer
        Dim tailCodeForBounds As Integer

        ' Recomputing scaleFactor here means the critical values always use the scale of the
        ' sampleSize passed in, whatever scaleFactor held on entry.
        scaleFactor = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)

        tailCode = inputs.TailCode
        ' The first code uses ConstantKeyValue(0) minus alpha, the second uses alpha itself, and
        ' any other code divides alpha by ConstantKeyValue(8).
        If tailCode = ConstantTable2.ConstantHashValue(1) Then
            probability = ConstantTable2.ConstantKeyValue(0) - alpha
        ElseIf tailCode = ConstantTable2.ConstantHashValue(2) Then
            probability = alpha
        Else
            probability = alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)

        tailCodeForBounds = inputs.TailCode
        ' A single quantile feeds both bounds, and the lower bound is its negation, so the pair is
        ' symmetric about zero.
        quantile = ApproximationMath.StudentTQuantile(probability, degreesOfFreedom)

        Select Case tailCodeForBounds
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)
                criticalValue = quantile * scaleFactor
            Case Else
                upperCritical = quantile * scaleFactor
                lowerCritical = -quantile * scaleFactor
                ' A negative quantile would leave the bounds reversed. For example, quantile times
                ' scaleFactor = -2.1 gives lower 2.1 and upper -2.1, and the swap restores lower
                ' -2.1 and upper 2.1.
                If lowerCritical > upperCritical Then
                    NumericHelpers.SwapDoubleRefs(lowerCritical, upperCritical)
                End If
        End Select

    End Sub

End Module

''' <summary>
''' Holds the same enum and three routines as PowerCalculator3 with the same arithmetic. The only
''' difference is that ComputeCriticalValues reads TailCode after the quantile rather than before,
''' which leaves the results unchanged.
''' </summary>
Module SampleSizeCalculator4

    Private Enum DesignParameter As Integer
        Test = 0
        Distance = 1
        Alpha = 2
        Power = 3
        SampleSizeOne = 4
    End Enum

    ''' <summary>
    ''' Performs the same column read, tail-code choice and critical-value call as the PrepareInputs
    ''' above. Because inputs is passed ByRef, the TailCode written here is what both later routines
    ''' branch on.
    ''' </summary>
    Private Sub PrepareInputs(
                              ByRef parameterIndex As Integer,
                              ByRef stepIndex As Integer,
                              ByRef column As Integer,
                              ByRef value1 As Double,
                              ByRef value2 As Double,
                              ByRef difference As Double,
                              ByRef alpha As Double,
                              ByRef power As Double,
                              ByRef sampleSize As Double,
                              ByRef values As Double(,),
                              ByRef scaleFactor As Double,
                              ByRef beta As Double,
                              ByRef degreesOfFreedom As Double,
                              ByRef criticalValue As Double,
                              ByRef lowerCritical As Double,
                              ByRef upperCritical As Double,
                              ByRef inputs As PassStructures.EquivalenceInputSet
                              )

        Dim probability As Double
        Dim direction As PASS_2025.Enums._AltHypoDirection2
        Dim altHypo As PASS_2025.Enums._AltHypo2

        parameterIndex = ConstantTable2.ConstantHashValue(0)
        stepIndex = ConstantTable2.ConstantHashValue(0)
        difference = values(ConstantTable2.ConstantHashValue(1), column)

        ' An AltHypo matching neither ConstantHashValue(1) nor ConstantHashValue(2), or a
        ' direction offset outside 0, 1 and 3, leaves inputs.TailCode as it was.
        If inputs.DirectionSource <> ConstantTable2.ConstantHashValue(1) Then
            altHypo = inputs.AltHypo
            If CInt(altHypo) = ConstantTable2.ConstantHashValue(1) Then
                If difference > ConstantTable2.ConstantKeyValue(5) Then
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Else
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                End If
            ElseIf CInt(altHypo) = ConstantTable2.ConstantHashValue(2) Then
                inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End If
        Else
            direction = inputs.AltHypoDirection
            Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                Case 1
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                Case 3
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If

        alpha = values(ConstantTable2.ConstantHashValue(2), column)
        power = values(ConstantTable2.ConstantHashValue(12), column)
        ' The unrounded grid value is never used after this point; the degrees of freedom and the
        ' scale both come from the rounded size.
        sampleSize = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
        scaleFactor = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)
        beta = ConstantTable2.ConstantKeyValue(0) - power

        ComputeCriticalValues(alpha, probability, sampleSize, degreesOfFreedom, criticalValue, lowerCritical, upperCritical, scaleFactor, inputs)

        value1 = ConstantTable2.ConstantKeyValue(9)
        value2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Produces beta and power by the same branches as ComputePower in PowerCalculator3. Beta plus
    ''' power always comes to ConstantKeyValue(0) whenever the body runs.
    ''' </summary>
    Private Sub ComputePower(
                             ByRef parameterIndex As Integer,
                             ByRef distance As Double,
                             ByRef degreesOfFreedom As Double,
                             ByRef sampleSize As Double,
                             ByRef noncentrality As Double,
                             ByRef testStatistic As Double,
                             ByRef criticalValue As Double,
                             ByRef lowerCritical As Double,
                             ByRef upperCritical As Double,
                             ByRef scaleFactor As Double,
                             ByRef beta As Double,
                             ByRef power As Double,
                             ByRef lowerStatistic As Double,
                             ByRef upperStatistic As Double,
                             ByRef inputs As PassStructures.EquivalenceInputSet
                             )

        Dim tailCode As Integer
        Dim upperProbability, lowerProbability As Double
        Dim diff As Double = distance

        ' An exact floating-point equality test, so a distance that differs from
        ' ConstantKeyValue(5) by any amount still takes the full computation.
        If diff <> ConstantTable2.ConstantKeyValue(5) Then

            degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)
            noncentrality = (diff - ConstantTable2.ConstantKeyValue(5)) / (ConstantTable2.ConstantKeyValue(0) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize))
            tailCode = inputs.TailCode

            If tailCode = ConstantTable2.ConstantHashValue(1) Then
                testStatistic = (criticalValue - diff) / scaleFactor + noncentrality
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    beta = ApproximationMath.StandardNormalCdf(testStatistic)
                Else
                    beta = ApproximationMath.NoncentralTCdf(testStatistic, degreesOfFreedom, noncentrality)
                End If
                power = ConstantTable2.ConstantKeyValue(0) - beta
                Return
            ElseIf tailCode = ConstantTable2.ConstantHashValue(2) Then
                testStatistic = (criticalValue - diff) / scaleFactor + noncentrality
                If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                    power = ApproximationMath.StandardNormalCdf(testStatistic)
                Else
                    power = ApproximationMath.NoncentralTCdf(testStatistic, degreesOfFreedom, noncentrality)
                End If
                beta = ConstantTable2.ConstantKeyValue(0) - power
                Return
            End If

            ' Each bound is shifted by distance, divided by scaleFactor and offset by
            ' noncentrality, the same transform the single-bound codes apply to criticalValue.
            upperStatistic = (upperCritical - diff) / scaleFactor + noncentrality
            lowerStatistic = (lowerCritical - diff) / scaleFactor + noncentrality
            If upperStatistic < lowerStatistic Then
                NumericHelpers.SwapDoubleRefs(upperStatistic, lowerStatistic)
            End If

            If inputs.UseNormal <> ConstantTable2.ConstantHashValue(0) Then
                lowerProbability = ApproximationMath.StandardNormalCdf(lowerStatistic)
                upperProbability = ApproximationMath.StandardNormalCdf(upperStatistic)
            Else
                lowerProbability = ApproximationMath.NoncentralTCdf(lowerStatistic, degreesOfFreedom, noncentrality)
                upperProbability = ApproximationMath.NoncentralTCdf(upperStatistic, degreesOfFreedom, noncentrality)
            End If
            ' Beta is the probability lying between the two statistics, and power is what remains
            ' outside them.
            beta = upperProbability - lowerProbability
            power = ConstantTable2.ConstantKeyValue(0) - beta

        End If

    End Sub

    Private Sub ComputeCriticalValues(
                                      ByRef alpha As Double,
                                      ByRef probability As Double,
                                      ByRef sampleSize As Double,
                                      ByRef degreesOfFreedom As Double,
                                      ByRef criticalValue As Double,
                                      ByRef lowerCritical As Double,
                                      ByRef upperCritical As Double,
                                      ByRef scaleFactor As Double,
                                      ByRef inputs As PassStructures.EquivalenceInputSet
                                      )

        Dim quantile As Double
        Dim tailCode As Integer
        Dim tailCodeForBounds As Integer

        scaleFactor = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)

        tailCode = inputs.TailCode
        If tailCode = ConstantTable2.ConstantHashValue(1) Then
            probability = ConstantTable2.ConstantKeyValue(0) - alpha
        ElseIf tailCode = ConstantTable2.ConstantHashValue(2) Then
            probability = alpha
        Else
            ' This division applies to every code other than the first two, including a TailCode
            ' left unset by PrepareInputs.
            probability = alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        degreesOfFreedom = sampleSize - ConstantTable2.ConstantKeyValue(0)

        ' The quantile does not depend on TailCode beyond the probability already fixed, so
        ' reading tailCodeForBounds afterwards changes nothing.
        quantile = ApproximationMath.StudentTQuantile(probability, degreesOfFreedom)
        tailCodeForBounds = inputs.TailCode

        Select Case tailCodeForBounds
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)
                criticalValue = quantile * scaleFactor
            Case Else
                upperCritical = quantile * scaleFactor
                lowerCritical = -quantile * scaleFactor
                ' The swap keeps lowerCritical at or below upperCritical, which ComputePower's
                ' two-bound path relies on before its own statistic swap.
                If lowerCritical > upperCritical Then
                    NumericHelpers.SwapDoubleRefs(lowerCritical, upperCritical)
                End If
        End Select

    End Sub

End Module
