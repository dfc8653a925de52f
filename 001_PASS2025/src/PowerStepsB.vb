''' <summary>
''' Computes power for two groups that share one pooled standard deviation, SD.
''' InitializeSampleSizes normalises the sizes with the same three UseR rules as PowerStepsA.
''' ComputeCriticalValues picks the tail level from AltHypo and a normal or t quantile from
''' TestStatistic, then sets Z0, SigmaXbar and either Xa or the pair Xa1/Xa2. ComputePower calls it
''' first and converts the bound or bounds into PowerTrial and BetaTrial, including a two-bound case
''' that takes the probability between them. Everything flows through one BADetailType passed ByRef.
''' Several steps run in case loops whose order follows from XORing step variables with table
''' values.
''' </summary>
Module PowerStepsB

    ''' <summary>
    ''' Same sizing rules as PowerStepsA: UseR 0 rounds both groups, 1 multiplies the rounded N1 by
    ''' N2, and 2 splits the rounded N1 total. Column J of results then receives N1, N2, Alpha and
    ''' Beta.
    ''' </summary>
    Private Sub InitializeSampleSizes(ByRef detail As AdjustmentModels.BADetailType, ByRef results As Double(,))
        Dim newN1 As Double
        Dim newN2 As Double
        Dim sizeMode As Integer
        Dim product As Double
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo L1
L0:
        ' step1 Xor a table value picks each case, and every case names its successor. The step
        ' numbers therefore fix the order of the field resets, the Beta derivation and the UseR
        ' read. The results writes in this loop store the unrounded sizes because the loop is
        ' never re-entered after sizing.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(53)
        Select Case step1
            Case 167
                detail.Old2 = ConstantTable2.ConstantKeyValue(9)
                GoTo L14
            Case 168
                Select Case sizeMode
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                step1 = 1
                GoTo L0
            Case 169
                detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
                step1 = 2
                GoTo L0
            Case 170
                sizeMode = detail.UseR
                step1 = 6
                GoTo L0
            Case 171
                results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
                step1 = 4
                GoTo L0
            Case 172
                detail.Old1 = ConstantTable2.ConstantKeyValue(9)
                step1 = 9
                GoTo L0
            Case 173
                results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.N1
                step1 = 5
                GoTo L0
            Case 174
                detail.iter = ConstantTable2.ConstantHashValue(0)
                step1 = ConstantTable2.ConstantHashValue(6)
                GoTo L0
            Case 175
                GoTo L9
        End Select
L1:
        step1 = ConstantTable2.ConstantHashValue(0)
        GoTo L0
L2:
        newN1 = NumericHelpers.RoundHalfAway(detail.N1)
        If newN1 < ConstantTable2.ConstantKeyValue(0) Then
            newN1 = ConstantTable2.ConstantKeyValue(0)
        End If
        newN2 = NumericHelpers.RoundHalfAway(detail.N2)
        GoTo L9
L3:
        newN1 = NumericHelpers.RoundHalfAway(detail.N1)
        If newN1 < ConstantTable2.ConstantKeyValue(0) Then
            newN1 = ConstantTable2.ConstantKeyValue(0)
        End If
        product = newN1 * detail.N2
        newN2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
        GoTo L9
L4:
        ' For UseR 2, a rounded total of 40 with a rounded, absolute product of 15 gives group one
        ' 15 and group two |40 − 15| = 25.
        product = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo L6
L5:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(11)
        Select Case step2
            Case 161
                newN1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                step2 = 3
                GoTo L5
            Case 162
                If Not (newN1 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L8
                End If
                step2 = 2
                GoTo L5
            Case 163
                GoTo L7
        End Select
L6:
        step2 = ConstantTable2.ConstantHashValue(0)
        GoTo L5
L7:
        newN1 = ConstantTable2.ConstantKeyValue(0)
L8:
        newN2 = Math.Abs(NumericHelpers.RoundHalfAway(detail.N1) - newN1)
L9:
        detail.N1 = newN1
        GoTo L11
L10:
        ' N2 takes the computed size before the floor test. Reversing those two cases would test
        ' the old N2.
        step3 = step3 Xor ConstantTable2.ConstantHashValue(116)
        Select Case step3
            Case 170
                detail.N2 = newN2
                step3 = 11
                GoTo L10
            Case 171
                If Not (detail.N2 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L13
                End If
                step3 = 12
                GoTo L10
            Case 172
                GoTo L12
        End Select
L11:
        step3 = ConstantTable2.ConstantHashValue(4)
        GoTo L10
L12:
        detail.N2 = ConstantTable2.ConstantKeyValue(0)
L13:
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
        Return
L14:
        step1 = 3
        GoTo L0
    End Sub

    ''' <summary>
    ''' TestStatistic 0 gives a normal quantile. A value equal to the key-1 hash gives a t quantile
    ''' with N1 + N2 minus a table value as df. Any other value leaves Z0 and df as they were.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef detail As AdjustmentModels.BADetailType)
        Dim altHypo As Integer
        Dim alphaLevel As Double
        Dim hypothesis As Integer
        Dim statistic As Integer
        Dim useZ As Integer
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        hypothesis = detail.AltHypo
        ' The key-1 hash uses the table value at key 0 minus Alpha, the key-2 hash uses Alpha, and
        ' other codes use Alpha divided by a table value.
        If hypothesis <> ConstantTable2.ConstantHashValue(1) Then
            If hypothesis <> ConstantTable2.ConstantHashValue(2) Then
                GoTo L0
            End If
            alphaLevel = detail.Alpha
            GoTo L1
        End If
        alphaLevel = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
        GoTo L1
L0:
        alphaLevel = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
L1:
        statistic = detail.TestStatistic
        If statistic <> 0 Then
            useZ = 0
        Else
            useZ = 1
        End If
        If useZ = 0 Then
            If statistic = ConstantTable2.ConstantHashValue(1) Then
                GoTo L2
            End If
            GoTo L3
        End If
        detail.Z0 = ApproximationMath.StandardNormalQuantile(alphaLevel)
        GoTo L3
L2:
        detail.df = detail.N1 + detail.N2 - ConstantTable2.ConstantKeyValue(8)
        detail.Z0 = ApproximationMath.StudentTQuantile(alphaLevel, detail.df)
L3:
        ' This is one SD scaled by the root of the table value over each group size. ComputePower
        ' rebuilds the same expression as the NCP denominator, so the two must change together.
        detail.SigmaXbar = detail.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / detail.N1 + ConstantTable2.ConstantKeyValue(0) / detail.N2)
        GoTo L7
L4:
        ' step2 drives the outer loop, and in one of its cases step1 picks an action. Each action
        ' sets a new step1 and rejoins through this XOR. The read of AltHypo into altHypo
        ' therefore has to run before the tests that use it, since altHypo starts at 0.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(116)
        GoTo L6
L5:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(261)
        Select Case step2
            Case -168
                GoTo L7
            Case -167
                Select Case step1
                    Case 174
                        GoTo L8
                    Case 175
                        GoTo L9
                    Case 176
                        GoTo L10
                    Case 177
                        GoTo L11
                End Select
                step2 = -2
                GoTo L5
            Case -166
                GoTo L4
        End Select
L6:
        step2 = Support.ValueSource.SeedKey(80)
        GoTo L5
L7:
        step1 = ConstantTable2.ConstantHashValue(67)
        step2 = -4
        GoTo L5
L8:
        ' AltHypo equal to the key-1 or key-2 hash sets the single bound Xa = Z0·SigmaXbar and
        ' returns. Other codes go on to the two-bound case.
        If altHypo = ConstantTable2.ConstantHashValue(1) Then
            GoTo L12
        End If
        step1 = 16
        GoTo L4
L9:
        altHypo = detail.AltHypo
        step1 = 14
        GoTo L4
L10:
        If altHypo = ConstantTable2.ConstantHashValue(2) Then
            GoTo L13
        End If
        step1 = ConstantTable2.ConstantHashValue(68)
        GoTo L4
L11:
        ' Xa2 is Z0·SigmaXbar and Xa1 is its negation, swapped when Xa1 is larger. With Z0 = −2
        ' and SigmaXbar 0.5, the swap leaves Xa1 = −1 and Xa2 = 1.
        detail.Xa2 = detail.Z0 * detail.SigmaXbar
        GoTo L15
L12:
        detail.Xa = detail.Z0 * detail.SigmaXbar
        Return
L13:
        detail.Xa = detail.Z0 * detail.SigmaXbar
        Return
L14:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(218)
        Select Case step3
            Case -169
                If Not (detail.Xa1 > detail.Xa2) Then
                    GoTo L17
                End If
                step3 = -13
                GoTo L14
            Case -168
                detail.Xa1 = -detail.Z0 * detail.SigmaXbar
                step3 = -3
                GoTo L14
            Case -167
                GoTo L16
        End Select
L15:
        step3 = SampleSizeCalculator2.SelectConstant(82)
        GoTo L14
L16:
        NumericHelpers.SwapDoubleRefs(detail.Xa1, detail.Xa2)
L17:
    End Sub

    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim altHypo As Integer
        Dim upperTail As Double
        Dim lowerTail As Double
        Dim effect As Double
        Dim statistic As Integer
        Dim useZ As Integer
        Dim shifted As Double
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        ComputeCriticalValues(detail)
        ' The effect is SM minus Delta. A value equal to one table value is replaced by a table
        ' multiple of SD.
        effect = detail.SM - detail.Delta
        If effect = ConstantTable2.ConstantKeyValue(5) Then
            effect = ConstantTable2.ConstantKeyValue(15) * detail.SD
        End If
        ' The denominator is the same expression as SigmaXbar just set, so NCP = effect/SigmaXbar.
        ' Za then reduces to Xa/SigmaXbar, which is Z0 up to rounding, and shifted = Za − NCP. For
        ' example, Z0 = 1.645 and NCP = 2.5 give shifted = −0.855.
        detail.NCP = effect / (detail.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / detail.N1 + ConstantTable2.ConstantKeyValue(0) / detail.N2))
        GoTo L1
L0:
        step1 = step1 Xor ConstantTable2.ConstantHashValue(52)
        Select Case step1
            Case 172
                altHypo = detail.AltHypo
                step1 = 0
                GoTo L0
            Case 173
                ' altHypo minus the key-1 hash picks the branch. A result of 0 reads the CDF as
                ' BetaTrial, 1 reads it as PowerTrial, and 2 runs the two-bound calculation. Other
                ' values reach no code in this routine that writes the trial fields.
                Select Case altHypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo L5
                    Case 1
                        GoTo L2
                    Case 2
                        GoTo L8
                End Select
                step1 = 3
                GoTo L0
            Case 174
                Return
        End Select
L1:
        step1 = ConstantTable2.ConstantHashValue(1)
        GoTo L0
L2:
        detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
        ' A TestStatistic other than 0 or the key-1 hash skips both CDFs, so PowerTrial keeps its
        ' earlier value and BetaTrial is derived from it.
        statistic = detail.TestStatistic
        If statistic <> 0 Then
            useZ = 0
        Else
            useZ = 1
        End If
        If useZ = 0 Then
            If statistic = ConstantTable2.ConstantHashValue(1) Then
                GoTo L3
            End If
            GoTo L4
        End If
        shifted = detail.Za - detail.NCP
        detail.PowerTrial = ApproximationMath.StandardNormalCdf(shifted)
        GoTo L4
L3:
        detail.PowerTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
L4:
        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
        Return
L5:
        detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
        ' This mirrors the branch above with the roles swapped: the CDF becomes BetaTrial, and
        ' PowerTrial is taken from it afterwards.
        statistic = detail.TestStatistic
        If statistic <> 0 Then
            useZ = 0
        Else
            useZ = 1
        End If
        If useZ = 0 Then
            If statistic = ConstantTable2.ConstantHashValue(1) Then
                GoTo L6
            End If
            GoTo L7
        End If
        shifted = detail.Za - detail.NCP
        detail.BetaTrial = ApproximationMath.StandardNormalCdf(shifted)
        GoTo L7
L6:
        detail.BetaTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
L7:
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
        Return
L8:
        ' Za1 and Za2 are the standardised lower and upper bounds. When Za2 comes out below Za1
        ' the two are swapped, so the between-bounds probability below stays non-negative.
        detail.Za2 = (detail.Xa2 - effect) / detail.SigmaXbar + detail.NCP
        GoTo L10
L9:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(218)
        Select Case step2
            Case 174
                If Not (detail.Za2 < detail.Za1) Then
                    GoTo L12
                End If
                step2 = 26
                GoTo L9
            Case 175
                detail.Za1 = (detail.Xa1 - effect) / detail.SigmaXbar + detail.NCP
                step2 = 4
                GoTo L9
            Case 176
                GoTo L11
        End Select
L10:
        step2 = ConstantTable2.ConstantHashValue(15)
        GoTo L9
L11:
        NumericHelpers.SwapDoubleRefs(detail.Za2, detail.Za1)
L12:
        statistic = detail.TestStatistic
        If statistic <> 0 Then
            useZ = 0
        Else
            useZ = 1
        End If
        If useZ = 0 Then
            If statistic = ConstantTable2.ConstantHashValue(1) Then
                GoTo L15
            End If
            GoTo L16
        End If
        ' In the normal case, shifted first holds Za1 − NCP for the lower tail and is then
        ' overwritten with Za2 − NCP. The lower-tail CDF must therefore run before that
        ' reassignment.
        shifted = detail.Za1 - detail.NCP
        GoTo L14
L13:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(11)
        Select Case step3
            Case -173
                shifted = detail.Za2 - detail.NCP
                step3 = -12
                GoTo L13
            Case -172
                lowerTail = ApproximationMath.StandardNormalCdf(shifted)
                step3 = SampleSizeCalculator2.SelectConstant(82)
                GoTo L13
            Case -171
                upperTail = ApproximationMath.StandardNormalCdf(shifted)
                step3 = -9
                GoTo L13
            Case -170
                GoTo L16
        End Select
L14:
        step3 = HypothesisSolverA.MapCodeToValue(95)
        GoTo L13
L15:
        lowerTail = ApproximationMath.NoncentralTCdf(detail.Za1, detail.df, detail.NCP)
        upperTail = ApproximationMath.NoncentralTCdf(detail.Za2, detail.df, detail.NCP)
L16:
        ' BetaTrial is the probability between the two bounds. upperTail and lowerTail start at
        ' zero, so a TestStatistic that is neither 0 nor the key-1 hash makes BetaTrial 0.
        detail.BetaTrial = upperTail - lowerTail
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
    End Sub

    Private Enum StepCodeB As Integer
        Begin = 0
        ReadUseR = 1
        ComputeAlpha = 3
        ClampN1 = 4
        AbsN1 = 5
        NA = 6
        N1 = 7
        StoreN1 = 8
        SetOld1 = 9
        SetOld2 = 10
        Z1 = 11
        Z2 = 12
        AltHypo = 13
        Beta = 14
        Finish = 19
        Step20 = 20
        Step21 = 21
    End Enum

End Module
