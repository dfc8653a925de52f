' Builds a multi-stage design for one proportion and searches for a sample size.
' ComputeFlemingDesign first sets per-stage cumulative acceptance and rejection bounds from a
' normal approximation. It then sums exact binomial stage probabilities from StageProbability to
' get the achieved alpha, power and expected sample sizes. StageProbability reads the bound
' arrays, so the bounds must be filled before any probability is evaluated. SearchSampleSize is
' separate: it steps a sample size upward from an approximate start until an interval criterion
' reaches the target or the iteration cap is hit.
Imports System.Math

Module ModelSolver2

#Region "Fleming Multi-Stage Computation Methods"

    ''' <summary>
    ''' Reads Alpha, P0, P1 and the stage sizes Ni for stages ConstantHashValue(1) through
    ''' stageCount, and writes N, Ag, Rg, ActualPower, ActualAlpha, ASN_P0 and ASN_P1 back into the
    ''' ByRef structure.
    ''' </summary>
    Private Sub ComputeFlemingDesign(stageCount As Integer, ByRef design As PowerTypes.FlemingMultiStageType)
        Dim z As Double = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - design.Alpha)
        Dim cumulative As Double = ConstantTable2.ConstantKeyValue(5)
        Dim total As Integer = ConstantTable2.ConstantHashValue(0)
        ' CInt rounds after each addition, so fractional Ni values are rounded stage by stage
        ' rather than once at the end.
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount Step ConstantTable2.ConstantHashValue(1)
            total = CInt(total + design.Ni(stage))
        Next
        design.N = total

        ' P1 plays no part in the bounds. The acceptance bounds use this shifted proportion,
        ' derived from P0, z and the total size, and P1 only enters the power sums further down.
        Dim shifted As Double = Pow(Sqrt(total * design.P0) + z * Sqrt(ConstantTable2.ConstantKeyValue(0) - design.P0), ConstantTable2.ConstantKeyValue(8))
        Dim denominator As Double = total + Pow(z, ConstantTable2.ConstantKeyValue(8))
        shifted /= denominator
        ' Both arrays are replaced on every call, so bounds from an earlier call are discarded.
        design.Ag = New Integer(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        design.Rg = New Integer(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Both margins are computed once from the total size and added unchanged at every stage.
        ' Abs keeps Sqrt defined if the product turns negative.
        Dim rejectMargin As Double = z * Sqrt(Abs(total * design.P0 * (ConstantTable2.ConstantKeyValue(0) - design.P0)))
        Dim acceptMargin As Double = z * Sqrt(Abs(total * shifted * (ConstantTable2.ConstantKeyValue(0) - shifted)))

        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount Step ConstantTable2.ConstantHashValue(1)
            cumulative += design.Ni(stage)
            ' The rejection bound is the rounded expected cumulative count under P0 plus the
            ' margin, raised by the ConstantHashValue(1) offset.
            design.Rg(stage) = NumericHelpers.RoundToNearestInt(cumulative * design.P0 + rejectMargin) + ConstantTable2.ConstantHashValue(1)
            If stage < stageCount Then
                design.Ag(stage) = NumericHelpers.RoundToNearestInt(cumulative * shifted - acceptMargin)
            Else
                ' The last stage takes its acceptance bound from its own rejection bound, shifted
                ' back by the same offset, instead of from the margin formula.
                design.Ag(stage) = design.Rg(stage) - ConstantTable2.ConstantHashValue(1)
            End If
        Next

        Dim actualPower As Double = ConstantTable2.ConstantKeyValue(5)
        Dim rejectUnderNull As Double() = New Double(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim rejectUnderAlt As Double() = New Double(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' The rejection region at each stage runs from Rg(stage) up to lastCount. Summing it over
        ' all stages under P1 gives the achieved power.
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount Step ConstantTable2.ConstantHashValue(1)
            Dim altSum As Double = ConstantTable2.ConstantKeyValue(5)
            Dim nullSum As Double = ConstantTable2.ConstantKeyValue(5)
            Dim firstCount As Integer = design.Rg(stage)
            Dim lastCount As Integer = CInt(design.Rg(stage - ConstantTable2.ConstantHashValue(1)) + design.Ni(stage) - ConstantTable2.ConstantKeyValue(0))
            ' At the first stage there is no earlier rejection bound to start from, so the upper
            ' count becomes that stage's own size.
            If stage = ConstantTable2.ConstantHashValue(1) Then lastCount = CInt(design.Ni(stage))
            For count As Integer = firstCount To lastCount Step ConstantTable2.ConstantHashValue(1)
                altSum += StageProbability(stage, count, design.P1, design.Ni, design.Ag, design.Rg)
                nullSum += StageProbability(stage, count, design.P0, design.Ni, design.Ag, design.Rg)
            Next
            rejectUnderAlt(stage) = altSum
            rejectUnderNull(stage) = nullSum
            actualPower += altSum
        Next
        design.ActualPower = actualPower

        Dim acceptTotal As Double = ConstantTable2.ConstantKeyValue(5)
        Dim acceptUnderNull As Double() = New Double(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim acceptUnderAlt As Double() = New Double(stageCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' The acceptance region runs from ConstantHashValue(0) to Ag(stage). ActualAlpha is the
        ' complement of the total acceptance probability under P0, so any mass outside every
        ' acceptance region counts as rejection.
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount Step ConstantTable2.ConstantHashValue(1)
            Dim nullSum As Double = ConstantTable2.ConstantKeyValue(5)
            Dim altSum As Double = ConstantTable2.ConstantKeyValue(5)
            Dim firstCount As Integer = ConstantTable2.ConstantHashValue(0)
            Dim lastCount As Integer = design.Ag(stage)
            For count As Integer = firstCount To lastCount Step ConstantTable2.ConstantHashValue(1)
                nullSum += StageProbability(stage, count, design.P0, design.Ni, design.Ag, design.Rg)
                altSum += StageProbability(stage, count, design.P1, design.Ni, design.Ag, design.Rg)
            Next
            acceptUnderNull(stage) = nullSum
            acceptUnderAlt(stage) = altSum
            acceptTotal += nullSum
        Next
        acceptTotal = ConstantTable2.ConstantKeyValue(0) - acceptTotal
        design.ActualAlpha = acceptTotal

        Dim expectedNull As Double = ConstantTable2.ConstantKeyValue(5)
        Dim expectedAlt As Double = ConstantTable2.ConstantKeyValue(5)
        Dim cumulativeSize As Double = ConstantTable2.ConstantKeyValue(5)
        ' Each stage's stopping probability (accept plus reject) is weighted by the cumulative
        ' size reached at that stage, giving the expected sample size under each proportion.
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount Step ConstantTable2.ConstantHashValue(1)
            cumulativeSize += design.Ni(stage)
            expectedNull += cumulativeSize * (acceptUnderNull(stage) + rejectUnderNull(stage))
            expectedAlt += cumulativeSize * (acceptUnderAlt(stage) + rejectUnderAlt(stage))
        Next
        design.ASN_P0 = expectedNull
        design.ASN_P1 = expectedAlt
    End Sub

    ''' <summary>
    ''' Computes the binomial point probability in log space through LogBinomialCoefficient, so
    ''' large trial counts do not overflow factorials. Input outside the guarded ranges returns the
    ''' initial ConstantKeyValue(5) value unchanged.
    ''' </summary>
    Private Function BinomialProbability(trials As Double, successes As Integer, probability As Double) As Double
        Dim result As Double = ConstantTable2.ConstantKeyValue(5)
        If trials > ConstantTable2.ConstantKeyValue(5) AndAlso successes >= ConstantTable2.ConstantHashValue(0) AndAlso successes <= trials AndAlso (probability > ConstantTable2.ConstantKeyValue(5) And probability < ConstantTable2.ConstantKeyValue(0)) Then
            Dim successCount As Double = successes
            Dim logCoefficient As Double = NumericalMethods.LogBinomialCoefficient(trials, successCount)
            Dim logP As Double = Log(probability)
            Dim logQ As Double = Log(ConstantTable2.ConstantKeyValue(0) - probability)
            result = Exp(logCoefficient + logP * successCount + logQ * (trials - successCount))
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns the probability of holding exactly count cumulative successes at this stage after
    ''' passing every earlier stage without stopping. With k = ConstantHashValue(1), previous counts
    ''' run from max(Ag(s-k)+k, count-Ni(s)) to min(Rg(s-k)-k, count). Each is weighted by the
    ''' binomial chance of count-previous successes in this stage. Nothing is cached, so every call
    ''' recomputes all earlier stages and the work multiplies with each added stage.
    ''' </summary>
    Private Function StageProbability(stage As Integer, count As Integer, probability As Double, sizes As Double(), acceptBounds As Integer(), rejectBounds As Integer()) As Double
        Dim stageTerm As Double = 0
        Dim total As Double = ConstantTable2.ConstantKeyValue(5)
        If stage = ConstantTable2.ConstantHashValue(1) Then
            total = BinomialProbability(sizes(stage), count, probability)
        Else
            Dim upper As Integer = NumericHelpers.MinOfTwoInts(rejectBounds(stage - ConstantTable2.ConstantHashValue(1)) - ConstantTable2.ConstantHashValue(1), count)
            ' count minus this stage's size is the smallest earlier count from which count can
            ' still be reached.
            Dim lower As Integer = CInt(NumericHelpers.MaxDouble(acceptBounds(stage - ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantHashValue(1), count - sizes(stage)))
            total = ConstantTable2.ConstantKeyValue(5)
            For previous As Integer = lower To upper Step ConstantTable2.ConstantHashValue(1)
                Dim previousProbability As Double = StageProbability(stage - ConstantTable2.ConstantHashValue(1), previous, probability, sizes, acceptBounds, rejectBounds)
                stageTerm = BinomialProbability(sizes(stage), count - previous, probability)
                total += previousProbability * stageTerm
            Next
        End If
        Return total
    End Function

    ''' <summary>
    ''' Outputs are returned through sampleSize, bound, probability and achieved. When the
    ''' proportions are equal or outside the checked range, nothing is assigned and the caller's
    ''' values remain.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef proportion1 As Double, ByRef proportion0 As Double, ByRef alpha As Double, ByRef target As Double, ByRef maxIterations As Double, ByRef sampleSize As Double, ByRef bound As Double, ByRef probability As Double, ByRef achieved As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim upperLimit As Double = 0
        Dim lowerLimit As Double = 0
        Dim criticalValue As Double = 0
        Dim actualAlpha As Double = 0
        Dim settings As PowerTypes.PassProp1Type = Nothing
        Dim statistic As Double = 0
        Dim iteration As Integer = 0
        ' AltHypo and PopN are fixed here before the settings reach the bound routines and the CDF
        ' call.
        settings.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
        settings.PopN = ConstantTable2.ConstantKeyValue(5)
        If proportion1 <> proportion0 And proportion1 > ConstantTable2.ConstantKeyValue(5) And proportion0 > ConstantTable2.ConstantKeyValue(5) And proportion0 < ConstantTable2.ConstantKeyValue(0) And proportion1 < ConstantTable2.ConstantKeyValue(0) Then
            EquivalencePowerCalculator.ComputeStandardizedStatistic(statistic, proportion1, proportion0, alpha, target, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(5))
            ' The approximate starting statistic is capped at GlobalState.MaxSampleSize before it
            ' is scaled into a starting point.
            If statistic > GlobalState.MaxSampleSize Then
                statistic = GlobalState.MaxSampleSize
            End If
            Dim start As Double = Int(ConstantTable2.ConstantKeyValue(83) * statistic) - ConstantTable2.ConstantKeyValue(0)
            If start < ConstantTable2.ConstantKeyValue(0) Then
                start = ConstantTable2.ConstantKeyValue(0)
            End If
            iteration = ConstantTable2.ConstantHashValue(0)
            ' Subtracting the same step that the loop adds means the first pass tests start
            ' itself.
            sampleSize = start - ConstantTable2.ConstantKeyValue(0)
            Dim found As Integer = ConstantTable2.ConstantHashValue(0)
            Do
                iteration += ConstantTable2.ConstantHashValue(1)
                sampleSize = sampleSize + ConstantTable2.ConstantKeyValue(0)
                ' Every ConstantHashValue(158) passes, the current candidate is written to the
                ' panel's notes and highlighted.
                If iteration Mod ConstantTable2.ConstantHashValue(158) = 0 Then
                    RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(2280901) & CStr(sampleSize))
                    WindowHelpers.HighlightSelectionRed()
                End If
                PowerCalculator10.ComputeIntervalBound(alpha, actualAlpha, sampleSize, proportion1, bound, criticalValue, lowerLimit, settings)
                ' A candidate is accepted only if its actual alpha does not exceed alpha by more
                ' than the tolerance and the achieved value reaches the target.
                If Not (actualAlpha - alpha > GlobalState.AlphaTolerance) Then
                    PowerCalculator10.ComputeConfidenceBounds(proportion1, proportion0, sampleSize, bound, criticalValue, lowerLimit, achieved, upperLimit, settings)
                    If Not (target - achieved > ConstantTable2.ConstantKeyValue(5)) Then
                        found = ConstantTable2.ConstantHashValue(1)
                    End If
                End If
            Loop While iteration < maxIterations And found = ConstantTable2.ConstantHashValue(0)
            ' If the cap is reached without success, all four outputs are set to the
            ' ConstantKeyValue(9) marker and no probability is computed.
            If found = 0 Then
                sampleSize = ConstantTable2.ConstantKeyValue(9)
                probability = ConstantTable2.ConstantKeyValue(9)
                achieved = ConstantTable2.ConstantKeyValue(9)
                bound = ConstantTable2.ConstantKeyValue(9)
                Return
            End If
            ' Probability is the complement of the cumulative distribution at bound for the
            ' accepted size.
            probability = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(bound, sampleSize, proportion1, settings.PopN)
        End If
    End Sub

    ''' <summary>
    ''' Positions four through ten carry no named meaning in this enum.
    ''' </summary>
    Private Enum ModelField As Integer
        Unset = 0
        Power = 1
        Alpha = 2
        P0 = 3
        Slot4 = 4
        Slot5 = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
    End Enum

#End Region

End Module
