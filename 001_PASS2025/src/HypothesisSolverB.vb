' Computes power and beta for a two-group comparison from standard normal quantiles and CDFs.
' ReadInputs reads one column of values, sets inputs.TailCode from the hypothesis settings, and
' derives the two group sizes according to inputs.AllocationMode. ComputePower branches on that
' TailCode and combines the two sizes into one effective size. ReadInputs has to run before
' ComputePower so that ComputePower sees the current TailCode. Every parameter is ByRef, so both
' the results and the change to the structure reach the caller.
Imports PASS_2025.Enums

Module HypothesisSolverB
    Private Sub ReadInputs(ByRef status As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef betaResult As Double, ByRef powerResult As Double, ByRef delta As Double, ByRef alpha As Double, ByRef power As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef values As Double(,), ByRef beta As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim direction As _AltHypoDirection2
        Dim allocation As Integer
        Dim hypothesis As _AltHypo2
        Dim product As Double
        status = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(0)
        ' Each setting comes from a fixed row of the chosen column: delta from row
        ' ConstantHashValue(1), alpha from row ConstantHashValue(2), power from row
        ' ConstantHashValue(12), and the size inputs from rows ConstantHashValue(7) and
        ' ConstantHashValue(15).
        delta = values(ConstantTable2.ConstantHashValue(1), column)
        ' When asak differs from ConstantHashValue(1), TailCode follows AltHypo, and the sign of
        ' delta picks between the two one-sided codes. Otherwise TailCode comes from
        ' AltHypoDirection in the Else branch.
        If inputs.asak <> ConstantTable2.ConstantHashValue(1) Then
            hypothesis = inputs.AltHypo
            If hypothesis <> ConstantTable2.ConstantHashValue(1) Then
                If hypothesis = ConstantTable2.ConstantHashValue(2) Then
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
                End If
            ElseIf delta > ConstantTable2.ConstantKeyValue(5) Then
                inputs.TailCode = ConstantTable2.ConstantHashValue(1)
            Else
                inputs.TailCode = ConstantTable2.ConstantHashValue(2)
            End If
        Else
            direction = inputs.AltHypoDirection
            ' This is the same offset-to-TailCode mapping as the one-sample solver. Unlisted offsets
            ' leave TailCode unchanged.
            Select Case direction - ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                Case 1
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Case 3
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If
        alpha = values(ConstantTable2.ConstantHashValue(2), column)
        power = values(ConstantTable2.ConstantHashValue(12), column)
        ' Only modes 0, 1 and 2 set the sizes. Any other AllocationMode leaves sampleSize1 and
        ' sampleSize2 as the caller passed them, apart from the floor on sampleSize2 below.
        allocation = inputs.AllocationMode
        Select Case allocation
            Case 0
                sampleSize1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                sampleSize2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(15), column))
            ' The second size is the first size times the row ConstantHashValue(15) value. For
            ' example, a first size of 20 and a row value of 1.5 give a product of 30, so
            ' sampleSize2 is 30.
            Case 1
                sampleSize1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                product = sampleSize1 * values(ConstantTable2.ConstantHashValue(15), column)
                sampleSize2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
            ' The rounded total from row ConstantHashValue(7) is scaled by row
            ' ConstantHashValue(15) over ConstantKeyValue(10) to give sampleSize1. sampleSize2 is
            ' the remainder of the unrounded total, so a total of 40 with sampleSize1 of 15 gives
            ' 25. Math.Abs keeps the remainder non-negative if sampleSize1 exceeds the total.
            Case 2
                product = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column)) * values(ConstantTable2.ConstantHashValue(15), column) / ConstantTable2.ConstantKeyValue(10)
                sampleSize1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                If sampleSize1 < ConstantTable2.ConstantKeyValue(0) Then
                    sampleSize1 = ConstantTable2.ConstantKeyValue(0)
                End If
                sampleSize2 = Math.Abs(values(ConstantTable2.ConstantHashValue(7), column) - sampleSize1)
        End Select
        ' This floor covers every mode, including mode 0, where sampleSize2 is copied from its row
        ' with no lower limit.
        If sampleSize2 < ConstantTable2.ConstantKeyValue(0) Then
            sampleSize2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' beta is derived from the power that was read, and both result slots are reset to
        ' ConstantKeyValue(9) on each read.
        beta = ConstantTable2.ConstantKeyValue(0) - power
        betaResult = ConstantTable2.ConstantKeyValue(9)
        powerResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' beta and power start at ConstantKeyValue(0) and ConstantKeyValue(5). They keep those values
    ''' when effectSize equals ConstantKeyValue(5) or when either size is not above
    ''' ConstantKeyValue(5).
    ''' </summary>
    Private Sub ComputePower(ByRef effectSize As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef alpha As Double, ByRef beta As Double, ByRef power As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim upperShift As Double
        beta = ConstantTable2.ConstantKeyValue(0)
        power = ConstantTable2.ConstantKeyValue(5)
        If effectSize <> ConstantTable2.ConstantKeyValue(5) Then
            Dim effectiveSize As Double
            If sampleSize1 > ConstantTable2.ConstantKeyValue(5) And sampleSize2 > ConstantTable2.ConstantKeyValue(5) Then
                ' Failing the size test sets effectiveSize to ConstantKeyValue(5), so the
                ' following check skips all computation.
                effectiveSize = ConstantTable2.ConstantKeyValue(8) * sampleSize1 * sampleSize2 / (sampleSize1 + sampleSize2)
            Else
                effectiveSize = ConstantTable2.ConstantKeyValue(5)
            End If
            If effectiveSize > ConstantTable2.ConstantKeyValue(5) Then
                Dim direction As Integer = inputs.TailCode
                Dim probability As Double
                If direction = ConstantTable2.ConstantHashValue(1) Then
                    ' The ConstantKeyValue(8) factor cancels, so the shift is effectSize times the
                    ' square root of n1*n2/(n1+n2). For example, sizes 10 and 40 give 400/50 = 8,
                    ' so the shift is effectSize times the square root of 8.
                    Dim shift As Double = effectSize * Math.Sqrt(effectiveSize / ConstantTable2.ConstantKeyValue(8))
                    probability = ConstantTable2.ConstantKeyValue(0) - alpha
                    Dim upperZ As Double = shift - ApproximationMath.StandardNormalQuantile(probability)
                    power = ApproximationMath.StandardNormalCdf(upperZ)
                    beta = ConstantTable2.ConstantKeyValue(0) - power
                    Return
                End If
                ' For this one-sided code, beta is computed first from the shift plus the
                ' quantile, and power is its complement. The early Return keeps the two-tailed sum
                ' below from running.
                If direction = ConstantTable2.ConstantHashValue(2) Then
                    Dim lowerShift As Double = effectSize * Math.Sqrt(effectiveSize / ConstantTable2.ConstantKeyValue(8))
                    probability = ConstantTable2.ConstantKeyValue(0) - alpha
                    Dim lowerZ As Double = lowerShift + ApproximationMath.StandardNormalQuantile(probability)
                    beta = ApproximationMath.StandardNormalCdf(lowerZ)
                    power = ConstantTable2.ConstantKeyValue(0) - beta
                    Return
                End If
                ' Any other TailCode value falls through to the two-tailed sum.
                Dim twoSidedShift As Double = effectSize * Math.Sqrt(effectiveSize / ConstantTable2.ConstantKeyValue(8))
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                Dim lowerShiftZ As Double = twoSidedShift - ApproximationMath.StandardNormalQuantile(probability)
                Dim secondShift As Double = effectSize * Math.Sqrt(effectiveSize / ConstantTable2.ConstantKeyValue(8))
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperShift = secondShift + ApproximationMath.StandardNormalQuantile(probability)
                power = ApproximationMath.StandardNormalCdf(lowerShiftZ) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperShift)
                beta = ConstantTable2.ConstantKeyValue(0) - power
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same members and values as HypothesisModeA, with Sigma added as 6.
    ''' </summary>
    Private Enum HypothesisModeB As Integer
        Test = 0
        Beta = 1
        Alpha = 2
        Power = 3
        N1 = 4
        Delta = 5
        Sigma = 6
    End Enum
End Module
