''' <summary>
''' Searches for a total sample size for a multi-group comparison and computes the power that each
''' candidate total achieves. SearchSampleSize picks trial totals inside a bracket and splits each
''' one across the groups by the fractions in Ri.R. It then calls ComputeActualPower and passes the
''' target power, the achieved power and the trial total to LogWriter.WriteBinLog.
''' ComputeActualPower reads the allocations in Ki, with their total in Ki(0), and writes SigmaM,
''' Delta and ActualPower back into the same detail record, so Ki must be filled before it runs.
''' </summary>
Module PowerCalculator32
    Private Enum Stage
        Stage1 = 1
        Stage2 = 2
        Stage3 = 3
        Stage4 = 4
        Stage5 = 5
        Stage6 = 6
        Stage7 = 7
        Stage8 = 8
        Stage9 = 9
        Stage10 = 10
        Stage11 = 11
        Stage12 = 12
        Stage13 = 13
        Stage14 = 14
        Stage15 = 15
    End Enum
    ''' <summary>
    ''' Turns the current group allocations into achieved power through a noncentral chi-square
    ''' distribution with G-1 degrees of freedom, using Mu, Sigma, M, Rho, Miss and Alpha from
    ''' detail.
    ''' </summary>
    Private Sub ComputeActualPower(ByRef detail As SampleSizeCalc.GEETADCR3GConDetailType)
        Dim weightedMean As Double
        Dim weights() As Double
        Dim weightedSquares, weightedDeviations, effectiveSize, varianceFactor As Double
        Dim groupIndex, index As Integer
        Dim criticalValue, noncentrality As Double
        Dim muSum As Double = ConstantTable2.ConstantKeyValue(5)

        weightedMean = ConstantTable2.ConstantKeyValue(5)
        ' Weights use slots 1 to G, and slot 0 is left unused. Each weight is a group's share of
        ' the total, so Ki = 33, 33, 34 gives weights 0.33, 0.33 and 0.34. When the total fails
        ' the guard, every weight takes the fallback constant, and the division by Ki(0) is
        ' skipped.
        ReDim weights(detail.G)
        For groupIndex = 1 To detail.G
            If detail.Ki(0) > ConstantTable2.ConstantKeyValue(5) Then
                weights(groupIndex) = detail.Ki(groupIndex) / detail.Ki(0)
            Else
                weights(groupIndex) = ConstantTable2.ConstantKeyValue(5)
            End If

            weightedMean = weightedMean + weights(groupIndex) * detail.Mu(groupIndex)
            muSum = muSum + detail.Mu(groupIndex)
        Next groupIndex
        ' meanMu is unweighted, unlike weightedMean. With G of zero this is a Double division, so
        ' it yields NaN or infinity instead of raising an error.
        Dim meanMu As Double = muSum / detail.G
        'Variance
        '-----------------------------------
        Dim sumSquares As Double = ConstantTable2.ConstantKeyValue(5)
        For index = 1 To detail.G
            sumSquares = sumSquares + (detail.Mu(index) - meanMu) ^ ConstantTable2.ConstantKeyValue(8)
        Next index
        ' The spread is divided by G rather than G-1, and for a single group it keeps the fallback
        ' constant.
        detail.SigmaM = ConstantTable2.ConstantKeyValue(5)
        If detail.G > 1 Then
            detail.SigmaM = Math.Sqrt(sumSquares / detail.G)
        End If
        '-----------------------------------
        Dim degreesOfFreedom As Integer = detail.G - 1
        '-----------------------------------
        Dim deviations(degreesOfFreedom) As Double
        For index = 1 To degreesOfFreedom
            deviations(index) = detail.Mu(index) - weightedMean
        Next index
        '-----------------------------------
        detail.Delta = detail.SigmaM / detail.Sigma

        weightedSquares = ConstantTable2.ConstantKeyValue(5)
        weightedDeviations = ConstantTable2.ConstantKeyValue(5)
        For index = 1 To degreesOfFreedom
            weightedSquares = weightedSquares + weights(index) * deviations(index) * deviations(index)
            weightedDeviations = weightedDeviations + weights(index) * deviations(index)
        Next index
        ' The last group never enters the deviation loops; it contributes only through this
        ' divisor. A last group truncated to no subjects has weight 0, and then
        ' weightedDeviations is 0 too, so the division is skipped.
        Dim varianceTerm As Double = weightedSquares
        If weights(detail.G) > ConstantTable2.ConstantKeyValue(5) Then varianceTerm += weightedDeviations * weightedDeviations / weights(detail.G)

        ' effectiveSize and varianceFactor both shrink by the same Miss-based factor, and
        ' varianceFactor also scales with Sigma twice.
        effectiveSize = (ConstantTable2.ConstantKeyValue(0) - detail.Miss) * detail.M
        varianceFactor = (detail.M * detail.M * detail.Rho + detail.M * (ConstantTable2.ConstantKeyValue(0) - detail.Rho)) * (ConstantTable2.ConstantKeyValue(0) - detail.Miss)
        varianceFactor *= detail.Sigma * detail.Sigma

        If varianceFactor > ConstantTable2.ConstantKeyValue(5) Then
            ' Doubling every Ki leaves the weights and varianceTerm unchanged but doubles Ki(0),
            ' so the noncentrality exactly doubles.
            Dim ratio As Double = effectiveSize * effectiveSize / varianceFactor * varianceTerm
            criticalValue = ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - detail.Alpha, CDbl(degreesOfFreedom))
            noncentrality = ratio * detail.Ki(0)
            detail.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralChiSquareCdf(criticalValue, CDbl(degreesOfFreedom), noncentrality)
        Else
            ' A varianceFactor that fails the guard, for example from Sigma of zero, skips the
            ' distribution calls and stores the fallback constant as the power.
            detail.ActualPower = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub
    ''' <summary>
    ''' Evaluates one candidate total per pass. Each candidate comes from the current bracket, which
    ''' starts at ConstantKeyValue(0) and ends at GlobalState.SampleSizeCeiling.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef detail As SampleSizeCalc.GEETADCR3GConDetailType, ByRef panel As PASS_2025.PanelFrm)
        Dim state As StatModels.BinInfo
        Dim range As Double
        Dim groupIndex, logMode As Integer
        Dim trialSize As Double

        FormNavigator.ClampToRange(state.StepLimit)
        With state

            .BinCount = ConstantTable2.ConstantHashValue(2)
            .BracketLow = ConstantTable2.ConstantKeyValue(0)
            .BracketHigh = GlobalState.SampleSizeCeiling
            ' SearchPass is incremented at the top of each pass, so the first trial is logged as
            ' pass 1.
            .SearchPass = 0

            While True
                .SearchPass += 1

                range = .BracketHigh - .BracketLow
                ' Once the range collapses, the lower bound is snapped to the upper one, so this
                ' trial is the last one unless .SearchDone intervenes.
                If range <= ConstantTable2.ConstantKeyValue(0) Then
                    .BracketLow = .BracketHigh
                    range = ConstantTable2.ConstantKeyValue(5)
                End If

                ' Wider brackets probe at a range-dependent scaling of the range above BracketLow.
                ' Only ranges below the smallest threshold use the truncated midpoint.
                If range > ConstantTable2.ConstantKeyValue(42) Then
                    trialSize = Fix(.BracketLow + range * ConstantTable2.ConstantKeyValue(43))
                ElseIf range > ConstantTable2.ConstantKeyValue(44) Then
                    trialSize = Fix(.BracketLow + range * ConstantTable2.ConstantKeyValue(45))
                ElseIf range > ConstantTable2.ConstantKeyValue(46) Then
                    trialSize = Fix(.BracketLow + range * ConstantTable2.ConstantKeyValue(47))
                Else
                    trialSize = Fix((.BracketLow + .BracketHigh) / ConstantTable2.ConstantKeyValue(8))
                End If

                ' Ki is reallocated on every trial, so allocations from the previous candidate
                ' never carry over.
                ReDim detail.Ki(detail.G)
                detail.Ki(0) = ConstantTable2.ConstantKeyValue(5)
                For groupIndex = 1 To detail.G
                    ' Fix truncates each share, so the group sizes can add up to less than the
                    ' trial. With R = 0.25, 0.25, 0.5 and a trial of 101, this gives 25, 25 and
                    ' 50, a total of 100 in Ki(0).
                    detail.Ki(groupIndex) = Math.Abs(-Fix(detail.Ri.R(groupIndex) * trialSize))
                    detail.Ki(0) += detail.Ki(groupIndex)
                Next groupIndex

                ComputeActualPower(detail)

                ' Power holds the target from detail, and Weight holds the achieved power just
                ' computed for this trial.
                .Power = detail.Power
                .Weight = detail.ActualPower
                .TrialValue = trialSize
                logMode = 0
                LogWriter.WriteBinLog(logMode, state, panel)

                ' The loop has no trial limit. Here only the collapsed-range branch moves .BracketLow,
                ' and the exit relies on the bounds meeting or on .SearchDone.
                If .BracketLow = .BracketHigh Or .SearchDone Then
                    Exit While
                End If

            End While

        End With

    End Sub

End Module
