''' <summary>
''' Computes power for a four-cell design, M00 and the three MM cells, together with C1 and K1, from
''' one column of a values grid. LoadParameters copies that column into a MixMeanM4Type model,
''' checks C1, K1 and the cells against ConstantKeyValue(5), computes N, writes the MM cells and N
''' back and updates the MixM4Type settings. CalculatePower reads those loaded fields with Rho,
''' Delta, Sigma and Alpha to set PowerTrial and BetaTrial, so loading has to come first. Most steps
''' in both methods run as state machines in which a stored code is XORed with a table value to pick
''' the next Select Case branch.
''' </summary>
Module M4Calculator
    ''' <summary>
    ''' No explicit values: C is 5 and K 6, the ten numbered members after them take 7 through 16,
    ''' N1 is 17 and N is 21.
    ''' </summary>
    Private Enum M4Parameters
        M4Param0
        M4Param1
        M4Param2
        Alpha
        Power
        C
        K
        M4Param3
        M4Param4
        M4Param5
        M4Param6
        M4Param7
        M4Param8
        M4Param9
        M4Param10
        M4Param11
        M4Param12
        N1
        M4Param13
        M4Param14
        M4Param15
        N
        M4Param16
        M4Param17
    End Enum

    ''' <summary>
    ''' Writes only PowerTrial and BetaTrial onto the ByRef model. No cell test gates it, so every
    ''' ratio is computed whatever the cells hold.
    ''' </summary>
    Private Sub CalculatePower(ByRef model As PowerTypes.MixMeanM4Type,
                               ByRef panel As PASS_2025.PanelFrm)
        Dim ratio10 As Double
        Dim ratio01 As Double
        Dim sumRatios As Double
        Dim rhoFactor As Double
        Dim powerValue As Double
        Dim zAlpha As Double
        Dim quantileArgument As Double
        Dim state As Integer
        Dim selector As Integer
        Dim dispatcher As Integer

        ' Double division never throws, so a zero M00 yields Infinity or NaN here and in ratio10
        ' and ratio01. MM11 = 2 over M00 = 8 is 0.25.
        Dim ratio11 As Double = model.MM11 / model.M00
        GoTo label6

label0:
        ' Every step stores a raw code and returns here; XOR with ConstantHashValue(678) yields
        ' the value label5 matches, then label4 resets selector and dispatcher.
        state = state Xor ConstantTable2.ConstantHashValue(678)
        GoTo label4

label1:
        selector = selector Xor ConstantTable2.ConstantHashValue(678)
        GoTo label3

label2:
        ' Decoded, 173 goes to label4, 175 to label1 and 174 to a selector match over label5,
        ' label6 and label7, where an unmatched selector sets dispatcher 1 and retries; an
        ' unmatched dispatcher falls into label3.
        dispatcher = dispatcher Xor ConstantTable2.ConstantHashValue(50)
        Select Case dispatcher
            Case 173
                GoTo label4
            Case 174
                Select Case selector
                    Case 181
                        GoTo label5
                    Case 182
                        GoTo label6
                    Case 183
                        GoTo label7
                End Select
                dispatcher = 1
                GoTo label2
            Case 175
                GoTo label1
        End Select

label3:
        dispatcher = ConstantTable2.ConstantHashValue(2)
        GoTo label2

label4:
        selector = ConstantTable2.ConstantHashValue(0)
        dispatcher = 3
        GoTo label2

label5:
        ' Locals start at 0, so the dispatch must run the ratios before sumRatios, rhoFactor and
        ' sumRatios before powerValue, then PowerTrial, then BetaTrial. An unmatched state sets
        ' selector 3 and re-enters through label1.
        Select Case state
            Case -180
                model.PowerTrial = ApproximationMath.StandardNormalCdf(powerValue)
                state = -8
                GoTo label0
            Case -179
                model.BetaTrial = ConstantTable2.ConstantKeyValue(0) - model.PowerTrial
                state = -26
                GoTo label0
            Case -178
                ratio10 = model.MM10 / model.M00
                state = -27
                GoTo label0
            Case -177
                ' rhoFactor depends on Rho alone, not on C1, K1 or any cell; Rho equal to
                ' ConstantKeyValue(0) makes it 0, and the division in powerValue then gives
                ' Infinity or NaN instead of an error.
                rhoFactor = ConstantTable2.ConstantKeyValue(0) - model.Rho
                state = -28
                GoTo label0
            Case -176
                ratio01 = model.MM01 / model.M00
                state = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                GoTo label0
            Case -175
                Dim zDelta As Double = Math.Abs(model.Delta / model.Sigma)
                quantileArgument = ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(quantileArgument)
                ' Math.Abs keeps the root defined when rhoFactor or the product is negative. C1 =
                ' 2, K1 = 2, M00 = 4 and rhoFactor*sumRatios = 4 give a root of 2, so zDelta 0.5
                ' yields powerValue 1 minus zAlpha.
                powerValue = zDelta * Math.Sqrt(Math.Abs(model.C1 * model.K1 * model.M00 / (rhoFactor * sumRatios))) - zAlpha
                state = -7
                GoTo label0
            Case -174
                ' With MM cells 2, 2, 2 over M00 = 8 each ratio is 0.25, so sumRatios is
                ' ConstantKeyValue(0) plus 0.75.
                sumRatios = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
                state = -6
                GoTo label0
            Case -173
                Return
            Case Else
                selector = 3
                GoTo label1
        End Select

label6:
        state = Support.ValueSource.SeedKey(88)
        selector = 2
        GoTo label1

label7:
        GoTo label0
    End Sub

    ''' <summary>
    ''' Every parameter is ByRef, so the writes to status, errorCode, both flags, model, values and
    ''' settings reach the caller. Input, check and output machines run in turn with separate state,
    ''' and only the output machine returns.
    ''' </summary>
    Private Sub LoadParameters(ByRef status As Integer,
                               ByRef errorCode As Integer,
                               ByRef column As Integer,
                               ByRef outputFlag1 As Double,
                               ByRef outputFlag2 As Double,
                               ByRef model As PowerTypes.MixMeanM4Type,
                               ByRef values(,) As Double,
                               ByRef settings As PowerTypes.MixM4Type)
        Dim scratch As Double
        Dim inputState As Integer
        Dim checkState As Integer
        Dim outputState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo label1

label0:
        ' An unmatched input code falls into label1, which reseeds inputState from
        ' ConstantHashValue(0).
        inputState = inputState Xor ConstantTable2.ConstantHashValue(191)
        Select Case inputState
            Case 177
                ' When Power equals ConstantKeyValue(9), Beta is forced to
                ' ConstantKeyValue(9) and control leaves the input steps for Delta.
                If model.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo label2
                End If
                GoTo label10
            Case 178
                model.RandLevel = settings.RandomLevel
                inputState = 1
                GoTo label0
            Case 179
                model.Beta = ConstantTable2.ConstantKeyValue(0) - model.Power
                inputState = 3
                GoTo label0
            Case 180
                ' errorCode is only reset here; failed checks later do not set it.
                errorCode = ConstantTable2.ConstantHashValue(0)
                inputState = 6
                GoTo label0
            Case 181
                model.Alpha = values(ConstantTable2.ConstantHashValue(12), column)
                inputState = 2
                GoTo label0
            Case 182
                model.Power = values(ConstantTable2.ConstantHashValue(7), column)
                inputState = 5
                GoTo label0
            Case 183
                GoTo label3
        End Select

label1:
        inputState = ConstantTable2.ConstantHashValue(0)
        GoTo label0

label2:
        model.Beta = ConstantTable2.ConstantKeyValue(9)

label3:
        model.Delta = values(ConstantTable2.ConstantHashValue(1), column)
        GoTo label5

label4:
        ' Unmatched check codes fall into label5 and reseed checkState. A failed check jumps to
        ' label7 past label6, so N keeps ConstantKeyValue(9) if the -155 step already ran, else
        ' its prior value.
        checkState = checkState Xor ConstantTable2.ConstantHashValue(637)
        Select Case checkState
            Case -172
                If Not (model.MM10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = SampleSizeCalculator2.SelectConstant(71)
                GoTo label4
            Case -171
                If Not (model.K1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -36
                GoTo label4
            Case -170
                model.Sigma = values(ConstantTable2.ConstantHashValue(2), column)
                checkState = -26
                GoTo label4
            Case -169
                ' M00 is the divisor of every ratio in CalculatePower; like the other checked
                ' values it must be strictly greater than ConstantKeyValue(5) here.
                model.M00 = values(ConstantTable2.ConstantHashValue(6), column)
                checkState = -40
                GoTo label4
            Case -168
                model.K1 = values(ConstantTable2.ConstantHashValue(8), column)
                checkState = -27
                GoTo label4
            Case -167
                model.M11 = values(ConstantTable2.ConstantHashValue(4), column)
                checkState = -28
                GoTo label4
            Case -166
                If Not (model.MM11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -34
                GoTo label4
            Case -165
                ' MM01, MM10 and MM11 are never read from values here; the MM checks see whatever
                ' model holds after these calls, each given M00, an M cell and its MM cell.
                SurvivalPowerCalc.ComputeSumAndProduct(model.M00, model.M10, model.MM10, scratch)
                checkState = -25
                GoTo label4
            Case -164
                model.C1 = values(ConstantTable2.ConstantHashValue(15), column)
                checkState = -32
                GoTo label4
            Case -163
                SurvivalPowerCalc.ComputeSumAndProduct(model.M00, model.M01, model.MM01, scratch)
                checkState = -29
                GoTo label4
            Case -162
                model.Rho = values(ConstantTable2.ConstantHashValue(3), column)
                checkState = -17
                GoTo label4
            Case -161
                SurvivalPowerCalc.ComputeSumAndProduct(model.M00, model.M11, model.MM11, scratch)
                checkState = -35
                GoTo label4
            Case -160
                model.M01 = values(ConstantTable2.ConstantHashValue(24), column)
                checkState = -39
                GoTo label4
            Case -159
                model.M10 = values(ConstantTable2.ConstantHashValue(25), column)
                checkState = -31
                GoTo label4
            Case -158
                If Not (model.MM01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -20
                GoTo label4
            Case -157
                If Not (model.C1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -19
                GoTo label4
            Case -156
                If Not (model.M00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -38
                GoTo label4
            Case -155
                model.N = ConstantTable2.ConstantKeyValue(9)
                checkState = -37
                GoTo label4
            Case -154
                GoTo label6
        End Select

label5:
        checkState = Support.ValueSource.SeedKey(76)
        GoTo label4

label6:
        ' C1 and K1 multiply the plain cell sum: C1 = 2, K1 = 3 with cells 8, 4, 4, 4 gives N =
        ' 120.
        model.N = model.C1 * model.K1 * (model.M00 + model.MM01 + model.MM10 + model.MM11)

label7:
        ' MM01 reaches the grid on both the pass and fail paths, before the output machine starts.
        values(ConstantTable2.ConstantHashValue(48), column) = model.MM01
        GoTo label9

label8:
        outputState = outputState Xor ConstantTable2.ConstantHashValue(271)
        Select Case outputState
            Case -173
                settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                outputState = Support.ValueSource.SeedKey(74)
                GoTo label8
            Case -172
                ' N is written even after a failed check, so the column may receive
                ' ConstantKeyValue(9) instead of a product.
                values(ConstantTable2.ConstantHashValue(41), column) = model.N
                outputState = -11
                GoTo label8
            Case -171
                values(ConstantTable2.ConstantHashValue(67), column) = model.MM11
                outputState = -5
                GoTo label8
            Case -170
                values(ConstantTable2.ConstantHashValue(18), column) = model.MM10
                outputState = -6
                GoTo label8
            Case -169
                outputFlag1 = ConstantTable2.ConstantKeyValue(9)
                outputState = -10
                GoTo label8
            Case -168
                settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                outputState = -8
                GoTo label8
            Case -167
                outputFlag2 = ConstantTable2.ConstantKeyValue(9)
                outputState = -13
                GoTo label8
            Case -166
                ' AltHypo is the one value here copied from settings into model.
                model.AltHypo = settings.AltHypo
                outputState = -12
                GoTo label8
            Case -165
                settings.Active = ConstantTable2.ConstantHashValue(1)
                GoTo label11
            Case -164
                Return
        End Select

label9:
        outputState = SampleSizeCalculator2.SelectConstant(78)
        GoTo label8

label10:
        inputState = ConstantTable2.ConstantHashValue(6)
        GoTo label0

label11:
        outputState = -4
        GoTo label8
    End Sub
End Module
