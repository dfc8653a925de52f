''' <summary>
''' Computes power for a four-cell design, K00 and the three KK cells, from one column of a values
''' grid. LoadParameters copies that column into a MixMeanK4Type model, checks M1 and the cells
''' against ConstantKeyValue(5), computes N, writes the KK cells and N back and updates the
''' MixK4Type settings. CalculatePower reads those loaded fields to build K and to set PowerTrial
''' and BetaTrial, so loading has to come first. Most steps in both methods run as state machines: a
''' step stores a code, a dispatcher XORs it with a table value, and Select Case chooses the next
''' step.
''' </summary>
Module K4Calculator
    ''' <summary>
    ''' No member has an explicit value, so they count from 0: Alpha 3, Power 4, M 9, M2 11, N1 16,
    ''' N 20 and K 21.
    ''' </summary>
    Private Enum K4Parameters
        K4Param0
        K4Param1
        K4Param2
        Alpha
        Power
        K4Param3
        K4Param4
        K4Param5
        K4Param6
        M
        K4Param7
        M2
        K4Param8
        K4Param9
        K4Param10
        K4Param11
        N1
        K4Param12
        K4Param13
        K4Param14
        N
        K
    End Enum

    ''' <summary>
    ''' Writes K, PowerTrial and BetaTrial onto the ByRef model and leaves N alone. No cell test
    ''' ends it early: a cell below ConstantKeyValue(5) only drops out of K, and all ratios are
    ''' still computed.
    ''' </summary>
    Private Sub CalculatePower(ByRef model As PowerTypes.MixMeanK4Type,
                               ByRef panel As PASS_2025.PanelFrm)
        Dim ratio11 As Double
        Dim ratio10 As Double
        Dim ratio01 As Double
        Dim sumRatios As Double
        Dim rhoFactor As Double
        Dim powerValue As Double
        Dim quantileArgument As Double
        Dim zAlpha As Double
        Dim state As Integer
        Dim selector As Integer
        Dim dispatcher As Integer

        ' K starts at ConstantKeyValue(5) and gains each cell at least that large; with cells 8,
        ' 4, 4, 4 all qualifying, K is ConstantKeyValue(5) plus 20. A NaN cell fails its
        ' comparison and is left out.
        model.K = ConstantTable2.ConstantKeyValue(5)
        If model.K00 >= ConstantTable2.ConstantKeyValue(5) Then
            model.K += model.K00
        End If
        If model.KK01 >= ConstantTable2.ConstantKeyValue(5) Then
            model.K += model.KK01
        End If
        If model.KK10 >= ConstantTable2.ConstantKeyValue(5) Then
            model.K += model.KK10
        End If
        If model.KK11 >= ConstantTable2.ConstantKeyValue(5) Then
            model.K += model.KK11
        End If
        ' Double division never throws, so a zero K00 gives Infinity or NaN here and in the other
        ' ratios. KK11 = 4 over K00 = 8 is 0.5.
        ratio11 = model.KK11 / model.K00
        GoTo label5

label0:
        ' Every step stores a raw code and returns here; the XOR with ConstantHashValue(49) yields
        ' the value label6 matches, and label4 then resets selector and dispatcher for the next
        ' pass.
        state = state Xor ConstantTable2.ConstantHashValue(49)
        GoTo label4

label1:
        selector = selector Xor ConstantTable2.ConstantHashValue(678)
        GoTo label3

label2:
        ' Decoded, 183 routes by selector to label5, label6 or label7 (an unmatched selector sets
        ' dispatcher 22 and retries), 184 goes to label4 and 185 to label1; an unmatched
        ' dispatcher falls into label3.
        dispatcher = dispatcher Xor ConstantTable2.ConstantHashValue(53)
        Select Case dispatcher
            Case 183
                Select Case selector
                    Case 180
                        GoTo label5
                    Case 181
                        GoTo label6
                    Case 182
                        GoTo label7
                End Select
                dispatcher = 22
                GoTo label2
            Case 184
                GoTo label4
            Case 185
                GoTo label1
        End Select

label3:
        dispatcher = ConstantTable2.ConstantHashValue(88)
        GoTo label2

label4:
        selector = ConstantTable2.ConstantHashValue(0)
        dispatcher = 23
        GoTo label2

label5:
        state = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        selector = 3
        GoTo label1

label6:
        ' Locals start at 0, so the dispatch must run the three ratios before sumRatios, rhoFactor
        ' and sumRatios before powerValue, then PowerTrial, then BetaTrial. An unmatched state
        ' sets selector 1 and re-enters through label1.
        Select Case state
            Case -182
                model.PowerTrial = ApproximationMath.StandardNormalCdf(powerValue)
                state = -28
                GoTo label0
            Case -181
                ' Rho = 0 reduces rhoFactor to ConstantKeyValue(0) whatever M1 is, and M1 equal to
                ' ConstantKeyValue(0) does the same whatever Rho is.
                rhoFactor = ConstantTable2.ConstantKeyValue(0) + (model.M1 - ConstantTable2.ConstantKeyValue(0)) * model.Rho
                state = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                GoTo label0
            Case -180
                sumRatios = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
                state = -32
                GoTo label0
            Case -179
                Dim zDelta As Double = Math.Abs(model.Delta / model.Sigma)
                quantileArgument = ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(quantileArgument)
                ' Math.Abs keeps the root defined if rhoFactor or the product is negative. M1 = 2,
                ' K00 = 8 and rhoFactor*sumRatios = 1 give a root of 4, so zDelta 0.5 yields
                ' powerValue 2 minus zAlpha.
                powerValue = zDelta * Math.Sqrt(Math.Abs(model.M1 * model.K00 / (rhoFactor * sumRatios))) - zAlpha
                state = -31
                GoTo label0
            Case -178
                ratio10 = model.KK10 / model.K00
                state = -5
                GoTo label0
            Case -177
                model.BetaTrial = ConstantTable2.ConstantKeyValue(0) - model.PowerTrial
                state = -6
                GoTo label0
            Case -176
                ratio01 = model.KK01 / model.K00
                state = -25
                GoTo label0
            Case -175
                Return
            Case Else
                selector = 1
                GoTo label1
        End Select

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
                               ByRef model As PowerTypes.MixMeanK4Type,
                               ByRef values(,) As Double,
                               ByRef settings As PowerTypes.MixK4Type)
        Dim scratch As Double
        Dim inputState As Integer
        Dim checkState As Integer
        Dim outputState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo label1

label0:
        inputState = inputState Xor ConstantTable2.ConstantHashValue(49)
        Select Case inputState
            Case 179
                model.RandLevel = settings.RandomLevel
                GoTo label10
            Case 180
                model.Alpha = values(ConstantTable2.ConstantHashValue(12), column)
                inputState = 30
                GoTo label0
            Case 181
                model.Power = values(ConstantTable2.ConstantHashValue(7), column)
                inputState = 28
                GoTo label0
            Case 182
                model.Beta = ConstantTable2.ConstantKeyValue(0) - model.Power
                inputState = 18
                GoTo label0
            Case 183
                ' When Power equals ConstantKeyValue(9), Beta is forced to
                ' ConstantKeyValue(9) and control leaves the input steps for Delta. Any input step
                ' not yet reached is skipped on that path.
                If model.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo label2
                End If
                inputState = ConstantTable2.ConstantHashValue(102)
                GoTo label0
            Case 184
                ' errorCode is only reset here; a failed check later does not set it.
                errorCode = ConstantTable2.ConstantHashValue(0)
                inputState = 24
                GoTo label0
            Case 185
                GoTo label3
        End Select

label1:
        inputState = ConstantTable2.ConstantHashValue(121)
        GoTo label0

label2:
        model.Beta = ConstantTable2.ConstantKeyValue(9)

label3:
        model.Delta = values(ConstantTable2.ConstantHashValue(1), column)
        GoTo label5

label4:
        ' Unmatched check codes fall into label5 and reseed checkState. A failed check jumps to
        ' label7 past label6, so N keeps ConstantKeyValue(9) if the -171 step already ran, else
        ' its prior value.
        checkState = checkState Xor ConstantTable2.ConstantHashValue(218)
        Select Case checkState
            Case -181
                ' Checks are strictly greater than ConstantKeyValue(5), while CalculatePower adds
                ' a cell to K when it merely equals that value.
                If Not (model.KK10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -13
                GoTo label4
            Case -180
                If Not (model.KK01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -31
                GoTo label4
            Case -179
                ' KK01, KK10 and KK11 are never read from values here; the KK checks see whatever
                ' model holds after these calls, each given K00, a K cell and its KK cell.
                SurvivalPowerCalc.ComputeSumAndProduct(model.K00, model.K10, model.KK10, scratch)
                checkState = -14
                GoTo label4
            Case -178
                model.K01 = values(ConstantTable2.ConstantHashValue(8), column)
                checkState = -27
                GoTo label4
            Case -177
                model.K10 = values(ConstantTable2.ConstantHashValue(6), column)
                checkState = -6
                GoTo label4
            Case -176
                model.K11 = values(ConstantTable2.ConstantHashValue(24), column)
                checkState = -2
                GoTo label4
            Case -175
                SurvivalPowerCalc.ComputeSumAndProduct(model.K00, model.K01, model.KK01, scratch)
                checkState = -25
                GoTo label4
            Case -174
                If Not (model.K00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -26
                GoTo label4
            Case -173
                model.K00 = values(ConstantTable2.ConstantHashValue(15), column)
                checkState = -28
                GoTo label4
            Case -172
                model.M1 = values(ConstantTable2.ConstantHashValue(25), column)
                checkState = -5
                GoTo label4
            Case -171
                model.N = ConstantTable2.ConstantKeyValue(9)
                checkState = -3
                GoTo label4
            Case -170
                model.Sigma = values(ConstantTable2.ConstantHashValue(2), column)
                checkState = -16
                GoTo label4
            Case -169
                If Not (model.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = SampleSizeCalculator2.SelectConstant(84)
                GoTo label4
            Case -168
                SurvivalPowerCalc.ComputeSumAndProduct(model.K00, model.K11, model.KK11, scratch)
                checkState = -1
                GoTo label4
            Case -167
                If Not (model.KK11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -15
                GoTo label4
            Case -166
                model.Rho = values(ConstantTable2.ConstantHashValue(4), column)
                checkState = -7
                GoTo label4
            Case -165
                GoTo label6
        End Select

label5:
        checkState = TrialBoundsThree.GetCaseValue(87)
        GoTo label4

label6:
        ' Unlike K in CalculatePower, N uses the plain cell sum with no ConstantKeyValue(5) start:
        ' M1 = 3 with cells 8, 4, 4, 4 gives 60.
        model.N = model.M1 * (model.K00 + model.KK01 + model.KK10 + model.KK11)

label7:
        ' KK01 goes to row ConstantHashValue(31) on both the pass and fail paths, before the
        ' output machine starts.
        values(ConstantTable2.ConstantHashValue(31), column) = model.KK01
        GoTo label9

label8:
        outputState = outputState Xor ConstantTable2.ConstantHashValue(271)
        Select Case outputState
            Case -180
                values(ConstantTable2.ConstantHashValue(18), column) = model.KK11
                outputState = -31
                GoTo label8
            Case -179
                values(ConstantTable2.ConstantHashValue(48), column) = model.KK10
                outputState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                GoTo label8
            Case -178
                ' N is written even after a failed check, so the column may receive
                ' ConstantKeyValue(9) instead of a product.
                values(ConstantTable2.ConstantHashValue(65), column) = model.N
                outputState = -5
                GoTo label8
            Case -177
                outputFlag2 = ConstantTable2.ConstantKeyValue(9)
                outputState = -6
                GoTo label8
            Case -176
                settings.Active = ConstantTable2.ConstantHashValue(1)
                outputState = -2
                GoTo label8
            Case -175
                settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                outputState = -3
                GoTo label8
            Case -174
                settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                outputState = -4
                GoTo label8
            Case -173
                outputFlag1 = ConstantTable2.ConstantKeyValue(9)
                outputState = -32
                GoTo label8
            Case -172
                ' AltHypo is the one value here copied from settings into model; the other steps
                ' write to values, settings or the flags.
                model.AltHypo = settings.AltHypo
                GoTo label11
            Case -171
                Return
        End Select

label9:
        outputState = SampleSizeCalculator2.SelectConstant(71)
        GoTo label8

label10:
        inputState = 31
        GoTo label0

label11:
        outputState = -1
        GoTo label8
    End Sub
End Module
