''' <summary>
''' Computes a power value and its complement for a mixed-means design, and loads the inputs for
''' that from one column of a parameter matrix. LoadParameters copies column J of V and several TTTE
''' fields into a MixMeanType record, derives Beta, calls SurvivalPowerCalc.SumOfCeilingProducts and
''' writes selected fields back into V. ComputePower reads a record in that form, builds a design
''' effect, a correction factor and a standardized effect from it, and stores PowerTrial, BetaTrial
''' and the adjusted KK2 back in it. Both methods run as loops that XOR a case variable with
''' ConstantTable2 entries to choose the next case, so those table values set the order of steps,
''' not the case numbers. All inputs and outputs pass through ByRef parameters, and no module-level
''' state is kept.
''' </summary>
Module MixMeanPowerCalc
    ''' <summary>
    ''' Needs Values.M1, K1, K2, Rho, Delta, Sigma and Alpha to be filled in. It writes KK2,
    ''' PowerTrial and BetaTrial back through Values and leaves the other fields of the record as
    ''' they were.
    ''' </summary>
    Private Sub ComputePower(ByRef Values As PowerTypes.MixMeanType, ByRef Source As PASS_2025.PanelFrm)
        Dim K2 As Double
        Dim Spread As Double
        Dim Upper As Double
        Dim Ratio As Double
        Dim DesignEffect As Double
        Dim CV As Double
        Dim Factor As Double
        Dim EffectSz As Double
        Dim Numerator As Double
        Dim Denominator As Double
        Dim Upper1 As Integer
        Dim Index As Integer
        Dim ZAlpha As Double
        Dim Zvalue As Double
        Dim Prob As Double
        Dim MeanIndex As Double
        ' K keeps K1 as it was on entry; Ratio later divides it by the K2 that may have been
        ' adjusted.
        Dim K As Double = Values.K1
        Dim state As Integer
        Dim selector As Integer
        ' Case 3 seeds state and selector. Case 1 maps the combined values to one of the setup
        ' cases 4 to 9. Cases 0, 2 and 13 only re-key state or selector and then return to case 1.
        Dim target As Integer = 3
        Do
            Select Case target
                Case 0
                    state = state Xor ConstantTable2.ConstantHashValue(52)
                    target = 2
                Case 1
                    selector = selector Xor ConstantTable2.ConstantHashValue(681)
                    Select Case selector
                        Case 184
                            Select Case state
                                Case -179
                                    target = 4
                                Case -178
                                    target = 5
                                Case -177
                                    target = 6
                                Case -176
                                    target = 7
                                Case -175
                                    target = 8
                                Case -174
                                    target = 9
                                Case Else
                                    target = 13
                            End Select
                        Case 185
                            target = 3
                        Case 186
                            target = 0
                        Case Else
                            target = 2
                    End Select
                Case 2
                    selector = ConstantTable2.ConstantHashValue(18)
                    target = 1
                Case 3
                    state = TrialBoundsThree.GetCaseValue(87)
                    selector = 12
                    target = 1
                Case 4
                    ' Upper is the running total for the index loop in case 9, so this step has to
                    ' run before that loop adds to it.
                    Upper = ConstantTable2.ConstantKeyValue(5)
                    state = -29
                    target = 0
                Case 5
                    ' Upper1 is the inclusive last index of that loop. CInt rounds M1 minus
                    ' ConstantKeyValue(0) to the nearest integer, sends halves to the even
                    ' neighbour, and throws OverflowException when the result falls outside the
                    ' Integer range.
                    Upper1 = CInt(Values.M1 - ConstantTable2.ConstantKeyValue(0))
                    state = -30
                    target = 0
                Case 6
                    Index = ConstantTable2.ConstantHashValue(0)
                    state = -1
                    target = 0
                Case 7
                    ' Spread is (M1 − c) times (M1 + c), with c being ConstantKeyValue(0), divided
                    ' by ConstantKeyValue(138). CV later takes the square root of its absolute
                    ' value.
                    Spread = (Values.M1 - ConstantTable2.ConstantKeyValue(0)) * (Values.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
                    state = SampleSizeCalculator2.SelectConstant(81)
                    target = 0
                Case 8
                    ' K2 starts as the stored Values.K2; case 9 may replace it before any formula
                    ' uses it.
                    K2 = Values.K2
                    state = -3
                    target = 0
                Case 9
                    ' Adds each Index from its start value through Upper1 to Upper, stepping by
                    ' ConstantHashValue(1). If Index starts above Upper1, the body never runs and
                    ' Upper keeps its start value. For example, Index starting at 2 with a step of
                    ' 2 and Upper1 = 6 adds 2 + 4 + 6 = 12.
                    While Index <= Upper1
                        Upper += Index
                        Index = Index + ConstantTable2.ConstantHashValue(1)
                    End While
                    ' MeanIndex is the summed indices divided by M1. Double division by a zero M1
                    ' gives Infinity or NaN instead of throwing, and that value then flows into
                    ' CV.
                    MeanIndex = Upper / Values.M1
                    ' A K2 below ConstantKeyValue(5) is replaced by the absolute value of K2 times
                    ' K1. Ratio and Numerator then use that product, and KK2 records whichever
                    ' value was kept.
                    If K2 < ConstantTable2.ConstantKeyValue(5) Then
                        K2 = Math.Abs(Values.K2 * Values.K1)
                    End If
                    Values.KK2 = K2
                    ' XOR with ConstantHashValue(62) orders the formula steps, but the data fixes
                    ' what must come first: Prob before ZAlpha, EffectSz before Numerator,
                    ' DesignEffect and CV before Factor, and Ratio, DesignEffect and Factor before
                    ' Denominator and its check. PowerTrial must come before BetaTrial.
                    Dim innerState As Integer = ConstantTable2.ConstantHashValue(0)
                    Do
                        innerState = innerState Xor ConstantTable2.ConstantHashValue(62)
                        Select Case innerState
                            Case 177
                                ' DesignEffect rises linearly with Rho: ConstantKeyValue(0) plus
                                ' (M1 − ConstantKeyValue(0)) times Rho.
                                DesignEffect = ConstantTable2.ConstantKeyValue(0) + (Values.M1 - ConstantTable2.ConstantKeyValue(0)) * Values.Rho
                                innerState = 6
                            Case 178
                                ' Ratio sets the entry K1 against the K2 that may have been
                                ' adjusted. A zero K2 here gives Infinity or NaN under Double
                                ' arithmetic rather than an exception.
                                Ratio = K / K2
                                innerState = 3
                            Case 179
                                ' Numerator squares EffectSz, so the sign of Delta has no effect
                                ' on the result.
                                EffectSz = Values.Delta / Values.Sigma
                                innerState = 4
                            Case 180
                                ' Factor divides by CV squared, so a CV of zero makes that term
                                ' infinite, or NaN when its own numerator is also zero.
                                CV = Math.Sqrt(Math.Abs(Spread)) / MeanIndex
                                innerState = 5
                            Case 181
                                ' Prob depends only on Alpha and two table constants, and it is
                                ' the probability handed to StandardNormalQuantile.
                                Prob = ConstantTable2.ConstantKeyValue(0) - Values.Alpha / ConstantTable2.ConstantKeyValue(8)
                                innerState = 11
                            Case 182
                                ' Example: K2 = 2, M1 = 5 and EffectSz = 2 give Numerator = 2 × 5
                                ' × 4 = 40.
                                Numerator = K2 * Values.M1 * EffectSz * EffectSz
                                innerState = 14
                            Case 183
                                ' Factor adds to ConstantKeyValue(0) the term (ConstantKeyValue(0)
                                ' − Rho), divided first by CV squared and then by DesignEffect.
                                Factor = ConstantTable2.ConstantKeyValue(0) + (ConstantTable2.ConstantKeyValue(0) - Values.Rho) / (CV * CV) / DesignEffect
                                innerState = 1
                            Case 184
                                ' Abs keeps the root real. ZAlpha must already come from
                                ' StandardNormalQuantile, and Numerator and Denominator from their steps.
                                Zvalue = Math.Sqrt(Math.Abs(Numerator / Denominator)) - ZAlpha
                                innerState = 8
                            Case 185
                                ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
                                innerState = 10
                            Case 186
                                ' PowerTrial is the standard normal CDF at Zvalue; a Zvalue of
                                ' 0.04 gives about 0.516.
                                Values.PowerTrial = ApproximationMath.StandardNormalCdf(Zvalue)
                                innerState = 15
                            Case 187
                                ' The test is written as Not (>), so a NaN Denominator also takes
                                ' this exit. Any value not above ConstantKeyValue(5) stores fixed
                                ' PowerTrial and BetaTrial and returns before Zvalue is formed.
                                If Not (Denominator > ConstantTable2.ConstantKeyValue(5)) Then
                                    Values.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                                    Values.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                                    Return
                                End If
                                innerState = ConstantTable2.ConstantHashValue(6)
                            Case 188
                                ' Denominator multiplies (ConstantKeyValue(0) +
                                ' ConstantKeyValue(0) / Ratio) by DesignEffect and by Factor.
                                Denominator = (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / Ratio) * DesignEffect * Factor
                                innerState = 9
                            Case 189
                                ' BetaTrial is the complement of PowerTrial against
                                ' ConstantKeyValue(0), so the PowerTrial step must already have
                                ' run.
                                Values.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Values.PowerTrial
                                innerState = 12
                            Case 190
                                ' This is the normal exit of ComputePower, because the outer loop
                                ' has no way to end by itself.
                                Return
                            Case Else
                                innerState = ConstantTable2.ConstantHashValue(0)
                        End Select
                    Loop
                Case 13
                    selector = 15
                    target = 1
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Fills Values for column J of V. It copies SlopeType, RandLevel and AltHypo from TTTE, and
    ''' reads Alpha, Power, Delta, M1, M2, K1, K2, Sigma, Rho and COV from V. It derives Beta and
    ''' writes N1, N2, N, MM2, KK2 and Beta back into column J. It also sets RowCount, N, Alpha4 and
    ''' the TTTE fields ActAlpha, Active and PowerTrial.
    ''' </summary>
    Private Sub LoadParameters(ByRef RowNumber As Integer, ByRef RowCount As Integer, ByRef J As Integer, ByRef N As Double, ByRef Alpha4 As Double, ByRef Values As PowerTypes.MixMeanType, ByRef V As Double(,), ByRef TTTE As PowerTypes.MixM2Type)
        Dim state As Integer
        Dim selector As Integer
        ' RowNumber is reset before the loop starts, so the caller gets this value back whatever
        ' path the cases take.
        RowNumber = ConstantTable2.ConstantHashValue(0)
        ' Case 3 seeds the dispatch, and case 1 maps state to the copy steps in cases 4 to 12.
        ' Cases 0, 2 and 17 only re-key state or selector.
        Dim target As Integer = 3
        Do
            Select Case target
                Case 0
                    state = state Xor ConstantTable2.ConstantHashValue(49)
                    target = 2
                Case 1
                    selector = selector Xor ConstantTable2.ConstantHashValue(50)
                    Select Case selector
                        Case 179
                            Select Case state
                                Case 182
                                    target = 4
                                Case 183
                                    target = 5
                                Case 184
                                    target = 6
                                Case 185
                                    target = 7
                                Case 186
                                    target = 8
                                Case 187
                                    target = 9
                                Case 188
                                    target = 10
                                Case 189
                                    target = 11
                                Case 190
                                    target = 12
                                Case Else
                                    target = 17
                            End Select
                        Case 180
                            target = 3
                        Case 181
                            target = 0
                        Case Else
                            target = 2
                    End Select
                Case 2
                    selector = ConstantTable2.ConstantHashValue(9)
                    target = 1
                Case 3
                    state = ConstantTable2.ConstantHashValue(86)
                    selector = 25
                    target = 1
                Case 4
                    Values.SlopeType = TTTE.SlopeType
                    state = ConstantTable2.ConstantHashValue(120)
                    target = 0
                Case 5
                    ' When Power equals ConstantKeyValue(9), any first-stage step not yet
                    ' run is skipped. Beta and its column get ConstantKeyValue(9) instead of the
                    ' complement of Power.
                    If Values.Power = ConstantTable2.ConstantKeyValue(9) Then
                        target = 13
                    Else
                        state = 18
                        target = 0
                    End If
                Case 6
                    ' Copies the Beta held at that moment, so this step must follow whichever of
                    ' case 7 or case 13 sets Beta.
                    V(ConstantTable2.ConstantHashValue(3), J) = Values.Beta
                    state = 21
                    target = 0
                Case 7
                    ' Beta is the complement of Power against ConstantKeyValue(0), so Power must
                    ' already have been read from V by case 9.
                    Values.Beta = ConstantTable2.ConstantKeyValue(0) - Values.Power
                    state = 19
                    target = 0
                Case 8
                    Values.Alpha = V(ConstantTable2.ConstantHashValue(12), J)
                    state = 16
                    target = 0
                Case 9
                    Values.Power = V(ConstantTable2.ConstantHashValue(7), J)
                    state = 28
                    target = 0
                Case 10
                    RowCount = ConstantTable2.ConstantHashValue(0)
                    state = 29
                    target = 0
                Case 11
                    Values.RandLevel = TTTE.RandomLevel
                    state = 17
                    target = 0
                Case 12
                    target = 14
                Case 13
                    Values.Beta = ConstantTable2.ConstantKeyValue(9)
                    V(ConstantTable2.ConstantHashValue(3), J) = ConstantTable2.ConstantKeyValue(9)
                    target = 14
                Case 14
                    ' Case 12 and case 13 both lead here, so every path that reaches the second
                    ' set of steps reads Delta first.
                    Values.Delta = V(ConstantTable2.ConstantHashValue(1), J)
                    ' innerState starts from ShapeFrm2.ComputeSelectorCode(110), and is re-seeded
                    ' from it whenever XOR with ConstantHashValue(678) lands outside the listed
                    ' cases.
                    Dim innerState As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
                    Do
                        innerState = innerState Xor ConstantTable2.ConstantHashValue(678)
                        Select Case innerState
                            Case -174
                                ' ActAlpha and PowerTrial on TTTE are reset to
                                ' ConstantKeyValue(5), and Active is set to ConstantHashValue(1),
                                ' whatever values are read from V.
                                TTTE.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                                innerState = -21
                            Case -173
                                V(ConstantTable2.ConstantHashValue(31), J) = Values.KK2
                                innerState = -44
                            Case -172
                                Values.M2 = V(ConstantTable2.ConstantHashValue(4), J)
                                innerState = -24
                            Case -171
                                Values.K2 = V(ConstantTable2.ConstantHashValue(25), J)
                                innerState = -19
                            Case -170
                                Values.COV = V(ConstantTable2.ConstantHashValue(6), J)
                                innerState = -47
                            Case -169
                                V(ConstantTable2.ConstantHashValue(67), J) = Values.N2
                                innerState = -42
                            Case -168
                                Values.M1 = V(ConstantTable2.ConstantHashValue(8), J)
                                innerState = -31
                            Case -167
                                Values.Sigma = V(ConstantTable2.ConstantHashValue(2), J)
                                innerState = -22
                            Case -166
                                V(ConstantTable2.ConstantHashValue(18), J) = Values.N1
                                innerState = -30
                            Case -165
                                ' N and Alpha4 receive the fixed ConstantKeyValue(9), not a value
                                ' computed from the column.
                                N = ConstantTable2.ConstantKeyValue(9)
                                innerState = -41
                            Case -164
                                TTTE.Active = ConstantTable2.ConstantHashValue(1)
                                innerState = -25
                            Case -163
                                ' Receives K1, K2, KK2, K, M1, M2, MM2, N1, N2 and N from Values.
                                ' The writes of KK2, N1, N2, N and MM2 into column J store
                                ' whatever those fields hold when they run, so their position
                                ' relative to this call decides what V keeps.
                                SurvivalPowerCalc.SumOfCeilingProducts(Values.K1, Values.K2, Values.KK2, Values.K, Values.M1, Values.M2, Values.MM2, Values.N1, Values.N2, Values.N)
                                innerState = -26
                            Case -162
                                TTTE.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                                innerState = Support.ValueSource.SeedKey(76)
                            Case -161
                                Values.Rho = V(ConstantTable2.ConstantHashValue(24), J)
                                innerState = -43
                            Case -160
                                Values.K1 = V(ConstantTable2.ConstantHashValue(15), J)
                                innerState = -32
                            Case -159
                                V(ConstantTable2.ConstantHashValue(48), J) = Values.MM2
                                innerState = -17
                            Case -158
                                Alpha4 = ConstantTable2.ConstantKeyValue(9)
                                innerState = -48
                            Case -157
                                V(ConstantTable2.ConstantHashValue(26), J) = Values.N
                                innerState = -29
                            Case -156
                                Values.AltHypo = TTTE.AltHypo
                                innerState = -23
                            Case -155
                                ' This is the only exit of LoadParameters; states that match no
                                ' case re-seed innerState and loop again.
                                Return
                            Case Else
                                innerState = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
                        End Select
                    Loop
                Case 17
                    selector = 24
                    target = 1
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' The members are numbered out of declaration order: M1 is 6, COV 7, Delta 8, N2 9 and M2 10,
    ''' so indexing by member uses these numbers, not the order of the lines.
    ''' </summary>
    Private Enum MixMeanParamIndex As Integer
        K2 = 0
        Sigma = 1
        Rho = 2
        Alpha = 3
        Power = 4
        M22 = 5
        N2 = 9
        M1 = 6
        M2 = 10
        COV = 7
        Delta = 8
        MM1 = 11
        K3 = 12
        M12 = 13
        N1 = 14
        N12 = 15
        N = 16
        K = 17
        AltHypo = 18
    End Enum

End Module
