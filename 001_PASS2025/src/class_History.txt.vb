''' <summary>
''' Fills a two-proportion power record from one column of a shared numeric table, derives sample
''' sizes adjusted for clustering, and builds the label strings that describe the chosen test.
''' LoadP2Column is the hub. It copies rows of `data(,column)` into `p2`, calls ResolveRatioValue to
''' convert between a ratio and a value scaled by `p2.P2`, and writes derived numbers back into the
''' same column. It then runs ComputeClusterSizes once per group and resets per-test fields in
''' `pass`. BuildP2Titles works separately: it picks StringTable entries by option and direction and
''' concatenates them with the caller's label and unit text. Most routines move through labelled
''' blocks using state integers that are XORed with table constants, so the order in which those
''' blocks run is set by the table values, not by their order in the text.
''' </summary>
Friend Module PassPowerCalculator

    ''' <summary>
    ''' Converts between `ratio` and `value` relative to `p2`, depending on `selected` (copied from
    ''' `mode`). With 0, value becomes (ConstantKeyValue(0) − ratio)·p2, clamped against two bounds.
    ''' With 1, value copies ratio unchanged. With 2, ratio becomes value / p2. Each computation
    ''' runs only when `kind` equals ConstantHashValue(2). `mode` and `kind` are never assigned
    ''' here, so callers can pass shared locals for them safely.
    ''' </summary>
    Private Sub ResolveRatioValue(ByRef mode As Integer, ByRef kind As Integer, ByRef ratio As Double, ByRef p2 As Double, ByRef value As Double, ByRef status As Integer)
        Dim selected As Integer
        Dim complement As Double
        Dim outerState, stepState, finishState As Integer
        Dim isKnown As Integer

        ' The status is reset before anything else, so every early Return, and the path that skips
        ' a mismatched kind, reports ConstantHashValue(0) unless a bound check below changes it.
        status = ConstantTable2.ConstantHashValue(0)
        GoTo StartOuter
Dispatch:
        ' Each pass through Dispatch XORs outerState with ConstantHashValue(49). The seed from
        ' SeedKey(80) and the literals assigned in the cases decide which case is reached next.
        outerState = outerState Xor ConstantTable2.ConstantHashValue(49)
        Select Case outerState
            Case -172
                ' The mode is copied into a local before branching, so later code branches on
                ' `selected`, never on the ByRef `mode` itself.
                selected = mode
                GoTo MarkSelected
            Case -171
                ' The branch compares against the literals 0, 1 and 2, not against table
                ' constants. Callers that pass ConstantHashValue(n) reach a mode block only if
                ' that constant equals one of these literals.
                Select Case selected
                    Case 0
                        GoTo ModeZero
                    Case 1
                        GoTo ModeOne
                    Case 2
                        GoTo ModeTwo
                End Select
                ' A mode outside 0 to 2 reaches no conversion block; control goes back through the
                ' XOR dispatch instead.
                outerState = -3
                GoTo Dispatch
            Case -170
                Return
        End Select
StartOuter:
        outerState = Support.ValueSource.SeedKey(80)
        GoTo Dispatch
ModeZero:
        ' A ratio equal to the ConstantKeyValue(9) sentinel is passed through, so value also
        ' becomes the sentinel and no bound checks or status changes happen.
        If ratio = ConstantTable2.ConstantKeyValue(9) Then
            value = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' When the kind does not match, Done ends the sub with value and ratio unchanged and the
        ' status still at ConstantHashValue(0).
        If kind <> ConstantTable2.ConstantHashValue(2) Then GoTo Done
        ' Worked trace with ratio r and p2 p: value becomes (ConstantKeyValue(0) − r)·p, and the
        ' later recomputation ConstantKeyValue(0) − value/p gives r back when p is usable as a
        ' divisor. This keeps ratio and value consistent.
        complement = ConstantTable2.ConstantKeyValue(0) - ratio
        GoTo StartStep
StepDispatch:
        ' This chain holds the value computation, the ratio recomputation, the lower-bound test,
        ' the low replacement value ConstantKeyValue(29) and the jump to FlagLow. The seed
        ' ConstantHashValue(18) and the XOR key fix the order in which they run.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(49)
        Select Case stepState
            Case 163
                ' Only a value at or below ConstantKeyValue(5) stays in this chain. Any other
                ' value skips the low-side handling and goes straight to the upper-bound test.
                If Not (value <= ConstantTable2.ConstantKeyValue(5)) Then GoTo CheckUpper
                stepState = 13
                GoTo StepDispatch
            Case 164
                ratio = ConstantTable2.ConstantKeyValue(0) - value / p2
                stepState = 12
                GoTo StepDispatch
            Case 165
                ' `complement` is computed before the chain starts, so this product always uses
                ' the incoming ratio, not one recomputed inside the chain.
                value = complement * p2
                stepState = 8
                GoTo StepDispatch
            Case 166
                ' A value that fell at or below the lower bound is replaced by
                ' ConstantKeyValue(29) before the status is raised in FlagLow.
                value = ConstantTable2.ConstantKeyValue(29)
                stepState = ConstantTable2.ConstantHashValue(67)
                GoTo StepDispatch
            Case 167
                GoTo FlagLow
        End Select
StartStep:
        stepState = ConstantTable2.ConstantHashValue(18)
        GoTo StepDispatch
FlagLow:
        ' FlagLow falls straight into CheckUpper, so a value replaced on the low side is still
        ' tested against the upper bound.
        status = ConstantTable2.ConstantHashValue(1)
CheckUpper:
        ' A value below ConstantKeyValue(0) ends here unchanged. A value at or above it is
        ' replaced by ConstantKeyValue(96). The finish chain then sets the status to
        ' ConstantHashValue(2) and recomputes ratio from the replaced value, so the caller's ratio
        ' matches the clamped value.
        If Not (value >= ConstantTable2.ConstantKeyValue(0)) Then GoTo Done
        value = ConstantTable2.ConstantKeyValue(96)
        GoTo StartFinish
FinishDispatch:
        ' This chain uses its own XOR key, ConstantHashValue(116), and seed, ConstantHashValue(3),
        ' separate from the two chains above.
        finishState = finishState Xor ConstantTable2.ConstantHashValue(116)
        Select Case finishState
            Case 170
                status = ConstantTable2.ConstantHashValue(2)
                finishState = 12
                GoTo FinishDispatch
            Case 171
                ' Same formula as the step chain, applied after the upper clamp so that ratio
                ' reflects the replaced value rather than the original one.
                ratio = ConstantTable2.ConstantKeyValue(0) - value / p2
                finishState = 10
                GoTo FinishDispatch
            Case 172
                Return
        End Select
StartFinish:
        finishState = ConstantTable2.ConstantHashValue(3)
        GoTo FinishDispatch
ModeOne:
        ' Mode one also passes the sentinel through. Otherwise value takes ratio as is, with no
        ' scaling by p2 and no bound checks.
        If ratio = ConstantTable2.ConstantKeyValue(9) Then
            value = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        If kind <> ConstantTable2.ConstantHashValue(2) Then GoTo Done
        value = ratio
        Return
ModeTwo:
        ' `Or` evaluates both comparisons. If either p2 or value is the sentinel, no ratio can be
        ' derived.
        If p2 = ConstantTable2.ConstantKeyValue(9) Or value = ConstantTable2.ConstantKeyValue(9) Then
            isKnown = 0
        Else
            isKnown = 1
        End If
        If isKnown = 0 Then
            ' ratio is ByRef, so the caller's ratio field becomes the sentinel here.
            ratio = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' The sentinel check comes before the kind check, so an unknown p2 or value clears the
        ' caller's ratio even when the kind does not match.
        If kind <> ConstantTable2.ConstantHashValue(2) Then GoTo Done
        ' A p2 equal to ConstantKeyValue(5) is never used as a divisor. ZeroDivisor stores the
        ' sentinel in ratio instead.
        If p2 = ConstantTable2.ConstantKeyValue(5) Then GoTo ZeroDivisor
        ' Example: value 0.3 with p2 0.6 gives ratio 0.5. This is the inverse of the scaling used
        ' in mode zero.
        ratio = value / p2
        Return
MarkSelected:
        outerState = -2
        GoTo Dispatch
ZeroDivisor:
        ' ZeroDivisor falls through into Done, so the sentinel is the final ratio for this call.
        ratio = ConstantTable2.ConstantKeyValue(9)
Done:
    End Sub

    ''' <summary>
    ''' Loads one column of `data` into `p2` and resolves each group's paired ratio and value. It
    ''' writes derived rows back into the same column of the ByRef array, computes cluster-adjusted
    ''' sizes for both groups, and resets this test's entries in `pass`. `resultA` and `resultB` end
    ''' as the sentinel, and `status` and `stage` are set to ConstantHashValue(0) on entry.
    ''' </summary>
    Private Sub LoadP2Column(ByRef status As Integer, ByRef stage As Integer, ByRef column As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef p2 As PowerTypes.P2Type, ByRef data As Double(,), ByRef pass As PowerTypes.PassP2Type)
        Dim ratioStatus As Integer
        Dim clusterScale As Double
        Dim memberScale As Double
        Dim argB As Integer
        Dim argA As Integer
        Dim setupState, finishState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        stage = ConstantTable2.ConstantHashValue(0)
        p2.AltHypo = pass.AltHypo
        ' P2 must be loaded first, because the default on the next lines and every
        ' ResolveRatioValue call below use it.
        p2.P2 = data(ConstantTable2.ConstantHashValue(2), column)
        ' A sentinel in row ConstantHashValue(6) is replaced by P2. The array is ByRef, so the
        ' caller's table keeps this filled-in value.
        If data(ConstantTable2.ConstantHashValue(6), column) = ConstantTable2.ConstantKeyValue(9) Then
            data(ConstantTable2.ConstantHashValue(6), column) = p2.P2
        End If
        ' VEinput chooses the path. Zero runs the setup chain. ConstantHashValue(1) runs
        ' FromRatios. Any other nonzero value jumps to StoreValues and uses the P1H1/P1H0 fields
        ' already in `p2` as they stand.
        Dim veInput As Integer = pass.VEinput
        If veInput <> 0 Then
            If veInput = ConstantTable2.ConstantHashValue(1) Then GoTo FromRatios
            GoTo StoreValues
        End If
        argA = ConstantTable2.ConstantHashValue(0)
        GoTo StartSetup
SetupDispatch:
        ' Every case in this chain sets one of argA/argB just before a ResolveRatioValue call, and
        ' that call reads both. The mode each call receives therefore depends on the case order,
        ' which comes from the SelectConstant(70) seed XORed with ConstantHashValue(238).
        setupState = setupState Xor ConstantTable2.ConstantHashValue(238)
        Select Case setupState
            Case -167
                argA = ConstantTable2.ConstantHashValue(2)
                ' VB passes the array element itself by reference, so ResolveRatioValue can write
                ' a derived or sentinel ratio straight into the data table.
                ResolveRatioValue(argB, argA, data(ConstantTable2.ConstantHashValue(6), column), p2.P2, p2.P1H0.Value, ratioStatus)
                setupState = -5
                GoTo SetupDispatch
            Case -166
                argB = ConstantTable2.ConstantHashValue(0)
                setupState = -4
                GoTo SetupDispatch
            Case -165
                argB = ConstantTable2.ConstantHashValue(2)
                ResolveRatioValue(argA, argB, data(ConstantTable2.ConstantHashValue(1), column), p2.P2, p2.P1H1.Value, ratioStatus)
                ' The next state here comes from SeedKey(80) rather than a literal, so this step
                ' of the chain also depends on that table.
                setupState = Support.ValueSource.SeedKey(80)
                GoTo SetupDispatch
            Case -164
                argA = ConstantTable2.ConstantHashValue(2)
                ResolveRatioValue(argB, argA, p2.P1H0.Ratio, p2.P2, p2.P1H0.Value, ratioStatus)
                setupState = -59
                GoTo SetupDispatch
            Case -163
                argB = ConstantTable2.ConstantHashValue(2)
                ResolveRatioValue(argA, argB, p2.P1H1.Ratio, p2.P2, p2.P1H1.Value, ratioStatus)
                setupState = -6
                GoTo SetupDispatch
            Case -162
                argA = ConstantTable2.ConstantHashValue(2)
                setupState = -8
                GoTo SetupDispatch
            Case -161
                argB = ConstantTable2.ConstantHashValue(2)
                setupState = -7
                GoTo SetupDispatch
            Case -160
                GoTo StoreValues
        End Select
StartSetup:
        setupState = SampleSizeCalculator2.SelectConstant(70)
        GoTo SetupDispatch
FromRatios:
        ' argA and argB swap argument positions between calls, but every call here receives kind
        ' ConstantHashValue(2). The first two calls use mode ConstantHashValue(1) with ratios read
        ' from data rows ConstantHashValue(1) and ConstantHashValue(6), filling P1H1.Value and
        ' P1H0.Value.
        argA = ConstantTable2.ConstantHashValue(1)
        argB = ConstantTable2.ConstantHashValue(2)
        ResolveRatioValue(argA, argB, data(ConstantTable2.ConstantHashValue(1), column), p2.P2, p2.P1H1.Value, ratioStatus)
        argB = ConstantTable2.ConstantHashValue(1)
        argA = ConstantTable2.ConstantHashValue(2)
        ResolveRatioValue(argB, argA, data(ConstantTable2.ConstantHashValue(6), column), p2.P2, p2.P1H0.Value, ratioStatus)
        ' The second pair uses mode ConstantHashValue(2) to derive P1H1.Ratio and P1H0.Ratio from
        ' the values just filled. The order matters: running these first would divide stale
        ' values.
        argA = ConstantTable2.ConstantHashValue(2)
        argB = ConstantTable2.ConstantHashValue(2)
        ResolveRatioValue(argA, argB, p2.P1H1.Ratio, p2.P2, p2.P1H1.Value, ratioStatus)
        argB = ConstantTable2.ConstantHashValue(2)
        argA = ConstantTable2.ConstantHashValue(2)
        ResolveRatioValue(argB, argA, p2.P1H0.Ratio, p2.P2, p2.P1H0.Value, ratioStatus)
StoreValues:
        ' The resolved values are written back unconditionally. The complement rows below are
        ' updated only when the matching ratio is not the sentinel, so an unknown ratio leaves
        ' those rows untouched.
        data(ConstantTable2.ConstantHashValue(24), column) = p2.P1H1.Value
        If p2.P1H1.Ratio <> ConstantTable2.ConstantKeyValue(9) Then
            ' The row stores ConstantKeyValue(0) minus the ratio, the same complement
            ' ResolveRatioValue uses in mode zero.
            data(ConstantTable2.ConstantHashValue(4), column) = ConstantTable2.ConstantKeyValue(0) - p2.P1H1.Ratio
        End If
        data(ConstantTable2.ConstantHashValue(31), column) = p2.P1H0.Value
        If p2.P1H0.Ratio <> ConstantTable2.ConstantKeyValue(9) Then
            data(ConstantTable2.ConstantHashValue(18), column) = ConstantTable2.ConstantKeyValue(0) - p2.P1H0.Ratio
        End If
        p2.CovM = data(ConstantTable2.ConstantHashValue(3), column)
        p2.Alpha = data(ConstantTable2.ConstantHashValue(12), column)
        p2.Beta = data(ConstantTable2.ConstantHashValue(7), column)
        ' The sign of the ICC is dropped, so −0.05 becomes 0.05. Any magnitude at or above
        ' ConstantKeyValue(0) is replaced by ConstantKeyValue(98), and the adjusted value is
        ' written back to row ConstantHashValue(26) so the table matches p2.
        p2.ICC = Math.Abs(data(ConstantTable2.ConstantHashValue(26), column))
        If p2.ICC >= ConstantTable2.ConstantKeyValue(0) Then
            p2.ICC = ConstantTable2.ConstantKeyValue(98)
        End If
        data(ConstantTable2.ConstantHashValue(26), column) = p2.ICC
        GoTo StartFinish
FinishDispatch:
        ' The finish chain sets both scale locals, runs ComputeClusterSizes for each group, calls
        ' ComputeZCrit, derives Power, and resets this test's entries. Its order comes from the
        ' SelectConstant(78) seed XORed with ConstantHashValue(262). Because both cluster calls
        ' read clusterScale and memberScale, the cases that assign those locals must come earlier
        ' in the sequence for the scales to take effect.
        finishState = finishState Xor ConstantTable2.ConstantHashValue(262)
        Select Case finishState
            Case -169
                ' ComputeZCrit receives p2 after Alpha and Beta have been loaded from the column
                ' above.
                PowerCalculator13.ComputeZCrit(p2)
                finishState = -59
                GoTo FinishDispatch
            Case -168
                ' `pass.WhichTest` must be a valid index into `pass.T`. This case and the ActAlpha
                ' and Active cases all address the same entry.
                pass.T(pass.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
                finishState = -16
                GoTo FinishDispatch
            Case -167
                resultB = ConstantTable2.ConstantKeyValue(9)
                finishState = -61
                GoTo FinishDispatch
            Case -166
                pass.T(pass.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(5)
                finishState = -1
                GoTo FinishDispatch
            Case -165
                ' Group two reads inputs from rows ConstantHashValue(68) and ConstantHashValue(64)
                ' and writes K2, MM2, N2 and M2. Apart from these rows and targets it is identical
                ' to the group-one call, and shares the same scale locals.
                ComputeClusterSizes(data(ConstantTable2.ConstantHashValue(68), column), clusterScale, data(ConstantTable2.ConstantHashValue(64), column), memberScale, p2.ICC, p2.CovM, p2.K2, p2.MM2, p2.N2, p2.M2)
                finishState = -6
                GoTo FinishDispatch
            Case -164
                ComputeClusterSizes(data(ConstantTable2.ConstantHashValue(15), column), clusterScale, data(ConstantTable2.ConstantHashValue(8), column), memberScale, p2.ICC, p2.CovM, p2.K1, p2.MM1, p2.N1, p2.M1)
                finishState = -60
                GoTo FinishDispatch
            Case -163
                ' Power is derived from the Beta loaded earlier from row ConstantHashValue(7).
                ' That read always happens before this chain starts.
                p2.Power = ConstantTable2.ConstantKeyValue(0) - p2.Beta
                finishState = VarianceMath.ResolveSelector(158)
                GoTo FinishDispatch
            Case -162
                ' ConstantKeyValue(49) is the fallback scale. The other case sets clusterScale
                ' from row ConstantHashValue(41) instead, so whichever of the two runs last before
                ' the cluster calls is the one used.
                clusterScale = ConstantTable2.ConstantKeyValue(49)
                finishState = -8
                GoTo FinishDispatch
            Case -161
                memberScale = ConstantTable2.ConstantKeyValue(49)
                finishState = -5
                GoTo FinishDispatch
            Case -160
                ' memberScale likewise has two sources, row ConstantHashValue(120) or
                ' ConstantKeyValue(49), and the later assignment wins.
                memberScale = data(ConstantTable2.ConstantHashValue(120), column)
                finishState = -4
                GoTo FinishDispatch
            Case -159
                pass.T(pass.WhichTest).Active = ConstantTable2.ConstantHashValue(1)
                finishState = -3
                GoTo FinishDispatch
            Case -158
                ' Both results are set to the sentinel instead of being computed here.
                resultA = ConstantTable2.ConstantKeyValue(9)
                finishState = -2
                GoTo FinishDispatch
            Case -157
                clusterScale = data(ConstantTable2.ConstantHashValue(41), column)
                finishState = -57
                GoTo FinishDispatch
            Case -156
                Return
        End Select
StartFinish:
        finishState = SampleSizeCalculator2.SelectConstant(78)
        GoTo FinishDispatch
    End Sub

    ''' <summary>
    ''' Turns raw cluster and member inputs into a whole cluster count and a member count. It
    ''' applies minimums and optional scaling, then returns the total and the total divided by a
    ''' design effect built from the ICC and covM. All ten parameters are ByRef, but only clusters,
    ''' members, total and effective are assigned.
    ''' </summary>
    Private Sub ComputeClusterSizes(ByRef clusterInput As Double, ByRef clusterScale As Double, ByRef memberInput As Double, ByRef memberScale As Double, ByRef icc As Double, ByRef covM As Double, ByRef clusters As Double, ByRef members As Double, ByRef total As Double, ByRef effective As Double)
        Dim designEffect As Double
        Dim selectorState As Integer
        Dim routeState As Integer
        Dim dispatchState As Integer

        ' Int(−x) is the floor of −x, so this is the ceiling of the input in absolute value. 4.2
        ' gives Int(−4.2) = −5 and then 5; −4.2 gives Int(4.2) = 4.
        clusters = Math.Abs(Int(-clusterInput))
        GoTo LoadSelector
SelectorStep:
        ' Three state variables route control: selectorState chooses a CheckSelector case,
        ' routeState chooses a target label, and dispatchState drives the outer loop. Their seeds
        ' from TrialBoundsThree.GetCaseValue(87), SeedKey(93) and ConstantHashValue(25), plus the
        ' XOR keys, decide which blocks run.
        selectorState = selectorState Xor ConstantTable2.ConstantHashValue(218)
        GoTo RouteReset
RouteStep:
        routeState = routeState Xor ConstantTable2.ConstantHashValue(233)
        GoTo DispatchStart
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(218)
        Select Case dispatchState
            Case -168
                GoTo RouteReset
            Case -167
                Select Case routeState
                    Case 172
                        GoTo LoadSelector
                    Case 173
                        GoTo CheckSelector
                    Case 174
                        GoTo ReturnToSelector
                End Select
                dispatchState = -14
                GoTo Dispatch
            Case -166
                GoTo RouteStep
        End Select
DispatchStart:
        dispatchState = Support.ValueSource.SeedKey(93)
        GoTo Dispatch
RouteReset:
        routeState = ConstantTable2.ConstantHashValue(25)
        dispatchState = -16
        GoTo Dispatch
LoadSelector:
        selectorState = TrialBoundsThree.GetCaseValue(87)
        routeState = 10
        GoTo RouteStep
CheckSelector:
        ' CheckSelector holds the cluster-minimum test, the copy of memberInput into members, and
        ' the jump to MinimumClusters. members is assigned only in case −170, so any path reaching
        ' ClampMembers without it keeps the caller's incoming members value.
        Select Case selectorState
            Case -171
                ' Clusters already at or above ConstantKeyValue(0) skip the minimum and go
                ' straight to member clamping.
                If Not (clusters < ConstantTable2.ConstantKeyValue(0)) Then GoTo ClampMembers
                selectorState = -3
                GoTo SelectorStep
            Case -170
                members = memberInput
                selectorState = -1
                GoTo SelectorStep
            Case -169
                GoTo MinimumClusters
            Case Else
                routeState = 8
                GoTo RouteStep
        End Select
ReturnToSelector:
        GoTo SelectorStep
MinimumClusters:
        ' MinimumClusters raises the count to ConstantKeyValue(0) and falls through into
        ' ClampMembers, so both minimums are applied on this path.
        clusters = ConstantTable2.ConstantKeyValue(0)
ClampMembers:
        If members < ConstantTable2.ConstantKeyValue(0) Then
            members = ConstantTable2.ConstantKeyValue(0)
        End If
        ' A scale below ConstantKeyValue(5) acts as a multiplier of the rounded count. A scale at
        ' or above it replaces the count outright, using its absolute value. For example, with
        ' scale s and count k, the first case gives |s·k| and the second gives |s|.
        If clusterScale < ConstantTable2.ConstantKeyValue(5) Then
            clusters = Math.Abs(clusterScale * clusters)
        Else
            clusters = Math.Abs(clusterScale)
        End If
        ' The member count follows the same rule as the cluster count, with memberScale.
        If memberScale < ConstantTable2.ConstantKeyValue(5) Then
            members = Math.Abs(memberScale * members)
        Else
            members = Math.Abs(memberScale)
        End If
        ' When covM equals ConstantKeyValue(5), the design effect depends only on members and ICC.
        ' Otherwise the members are weighted by covM²·(clusters − ConstantKeyValue(0))/clusters
        ' plus ConstantKeyValue(0), so cluster count enters through the covM term.
        If covM = ConstantTable2.ConstantKeyValue(5) Then
            designEffect = ConstantTable2.ConstantKeyValue(0) + (members - ConstantTable2.ConstantKeyValue(0)) * icc
        Else
            designEffect = ConstantTable2.ConstantKeyValue(0) + ((covM * covM * (clusters - ConstantTable2.ConstantKeyValue(0)) / clusters + ConstantTable2.ConstantKeyValue(0)) * members - ConstantTable2.ConstantKeyValue(0)) * icc
        End If
        ' Worked example: 5 clusters of 4 members give a total of 20, and effective is 20 divided
        ' by the design effect above. Both are returned through the ByRef targets the caller
        ' supplied.
        total = clusters * members
        effective = total / designEffect
    End Sub

    ''' <summary>
    ''' Fills the title record for one output. The result depends on p2Option, on a direction index
    ''' computed as CInt(direction) − ConstantHashValue(1), and on useRatio, which picks the T7
    ''' symbol that is spliced into the T6 and T8 texts. Options 0 and 1 set only T1 in the Select
    ''' and then use the shared block after it. Any other option returns with only T9 cleared.
    ''' </summary>
    Private Sub BuildP2Titles(ByRef label As String, ByRef p2Option As Integer, ByRef direction As PASS_2025.Enums._AltHypoDirection2, ByRef unitIndex As Integer, ByRef useRatio As Integer, ByRef units As String(), ByRef titles As PowerTypes.PASSP2TitleType, Optional ByVal isAlternate As Boolean = False)
        Dim parts As String()
        Dim titleState As Integer
        Dim commonState As Integer

        ' T9 is cleared first so that an unsupported option leaves no stale unit text. Other
        ' fields keep their incoming values on those paths.
        titles.T9 = ""
        Select Case p2Option
            Case 0, 1
                titles.T1 = StringTable.GetString(911503)
            Case 2
                ' isAlternate changes only T1; the remaining option-2 titles are identical either
                ' way.
                If isAlternate Then
                    titles.T1 = StringTable.GetString(947990)
                Else
                    titles.T1 = StringTable.GetString(947979)
                End If
                titles.T2 = StringTable.GetString(947969)
                titles.T3 = StringTable.GetString(948068)
                titles.T4 = StringTable.GetString(948056)
                titles.T5 = label
                ' `units(unitIndex)` is read on every handled option, so unitIndex must be a valid
                ' index into units or an IndexOutOfRangeException is thrown.
                titles.T9 = StringTable.GetString(907680) & units(unitIndex)
                If useRatio = 0 Then
                    titles.T7 = StringTable.GetString(948033)
                Else
                    titles.T7 = StringTable.GetString(948035)
                End If
                ' Direction indices 0 and 1 share the same T8 and leave T6 as it was on entry. Any
                ' index outside the handled cases returns with T6 and T8 unchanged.
                Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        titles.T8 = StringTable.GetString(948147)
                        Return
                    Case 1
                        titles.T8 = StringTable.GetString(948147)
                        Return
                    Case 2
                        ' The pieces are placed at table-derived indices, and String.Concat joins
                        ' them in array order, treating any unfilled element as empty. The T8
                        ' array that follows fills the same slots except the final unit pair, so
                        ' T8 has no units suffix.
                        parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(948099)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(948192)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(948182)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(946270)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(946244)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(948192)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(948182)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(946270)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                        titles.T8 = String.Concat(parts)
                        Return
                    Case 4
                        ' For this direction T7 is replaced regardless of useRatio, and a second
                        ' symbol T7U is introduced.
                        titles.T7 = StringTable.GetString(946368)
                        GoTo TitleStart
TitleDispatch:
                        ' The T6 and T8 cases read titles.T7U, which is set in case −161. If that
                        ' case ran after them, they would splice in whatever T7U held on entry.
                        ' The order comes from SeedKey(74) and the ConstantHashValue(526) key.
                        titleState = titleState Xor ConstantTable2.ConstantHashValue(526)
                        Select Case titleState
                            Case -162
                                parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(948099)
                                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(939807)
                                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                                parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                                parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(939897)
                                parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                                parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                                parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                                titles.T6 = String.Concat(parts)
                                titleState = -56
                                GoTo TitleDispatch
                            Case -161
                                titles.T7U = StringTable.GetString(978505)
                                titleState = -10
                                GoTo TitleDispatch
                            Case -160
                                parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(946244)
                                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(939807)
                                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                                parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                                parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(939897)
                                parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                                titles.T8 = String.Concat(parts)
                                titleState = VarianceMath.ResolveSelector(163)
                                GoTo TitleDispatch
                            Case -159
                                Return
                        End Select
TitleStart:
                        titleState = Support.ValueSource.SeedKey(74)
                        GoTo TitleDispatch
                    Case 3
                        parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(975068)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(969061)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        ' T8 here is built by direct concatenation rather than a parts array, with
                        ' the same T7 symbol on both sides.
                        titles.T8 = StringTable.GetString(969146) & titles.T7 & StringTable.GetString(969061) & titles.T7
                        Return
                    Case Else
                        Return
                End Select
            Case 3
                titles.T1 = StringTable.GetString(969113)
                titles.T2 = StringTable.GetString(969202)
                titles.T3 = StringTable.GetString(969171)
                titles.T4 = StringTable.GetString(969159)
                titles.T5 = label
                titles.T9 = StringTable.GetString(907680) & units(unitIndex)
                ' Option 3 uses its own StringTable entries for the non-ratio T7 text, while
                ' sharing 948033 with option 2.
                If useRatio = 0 Then
                    titles.T7 = StringTable.GetString(948033)
                Else
                    titles.T7 = StringTable.GetString(969171)
                End If
                Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969312)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(969282)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        titles.T8 = StringTable.GetString(969385) & titles.T7 & StringTable.GetString(969282) & titles.T7
                        Return
                    Case 1
                        parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969367)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(969415)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        titles.T8 = StringTable.GetString(969514) & titles.T7 & StringTable.GetString(969415) & titles.T7
                        Return
                    Case 2
                        parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969367)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(969415)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(969583)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(969282)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969514)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(969415)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(969583)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(969282)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                        titles.T8 = String.Concat(parts)
                        Return
                    Case 4
                        ' This direction overwrites both T7 and T7U, so the useRatio choice made
                        ' above has no effect on the texts built here.
                        titles.T7 = StringTable.GetString(969652)
                        titles.T7U = StringTable.GetString(969637)
                        parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969367)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(968173)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(968153)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(969514)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(968173)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(968153)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                        titles.T8 = String.Concat(parts)
                        Return
                    Case 3
                        parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(968224)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(968202)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        ' This path builds T6 here and then jumps past the shared option 0/1 block
                        ' to FinishArcsine, which builds T8.
                        GoTo FinishArcsine
                    Case Else
                        Return
                End Select
            Case Else
                Return
        End Select

        ' Only options 0 and 1 reach this block, because every option-2 and option-3 path returns
        ' or jumps to FinishArcsine. T1 was set before the jump, and the rest is filled here.
        titles.T2 = StringTable.GetString(911609)
        titles.T3 = StringTable.GetString(911588)
        titles.T4 = StringTable.GetString(907591)
        titles.T5 = label
        titles.T9 = StringTable.GetString(907680) & units(unitIndex)
        If useRatio = 0 Then
            titles.T7 = StringTable.GetString(907814)
        Else
            titles.T7 = StringTable.GetString(911588)
        End If
        ' Same layout as the option 2 and 3 blocks: each direction builds T6 with a units suffix
        ' and T8 without one, using this block's own StringTable entries.
        Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
            Case 0
                parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(907800)
                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(907783)
                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                titles.T6 = String.Concat(parts)
                titles.T8 = StringTable.GetString(923607) & titles.T7 & StringTable.GetString(907783) & titles.T7
                Return
            Case 1
                parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(921632)
                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(921895)
                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(907887)
                parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                titles.T6 = String.Concat(parts)
                titles.T8 = StringTable.GetString(922476) & titles.T7 & StringTable.GetString(921895) & titles.T7
                Return
            Case 2
                parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(921632)
                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(921895)
                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(922441)
                parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(907783)
                parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                titles.T6 = String.Concat(parts)
                parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(922476)
                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(921895)
                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(922441)
                parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(907783)
                parts(ConstantTable2.ConstantHashValue(6)) = titles.T7
                titles.T8 = String.Concat(parts)
                Return
            Case 4
                titles.T7 = StringTable.GetString(922546)
                GoTo CommonStart
CommonDispatch:
                ' As in option 2, the T6 and T8 cases here read T7U, which is set in case 163. The
                ' ConstantHashValue(67) seed and the ConstantHashValue(50) key fix whether it is
                ' set in time.
                commonState = commonState Xor ConstantTable2.ConstantHashValue(50)
                Select Case commonState
                    Case 163
                        titles.T7U = StringTable.GetString(922551)
                        commonState = 8
                        GoTo CommonDispatch
                    Case 164
                        parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(921632)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(945155)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(945250)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(907887)
                        parts(ConstantTable2.ConstantHashValue(25)) = units(unitIndex)
                        titles.T6 = String.Concat(parts)
                        commonState = 9
                        GoTo CommonDispatch
                    Case 165
                        parts = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
                        parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(922476)
                        parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(945155)
                        parts(ConstantTable2.ConstantHashValue(12)) = titles.T7U
                        parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(945268)
                        parts(ConstantTable2.ConstantHashValue(15)) = titles.T7
                        parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(945250)
                        parts(ConstantTable2.ConstantHashValue(6)) = titles.T7U
                        titles.T8 = String.Concat(parts)
                        commonState = 10
                        GoTo CommonDispatch
                    Case 166
                        Return
                End Select
CommonStart:
                commonState = ConstantTable2.ConstantHashValue(67)
                GoTo CommonDispatch
            Case 3
                parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(945460)
                parts(ConstantTable2.ConstantHashValue(1)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(945425)
                parts(ConstantTable2.ConstantHashValue(12)) = titles.T7
                parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(947911)
                parts(ConstantTable2.ConstantHashValue(15)) = units(unitIndex)
                titles.T6 = String.Concat(parts)
                titles.T8 = StringTable.GetString(948011) & titles.T7 & StringTable.GetString(945425) & titles.T7
                Return
            Case Else
                Return
        End Select
FinishArcsine:
        ' Reached only through the GoTo from option 3's direction case 3. It completes the T8 that
        ' matches the T6 built there.
        titles.T8 = StringTable.GetString(968308) & titles.T7 & StringTable.GetString(968202) & titles.T7
    End Sub

    ''' <summary>
    ''' Integer-backed stage codes whose values are not in declaration order, with Finish at 22 as
    ''' the largest. Anything stored or compared should use these numbers, not the members'
    ''' positions.
    ''' </summary>
    Private Enum CalcStage As Integer
        Initialize = 1
        LoadPair = 2
        CheckBounds = 3
        Finish = 22
        Measure1 = 12
        Measure2 = 13
        CollectTail = 9
        ScaleRatio = 16
        ApplyDelta = 4
        ClampValue = 5
        StoreResult = 11
        Difference0 = 6
        Difference1 = 10
        RecordPower = 7
        ResetState = 8
    End Enum

End Module
