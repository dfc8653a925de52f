''' <summary>
''' Finds the smallest group size that reaches a requested power for a two-group comparison based on
''' a log effect ratio. Both solvers first grow a trial size by a constant factor until ComputePower
''' meets inputs.Power, then run a bounded refinement between the last failing and first passing
''' sizes. Every trial goes through ComputePower, which derives N, StdErrFactor and CalculatedPower
''' from the group sizes, Alpha, Sides and EffectRatio. On success the rounded-up size is written
''' back and power is recomputed for it. If no passing size appears, N1 or N2, Alpha and Power are
''' set to the no-result value. SolverField gives names to integer positions starting at zero.
''' </summary>
Module PowerSolver3
#Region "大数据"
    ''' <summary>
    ''' Finds the smallest first-group size N1 whose power reaches inputs.Power, setting the second
    ''' group N2 from N1 and ratio according to SizeRatioMode on every trial.
    ''' </summary>
    Private Sub SolveSampleSizeByRatio(ByVal ratio As Double, ByRef inputs As PassStructures.CurveInputs)
        ' lowerN starts at a constant that is never tested. If the first trial already passes, the
        ' refinement searches down to this starting value.
        Dim lowerN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim upperN As Double, trial As PassStructures.CurveInputs, found As Integer
        upperN = ConstantTable2.ConstantKeyValue(19)
        trial = inputs
        found = ConstantTable2.ConstantHashValue(0)
        ' Expansion is capped by a fixed iteration count as well as by
        ' GlobalState.SampleSizeCeiling, so the loop ends even if power never reaches the target.
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            trial.N1 = upperN
            ' N2 depends on N1 and must be recomputed for each trial. For example, with SizeRatioMode 1,
            ' N1 = 40 and ratio 0.5 give N2 = 20. Any other SizeRatioMode value keeps N2 as copied from
            ' inputs.
            Select Case trial.SizeRatioMode
                Case 0
                    trial.N2 = ratio
                Case 1
                    trial.N2 = trial.N1 * ratio
                Case 2
                    trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
            End Select
            ComputePower(trial)
            ' Compares with the caller's target, not the trial's own Power, so overwriting trial
            ' fields cannot move the goal.
            If trial.CalculatedPower >= inputs.Power Then
                upperN = trial.N1
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                ' A miss makes the tested size the new lower bound, and upperN grows by a constant
                ' factor for the next trial. After a pass, upperN holds a passing size and lowerN
                ' holds the last failing size.
                upperN = upperN * ConstantTable2.ConstantKeyValue(20)
                lowerN = trial.N1
            End If

            ' Gives up once even the failing size exceeds GlobalState.SampleSizeCeiling, leaving found unset.
            If lowerN > GlobalState.SampleSizeCeiling Then Exit For
        Next
        If found = ConstantTable2.ConstantHashValue(1) Then
            ' These starting powers stand until a trial on that side replaces them. The stop test
            ' at the end of each pass compares whichever values are current.
            Dim upperPower As Double = ConstantTable2.ConstantKeyValue(20)
            Dim lowerPower As Double = ConstantTable2.ConstantKeyValue(27)

            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Each pass tests a size derived from the current bounds. Depending on the result,
                ' that size replaces upperN or lowerN, so upperN only ever holds a size that met
                ' the target.
                trial.N1 = (lowerN + upperN) / ConstantTable2.ConstantKeyValue(8)
                Select Case trial.SizeRatioMode
                    Case 0
                        trial.N2 = ratio
                    Case 1
                        trial.N2 = trial.N1 * ratio
                    Case 2
                        trial.N2 = trial.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
                End Select
                ComputePower(trial)
                If trial.CalculatedPower >= inputs.Power Then
                    upperN = trial.N1
                    upperPower = trial.CalculatedPower
                Else
                    lowerN = trial.N1
                    lowerPower = trial.CalculatedPower
                End If
                ' Refinement stops early once the powers at the two bounds are closer than a
                ' constant tolerance, or otherwise after a fixed number of passes.
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next
            ' Rounds up to a whole count (37.2 becomes 38), then recomputes power and N2 so the
            ' returned values match the returned size.
            inputs.N1 = Math.Ceiling(upperN)
            Select Case inputs.SizeRatioMode
                Case 0
                    inputs.N2 = ratio
                Case 1
                    inputs.N2 = inputs.N1 * ratio
                Case 2
                    inputs.N2 = inputs.N1 * (ConstantTable2.ConstantKeyValue(10) - ratio) / ratio
            End Select
            ComputePower(inputs)
        Else
            ' Without a passing size, N1, Alpha and Power all get the no-result value. N2 and
            ' CalculatedPower keep whatever they held.
            inputs.N1 = ConstantTable2.ConstantKeyValue(9)
            inputs.Alpha = ConstantTable2.ConstantKeyValue(9)
            inputs.Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Same search as SolveSampleSizeByRatio, but holds N1 fixed and searches the second-group size
    ''' N2 directly.
    ''' </summary>
    Private Sub SolveSecondSampleSize(ByRef inputs As PassStructures.CurveInputs)
        Dim lowerN As Double = ConstantTable2.ConstantKeyValue(26)
        Dim upperN As Double, trial As PassStructures.CurveInputs, found As Integer
        upperN = ConstantTable2.ConstantKeyValue(19)
        ' This writes SizeRatioMode on the caller's inputs, not only on the trial copy.
        inputs.SizeRatioMode = ConstantTable2.ConstantHashValue(0)
        ' The trial starts from inputs after SizeRatioMode is set, so both carry the same mode. N1
        ' is never changed during this search.
        trial = inputs
        found = ConstantTable2.ConstantHashValue(0)
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            trial.N2 = upperN
            ComputePower(trial)
            If trial.CalculatedPower >= inputs.Power Then
                upperN = trial.N2
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                upperN = upperN * ConstantTable2.ConstantKeyValue(20)
                lowerN = trial.N2
            End If
            If lowerN > GlobalState.SampleSizeCeiling Then Exit For
        Next
        If found = ConstantTable2.ConstantHashValue(1) Then
            Dim upperPower As Double = ConstantTable2.ConstantKeyValue(20)
            Dim lowerPower As Double = ConstantTable2.ConstantKeyValue(27)
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Only N2 moves here, so ComputePower's ratio N1/N shrinks as N2 grows.
                trial.N2 = (lowerN + upperN) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(trial)
                If trial.CalculatedPower >= inputs.Power Then
                    upperN = trial.N2
                    upperPower = trial.CalculatedPower
                Else
                    lowerN = trial.N2
                    lowerPower = trial.CalculatedPower
                End If
                If upperPower - lowerPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next
            ' Rounds up as in the first solver, for example 52.1 becomes 53. Power is then
            ' recomputed so CalculatedPower matches the returned N2.
            inputs.N2 = Math.Ceiling(upperN)
            ComputePower(inputs)
        Else
            ' Unlike the first solver, the failure path overwrites N2 and leaves N1 unchanged.
            inputs.N2 = ConstantTable2.ConstantKeyValue(9)
            inputs.Alpha = ConstantTable2.ConstantKeyValue(9)
            inputs.Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Sub ComputePower(ByRef inputs As PassStructures.CurveInputs)
        Dim zAlpha As Double, ratio As Double, numer As Double, denom As Double, varRatio As Double
        Dim zLower As Double
        Dim adjAlpha As Double
        ' Sides selects how Alpha becomes the critical value zAlpha. For any Sides value other
        ' than 1, 2 or 3, zAlpha stays at zero.
        Select Case inputs.Sides
            Case 1
                adjAlpha = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                zAlpha = ApproximationMath.StandardNormalQuantile(adjAlpha)
            Case 2
                zAlpha = ApproximationMath.StandardNormalQuantile(inputs.Alpha)
            Case 3
                adjAlpha = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(adjAlpha)
        End Select
        ' N is rebuilt from the group sizes on every call, so callers only set N1 and N2. For
        ' example, N1 = 30 and N2 = 20 give N = 50 and ratio = 0.6. If both are zero, ratio
        ' becomes NaN, the denom guard below fails, and the no-result value follows.
        inputs.N = inputs.N1 + inputs.N2
        ratio = inputs.N1 / inputs.N
        numer = ConstantTable2.ConstantKeyValue(50) * (ConstantTable2.ConstantKeyValue(0) + inputs.arnx)
        ' The allocation term ratio times its complement sits in the denominator, so the
        ' denominator shrinks as one group dominates.
        denom = ConstantTable2.ConstantKeyValue(51) * ratio * (ConstantTable2.ConstantKeyValue(0) - ratio) * (ConstantTable2.ConstantKeyValue(0) - inputs.arnx)
        ' Guards the division and the square root. When the guard fails, StdErrFactor gets the no-result
        ' value and power is not computed.
        If denom > ConstantTable2.ConstantKeyValue(5) Then
            varRatio = numer / denom
            If varRatio > ConstantTable2.ConstantKeyValue(5) Then
                inputs.StdErrFactor = Math.Sqrt(varRatio)
            Else
                inputs.StdErrFactor = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            inputs.StdErrFactor = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Preset so any call that skips the power block returns the no-result value rather than a
        ' stale power from an earlier trial.
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' Math.Log needs EffectRatio to be positive.
        If inputs.StdErrFactor > ConstantTable2.ConstantKeyValue(5) And inputs.EffectRatio > ConstantTable2.ConstantKeyValue(5) Then
            Dim logEffect As Double = Math.Log(inputs.EffectRatio)
            Select Case inputs.Sides
                Case 1
                    ' Sides 1 takes the upper tail beyond the shifted critical value. The shift
                    ' grows with the square root of N, so larger samples raise power for a given
                    ' effect.
                    Dim zOne As Double = zAlpha - logEffect * Math.Sqrt(inputs.N) / inputs.StdErrFactor
                    inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zOne)
                Case 2
                    Dim zTwo As Double = zAlpha - logEffect * Math.Sqrt(inputs.N) / inputs.StdErrFactor
                    ' Sides 2 uses the lower tail directly, with the quantile of Alpha itself.
                    inputs.CalculatedPower = ApproximationMath.StandardNormalCdf(zTwo)
                Case 3
                    Dim zUpper As Double = zAlpha - logEffect * Math.Sqrt(inputs.N) / inputs.StdErrFactor
                    zLower = -zAlpha - logEffect * Math.Sqrt(inputs.N) / inputs.StdErrFactor
                    ' The swap keeps zLower at or above zUpper, so tailDiff is never negative. For
                    ' example, zUpper = 1.2 and zLower = -2.8 swap, and tailDiff becomes the
                    ' normal mass from -2.8 to 1.2.
                    If zLower < zUpper Then
                        NumericHelpers.SwapDoubleRefs(zLower, zUpper)
                    End If
                    Dim upperTail As Double = ApproximationMath.StandardNormalCdf(zUpper)
                    Dim tailDiff As Double = ApproximationMath.StandardNormalCdf(zLower) - upperTail
                    inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(0) - tailDiff
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Members count up from Origin = 0, so Power is 1, Alpha is 6, N is 10, N1 is 11 and Residual
    ''' is 16.
    ''' </summary>
    Private Enum SolverField As Integer
        Origin
        Power
        Drift
        Variance
        Horizon
        Strike
        Alpha
        Tenor
        Yield
        Dividend
        N
        N1
        Sigma
        Rate
        Carry
        StdDev
        Residual
    End Enum

#End Region
End Module
