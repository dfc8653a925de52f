''' <summary>
''' Finds sample sizes and power for several designs: a group-allocation search scored with a
''' weighted log-ratio statistic, a stepped search over a Poisson cumulative sum, and closed-form
''' size and power built from StandardNormalQuantile and StandardNormalCdf. FindSampleSize drives
''' the group search: it fills detail.Ki for each trial size, and CalculateActualPower reads Ki, Mu
''' and Alpha from the same detail and writes SigmaM and ActualPower back before the trial goes to
''' LogWriter.WriteBinLog. SearchExposure calls PoissonTail once per step and posts each step to the
''' panel's notes box. In the closed-form modules alpha is divided by BonferroniT and then by Sides
''' before the quantile is taken. Each module's ReadParameters loads inputs from one table column
''' and resets status, counter and result fields. Every routine is a Sub that passes all values
''' ByRef and returns results through them.
''' </summary>
Friend Module PowerSolver12

    ''' <summary>
    ''' Ki must already hold per-group counts, with their total in slot ConstantHashValue(0), as
    ''' FindSampleSize fills it. The method turns the counts into weights, averages Mu with them,
    ''' reduces the weighted log-ratio sum to SigmaM, and then sets ActualPower.
    ''' </summary>
    Private Sub CalculateActualPower(ByRef detail As SampleSizeCalc.GEETADCR3GConDetailType)
        Dim logMean As Double
        Dim logComplement As Double
        Dim total As Double
        Dim index As Integer
        Dim term1 As Double
        Dim term2 As Double
        Dim critical As Double
        Dim noncentrality As Double
        Dim meanProportion As Double = ConstantTable2.ConstantKeyValue(5)
        ' Sized from G in the same way as detail.Ki, and indexed with the same group numbers.
        Dim weights As Double() = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim degrees As Integer
        Dim groupIndex As Integer

        For groupIndex = ConstantTable2.ConstantHashValue(1) To detail.G
            ' The test reads the total slot, so every group takes the same branch. With a total of
            ' 100, counts 30 and 70 give weights 0.3 and 0.7.
            If detail.Ki(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                weights(groupIndex) = detail.Ki(groupIndex) / detail.Ki(ConstantTable2.ConstantHashValue(0))
            Else
                weights(groupIndex) = ConstantTable2.ConstantKeyValue(5)
            End If
            ' With weights 0.3 and 0.7 and Mu of 0.2 and 0.4, this adds 0.06 + 0.28 = 0.34 to the
            ' seed.
            meanProportion += weights(groupIndex) * detail.Mu(groupIndex)
        Next
        ' Serves both as the divisor for SigmaM and as the degrees argument to both distribution
        ' calls.
        degrees = detail.G - ConstantTable2.ConstantHashValue(1)

        ' Math.Log returns NaN or -Infinity for arguments that are not positive, so meanProportion
        ' and each Mu must keep every Log argument here and in the loop positive.
        logMean = Math.Log(meanProportion)
        logComplement = Math.Log(ConstantTable2.ConstantKeyValue(0) - meanProportion)
        total = ConstantTable2.ConstantKeyValue(5)
        For index = ConstantTable2.ConstantHashValue(1) To detail.G
            ' Each group adds Mu times the log of meanProportion over Mu, plus the matching term
            ' built from ConstantKeyValue(0) minus each, scaled by that group's weight.
            term1 = detail.Mu(index) * (logMean - Math.Log(detail.Mu(index)))
            term2 = (ConstantTable2.ConstantKeyValue(0) - detail.Mu(index)) * (logComplement - Math.Log(ConstantTable2.ConstantKeyValue(0) - detail.Mu(index)))
            total += (term1 + term2) * weights(index)
        Next

        ' Math.Abs keeps the Sqrt argument nonnegative, so a negative product still yields a real
        ' SigmaM rather than NaN.
        detail.SigmaM = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(48) / degrees * total))
        ' A NaN SigmaM fails this comparison and takes the fallback below.
        If detail.SigmaM > ConstantTable2.ConstantKeyValue(5) Then
            critical = ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - detail.Alpha, CDbl(degrees))
            ' For example, SigmaM 0.2, a total of 100 and 2 degrees give 0.04 × 100 × 2 = 8.
            noncentrality = detail.SigmaM * detail.SigmaM * detail.Ki(ConstantTable2.ConstantHashValue(0)) * degrees
            detail.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralChiSquareCdf(critical, CDbl(degrees), noncentrality)
            Return
        End If
        detail.ActualPower = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Tries candidate sizes inside a bin bracket. For each candidate it splits the size across
    ''' groups by detail.Ri.R, scores it with CalculateActualPower and logs the trial through
    ''' WriteBinLog.
    ''' </summary>
    Private Sub FindSampleSize(ByRef detail As SampleSizeCalc.GEETADCR3GConDetailType, ByRef panel As PASS_2025.PanelFrm)
        Dim bin As StatModels.BinInfo
        Dim range As Double
        Dim groupIndex As Integer
        Dim logMode As Integer
        Dim sampleSize As Double

        ' The bracket starts at ConstantKeyValue(0) below and GlobalState.MaxSampleSize above.
        FormNavigator.ClampToRange(bin.Target)
        bin.BinCount = ConstantTable2.ConstantHashValue(2)
        bin.Lower = ConstantTable2.ConstantKeyValue(0)
        bin.Upper = GlobalState.MaxSampleSize
        bin.Iteration = ConstantTable2.ConstantHashValue(0)

        Do
            bin.Iteration += ConstantTable2.ConstantHashValue(1)

            range = bin.Upper - bin.Lower
            ' A bracket with no width collapses to its upper end, which also satisfies the exit
            ' test at the bottom of the loop.
            If range <= ConstantTable2.ConstantKeyValue(0) Then
                bin.Lower = bin.Upper
                range = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Wide brackets probe at a fixed fraction of their width from Lower, and narrower ones
            ' at other fractions; only the narrowest tier uses the midpoint. Fix truncates toward
            ' zero, so 57.9 becomes 57.
            If range > ConstantTable2.ConstantKeyValue(42) Then
                sampleSize = Fix(bin.Lower + range * ConstantTable2.ConstantKeyValue(43))
            ElseIf range > ConstantTable2.ConstantKeyValue(44) Then
                sampleSize = Fix(bin.Lower + range * ConstantTable2.ConstantKeyValue(45))
            ElseIf range > ConstantTable2.ConstantKeyValue(46) Then
                sampleSize = Fix(bin.Lower + range * ConstantTable2.ConstantKeyValue(47))
            Else
                sampleSize = Fix((bin.Lower + bin.Upper) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' A new array each pass drops the previous trial's counts before the total slot is
            ' reseeded.
            detail.Ki = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
            detail.Ki(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            For groupIndex = ConstantTable2.ConstantHashValue(1) To detail.G
                ' Truncation happens before Math.Abs. For example, an R of 0.35 with a size of 101
                ' gives 35.35, then 35.
                detail.Ki(groupIndex) = Math.Abs(-Fix(detail.Ri.R(groupIndex) * sampleSize))
                detail.Ki(ConstantTable2.ConstantHashValue(0)) += detail.Ki(groupIndex)
            Next

            CalculateActualPower(detail)

            bin.Power = detail.Power
            bin.Weight = detail.ActualPower
            bin.SampleSize = sampleSize
            logMode = ConstantTable2.ConstantHashValue(0)
            ' Inside this loop the bracket narrows only through the collapse step, so any other
            ' narrowing, and StopFlag, can only come through bin as passed to WriteBinLog.
            LogWriter.WriteBinLog(logMode, bin, panel)
        Loop Until (bin.Lower = bin.Upper) Or bin.StopFlag
    End Sub

    Private Enum SolverPhase As Integer
        Initial = 1
        Total = 2
        Scaling = 3
        Summing = 4
        Exponent = 5
        Weighting = 6
        Normalizing = 7
        Clamping = 8
        Accumulating = 9
        Finishing = 10
        Completed = 11
    End Enum

End Module

Friend Module CurveSolver2

    ''' <summary>
    ''' Advances size by stepSize from the last size whose Poisson cumulative sum beat targetPower.
    ''' On a miss it backs off and moves to a smaller step, and it stops once no step in the chain
    ''' is left or maxIterations is passed.
    ''' </summary>
    Private Sub SearchExposure(ByRef rate As Double, ByRef size As Double, ByRef critical As Double, ByRef targetPower As Double, ByRef power As Double, ByRef beta As Double, ByRef maxIterations As Integer, ByRef panel As PASS_2025.PanelFrm)
        Dim iteration As Integer
        Dim stepSize As Double
        Dim done As Integer
        ' Holds the most recent size whose computed power exceeded targetPower; each probe starts
        ' from it.
        Dim lastValue As Double = ConstantTable2.ConstantKeyValue(0)

        size = ConstantTable2.ConstantKeyValue(0)
        stepSize = ConstantTable2.ConstantKeyValue(19)
        iteration = ConstantTable2.ConstantHashValue(0)
        done = ConstantTable2.ConstantHashValue(0)

        Do
            iteration += ConstantTable2.ConstantHashValue(1)
            size = lastValue + stepSize
            ' PoissonTail writes its cumulative sum into power and the remainder into beta.
            PoissonTail(rate, size, critical, power, beta)
            If power > targetPower Then
                lastValue = size
            Else
                ' Select Case compares Doubles exactly, so stepSize must hold exactly one of the
                ' listed constants to move along the chain.
                Select Case stepSize
                    Case ConstantTable2.ConstantKeyValue(19)
                        ' The next pass rebuilds size from lastValue and the new step. This
                        ' floored value is what the progress line shows, and what the caller gets
                        ' if the iteration cap ends the loop now.
                        size = lastValue - stepSize
                        If size < ConstantTable2.ConstantKeyValue(8) Then
                            size = ConstantTable2.ConstantKeyValue(8)
                        End If
                        stepSize = ConstantTable2.ConstantKeyValue(219)
                    Case ConstantTable2.ConstantKeyValue(219)
                        size = lastValue - stepSize
                        If size < ConstantTable2.ConstantKeyValue(8) Then
                            size = ConstantTable2.ConstantKeyValue(8)
                        End If
                        stepSize = ConstantTable2.ConstantKeyValue(80)
                    Case ConstantTable2.ConstantKeyValue(80)
                        size = lastValue - stepSize
                        If size < ConstantTable2.ConstantKeyValue(8) Then
                            size = ConstantTable2.ConstantKeyValue(8)
                        End If
                        stepSize = ConstantTable2.ConstantKeyValue(0)
                    Case Else
                        ' Reached after the last step in the chain has also missed, which ends the
                        ' search.
                        done = ConstantTable2.ConstantHashValue(1)
                End Select
            End If

            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1078532) & iteration & StringTable.GetString(1070113) & power & StringTable.GetString(1093568) & size)
        Loop Until done = ConstantTable2.ConstantHashValue(1) Or iteration > maxIterations

        ' Recomputes from the final power the same value PoissonTail last stored in beta.
        beta = ConstantTable2.ConstantKeyValue(0) - power
    End Sub

    ''' <summary>
    ''' Sums Poisson probabilities for mean size × rate in log space, from count zero up to a bound
    ''' derived from critical, so large means do not overflow a factorial.
    ''' </summary>
    Private Sub PoissonTail(ByRef rate As Double, ByRef size As Double, ByRef critical As Double, ByRef cdf As Double, ByRef tail As Double)
        Dim term As Double
        Dim negMean As Double
        Dim logMean As Double
        Dim count As Integer
        Dim mean As Double = size * rate

        logMean = Math.Log(mean)
        negMean = -mean
        cdf = ConstantTable2.ConstantKeyValue(5)
        ' The bound is evaluated once. CShort rounds halves to even and throws OverflowException
        ' for values outside the Short range.
        For count = ConstantTable2.ConstantHashValue(0) To CShort(critical + ConstantTable2.ConstantKeyValue(47)) - ConstantTable2.ConstantKeyValue(0)
            If count = 0 Then
                term = negMean
            Else
                ' Each term is the previous one plus log(mean) − log(count). With a mean of 2, the
                ' terms exponentiate to 0.1353, 0.2707 and 0.2707, which sum to 0.6767 through
                ' count 2.
                term = term + logMean - Math.Log(count)
            End If
            cdf = cdf + Math.Exp(term)
        Next
        tail = ConstantTable2.ConstantKeyValue(0) - cdf
    End Sub

    ''' <summary>
    ''' Copies four rows of one table column into outputs, mirrors the fourth value into fourthCopy
    ''' and derives complement from it. A column outside the table's second dimension throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Sub ReadParameters(ByRef status As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef first As Double, ByRef second As Double, ByRef table As Double(,), ByRef complement As Double, ByRef third As Double, ByRef fourth As Double, ByRef fourthCopy As Double)
        status = ConstantTable2.ConstantHashValue(0)
        counter = ConstantTable2.ConstantHashValue(0)
        first = table(ConstantTable2.ConstantHashValue(1), column)
        second = table(ConstantTable2.ConstantHashValue(2), column)
        third = table(ConstantTable2.ConstantHashValue(12), column)
        fourth = table(ConstantTable2.ConstantHashValue(7), column)
        fourthCopy = fourth
        complement = ConstantTable2.ConstantKeyValue(0) - fourth
        resultA = ConstantTable2.ConstantKeyValue(9)
        resultB = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum StepKind As Integer
        Test = 0
        Ratio = 1
        Count = 2
        Apply = 3
        Restore = 4
    End Enum

End Module

Friend Module VarianceMath

    ''' <summary>
    ''' Computes n = ((a*sqrt(v) + b*sqrt(v + d)) / d)^2, where a and b are StandardNormalQuantile values.
    ''' Example: a sum of 2.8 with d of 0.5 gives 5.6, and squaring gives 31.36.
    ''' </summary>
    Private Sub CalculateSampleSize(ByRef baseVariance As Double, ByRef difference As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef power As Double, ByRef beta As Double, ByRef ratio As Double, ByRef mcc As PowerTypes.PASSMCCType, ByRef panel As PASS_2025.PanelFrm)
        Dim adjustedAlpha As Double = alpha
        ' For example, an alpha of 0.05 with a BonferroniT of 5 becomes 0.01, and with Sides of 2
        ' the quantile below uses 0.005.
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then
            adjustedAlpha = alpha / mcc.BonferroniT
        End If
        sampleSize = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - adjustedAlpha / mcc.Sides) * Math.Sqrt(baseVariance) + ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - power) * Math.Sqrt(baseVariance + difference)
        sampleSize = sampleSize / difference
        ' Squaring discards the sign, so a sum of −5.6 over a d of 0.5 gives the same 31.36 as
        ' +5.6. A d of zero yields an infinite or NaN size rather than an exception, since these
        ' are Double operations.
        sampleSize = sampleSize * sampleSize
    End Sub

    ''' <summary>
    ''' Inverts the size formula of CalculateSampleSize. The standardised margin goes through
    ''' StandardNormalCdf into beta, and power is taken from beta.
    ''' </summary>
    Private Sub CalculatePower(ByRef baseVariance As Double, ByRef difference As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef power As Double, ByRef beta As Double, ByRef mcc As PowerTypes.PASSMCCType)
        Dim z As Double
        Dim adjustedAlpha As Double = alpha
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then
            adjustedAlpha = alpha / mcc.BonferroniT
        End If
        ' Using the sample size from the example above, a d of 0.5 and an n of 31.36 give 0.5 ×
        ' 5.6 = 2.8 before the quantile term is subtracted.
        z = difference * Math.Sqrt(sampleSize) - ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - adjustedAlpha / mcc.Sides) * Math.Sqrt(baseVariance)
        ' A negative difference + baseVariance makes this Sqrt NaN, which then passes through to
        ' beta and power.
        z /= Math.Sqrt(difference + baseVariance)
        beta = ApproximationMath.StandardNormalCdf(z)
        power = ConstantTable2.ConstantKeyValue(0) - beta
    End Sub

    ''' <summary>
    ''' Like CurveSolver2's ReadParameters, but it reads a fifth row and derives complement from
    ''' that fifth value instead.
    ''' </summary>
    Private Sub ReadParameters(ByRef status As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef first As Double, ByRef second As Double, ByRef third As Double, ByRef table As Double(,), ByRef complement As Double, ByRef fourth As Double, ByRef fifth As Double, ByRef fifthCopy As Double, ByRef mcc As PowerTypes.PASSMCCType)
        status = ConstantTable2.ConstantHashValue(0)
        counter = ConstantTable2.ConstantHashValue(0)
        first = table(ConstantTable2.ConstantHashValue(1), column)
        second = table(ConstantTable2.ConstantHashValue(2), column)
        third = table(ConstantTable2.ConstantHashValue(12), column)
        fourth = table(ConstantTable2.ConstantHashValue(7), column)
        fifth = table(ConstantTable2.ConstantHashValue(15), column)
        fifthCopy = fifth
        complement = ConstantTable2.ConstantKeyValue(0) - fifth
        resultA = ConstantTable2.ConstantKeyValue(9)
        resultB = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum MathPhase As Integer
        Test = 0
        Prepare = 1
        Delta = 2
        Count = 3
        Finalize = 4
        Report = 5
    End Enum

End Module

Friend Module ProbabilityCalc

    ''' <summary>
    ''' Sample size for two proportions, proportion and proportion + difference, with allocation
    ''' ratio. Like VarianceMath it adds the alpha and power quantile terms, divides by difference
    ''' and squares, then divides by ratio.
    ''' </summary>
    Private Sub CalculateSampleSize(ByRef proportion As Double, ByRef difference As Double, ByRef sampleSize As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef beta As Double, ByRef extra As Double, ByRef mcc As PowerTypes.PASSMCCType, ByRef panel As PASS_2025.PanelFrm)
        Dim pooled As Double
        Dim adjustedAlpha As Double = alpha
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then
            adjustedAlpha = alpha / mcc.BonferroniT
        End If
        ' A ratio-weighted average of the two proportions. For example, a ratio of 2, a proportion
        ' of 0.3 and a difference of 0.15 give a numerator of 0.6 + 0.45 = 1.05.
        pooled = (ratio * proportion + (proportion + difference)) / (ConstantTable2.ConstantKeyValue(0) + ratio)
        ' Math.Abs keeps each Sqrt argument nonnegative, so inputs that make a variance product
        ' negative still give a finite size instead of NaN.
        sampleSize = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - adjustedAlpha / mcc.Sides) * Math.Sqrt(Math.Abs((ratio + ConstantTable2.ConstantKeyValue(0)) * pooled * (ConstantTable2.ConstantKeyValue(0) - pooled)))
        sampleSize += ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - power) * Math.Sqrt(Math.Abs(proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) + ratio * (proportion + difference) * (ConstantTable2.ConstantKeyValue(0) - proportion - difference)))
        sampleSize = sampleSize / difference
        ' A ratio of zero makes this division give Infinity or NaN rather than an exception.
        sampleSize = sampleSize * sampleSize / ratio
    End Sub

    ''' <summary>
    ''' Inverts CalculateSampleSize. The alternative variance in the denominator sits under the same
    ''' Math.Abs guard as the pooled term.
    ''' </summary>
    Private Sub CalculatePower(ByRef proportion As Double, ByRef difference As Double, ByRef sampleSize As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef beta As Double, ByRef mcc As PowerTypes.PASSMCCType)
        Dim z As Double
        Dim pooled As Double
        Dim adjustedAlpha As Double = alpha
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then
            adjustedAlpha = alpha / mcc.BonferroniT
        End If
        pooled = (ratio * proportion + (proportion + difference)) / (ConstantTable2.ConstantKeyValue(0) + ratio)
        ' Scaling by Sqrt(ratio × sampleSize) matches the final division by ratio in
        ' CalculateSampleSize.
        z = difference * Math.Sqrt(ratio * sampleSize) - ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - adjustedAlpha / mcc.Sides) * Math.Sqrt(Math.Abs((ratio + ConstantTable2.ConstantKeyValue(0)) * pooled * (ConstantTable2.ConstantKeyValue(0) - pooled)))
        z /= Math.Sqrt(Math.Abs(proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) + ratio * (proportion + difference) * (ConstantTable2.ConstantKeyValue(0) - proportion - difference)))
        beta = ApproximationMath.StandardNormalCdf(z)
        power = ConstantTable2.ConstantKeyValue(0) - beta
    End Sub

    ''' <summary>
    ''' Reads six rows from one column; the sixth value is mirrored into sixthCopy and supplies
    ''' complement. The mcc argument is not touched.
    ''' </summary>
    Private Sub ReadParameters(ByRef status As Integer, ByRef counter As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef first As Double, ByRef second As Double, ByRef third As Double, ByRef fourth As Double, ByRef table As Double(,), ByRef complement As Double, ByRef fifth As Double, ByRef sixth As Double, ByRef sixthCopy As Double, ByRef mcc As PowerTypes.PASSMCCType)
        status = ConstantTable2.ConstantHashValue(0)
        counter = ConstantTable2.ConstantHashValue(0)
        first = table(ConstantTable2.ConstantHashValue(1), column)
        second = table(ConstantTable2.ConstantHashValue(2), column)
        third = table(ConstantTable2.ConstantHashValue(12), column)
        fourth = table(ConstantTable2.ConstantHashValue(7), column)
        fifth = table(ConstantTable2.ConstantHashValue(15), column)
        sixth = table(ConstantTable2.ConstantHashValue(8), column)
        sixthCopy = sixth
        complement = ConstantTable2.ConstantKeyValue(0) - sixth
        resultA = ConstantTable2.ConstantKeyValue(9)
        resultB = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum TableStage As Integer
        Test = 0
        Prepare = 1
        Delta = 2
        Count = 3
        Mean = 4
        Finalize = 5
        Report = 6
    End Enum

End Module
