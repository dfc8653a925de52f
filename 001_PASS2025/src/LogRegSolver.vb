' Computes how far an odds ratio lies from one or two bounds built on the log-odds scale, and
' copies logistic-regression inputs out of one column of a numeric table. CalculateDetectableRange
' first calls CalculateVariance, which turns p1, p2, the base probability, the odds ratio and two
' factors into a variance. It then divides that variance by the sample size to get a standard
' error, and exponentiates logOdds plus or minus a quantile from
' ApproximationMath.StandardNormalQuantile times that error. Each method moves through its steps
' with integer state variables that are XORed with table values and dispatched by Select Case, so
' the run order follows those table entries rather than the order the cases are written in. All
' results come back through ByRef parameters.
Imports System.Math

Module LogRegSolver
    ''' <summary>
    ''' Members take the default ordinal values 0 through 11, in declaration order.
    ''' </summary>
    Private Enum LogRegParamIndex
        Mu
        Sigma
        N
        Lambda
        Gamma
        P0
        Delta
        Eta
        Kappa
        Omega
        Rho
        Tau
    End Enum

    ''' <summary>
    ''' Although every parameter is ByRef, only difference, upperBound and lowerBound are written.
    ''' In the one-sided branches, the bound that is not computed keeps whatever value the caller
    ''' passed in.
    ''' </summary>
    Private Sub CalculateDetectableRange(ByRef sampleSize As Double _
                          , ByRef p1 As Double _
                          , ByRef p2 As Double _
                          , ByRef baseProb As Double _
                          , ByRef oddsRatio As Double _
                          , ByRef factor2 As Double _
                          , ByRef factor3 As Double _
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

        ' Variance is computed first because both the guard at CheckRange and stdError depend on
        ' it. oddsRatio is passed in the factor1 slot, so inside CalculateVariance it becomes
        ' valueM.
        CalculateVariance(p1, p2, baseProb, oddsRatio _
                  , factor2, factor3, variance)
        GoTo StartStates
NextState:
        ' Each pass XORs state with a table value and selects a step. The cases either store the
        ' KeyValue(9) value in logOdds, skip the log when oddsRatio fails the threshold test, or
        ' go on to TakeLog.
        state = state Xor ConstantTable2.ConstantHashValue(49)
        Select Case state
            Case 183
                logOdds = ConstantTable2.ConstantKeyValue(9)
                GoTo SetLogState
            Case 184
                ' Only an oddsRatio above the KeyValue(5) threshold reaches Log. Any other value
                ' skips TakeLog, so logOdds keeps its current value: the KeyValue(9) value if case
                ' 183 ran, otherwise the Double default.
                If Not (oddsRatio > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo CheckRange
                End If
                state = 18
                GoTo NextState
            Case 185
                GoTo TakeLog
        End Select
StartStates:
        state = ConstantTable2.ConstantHashValue(30)
        GoTo NextState
TakeLog:
        ' The bounds are later formed as Exp(logOdds ± z·stdError), which equals oddsRatio scaled
        ' by Exp(±z·stdError). For example, oddsRatio 2, stdError 0.5 and a quantile of 1.96 give
        ' 2·Exp(0.98) ≈ 5.33 above and 2/Exp(0.98) ≈ 0.75 below.
        logOdds = Log(oddsRatio)
CheckRange:
        ' difference is reset before the guard, so an exit to Done returns the KeyValue(9) value
        ' instead of whatever the caller passed.
        difference = ConstantTable2.ConstantKeyValue(9)
        ' Continues only when variance exceeds the KeyValue(5) threshold and the 0/1 flag for
        ' "logOdds equals the KeyValue(9) value" matches hash entry 0. Otherwise no bound is
        ' written.
        If Not (variance > ConstantTable2.ConstantKeyValue(5) And If(logOdds = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo Done
        End If

        ' Abs keeps Sqrt from returning NaN when variance and sampleSize differ in sign. A zero
        ' sampleSize makes the quotient infinite or NaN, and that carries into every bound and
        ' into difference.
        stdError = Sqrt(Abs(variance / sampleSize))

        ' AltHypo 0 builds both bounds around logOdds, the value at hash entry 1 builds only an
        ' upper bound, and any other value builds only a lower bound.
        Select Case props.AltHypo
            Case 0
                ' Only the two-sided branch feeds this rescaled alpha to the quantile function;
                ' the one-sided branches use alpha unchanged.
                adjustedAlpha = _
                ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - alpha) / ConstantTable2.ConstantKeyValue(8)
                GoTo TwoSidedStart
            Case ConstantTable2.ConstantHashValue(1)
                GoTo UpperStart
            Case Else
                GoTo LowerStart
        End Select

TwoSidedState:
        ' The steps here depend on each other: zValue must be set before upperLog and lowerLog,
        ' those must be set before their Exp calls, and both bounds must be set before difference,
        ' or stale locals are used. Case 190 leaves the Sub.
        state2 = state2 Xor ConstantTable2.ConstantHashValue(61)
        Select Case state2
            Case 184
                upperLog = logOdds + zValue * stdError
                state2 = 8
                GoTo TwoSidedState
            Case 185
                lowerLog = logOdds - zValue * stdError
                state2 = 11
                GoTo TwoSidedState
            Case 186
                upperBound = Exp(upperLog)
                state2 = 12
                GoTo TwoSidedState
            Case 187
                zValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
                state2 = 9
                GoTo TwoSidedState
            Case 188
                ' In the two-sided case, difference is the full width from lower to upper bound,
                ' about 5.33 − 0.75 = 4.58 with the figures traced at TakeLog.
                difference = upperBound - lowerBound
                state2 = 15
                GoTo TwoSidedState
            Case 189
                lowerBound = Exp(lowerLog)
                state2 = 13
                GoTo TwoSidedState
            Case 190
                Return
        End Select
TwoSidedStart:
        state2 = ConstantTable2.ConstantHashValue(4)
        GoTo TwoSidedState

UpperStart:
        ' The upper branch uses the quantile of alpha directly and reports the gap above
        ' oddsRatio; lowerBound is not touched.
        zOneSided = ApproximationMath.StandardNormalQuantile(alpha)
        GoTo UpperInit
UpperState:
        ' oneSidedLog must be computed before upperBound, and upperBound before difference. For
        ' example, oddsRatio 2, stdError 0.5 and a quantile of 1.645 give upperBound =
        ' 2·Exp(0.8225) ≈ 4.55 and difference ≈ 2.55. Case -178 returns.
        state3 = state3 Xor ConstantTable2.ConstantHashValue(61)
        Select Case state3
            Case -181
                difference = upperBound - oddsRatio
                state3 = -1
                GoTo UpperState
            Case -180
                oneSidedLog = logOdds + zOneSided * stdError
                state3 = -4
                GoTo UpperState
            Case -179
                upperBound = Exp(oneSidedLog)
                state3 = Support.ValueSource.SeedKey(90)
                GoTo UpperState
            Case -178
                Return
        End Select
UpperInit:
        state3 = TrialBoundsThree.GetCaseValue(97)
        GoTo UpperState

LowerStart:
        ' The lower branch runs straight through: lowerBound = Exp(logOdds − zLower·stdError),
        ' then difference = oddsRatio − lowerBound. When logOdds came from Log(oddsRatio) and
        ' zLower is positive, lowerBound is below oddsRatio and difference is positive. upperBound
        ' is not touched.
        zLower = ApproximationMath.StandardNormalQuantile(alpha)
        lowerOneSided = logOdds - zLower * stdError
        lowerBound = Exp(lowerOneSided)
        GoTo SetDifference
SetLogState:
        ' Re-enters the first dispatcher after logOdds has been given the KeyValue(9) value, so
        ' the next XOR selects the following step.
        state = 19
        GoTo NextState
SetDifference:
        difference = oddsRatio - lowerBound
Done:
    End Sub

    ''' <summary>
    ''' Builds four terms from the base odds, p2, a ratio derived from p1, p2 and valueN, and the
    ''' three factors, then combines them as a product over a sum. Every division is guarded: a
    ''' denominator equal to the KeyValue(5) value replaces the quotient with that value instead of
    ''' dividing.
    ''' </summary>
    Private Sub CalculateVariance(ByVal p1 As Double _
                          , ByVal p2 As Double _
                          , ByVal baseProb As Double _
                          , ByVal factor1 As Double _
                          , ByVal factor2 As Double _
                          , ByVal factor3 As Double _
                          , ByRef result As Double)
        Dim valueM As Double
        Dim valueN As Double
        Dim valueR As Double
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
        Dim total As Double
        Dim state As Integer
        Dim state2 As Integer
        Dim state3 As Integer

        ' Setting result up front means any path that skips the combination leaves the KeyValue(9)
        ' value, not the caller's value.
        result = ConstantTable2.ConstantKeyValue(9)

        ' A baseProb at or beyond either end of the range gets a fixed table logit instead of Log,
        ' which avoids taking the log of a zero or negative ratio. Inside the range, Exp undoes
        ' Log, so odds equals baseProb/(KeyValue(0) − baseProb).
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
        ' These cases load valueM from factor1, valueR from factor2 and valueN from factor3, and
        ' compute ratio. valueN must be set before case -178 reads it. Case -174 moves on to
        ' TermsStart.
        state = state Xor ConstantTable2.ConstantHashValue(637)
        Select Case state
            Case -180
                ratio = numerator / denominator
                state = -22
                GoTo VarianceState
            Case -179
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultRatio
                End If
                state = -12
                GoTo VarianceState
            Case -178
                ' Abs under Sqrt keeps the root finite when the expression is negative. The check
                ' in case -179 sends a denominator equal to the KeyValue(5) value to DefaultRatio,
                ' so numerator/denominator is only evaluated otherwise.
                Dim baseTerm As Double = p1 * (ConstantTable2.ConstantKeyValue(0) + valueN) + p2 * (ConstantTable2.ConstantKeyValue(0) - valueN) - ConstantTable2.ConstantKeyValue(0)
                denominator = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - p1) * valueN
                numerator = baseTerm + Sqrt(Abs(baseTerm * baseTerm + ConstantTable2.ConstantKeyValue(50) * p1 * (ConstantTable2.ConstantKeyValue(0) - p1) * valueN))
                state = -11
                GoTo VarianceState
            Case -177
                valueR = factor2
                state = -10
                GoTo VarianceState
            Case -176
                valueN = factor3
                state = -9
                GoTo VarianceState
            Case -175
                valueM = factor1
                state = Support.ValueSource.SeedKey(89)
                GoTo VarianceState
            Case -174
                GoTo TermsStart
        End Select
VarianceStart:
        state = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
        GoTo VarianceState
DefaultRatio:
        ratio = ConstantTable2.ConstantKeyValue(5)

TermsStart:
        ' term1 and term3 share the (KeyValue(0) + ratio) factor, while term2 and term4 share
        ' (KeyValue(0) + ratio·valueN). Within each pair, the second term scales odds by valueM
        ' (term3 against term1, term2 against term4), so valueM shifts only those two terms.
        term1Num = odds * (ConstantTable2.ConstantKeyValue(0) - p2)
        term1Den = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds) * (ConstantTable2.ConstantKeyValue(0) + odds)
        ' The KeyValue(5) fallback here also blocks the final combination, because any term equal
        ' to that value disqualifies the result.
        If term1Den <> ConstantTable2.ConstantKeyValue(5) Then
            term1 = term1Num / term1Den
        Else
            term1 = ConstantTable2.ConstantKeyValue(5)
        End If

        term2Num = odds * valueM * valueR * ratio * valueN * p2
        GoTo Term2Start
Term2State:
        ' term2Den must be computed (case 186) before the check (case 185) and the division (case
        ' 184), otherwise a stale denominator is tested. Case 187 moves on to term3.
        state2 = state2 Xor ConstantTable2.ConstantHashValue(633)
        Select Case state2
            Case 184
                term2 = term2Num / term2Den
                state2 = 12
                GoTo Term2State
            Case 185
                If term2Den = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultTerm2
                End If
                state2 = 15
                GoTo Term2State
            Case 186
                term2Den = (ConstantTable2.ConstantKeyValue(0) + ratio * valueN) * (ConstantTable2.ConstantKeyValue(0) + odds * valueM * valueR) * (ConstantTable2.ConstantKeyValue(0) + odds * valueM * valueR)
                state2 = 14
                GoTo Term2State
            Case 187
                GoTo Term3Begin
        End Select
Term2Start:
        state2 = ConstantTable2.ConstantHashValue(48)
        GoTo Term2State
DefaultTerm2:
        term2 = ConstantTable2.ConstantKeyValue(5)

Term3Begin:
        term3Num = odds * valueM * ratio * (ConstantTable2.ConstantKeyValue(0) - p2)
        GoTo Term3Start
Term3State:
        ' Same ordering as term2: term3Den is set in case 178, checked in case 179 and divided in
        ' case 180, and case 181 moves on to term4.
        state3 = state3 Xor ConstantTable2.ConstantHashValue(50)
        Select Case state3
            Case 178
                term3Den = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds * valueM) * (ConstantTable2.ConstantKeyValue(0) + odds * valueM)
                state3 = 31
                GoTo Term3State
            Case 179
                If term3Den = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo DefaultTerm3
                End If
                state3 = 24
                GoTo Term3State
            Case 180
                term3 = term3Num / term3Den
                state3 = 25
                GoTo Term3State
            Case 181
                GoTo Term4Begin
        End Select
Term3Start:
        state3 = ConstantTable2.ConstantHashValue(107)
        GoTo Term3State
DefaultTerm3:
        term3 = ConstantTable2.ConstantKeyValue(5)

Term4Begin:
        ' term4 is computed inline with the same guard, using the (KeyValue(0) + ratio·valueN)
        ' factor it shares with term2.
        term4Num = odds * valueR * p2
        term4Den = (ConstantTable2.ConstantKeyValue(0) + ratio * valueN) * (ConstantTable2.ConstantKeyValue(0) + odds * valueR) * (ConstantTable2.ConstantKeyValue(0) + odds * valueR)
        If term4Den <> ConstantTable2.ConstantKeyValue(5) Then
            term4 = term4Num / term4Den
        Else
            term4 = ConstantTable2.ConstantKeyValue(5)
        End If

        result = ConstantTable2.ConstantKeyValue(9)
        ' Each 0/1 flag is compared with hash entry 0, so a single term equal to the fallback
        ' value leaves result at the KeyValue(9) value.
        If If(term1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term2 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term3 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) _
            And If(term4 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            ' Let A = KeyValue(0)/term1 + KeyValue(0)/term3 and C = KeyValue(0)/term2 +
            ' KeyValue(0)/term4. Then total is A + C and result becomes A·C/(A + C), which for
            ' positive A and C is smaller than both; for example, A = 4 and C = 12 give 48/16 = 3.
            total = ConstantTable2.ConstantKeyValue(0) / term1 + ConstantTable2.ConstantKeyValue(0) / term3 + ConstantTable2.ConstantKeyValue(0) / term2 + ConstantTable2.ConstantKeyValue(0) / term4
            ' A total equal to the KeyValue(5) value skips the division and keeps result at the
            ' KeyValue(9) value.
            If total <> ConstantTable2.ConstantKeyValue(5) Then
                result = (ConstantTable2.ConstantKeyValue(0) / term1 + ConstantTable2.ConstantKeyValue(0) / term3) * (ConstantTable2.ConstantKeyValue(0) / term2 + ConstantTable2.ConstantKeyValue(0) / term4)
                result = result / total
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies rows of one column of table into the entry outputs, dividing entry8 and entry6 by the
    ''' KeyValue(10) value. It also resets status, errorCode, defaultA and defaultB, and truncates
    ''' entry2 before writing it back into the table. column must be a valid second index of table,
    ''' or a read throws IndexOutOfRangeException.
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
        ' Advance re-keys state, and Reset2 then resets state2 and state3 so Dispatch can route
        ' back into Assign. Advance2 and Reset3 do the same one level down. Which label Dispatch
        ' reaches depends on the XOR results, not on the order in which the labels are written.
        state = state Xor ConstantTable2.ConstantHashValue(61)
        GoTo Reset2
Advance2:
        state2 = state2 Xor ConstantTable2.ConstantHashValue(271)
        GoTo Reset3
Dispatch:
        state3 = state3 Xor ConstantTable2.ConstantHashValue(678)
        Select Case state3
            Case 180
                Select Case state2
                    Case 181
                        GoTo Start
                    Case 182
                        GoTo Assign
                    Case 183
                        GoTo Repeat
                End Select
                GoTo Retry
            Case 181
                GoTo Reset2
            Case 182
                GoTo Advance2
        End Select
Reset3:
        state3 = ConstantTable2.ConstantHashValue(1)
        GoTo Dispatch
Reset2:
        state2 = ConstantTable2.ConstantHashValue(88)
        state3 = 3
        GoTo Dispatch
Start:
        state = ConstantTable2.ConstantHashValue(7)
        state2 = 24
        GoTo Advance2
Assign:
        ' Each case performs one copy or reset, sets the next state and goes through Advance. Case
        ' Else resets state2 and re-enters Advance2 when state matches no step, and case 190 ends
        ' the Sub.
        Select Case state
            Case 176
                ' This writes entry2 into the same cell it is read from in case 184. For the table
                ' to hold the truncated value, cases 184 and 179 must run before this one.
                table(ConstantTable2.ConstantHashValue(2), column) = entry2
                state = 7
                GoTo Advance
            Case 177
                entry24 = table(ConstantTable2.ConstantHashValue(24), column)
                state = 8
                GoTo Advance
            Case 178
                entry1 = table(ConstantTable2.ConstantHashValue(1), column)
                state = 0
                GoTo Advance
            Case 179
                ' Fix truncates toward zero and Abs drops the sign, so entry2 becomes its
                ' whole-number magnitude: 3.7 gives 3 and −2.9 gives 2.
                entry2 = Abs(Fix(-entry2))
                state = 1
                GoTo Advance
            Case 180
                defaultB = ConstantTable2.ConstantKeyValue(9)
                state = 15
                GoTo Advance
            Case 181
                errorCode = ConstantTable2.ConstantHashValue(0)
                state = 12
                GoTo Advance
            Case 182
                ' Only entry8 and entry6 are scaled as they are read; every other entry is copied
                ' unchanged.
                entry8 = table(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)
                state = 11
                GoTo Advance
            Case 183
                entry12 = table(ConstantTable2.ConstantHashValue(12), column)
                state = 9
                GoTo Advance
            Case 184
                entry2 = table(ConstantTable2.ConstantHashValue(2) _
                       , column)
                state = 2
                GoTo Advance
            Case 185
                entry25 = table(ConstantTable2.ConstantHashValue(25) _
                       , column)
                state = 13
                GoTo Advance
            Case 186
                entry6 = table(ConstantTable2.ConstantHashValue(6), column) / ConstantTable2.ConstantKeyValue(10)
                state = ConstantTable2.ConstantHashValue(4)
                GoTo Advance
            Case 187
                defaultA = ConstantTable2.ConstantKeyValue(9)
                state = 5
                GoTo Advance
            Case 188
                entry7 = table(ConstantTable2.ConstantHashValue(7), column)
                state = 6
                GoTo Advance
            Case 189
                entry15 = table(ConstantTable2.ConstantHashValue(15), column)
                GoTo AfterEntry15
            Case 190
                Return
            Case Else
                state2 = 26
                GoTo Advance2
        End Select
Repeat:
        GoTo Advance
Retry:
        state3 = 0
        GoTo Dispatch
AfterEntry15:
        state = 3
        GoTo Advance
    End Sub
End Module
