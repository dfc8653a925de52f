''' <summary>
''' Estimates a sample size or a power with normal quantiles, where the effect is the natural log of
''' value4 and the variance is built from odds derived from value3. ComputeSampleSize and
''' ComputePower both get varianceSum and logTerm from ComputeVarianceTerms and check them.
''' ComputeSampleSize then solves the normal-approximation formula for n, and ComputePower evaluates
''' the matching tail probabilities at a given n. ComputeVarianceTerms turns value3 into odds and
''' value1, value2 and value7 into a ratio, and then sums the reciprocals of four guarded terms.
''' LoadRowValues only copies or derives entries from one column of an array.
''' </summary>
Module ParameterSolver

    ''' <summary>
    ''' sampleSize starts at the ConstantKeyValue(0) entry. It changes only when value5 differs from
    ''' that entry and the variance terms pass CheckTerms. In that case it becomes (zAlpha + zBeta)²
    ''' · varianceSum / logTerm², bounded below by that same entry.
    ''' </summary>
    Private Sub ComputeSampleSize(ByRef sampleSize As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value7 As Double, ByRef alpha As Double, ByRef power As Double, ByRef computedPower As Double, ByRef sides As Integer)
        Dim zBeta As Double
        Dim varianceSum As Double
        Dim logTerm As Double
        Dim stepState As Integer
        Dim dispatchState As Integer
        Dim roundState As Integer
        Dim skipCompute As Integer

        sampleSize = ConstantTable2.ConstantKeyValue(0)
        If value5 <> ConstantTable2.ConstantKeyValue(0) Then
            Dim zAlpha As Double
            Dim probability As Double
            ' When sides is 0, the quantile is taken at the ConstantKeyValue(0) entry minus alpha.
            ' Any other sides value first divides alpha by the ConstantKeyValue(8) entry.
            If sides = 0 Then
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                zAlpha = ApproximationMath.StandardNormalQuantile(probability)
            Else
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                zAlpha = ApproximationMath.StandardNormalQuantile(probability)
            End If
            ' The probability variable is reused for zBeta, which is found at the
            ' ConstantKeyValue(0) entry minus the requested power.
            probability = ConstantTable2.ConstantKeyValue(0) - power
            GoTo StartSteps
AdvanceStep:
            ' Dispatch case 171 uses stepState to pick a labelled step. Each step sets a new
            ' stepState and returns through AdvanceStep, which XORs stepState and resets
            ' dispatchState before the next dispatch.
            stepState = stepState Xor ConstantTable2.ConstantHashValue(681)
            GoTo ResetDispatch
Dispatch:
            dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(633)
            Select Case dispatchState
                Case 170
                    GoTo StartSteps
                Case 171
                    Select Case stepState
                        Case 177
                            GoTo ComputeTerms
                        Case 178
                            GoTo ComputeBeta
                        Case 179
                            GoTo CheckTerms
                        Case 180
                            GoTo ResetLog
                        Case 181
                            GoTo ResetVariance
                        Case 182
                            GoTo MarkValid
                    End Select
                    dispatchState = 29
                    GoTo Dispatch
                Case 172
                    GoTo AdvanceStep
            End Select
ResetDispatch:
            dispatchState = ConstantTable2.ConstantHashValue(30)
            GoTo Dispatch
StartSteps:
            stepState = ConstantTable2.ConstantHashValue(7)
            dispatchState = 27
            GoTo Dispatch
ComputeTerms:
            ComputeVarianceTerms(value1, value2, value3, value4, value5, value6, value7, varianceSum, logTerm)
            stepState = 5
            GoTo AdvanceStep
ComputeBeta:
            zBeta = ApproximationMath.StandardNormalQuantile(probability)
            stepState = ConstantTable2.ConstantHashValue(12)
            GoTo AdvanceStep
CheckTerms:
            ' The formula runs only when varianceSum exceeds the ConstantKeyValue(5) entry and
            ' logTerm equals neither the ConstantKeyValue(9) nor the ConstantKeyValue(5) entry.
            ' logTerm is squared in the denominator. ComputeVarianceTerms leaves logTerm at the
            ' ConstantKeyValue(9) entry whenever it cannot take the logarithm, so those cases are
            ' rejected here.
            If Not (varianceSum > ConstantTable2.ConstantKeyValue(5) And If(logTerm = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(logTerm = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                GoTo MarkInvalid
            End If
            stepState = 0
            GoTo AdvanceStep
ResetLog:
            logTerm = ConstantTable2.ConstantKeyValue(9)
            stepState = 7
            GoTo AdvanceStep
ResetVariance:
            varianceSum = ConstantTable2.ConstantKeyValue(9)
            stepState = 2
            GoTo AdvanceStep
MarkValid:
            skipCompute = 0
            GoTo CheckValid
MarkInvalid:
            ' On this path the formula is skipped, and sampleSize keeps the ConstantKeyValue(0)
            ' entry set at the top.
            skipCompute = 1
CheckValid:
            If skipCompute = 0 Then
                ' For example, zAlpha + zBeta = 2.8, varianceSum = 10 and logTerm = 0.5 give 7.84
                ' × 10 / 0.25 = 313.6 before the rounding loop.
                sampleSize = (zAlpha + zBeta) * (zAlpha + zBeta) * varianceSum / (logTerm * logTerm)
                GoTo StartRound
RoundStep:
                roundState = roundState Xor ConstantTable2.ConstantHashValue(271)
                Select Case roundState
                    Case 181
                        ' A result at or above the ConstantKeyValue(0) entry ends the method at
                        ' Done. ClampSize can be reached only through case 183, and it raises a
                        ' smaller result to that entry. Case 182 rounds sampleSize in place
                        ' through NumericHelpers.RoundToNearestInt.
                        If Not (sampleSize < ConstantTable2.ConstantKeyValue(0)) Then
                            GoTo Done
                        End If
                        roundState = 24
                        GoTo RoundStep
                    Case 182
                        sampleSize = NumericHelpers.RoundToNearestInt(sampleSize)
                        roundState = 26
                        GoTo RoundStep
                    Case 183
                        GoTo ClampSize
                End Select
StartRound:
                roundState = ConstantTable2.ConstantHashValue(88)
                GoTo RoundStep
ClampSize:
                sampleSize = ConstantTable2.ConstantKeyValue(0)
            End If
        End If
Done:
    End Sub

    ''' <summary>
    ''' computedPower is the only argument this method writes. It is set to alpha at the top, to the
    ''' ConstantKeyValue(100) entry in SetFullPower, or from the normal tails at the end, depending
    ''' on the path taken.
    ''' </summary>
    Private Sub ComputePower(ByRef sampleSize As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value7 As Double, ByRef alpha As Double, ByRef power As Double, ByRef computedPower As Double, ByRef sides As Integer)
        Dim upperZ As Double
        Dim lowerZ As Double
        Dim logTerm As Double
        Dim upperTail As Double
        Dim lowerTail As Double
        Dim effect As Double
        Dim stepState As Integer
        Dim dispatchState As Integer
        Dim tailState As Integer
        Dim skipCompute As Integer
        Dim tailMode As Integer

        ' When value4 equals the ConstantKeyValue(0) entry, the method returns alpha as the power
        ' and builds no variance terms.
        If value4 = ConstantTable2.ConstantKeyValue(0) Then
            computedPower = alpha
            Exit Sub
        End If
        Dim zAlpha As Double
        Dim varianceSum As Double
        Dim probability As Double
        ' zAlpha is chosen as in ComputeSampleSize. When sides is not 0, alpha is first divided by
        ' the ConstantKeyValue(8) entry.
        If sides = 0 Then
            probability = ConstantTable2.ConstantKeyValue(0) - alpha
            zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        Else
            probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
            zAlpha = ApproximationMath.StandardNormalQuantile(probability)
        End If
        varianceSum = ConstantTable2.ConstantKeyValue(9)
        GoTo StartSteps
AdvanceStep:
        ' Dispatch case 178 uses stepState to pick a labelled step. Each step sets stepState again
        ' and returns through AdvanceStep, which XORs it and resets dispatchState.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(53)
        GoTo ResetDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(218)
        Select Case dispatchState
            Case 178
                Select Case stepState
                    Case -174
                        GoTo SetFullPower
                    Case -173
                        GoTo CheckTerms
                    Case -172
                        GoTo ComputeTerms
                    Case -171
                        GoTo ResetLog
                    Case -170
                        GoTo MarkValid
                End Select
                dispatchState = 25
                GoTo Dispatch
            Case 179
                GoTo StartSteps
            Case 180
                GoTo AdvanceStep
        End Select
ResetDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(87)
        GoTo Dispatch
StartSteps:
        stepState = Support.ValueSource.SeedKey(88)
        dispatchState = 30
        GoTo Dispatch
SetFullPower:
        ' If CheckTerms later sends control to MarkInvalid, the final assignment is skipped.
        ' computedPower then keeps the value this step or the caller left in it.
        computedPower = ConstantTable2.ConstantKeyValue(100)
        stepState = TrialBoundsThree.GetCaseValue(97)
        GoTo AdvanceStep
CheckTerms:
        ' Unlike ComputeSampleSize, this check does not reject a logTerm equal to the
        ' ConstantKeyValue(5) entry. Such a logTerm passes and goes straight into effect.
        If Not (varianceSum > ConstantTable2.ConstantKeyValue(5) And If(logTerm = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            GoTo MarkInvalid
        End If
        stepState = -8
        GoTo AdvanceStep
ComputeTerms:
        ComputeVarianceTerms(value1, value2, value3, value4, value5, value6, value7, varianceSum, logTerm)
        stepState = -4
        GoTo AdvanceStep
ResetLog:
        logTerm = ConstantTable2.ConstantKeyValue(9)
        stepState = -6
        GoTo AdvanceStep
MarkValid:
        skipCompute = 0
        GoTo CheckValid
MarkInvalid:
        skipCompute = 1
CheckValid:
        If skipCompute = 0 Then
            ' effect = √sampleSize · logTerm / √varianceSum. For sampleSize 100, logTerm 0.5 and
            ' varianceSum 25, effect = 10 × 0.5 / 5 = 1. upperZ and lowerZ then shift -zAlpha by
            ' +effect and -effect.
            effect = Math.Sqrt(sampleSize) * logTerm / Math.Sqrt(varianceSum)
            GoTo StartTail
TailStep:
            tailState = tailState Xor ConstantTable2.ConstantHashValue(53)
            Select Case tailState
                Case 179
                    upperZ = -zAlpha + effect
                    tailState = 24
                    GoTo TailStep
                Case 180
                    lowerTail = ApproximationMath.StandardNormalCdf(lowerZ)
                    tailState = ConstantTable2.ConstantHashValue(458)
                    GoTo TailStep
                Case 181
                    ' When sides is 0, control goes to SingleTail. Any other value sets tailMode
                    ' to 1 and keeps both tail probabilities.
                    If sides = 0 Then
                        GoTo SingleTail
                    End If
                    tailState = 22
                    GoTo TailStep
                Case 182
                    lowerZ = -zAlpha - effect
                    tailState = 25
                    GoTo TailStep
                Case 183
                    upperTail = ApproximationMath.StandardNormalCdf(upperZ)
                    tailState = 26
                    GoTo TailStep
                Case 184
                    tailMode = 1
                    GoTo CheckTails
            End Select
StartTail:
            tailState = ConstantTable2.ConstantHashValue(102)
            GoTo TailStep
SingleTail:
            tailMode = 0
CheckTails:
            If tailMode = 0 Then
                ' On the single-tail route, one tail is replaced by the ConstantKeyValue(5) entry.
                ' lowerTail is replaced when value4 exceeds the ConstantKeyValue(0) entry and
                ' upperTail otherwise, so the direction of value4 decides which tail counts.
                If value4 > ConstantTable2.ConstantKeyValue(0) Then
                    lowerTail = ConstantTable2.ConstantKeyValue(5)
                Else
                    upperTail = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
            ' For example, tails of 0.1 and 0.02 leave computedPower at the ConstantKeyValue(0)
            ' entry minus 0.12.
            computedPower = ConstantTable2.ConstantKeyValue(0) - upperTail - lowerTail
        End If
    End Sub

    ''' <summary>
    ''' Inputs are taken ByVal, and only varianceSum and logTerm are written back. Both start at the
    ''' ConstantKeyValue(9) entry. logTerm keeps that value when no logarithm is taken, and
    ''' varianceSum keeps it when any of the four terms is zeroed by its guard.
    ''' </summary>
    Private Sub ComputeVarianceTerms(ByVal value1 As Double, ByVal value2 As Double, ByVal value3 As Double, ByVal value4 As Double, ByVal value5 As Double, ByVal value6 As Double, ByVal value7 As Double, ByRef varianceSum As Double, ByRef logTerm As Double)
        Dim scaleValue As Double
        Dim weight As Double
        Dim spread As Double
        Dim baseValue As Double
        Dim ratio As Double
        Dim denominator As Double
        Dim numerator As Double
        Dim secondDenominator As Double
        Dim secondTerm As Double
        Dim thirdDenominator As Double
        Dim thirdTerm As Double
        Dim firstNumerator As Double
        Dim firstDenominator As Double
        Dim firstTerm As Double
        Dim secondNumerator As Double
        Dim thirdNumerator As Double
        Dim fourthNumerator As Double
        Dim fourthDenominator As Double
        Dim fourthTerm As Double
        Dim setupState As Integer
        Dim secondState As Integer
        Dim thirdState As Integer
        Dim skipSum As Integer

        varianceSum = ConstantTable2.ConstantKeyValue(9)
        logTerm = ConstantTable2.ConstantKeyValue(9)
        ' Math.Log is called only when value4 exceeds the ConstantKeyValue(5) entry. Otherwise
        ' logTerm keeps the ConstantKeyValue(9) entry, which both callers reject in CheckTerms.
        If value4 > ConstantTable2.ConstantKeyValue(5) Then
            logTerm = Math.Log(value4)
        End If
        Dim logit As Double
        ' value3 at or below the ConstantKeyValue(5) entry, or at or above the ConstantKeyValue(0)
        ' entry, gets a fixed logit from the table. Any value in between uses the log formula. For
        ' example, if (ConstantKeyValue(0) − value3) / value3 is 3, logit is -ln 3 ≈ -1.0986 and
        ' odds = e^logit = 1/3.
        If value3 <= ConstantTable2.ConstantKeyValue(5) Then
            logit = ConstantTable2.ConstantKeyValue(90)
        ElseIf value3 >= ConstantTable2.ConstantKeyValue(0) Then
            logit = ConstantTable2.ConstantKeyValue(313)
        Else
            logit = -Math.Log((ConstantTable2.ConstantKeyValue(0) - value3) / value3)
        End If
        Dim odds As Double = Math.Exp(logit)
        GoTo StartSetup
SetupStep:
        ' At SetupStep, setupState is XORed with a table entry to pick the next setup case. These
        ' cases copy value4 to value7 into baseValue, scaleValue, spread and weight, and build
        ' ratio.
        setupState = setupState Xor ConstantTable2.ConstantHashValue(49)
        Select Case setupState
            Case -172
                scaleValue = value5
                setupState = -3
                GoTo SetupStep
            Case -171
                Dim baseTerm As Double = value1 * (ConstantTable2.ConstantKeyValue(0) + weight) + value2 * (ConstantTable2.ConstantKeyValue(0) - weight) - ConstantTable2.ConstantKeyValue(0)
                denominator = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - value1) * weight
                ' Math.Abs keeps the square root real when the sum inside is negative, so
                ' Math.Sqrt never returns NaN here. Its result is added to baseTerm to form
                ' numerator.
                numerator = baseTerm + Math.Sqrt(Math.Abs(baseTerm * baseTerm + ConstantTable2.ConstantKeyValue(50) * value1 * (ConstantTable2.ConstantKeyValue(0) - value1) * weight))
                setupState = -4
                GoTo SetupStep
            Case -170
                weight = value7
                setupState = -14
                GoTo SetupStep
            Case -169
                ' A denominator equal to the ConstantKeyValue(5) entry jumps to ClearRatio, which
                ' sets ratio to that entry instead of dividing.
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ClearRatio
                End If
                setupState = -13
                GoTo SetupStep
            Case -168
                ratio = numerator / denominator
                setupState = -16
                GoTo SetupStep
            Case -167
                spread = value6
                setupState = -15
                GoTo SetupStep
            Case -166
                baseValue = value4
                setupState = -2
                GoTo SetupStep
            Case -165
                GoTo FirstTermStep
        End Select
StartSetup:
        setupState = Support.ValueSource.SeedKey(80)
        GoTo SetupStep
ClearRatio:
        ratio = ConstantTable2.ConstantKeyValue(5)
FirstTermStep:
        ' All four terms share the shape numerator / ((ConstantKeyValue(0) + a) ·
        ' (ConstantKeyValue(0) + b)²). Here a is ratio or ratio · weight, and b is odds scaled by
        ' some of scaleValue, spread and baseValue. Each term is guarded so that a denominator
        ' equal to the ConstantKeyValue(5) entry makes the term that entry.
        firstNumerator = odds * (ConstantTable2.ConstantKeyValue(0) - value2)
        firstDenominator = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds) * (ConstantTable2.ConstantKeyValue(0) + odds)
        If firstDenominator <> ConstantTable2.ConstantKeyValue(5) Then
            firstTerm = firstNumerator / firstDenominator
        Else
            firstTerm = ConstantTable2.ConstantKeyValue(5)
        End If
        secondNumerator = odds * scaleValue * ratio * weight * spread * baseValue * value2
        GoTo StartSecond
SecondStep:
        secondState = secondState Xor ConstantTable2.ConstantHashValue(636)
        Select Case secondState
            Case 175
                secondTerm = secondNumerator / secondDenominator
                secondState = 2
                GoTo SecondStep
            Case 176
                ' A zero-valued denominator jumps to ClearSecond instead of case 175, so
                ' secondTerm becomes the ConstantKeyValue(5) entry and no division takes place.
                If secondDenominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ClearSecond
                End If
                secondState = ConstantTable2.ConstantHashValue(9)
                GoTo SecondStep
            Case 177
                secondDenominator = (ConstantTable2.ConstantKeyValue(0) + ratio * weight) * (ConstantTable2.ConstantKeyValue(0) + odds * scaleValue * spread * baseValue) * (ConstantTable2.ConstantKeyValue(0) + odds * scaleValue * spread * baseValue)
                secondState = 0
                GoTo SecondStep
            Case 178
                GoTo ThirdTermStep
        End Select
StartSecond:
        secondState = ConstantTable2.ConstantHashValue(1)
        GoTo SecondStep
ClearSecond:
        secondTerm = ConstantTable2.ConstantKeyValue(5)
ThirdTermStep:
        thirdNumerator = odds * scaleValue * ratio * (ConstantTable2.ConstantKeyValue(0) - value2)
        GoTo StartThird
ThirdStep:
        thirdState = thirdState Xor ConstantTable2.ConstantHashValue(678)
        Select Case thirdState
            Case -175
                thirdDenominator = (ConstantTable2.ConstantKeyValue(0) + ratio) * (ConstantTable2.ConstantKeyValue(0) + odds * scaleValue) * (ConstantTable2.ConstantKeyValue(0) + odds * scaleValue)
                thirdState = -26
                GoTo ThirdStep
            Case -174
                thirdTerm = thirdNumerator / thirdDenominator
                thirdState = -31
                GoTo ThirdStep
            Case -173
                ' thirdDenominator is guarded in the same way. ClearThird sets thirdTerm to the
                ' ConstantKeyValue(5) entry instead of dividing.
                If thirdDenominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ClearThird
                End If
                thirdState = -25
                GoTo ThirdStep
            Case -172
                GoTo FourthTermStep
        End Select
StartThird:
        thirdState = SampleSizeCalculator2.SelectConstant(73)
        GoTo ThirdStep
ClearThird:
        thirdTerm = ConstantTable2.ConstantKeyValue(5)
FourthTermStep:
        fourthNumerator = odds * spread * value2
        fourthDenominator = (ConstantTable2.ConstantKeyValue(0) + ratio * weight) * (ConstantTable2.ConstantKeyValue(0) + odds * spread) * (ConstantTable2.ConstantKeyValue(0) + odds * spread)
        If fourthDenominator <> ConstantTable2.ConstantKeyValue(5) Then
            fourthTerm = fourthNumerator / fourthDenominator
        Else
            fourthTerm = ConstantTable2.ConstantKeyValue(5)
        End If
        varianceSum = ConstantTable2.ConstantKeyValue(9)
        ' The reciprocals are summed only when none of the four terms equals the
        ' ConstantKeyValue(5) entry, so no reciprocal divides by it. If any term does, varianceSum
        ' stays at the ConstantKeyValue(9) entry. The first check in each caller then tests that
        ' value against the ConstantKeyValue(5) entry.
        If If(firstTerm = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(secondTerm = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(thirdTerm = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(fourthTerm = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            skipSum = 0
        Else
            skipSum = 1
        End If
        If skipSum = 0 Then
            varianceSum = ConstantTable2.ConstantKeyValue(0) / firstTerm + ConstantTable2.ConstantKeyValue(0) / thirdTerm + ConstantTable2.ConstantKeyValue(0) / secondTerm + ConstantTable2.ConstantKeyValue(0) / fourthTerm
        End If
    End Sub

    ''' <summary>
    ''' Reads entries of the column chosen by columnIndex into ByRef outputs and never writes to the
    ''' array. Rows ConstantHashValue(8) and ConstantHashValue(6) are divided by the
    ''' ConstantKeyValue(10) entry to give value11 and value12. value1 and value2 get the
    ''' ConstantKeyValue(9) entry, and status and limitFlag get the ConstantHashValue(0) entry.
    ''' </summary>
    Private Sub LoadRowValues(ByRef status As Integer, ByRef limitFlag As Integer, ByRef columnIndex As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value7 As Double, ByRef value8 As Double, ByRef value9 As Double, ByRef value10 As Double, ByRef value11 As Double, ByRef value12 As Double, ByRef matrix(,) As Double, ByRef complement As Double)
        Dim valueState As Integer
        Dim stepState As Integer
        Dim dispatchState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo StartValues
AdvanceValue:
        ' ReadValue uses valueState to pick the next read. AdvanceValue XORs it and re-enters
        ' through LoadStep, which reloads stepState and dispatchState so that the inner Select in
        ' dispatch case 178 can route to ReadValue again.
        valueState = valueState Xor ConstantTable2.ConstantHashValue(678)
        GoTo LoadStep
AdvanceStep:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(637)
        GoTo ResetDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(208)
        Select Case dispatchState
            Case 178
                Select Case stepState
                    Case -170
                        GoTo StartValues
                    Case -169
                        GoTo ReadValue
                    Case -168
                        GoTo ContinueValues
                End Select
                GoTo ClearDispatch
            Case 179
                GoTo LoadStep
            Case 180
                GoTo AdvanceStep
        End Select
ResetDispatch:
        dispatchState = ConstantTable2.ConstantHashValue(1)
        GoTo Dispatch
LoadStep:
        stepState = Support.ValueSource.SeedKey(85)
        dispatchState = 7
        GoTo Dispatch
StartValues:
        valueState = TrialBoundsThree.GetCaseValue(86)
        stepState = -32
        GoTo AdvanceStep
ReadValue:
        Select Case valueState
            Case -170
                ' Division by the ConstantKeyValue(10) entry rescales the stored entry. The stored
                ' entry in row ConstantHashValue(8) stays unchanged.
                value11 = matrix(ConstantTable2.ConstantHashValue(8), columnIndex) / ConstantTable2.ConstantKeyValue(10)
                valueState = -18
                GoTo AdvanceValue
            Case -169
                value5 = matrix(ConstantTable2.ConstantHashValue(24), columnIndex)
                valueState = -41
                GoTo AdvanceValue
            Case -168
                ' complement uses value9 as it stands when this case runs. That is the caller's
                ' value unless case -166 has already read row ConstantHashValue(7).
                complement = ConstantTable2.ConstantKeyValue(0) - value9
                valueState = -43
                GoTo AdvanceValue
            Case -167
                value3 = matrix(ConstantTable2.ConstantHashValue(1), columnIndex)
                valueState = -42
                GoTo AdvanceValue
            Case -166
                value9 = matrix(ConstantTable2.ConstantHashValue(7), columnIndex)
                valueState = -21
                GoTo AdvanceValue
            Case -165
                value12 = matrix(ConstantTable2.ConstantHashValue(6), columnIndex) / ConstantTable2.ConstantKeyValue(10)
                valueState = -19
                GoTo AdvanceValue
            Case -164
                value7 = matrix(ConstantTable2.ConstantHashValue(4), columnIndex)
                valueState = -44
                GoTo AdvanceValue
            Case -163
                value2 = ConstantTable2.ConstantKeyValue(9)
                valueState = ConstantTable.SelectConstant(160)
                GoTo AdvanceValue
            Case -162
                value10 = matrix(ConstantTable2.ConstantHashValue(15), columnIndex)
                valueState = -29
                GoTo AdvanceValue
            Case -161
                limitFlag = ConstantTable2.ConstantHashValue(0)
                valueState = -20
                GoTo AdvanceValue
            Case -160
                value1 = ConstantTable2.ConstantKeyValue(9)
                valueState = -24
                GoTo AdvanceValue
            Case -159
                value8 = matrix(ConstantTable2.ConstantHashValue(12), columnIndex)
                valueState = -17
                GoTo AdvanceValue
            Case -158
                value6 = matrix(ConstantTable2.ConstantHashValue(25), columnIndex)
                valueState = -23
                GoTo AdvanceValue
            Case -157
                value4 = matrix(ConstantTable2.ConstantHashValue(2), columnIndex)
                GoTo SetFinalValue
            Case -156
                ' Case -156 is the only exit from the sub.
                Exit Sub
            ' A valueState not listed reads nothing. It sends control back through AdvanceStep
            ' with stepState -18.
            Case Else
                stepState = -18
                GoTo AdvanceStep
        End Select
ContinueValues:
        GoTo AdvanceValue
ClearDispatch:
        dispatchState = 0
        GoTo Dispatch
SetFinalValue:
        valueState = -30
        GoTo AdvanceValue
    End Sub

    ''' <summary>
    ''' Explicit Integer values fix each member's number, from 0 to 11, whatever the declaration
    ''' order.
    ''' </summary>
    Private Enum ParameterKind As Integer
        None = 0
        PointZero = 1
        Beta = 2
        Alpha = 3
        Gamma = 4
        N = 5
        Delta = 6
        Epsilon = 7
        Theta = 8
        Lambda = 9
        Mu = 10
        Power = 11
    End Enum

End Module
