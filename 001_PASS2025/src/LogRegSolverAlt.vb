' Runs the same detectable-range pipeline with one more factor. CalculateDetectableRange passes
' oddsRatio and three factors to CalculateVariance, divides the variance by sampleSize, takes the
' square root as a standard error, and exponentiates logOdds plus or minus a normal quantile times
' that error into one or two bounds and a difference. Here the variance is the plain sum of four
' quotients rather than a product over a sum. LoadParameters copies one column of a table into
' ByRef outputs, including entry4. Every method orders its steps through integer states XORed with
' table values and chosen by Select Case, and all results return through ByRef parameters.
Imports System.Math

Module LogRegSolverAlt
    ''' <summary>
    ''' Members take the default ordinal values 0 through 12, in declaration order.
    ''' </summary>
    Private Enum LogRegParamIndexAlt
        Rate
        Scale
        N
        Shape
        Drift
        P0
        Offset
        Spread
        Weight
        Bias
        Damping
        Momentum
        Decay
    End Enum

    ''' <summary>
    ''' Only difference, upperBound and lowerBound are written. A one-sided branch leaves the other
    ''' bound at the caller's value.
    ''' </summary>
    Private Sub CalculateDetectableRange(ByRef sampleSize As Double _
                          , ByRef p1 As Double _
                          , ByRef p2 As Double _
                          , ByRef baseProb As Double _
                          , ByRef oddsRatio As Double _
                          , ByRef factor2 As Double _
                          , ByRef factor3 As Double _
                          , ByRef factor4 As Double _
                          , ByRef alpha As Double _
                          , ByRef power As Double _
                          , ByRef difference As Double _
                          , ByRef upperBound As Double _
                          , ByRef lowerBound As Double _
                          , ByRef props As PowerTypes.PassLogRegType)
        Dim variance As Double
        Dim logOdds As Double
        Dim zValue As Double
        Dim upperLog As Double
        Dim lowerLog As Double
        Dim oneSidedLog As Double
        Dim stdError As Double
        Dim adjustedAlpha As Double
        Dim zOneSided As Double
        Dim zLower As Double
        Dim lowerOneSided As Double
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        ' oddsRatio fills the factor1 slot, followed by factor2, factor3 and factor4. Inside
        ' CalculateVariance these become valueY, valueN, valueX and valueR respectively.
        CalculateVariance(p1, p2, baseProb, oddsRatio _
                  , factor2, factor3, factor4, variance)
        GoTo StartStates
NextState:
        ' The cases either store the KeyValue(9) value in logOdds, skip the log when oddsRatio
        ' fails the threshold, or reach TakeLog; which runs first follows from the XOR results.
        state = state Xor ConstantTable2.ConstantHashValue(271)
        Select Case state
            Case 178
                ' Only an oddsRatio above the KeyValue(5) threshold reaches Log. Any other value
                ' goes straight to CheckRange, and logOdds keeps its current value.
                If Not (oddsRatio > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo CheckRange
                End If
                GoTo SetLogState
            Case 179
                logOdds = ConstantTable2.ConstantKeyValue(9)
                state = 29
                GoTo NextState
            Case 180
                GoTo TakeLog
        End Select
StartStates:
        state = ConstantTable2.ConstantHashValue(30)
        GoTo NextState
TakeLog:
        ' Each bound equals oddsRatio scaled by Exp(±z·stdError). For example, oddsRatio 1.5,
        ' stdError 0.2 and a quantile of 1.96 give about 1.5·1.48 ≈ 2.22 above and 1.5/1.48 ≈ 1.01
        ' below.
        logOdds = Log(oddsRatio)
CheckRange:
        ' Resetting difference first means the exit to Done returns the KeyValue(9) value instead
        ' of the caller's input.
        difference = ConstantTable2.ConstantKeyValue(9)
        ' The bounds are built only when variance exceeds the KeyValue(5) threshold and the flag
        ' for logOdds equalling the KeyValue(9) value matches hash entry 0.
        If Not (variance > ConstantTable2.ConstantKeyValue(5) And If(logOdds = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo Done
        End If

        ' Abs stops Sqrt from yielding NaN when the signs differ. A zero sampleSize gives an
        ' infinite or NaN stdError, which passes into every bound.
        stdError = Sqrt(Abs(variance / sampleSize))

        ' AltHypo 0 gives both bounds, the value at hash entry 1 gives the upper bound only, and
        ' any other value gives the lower bound only.
        Select Case props.AltHypo
            Case 0
                ' The two-sided quantile is taken at this rescaled alpha, while both one-sided
                ' branches use alpha as given.
                adjustedAlpha = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - alpha) / ConstantTable2.ConstantKeyValue(8)
                GoTo TwoSidedStart
            Case ConstantTable2.ConstantHashValue(1)
                GoTo UpperStart
            Case Else
                GoTo LowerStart
        End Select

TwoSidedState:
        ' zValue (case 176) must precede upperLog and lowerLog, those must precede their Exp
        ' calls, and both bounds must precede difference in case 172. Case 177 returns.
        state2 = state2 Xor ConstantTable2.ConstantHashValue(52)
        Select Case state2
            Case 171
                lowerBound = Exp(lowerLog)
                state2 = 1
                GoTo TwoSidedState
            Case 172
                ' With the figures traced at TakeLog, difference is about 2.22 − 1.01 = 1.21.
                difference = upperBound - lowerBound
                state2 = 28
                GoTo TwoSidedState
            Case 173
                upperLog = logOdds + zValue * stdError
                state2 = 3
                GoTo TwoSidedState
            Case 174
                lowerLog = logOdds - zValue * stdError
                state2 = 2
                GoTo TwoSidedState
            Case 175
                upperBound = Exp(upperLog)
                state2 = 6
                GoTo TwoSidedState
            Case 176
                zValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
                state2 = ConstantTable2.ConstantHashValue(0)
                GoTo TwoSidedState
            Case 177
                Return
        End Select
TwoSidedStart:
        state2 = ConstantTable2.ConstantHashValue(102)
        GoTo TwoSidedState

UpperStart:
        ' The upper branch reports the gap above oddsRatio using the quantile at alpha; lowerBound
        ' keeps the caller's value.
        zOneSided = ApproximationMath.StandardNormalQuantile(alpha)
        GoTo UpperInit
UpperState:
        ' oneSidedLog (case 175) must come before upperBound (case 174), and upperBound before
        ' difference (case 173). For example, oddsRatio 1.5, stdError 0.2 and a quantile of 1.645
        ' give upperBound ≈ 1.5·Exp(0.329) ≈ 2.08 and difference ≈ 0.58.
        state3 = state3 Xor ConstantTable2.ConstantHashValue(681)
        Select Case state3
            Case 173
                difference = upperBound - oddsRatio
                state3 = 6
                GoTo UpperState
            Case 174
                upperBound = Exp(oneSidedLog)
                state3 = 27
                GoTo UpperState
            Case 175
                oneSidedLog = logOdds + zOneSided * stdError
                state3 = 24
                GoTo UpperState
            Case 176
                Return
        End Select
UpperInit:
        state3 = ConstantTable2.ConstantHashValue(88)
        GoTo UpperState

LowerStart:
        ' lowerBound = Exp(logOdds − zLower·stdError), and difference is oddsRatio minus that
        ' bound; upperBound keeps the caller's value.
        zLower = ApproximationMath.StandardNormalQuantile(alpha)
        lowerOneSided = logOdds - zLower * stdError
        lowerBound = Exp(lowerOneSided)
        GoTo SetDifference
SetLogState:
        ' Returns to the first dispatcher after the logOdds reset, so the next XOR picks the
        ' following step.
        state = 27
        GoTo NextState
SetDifference:
        difference = oddsRatio - lowerBound
Done:
    End Sub

    ''' <summary>
    ''' Like the four-argument variant, but with an extra factor and a different combination. The
    ''' ratio uses valueR (factor4), term2 mixes in valueN, valueX and valueY, and result is the sum
    ''' of the four quotients with no division by a total.
    ''' </summary>
    Private Sub CalculateVariance(ByVal p1 As Double _
                          , ByVal p2 As Double _
                          , ByVal baseProb As Double _
                          , ByVal factor1 As Double _
                          , ByVal factor2 As Double _
                          , ByVal factor3 As Double _
                          , ByVal factor4 As Double _
                          , ByRef result As Double)
        Dim valueN As Double
        Dim valueR As Double
        Dim valueX As Double
        Dim valueY As Double
        Dim ratio As Double
        Dim denominator As Double
        Dim numerator As Double
        Dim term2Den As Double
        Dim term2 As Double
        Dim term3Den As Double
        Dim term3 As Double
        Dim logit As Double
        Dim odds As Double
        Dim term1Num As Double
        Dim term1Den As Double
        Dim term1 As Double
        Dim term2Num As Double
        Dim term3Num As Double
        Dim term4Num As Double
        Dim term4Den As Double
        Dim term4 As Double
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        ' Preset so that a failed term leaves result at the KeyValue(9) value rather than the
        ' caller's value.
        result = ConstantTable2.ConstantKeyValue(9)

        ' baseProb at or past either end of the range gets a fixed table logit, which keeps Log
        ' away from zero or negative ratios. Inside the range, odds equals baseProb/(KeyValue(0) −
        ' baseProb).
        If baseProb <= ConstantTable2.ConstantKeyValue(5) Then
            logit = ConstantTable2.ConstantKeyValue(90)
        ElseIf baseProb >= ConstantTable2.ConstantKeyValue(0) Then
            logit = ConstantTable2.ConstantKeyValue(313)
        Else
            logit = Log(baseProb / (ConstantTable2.ConstantKeyValue(0) - baseProb))
        End If

        odds = Exp(logit)
        GoTo VarianceStart
VarianceState:
        ' These cases assign valueY = factor1 (the odds ratio), valueX = factor3, valueN = factor2
        ' and valueR = factor4. valueR must be set before case -178 builds the ratio from it. Case
        ' -175 moves on to TermsStart.
        state = state Xor ConstantTable2.ConstantHashValue(52)
        Select Case state
            Case -182
                valueY = factor1
                state = -29
                GoTo VarianceState
            Case -181
                valueX = factor3
                state = -25
                GoTo VarianceState
            Case -180
                valueN = factor2
                state = -3
                GoTo VarianceState
            Case -179
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultRatio
                End If
                state = SampleSizeCalculator2.SelectConstant(71)
                GoTo VarianceState
            Case -178
                ' Same ratio construction as the four-argument variant, but driven by valueR. Abs
                ' keeps the square root real, and case -179 sends a denominator equal to the
                ' KeyValue(5) value to DefaultRatio before case -177 divides.
                Dim baseTerm As Double = p1 * (ConstantTable2.ConstantKeyValue(0) + valueR) + p2 * (ConstantTable2.ConstantKeyValue(0) - valueR) - ConstantTable2.ConstantKeyValue(0)
                denominator = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - p1) * valueR
                numerator = baseTerm + Sqrt(Abs(baseTerm * baseTerm + ConstantTable2.ConstantKeyValue(50) * p1 * (ConstantTable2.ConstantKeyValue(0) - p1) * valueR))
                state = -32
                GoTo VarianceState
            Case -177
                ratio = numerator / denominator
                state = -4
                GoTo VarianceState
            Case -176
                valueR = factor4
                state = -26
                GoTo VarianceState
            Case -175
                GoTo TermsStart
        End Select
VarianceStart:
        state = TrialBoundsThree.GetCaseValue(103)
        GoTo VarianceState
DefaultRatio:
        ratio = ConstantTable2.ConstantKeyValue(5)

TermsStart:
        ' term1 and term3 share (KeyValue(0) + ratio), and term2 and term4 share (KeyValue(0) +
        ' ratio·valueR). term3 scales odds by valueN relative to term1, and term2 scales it by
        ' valueN·valueY relative to term4, where valueY is the caller's oddsRatio.
        term1Num = odds * (ConstantTable2.ConstantKeyValue(0) - p2)
        term1Den = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds) * (ConstantTable2.ConstantKeyValue(0) + odds)
        ' A denominator equal to the KeyValue(5) value gives the fallback term, which later also
        ' blocks the sum.
        If term1Den <> ConstantTable2.ConstantKeyValue(5) Then
            term1 = term1Num / term1Den
        Else
            term1 = ConstantTable2.ConstantKeyValue(5)
        End If

        term2Num = odds * valueN * ratio * valueR * valueX * valueY * p2
        GoTo Term2Start
Term2State:
        ' term2Den is built in case -170, tested in case -169 and divided in case -171. The test
        ' must see the fresh denominator, and case -168 moves on to term3.
        state2 = state2 Xor ConstantTable2.ConstantHashValue(681)
        Select Case state2
            Case -171
                term2 = term2Num / term2Den
                state2 = -18
                GoTo Term2State
            Case -170
                term2Den = (ConstantTable2.ConstantKeyValue(0) + ratio * valueR) * (ConstantTable2.ConstantKeyValue(0) + odds * valueN * valueX * valueY) * (ConstantTable2.ConstantKeyValue(0) + odds * valueN * valueX * valueY)
                state2 = -31
                GoTo Term2State
            Case -169
                If term2Den = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultTerm2
                End If
                state2 = -29
                GoTo Term2State
            Case -168
                GoTo Term3Begin
        End Select
Term2Start:
        state2 = SampleSizeCalculator2.SelectConstant(81)
        GoTo Term2State
DefaultTerm2:
        term2 = ConstantTable2.ConstantKeyValue(5)

Term3Begin:
        term3Num = odds * valueN * ratio * (ConstantTable2.ConstantKeyValue(0) - p2)
        GoTo Term3Start
Term3State:
        ' term3Den is built in case -174, tested in case -175 and divided in case -173, in that
        ' dependency order. Case -172 moves on to term4.
        state3 = state3 Xor ConstantTable2.ConstantHashValue(637)
        Select Case state3
            Case -175
                If term3Den = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultTerm3
                End If
                state3 = -21
                GoTo Term3State
            Case -174
                term3Den = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds * valueN) * (ConstantTable2.ConstantKeyValue(0) + odds * valueN)
                state3 = -23
                GoTo Term3State
            Case -173
                term3 = term3Num / term3Den
                state3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
                GoTo Term3State
            Case -172
                GoTo Term4Begin
        End Select
Term3Start:
        state3 = TrialBoundsThree.GetCaseValue(86)
        GoTo Term3State
DefaultTerm3:
        term3 = ConstantTable2.ConstantKeyValue(5)

Term4Begin:
        ' term4 uses only valueX with odds and shares the (KeyValue(0) + ratio·valueR) factor with
        ' term2.
        term4Num = odds * valueX * p2
        term4Den = (ConstantTable2.ConstantKeyValue(0) + ratio * valueR) * (ConstantTable2.ConstantKeyValue(0) + odds * valueX) * (ConstantTable2.ConstantKeyValue(0) + odds * valueX)
        If term4Den <> ConstantTable2.ConstantKeyValue(5) Then
            term4 = term4Num / term4Den
        Else
            term4 = ConstantTable2.ConstantKeyValue(5)
        End If

        result = ConstantTable2.ConstantKeyValue(9)

        ' A single term equal to the fallback value leaves result at the KeyValue(9) value,
        ' because each flag must match hash entry 0.
        If If(term1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term2 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term3 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term4 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            ' result is the plain sum of KeyValue(0) divided by each term, with no check on the
            ' total. For example, pair sums of 4 and 12 give 16 here, where the product-over-sum
            ' form in LogRegSolver gives 3.
            result = ConstantTable2.ConstantKeyValue(0) / term1 + ConstantTable2.ConstantKeyValue(0) / term3 + ConstantTable2.ConstantKeyValue(0) / term2 + ConstantTable2.ConstantKeyValue(0) / term4
        End If
    End Sub

    ''' <summary>
    ''' Copies rows of one column of table into the entry outputs, including entry4. It divides
    ''' entry8 and entry6 by the KeyValue(10) value, resets status, errorCode, defaultA and
    ''' defaultB, and writes the truncated entry2 back. column must be a valid second index of
    ''' table.
    ''' </summary>
    Private Sub LoadParameters(ByRef status As Integer _
                              , ByRef errorCode As Integer _
                              , ByRef column As Integer _
                              , ByRef defaultA As Double _
                              , ByRef defaultB As Double _
                              , ByRef entry15 As Double _
                              , ByRef entry1 As Double _
                              , ByRef entry24 As Double _
                              , ByRef entry25 As Double _
                              , ByRef entry4 As Double _
                              , ByRef entry7 As Double _
                              , ByRef entry12 As Double _
                              , ByRef entry2 As Double _
                              , ByRef entry8 As Double _
                              , ByRef entry6 As Double _
                              , ByRef table(,) As Double)
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo Start
Advance:
        ' Advance re-keys state, then Reset2 resets state2 and state3, which sends control back
        ' through Dispatch. The target label depends on the XOR results.
        state = state Xor ConstantTable2.ConstantHashValue(218)
        GoTo Reset2
Advance2:
        state2 = state2 Xor ConstantTable2.ConstantHashValue(62)
        GoTo Reset3
Dispatch:
        state3 = state3 Xor ConstantTable2.ConstantHashValue(681)
        Select Case state3
            Case -178
                GoTo Reset2
            Case -177
                Select Case state2
                    Case -171
                        GoTo Start
                    Case -170
                        GoTo Assign
                    Case -169
                        GoTo Repeat
                End Select
                ' When state2 matches none of the three routes, state3 is set directly and
                ' Dispatch runs again.
                state3 = -8
                GoTo Dispatch
            Case -176
                GoTo Advance2
        End Select
Reset3:
        state3 = SampleSizeCalculator2.SelectConstant(78)
        GoTo Dispatch
Reset2:
        state2 = SampleSizeCalculator2.SelectConstant(73)
        state3 = -26
        GoTo Dispatch
Start:
        state = ConstantTable2.ConstantHashValue(9)
        state2 = -27
        GoTo Advance2
Assign:
        ' Each case does one copy or reset, sets the next state and goes through Advance. Case
        ' Else re-enters Advance2 with a new state2, and case 191 ends the Sub.
        Select Case state
            Case 176
                entry24 = table(ConstantTable2.ConstantHashValue(24), column)
                state = 29
                GoTo Advance
            Case 177
                ' Fix truncates toward zero and Abs drops the sign, so both 4.8 and −4.8 become 4.
                entry2 = Abs(Fix(-entry2))
                state = 23
                GoTo Advance
            Case 178
                defaultB = ConstantTable2.ConstantKeyValue(9)
                state = 21
                GoTo Advance
            Case 179
                entry2 = table(ConstantTable2.ConstantHashValue(2), column)
                state = 27
                GoTo Advance
            Case 180
                entry7 = table(ConstantTable2.ConstantHashValue(7), column)
                state = 19
                GoTo Advance
            Case 181
                errorCode = ConstantTable2.ConstantHashValue(0)
                state = 16
                GoTo Advance
            Case 182
                ' entry6 and entry8 are the only reads scaled by the KeyValue(10) value.
                entry6 = table(ConstantTable2.ConstantHashValue(6), column) / ConstantTable2.ConstantKeyValue(10)
                state = ConstantTable2.ConstantHashValue(64)
                GoTo Advance
            Case 183
                entry25 = table(ConstantTable2.ConstantHashValue(25), column)
                state = 20
                GoTo Advance
            Case 184
                defaultA = ConstantTable2.ConstantKeyValue(9)
                state = 24
                GoTo Advance
            Case 185
                entry12 = table(ConstantTable2.ConstantHashValue(12), column)
                state = 25
                GoTo Advance
            Case 186
                entry15 = table(ConstantTable2.ConstantHashValue(15), column)
                state = 17
                GoTo Advance
            Case 187
                entry1 = table(ConstantTable2.ConstantHashValue(1), column)
                state = 26
                GoTo Advance
            Case 188
                entry8 = table(ConstantTable2.ConstantHashValue(8) _
                       , column) / ConstantTable2.ConstantKeyValue(10)
                state = 28
                GoTo Advance
            Case 189
                ' This writes entry2 back to the cell read in case 179, so the table ends up with
                ' the truncated value only if cases 179 and 177 ran first.
                table(ConstantTable2.ConstantHashValue(2), column) = entry2
                state = 22
                GoTo Advance
            Case 190
                entry4 = table(ConstantTable2.ConstantHashValue(4), column)
                state = 30
                GoTo Advance
            Case 191
                Return
            Case Else
                state2 = -25
                GoTo Advance2
        End Select
Repeat:
        GoTo Advance
    End Sub
End Module
