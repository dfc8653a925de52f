''' <summary>
''' Power for a mixed-model mean comparison with four cell sizes, M00, MM01, MM10 and MM11.
''' </summary>
Module MixM4PowerCalc
    ''' <summary>
    ''' Computes a power value from the parameters already in Values and stores PowerTrial and
    ''' BetaTrial back into it. A dispatch loop drives the work: target picks the outer case, and
    ''' inside case 6, state picks one computation step. The loop's only exit is the Return in step
    ''' 184, so the table lookups must eventually steer state there.
    ''' </summary>
    Private Sub ComputePower(ByRef Values As PowerTypes.MixMeanM4Type, ByRef Source As PASS_2025.PanelFrm)
        ' Ratio10 and Ratio01 hold MM10 and MM01 divided by M00, as MMMM does for MM11. All three
        ' feed RatioSum.
        Dim Ratio10 As Double
        Dim Ratio01 As Double
        Dim RatioSum As Double
        Dim RhoComplement As Double
        ' Zvalue is the argument later passed to StandardNormalCdf. ZAlpha, the normal quantile
        ' taken at Prob, is subtracted from it.
        Dim Zvalue As Double
        ' Computed on entry, before any other step. If M00 is zero, Double division gives infinity
        ' or NaN.
        Dim MMMM As Double = Values.MM11 / Values.M00
        Dim ZAlpha As Double
        Dim Prob As Double
        ' state chooses the computation step in case 6, while branch and selector decide in case 2
        ' which outer case runs next. Each is combined with values from ConstantTable2 or SeedKey,
        ' so those lookups set the order in which steps run.
        Dim state As Integer
        Dim branch As Integer
        Dim selector As Integer
        ' Starting at case 5 gives state and branch their first values before case 6 can run any
        ' step.
        Dim target As Integer = 5
        Do
            Select Case target
                Case 0
                    ' After a step has run, state is mixed with a table value here and control
                    ' moves on to case 4, which reseeds branch and selector.
                    state = state Xor ConstantTable2.ConstantHashValue(271)
                    target = 4
                Case 1
                    branch = branch Xor ConstantTable2.ConstantHashValue(191)
                    target = 3
                Case 2
                    ' selector is mixed with a table value. Then 173 routes by branch to case 5,
                    ' 6, 0 or 8, 174 goes to case 4, 175 goes to case 1, and any other result goes
                    ' to case 3.
                    selector = selector Xor ConstantTable2.ConstantHashValue(637)
                    Select Case selector
                        Case 173
                            Select Case branch
                                Case -178
                                    target = 5
                                Case -177
                                    target = 6
                                Case -176
                                    target = 0
                                Case Else
                                    target = 8
                            End Select
                        Case 174
                            target = 4
                        Case 175
                            target = 1
                        Case Else
                            target = 3
                    End Select
                Case 3
                    selector = ConstantTable2.ConstantHashValue(41)
                    target = 2
                Case 4
                    ' branch takes its value from Support.ValueSource.SeedKey rather than from
                    ' ConstantTable2.
                    branch = Support.ValueSource.SeedKey(88)
                    selector = 23
                    target = 2
                Case 5
                    state = ConstantTable2.ConstantHashValue(458)
                    branch = -28
                    target = 1
                Case 6
                    ' target is set to 0 before the step runs. Unless the step returns or falls
                    ' into Case Else, control then passes through case 0 to move state on.
                    target = 0
                    Select Case state
                        Case 177
                            ' For example, M00 = 4, MM11 = 1, MM10 = 2 and MM01 = 2 give MMMM
                            ' 0.25, Ratio10 0.5 and Ratio01 0.5. RatioSum then adds 1.25 to
                            ' ConstantKeyValue(0).
                            Ratio01 = Values.MM01 / Values.M00
                            state = 25
                        Case 178
                            ' Abs makes the sign of Delta irrelevant. This step reads
                            ' RhoComplement and RatioSum, so both must be computed earlier.
                            Dim EffectSize As Double = Math.Abs(Values.Delta / Values.Sigma)
                            Prob = ConstantTable2.ConstantKeyValue(0) - Values.Alpha / ConstantTable2.ConstantKeyValue(8)
                            ' The standard normal quantile rises with its probability, so a larger
                            ' Prob gives a larger ZAlpha and a smaller Zvalue.
                            ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
                            ' Abs inside the root stops a negative quotient from giving NaN, for
                            ' example when Rho exceeds ConstantKeyValue(0). If RhoComplement or
                            ' RatioSum is zero, the root is infinite, and with a zero EffectSize
                            ' the product becomes NaN. For example, EffectSize 0.5, K1 10, M00 4
                            ' and a denominator of 2 give 0.5 × √20 ≈ 2.236, minus ZAlpha.
                            Zvalue = EffectSize * Math.Sqrt(Math.Abs(Values.K1 * Values.M00 / (RhoComplement * RatioSum))) - ZAlpha
                            state = 28
                        Case 179
                            ' Needs the Zvalue step to have run.
                            Values.PowerTrial = ApproximationMath.StandardNormalCdf(Zvalue)
                            state = ConstantTable2.ConstantHashValue(87)
                        Case 180
                            Ratio10 = Values.MM10 / Values.M00
                            state = 30
                        Case 181
                            ' RhoComplement must be set before the Zvalue step, which divides by
                            ' it.
                            RhoComplement = ConstantTable2.ConstantKeyValue(0) - Values.Rho
                            state = 29
                        Case 182
                            ' MMMM was set on entry, so only Ratio10 and Ratio01 depend on earlier
                            ' steps here.
                            RatioSum = ConstantTable2.ConstantKeyValue(0) + MMMM + Ratio10 + Ratio01
                            state = 26
                        Case 183
                            ' Complement of PowerTrial, so it must follow the tail step.
                            Values.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Values.PowerTrial
                            state = 23
                        Case 184
                            Return
                        Case Else
                            ' Any state without a step of its own resets branch and sends control
                            ' back through case 1.
                            branch = -6
                            target = 1
                    End Select
                Case 8
                    selector = 22
                    target = 2
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Loads row J into Values and writes derived cell sizes and N back to V. The N and Alpha4
    ''' arguments are overwritten.
    ''' </summary>
    Private Sub LoadParameters(ByRef RowNumber As Integer, ByRef RowCount As Integer, ByRef J As Integer, ByRef N As Double, ByRef Alpha4 As Double, ByRef Values As PowerTypes.MixMeanM4Type, ByRef V As Double(,), ByRef TTTE As PowerTypes.MixM4Type)
        Dim A1 As Double
        ' RowNumber and RowCount are ByRef, so the caller receives both table values.
        RowNumber = ConstantTable2.ConstantHashValue(0)
        Dim state As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        Do
            ' Each pass mixes state with ConstantHashValue(633) before the Select, so the codes
            ' assigned inside the cases are not the next labels directly. An unmatched result
            ' restarts from ComputeSelectorCode(117).
            state = state Xor ConstantTable2.ConstantHashValue(633)
            Select Case state
                Case -172
                    RowCount = ConstantTable2.ConstantHashValue(0)
                    state = -31
                Case -171
                    ' A Power equal to ConstantKeyValue(9) sets Beta to that value and
                    ' leaves the loop, skipping any remaining first-stage steps.
                    If Values.Power = ConstantTable2.ConstantKeyValue(9) Then
                        Values.Beta = ConstantTable2.ConstantKeyValue(9)
                        Exit Do
                    End If
                    state = -32
                Case -170
                    ' RandLevel and AltHypo are copied from TTTE into Values, not read from V.
                    Values.RandLevel = TTTE.RandomLevel
                    state = -17
                Case -169
                    ' Beta is derived from Values.Power, so it is correct only if the Power load
                    ' step has already run in this pass.
                    Values.Beta = ConstantTable2.ConstantKeyValue(0) - Values.Power
                    state = -19
                Case -168
                    ' Each input is read from row J of the column that ConstantHashValue gives. A
                    ' J outside V's second dimension raises IndexOutOfRangeException.
                    Values.Alpha = V(ConstantTable2.ConstantHashValue(12), J)
                    state = -18
                Case -167
                    Values.Power = V(ConstantTable2.ConstantHashValue(7), J)
                    state = -30
                Case -166
                    Exit Do
                Case Else
                    state = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
            End Select
        Loop
        ' Read on both paths out of the first loop.
        Values.Delta = V(ConstantTable2.ConstantHashValue(1), J)
        Dim check As Integer = TrialBoundsThree.GetCaseValue(87)
        Do
            ' This loop dispatches the same way as the first, mixing check with
            ' ConstantHashValue(633) on each pass and restarting from GetCaseValue(87) on an
            ' unmatched code.
            check = check Xor ConstantTable2.ConstantHashValue(633)
            Select Case check
                Case -181
                    Values.Sigma = V(ConstantTable2.ConstantHashValue(2), J)
                    check = -5
                Case -180
                    Values.Rho = V(ConstantTable2.ConstantHashValue(4), J)
                    check = -17
                Case -179
                    Values.M10 = V(ConstantTable2.ConstantHashValue(24), J)
                    check = -30
                Case -178
                    ' Derives an MM value from M00 and one cell size. Each guard on an MM value
                    ' must run after its derivation.
                    SurvivalPowerCalc.ComputeSumAndProduct(Values.M00, Values.M11, Values.MM11, A1)
                    check = -26
                Case -177
                    SurvivalPowerCalc.ComputeSumAndProduct(Values.M00, Values.M01, Values.MM01, A1)
                    check = -29
                Case -176
                    Values.K1 = V(ConstantTable2.ConstantHashValue(15), J)
                    check = -8
                Case -175
                    ' This default for N is overwritten only by the final step, which is reached
                    ' only after the guards pass.
                    Values.N = ConstantTable2.ConstantKeyValue(9)
                    check = -31
                Case -174
                    ' Any failed guard leaves the loop before N is computed from the cell sizes. N
                    ' then keeps whatever value it held at that point.
                    If Not (Values.MM10 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    check = -28
                Case -173
                    If Not (Values.MM11 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    check = -20
                Case -172
                    SurvivalPowerCalc.ComputeSumAndProduct(Values.M00, Values.M10, Values.MM10, A1)
                    check = -7
                Case -171
                    Values.M11 = V(ConstantTable2.ConstantHashValue(25), J)
                    check = -25
                Case -170
                    If Not (Values.K1 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    check = -18
                Case -169
                    If Not (Values.MM01 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    check = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                Case -168
                    Values.M00 = V(ConstantTable2.ConstantHashValue(8), J)
                    check = -19
                Case -167
                    ' M00 must exceed ConstantKeyValue(5) because it is the divisor of every ratio
                    ' in ComputePower.
                    If Not (Values.M00 > ConstantTable2.ConstantKeyValue(5)) Then
                        Exit Do
                    End If
                    check = -32
                Case -166
                    Values.M01 = V(ConstantTable2.ConstantHashValue(6), J)
                    check = -6
                Case -165
                    ' For example, K1 = 10, M00 = 4, MM01 = 2, MM10 = 2 and MM11 = 1 give N = 10 ×
                    ' 9 = 90.
                    Values.N = Values.K1 * (Values.M00 + Values.MM01 + Values.MM10 + Values.MM11)
                    Exit Do
                Case Else
                    check = TrialBoundsThree.GetCaseValue(87)
            End Select
        Loop
        ' The MM values and N are written back even when a guard failed, so the table can hold
        ' values from an incomplete pass.
        V(ConstantTable2.ConstantHashValue(31), J) = Values.MM01
        Dim closing As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        Do
            ' The closing loop uses the same XOR dispatch, starting again from
            ' ComputeSelectorCode(116).
            closing = closing Xor ConstantTable2.ConstantHashValue(633)
            Select Case closing
                Case -178
                    TTTE.Active = ConstantTable2.ConstantHashValue(1)
                    closing = -31
                Case -177
                    ' The stored sample size comes from Values.N, not from the N argument, which
                    ' is overwritten separately.
                    V(ConstantTable2.ConstantHashValue(65), J) = Values.N
                    closing = -26
                Case -176
                    V(ConstantTable2.ConstantHashValue(18), J) = Values.MM11
                    closing = -8
                Case -175
                    Values.AltHypo = TTTE.AltHypo
                    closing = SampleSizeCalculator2.SelectConstant(78)
                Case -174
                    V(ConstantTable2.ConstantHashValue(48), J) = Values.MM10
                    closing = -25
                Case -173
                    ' Alpha4 and the N argument are both reset to ConstantKeyValue(9), whatever
                    ' was computed above.
                    Alpha4 = ConstantTable2.ConstantKeyValue(9)
                    closing = -32
                Case -172
                    N = ConstantTable2.ConstantKeyValue(9)
                    closing = -28
                Case -171
                    ' TTTE.PowerTrial and TTTE.ActAlpha are reset to ConstantKeyValue(5), the same
                    ' bound the guards compare against.
                    TTTE.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    closing = -29
                Case -170
                    TTTE.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                    closing = -30
                Case -169
                    Return
                Case Else
                    closing = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Gives each named parameter a fixed position from 0 through 20, with no two names sharing a
    ''' value.
    ''' </summary>
    Private Enum MixM4ParamIndex As Integer
        M01 = 0
        M10 = 1
        MM01 = 2
        Alpha = 3
        Power = 4
        K = 5
        M11 = 6
        MM10 = 7
        MM11 = 8
        Rho = 9
        K1 = 10
        Sigma = 11
        Delta = 12
        M00 = 13
        M2 = 14
        ActAlpha = 15
        N1 = 16
        N2 = 17
        K2 = 18
        PowerTrial = 19
        N = 20
    End Enum

End Module
