' Evaluates three numerical helpers. ControlChartC4 turns a degrees value into a square-root
' factor times a running product. StandardDistributionQuantile routes x to one of several
' transforms chosen by a kind code. OwensT evaluates a two-argument function by a short series, a
' fixed-node weighted sum, or ConstantKeyValue(5), depending on how large its arguments are, and
' may then rebuild the result from StandardNormalCdf values. Each method runs local state
' machines: a state word is XORed with a ConstantHashValue key and the result selects the next
' case, so the run order is fixed by those keys and by the state each case stores. All state is
' held in locals and ByRef parameters, and the coefficients come from ConstantTable2 lookups.
Imports System.Math

Partial Friend Module ApproximationMath

    ''' <summary>
    ''' For degrees below ConstantKeyValue(8) this returns ConstantKeyValue(5), and for degrees
    ''' exactly equal to it Sqrt(ConstantKeyValue(10447)). For any larger degrees it returns
    ''' Sqrt(ConstantKeyValue(8)/(degrees - ConstantKeyValue(0))) times a product built by one of
    ''' two loops. degrees is passed ByRef but is only read.
    ''' </summary>
    Public Function ControlChartC4(ByRef degrees As Double) As Double

        Dim counter As Double, product As Double, baseValue As Double, rounded As Double, upperLimit As Double
        Dim half As Double, limit As Double
        ' Three state words drive the dispatch. firstState picks the arithmetic step in RunStep,
        ' secondState picks SeedState, RunStep or Advance, and thirdState picks the branch inside
        ' Dispatch. Each word is XORed with its own key before it is tested, so the case labels
        ' are post-XOR values and renumbering a case changes the flow.
        Dim firstState As Integer, secondState As Integer, thirdState As Integer

        If degrees = ConstantTable2.ConstantKeyValue(8) Then
            ControlChartC4 = Sqrt(ConstantTable2.ConstantKeyValue(10447))
        ElseIf degrees < ConstantTable2.ConstantKeyValue(8) Then
            ControlChartC4 = ConstantTable2.ConstantKeyValue(5)
        Else
            ' half measures how far degrees is above ConstantKeyValue(8) in units of
            ' ConstantKeyValue(8); for example, degrees equal to 5 times ConstantKeyValue(8) gives
            ' half = 4. Whether half is a whole number decides which product loop runs.
            half = (degrees - ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
            GoTo SeedState
NextFirst:
            firstState = firstState Xor ConstantTable2.ConstantHashValue(681)
            GoTo LoadSecond
NextSecond:
            secondState = secondState Xor ConstantTable2.ConstantHashValue(52)
            GoTo ResetThird
Dispatch:
            thirdState = thirdState Xor ConstantTable2.ConstantHashValue(636)
            Select Case thirdState
                Case 177
                    GoTo LoadSecond
                Case 178
                    Select Case secondState
                        Case 180
                            GoTo SeedState
                        Case 181
                            GoTo RunStep
                        Case 182
                            GoTo Advance
                    End Select
                    thirdState = 1
                    GoTo Dispatch
                Case 179
                    GoTo NextSecond
            End Select
ResetThird:
            thirdState = ConstantTable2.ConstantHashValue(2)
            GoTo Dispatch
LoadSecond:
            secondState = ConstantTable2.ConstantHashValue(87)
            thirdState = 3
            GoTo Dispatch
SeedState:
            firstState = Support.ValueSource.SeedKey(88)
            secondState = 27
            GoTo NextSecond
RunStep:
            Select Case firstState
                Case -179
                    ' CInt rounds to the nearest integer and sends ties to even, so rounded equals
                    ' half only when half is already whole; half = 2.5 gives rounded = 2, which
                    ' sends case -174 to HalfInteger.
                    rounded = CInt(half)
                    firstState = -7
                    GoTo NextFirst
                Case -178
                    ' The starting product is ConstantKeyValue(0) divided by baseValue, so this
                    ' step depends on case -177 having already loaded baseValue with
                    ' ConstantKeyValue(10448).
                    product = ConstantTable2.ConstantKeyValue(0) / baseValue
                    firstState = -25
                    GoTo NextFirst
                Case -177
                    baseValue = ConstantTable2.ConstantKeyValue(10448)
                    firstState = -28
                    GoTo NextFirst
                Case -176
                    counter = ConstantTable2.ConstantKeyValue(8)
                    firstState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                    GoTo NextFirst
                Case -175
                    upperLimit = half
                    firstState = -26
                    GoTo NextFirst
                Case -174
                    ' A fractional half leaves the machine for the HalfInteger loop, which starts
                    ' its own product from baseValue. A whole half stays in the machine and goes
                    ' on to the loop in case -173.
                    If half <> rounded Then
                        GoTo HalfInteger
                    End If
                    firstState = -8
                    GoTo NextFirst
                Case -173
                    ' Whole-half path: for counter from ConstantKeyValue(8) (set in case -176) up
                    ' to upperLimit, which equals half, product is multiplied by counter/(counter
                    ' - ConstantKeyValue(11)) and counter steps by ConstantKeyValue(0). When half
                    ' is below the starting counter the body never runs and product keeps its
                    ' start value.
                    While counter <= upperLimit
                        product *= counter / (counter - ConstantTable2.ConstantKeyValue(11))
                        counter += ConstantTable2.ConstantKeyValue(0)
                    End While
                    GoTo Finish
                Case Else
                    secondState = 25
                    GoTo NextSecond
            End Select
Advance:
            GoTo NextFirst
HalfInteger:
            ' Fractional-half path: the product starts from baseValue itself and is multiplied by
            ' (counter + ConstantKeyValue(11))/counter for counter from ConstantKeyValue(0) up to
            ' half. It then falls straight into Finish.
            product = baseValue
            limit = half
            counter = ConstantTable2.ConstantKeyValue(0)
            While counter <= limit
                product *= (counter + ConstantTable2.ConstantKeyValue(11)) / counter
                counter += ConstantTable2.ConstantKeyValue(0)
            End While
Finish:
            ' Both loops meet here and share the same scale factor. Only degrees above
            ' ConstantKeyValue(8) reach this line.
            ControlChartC4 = Sqrt(ConstantTable2.ConstantKeyValue(8) / (degrees - ConstantTable2.ConstantKeyValue(0))) * product
        End If

    End Function

    ''' <summary>
    ''' Applies the transform chosen by kind, offset by ConstantHashValue(1), to x. parameter is
    ''' read only by the two InverseRegularizedLowerGamma cases. Any kind outside the handled range
    ''' returns x unchanged.
    ''' </summary>
    Public Function StandardDistributionQuantile(ByRef kind As Integer, ByRef x As Double, ByRef parameter As Double) As Double

        Dim shifted As Double, value As Double
        Dim selector As Integer
        Dim firstState As Integer, secondState As Integer, thirdState As Integer

        ' kind is offset by ConstantHashValue(1) before the Select, so case 0 matches kind equal
        ' to ConstantHashValue(1). Any kind whose offset falls outside 0 to 6 reaches Fallback.
        selector = kind
        Select Case selector - ConstantTable2.ConstantHashValue(1)
            Case 0
                value = StandardNormalQuantile(x)
                GoTo Finish
            Case 1
                value = ComplementaryLogLogTransform(x)
                GoTo Finish
            Case 2
                value = x
                GoTo Finish
            Case 3
                ' For x equal to ConstantKeyValue(5) this case returns that same value. Otherwise
                ' LogBranch returns -Log(ConstantKeyValue(0) - x) for x below ConstantKeyValue(0),
                ' and -Log(ConstantKeyValue(29)) for every x at or above it.
                If x <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo LogBranch
                End If
                GoTo ZeroBranch
            Case 4
                value = InverseRegularizedLowerGamma(x, parameter)
                ' Case 4 raises the gamma inverse to the power ConstantKeyValue(940) in one step,
                ' while case 5 reaches the same power inside its state machine.
                value = value ^ ConstantTable2.ConstantKeyValue(940)
                GoTo Finish
            Case 5
                value = InverseRegularizedLowerGamma(x, parameter)
                ' The RunStep cases of this machine double value (case -181), raise it to
                ' ConstantKeyValue(940) (case -180) and leave through Finish (case -179). Which of
                ' them run, and in what order, is set by the XOR keys and the stored states.
                ' Because doubling and raising to a power do not commute, reordering those cases
                ' changes the result.
                GoTo SeedState
NextFirst:
                firstState = firstState Xor ConstantTable2.ConstantHashValue(678)
                GoTo LoadSecond
NextSecond:
                secondState = secondState Xor ConstantTable2.ConstantHashValue(50)
                GoTo ResetThird
Dispatch:
                thirdState = thirdState Xor ConstantTable2.ConstantHashValue(53)
                Select Case thirdState
                    Case 180
                        Select Case secondState
                            Case 174
                                GoTo SeedState
                            Case 175
                                GoTo RunStep
                            Case 176
                                GoTo Advance
                        End Select
                        thirdState = 27
                        GoTo Dispatch
                    Case 181
                        GoTo LoadSecond
                    Case 182
                        GoTo NextSecond
                End Select
ResetThird:
                thirdState = ConstantTable2.ConstantHashValue(66)
                GoTo Dispatch
LoadSecond:
                secondState = ConstantTable2.ConstantHashValue(12)
                thirdState = 24
                GoTo Dispatch
SeedState:
                firstState = SampleSizeCalculator2.SelectConstant(70)
                secondState = 28
                GoTo NextSecond
RunStep:
                Select Case firstState
                    Case -181
                        value += value
                        firstState = -7
                        GoTo NextFirst
                    Case -180
                        value = value ^ ConstantTable2.ConstantKeyValue(940)
                        firstState = -8
                        GoTo NextFirst
                    Case -179
                        GoTo Finish
                    ' An unlisted firstState sets secondState to 2 and re-enters through
                    ' NextSecond rather than returning.
                    Case Else
                        secondState = 2
                        GoTo NextSecond
                End Select
Advance:
                GoTo NextFirst
            Case 6
                ' Case 6 rescales x to x/ConstantKeyValue(8) + ConstantKeyValue(11) before taking
                ' the normal quantile.
                shifted = x / ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(11)
                value = StandardNormalQuantile(shifted)
                GoTo Finish
            Case Else
                GoTo Fallback
        End Select
ZeroBranch:
        value = ConstantTable2.ConstantKeyValue(5)
        GoTo Finish
LogBranch:
        If x < ConstantTable2.ConstantKeyValue(0) Then
            value = -Log(ConstantTable2.ConstantKeyValue(0) - x)
            GoTo Finish
        End If
        value = -Log(ConstantTable2.ConstantKeyValue(29))
        GoTo Finish
Fallback:
        value = x
Finish:
        StandardDistributionQuantile = value

    End Function

    ''' <summary>
    ''' The result is computed from the magnitude of secondValue and negated when secondValue is
    ''' below ConstantKeyValue(5), so it is odd in secondValue. The magnitude comes from one of
    ''' three regimes, chosen by scaledSquare*(ConstantKeyValue(0) + ratioSquare) and by the limits
    ''' maxScaled and minRatio. When flagState is not -1 it is then passed through the
    ''' StandardNormalCdf identity at the end.
    ''' </summary>
    Public Function OwensT(ByRef firstValue As Double, ByRef secondValue As Double) As Double

        Dim plusTerm As Double, minusArg As Double, plusArg As Double, minusValue As Double, plusValue As Double
        Dim flagState As Integer
        Dim ratio As Double, scaled As Double, expThreshold As Double, tolerance As Double
        Dim logTarget As Double, maxScaled As Double, minRatio As Double, factor As Double
        Dim nodes As Double() = Nothing, weights As Double() = Nothing
        Dim product As Double, minusTerm As Double, node As Double
        Dim index As Integer
        Dim previous As Double, halfSquare As Double, total As Double, angle As Double
        Dim scaledSquare As Double, savedRatio As Double, ratioSquare As Double
        Dim nodeCount As Integer
        Dim one As Double
        Dim lastIndex As Integer, state As Integer, innerState As Integer

        ' nodeCount is ConstantHashValue(15), the same index that receives the last node and
        ' weight, so the summation loop ends on that entry. Array elements that are never filled
        ' keep 0, the default for a new Double array.
        nodeCount = ConstantTable2.ConstantHashValue(15)
        GoTo Restart
Dispatch:
        ' Setup dispatch: each case loads one constant, array entry or input and stores the next
        ' state. Case 197 leaves for Prepare, and case 177 can jump straight to Compute.
        state = state Xor ConstantTable2.ConstantHashValue(49)
        Select Case state
            Case 174
                ' expThreshold is the lower cutoff on exponent arguments in the node loop; a term
                ' whose argument is below it contributes ConstantKeyValue(5) and Exp is not
                ' called.
                expThreshold = ConstantTable2.ConstantKeyValue(10460)
                GoTo SetThreshold
            Case 175
                ' Both arrays start as Nothing, so cases 175 and 192 have to run before any fill
                ' case writes into them, or the write throws NullReferenceException.
                weights = New Double(nodeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                state = 27
                GoTo Dispatch
            Case 176
                nodes(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(10449)
                state = 106
                GoTo Dispatch
            Case 177
                ' flagState equal to -1 skips Prepare, which keeps ratio as the magnitude of
                ' secondValue, and it also skips the closing identity.
                If flagState = -1 Then
                    GoTo Compute
                End If
                state = 111
                GoTo Dispatch
            Case 178
                ratio = Abs(secondValue)
                state = 29
                GoTo Dispatch
            Case 179
                nodes(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(10451)
                state = 16
                GoTo Dispatch
            Case 180
                factor = ConstantTable2.ConstantKeyValue(10459)
                state = 23
                GoTo Dispatch
            Case 181
                nodes(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(10453)
                state = 19
                GoTo Dispatch
            Case 182
                ' CInt of a Boolean gives -1 for True and 0 for False, so flagState is -1 or 0.
                ' Its value depends only on whether ratio is at most ConstantKeyValue(0), as
                ' tested against ConstantHashValue(0).
                flagState = CInt(CUInt(If(If(ratio <= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0), 1, 0)) > CUInt(ConstantTable2.ConstantHashValue(0)))
                state = ConstantTable2.ConstantHashValue(66)
                GoTo Dispatch
            Case 183
                maxScaled = ConstantTable2.ConstantKeyValue(1143)
                state = 104
                GoTo Dispatch
            Case 184
                weights(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(10454)
                state = 20
                GoTo Dispatch
            Case 185
                weights(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(10456)
                state = 105
                GoTo Dispatch
            Case 186
                scaled = firstValue
                state = 25
                GoTo Dispatch
            Case 187
                nodes(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(10452)
                state = 30
                GoTo Dispatch
            Case 188
                minRatio = ConstantTable2.ConstantKeyValue(1094)
                state = 28
                GoTo Dispatch
            Case 189
                tolerance = ConstantTable2.ConstantKeyValue(58)
                state = 5
                GoTo Dispatch
            Case 190
                weights(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(10458)
                state = 31
                GoTo Dispatch
            Case 191
                weights(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(10455)
                state = 18
                GoTo Dispatch
            Case 192
                nodes = New Double(nodeCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                state = 4
                GoTo Dispatch
            Case 193
                nodes(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(10450)
                state = 24
                GoTo Dispatch
            Case 194
                weights(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(10457)
                state = 21
                GoTo Dispatch
            Case 195
                logTarget = ConstantTable2.ConstantKeyValue(186)
                state = 22
                GoTo Dispatch
            Case 196
                ' When this case runs, scaled becomes ratio times firstValue, and ratio here is
                ' still the magnitude of secondValue.
                scaled = ratio * scaled
                state = 110
                GoTo Dispatch
            Case 197
                GoTo Prepare
        End Select
Restart:
        state = ConstantTable2.ConstantHashValue(816)
        GoTo Dispatch
Prepare:
        ' Prepare replaces ratio with its reciprocal scaled by ConstantKeyValue(0). savedRatio
        ' records this replaced value, and the closing identity multiplies it by scaled.
        ratio = ConstantTable2.ConstantKeyValue(0) / ratio
Compute:
        ratioSquare = ratio * ratio
        savedRatio = ratio
        scaledSquare = scaled * scaled
        ' First regime: when scaledSquare*(ConstantKeyValue(0) + ratioSquare) is not above
        ' ConstantKeyValue(45), including when it is NaN, a short series in scaledSquare corrects
        ' Atan2Safe(ratio, one).
        If Not (scaledSquare * (ConstantTable2.ConstantKeyValue(0) + ratioSquare) > ConstantTable2.ConstantKeyValue(45)) Then
            one = ConstantTable2.ConstantKeyValue(0)
            angle = NumericHelpers.Atan2Safe(ratio, one)
            total = factor * (angle - ConstantTable2.ConstantKeyValue(11) * ratio * scaledSquare * (ConstantTable2.ConstantKeyValue(0) - scaledSquare * (ConstantTable2.ConstantKeyValue(0) + ratioSquare / ConstantTable2.ConstantKeyValue(51)) / ConstantTable2.ConstantKeyValue(50)))
        ElseIf Abs(scaled) > maxScaled OrElse Not (Abs(ratio) >= minRatio) Then
            total = ConstantTable2.ConstantKeyValue(5)
        Else
            ' Third regime: a weighted sum over the fixed nodes, in which halfSquare =
            ' ConstantKeyValue(268)*scaledSquare scales every exponent argument.
            halfSquare = ConstantTable2.ConstantKeyValue(268) * scaledSquare
            ' When Log(ConstantKeyValue(0) + ratioSquare) - halfSquare*ratioSquare is not below
            ' logTarget, ratio is first replaced by an iterate. The iterate starts at
            ' ConstantKeyValue(11)*ratio, and the loop exits only when the change is below
            ' tolerance times ratio.
            If Not (Log(ConstantTable2.ConstantKeyValue(0) + ratioSquare) - halfSquare * ratioSquare < logTarget) Then
                previous = ConstantTable2.ConstantKeyValue(11) * ratio
                ratioSquare = ConstantTable2.ConstantKeyValue(267) * ratioSquare
                Do
                    total = ratioSquare + ConstantTable2.ConstantKeyValue(0)
                    ' Each step adds the residual halfSquare*ratioSquare + logTarget - Log(total),
                    ' divided by ConstantKeyValue(8)*previous*(ConstantKeyValue(0)/total -
                    ' halfSquare).
                    ratio = previous + (halfSquare * ratioSquare + logTarget - Log(total)) / (ConstantTable2.ConstantKeyValue(8) * previous * (ConstantTable2.ConstantKeyValue(0) / total - halfSquare))
                    ratioSquare = ratio * ratio
                    If Abs(ratio - previous) < tolerance * ratio Then
                        Exit Do
                    End If
                    ' The iterated ratio and ratioSquare replace the originals, both for the node
                    ' sum and for the final ratio*factor scale.
                    previous = ratio
                Loop
            End If
            total = ConstantTable2.ConstantKeyValue(5)
            lastIndex = nodeCount
            ' Each node contributes weights(index) times Exp(halfSquare*v)/v twice: once at v =
            ' ConstantKeyValue(0) + ratioSquare*(ConstantKeyValue(11) + node)^2 and once with the
            ' minus sign. The inner state machine builds both arguments.
            For index = ConstantTable2.ConstantHashValue(1) To lastIndex Step ConstantTable2.ConstantHashValue(1)
                node = nodes(index)
                GoTo NodeStart
NodeStep:
                innerState = innerState Xor ConstantTable2.ConstantHashValue(271)
                Select Case innerState
                    Case -171
                        minusArg = halfSquare * minusValue
                        innerState = -9
                        GoTo NodeStep
                    Case -170
                        minusValue = ConstantTable2.ConstantKeyValue(0) + ratioSquare * (ConstantTable2.ConstantKeyValue(11) - node) * (ConstantTable2.ConstantKeyValue(11) - node)
                        innerState = SampleSizeCalculator2.SelectConstant(77)
                        GoTo NodeStep
                    Case -169
                        If Not (plusArg >= expThreshold) Then
                            GoTo MinusPart
                        End If
                        innerState = -12
                        GoTo NodeStep
                    Case -168
                        plusTerm = ConstantTable2.ConstantKeyValue(5)
                        innerState = -8
                        GoTo NodeStep
                    Case -167
                        plusArg = halfSquare * plusValue
                        innerState = -6
                        GoTo NodeStep
                    Case -166
                        plusValue = ConstantTable2.ConstantKeyValue(0) + ratioSquare * (ConstantTable2.ConstantKeyValue(11) + node) * (ConstantTable2.ConstantKeyValue(11) + node)
                        innerState = -7
                        GoTo NodeStep
                    Case -165
                        GoTo PlusPart
                End Select
NodeStart:
                ' innerState is reseeded for every node, so the inner machine starts from the same
                ' case on each iteration.
                innerState = HypothesisSolverA.MapCodeToValue(95)
                GoTo NodeStep
PlusPart:
                ' PlusPart is reached only through case -165, meaning the threshold test in case
                ' -169 did not jump past it to MinusPart.
                plusTerm = Exp(plusArg) / plusValue
MinusPart:
                minusTerm = ConstantTable2.ConstantKeyValue(5)
                If minusArg >= expThreshold Then
                    minusTerm = Exp(minusArg) / minusValue
                End If
                ' The plus and minus terms place each weight on a node pair that is symmetric
                ' about ConstantKeyValue(11).
                total += weights(index) * (plusTerm + minusTerm)
            Next
            ' The raw weighted sum is scaled by the possibly iterated ratio and by factor.
            total = total * ratio * factor
        End If
        ' Closing identity: with P = StandardNormalCdf(scaled) and Q =
        ' StandardNormalCdf(savedRatio*scaled), the result becomes ConstantKeyValue(11)*(P + Q) -
        ' P*Q minus the value computed above. plusValue and minusValue are reused here to hold P
        ' and Q.
        If flagState <> -1 Then
            plusValue = StandardNormalCdf(scaled)
            product = savedRatio * scaled
            minusValue = StandardNormalCdf(product)
            total = ConstantTable2.ConstantKeyValue(11) * (plusValue + minusValue) - plusValue * minusValue - total
        End If
        ' Negating here gives the result its odd symmetry, since every step above used only the
        ' magnitude of secondValue.
        If secondValue < ConstantTable2.ConstantKeyValue(5) Then
            Return -total
        End If
        Return total
' Reached only from case 174; it stores the next setup state and returns to Dispatch.
SetThreshold:
        state = 17
        GoTo Dispatch

    End Function

End Module
