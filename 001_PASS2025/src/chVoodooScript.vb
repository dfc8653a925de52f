''' <summary>
''' Computes power, beta and sample sizes from a numeric parameter table, using normal-quantile
''' formulas, odds ratios and numerical integrals of a weighted logistic-shaped integrand. The
''' LoadParameters variants copy one table column into ByRef variables. ComputeBeta and
''' ComputeOddsRatio turn two proportions, or an odds ratio, into beta. ComputeNormalPower and
''' ComputeNormalSampleSize derive group probabilities, means and variances through SolveIntercept
''' and IntegrateMoment, then apply one closed-form formula in each direction. ComputeLimit turns
''' noncentral t quantiles into a confidence limit. Most methods run as state loops: integer states
''' are XORed with ConstantTable2 entries, and a Select Case on the result picks the next labeled
''' block, so those table values decide which assignments run and in what order.
''' </summary>
Module PowerMathHelpers
    ''' <summary>
    ''' Returns beta both in beta and in result. A one-sided or two-sided normal critical value is
    ''' subtracted from a standardized effect, and the tail beyond that z is taken. XType zero uses
    ''' the two-proportion formula with a pooled proportion. Any other XType uses the log odds ratio
    ''' from ComputeOddsRatio.
    ''' </summary>
    Private Sub ComputeBeta(ByRef sampleSize As Double, ByRef xProportion As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef oddsRatio As Double, ByRef alpha As Double, ByRef beta As Double, ByRef result As Double, ByRef options As PowerTypes.PassLogRegType)
        Dim zPower, logOddsRatio As Double
        ' Equal proportions give no effect, so beta is set to alpha and every quantile computation
        ' is skipped.
        If p1 = p2 Then
            beta = alpha
        Else
            Dim pooled, zAlpha, level As Double
            ' AltHypo zero uses the whole alpha in one tail (quantile at ConstantKeyValue(0) −
            ' alpha). Any other value divides alpha by ConstantKeyValue(8) before taking the
            ' quantile.
            If options.AltHypo = 0 Then
                level = ConstantTable2.ConstantKeyValue(0) - alpha
                zAlpha = ApproximationMath.StandardNormalQuantile(level)
            Else
                level = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(level)
            End If
            ' ComputeOddsRatio takes p2 ByRef. When options.UseR is nonzero it overwrites p2 from
            ' oddsRatio, and the formulas below then use that derived p2.
            ComputeOddsRatio(p1, p2, oddsRatio, logOddsRatio, options.UseR)
            ' The two-proportion path leaves only through the ComputeTail label, so the log-odds
            ' formula after End If runs only for a nonzero XType.
            If options.XType = 0 Then
                Dim stepState, branchState, dispatchState As Integer
                ' Pooled proportion weighted by group share: p1 gets weight ConstantKeyValue(0) −
                ' xProportion and p2 gets weight xProportion.
                pooled = (ConstantTable2.ConstantKeyValue(0) - xProportion) * p1 + xProportion * p2
                GoTo EnterStep
AdvanceStep:
                ' stepState, branchState and dispatchState are each XORed with a fixed table entry
                ' on every pass. The resulting values route control between RunStep, EnterStep and
                ' SkipStep until RunStep reaches Case 183.
                stepState = stepState Xor ConstantTable2.ConstantHashValue(61)
                GoTo EnterBranch
AdvanceBranch:
                branchState = branchState Xor ConstantTable2.ConstantHashValue(681)
                GoTo EnterDispatch
Dispatch:
                dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(637)
                ' Only results 176, 177 and 178 lead anywhere. Case 176 then checks branchState,
                ' and an unmatched branchState stores 9 and dispatches again.
                Select Case dispatchState
                    Case 176
                        Select Case branchState
                            Case -177
                                GoTo RunStep
                            Case -176
                                GoTo EnterStep
                            Case -175
                                GoTo SkipStep
                        End Select
                        dispatchState = 9
                        GoTo Dispatch
                    Case 177
                        GoTo EnterBranch
                    Case 178
                        GoTo AdvanceBranch
                End Select
EnterDispatch:
                dispatchState = ConstantTable2.ConstantHashValue(24)
                GoTo Dispatch
EnterBranch:
                branchState = SampleSizeCalculator2.SelectConstant(78)
                dispatchState = 10
                GoTo Dispatch
RunStep:
                ' Case 182 sets zPower and Case 181 divides it, so the quotient is meaningful only
                ' when 182 is reached before 181. Any other stepState is sent back through
                ' AdvanceBranch.
                Select Case stepState
                    Case 181
                        ' Divides by sqrt(p1(K0−p1) + p2(K0−p2)(K0−x)/x), where K0 is
                        ' ConstantKeyValue(0) and x is xProportion. Math.Abs keeps Math.Sqrt from
                        ' receiving a negative argument. A zero xProportion gives an infinite or
                        ' NaN Double rather than an exception.
                        zPower /= Math.Sqrt(Math.Abs(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) + p2 * (ConstantTable2.ConstantKeyValue(0) - p2) * (ConstantTable2.ConstantKeyValue(0) - xProportion) / xProportion))
                        stepState = 6
                        GoTo AdvanceStep
                    Case 182
                        ' Numerator: |p1 − p2|·sqrt(n(K0 − x)) minus zAlpha·sqrt(pooled(K0 −
                        ' pooled)/x).
                        zPower = Math.Abs(p1 - p2) * Math.Sqrt(Math.Abs(sampleSize * (ConstantTable2.ConstantKeyValue(0) - xProportion))) - zAlpha * Math.Sqrt(Math.Abs(pooled * (ConstantTable2.ConstantKeyValue(0) - pooled) / xProportion))
                        stepState = 4
                        GoTo AdvanceStep
                    Case 183
                        ' Jumps past the log-odds formula straight to the tail computation.
                        GoTo ComputeTail
                    Case Else
                        branchState = -26
                        GoTo AdvanceBranch
                End Select
EnterStep:
                ' Loop entry: stepState is seeded from the table, and branchState −25 is XORed in
                ' AdvanceBranch to select the first block.
                stepState = ConstantTable2.ConstantHashValue(6)
                branchState = -25
                GoTo AdvanceBranch
SkipStep:
                GoTo AdvanceStep
            End If
            ' Log-odds path: z = |ln OR|·sqrt(n·p1(K0 − p1)) − zAlpha. If ComputeOddsRatio
            ' produced its fallback log value, that value is used here as it stands.
            zPower = Math.Abs(logOddsRatio) * Math.Sqrt(Math.Abs(sampleSize * p1 * (ConstantTable2.ConstantKeyValue(0) - p1))) - zAlpha
ComputeTail:
            ' Beta is the upper tail: ConstantKeyValue(0) minus the standard normal CDF at zPower.
            beta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zPower)
        End If
        ' result receives the same value as beta on both paths, including the p1 = p2 shortcut.
        result = beta
    End Sub

    ''' <summary>
    ''' Works in two directions depending on useR. With useR zero, oddsRatio is computed from p1 and
    ''' p2. Otherwise p2 is computed from p1 and oddsRatio. In both cases logOddsRatio is then
    ''' derived from oddsRatio.
    ''' </summary>
    Private Sub ComputeOddsRatio(ByRef p1 As Double, ByRef p2 As Double, ByRef oddsRatio As Double, ByRef logOddsRatio As Double, ByRef useR As Integer)
        If useR = 0 Then
            Dim invalidProportions As Integer
            ' Both proportions must lie strictly between ConstantKeyValue(5) and
            ' ConstantKeyValue(0). Because the bounds are strict, a value equal to either bound
            ' counts as invalid.
            If ConstantTable2.ConstantKeyValue(5) < p2 And p2 < ConstantTable2.ConstantKeyValue(0) And ConstantTable2.ConstantKeyValue(5) < p1 And p1 < ConstantTable2.ConstantKeyValue(0) Then
                invalidProportions = 0
            Else
                invalidProportions = 1
            End If
            If invalidProportions = 0 Then
                ' Odds of p2 divided by odds of p1. For example, p1 = p2 makes the numerator and
                ' denominator the same expression, so oddsRatio is exactly 1.
                oddsRatio = p2 / (ConstantTable2.ConstantKeyValue(0) - p2) / (p1 / (ConstantTable2.ConstantKeyValue(0) - p1))
            Else
                ' Out-of-range proportions store the ConstantKeyValue(9) entry instead of
                ' dividing.
                oddsRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            Dim invalidRatio As Integer
            ' This direction needs p1 strictly inside its range and oddsRatio above
            ' ConstantKeyValue(5).
            If ConstantTable2.ConstantKeyValue(5) < p1 And p1 < ConstantTable2.ConstantKeyValue(0) And oddsRatio > ConstantTable2.ConstantKeyValue(5) Then
                invalidRatio = 0
            Else
                invalidRatio = 1
            End If
            If invalidRatio = 0 Then
                ' Inverts the odds ratio: p2 = OR·p1 / (K0 − p1(K0 − OR)). This gives the p2 whose
                ' odds relative to p1 equal OR.
                p2 = oddsRatio * p1 / (ConstantTable2.ConstantKeyValue(0) - p1 * (ConstantTable2.ConstantKeyValue(0) - oddsRatio))
            Else
                ' An invalid p1 or ratio stores the ConstantKeyValue(9) entry in p2.
                p2 = ConstantTable2.ConstantKeyValue(9)
            End If
        End If
        ' Math.Log is taken only when oddsRatio exceeds ConstantKeyValue(5). Otherwise
        ' logOddsRatio gets the ConstantKeyValue(90) entry, so a sentinel ratio never reaches
        ' Math.Log.
        If oddsRatio > ConstantTable2.ConstantKeyValue(5) Then
            logOddsRatio = Math.Log(oddsRatio)
            Return
        End If
        logOddsRatio = ConstantTable2.ConstantKeyValue(90)
    End Sub

    ''' <summary>
    ''' Copies one column of table into the ByRef inputs used by ComputeBeta. It also resets the
    ''' iteration and result fields. Rows are selected by ConstantHashValue entries, and column
    ''' picks the scenario.
    ''' </summary>
    Private Sub LoadParameters(ByRef stepIndex As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef alpha As Double, ByRef oddsRatio As Double, ByRef sampleSize As Double, ByRef xProportion As Double, ByRef rValue As Double, ByRef scaledValue As Double, ByRef table(,) As Double, ByRef xComplement As Double, ByRef options As PowerTypes.PassLogRegType)
        Dim fieldState, stepState, dispatchState As Integer
        Dim useOddsRatio As Integer
        ' stepIndex is set before the state loop starts, so it is written whichever route the loop
        ' takes.
        stepIndex = ConstantTable2.ConstantHashValue(0)
        GoTo EnterStep
AdvanceStep:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(208)
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchState
            Case -170
                GoTo EnterStep
            Case -169
                Select Case stepState
                    Case -182
                        GoTo LoadP1
                    Case -181
                        GoTo ResetIteration
                    Case -180
                        GoTo CheckUseR
                    Case -179
                        GoTo UseOddsRatioInput
                End Select
                dispatchState = -18
                GoTo Dispatch
            Case -168
                GoTo AdvanceStep
        End Select
EnterDispatch:
        dispatchState = Support.ValueSource.SeedKey(85)
        GoTo Dispatch
EnterStep:
        stepState = SampleSizeCalculator2.SelectConstant(84)
        dispatchState = -32
        GoTo Dispatch
LoadP1:
        ' p1 comes from row ConstantHashValue(1) of the current column.
        p1 = table(ConstantTable2.ConstantHashValue(1), column)
        stepState = -1
        GoTo AdvanceStep
ResetIteration:
        iteration = ConstantTable2.ConstantHashValue(0)
        stepState = -7
        GoTo AdvanceStep
CheckUseR:
        ' A zero UseR goes straight to the proportion input. A nonzero UseR continues through the
        ' state loop, where UseOddsRatioInput is the block that sets useOddsRatio to 1.
        If options.UseR = 0 Then
            GoTo UseProportionInput
        End If
        stepState = -2
        GoTo AdvanceStep
UseOddsRatioInput:
        ' Both input blocks fall into LoadInputs, which reads row ConstantHashValue(2) under one
        ' of two meanings.
        useOddsRatio = 1
        GoTo LoadInputs
UseProportionInput:
        useOddsRatio = 0
LoadInputs:
        If useOddsRatio = 0 Then
            ' Row ConstantHashValue(2) is read as p2 here.
            p2 = table(ConstantTable2.ConstantHashValue(2), column)
            ' Clamps p2 into range. Values at or below ConstantKeyValue(5) become
            ' ConstantKeyValue(47), and values at or above ConstantKeyValue(0) become
            ' ConstantKeyValue(87). These clamps keep ComputeOddsRatio from receiving a boundary
            ' value.
            If p2 <= ConstantTable2.ConstantKeyValue(5) Then
                p2 = ConstantTable2.ConstantKeyValue(47)
            End If
            If p2 >= ConstantTable2.ConstantKeyValue(0) Then
                p2 = ConstantTable2.ConstantKeyValue(87)
            End If
        Else
            ' Row ConstantHashValue(2) is read as oddsRatio here instead. p2 is zeroed with
            ' ConstantKeyValue(5) so that ComputeOddsRatio can later derive it.
            p2 = ConstantTable2.ConstantKeyValue(5)
            oddsRatio = table(ConstantTable2.ConstantHashValue(2), column)
        End If
        ' sampleSize is read on both input paths before the field loop starts.
        sampleSize = table(ConstantTable2.ConstantHashValue(12), column)
        GoTo EnterFields
FieldStep:
        ' Each pass XORs fieldState with ConstantHashValue(271) and runs one assignment. Case 178
        ' ends the method.
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(271)
        Select Case fieldState
            Case 171
                ' firstResult and secondResult start at the ConstantKeyValue(9) entry.
                firstResult = ConstantTable2.ConstantKeyValue(9)
                fieldState = 30
                GoTo FieldStep
            Case 172
                ' scaledValue is the ConstantHashValue(6) row divided by ConstantKeyValue(10).
                scaledValue = table(ConstantTable2.ConstantHashValue(6), column) / ConstantTable2.ConstantKeyValue(10)
                fieldState = 31
                GoTo FieldStep
            Case 173
                xProportion = table(ConstantTable2.ConstantHashValue(7), column)
                fieldState = 1
                GoTo FieldStep
            Case 174
                rValue = table(ConstantTable2.ConstantHashValue(15), column)
                fieldState = 0
                GoTo FieldStep
            Case 175
                alpha = table(ConstantTable2.ConstantHashValue(8), column)
                fieldState = 3
                GoTo FieldStep
            Case 176
                ' xComplement reads xProportion, so it is correct only after Case 173 has loaded
                ' xProportion for this column.
                xComplement = ConstantTable2.ConstantKeyValue(0) - xProportion
                fieldState = 4
                GoTo FieldStep
            Case 177
                secondResult = ConstantTable2.ConstantKeyValue(9)
                fieldState = ConstantTable2.ConstantHashValue(102)
                GoTo FieldStep
            Case 178
                Return
        End Select
EnterFields:
        fieldState = ConstantTable2.ConstantHashValue(2)
        GoTo FieldStep
    End Sub
End Module

Module LogRegNormalizer
    ''' <summary>
    ''' Copies the same table rows as the other LoadParameters. Row ConstantHashValue(2) is always
    ''' read as an odds ratio here, with no UseR test and no clamping, and p2 is set to
    ''' ConstantKeyValue(5).
    ''' </summary>
    Private Sub LoadParameters(ByRef stepIndex As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef alpha As Double, ByRef oddsRatio As Double, ByRef sampleSize As Double, ByRef xProportion As Double, ByRef rValue As Double, ByRef scaledValue As Double, ByRef table(,) As Double, ByRef xComplement As Double, ByRef options As PowerTypes.PassLogRegType)
        Dim fieldState, branchState, dispatchState As Integer
        stepIndex = ConstantTable2.ConstantHashValue(0)
        GoTo EnterField
AdvanceField:
        ' Three-level state loop: fieldState picks the assignment, branchState picks among
        ' LoadField, EnterField and SkipField, and dispatchState routes between them.
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(62)
        GoTo EnterBranch
AdvanceBranch:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(681)
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(53)
        Select Case dispatchState
            Case 173
                GoTo EnterBranch
            Case 174
                Select Case branchState
                    Case -184
                        GoTo EnterField
                    Case -183
                        GoTo LoadField
                    Case -182
                        GoTo SkipField
                End Select
                dispatchState = 3
                GoTo Dispatch
            Case 175
                GoTo AdvanceBranch
        End Select
EnterDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(0)
        GoTo Dispatch
EnterBranch:
        branchState = Support.ValueSource.SeedKey(80)
        dispatchState = 1
        GoTo Dispatch
EnterField:
        ' fieldState is seeded from TrialBoundsThree before branchState −4 starts the dispatch.
        fieldState = TrialBoundsThree.GetCaseValue(103)
        branchState = -4
        GoTo AdvanceBranch
LoadField:
        Select Case fieldState
            Case -182
                p1 = table(ConstantTable2.ConstantHashValue(1), column)
                fieldState = -4
                GoTo AdvanceField
            Case -181
                oddsRatio = table(ConstantTable2.ConstantHashValue(2), column)
                fieldState = -26
                GoTo AdvanceField
            Case -180
                rValue = table(ConstantTable2.ConstantHashValue(15), column)
                fieldState = -3
                GoTo AdvanceField
            Case -179
                firstResult = ConstantTable2.ConstantKeyValue(9)
                fieldState = SampleSizeCalculator2.SelectConstant(81)
                GoTo AdvanceField
            Case -178
                p2 = ConstantTable2.ConstantKeyValue(5)
                fieldState = -7
                GoTo AdvanceField
            Case -177
                alpha = table(ConstantTable2.ConstantHashValue(8), column)
                fieldState = -29
                GoTo AdvanceField
            Case -176
                ' xComplement depends on xProportion from Case −171, so that case must run first
                ' for the complement to match this column.
                xComplement = ConstantTable2.ConstantKeyValue(0) - xProportion
                fieldState = -1
                GoTo AdvanceField
            Case -175
                ' Same scaling as in the other loader: the ConstantHashValue(6) row divided by
                ' ConstantKeyValue(10).
                scaledValue = table(ConstantTable2.ConstantHashValue(6), column) / ConstantTable2.ConstantKeyValue(10)
                fieldState = -30
                GoTo AdvanceField
            Case -174
                secondResult = ConstantTable2.ConstantKeyValue(9)
                fieldState = -28
                GoTo AdvanceField
            Case -173
                iteration = ConstantTable2.ConstantHashValue(0)
                fieldState = -8
                GoTo AdvanceField
            Case -172
                sampleSize = table(ConstantTable2.ConstantHashValue(12), column)
                fieldState = -25
                GoTo AdvanceField
            Case -171
                xProportion = table(ConstantTable2.ConstantHashValue(7), column)
                fieldState = -2
                GoTo AdvanceField
            Case -170
                Return
            ' An unmatched fieldState is passed back through AdvanceBranch with branchState −2
            ' instead of assigning anything.
            Case Else
                branchState = -2
                GoTo AdvanceBranch
        End Select
SkipField:
        GoTo AdvanceField
    End Sub

    ''' <summary>
    ''' Fills power and beta on model from N, P1, Slope2 and Alpha. SolveIntercept finds Intercept2.
    ''' IntegrateMoment then gives each group's probability (Py0, Py1), mean (MeanXy0, MeanXy1) and
    ''' variance (Var0, Var1). Their ratios Gamma and Tau feed a normal approximation whose CDF is
    ''' the power.
    ''' </summary>
    Private Sub ComputeNormalPower(ByRef model As PowerTypes.LogRegNormType)
        Dim varianceTerm, correction As Double
        Dim zValue As Double
        Dim state, ratioState, correctionState As Integer
        ' Orr is the exponential of the slope, which is the odds ratio per unit of the covariate.
        model.Orr = Math.Exp(model.Slope2)
        GoTo EnterState
Dispatch:
        state = state Xor ConstantTable2.ConstantHashValue(61)
        Select Case state
            Case -181
                ' A zero Py1 would make Gamma = Py0/Py1 divide by zero, so UsePy0 takes Gamma as
                ' Py0 instead.
                If model.Py1 = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo UsePy0
                End If
                GoTo RetryState
            Case -180
                ' Zeroth moment with probability ConstantKeyValue(0) and groupFlag
                ' ConstantKeyValue(0) gives the group-1 probability. Its integration center is
                ' unused at moment 0.
                model.Py1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(0)))
                state = -2
                GoTo Dispatch
            Case -179
                ' Gamma is the ratio of the two group probabilities and later sets the split of N
                ' between the groups.
                model.Gamma = model.Py0 / model.Py1
                state = -26
                GoTo Dispatch
            Case -178
                ' Effect is the difference of group means. The power formula below recomputes the
                ' same difference inline.
                model.Effect = model.MeanXy1 - model.MeanXy0
                state = -6
                GoTo Dispatch
            Case -177
                ' First moment about ConstantKeyValue(5), divided by Py1, gives the conditional
                ' mean for group 1. It therefore needs Py1 computed first.
                model.MeanXy1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(1), model.Py1, ConstantTable2.ConstantKeyValue(0)))
                state = -30
                GoTo Dispatch
            Case -176
                ' Same integral as Py1 but with groupFlag ConstantKeyValue(5), which flips the
                ' sign factor inside the logistic term.
                model.Py0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(5)))
                state = -29
                GoTo Dispatch
            Case -175
                ' Second moment about MeanXy0, divided by Py0, gives the group-0 variance. It
                ' depends on both MeanXy0 and Py0.
                model.Var0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, model.MeanXy0, ConstantTable2.ConstantHashValue(2), model.Py0, ConstantTable2.ConstantKeyValue(5)))
                state = TrialBoundsThree.GetCaseValue(97)
                GoTo Dispatch
            Case -174
                model.MeanXy0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(1), model.Py0, ConstantTable2.ConstantKeyValue(5)))
                state = -32
                GoTo Dispatch
            Case -173
                ' Group-1 variance about MeanXy1. If this is zero, Tau falls back to Var0 below.
                model.Var1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, model.MeanXy1, ConstantTable2.ConstantHashValue(2), model.Py1, ConstantTable2.ConstantKeyValue(0)))
                state = -1
                GoTo Dispatch
            Case -172
                ' Every integral in this method uses Intercept2, so they match the requested P1
                ' only when this solve precedes them.
                model.Intercept2 = SolveIntercept(model.P1, model.Slope2)
                state = -25
                GoTo Dispatch
            Case -171
                ' Logistic value at the solved intercept: ConstantKeyValue(0)/(ConstantKeyValue(0)
                ' + e^(−Intercept2)).
                model.P1X = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) + Math.Exp(-model.Intercept2))
                state = -31
                GoTo Dispatch
            Case -170
                ' Two-sided critical value: alpha is split by ConstantKeyValue(8) before the
                ' quantile is taken.
                model.Zalf = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8))
                state = -28
                GoTo Dispatch
            Case -169
                GoTo ComputeTau
        End Select
EnterState:
        state = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo Dispatch
UsePy0:
        model.Gamma = model.Py0
ComputeTau:
        ' Tau is the variance ratio Var0/Var1. A zero Var1 stores Var0 itself instead of dividing.
        If model.Var1 <> ConstantTable2.ConstantKeyValue(5) Then
            model.Tau = model.Var0 / model.Var1
        Else
            model.Tau = model.Var0
        End If
        ' N1 = N/(ConstantKeyValue(0) + Gamma). Subtracting it from N below gives the other group,
        ' for example N = 100 and N1 = 40 give N0 = 60.
        model.N1 = model.N / (ConstantTable2.ConstantKeyValue(0) + model.Gamma)
        GoTo EnterRatio
RatioStep:
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(208)
        Select Case ratioState
            Case 170
                model.N0 = model.N - model.N1
                ratioState = ConstantTable2.ConstantHashValue(87)
                GoTo RatioStep
            Case 171
                ' Denominator of the variance ratio: Gamma·(MeanXy1 − MeanXy0)².
                varianceTerm = model.Gamma * (model.MeanXy1 - model.MeanXy0) * (model.MeanXy1 - model.MeanXy0)
                ratioState = 31
                GoTo RatioStep
            Case 172
                ' A nonzero term goes straight to the division. A zero term goes back through the
                ' state loop, and ResetVariance is the block that replaces it with
                ' ConstantKeyValue(0).
                If varianceTerm <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ScaleVariance
                End If
                ratioState = 30
                GoTo RatioStep
            Case 173
                GoTo ResetVariance
        End Select
EnterRatio:
        ratioState = ConstantTable2.ConstantHashValue(88)
        GoTo RatioStep
ResetVariance:
        varianceTerm = ConstantTable2.ConstantKeyValue(0)
ScaleVariance:
        ' varianceTerm becomes (Tau + Gamma)·Var1 divided by Gamma·Effect².
        varianceTerm = (model.Tau + model.Gamma) * model.Var1 / varianceTerm
        GoTo EnterCorrection
CorrectionStep:
        correctionState = correctionState Xor ConstantTable2.ConstantHashValue(637)
        Select Case correctionState
            Case 173
                ' Denominator of the small-sample correction: ConstantKeyValue(8)·Gamma·(Tau +
                ' Gamma)².
                correction = ConstantTable2.ConstantKeyValue(8) * model.Gamma * (model.Tau + model.Gamma) * (model.Tau + model.Gamma)
                correctionState = 22
                GoTo CorrectionStep
            Case 174
                If correction <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ScaleCorrection
                End If
                correctionState = 23
                GoTo CorrectionStep
            Case 175
                GoTo ResetCorrection
        End Select
EnterCorrection:
        correctionState = ConstantTable2.ConstantHashValue(41)
        GoTo CorrectionStep
ResetCorrection:
        correction = ConstantTable2.ConstantKeyValue(0)
ScaleCorrection:
        ' correction = Zalf²·(Tau² + Gamma³) divided by that denominator. ResetCorrection
        ' substitutes ConstantKeyValue(0) for a zero denominator.
        correction = model.Zalf * model.Zalf * (model.Tau * model.Tau + model.Gamma * model.Gamma * model.Gamma) / correction
        ' A second guard keeps the square-root quotient below from dividing by a zero
        ' varianceTerm.
        If varianceTerm = ConstantTable2.ConstantKeyValue(5) Then
            varianceTerm = ConstantTable2.ConstantKeyValue(0)
        End If
        ' z = sqrt(|N1 − correction| / varianceTerm) − Zalf. This inverts the sample-size formula
        ' used by ComputeNormalSampleSize. Math.Abs keeps a correction larger than N1 from
        ' producing NaN.
        zValue = Math.Sqrt(Math.Abs(model.N1 - correction) / varianceTerm) - model.Zalf
        ' Power is the normal CDF at z, and Beta is stored as its complement.
        model.Power = ApproximationMath.StandardNormalCdf(zValue)
        model.Beta = ConstantTable2.ConstantKeyValue(0) - model.Power
        Return
RetryState:
        state = -4
        GoTo Dispatch
    End Sub

    ''' <summary>
    ''' Inverse of ComputeNormalPower: from P1, Slope2, Alpha and Power it derives the same
    ''' probabilities, means and variances. It then solves for group sizes. Zpwr comes from the
    ''' requested Power, and the sum Zalf + Zpwr drives the main term.
    ''' </summary>
    Private Sub ComputeNormalSampleSize(ByRef model As PowerTypes.LogRegNormType)
        Dim effectTerm, skewTerm, correction, perGroup As Double
        Dim sumZ, numerator As Double
        Dim stepState, dispatchState, sizeState As Integer
        model.Orr = Math.Exp(model.Slope2)
        GoTo EnterStep
AdvanceStep:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(53)
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(208)
        Select Case dispatchState
            Case 171
                Select Case stepState
                    Case -180
                        GoTo MeanY1Step
                    Case -179
                        GoTo Py0Step
                    Case -178
                        GoTo P1XStep
                    Case -177
                        GoTo InterceptStep
                    Case -176
                        GoTo CheckPy1
                    Case -175
                        GoTo ZAlphaStep
                    Case -174
                        GoTo Var1Step
                    Case -173
                        GoTo GammaStep
                    Case -172
                        GoTo Py1Step
                    Case -171
                        GoTo MeanY0Step
                    Case -170
                        GoTo Var0Step
                    Case -169
                        GoTo ZPowerStep
                    Case -168
                        GoTo StepsDone
                End Select
                GoTo RetryDispatch
            Case 172
                GoTo EnterStep
            Case 173
                GoTo AdvanceStep
        End Select
EnterDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(87)
        GoTo Dispatch
EnterStep:
        stepState = TrialBoundsThree.GetCaseValue(103)
        dispatchState = 30
        GoTo Dispatch
MeanY1Step:
        model.MeanXy1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(1), model.Py1, ConstantTable2.ConstantKeyValue(0)))
        stepState = -4
        GoTo AdvanceStep
Py0Step:
        model.Py0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(5)))
        stepState = -5
        GoTo AdvanceStep
P1XStep:
        model.P1X = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) + Math.Exp(-model.Intercept2))
        stepState = -29
        GoTo AdvanceStep
InterceptStep:
        model.Intercept2 = SolveIntercept(model.P1, model.Slope2)
        stepState = -1
        GoTo AdvanceStep
CheckPy1:
        ' Guards the Gamma division exactly as in ComputeNormalPower.
        If model.Py1 = ConstantTable2.ConstantKeyValue(5) Then
            GoTo UsePy0
        End If
        stepState = -3
        GoTo AdvanceStep
ZAlphaStep:
        model.Zalf = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - model.Alpha / ConstantTable2.ConstantKeyValue(8))
        stepState = -7
        GoTo AdvanceStep
Var1Step:
        model.Var1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, model.MeanXy1, ConstantTable2.ConstantHashValue(2), model.Py1, ConstantTable2.ConstantKeyValue(0)))
        stepState = -2
        GoTo AdvanceStep
GammaStep:
        model.Gamma = model.Py0 / model.Py1
        stepState = -10
        GoTo AdvanceStep
Py1Step:
        model.Py1 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(0)))
        stepState = -30
        GoTo AdvanceStep
MeanY0Step:
        model.MeanXy0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(1), model.Py0, ConstantTable2.ConstantKeyValue(5)))
        stepState = -8
        GoTo AdvanceStep
Var0Step:
        model.Var0 = CDbl(IntegrateMoment(model.Intercept2, model.Slope2, model.MeanXy0, ConstantTable2.ConstantHashValue(2), model.Py0, ConstantTable2.ConstantKeyValue(5)))
        stepState = Support.ValueSource.SeedKey(90)
        GoTo AdvanceStep
ZPowerStep:
        ' Zpwr is the normal quantile at the requested power.
        model.Zpwr = ApproximationMath.StandardNormalQuantile(model.Power)
        stepState = -32
        GoTo AdvanceStep
StepsDone:
        GoTo ComputeTau
UsePy0:
        model.Gamma = model.Py0
ComputeTau:
        If model.Var1 <> ConstantTable2.ConstantKeyValue(5) Then
            model.Tau = model.Var0 / model.Var1
        Else
            model.Tau = model.Var0
        End If
        ' Effect must be set before effectTerm below squares it.
        model.Effect = model.MeanXy1 - model.MeanXy0
        sumZ = model.Zalf + model.Zpwr
        ' Main term numerator: (Zalf + Zpwr)²·(Gamma + Tau)·Var1.
        numerator = sumZ * sumZ * (model.Gamma + model.Tau) * model.Var1
        effectTerm = model.Gamma * model.Effect * model.Effect
        ' Correction numerator Zalf²·(Tau² + Gamma³). This matches the term that
        ' ComputeNormalPower subtracts from N1.
        skewTerm = (model.Tau * model.Tau + model.Gamma * model.Gamma * model.Gamma) * (model.Zalf * model.Zalf)
        correction = ConstantTable2.ConstantKeyValue(8) * model.Gamma * ((model.Tau + model.Gamma) * (model.Tau + model.Gamma))
        ' A zero denominator is replaced with ConstantKeyValue(0) before dividing, so the division
        ' never receives zero.
        If effectTerm = ConstantTable2.ConstantKeyValue(5) Then
            effectTerm = ConstantTable2.ConstantKeyValue(0)
        End If
        If correction = ConstantTable2.ConstantKeyValue(5) Then
            correction = ConstantTable2.ConstantKeyValue(0)
        End If
        ' perGroup is the group-1 size before rounding: the main term plus the correction term.
        perGroup = numerator / effectTerm + skewTerm / correction
        GoTo EnterSize
SizeStep:
        sizeState = sizeState Xor ConstantTable2.ConstantHashValue(636)
        Select Case sizeState
            Case 184
                ' Each size is rounded up separately. For example, perGroup = 10.2 and Gamma = 2
                ' give N1 = 11 and N0 = Ceiling(20.4) = 21.
                model.N1 = Math.Ceiling(perGroup)
                sizeState = 9
                GoTo SizeStep
            Case 185
                model.N0 = Math.Ceiling(model.Gamma * perGroup)
                sizeState = 10
                GoTo SizeStep
            Case 186
                ' The total is rounded from the unrounded product, so N can differ from N1 + N0.
                model.N = Math.Ceiling(perGroup * (ConstantTable2.ConstantKeyValue(0) + model.Gamma))
                GoTo FinishSize
            Case 187
                Return
        End Select
EnterSize:
        sizeState = ConstantTable2.ConstantHashValue(24)
        GoTo SizeStep
RetryDispatch:
        dispatchState = 31
        GoTo Dispatch
FinishSize:
        sizeState = ConstantTable2.ConstantHashValue(3)
        GoTo SizeStep
    End Sub

    ''' <summary>
    ''' Finds by bisection the intercept at which the zeroth-moment integral equals target. The
    ''' window starts at [ln target, ln target + ConstantKeyValue(0)]. If the integral at the upper
    ''' end is not below target, the window shifts down one width once, and then the window is
    ''' halved until it is no wider than ConstantKeyValue(58).
    ''' </summary>
    Private Function SolveIntercept(ByVal target As Double, ByVal slope As Double) As Double
        Dim high, low As Double
        ' estimate starts at ConstantKeyValue(5) and is overwritten by the setup blocks before the
        ' first integral is taken.
        Dim estimate As Double = ConstantTable2.ConstantKeyValue(5)
        Dim state, shiftState, halveState As Integer
        GoTo EnterState
Dispatch:
        state = state Xor ConstantTable2.ConstantHashValue(218)
        Select Case state
            Case 173
                estimate = low
                GoTo RestartState
            Case 174
                ' high is one ConstantKeyValue(0) step above low. It is also the first estimate to
                ' be tested.
                high = low + ConstantTable2.ConstantKeyValue(0)
                state = 26
                GoTo Dispatch
            Case 175
                ' target must be positive for Math.Log to give a finite starting point. Zero gives
                ' negative infinity and a negative value gives NaN.
                low = Math.Log(target)
                state = 7
                GoTo Dispatch
            Case 176
                estimate = high
                state = 24
                GoTo Dispatch
            Case 177
                ' An integral at estimate that is not below target sends control to ShiftDown,
                ' which moves the window below the old low.
                If Not (CDbl(IntegrateMoment(estimate, slope, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(0))) < target) Then
                    GoTo ShiftDown
                End If
                state = 4
                GoTo Dispatch
            Case 178
                GoTo CheckWidth
        End Select
EnterState:
        state = ConstantTable2.ConstantHashValue(15)
        GoTo Dispatch
ShiftDown:
        ' The old low becomes the new high, and the new low is one ConstantKeyValue(0) step lower.
        high = low
        GoTo EnterShift
ShiftStep:
        shiftState = shiftState Xor ConstantTable2.ConstantHashValue(50)
        Select Case shiftState
            Case -183
                low = high - ConstantTable2.ConstantKeyValue(0)
                shiftState = -26
                GoTo ShiftStep
            Case -182
                estimate = low
                shiftState = -25
                GoTo ShiftStep
            Case -181
                GoTo ShiftDone
        End Select
EnterShift:
        shiftState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo ShiftStep
ShiftDone:
        GoTo CheckWidth
Bisect:
        ' Integral below target: the root is above estimate, so low moves up to estimate and
        ' estimate moves toward high.
        If CDbl(IntegrateMoment(estimate, slope, ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(0))) < target Then
            GoTo EnterHalve
HalveStep:
            halveState = halveState Xor ConstantTable2.ConstantHashValue(271)
            Select Case halveState
                Case -175
                    low = estimate
                    halveState = -3
                    GoTo HalveStep
                Case -174
                    ' The midpoint is taken with ConstantKeyValue(8) as the divisor.
                    estimate = (estimate + high) / ConstantTable2.ConstantKeyValue(8)
                    halveState = -4
                    GoTo HalveStep
                Case -173
                    GoTo CheckWidth
            End Select
EnterHalve:
            halveState = SampleSizeCalculator2.SelectConstant(70)
            GoTo HalveStep
        End If
        ' Integral at or above target: high moves down to estimate and estimate moves to the
        ' midpoint with low.
        high = estimate
        estimate = (low + estimate) / ConstantTable2.ConstantKeyValue(8)
CheckWidth:
        ' Stops once the bracket width is at most ConstantKeyValue(58). The returned estimate lies
        ' inside the last bracket.
        If high - low > ConstantTable2.ConstantKeyValue(58) Then
            GoTo Bisect
        End If
        Return estimate
RestartState:
        state = ConstantTable2.ConstantHashValue(458)
        GoTo Dispatch
    End Function

    ''' <summary>
    ''' Midpoint-rule sum from ConstantKeyValue(295) to ConstantKeyValue(59) in steps of
    ''' ConstantKeyValue(53). Each term is a moment weight (0, 1 or 2 about center) times
    ''' exp(−m²/ConstantKeyValue(8))/normalizer times a logistic factor in intercept + slope·m, all
    ''' divided by probability. The result is returned as Object, and callers wrap it in CDbl.
    ''' </summary>
    Private Function IntegrateMoment(ByRef intercept As Double, ByRef slope As Double, ByRef center As Double, ByRef moment As Integer, ByRef probability As Double, ByRef groupFlag As Double) As Object
        Dim normalizer, width, weight, stepSize As Double
        Dim ascending As Boolean
        Dim position As Double
        Dim selectedMoment As Integer
        ' total starts at ConstantKeyValue(5). It is returned unchanged when no term is added, for
        ' example when probability equals that value.
        Dim total As Double = ConstantTable2.ConstantKeyValue(5)
        Dim midpoint, term As Double
        Dim stepState, momentState, dispatchState As Integer
        GoTo EnterStep
AdvanceStep:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(53)
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(681)
        Select Case dispatchState
            Case -184
                GoTo EnterStep
            Case -183
                Select Case stepState
                    Case -178
                        GoTo SetStart
                    Case -177
                        GoTo SetWidth
                    Case -176
                        GoTo SetDirection
                    Case -175
                        GoTo SetStep
                    Case -174
                        GoTo SetNormalizer
                    Case -173
                        GoTo Integrate
                End Select
                dispatchState = -2
                GoTo Dispatch
            Case -182
                GoTo AdvanceStep
        End Select
EnterDispatch:
        dispatchState = Support.ValueSource.SeedKey(80)
        GoTo Dispatch
EnterStep:
        stepState = TrialBoundsThree.GetCaseValue(87)
        dispatchState = -4
        GoTo Dispatch
SetStart:
        position = ConstantTable2.ConstantKeyValue(295)
        stepState = -3
        GoTo AdvanceStep
SetWidth:
        width = ConstantTable2.ConstantKeyValue(53)
        stepState = -1
        GoTo AdvanceStep
SetDirection:
        ' ascending depends on whether stepSize is at least ConstantKeyValue(5). It is meaningful
        ' only after SetStep has copied width into stepSize.
        ascending = (If(stepSize >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0))
        stepState = SampleSizeCalculator2.SelectConstant(81)
        GoTo AdvanceStep
SetStep:
        stepSize = width
        stepState = -2
        GoTo AdvanceStep
SetNormalizer:
        ' normalizer is the square root of ConstantKeyValue(269). Every term is divided by it.
        normalizer = Math.Sqrt(ConstantTable2.ConstantKeyValue(269))
        stepState = -31
        GoTo AdvanceStep
Integrate:
        ' Ascending runs while position ≤ ConstantKeyValue(59), and descending runs while position
        ' ≥ it. If stepSize moved position away from that end, the loop would not stop.
        Do While If(ascending, If(position <= ConstantTable2.ConstantKeyValue(59), 0, 1) = ConstantTable2.ConstantHashValue(0), If(position >= ConstantTable2.ConstantKeyValue(59), 0, 1) = ConstantTable2.ConstantHashValue(0))
            ' Each slice is evaluated at its centre, position + width/ConstantKeyValue(8).
            midpoint = position + width / ConstantTable2.ConstantKeyValue(8)
            GoTo EnterMoment
MomentStep:
            momentState = momentState Xor ConstantTable2.ConstantHashValue(53)
            Select Case momentState
                Case -178
                    selectedMoment = moment
                    momentState = -31
                    GoTo MomentStep
                Case -177
                    ' Only moments 0, 1 and 2 select a weight. Any other value falls back into the
                    ' moment state loop.
                    Select Case selectedMoment
                        Case 0
                            GoTo ZeroMoment
                        Case 1
                            GoTo FirstMoment
                        Case 2
                            GoTo SecondMoment
                    End Select
                    momentState = -2
                    GoTo MomentStep
                Case -176
                    GoTo AddTerm
            End Select
EnterMoment:
            momentState = SampleSizeCalculator2.SelectConstant(81)
            GoTo MomentStep
ZeroMoment:
            ' The zeroth moment weights every slice equally, so the sum is the probability mass.
            weight = ConstantTable2.ConstantKeyValue(0)
            GoTo AddTerm
FirstMoment:
            ' First moment about center. Callers pass ConstantKeyValue(5) as center to get a mean.
            weight = midpoint - center
            GoTo AddTerm
SecondMoment:
            ' Second moment about center. Callers pass a group mean as center to get a variance.
            weight = (midpoint - center) * (midpoint - center)
AddTerm:
            If probability <> ConstantTable2.ConstantKeyValue(5) Then
                ' The logistic factor uses the exponent (ConstantKeyValue(0) −
                ' ConstantKeyValue(8)·groupFlag)·(intercept + slope·m). Changing groupFlag
                ' therefore changes the sign of the linear predictor, which selects the group.
                term = weight * Math.Exp(-midpoint * midpoint / ConstantTable2.ConstantKeyValue(8)) / normalizer / (ConstantTable2.ConstantKeyValue(0) + Math.Exp((ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * groupFlag) * (intercept + slope * midpoint))) / probability
                ' Each term is multiplied by the slice width, not by stepSize.
                total += width * term
            End If
            position += stepSize
        Loop
        Return total
    End Function
End Module

Module ShapeLoader
    ''' <summary>
    ''' Copies p1, p2, rValue, xProportion and sampleSize from one table column, and resets
    ''' iteration and both results. A sampleSize below ConstantKeyValue(0) is raised to that value.
    ''' </summary>
    Private Sub LoadParameters(ByRef stepIndex As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef sampleSize As Double, ByRef xProportion As Double, ByRef rValue As Double, ByRef table(,) As Double)
        Dim fieldState, branchState, dispatchState As Integer
        stepIndex = ConstantTable2.ConstantHashValue(0)
        GoTo EnterField
AdvanceField:
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(61)
        GoTo EnterBranch
AdvanceBranch:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(50)
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(636)
        Select Case dispatchState
            Case -170
                Select Case branchState
                    Case 172
                        GoTo EnterField
                    Case 173
                        GoTo LoadField
                    Case 174
                        GoTo SkipField
                End Select
                GoTo RetryDispatch
            Case -169
                GoTo EnterBranch
            Case -168
                GoTo AdvanceBranch
        End Select
EnterDispatch:
        dispatchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo Dispatch
EnterBranch:
        branchState = ConstantTable2.ConstantHashValue(1)
        dispatchState = -24
        GoTo Dispatch
EnterField:
        fieldState = Support.ValueSource.SeedKey(90)
        branchState = 2
        GoTo AdvanceBranch
LoadField:
        Select Case fieldState
            Case -183
                ' A sampleSize at or above ConstantKeyValue(0) skips the clamp and goes straight
                ' to SetResults.
                If Not (sampleSize < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo SetResults
                End If
                fieldState = -31
                GoTo AdvanceField
            Case -182
                p1 = table(ConstantTable2.ConstantHashValue(1), column)
                fieldState = -4
                GoTo AdvanceField
            Case -181
                iteration = ConstantTable2.ConstantHashValue(0)
                fieldState = Support.ValueSource.SeedKey(88)
                GoTo AdvanceField
            Case -180
                rValue = table(ConstantTable2.ConstantHashValue(15), column)
                fieldState = -8
                GoTo AdvanceField
            Case -179
                p2 = table(ConstantTable2.ConstantHashValue(2), column)
                fieldState = -2
                GoTo AdvanceField
            Case -178
                xProportion = table(ConstantTable2.ConstantHashValue(7), column)
                fieldState = -3
                GoTo AdvanceField
            Case -177
                ' sampleSize must be loaded before Case −183 tests it.
                sampleSize = table(ConstantTable2.ConstantHashValue(12), column)
                fieldState = -1
                GoTo AdvanceField
            Case -176
                GoTo ClampSampleSize
            Case Else
                branchState = 0
                GoTo AdvanceBranch
        End Select
SkipField:
        GoTo AdvanceField
ClampSampleSize:
        ' Falls through into SetResults, so the clamped path also sets both results.
        sampleSize = ConstantTable2.ConstantKeyValue(0)
SetResults:
        ' Both result fields get the ConstantKeyValue(9) entry on either exit.
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
        Return
RetryDispatch:
        dispatchState = -25
        GoTo Dispatch
    End Sub

    ''' <summary>
    ''' Computes a limit from NoncentralTQuantile quantiles with sampleSize - ConstantKeyValue(0) degrees
    ''' and noncentrality -Math.Sqrt(sampleSize) * zValue. sampleSize must be positive, since it is
    ''' used under Math.Sqrt and as a divisor.
    ''' </summary>
    Private Sub ComputeLimit(ByRef limit As Double, ByRef confidence As Double, ByRef sampleSize As Double, ByRef level As Double, ByRef scale As Double, ByRef settings As PowerTypes.CIOnePropType, ByRef result As ConfidenceLimitCalc.ConfidenceResult)
        Dim upperQuantile, lowerQuantile, tail, noncentrality, zValue, work, upperTail As Double
        Dim degrees As Double = sampleSize - ConstantTable2.ConstantKeyValue(0)
        Dim boundState, twoSidedState, dispatchState As Integer
        GoTo EnterDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(636)
        Select Case dispatchState
            Case -181
                ' tail is half of ConstantKeyValue(0) − confidence, split by ConstantKeyValue(8).
                ' The quantile blocks later use tail and ConstantKeyValue(0) − tail.
                tail = (ConstantTable2.ConstantKeyValue(0) - confidence) / ConstantTable2.ConstantKeyValue(8)
                GoTo ContinueDispatch
            Case -180
                zValue = ApproximationMath.StandardNormalQuantile(work)
                dispatchState = -2
                GoTo Dispatch
            Case -179
                ' work is reused: it first holds level/ConstantKeyValue(10) for
                ' StandardNormalQuantile, then settings.Sides for CheckSides. The quantile is
                ' correct only if it runs before this overwrite.
                work = settings.Sides
                dispatchState = -32
                GoTo Dispatch
            Case -178
                ' This needs zValue, so StandardNormalQuantile must already have run.
                noncentrality = -Math.Sqrt(sampleSize) * zValue
                dispatchState = -3
                GoTo Dispatch
            Case -177
                work = level / ConstantTable2.ConstantKeyValue(10)
                dispatchState = TrialBoundsThree.GetCaseValue(87)
                GoTo Dispatch
            Case -176
                ' A nonzero work goes to CheckSides. If work equals ConstantKeyValue(5), control
                ' stays in the loop, and the block under Case −175 computes both quantiles.
                If work <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo CheckSides
                End If
                dispatchState = -5
                GoTo Dispatch
            Case -175
                GoTo EnterBound
BoundStep:
                boundState = boundState Xor ConstantTable2.ConstantHashValue(681)
                Select Case boundState
                    Case 177
                        lowerQuantile = ApproximationMath.NoncentralTQuantile(tail, degrees, noncentrality)
                        boundState = ConstantTable2.ConstantHashValue(7)
                        GoTo BoundStep
                    Case 178
                        ' The limit is the width between the two quantiles, each scaled by
                        ' scale/√n. For example, n = 16 divides each quantile by 4.
                        limit = -lowerQuantile * scale / Math.Sqrt(sampleSize) + upperQuantile * scale / Math.Sqrt(sampleSize)
                        boundState = 3
                        GoTo BoundStep
                    Case 179
                        upperQuantile = ApproximationMath.NoncentralTQuantile(upperTail, degrees, noncentrality)
                        boundState = 7
                        GoTo BoundStep
                    Case 180
                        ' The upper quantile uses the complementary tail, so both quantiles are
                        ' symmetric in probability.
                        upperTail = ConstantTable2.ConstantKeyValue(0) - tail
                        boundState = 5
                        GoTo BoundStep
                    Case 181
                        Return
                End Select
EnterBound:
                boundState = ConstantTable2.ConstantHashValue(2)
                GoTo BoundStep
        End Select
EnterDispatch:
        dispatchState = Support.ValueSource.SeedKey(80)
        GoTo Dispatch
CheckSides:
        ' A Sides value equal to ConstantKeyValue(0) recomputes tail as the full
        ' ConstantKeyValue(0) − confidence and uses only the lower quantile.
        If work = ConstantTable2.ConstantKeyValue(0) Then
            tail = ConstantTable2.ConstantKeyValue(0) - confidence
            lowerQuantile = ApproximationMath.NoncentralTQuantile(tail, degrees, noncentrality)
            ' limit = −lowerQuantile·scale/√n − zValue·scale. With n = 16 this is
            ' −lowerQuantile·scale/4 − zValue·scale.
            limit = -lowerQuantile * scale / Math.Sqrt(sampleSize) - zValue * scale
            Return
        End If
        ' Any Sides value other than ConstantKeyValue(0) or ConstantKeyValue(8) reaches Done and
        ' leaves limit as it was.
        If work <> ConstantTable2.ConstantKeyValue(8) Then
            GoTo Done
        End If
        tail = ConstantTable2.ConstantKeyValue(0) - confidence
        GoTo EnterTwoSided
TwoSidedStep:
        twoSidedState = twoSidedState Xor ConstantTable2.ConstantHashValue(61)
        Select Case twoSidedState
            Case -173
                upperTail = ConstantTable2.ConstantKeyValue(0) - tail
                twoSidedState = -27
                GoTo TwoSidedStep
            Case -172
                upperQuantile = ApproximationMath.NoncentralTQuantile(upperTail, degrees, noncentrality)
                GoTo RetryTwoSided
            Case -171
                GoTo ApplyTwoSided
        End Select
EnterTwoSided:
        twoSidedState = SampleSizeCalculator2.SelectConstant(71)
        GoTo TwoSidedStep
ContinueDispatch:
        dispatchState = -31
        GoTo Dispatch
RetryTwoSided:
        twoSidedState = -28
        GoTo TwoSidedStep
ApplyTwoSided:
        ' limit = zValue·scale + upperQuantile·scale/√n. The upper quantile is taken at
        ' ConstantKeyValue(0) − tail.
        limit = zValue * scale + upperQuantile * scale / Math.Sqrt(sampleSize)
Done:
    End Sub
End Module
