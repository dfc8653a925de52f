''' <summary>
''' Computes power for a four-cell design, C00 and the three CC cells, from one column of a values
''' grid. LoadParameters copies that column into a MixMeanC4Type model, checks M1, C00 and the CC
''' cells against ConstantKeyValue(5), computes N, writes the CC cells and N back and updates the
''' MixC4Type settings. CalculatePower reads those loaded fields to set C and, when its cell test
''' passes, N, PowerTrial and BetaTrial, so loading has to come first. Most steps in both methods
''' run as state machines in which a stored code is XORed with a table value to choose the next
''' Select Case branch.
''' </summary>
Module C4AltCalculator
    Private Enum C4AltParameters
        C4AltParam0
        C4AltParam1
        C4AltParam2
        Alpha
        Power
        C4AltParam3
        C4AltParam4
        C4AltParam5
        C4AltParam6
        M
        C4AltParam7
        C4AltParam8
        ''' <summary>
        ''' Pinned to 13, so 12 gets no name and the members after it count on from 14: N1 is 18 and
        ''' N is 22. Changing this value shifts every later member.
        ''' </summary>
        M2 = 13
        C4AltParam9
        C4AltParam10
        C4AltParam11
        C4AltParam12
        N1
        C4AltParam13
        C4AltParam14
        C4AltParam15
        N
        C4AltParam16
        C4AltParam17
    End Enum

    ''' <summary>
    ''' Nothing is returned; results land on the ByRef model. A failed cell test returns with C at
    ''' ConstantKeyValue(9) and with N, PowerTrial and BetaTrial untouched. Locals start at 0, so
    ''' the dispatch must compute the ratios before sumRatios, icFactor before rhoFactor, all of
    ''' them before powerValue, then PowerTrial, then BetaTrial.
    ''' </summary>
    Private Sub CalculatePower(ByRef model As PowerTypes.MixMeanC4Type,
                               ByRef panel As PASS_2025.PanelFrm)
        Dim ratio11 As Double
        Dim ratio10 As Double
        Dim ratio01 As Double
        Dim sumRatios As Double
        Dim icFactor As Double
        Dim rhoFactor As Double
        Dim powerValue As Double
        Dim zAlpha As Double
        Dim quantileArgument As Double
        Dim state As Integer
        Dim selector As Integer
        Dim dispatcher As Integer
        Dim cellFlag As Integer

        ' A cell maps to 1 when it is below ConstantKeyValue(5) or NaN, since Not (NaN >= x) is
        ' True, and to 0 otherwise; cellFlag is 0 only if all four mapped values equal
        ' ConstantHashValue(0). And, not AndAlso, runs every test.
        If If(Not (model.C00 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(Not (model.CC01 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(Not (model.CC10 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) And
           If(Not (model.CC11 >= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            cellFlag = 0
        Else
            cellFlag = 1
        End If
        ' A passing check continues to the ratio step. A failed cell check replaces C with
        ' ConstantKeyValue(9) and returns before power is computed. Example: cells 8,
        ' 4, 4, 4 give C = 20.
        If cellFlag = 0 Then
            model.C = model.C00 + model.CC01 + model.CC10 + model.CC11
        Else
            model.C = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

label0:
        ' Each ratio divides a CC cell by C00: CC11 = 4 with C00 = 8 gives 0.5. Double division
        ' never throws, so a zero C00 yields Infinity or NaN here and in the other ratios.
        ratio11 = model.CC11 / model.C00
        GoTo label7

label1:
        ' Each power step stores a raw code and jumps here; the XOR with ConstantHashValue(633)
        ' yields what label6 later matches, so literals such as 4, 5 and 24 are not case labels
        ' themselves.
        state = state Xor ConstantTable2.ConstantHashValue(633)
        GoTo label5

label2:
        selector = selector Xor ConstantTable2.ConstantHashValue(636)
        GoTo label4

label3:
        ' Decoded, -178 goes to label5, -176 to label2 and -177 to a selector match; an unmatched
        ' selector resets dispatcher to -29 and retries, and an unmatched dispatcher falls through
        ' into label4.
        dispatcher = dispatcher Xor ConstantTable2.ConstantHashValue(52)
        Select Case dispatcher
            Case -178
                GoTo label5
            Case -177
                Select Case selector
                    Case -173
                        GoTo label6
                    Case -172
                        GoTo label7
                    Case -171
                        GoTo label8
                End Select
                dispatcher = -29
                GoTo label3
            Case -176
                GoTo label2
        End Select

label4:
        dispatcher = SampleSizeCalculator2.SelectConstant(71)
        GoTo label3

label5:
        selector = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        dispatcher = -3
        GoTo label3

label6:
        Select Case state
            Case 174
                ratio01 = model.CC01 / model.C00
                state = 4
                GoTo label1
            Case 175
                model.PowerTrial = ApproximationMath.StandardNormalCdf(powerValue)
                state = 5
                GoTo label1
            Case 176
                ' The absolute value drops Delta's sign: Delta = -3 with Sigma = 2 gives zDelta
                ' 1.5, as does Delta = 3.
                Dim zDelta As Double = Math.Abs(model.Delta / model.Sigma)
                quantileArgument = ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(quantileArgument)
                ' Math.Abs keeps the square root defined when rhoFactor or the product is
                ' negative. Example: if M1*C00*icFactor/(rhoFactor*sumRatios) is 16, the root is
                ' 4, and zDelta 0.5 gives powerValue 2 minus zAlpha.
                powerValue = zDelta * Math.Sqrt(Math.Abs(model.M1 * model.C00 * icFactor / (rhoFactor * sumRatios))) - zAlpha
                state = 6
                GoTo label1
            Case 177
                ' N is M1 times the same cell sum stored in C: M1 = 3 with cells 8, 4, 4, 4 gives
                ' N = 60.
                model.N = model.M1 * (model.C00 + model.CC01 + model.CC10 + model.CC11)
                state = 24
                GoTo label1
            Case 178
                model.BetaTrial = ConstantTable2.ConstantKeyValue(0) - model.PowerTrial
                state = 0
                GoTo label1
            Case 179
                sumRatios = ConstantTable2.ConstantKeyValue(0) + ratio11 + ratio10 + ratio01
                state = 3
                GoTo label1
            Case 180
                ' icFactor feeds rhoFactor and also multiplies the numerator of powerValue
                ' directly, so M1 reaches the power term three ways: as a factor, through icFactor
                ' and through rhoFactor.
                icFactor = (model.M1 - ConstantTable2.ConstantKeyValue(0)) * (model.M1 + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
                state = 2
                GoTo label1
            Case 181
                ' With Rho2 = 0 the icFactor term vanishes and rhoFactor is just
                ' ConstantKeyValue(0) minus Rho1.
                rhoFactor = ConstantTable2.ConstantKeyValue(0) - model.Rho1 + model.Rho2 * model.M1 * icFactor
                state = 7
                GoTo label1
            Case 182
                ratio10 = model.CC10 / model.C00
                GoTo label10
            Case 183
                ' The only exit on the success path; an unmatched state sets selector to -28 and
                ' goes back in through label2.
                Return
            Case Else
                selector = -28
                GoTo label2
        End Select

label7:
        state = ConstantTable2.ConstantHashValue(1)
        selector = -27
        GoTo label2

label8:
        GoTo label1

label9:
        GoTo label0

label10:
        state = 25
        GoTo label1
    End Sub

    ''' <summary>
    ''' Every parameter is ByRef, so the writes to status, errorCode, both flags, model, values and
    ''' settings reach the caller. Input, check and output machines run in turn with separate state
    ''' variables, and the only Return sits in the output machine.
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
        ' An unmatched input code falls out of this Select Case into label1, which reseeds
        ' inputState and starts the input machine over.
        inputState = inputState Xor ConstantTable2.ConstantHashValue(633)
        Select Case inputState
            Case -178
                ' When Power equals ConstantKeyValue(9), Beta is forced to
                ' ConstantKeyValue(9) and control leaves the input steps for Delta.
                If model.Power = ConstantTable2.ConstantKeyValue(9) Then
                    GoTo label2
                End If
                GoTo label10
            Case -177
                model.Alpha = values(ConstantTable2.ConstantHashValue(12), column)
                inputState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                GoTo label0
            Case -176
                model.Power = values(ConstantTable2.ConstantHashValue(7), column)
                inputState = -7
                GoTo label0
            Case -175
                model.Beta = ConstantTable2.ConstantKeyValue(0) - model.Power
                inputState = -29
                GoTo label0
            Case -174
                model.RandLevel = settings.RandomLevel
                inputState = -8
                GoTo label0
            Case -173
                ' errorCode is only reset here; no failed check later in this method sets it.
                errorCode = ConstantTable2.ConstantHashValue(0)
                inputState = -27
                GoTo label0
            Case -172
                GoTo label3
        End Select

label1:
        inputState = SampleSizeCalculator2.SelectConstant(73)
        GoTo label0

label2:
        model.Beta = ConstantTable2.ConstantKeyValue(9)

label3:
        model.Delta = values(ConstantTable2.ConstantHashValue(1), column)
        GoTo label5

label4:
        ' Unmatched codes fall into label5 and reseed checkState. A failed check jumps to label7,
        ' skipping label6, so N stays ConstantKeyValue(9) if the -176 step already ran, else keeps
        ' its prior value.
        checkState = checkState Xor ConstantTable2.ConstantHashValue(681)
        Select Case checkState
            Case -182
                ' Checks here are strictly greater than ConstantKeyValue(5), while
                ' CalculatePower's cell test accepts a value equal to it.
                If Not (model.CC10 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -31
                GoTo label4
            Case -181
                model.Rho1 = values(ConstantTable2.ConstantHashValue(4), column)
                checkState = -5
                GoTo label4
            Case -180
                ' CC01, CC10 and CC11 are never read from values here; the CC checks see whatever
                ' model holds after these calls, each given C00, a C cell and its CC cell.
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C01, model.CC01, scratch)
                checkState = -17
                GoTo label4
            Case -179
                model.Rho2 = values(ConstantTable2.ConstantHashValue(3), column)
                checkState = -20
                GoTo label4
            Case -178
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C11, model.CC11, scratch)
                checkState = -26
                GoTo label4
            Case -177
                model.C01 = values(ConstantTable2.ConstantHashValue(8), column)
                checkState = -28
                GoTo label4
            Case -176
                model.N = ConstantTable2.ConstantKeyValue(9)
                checkState = -29
                GoTo label4
            Case -175
                model.C11 = values(ConstantTable2.ConstantHashValue(24), column)
                checkState = -32
                GoTo label4
            Case -174
                model.C10 = values(ConstantTable2.ConstantHashValue(6), column)
                checkState = -25
                GoTo label4
            Case -173
                If Not (model.C00 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = Support.ValueSource.SeedKey(76)
                GoTo label4
            Case -172
                model.Sigma = values(ConstantTable2.ConstantHashValue(2), column)
                checkState = -3
                GoTo label4
            Case -171
                If Not (model.M1 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -27
                GoTo label4
            Case -170
                model.M1 = values(ConstantTable2.ConstantHashValue(25), column)
                checkState = -6
                GoTo label4
            Case -169
                If Not (model.CC11 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -19
                GoTo label4
            Case -168
                If Not (model.CC01 > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo label7
                End If
                checkState = -4
                GoTo label4
            Case -167
                SurvivalPowerCalc.ComputeSumAndProduct(model.C00, model.C10, model.CC10, scratch)
                checkState = -8
                GoTo label4
            Case -166
                model.C00 = values(ConstantTable2.ConstantHashValue(15), column)
                checkState = -7
                GoTo label4
            Case -165
                GoTo label6
        End Select

label5:
        checkState = SampleSizeCalculator2.SelectConstant(71)
        GoTo label4

label6:
        ' Reached only when every check passes, then falls through into label7. Example: M1 = 2
        ' with C00 10 and CC cells 5, 5, 5 gives N = 50.
        model.N = model.M1 * (model.C00 + model.CC01 + model.CC10 + model.CC11)

label7:
        values(ConstantTable2.ConstantHashValue(18), column) = model.CC01
        GoTo label9

label8:
        ' Unmatched codes fall into label9 and reseed outputState. Besides the grid writes, this
        ' machine sets settings.PowerTrial and ActAlpha to ConstantKeyValue(5), both flags to
        ' ConstantKeyValue(9), and copies AltHypo from settings into model.
        outputState = outputState Xor ConstantTable2.ConstantHashValue(681)
        Select Case outputState
            Case -174
                settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                outputState = -32
                GoTo label8
            Case -173
                outputFlag2 = ConstantTable2.ConstantKeyValue(9)
                outputState = -19
                GoTo label8
            Case -172
                ' N is written even after a failed check, so the column can receive the preset
                ' ConstantKeyValue(9) instead of a product.
                values(ConstantTable2.ConstantHashValue(120), column) = model.N
                outputState = -20
                GoTo label8
            Case -171
                settings.Active = ConstantTable2.ConstantHashValue(1)
                outputState = Support.ValueSource.SeedKey(85)
                GoTo label8
            Case -170
                outputFlag1 = ConstantTable2.ConstantKeyValue(9)
                outputState = -27
                GoTo label8
            Case -169
                values(ConstantTable2.ConstantHashValue(26), column) = model.CC11
                outputState = -30
                GoTo label8
            Case -168
                values(ConstantTable2.ConstantHashValue(67), column) = model.CC10
                outputState = -31
                GoTo label8
            Case -167
                settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                outputState = -28
                GoTo label8
            Case -166
                model.AltHypo = settings.AltHypo
                GoTo label11
            Case -165
                Return
        End Select

label9:
        outputState = Support.ValueSource.SeedKey(76)
        GoTo label8

label10:
        inputState = -26
        GoTo label0

label11:
        outputState = -29
        GoTo label8
    End Sub
End Module
