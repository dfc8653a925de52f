' Computes result fields of a SolverState from parameters stored in the columns of a
' two-dimensional Double array. LoadState copies one column into the state. UpdateGap,
' EstimateOutput, EstimateCenter and EstimateLower then derive Gap, Output, Center and Lower from
' standard normal and F-distribution functions, and AdjustRatio transforms Center or Limit against
' Upper. SearchCenter and SearchLower call UpdateGap on trial values and write every pass to a
' PanelFrm; a table constant replaces the searched field when the iteration limit is reached. Each
' routine orders its labelled steps through integer keys that are XORed with ConstantTable2 values
' and matched in Select Case blocks, and every routine taking the state takes it ByRef.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module PanelSolver3
    ''' <summary>
    ''' Copies one column of values into state. The first index of values is a row number read from
    ''' ConstantTable2.ConstantHashValue and the second is column, so each column holds one
    ''' parameter set. Flags, Iteration, Tolerance and Damping come from table constants, not from
    ''' the array. Steps L4 to L9 run in the order the keys give. L10 is reached only from the
    ''' failed Lower test or by falling through L9, so the tail section always runs after them.
    ''' </summary>
    Private Sub LoadState(ByRef column As Integer, ByRef state As SolverState, ByRef values(,) As Double)
        Dim stepKey, dispatchKey, tailKey As Integer
        state.Flags = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(261)
        GoTo L2
L1:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(218)
        ' A dispatchKey that matches no case drops out of the Select into L2, which fetches a
        ' fresh key from SampleSizeCalculator2.NextKey and tries again; an unmatched stepKey
        ' resets dispatchKey to -15 instead.
        Select Case dispatchKey
            Case -165
                GoTo L3
            Case -164
                Select Case stepKey
                    Case -171
                        GoTo L4
                    Case -170
                        GoTo L5
                    Case -169
                        GoTo L6
                    Case -168
                        GoTo L7
                    Case -167
                        GoTo L8
                    Case -166
                        GoTo L9
                End Select
                dispatchKey = -15
                GoTo L1
            Case -163
                GoTo L0
        End Select
L2:
        dispatchKey = SampleSizeCalculator2.NextKey(77)
        GoTo L1
L3:
        stepKey = SampleSizeCalculator2.NextKey(70)
        dispatchKey = -9
        GoTo L1
L4:
        ' When Lower is already at or above the key-8 constant, the jump to L10 skips L9.
        ' Otherwise L9 overwrites Lower with that constant before falling into L10. Lower
        ' therefore ends no lower than that constant, provided this test comes after the read at
        ' L6.
        If Not (state.Lower < ConstantTable2.ConstantKeyValue(8)) Then
            GoTo L10
        End If
        stepKey = -4
        GoTo L0
L5:
        state.Gradient = values(ConstantTable2.ConstantHashValue(2), column)
        stepKey = -15
        GoTo L0
L6:
        state.Lower = values(ConstantTable2.ConstantHashValue(12), column)
        stepKey = Support.ValueSource.SeedKey(93)
        GoTo L0
L7:
        state.Iteration = ConstantTable2.ConstantHashValue(0)
        stepKey = -1
        GoTo L0
L8:
        state.Input = values(ConstantTable2.ConstantHashValue(1), column)
        stepKey = -16
        GoTo L0
L9:
        state.Lower = ConstantTable2.ConstantKeyValue(8)
L10:
        state.Upper = values(ConstantTable2.ConstantHashValue(7), column)
        GoTo L12
L11:
        ' The second dispatch sets the remaining fields one case at a time, and each case hands
        ' back a new key. Its only exit is the Return case, and an unmatched key falls into L12,
        ' which restarts it from ComputeSelectorCode.
        tailKey = tailKey Xor ConstantTable2.ConstantHashValue(527)
        Select Case tailKey
            Case -164
                ' Damping and Tolerance both receive the key-9 constant; in this module they are
                ' only passed on to LogWriter.WriteSearchLog.
                state.Damping = ConstantTable2.ConstantKeyValue(9)
                tailKey = -55
                GoTo L11
            Case -163
                state.Center = values(ConstantTable2.ConstantHashValue(15), column)
                tailKey = -9
                GoTo L11
            Case -162
                state.Limit = values(ConstantTable2.ConstantHashValue(8), column)
                tailKey = -10
                GoTo L11
            Case -161
                state.Tolerance = ConstantTable2.ConstantKeyValue(9)
                tailKey = HypothesisSolverA.MapCodeToValue(95)
                GoTo L11
            Case -160
                Return
        End Select
L12:
        tailKey = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo L11
    End Sub
    ''' <summary>
    ''' Computes Factor from the F distribution, then sets Gap to the key-0 constant less Factor and
    ''' copies Gap into Output. It does this only when Center and Limit are both strictly below the
    ''' key-0 constant. Otherwise mode 1 skips everything, and Gap, Factor and Output keep their
    ''' earlier values, which the search loops then log unchanged.
    ''' </summary>
    Private Sub UpdateGap(ByRef state As SolverState)
        Dim freedom, scale, quantile As Double
        Dim mode As Integer
        Dim ratio As Double
        Dim stepKey, branchKey, dispatchKey As Integer
        If state.Center < ConstantTable2.ConstantKeyValue(0) And state.Limit < ConstantTable2.ConstantKeyValue(0) Then
            mode = 0
        Else
            mode = 1
        End If
        If mode = 0 Then
            ' ratio starts as the Center term, and case -162 divides it by the matching Limit
            ' term. Because mode 0 needs Center and Limit strictly below the key-0 constant,
            ' neither inner denominator can be zero.
            ratio = ConstantTable2.ConstantKeyValue(0) + state.Upper * state.Center / (ConstantTable2.ConstantKeyValue(0) - state.Center)
            GoTo L6
L0:
            stepKey = stepKey Xor ConstantTable2.ConstantHashValue(262)
            GoTo L4
L1:
            branchKey = branchKey Xor ConstantTable2.ConstantHashValue(49)
            GoTo L3
L2:
            dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(527)
            Select Case dispatchKey
                Case -170
                    Select Case branchKey
                        Case -172
                            GoTo L5
                        Case -171
                            GoTo L6
                        Case -170
                            GoTo L7
                    End Select
                    dispatchKey = -2
                    GoTo L2
                Case -169
                    GoTo L4
                Case -168
                    GoTo L1
            End Select
L3:
            dispatchKey = Support.ValueSource.SeedKey(80)
            GoTo L2
L4:
            branchKey = Support.ValueSource.SeedKey(80)
            dispatchKey = -15
            GoTo L2
L5:
            ' Each case computes one value and returns a new key. quantile needs freedom and
            ' scale; Factor needs quantile and the finished ratio; Gap needs Factor. The keys must
            ' visit the cases in that dependency order for the result to mean anything.
            Select Case stepKey
                Case -164
                    state.Gap = ConstantTable2.ConstantKeyValue(0) - state.Factor
                    stepKey = VarianceMath.ResolveSelector(161)
                    GoTo L0
                Case -163
                    scale = state.Lower * (state.Upper - ConstantTable2.ConstantKeyValue(0))
                    stepKey = -58
                    GoTo L0
                Case -162
                    ratio /= ConstantTable2.ConstantKeyValue(0) + state.Upper * state.Limit / (ConstantTable2.ConstantKeyValue(0) - state.Limit)
                    stepKey = -8
                    GoTo L0
                Case -161
                    ' freedom and scale are both built from Lower and are passed as the second and
                    ' third arguments to both F-distribution calls, so the quantile and the CDF
                    ' use identical parameters.
                    freedom = state.Lower - ConstantTable2.ConstantKeyValue(0)
                    stepKey = -6
                    GoTo L0
                Case -160
                    state.Factor = ApproximationMath.FDistributionCdf(quantile * ratio, freedom, scale)
                    stepKey = -5
                    GoTo L0
                Case -159
                    quantile = ApproximationMath.FDistributionQuantile(state.Input, freedom, scale)
                    stepKey = -57
                    GoTo L0
                Case -158
                    ' Output receives Gap only through L8, which is reached from case -158.
                    GoTo L8
                Case Else
                    branchKey = -2
                    GoTo L1
            End Select
L6:
            stepKey = SampleSizeCalculator2.NextKey(78)
            branchKey = -3
            GoTo L1
L7:
            GoTo L0
L8:
            state.Output = state.Gap
        End If
    End Sub
    ''' <summary>
    ''' Output is replaced by StandardNormalCdf only when spread, both ratios, their quotient and
    ''' scaleRoot all pass their guards. Any failed guard jumps to L18.
    ''' </summary>
    Private Sub EstimateOutput(ByRef state As SolverState)
        Dim centerRatio, limitRatio, spread, scaleRoot, zScore As Double
        Dim logRatio As Double
        Dim stepKey, tailKey, dispatchKey, mode As Integer
        ' The standard normal quantile of Input is taken once, before dispatch, and later
        ' subtracted from the scaled log ratio to form zScore.
        Dim criticalValue As Double = ApproximationMath.StandardNormalQuantile(state.Input)
        GoTo L3
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(526)
        GoTo L2
L1:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(11)
        Select Case dispatchKey
            Case -162
                GoTo L3
            Case -161
                Select Case stepKey
                    Case -162
                        GoTo L4
                    Case -161
                        GoTo L5
                    Case -160
                        GoTo L6
                    Case -159
                        GoTo L7
                    Case -158
                        GoTo L8
                    Case -157
                        GoTo L9
                    Case -156
                        GoTo L10
                    Case -155
                        GoTo L11
                    Case -154
                        GoTo L12
                End Select
                dispatchKey = -1
                GoTo L1
            Case -160
                GoTo L0
        End Select
L2:
        dispatchKey = SampleSizeCalculator2.NextKey(70)
        GoTo L1
L3:
        stepKey = SampleSizeCalculator2.NextKey(77)
        dispatchKey = -63
        GoTo L1
L4:
        centerRatio = AdjustRatio(state.Center, state.Upper)
        stepKey = -52
        GoTo L0
L5:
        scaleRoot = state.Upper / spread
        stepKey = -55
        GoTo L0
L6:
        ' This step writes the key-5 constant into Output. If it runs before a guard fails, the
        ' caller sees that constant rather than its earlier Output.
        state.Output = ConstantTable2.ConstantKeyValue(5)
        stepKey = -51
        GoTo L0
L7:
        scaleRoot = System.Math.Sqrt(scaleRoot)
        stepKey = -53
        GoTo L0
L8:
        ' spread multiplies the key-8 constant by Upper and by Lower, each less the key-0
        ' constant. L5 divides Upper by spread and L7 takes the square root of that quotient, so
        ' scaleRoot is only meaningful when L8 runs before L5 and L5 before L7.
        spread = ConstantTable2.ConstantKeyValue(8) * (state.Upper - ConstantTable2.ConstantKeyValue(0)) * (state.Lower - ConstantTable2.ConstantKeyValue(0))
        stepKey = VarianceMath.ResolveSelector(154)
        GoTo L0
L9:
        ' Both transformed ratios must exceed the key-5 constant for mode 0. Otherwise L13 sets
        ' mode 1 and the routine ends without computing zScore.
        If Not (limitRatio > ConstantTable2.ConstantKeyValue(5) And centerRatio > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L13
        End If
        stepKey = -50
        GoTo L0
L10:
        limitRatio = AdjustRatio(state.Limit, state.Upper)
        stepKey = -54
        GoTo L0
L11:
        If Not (spread > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L18
        End If
        stepKey = -9
        GoTo L0
L12:
        mode = 0
        GoTo L14
L13:
        mode = 1
L14:
        If mode = 0 Then
            ' Only a quotient above the key-5 constant reaches Math.Log, which returns negative
            ' infinity for zero and NaN for a negative number; the log is then divided by the
            ' key-8 constant.
            logRatio = limitRatio / centerRatio
            If logRatio > ConstantTable2.ConstantKeyValue(5) Then
                logRatio = System.Math.Log(logRatio) / ConstantTable2.ConstantKeyValue(8)
                GoTo L16
L15:
                tailKey = tailKey Xor ConstantTable2.ConstantHashValue(526)
                Select Case tailKey
                    Case 161
                        If Not (scaleRoot > ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L18
                        End If
                        tailKey = 10
                        GoTo L15
                    Case 162
                        ' The scaleRoot test in case 161 protects this division only when the keys
                        ' reach that case first.
                        zScore = logRatio / scaleRoot - criticalValue
                        tailKey = 11
                        GoTo L15
                    Case 163
                        GoTo L17
                End Select
L16:
                tailKey = ConstantTable2.ConstantHashValue(25)
                GoTo L15
L17:
                state.Output = ApproximationMath.StandardNormalCdf(zScore)
            End If
        End If
L18:
    End Sub
    ''' <summary>
    ''' Searches for Center between the key-5 constant and Limit. On each pass it sets Center from
    ''' low and high, reruns UpdateGap and writes one log row to panel. If low is not below high,
    ''' the loop never starts and Center becomes the key-9 constant. Center gets that same constant
    ''' when the pass count reaches iterationLimit.
    ''' </summary>
    Private Sub SearchCenter(ByRef state As SolverState, ByRef panel As PASS_2025.PanelFrm)
        Dim low, high, midpoint As Double
        Dim iterationLimit As Integer
        Dim limitValue As Double
        Dim stepKey, loopKey, dispatchKey, repeatFlag As Integer
        ' logCode is read from hash index 1 here and from index 2 in SearchLower, and both
        ' routines pass it to WriteSearchLog.
        Dim logCode As Integer = ConstantTable2.ConstantHashValue(1)
        GoTo L3
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(238)
        GoTo L2
L1:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(218)
        Select Case dispatchKey
            Case 166
                GoTo L3
            Case 167
                Select Case stepKey
                    Case 164
                        GoTo L4
                    Case 165
                        GoTo L5
                    Case 166
                        GoTo L6
                    Case 167
                        GoTo L7
                    Case 168
                        GoTo L8
                    Case 169
                        GoTo L9
                    Case 170
                        GoTo L10
                End Select
                dispatchKey = 12
                GoTo L1
            Case 168
                GoTo L0
        End Select
L2:
        dispatchKey = ConstantTable2.ConstantHashValue(48)
        GoTo L1
L3:
        stepKey = ConstantTable2.ConstantHashValue(12)
        dispatchKey = 2
        GoTo L1
L4:
        ' limitValue carries iterationLimit as a Double so that FormNavigator.ClampToRange can
        ' adjust it. L7 converts it back with CInt, which rounds halves to even and throws
        ' OverflowException outside the Integer range.
        limitValue = iterationLimit
        stepKey = 13
        GoTo L0
L5:
        high = state.Limit
        stepKey = ConstantTable2.ConstantHashValue(1)
        GoTo L0
L6:
        low = ConstantTable2.ConstantKeyValue(5)
        stepKey = 0
        GoTo L0
L7:
        iterationLimit = CInt(limitValue)
        stepKey = 12
        GoTo L0
L8:
        FormNavigator.ClampToRange(limitValue)
        stepKey = 2
        GoTo L0
L9:
        If Not (low < high) Then
            GoTo L14
        End If
        stepKey = 15
        GoTo L0
L10:
        ' Iteration counts passes, starting from the key-0 hash value and rising by the key-1 hash
        ' value each pass. After the loop it is compared with iterationLimit; the loop itself
        ' never tests that limit.
        state.Iteration = ConstantTable2.ConstantHashValue(0)
        Do
            state.Iteration += ConstantTable2.ConstantHashValue(1)
            ' Once the bracket is no wider than GlobalState.NumericTolerance, low is pulled onto high, so the
            ' exit test at the end of the pass sees a zero width.
            If System.Math.Abs(high - low) <= GlobalState.NumericTolerance Then
                low = high
            End If
            ' Center is set before the dispatch so that UpdateGap in case 178 evaluates this
            ' candidate; case 175 copies it into midpoint for the log row.
            state.Center = (low + high) / ConstantTable2.ConstantKeyValue(8)
            GoTo L12
L11:
            loopKey = loopKey Xor ConstantTable2.ConstantHashValue(50)
            ' Cases 174 to 179 run in key order: log the pass, copy Center, run the exit test,
            ' refresh iterationLimit and call UpdateGap. In case 179, Continue Do jumps straight
            ' to the Loop While test with repeatFlag at zero, which ends the loop. L13 sets
            ' repeatFlag to 1 for another pass.
            Select Case loopKey
                Case 174
                    limitValue = iterationLimit
                    LogWriter.WriteSearchLog(state.Gradient, state.Gap, state.Factor, logCode, high, low, midpoint, state.Flags, state.Damping, state.Tolerance, state.Iteration, limitValue, panel)
                    loopKey = 29
                    GoTo L11
                Case 175
                    midpoint = state.Center
                    loopKey = 30
                    GoTo L11
                Case 176
                    ' When the width comparison with the masked ConstantHashValue(0) holds, the
                    ' negated If gives -1. OR-ing -1 with Flags and masking it with &HFFFFFFFFL as
                    ' a Long gives 4294967295, so Flags bits only count when that comparison
                    ' fails. A false overall result jumps to L13 and repeats the pass.
                    If Not (((-If(If(System.Math.Abs(low - high) < GlobalState.NumericTolerance, 1L, 0L) > (ConstantTable2.ConstantHashValue(0) And &HFFFFFFFFL), 1, 0) Or state.Flags) And &HFFFFFFFFL) > (ConstantTable2.ConstantHashValue(0) And &HFFFFFFFFL)) Then
                        GoTo L13
                    End If
                    loopKey = ConstantTable2.ConstantHashValue(9)
                    GoTo L11
                Case 177
                    iterationLimit = CInt(limitValue)
                    loopKey = 28
                    GoTo L11
                Case 178
                    UpdateGap(state)
                    loopKey = 2
                    GoTo L11
                Case 179
                    repeatFlag = 0
                    Continue Do
            End Select
L12:
            loopKey = ConstantTable2.ConstantHashValue(12)
            GoTo L11
L13:
            repeatFlag = 1
        Loop While repeatFlag <> 0
        ' Center keeps the last value only if the exit came in fewer passes than iterationLimit;
        ' otherwise the key-9 constant replaces it.
        If state.Iteration < iterationLimit Then
            GoTo L15
        End If
        state.Center = ConstantTable2.ConstantKeyValue(9)
        Return
L14:
        state.Center = ConstantTable2.ConstantKeyValue(9)
L15:
    End Sub
    ''' <summary>
    ''' Computes Center in closed form from the normal quantiles of Input and Gradient, from Upper
    ''' and Lower, and from the transformed Limit. Center is preset to the key-9 constant, so a
    ''' failure at any of the three guards (spread, the exponential of rootRatio, denominator)
    ''' leaves that value.
    ''' </summary>
    Private Sub EstimateCenter(ByRef state As SolverState)
        Dim inputBound, gradientBound, scaledSum, limitRatio, spread, rootRatio, scaledRatio, denominator As Double
        Dim stepKey, branchKey, dispatchKey As Integer
        state.Center = ConstantTable2.ConstantKeyValue(9)
        GoTo L6
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(238)
        GoTo L4
L1:
        branchKey = branchKey Xor ConstantTable2.ConstantHashValue(233)
        GoTo L3
L2:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(117)
        Select Case dispatchKey
            Case 170
                Select Case branchKey
                    Case -163
                        GoTo L5
                    Case -162
                        GoTo L6
                    Case -161
                        GoTo L7
                End Select
                ' A branchKey that matches none of the three cases goes to L8, which sets
                ' dispatchKey to 9 and re-enters the dispatch.
                GoTo L8
            Case 171
                GoTo L4
            Case 172
                GoTo L1
        End Select
L3:
        dispatchKey = ConstantTable2.ConstantHashValue(24)
        GoTo L2
L4:
        branchKey = SampleSizeCalculator2.NextKey(78)
        dispatchKey = 14
        GoTo L2
L5:
        Select Case stepKey
            Case 174
                ' If Upper or Lower equals the key-0 constant, spread is zero, and case 181 stops
                ' the routine before case 183 divides by it.
                spread = (state.Upper - ConstantTable2.ConstantKeyValue(0)) * (state.Lower - ConstantTable2.ConstantKeyValue(0))
                stepKey = 16
                GoTo L0
            Case 175
                If Not (denominator > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L11
                End If
                stepKey = ConstantTable2.ConstantHashValue(30)
                GoTo L0
            Case 176
                If Not (System.Math.Exp(rootRatio) > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L11
                End If
                stepKey = 17
                GoTo L0
            Case 177
                ' Raises the sum of the two normal quantiles to the power of the key-8 constant
                ' and scales it by Upper and that constant. Cases 184 and 179 must already have
                ' set both quantiles.
                scaledSum = ConstantTable2.ConstantKeyValue(8) * state.Upper * System.Math.Pow(inputBound + gradientBound, ConstantTable2.ConstantKeyValue(8))
                stepKey = 19
                GoTo L0
            Case 178
                denominator = scaledRatio - ConstantTable2.ConstantKeyValue(0) + state.Upper
                stepKey = 10
                GoTo L0
            Case 179
                gradientBound = ApproximationMath.StandardNormalQuantile(state.Gradient)
                stepKey = 20
                GoTo L0
            Case 180
                scaledRatio = limitRatio / System.Math.Exp(rootRatio)
                stepKey = 23
                GoTo L0
            Case 181
                If Not (spread > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L11
                End If
                stepKey = 18
                GoTo L0
            Case 182
                limitRatio = AdjustRatio(state.Limit, state.Upper)
                stepKey = 11
                GoTo L0
            Case 183
                ' Abs keeps the square root real even when scaledSum over spread is negative.
                ' rootRatio feeds both the exponential guard in case 176 and the divisor of
                ' limitRatio in case 180.
                rootRatio = System.Math.Sqrt(System.Math.Abs(scaledSum / spread))
                stepKey = 21
                GoTo L0
            Case 184
                inputBound = ApproximationMath.StandardNormalQuantile(state.Input)
                GoTo L9
            Case 185
                GoTo L10
            Case Else
                branchKey = -6
                GoTo L1
        End Select
L6:
        stepKey = ConstantTable2.ConstantHashValue(102)
        branchKey = -5
        GoTo L1
L7:
        GoTo L0
L8:
        dispatchKey = 9
        GoTo L2
L9:
        stepKey = 22
        GoTo L0
L10:
        ' This line is reached only after denominator passes case 175. For example, when
        ' scaledRatio equals the key-0 constant, the numerator is zero, so Center becomes zero.
        state.Center = (scaledRatio - ConstantTable2.ConstantKeyValue(0)) / denominator
L11:
    End Sub
    ''' <summary>
    ''' This search moves toward GlobalState.SampleSizeCeiling. On each pass it writes candidate into Lower,
    ''' calls UpdateGap and logs one row to the panel.
    ''' </summary>
    Private Sub SearchLower(ByRef state As SolverState, ByRef panel As PASS_2025.PanelFrm)
        ' current starts at the key-0 constant and target at GlobalState.SampleSizeCeiling, and
        ' each pass derives candidate from their difference.
        Dim current, target As Double
        Dim iterationLimit As Integer
        Dim limitValue, remaining As Double
        Dim stepSize, candidate, logged As Double
        Dim loopKey, stepKey, gapKey, repeatFlag As Integer
        Dim logCode As Integer = ConstantTable2.ConstantHashValue(2)
        GoTo L8
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(261)
        ' This routine dispatches directly on stepKey. The setup cases fill current, target and
        ' iterationLimit, case -170 passes limitValue through FormNavigator.ClampToRange, and case
        ' -165 holds the whole search loop.
        Select Case stepKey
            Case -170
                FormNavigator.ClampToRange(limitValue)
                GoTo L9
            Case -169
                current = ConstantTable2.ConstantKeyValue(0)
                stepKey = -2
                GoTo L0
            Case -168
                target = GlobalState.SampleSizeCeiling
                stepKey = -1
                GoTo L0
            Case -167
                limitValue = iterationLimit
                stepKey = -16
                GoTo L0
            Case -166
                iterationLimit = CInt(limitValue)
                stepKey = -3
                GoTo L0
            Case -165
                state.Iteration = ConstantTable2.ConstantHashValue(0)
                Do
                    state.Iteration += ConstantTable2.ConstantHashValue(1)
                    GoTo L2
L1:
                    gapKey = gapKey Xor ConstantTable2.ConstantHashValue(261)
                    Select Case gapKey
                        Case 163
                            ' When nothing remains, case 165 moves current onto target and case
                            ' 166 reaches L3, which resets remaining to the key-5 constant.
                            ' Otherwise the jump to L4 uses the computed remaining.
                            If Not (remaining <= ConstantTable2.ConstantKeyValue(0)) Then
                                GoTo L4
                            End If
                            gapKey = 3
                            GoTo L1
                        Case 164
                            remaining = target - current
                            gapKey = ConstantTable2.ConstantHashValue(15)
                            GoTo L1
                        Case 165
                            current = target
                            gapKey = 0
                            GoTo L1
                        Case 166
                            GoTo L3
                    End Select
L2:
                    gapKey = ConstantTable2.ConstantHashValue(2)
                    GoTo L1
L3:
                    remaining = ConstantTable2.ConstantKeyValue(5)
L4:
                    ' The ladder tests thresholds in the written order, and the first one that
                    ' remaining exceeds picks stepSize. For example, a remaining above both the
                    ' key-19 and key-10 constants takes the key-183 step, because the chain stops
                    ' at the first true test. If remaining exceeds no threshold, the step is the
                    ' key-0 constant.
                    stepSize = ConstantTable2.ConstantKeyValue(183)
                    If remaining > ConstantTable2.ConstantKeyValue(19) Then
                        stepSize = ConstantTable2.ConstantKeyValue(183)
                    ElseIf remaining > ConstantTable2.ConstantKeyValue(10) Then
                        stepSize = ConstantTable2.ConstantKeyValue(184)
                    ElseIf remaining > ConstantTable2.ConstantKeyValue(6) Then
                        stepSize = ConstantTable2.ConstantKeyValue(185)
                    ElseIf remaining > ConstantTable2.ConstantKeyValue(80) Then
                        stepSize = ConstantTable2.ConstantKeyValue(59)
                    ElseIf remaining > ConstantTable2.ConstantKeyValue(20) Then
                        stepSize = ConstantTable2.ConstantKeyValue(154)
                    ElseIf remaining > ConstantTable2.ConstantKeyValue(154) Then
                        stepSize = ConstantTable2.ConstantKeyValue(51)
                    Else
                        stepSize = ConstantTable2.ConstantKeyValue(0)
                    End If
                    ' A candidate beyond target is pulled back to target less the key-0 constant.
                    ' When current already equals target, the later check sets candidate to target
                    ' itself and overrides that pull-back.
                    candidate = current + stepSize
                    If candidate > target Then
                        candidate = target - ConstantTable2.ConstantKeyValue(0)
                    End If
                    If target = current Then
                        candidate = target
                    End If
                    ' logged fills the WriteSearchLog position that SearchCenter fills with
                    ' midpoint, while target and current take the high and low positions.
                    logged = candidate
                    GoTo L6
L5:
                    loopKey = loopKey Xor ConstantTable2.ConstantHashValue(11)
                    Select Case loopKey
                        Case 163
                            iterationLimit = CInt(limitValue)
                            loopKey = 5
                            GoTo L5
                        Case 164
                            ' This is the same exit rule as in SearchCenter, but the close test
                            ' here is exact equality of current and target, not a width below
                            ' GlobalState.NumericTolerance. Either that match or a set bit in Flags ends the
                            ' loop through the repeatFlag = 0 case.
                            If Not (((-If(If(current = target, 1L, 0L) > (ConstantTable2.ConstantHashValue(0) And &HFFFFFFFFL), 1, 0) Or state.Flags) And &HFFFFFFFFL) > (ConstantTable2.ConstantHashValue(0) And &HFFFFFFFFL)) Then
                                GoTo L7
                            End If
                            loopKey = 9
                            GoTo L5
                        Case 165
                            ' UpdateGap builds freedom and scale from Lower. They reflect this
                            ' pass's candidate only when case 165 runs before case 166.
                            state.Lower = candidate
                            loopKey = 7
                            GoTo L5
                        Case 166
                            UpdateGap(state)
                            loopKey = ConstantTable2.ConstantHashValue(8)
                            GoTo L5
                        Case 167
                            limitValue = iterationLimit
                            LogWriter.WriteSearchLog(state.Gradient, state.Gap, state.Factor, logCode, target, current, logged, state.Flags, state.Damping, state.Tolerance, state.Iteration, limitValue, panel)
                            loopKey = 2
                            GoTo L5
                        Case 168
                            repeatFlag = 0
                            Continue Do
                    End Select
L6:
                    loopKey = ConstantTable2.ConstantHashValue(7)
                    GoTo L5
L7:
                    repeatFlag = 1
                Loop While repeatFlag <> 0
                ' Lower keeps the final candidate only if the pass count stayed below
                ' iterationLimit; otherwise L10 writes the key-9 constant.
                If state.Iteration < iterationLimit Then
                    GoTo L11
                End If
                GoTo L10
        End Select
L8:
        stepKey = Support.ValueSource.SeedKey(83)
        GoTo L0
L9:
        stepKey = TrialBoundsThree.GetCaseValue(87)
        GoTo L0
L10:
        state.Lower = ConstantTable2.ConstantKeyValue(9)
L11:
    End Sub
    ''' <summary>
    ''' Computes Lower in closed form from the normal quantiles of Input and Gradient and from the
    ''' log of the Limit-to-Center ratio, and rounds it up. It then runs EstimateOutput on a copy of
    ''' the state to obtain the Output that the new Lower gives. L9 presets Lower to the key-9
    ''' constant, and that value stays if either ratio or their quotient fails its test.
    ''' </summary>
    Private Sub EstimateLower(ByRef state As SolverState)
        Dim gradientBound, scaledSum, centerRatio, limitRatio As Double
        Dim trial As SolverState
        Dim logRatio As Double
        Dim stepKey, tailKey, dispatchKey, mode As Integer
        Dim inputBound As Double = ApproximationMath.StandardNormalQuantile(state.Input)
        GoTo L3
L0:
        stepKey = stepKey Xor ConstantTable2.ConstantHashValue(236)
        GoTo L2
L1:
        dispatchKey = dispatchKey Xor ConstantTable2.ConstantHashValue(11)
        Select Case dispatchKey
            Case 162
                Select Case stepKey
                    Case 161
                        GoTo L4
                    Case 162
                        GoTo L5
                    Case 163
                        GoTo L6
                    Case 164
                        GoTo L7
                    Case 165
                        GoTo L8
                    Case 166
                        GoTo L9
                    Case 167
                        GoTo L10
                End Select
                GoTo L15
            Case 163
                GoTo L3
            Case 164
                GoTo L0
        End Select
L2:
        dispatchKey = ConstantTable2.ConstantHashValue(12)
        GoTo L1
L3:
        stepKey = ConstantTable2.ConstantHashValue(6)
        dispatchKey = 5
        GoTo L1
L4:
        scaledSum = ConstantTable2.ConstantKeyValue(8) * state.Upper * System.Math.Pow(inputBound + gradientBound, ConstantTable2.ConstantKeyValue(8))
        stepKey = 6
        GoTo L0
L5:
        limitRatio = AdjustRatio(state.Limit, state.Upper)
        stepKey = 5
        GoTo L0
L6:
        If Not (limitRatio > ConstantTable2.ConstantKeyValue(5) And centerRatio > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L11
        End If
        stepKey = 4
        GoTo L0
L7:
        gradientBound = ApproximationMath.StandardNormalQuantile(state.Gradient)
        stepKey = 2
        GoTo L0
L8:
        centerRatio = AdjustRatio(state.Center, state.Upper)
        stepKey = 1
        GoTo L0
L9:
        state.Lower = ConstantTable2.ConstantKeyValue(9)
        stepKey = ConstantTable2.ConstantHashValue(0)
        GoTo L0
L10:
        mode = 0
        GoTo L12
L11:
        mode = 1
L12:
        If mode <> 0 Then
            GoTo L18
        End If
        logRatio = limitRatio / centerRatio
        If Not (logRatio > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L18
        End If
        ' logRatio is reused here: it becomes Upper less the key-0 constant, times the log of the
        ' quotient raised to the key-8 power, and serves as the divisor of scaledSum in case -158.
        logRatio = (state.Upper - ConstantTable2.ConstantKeyValue(0)) * System.Math.Pow(System.Math.Log(logRatio), ConstantTable2.ConstantKeyValue(8))
        GoTo L14
L13:
        tailKey = tailKey Xor ConstantTable2.ConstantHashValue(262)
        Select Case tailKey
            Case -160
                EstimateOutput(trial)
                tailKey = -60
                GoTo L13
            Case -159
                ' SolverState holds only Double and Integer fields, so this assignment copies
                ' every field. EstimateOutput then writes only to trial, and just Output comes
                ' back to state at L17. The copy must follow case -158 for the trial to use the
                ' new Lower.
                trial = state
                tailKey = -57
                GoTo L13
            Case -158
                ' Math.Ceiling rounds the shifted quotient up to a whole number. For example, 12.2
                ' becomes 13, while an exact 12 stays 12.
                state.Lower = System.Math.Ceiling(scaledSum / logRatio + ConstantTable2.ConstantKeyValue(0))
                GoTo L16
            Case -157
                GoTo L17
        End Select
L14:
        tailKey = VarianceMath.ResolveSelector(161)
        GoTo L13
L15:
        dispatchKey = 2
        GoTo L1
L16:
        tailKey = VarianceMath.ResolveSelector(158)
        GoTo L13
L17:
        state.Output = trial.Output
L18:
    End Sub
    ''' <summary>
    ''' Inside the open interval between the key-5 and key-0 constants, returns the key-0 constant
    ''' plus (Dfrac less that constant) times Fracin, all over the key-0 constant less Fracin.
    ''' Outside that interval, including at either end, it returns the key-0 constant. The strict
    ''' upper bound keeps the denominator positive.
    ''' </summary>
    Private Function AdjustRatio(ByVal Fracin As Double, ByVal Dfrac As Double) As Double
        Dim result As Double = ConstantTable2.ConstantKeyValue(5)
        Dim m As Integer
        If Fracin > ConstantTable2.ConstantKeyValue(5) And Fracin < ConstantTable2.ConstantKeyValue(0) Then
            m = 0
        Else
            m = 1
        End If
        If m = 0 Then
            result = (ConstantTable2.ConstantKeyValue(0) + (Dfrac - ConstantTable2.ConstantKeyValue(0)) * Fracin) / (ConstantTable2.ConstantKeyValue(0) - Fracin)
        Else
            result = ConstantTable2.ConstantKeyValue(0)
        End If
        Return result
    End Function
    Private Enum StateSlot As Integer
        Start = 0
        Ready = 1
        Running = 2
        Paused = 3
        Stopped = 4
        Failed = 5
        Closed = 6
    End Enum
    ''' <summary>
    ''' Working record shared by the routines here. LoadState fills Input, Gradient, Lower, Upper,
    ''' Center and Limit from the array. UpdateGap writes Factor, Gap and Output, the Estimate
    ''' routines write Output, Center or Lower, and the searches count Iteration.
    ''' </summary>
    Private Structure SolverState
        Dim Input, Gradient, Output, Gap, Factor, Lower, Upper, Center, Limit As Double
        ''' <summary>
        ''' Flags is set once by LoadState and then feeds the exit test of both search loops and
        ''' every log row.
        ''' </summary>
        Dim Flags, Iteration As Integer
        Dim Tolerance, Damping As Double
    End Structure
End Module
