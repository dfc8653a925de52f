''' <summary>
''' Routines for the C design using MixMeanC4Type. Unlike the K design, CalculatePower also sets C
''' and N and scales the power term by icFactor.
''' </summary>
Module C4Calculator
    Private Enum C4Parameters
        C4Param0
        C4Param1
        C4Param2
        Alpha
        Power
        C4Param3
        C4Param4
        C4Param5
        C4Param6
        M
        C4Param7
        ''' <summary>
        ''' Pinned to 13 right after C4Param7 (10), so 11 and 12 have no name; the four numbered
        ''' members after it put N1 at 18 and N at 22.
        ''' </summary>
        M2 = 13
        C4Param8
        C4Param9
        C4Param10
        C4Param11
        N1
        C4Param12
        C4Param13
        C4Param14
        N
        C4Param15
        C4Param16
    End Enum

    ''' <summary>
    ''' Writes C and, once the cell test passes, N, PowerTrial and BetaTrial onto the ByRef model;
    ''' nothing is returned. A failed test returns with C at ConstantKeyValue(9) and the other three
    ''' fields left as they were. Delta, Sigma, Alpha, M1, Rho1, Rho2 and the cells must already be
    ''' loaded.
    ''' </summary>
    Private Sub CalculatePower(ByRef model As PowerTypes.MixMeanC4Type,
                               ByRef panel As PASS_2025.PanelFrm)
        Dim ratio10 As Double
        Dim ratio01 As Double
        Dim icFactor As Double
        Dim rhoFactor As Double
        Dim powerValue As Double
        Dim sumRatios As Double
        Dim zAlpha As Double
        Dim quantileArgument As Double
        Dim state As Integer
        Dim selector As Integer
        Dim dispatcher As Integer
        Dim cellFlag As Integer

        ' Computed before the cell test; Double division never throws, so a zero C00 gives
        ' Infinity or NaN, which goes unused if the test then fails. CC11 = 4 over C00 = 8 is 0.5.
        Dim ratio11 As Double = model.CC11 / model.C00
        GoTo label3

label0:
        ' Steps store raw selector codes; XOR with ConstantHashValue(637) turns them into the
        ' values label1 matches, and label2 then resets dispatcher for that match.
        selector = selector Xor ConstantTable2.ConstantHashValue(637)
        GoTo label2

label1:
        ' Decoded, 184 routes by selector to label4 through label7, 185 restarts at label3 and 186
        ' goes to label0. An unmatched selector under 184 goes to label12, which sets dispatcher
        ' 14 and retries; an unmatched dispatcher falls through into label2.
        dispatcher = dispatcher Xor ConstantTable2.ConstantHashValue(633)
        Select Case dispatcher
            Case 184
                Select Case selector
                    Case -171
                        GoTo label4
                    Case -170
                        GoTo label5
                    Case -169
                        GoTo label6
                    Case -168
                        GoTo label7
                End Select
                GoTo label12
            Case 185
                GoTo label3
            Case 186
                GoTo label0
        End Select

label2:
        dispatcher = ConstantTable2.ConstantHashValue(67)
        GoTo label1

label3:
        selector = HypothesisSolverA.MapCodeToValue(113)
        dispatcher = 13
        GoTo label1

label4:
        ' ratio10 and ratio01 divide by C00 like ratio11; sumRatios below reads both, so label4
        ' and label5 must run before label9 or it sees 0 for the one missed.
        ratio10 = model.CC10 / model.C00
        selector = Support.ValueSource.SeedKey(76)
        GoTo label0

label5:
        ratio01 = model.CC01 / model.C00
        selector = -17
        GoTo label0

label6:
        ' A cell maps to 1 when below ConstantKeyValue(5) or NaN and to 0 otherwise. Only when all
        ' four equal ConstantHashValue(0) does control go on with selector -32; otherwise label8
        ' sets cellFlag to 1. And runs all four tests.
        If Not (If(Not (model.C00 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                If(Not (model.CC01 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                If(Not (model.CC10 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
                If(Not (model.CC11 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo label8
        End If
        selector = -32
        GoTo label0

label7:
        ' cellFlag is 0 only when the dispatch reaches label7, which then skips label8; label8
        ' instead falls through into label9.
        cellFlag = 0
        GoTo label9

label8:
        cellFlag = 1

label9:
        ' C is the plain sum of C00 and the three CC cells only when cellFlag is 0; otherwise it
        ' is ConstantKeyValue(9) and the power steps are skipped. Example: 8 + 4 + 4 + 4 gives
        ' C = 20.
        If cellFlag = 0 Then
            model.C = model.C00 + model.CC01 + model.CC10 + model.CC11
        Else
            model.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If
        ' Runs only after C is set; with cells 8, 4, 4, 4 the three ratios are 0.5 each, making
        ' sumRatios ConstantKeyValue(0) plus 1.5.
        sumRatios = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
        GoTo label11

label10:
        ' Each power step stores its next code and loops here. An unmatched decoded value falls
        ' out into label11, which reseeds state from TrialBoundsThree.GetCaseValue(87).
        state = state Xor ConstantTable2.ConstantHashValue(52)
        Select Case state
            Case -176
                model.BetaTrial = ConstantTable2.ConstantKeyValue(0) - model.PowerTrial
                state = -5
                GoTo label10
            Case -175
                ' rhoFactor and powerValue both read icFactor, so this step must precede them or
                ' they use 0.
                icFactor = (model.M1 - ConstantTable2.ConstantKeyValue(0)) * (model.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
                state = -8
                GoTo label10
            Case -174
                ' N is M1 times the same sum stored in C: M1 = 3 with cells 8, 4, 4, 4 gives 60.
                model.N = model.M1 * (model.C00 + model.CC01 + model.CC10 + model.CC11)
                state = -7
                GoTo label10
            Case -173
                ' Abs drops Delta's sign: Delta -3 with Sigma 2 gives 1.5, as does Delta 3.
                Dim zDelta As Double = Math.Abs(model.Delta / model.Sigma)
                quantileArgument = ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(quantileArgument)
                ' Math.Abs keeps the root defined if rhoFactor or the product is negative. A root
                ' argument of 16 gives 4, and zDelta 0.5 then makes powerValue 2 minus zAlpha.
                powerValue = zDelta * Math.Sqrt(Math.Abs(model.M1 * model.C00 * icFactor / (rhoFactor * sumRatios))) - zAlpha
                state = Support.ValueSource.SeedKey(80)
                GoTo label10
            Case -172
                model.PowerTrial = ApproximationMath.StandardNormalCdf(powerValue)
                state = -3
                GoTo label10
            Case -171
                ' rhoFactor reads icFactor and the grid's Rho2.
                rhoFactor = ConstantTable2.ConstantKeyValue(0) - model.Rho1 + model.Rho2 * model.M1 * icFactor
                GoTo label13
            Case -170
                Return
        End Select

label11:
        state = TrialBoundsThree.GetCaseValue(87)
        GoTo label10

label12:
        dispatcher = 14
        GoTo label1

label13:
        state = -2
        GoTo label10
    End Sub

    ''' <summary>
    ''' Every parameter is ByRef, so the writes to status, errorCode, both flags, model, values and
    ''' settings reach the caller. Input, check and output machines run in turn with separate state
    ''' variables; the check machine validates M1, C00 and the CC cells, and only the output machine
    ''' returns.
    ''' </summary>
    Private Sub LoadParameters(ByRef status As Integer,
                               ByRef errorCode As Integer,
                               ByRef column As Integer,
                               ByRef outputFlag1 As Double,
                               ByRef outputFlag2 As Double,
                               ByRef model As PowerTypes.MixMeanC4Type,
                               ByRef values(,) As Double,
                               ByRef settings As PowerTypes.MixC4Type)
        Dim scratch As Double
        Dim inputState As Integer
        Dim checkState As Integer
        Dim outputState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo label1

label0:
        ' An unmatched input code falls into label1 and reseeds inputState from
        ' SampleSizeCalculator2.SelectConstant(70).
        inputState = inputState Xor ConstantTable2.ConstantHashValue(191)
        Select Case inputState
            Case -184
                model.Power = values(ConstantTable2.ConstantHashValue(7), column)
                GoTo label10
            Case -183
                model.Alpha = values(ConstantTable2.ConstantHashValue(12), column)
                inputState = -4
                GoTo label0
            Case -182
                ' errorCode is only reset here; a failed check later does not set it.
                errorCode = ConstantTable2.ConstantHashValue(0)
                inputState = -8
                GoTo label0
            Case -181
                ' When Power equals ConstantKeyValue(9), Beta is forced to
                ' ConstantKeyValue(9) and the remaining input steps are skipped on the way to
                ' Delta.
                If model.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo label2
                End If
                inputState = -7
                GoTo label0
            Case -180
                model.RandLevel = settings.RandomLevel
                inputState = -3
                GoTo label0
            Case -179
                ' Reads model.Power, so the -184 step must run before this one for Beta to reflect
                ' this column.
                model.Beta = ConstantTable2.ConstantKeyValue(0) - model.Power
                inputState = -6
                GoTo label0
            Case -178
                GoTo label3
        End Select

label1:
        inputState = SampleSizeCalculator2.SelectConstant(70)
        GoTo label0

label2:
        model.Beta = ConstantTable2.ConstantKeyValue(9)

label3:
        model.Delta = values(ConstantTable2.ConstantHashValue(1), column)
        GoTo label5

label4:
        ' Unmatched check codes fall into label5 and reseed checkState. A failed check jumps to
        ' label7 past label6, so N stays ConstantKeyValue(9) if the -165 step already ran, else
        ' keeps its prior value.
        checkState = checkState Xor ConstantTable2.ConstantHashValue(49)
        Select Case checkState
            Case -172
                ' Checks here are strictly greater than ConstantKeyValue(5), whereas
                ' CalculatePower's cell test accepts equality.
                If Not (model.CC10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -15
                GoTo label4
            Case -171
                model.C01 = values(ConstantTable2.ConstantHashValue(8), column)
                checkState = -9
                GoTo label4
            Case -170
                model.Rho1 = values(ConstantTable2.ConstantHashValue(4), column)
                checkState = -56
                GoTo label4
            Case -169
                model.Sigma = values(ConstantTable2.ConstantHashValue(2), column)
                checkState = -3
                GoTo label4
            Case -168
                model.C00 = values(ConstantTable2.ConstantHashValue(15), column)
                checkState = SampleSizeCalculator2.SelectConstant(70)
                GoTo label4
            Case -167
                If Not (model.C00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -54
                GoTo label4
            Case -166
                If Not (model.CC11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -50
                GoTo label4
            Case -165
                model.N = ConstantTable2.ConstantKeyValue(9)
                checkState = -10
                GoTo label4
            Case -164
                model.C10 = values(ConstantTable2.ConstantHashValue(6), column)
                checkState = -12
                GoTo label4
            Case -163
                If Not (model.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -14
                GoTo label4
            Case -162
                ' CC01, CC10 and CC11 are never read from values here; the CC checks see whatever
                ' model holds after these calls, each given C00, a C cell and its CC cell.
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C01, model.CC01, scratch)
                checkState = -53
                GoTo label4
            Case -161
                model.C11 = values(ConstantTable2.ConstantHashValue(24), column)
                checkState = -49
                GoTo label4
            Case -160
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C10, model.CC10, scratch)
                checkState = -55
                GoTo label4
            Case -159
                If Not (model.CC01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -1
                GoTo label4
            Case -158
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C11, model.CC11, scratch)
                checkState = -16
                GoTo label4
            Case -157
                ' Rho2 comes from row ConstantHashValue(3), as C4AltCalculator reads it.
                model.Rho2 = values(ConstantTable2.ConstantHashValue(3), column)
                checkState = -13
                GoTo label4
            Case -156
                model.M1 = values(ConstantTable2.ConstantHashValue(25), column)
                checkState = -11
                GoTo label4
            Case -155
                GoTo label6
        End Select

label5:
        checkState = TrialBoundsThree.GetCaseValue(87)
        GoTo label4

label6:
        ' Reached only when every check passes, then falls into label7. M1 = 2 with C00 10 and CC
        ' cells 5, 5, 5 gives N = 50.
        model.N = model.M1 * (model.C00 + model.CC01 + model.CC10 + model.CC11)

label7:
        ' CC01 reaches the grid on both the pass and fail paths, before the output machine starts.
        values(ConstantTable2.ConstantHashValue(18), column) = model.CC01
        GoTo label9

label8:
        ' Unmatched output codes fall into label9 and reseed outputState from
        ' TrialBoundsThree.GetCaseValue(97).
        outputState = outputState Xor ConstantTable2.ConstantHashValue(218)
        Select Case outputState
            Case -173
                outputFlag1 = ConstantTable2.ConstantKeyValue(9)
                outputState = -1
                GoTo label8
            Case -172
                settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                outputState = -13
                GoTo label8
            Case -171
                outputFlag2 = ConstantTable2.ConstantKeyValue(9)
                outputState = SampleSizeCalculator2.SelectConstant(77)
                GoTo label8
            Case -170
                settings.Active = ConstantTable2.ConstantHashValue(1)
                outputState = -2
                GoTo label8
            Case -169
                values(ConstantTable2.ConstantHashValue(67), column) = model.CC10
                outputState = -15
                GoTo label8
            Case -168
                ' N is written even after a failed check, so the column may get
                ' ConstantKeyValue(9) instead of a product.
                values(ConstantTable2.ConstantHashValue(120), column) = model.N
                outputState = -16
                GoTo label8
            Case -167
                settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                outputState = -7
                GoTo label8
            Case -166
                ' AltHypo is the one value here that flows from settings into model; every other
                ' step writes to settings, values or the flags.
                model.AltHypo = settings.AltHypo
                outputState = -4
                GoTo label8
            Case -165
                values(ConstantTable2.ConstantHashValue(26), column) = model.CC11
                GoTo label11
            Case -164
                Return
        End Select

label9:
        outputState = TrialBoundsThree.GetCaseValue(97)
        GoTo label8

label10:
        inputState = Support.ValueSource.SeedKey(80)
        GoTo label0

label11:
        outputState = -14
        GoTo label8
    End Sub
End Module
