''' <summary>
''' Turns one column of an input matrix into a Cox regression record, computes log-rank power for it
''' with a normal approximation, and derives a critical z value from alpha. ConvertLogRankInputs
''' fills cox from fixed rows of the column and, according to logRank.SolveFor, may replace Beta, N
''' or HR with table constants before setting Power. ComputeLogRankPower reads N, P1, HR, both
''' Deviation fields and cox.ZAlpha, so ZAlpha must be set before the call, and writes group sizes,
''' event counts, PowerTrial and BetaTrial. SolveCriticalValue produces a z value from alpha using
''' the AltHypo codes the power step branches on. Each procedure walks its steps through an integer
''' step variable that is XORed with a table value and matched against case labels.
''' </summary>
Module LogRankPowerCalculator2
    ''' <summary>
    ''' Resets status and iterations, then copies HR, Beta, P1, Deviation1, Deviation2, N and Alpha
    ''' from their rows of the given column into cox. Every row index comes from ConstantHashValue,
    ''' so a change to the matrix layout means changing those arguments. After the fields are read
    ''' the step sequence branches on SolveFor, and every listed SolveFor branch ends at SetPower,
    ''' so on those paths Power reflects the Beta left after any override.
    ''' </summary>
    Private Sub ConvertLogRankInputs(ByRef status As Integer, ByRef iterations As Integer, ByRef column As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef inputMatrix As Double(,), ByRef logRank As PowerTypes.PASSLogRankType)
        Dim solveFor As Integer
        Dim altHypothesis As Integer
        Dim fieldStep As Integer
        Dim routeStep As Integer
        Dim dispatchStep As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo StartFields
NextField:
        fieldStep = fieldStep Xor ConstantTable2.ConstantHashValue(637)
        GoTo ResetRoute
NextRoute:
        routeStep = routeStep Xor ConstantTable2.ConstantHashValue(49)
        GoTo ResetDispatch
Dispatch:
        dispatchStep = dispatchStep Xor ConstantTable2.ConstantHashValue(53)
        Select Case dispatchStep
            Case 184
                GoTo ResetRoute
            Case 185
                Select Case routeStep
                    Case 177
                        GoTo ReadField
                    Case 178
                        GoTo StartFields
                    Case 179
                        GoTo RepeatField
                End Select
                dispatchStep = 22
                GoTo Dispatch
            Case 186
                GoTo NextRoute
        End Select
ResetDispatch:
        dispatchStep = ConstantTable2.ConstantHashValue(86)
        GoTo Dispatch
ResetRoute:
        routeStep = ConstantTable2.ConstantHashValue(66)
        dispatchStep = 20
        GoTo Dispatch
ReadField:
        Select Case fieldStep
            Case 177
                cox.HR = inputMatrix(ConstantTable2.ConstantHashValue(15), column)
                fieldStep = 14
                GoTo NextField
            Case 178
                cox.Beta = inputMatrix(ConstantTable2.ConstantHashValue(1), column)
                fieldStep = 1
                GoTo NextField
            Case 179
                solveFor = logRank.SolveFor
                fieldStep = ConstantTable2.ConstantHashValue(48)
                GoTo NextField
            Case 180
                cox.P1 = inputMatrix(ConstantTable2.ConstantHashValue(7), column)
                fieldStep = 9
                GoTo NextField
            Case 181
                ' SolveFor is taken relative to ConstantHashValue(1): offset 0 replaces Beta,
                ' offset 2 replaces N, offset 4 replaces HR, and offsets 1 and 3 keep every matrix
                ' value and only derive Power. Any other SolveFor falls out of this Select and
                ' resumes the field sequence.
                Select Case solveFor - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo SetBeta
                    Case 1
                        GoTo SetPower
                    Case 2
                        GoTo SetSampleSize
                    Case 3
                        GoTo SetPower
                    Case 4
                        GoTo SetHazardRatio
                End Select
                fieldStep = 3
                GoTo NextField
            Case 182
                cox.Deviation1 = inputMatrix(ConstantTable2.ConstantHashValue(8), column)
                fieldStep = 15
                GoTo NextField
            Case 183
                cox.Deviation2 = inputMatrix(ConstantTable2.ConstantHashValue(6), column)
                fieldStep = 11
                GoTo NextField
            Case 184
                cox.N = inputMatrix(ConstantTable2.ConstantHashValue(12), column)
                fieldStep = 12
                GoTo NextField
            Case 185
                cox.Alpha = inputMatrix(ConstantTable2.ConstantHashValue(2), column)
                fieldStep = 0
                GoTo NextField
            Case 186
                iterations = ConstantTable2.ConstantHashValue(0)
                fieldStep = 10
                GoTo NextField
            Case 187
                GoTo SetPower
            Case Else
                routeStep = 25
                GoTo NextRoute
        End Select
StartFields:
        fieldStep = ConstantTable2.ConstantHashValue(2)
        routeStep = 24
        GoTo NextRoute
RepeatField:
        GoTo NextField
SetBeta:
        ' On this path the Beta read from the matrix is discarded for a table constant, so the
        ' Power derived next comes from that constant rather than from the input column.
        cox.Beta = ConstantTable2.ConstantKeyValue(11)
        GoTo SetPower
SetSampleSize:
        ' The N read from the matrix is overwritten here; ComputeLogRankPower later derives N1 and
        ' N2 from whatever N holds, so this constant sizes both groups.
        cox.N = ConstantTable2.ConstantKeyValue(10)
        GoTo SetPower
SetHazardRatio:
        ' HR depends on AltHypo relative to ConstantHashValue(1): offset 0 uses one constant,
        ' offsets 1 and 2 share another, and any other AltHypo keeps the HR read from the matrix.
        ' Control then falls through into SetPower.
        altHypothesis = logRank.AltHypo
        Select Case altHypothesis - ConstantTable2.ConstantHashValue(1)
            Case 0
                cox.HR = ConstantTable2.ConstantKeyValue(33)
            Case 1
                cox.HR = ConstantTable2.ConstantKeyValue(11)
            Case 2
                cox.HR = ConstantTable2.ConstantKeyValue(11)
        End Select
SetPower:
        ' Power is the complement of Beta against ConstantKeyValue(0), the same constant
        ' ComputeLogRankPower uses as the upper clamp for PowerTrial and to derive BetaTrial, so
        ' the input pair and the trial pair follow one convention.
        cox.Power = ConstantTable2.ConstantKeyValue(0) - cox.Beta
    End Sub

    ''' <summary>
    ''' Derives group sizes, proportions and expected events from N, P1 and the two Deviation
    ''' fields, forms an effect statistic from the log hazard ratio, and maps it to a power through
    ''' StandardNormalCdf. The step sequence has to produce N2 before Events2, proportion1 before
    ''' proportion2, and both proportions before eventProbability, because each formula reads
    ''' earlier results; a reordered calcStep chain would read the zeros the locals start with.
    ''' </summary>
    Private Sub ComputeLogRankPower(ByRef cox As PowerTypes.CoxRegType, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim proportion1 As Double
        Dim proportion2 As Double
        Dim logHazard As Double
        Dim eventProbability As Double
        Dim altHypothesis As Integer
        Dim zEffect As Double
        Dim tailArgument As Double
        Dim calcStep As Integer
        Dim routeStep As Integer
        Dim powerStep As Integer

        ' Fix truncates toward zero and N2 is later taken as N - N1, so the two groups add back to
        ' N; for example N = 101 and P1 = 0.5 give N1 = 50 and N2 = 51.
        cox.N1 = Fix(cox.N * cox.P1)
        GoTo StartCalc
NextCalc:
        calcStep = calcStep Xor ConstantTable2.ConstantHashValue(53)
        GoTo ResetRoute
Route:
        routeStep = routeStep Xor ConstantTable2.ConstantHashValue(49)
        Select Case routeStep
            Case 176
                GoTo StartCalc
            Case 177
                Select Case calcStep
                    Case 170
                        GoTo ClearLogHazard
                    Case 171
                        GoTo ComputeEventProbability
                    Case 172
                        GoTo ComputeLogHazard
                    Case 173
                        GoTo ComputeProportion1
                    Case 174
                        GoTo ComputeEvents1
                    Case 175
                        GoTo CheckHazardRatio
                    Case 176
                        GoTo ComputeTotalEvents
                    Case 177
                        GoTo ComputeN2
                    Case 178
                        GoTo ComputeProportion2
                    Case 179
                        GoTo ComputeEvents2
                    Case 180
                        GoTo FinishCalc
                End Select
                routeStep = 27
                GoTo Route
            Case 178
                GoTo NextCalc
        End Select
ResetRoute:
        routeStep = ConstantTable2.ConstantHashValue(66)
        GoTo Route
StartCalc:
        calcStep = ConstantTable2.ConstantHashValue(9)
        routeStep = 25
        GoTo Route
ClearLogHazard:
        logHazard = ConstantTable2.ConstantKeyValue(5)
        calcStep = 5
        GoTo NextCalc
ComputeEventProbability:
        ' A weighted average of the two Deviation values by group proportion; with proportions 0.4
        ' and 0.6, Deviation1 = 0.5 and Deviation2 = 0.7 it gives 0.2 + 0.42 = 0.62.
        eventProbability = proportion1 * cox.Deviation1 + proportion2 * cox.Deviation2
        calcStep = 0
        GoTo NextCalc
ComputeLogHazard:
        ' Math.Log returns negative infinity for zero and NaN for a negative ratio;
        ' CheckHazardRatio is the step that diverts ratios failing its test away from this
        ' formula.
        logHazard = Math.Log(cox.HR)
        calcStep = 26
        GoTo NextCalc
ComputeProportion1:
        proportion1 = cox.N1 / cox.N
        calcStep = 28
        GoTo NextCalc
ComputeEvents1:
        cox.Events1 = cox.Deviation1 * cox.N1
        calcStep = 29
        GoTo NextCalc
CheckHazardRatio:
        ' A ratio failing this test jumps straight to UseDefaultLogHazard and then ComputeEffect,
        ' so any calc steps not yet run in the sequence are skipped for that input.
        If Not (cox.HR > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo UseDefaultLogHazard
        End If
        calcStep = 2
        GoTo NextCalc
ComputeTotalEvents:
        cox.Events = cox.Events1 + cox.Events2
        calcStep = 1
        GoTo NextCalc
ComputeN2:
        cox.N2 = cox.N - cox.N1
        calcStep = 3
        GoTo NextCalc
ComputeProportion2:
        proportion2 = ConstantTable2.ConstantKeyValue(0) - proportion1
        calcStep = ConstantTable2.ConstantHashValue(7)
        GoTo NextCalc
ComputeEvents2:
        cox.Events2 = cox.Deviation2 * cox.N2
        calcStep = 30
        GoTo NextCalc
FinishCalc:
        GoTo ComputeEffect
UseDefaultLogHazard:
        ' Replaces the log hazard with a constant so the effect statistic is still computed when
        ' HR cannot be logged.
        logHazard = ConstantTable2.ConstantKeyValue(0)
ComputeEffect:
        ' The effect is the square root of the squared log hazard times both proportions, the
        ' event probability and N; Abs keeps Math.Sqrt from returning NaN when a negative factor,
        ' such as a negative Deviation, makes the product negative.
        zEffect = Math.Sqrt(Math.Abs(logHazard * logHazard * proportion1 * proportion2 * eventProbability * cox.N))
        GoTo StartPower
DispatchPower:
        powerStep = powerStep Xor ConstantTable2.ConstantHashValue(218)
        Select Case powerStep
            Case 182
                ' LowerPower is chosen for AltHypo equal to ConstantHashValue(2), UpperPower for
                ' ConstantHashValue(1), and any other value reaches TwoSidedPower; a zEffect
                ' failing the comparison with ConstantKeyValue(5), including a NaN one, goes to
                ' NoPower instead.
                If altHypothesis = ConstantTable2.ConstantHashValue(2) Then
                    GoTo LowerPower
                End If
                powerStep = 16
                GoTo DispatchPower
            Case 183
                altHypothesis = logRank.AltHypo
                powerStep = 19
                GoTo DispatchPower
            Case 184
                If Not (zEffect >= ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo NoPower
                End If
                powerStep = ConstantTable2.ConstantHashValue(102)
                GoTo DispatchPower
            Case 185
                If altHypothesis = ConstantTable2.ConstantHashValue(1) Then
                    GoTo UpperPower
                End If
                powerStep = 28
                GoTo DispatchPower
            Case 186
                GoTo TwoSidedPower
        End Select
StartPower:
        powerStep = ConstantTable2.ConstantHashValue(64)
        GoTo DispatchPower
UpperPower:
        tailArgument = zEffect - cox.ZAlpha
        cox.PowerTrial = ApproximationMath.StandardNormalCdf(tailArgument)
        GoTo ClampPower
LowerPower:
        ' This branch adds ZAlpha where the others subtract it, matching SolveCriticalValue, which
        ' passes alpha itself rather than its complement to the quantile function for the same
        ' AltHypo value.
        tailArgument = zEffect + cox.ZAlpha
        cox.PowerTrial = ApproximationMath.StandardNormalCdf(tailArgument)
        GoTo ClampPower
TwoSidedPower:
        tailArgument = zEffect - cox.ZAlpha
        cox.PowerTrial = ApproximationMath.StandardNormalCdf(tailArgument)
ClampPower:
        ' PowerTrial is clamped between ConstantKeyValue(5) and ConstantKeyValue(0) so
        ' approximation error cannot leave that range, and BetaTrial is then taken as its
        ' complement.
        If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
        Return
NoPower:
        ' Sets the trial pair to the far end from any clamped result: BetaTrial at the upper
        ' constant and PowerTrial at the lower one.
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' Picks a tail probability from alpha by AltHypo and converts it to a z value with
    ''' StandardNormalQuantile. AltHypo equal to ConstantHashValue(1) uses the complement of alpha,
    ''' ConstantHashValue(2) uses alpha itself, and every other code divides alpha by
    ''' ConstantKeyValue(8) before taking the complement. alpha is only read, and zValue is written
    ''' on every path.
    ''' </summary>
    Private Sub SolveCriticalValue(ByRef alpha As Double, ByRef zValue As Double, ByRef logRank As PowerTypes.PASSLogRankType)
        Dim probability As Double
        Dim altHypothesis As Integer = logRank.AltHypo
        Dim branchStep As Integer
        Dim routeStep As Integer
        Dim dispatchStep As Integer

        GoTo StartBranch
NextBranch:
        branchStep = branchStep Xor ConstantTable2.ConstantHashValue(681)
        GoTo ResetRoute
NextRoute:
        routeStep = routeStep Xor ConstantTable2.ConstantHashValue(52)
        GoTo ResetDispatch
Dispatch:
        dispatchStep = dispatchStep Xor ConstantTable2.ConstantHashValue(678)
        Select Case dispatchStep
            Case 180
                GoTo ResetRoute
            Case 181
                Select Case routeStep
                    Case 183
                        GoTo ChooseBranch
                    Case 184
                        GoTo StartBranch
                    Case 185
                        GoTo RepeatBranch
                End Select
                dispatchStep = 1
                GoTo Dispatch
            Case 182
                GoTo NextRoute
        End Select
ResetDispatch:
        dispatchStep = ConstantTable2.ConstantHashValue(0)
        GoTo Dispatch
ResetRoute:
        routeStep = ConstantTable2.ConstantHashValue(66)
        dispatchStep = 3
        GoTo Dispatch
ChooseBranch:
        Select Case branchStep
            Case 179
                If altHypothesis = ConstantTable2.ConstantHashValue(2) Then
                    GoTo LowerTail
                End If
                branchStep = 3
                GoTo NextBranch
            Case 180
                If altHypothesis = ConstantTable2.ConstantHashValue(1) Then
                    GoTo UpperTail
                End If
                branchStep = 5
                GoTo NextBranch
            Case 181
                GoTo BothTails
            Case Else
                routeStep = 21
                GoTo NextRoute
        End Select
StartBranch:
        branchStep = ConstantTable2.ConstantHashValue(2)
        routeStep = 20
        GoTo NextRoute
RepeatBranch:
        GoTo NextBranch
UpperTail:
        probability = ConstantTable2.ConstantKeyValue(0) - alpha
        GoTo Solve
LowerTail:
        probability = alpha
        GoTo Solve
BothTails:
        ' This two-sided formula is the same one ComputeWinRatioPower uses, so both calculators
        ' derive the same critical value from one alpha.
        probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
Solve:
        zValue = ApproximationMath.StandardNormalQuantile(probability)
    End Sub
End Module
