''' <summary>
''' Computes power for two groups with separate standard deviations, using only Student t quantiles
''' and noncentral t CDFs. InitializeSampleSizes normalises the sizes with the same UseR rules as
''' the other step modules. ComputeCriticalValues builds the variance terms, df, Sigma, SigmaXbar,
''' Z0 and the bound or bounds. ComputePower takes Delta alone as the effect. AltHypo maps to tails
''' opposite to PowerStepsA and PowerStepsB: the key-1 hash uses Alpha and reads the CDF as
''' PowerTrial, while the key-2 hash uses the table value at key 0 minus Alpha and reads it as
''' BetaTrial. One BADetailType passed ByRef carries all shared state.
''' </summary>
Module PowerStepsC

    ''' <summary>
    ''' Sizing matches the other modules, and only this module's dispatch lookups set the order of
    ''' the resets, the Beta derivation and the results writes.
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
        ' Each pass XORs step1 with a table value to choose the case, and the case sets the next
        ' step1. Results writes of N1 and N2 here hold the unrounded sizes, since control never
        ' returns to this loop after sizing.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(238)
        Select Case step1
            Case 173
                sizeMode = detail.UseR
                GoTo L14
            Case 174
                results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.N1
                step1 = 21
                GoTo L0
            Case 175
                detail.Old2 = ConstantTable2.ConstantKeyValue(9)
                step1 = 11
                GoTo L0
            Case 176
                results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
                step1 = 8
                GoTo L0
            Case 177
                detail.iter = ConstantTable2.ConstantHashValue(0)
                step1 = 23
                GoTo L0
            Case 178
                detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
                step1 = ConstantTable2.ConstantHashValue(68)
                GoTo L0
            Case 179
                Select Case sizeMode
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                step1 = 16
                GoTo L0
            Case 180
                detail.Old1 = ConstantTable2.ConstantKeyValue(9)
                step1 = 10
                GoTo L0
            Case 181
                GoTo L9
        End Select
L1:
        step1 = ConstantTable2.ConstantHashValue(65)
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
        ' A rounded product of 7 against a rounded total of 20 makes group one 7 and leaves 13 for
        ' group two.
        product = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo L6
L5:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(49)
        Select Case step2
            Case 171
                If Not (newN1 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L8
                End If
                step2 = 6
                GoTo L5
            Case 172
                newN1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                step2 = 0
                GoTo L5
            Case 173
                GoTo L7
        End Select
L6:
        step2 = ConstantTable2.ConstantHashValue(6)
        GoTo L5
L7:
        newN1 = ConstantTable2.ConstantKeyValue(0)
L8:
        ' detail.N1 is still the unrounded total here, because it is overwritten only on the next
        ' step, so it is rounded before the split.
        newN2 = Math.Abs(NumericHelpers.RoundHalfAway(detail.N1) - newN1)
L9:
        ' The floor on N2 is checked only after N2 takes newN2. Both steps sit in the next loop,
        ' and that order is required.
        detail.N1 = newN1
        GoTo L11
L10:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(52)
        Select Case step3
            Case -166
                If Not (detail.N2 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L13
                End If
                step3 = -15
                GoTo L10
            Case -165
                detail.N2 = newN2
                step3 = -9
                GoTo L10
            Case -164
                GoTo L12
        End Select
L11:
        step3 = SampleSizeCalculator2.SelectConstant(77)
        GoTo L10
L12:
        detail.N2 = ConstantTable2.ConstantKeyValue(0)
L13:
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
        Return
L14:
        step1 = 22
        GoTo L0
    End Sub

    ''' <summary>
    ''' Z0 is only ever set from a Student t quantile using the df computed here, so this module has
    ''' no normal-quantile path.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef detail As AdjustmentModels.BADetailType)
        Dim varianceTerm2 As Double
        Dim varianceSum As Double
        Dim altHypo As Integer
        Dim alphaLevel As Double
        Dim varianceTerm1 As Double
        Dim hypothesis As Integer
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        hypothesis = detail.AltHypo
        ' The key-1 hash uses Alpha, the key-2 hash uses the table value at key 0 minus Alpha, and
        ' other codes use Alpha divided by a table value.
        If hypothesis <> ConstantTable2.ConstantHashValue(1) Then
            If hypothesis = ConstantTable2.ConstantHashValue(2) Then
                GoTo L0
            End If
            alphaLevel = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
            GoTo L1
        End If
        alphaLevel = detail.Alpha
        GoTo L1
L0:
        alphaLevel = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
L1:
        ' varianceTerm1 is computed before the dispatcher because the sum and df steps inside it
        ' both read it.
        varianceTerm1 = detail.SD1 * detail.SD1 / detail.N1
        GoTo L5
L2:
        ' step2 runs the outer loop and step1 picks one action per pass. Each action names its
        ' successor, and the chain of term2, then sum, then Sigma and df, then Z0, then Xa must
        ' keep that order because each step reads the one before.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(233)
        GoTo L4
L3:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(53)
        Select Case step2
            Case 160
                GoTo L5
            Case 161
                Select Case step1
                    Case 160
                        GoTo L6
                    Case 161
                        GoTo L7
                    Case 162
                        GoTo L8
                    Case 163
                        GoTo L9
                    Case 164
                        GoTo L10
                    Case 165
                        GoTo L11
                    Case 166
                        GoTo L12
                    Case 167
                        GoTo L13
                    Case 168
                        GoTo L14
                    Case 169
                        GoTo L15
                End Select
                step2 = 14
                GoTo L3
            Case 162
                GoTo L2
        End Select
L4:
        step2 = ConstantTable2.ConstantHashValue(67)
        GoTo L3
L5:
        step1 = ConstantTable2.ConstantHashValue(7)
        step2 = 12
        GoTo L3
L6:
        varianceTerm2 = detail.SD2 * detail.SD2 / detail.N2
        step1 = ConstantTable2.ConstantHashValue(1)
        GoTo L2
L7:
        ' df is varianceSum squared over the sum of each squared variance term divided by its
        ' group size less a table value. It reads varianceSum, so the sum step must have run
        ' first.
        detail.df = varianceSum / (varianceTerm1 * varianceTerm1 / (detail.N1 - ConstantTable2.ConstantKeyValue(0)) + varianceTerm2 * varianceTerm2 / (detail.N2 - ConstantTable2.ConstantKeyValue(0))) * varianceSum
        step1 = 2
        GoTo L2
L8:
        ' This is an unsigned range test on altHypo minus the key-1 hash. For a non-negative hash,
        ' codes from the hash up to twice it stay with the single Xa. Anything else jumps to the
        ' two-bound case, including codes below the hash, which wrap to large values.
        If ((CLng(altHypo) - ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) Then
            GoTo L16
        End If
        step1 = 0
        GoTo L2
L9:
        altHypo = detail.AltHypo
        step1 = 6
        GoTo L2
L10:
        detail.Xa = detail.Z0 * detail.SigmaXbar
        step1 = 13
        GoTo L2
L11:
        varianceSum = varianceTerm1 + varianceTerm2
        step1 = 5
        GoTo L2
L12:
        detail.Z0 = ApproximationMath.StudentTQuantile(alphaLevel, detail.df)
        step1 = 3
        GoTo L2
L13:
        ' This recomputes the square root of the same variance sum from the fields, so SigmaXbar
        ' matches Sigma. ComputePower divides by both.
        detail.SigmaXbar = Math.Sqrt(detail.SD1 * detail.SD1 / detail.N1 + detail.SD2 * detail.SD2 / detail.N2)
        step1 = 12
        GoTo L2
L14:
        ' Sigma stays on detail because ComputePower uses it as the NCP denominator.
        detail.Sigma = Math.Sqrt(varianceSum)
        step1 = 7
        GoTo L2
L15:
        Return
L16:
        ' With Z0 = −1 and SigmaXbar 3, Xa2 is −3 and Xa1 is 3, and the swap turns them into Xa1 =
        ' −3 and Xa2 = 3.
        detail.Xa2 = detail.Z0 * detail.SigmaXbar
        GoTo L18
L17:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(116)
        Select Case step3
            Case 169
                detail.Xa1 = -detail.Z0 * detail.SigmaXbar
                step3 = 10
                GoTo L17
            Case 170
                If Not (detail.Xa1 > detail.Xa2) Then
                    GoTo L20
                End If
                step3 = 11
                GoTo L17
            Case 171
                GoTo L19
        End Select
L18:
        step3 = ConstantTable2.ConstantHashValue(25)
        GoTo L17
L19:
        NumericHelpers.SwapDoubleRefs(detail.Xa1, detail.Xa2)
L20:
    End Sub

    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim effect As Double
        Dim hypothesis As Integer
        Dim upperTail As Double
        Dim lowerTail As Double
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        ComputeCriticalValues(detail)
        ' The effect is Delta alone, with the same fallback to a table multiple of SD1 as the
        ' other modules.
        effect = detail.Delta
        If effect = ConstantTable2.ConstantKeyValue(5) Then
            effect = ConstantTable2.ConstantKeyValue(15) * detail.SD1
        End If
        ' Sigma and SigmaXbar are equal after ComputeCriticalValues, so each Za reduces to its
        ' bound over SigmaXbar, and Za itself is Z0 up to rounding. For example, effect 3 and
        ' Sigma 1.5 give NCP = 2.
        detail.NCP = effect / detail.Sigma
        hypothesis = detail.AltHypo
        ' AltHypo minus the key-1 hash picks the branch: 0 reads the CDF as PowerTrial, 1 reads it
        ' as BetaTrial, and 2 takes the mass between Za1 and Za2. Case Else returns without
        ' touching the trial fields.
        Select Case hypothesis - ConstantTable2.ConstantHashValue(1)
            Case 0
                detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
                GoTo L1
L0:
                step1 = step1 Xor ConstantTable2.ConstantHashValue(11)
                Select Case step1
                    Case -170
                        ' BetaTrial is the complement of PowerTrial, so the CDF case must run
                        ' before it.
                        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                        step1 = -7
                        GoTo L0
                    Case -169
                        detail.PowerTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                        step1 = -9
                        GoTo L0
                    Case -168
                        Return
                End Select
L1:
                step1 = SampleSizeCalculator2.SelectConstant(77)
                GoTo L0
            Case 1
                detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
                GoTo L3
L2:
                step2 = step2 Xor ConstantTable2.ConstantHashValue(116)
                Select Case step2
                    Case 160
                        detail.BetaTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                        step2 = 1
                        GoTo L2
                    Case 161
                        detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
                        step2 = 2
                        GoTo L2
                    Case 162
                        Return
                End Select
L3:
                step2 = ConstantTable2.ConstantHashValue(0)
                GoTo L2
            Case 2
                detail.Za2 = (detail.Xa2 - effect) / detail.SigmaXbar + detail.NCP
                GoTo L5
L4:
                step3 = step3 Xor ConstantTable2.ConstantHashValue(233)
                Select Case step3
                    Case -163
                        If Not (detail.Za2 < detail.Za1) Then
                            GoTo L7
                        End If
                        step3 = -5
                        GoTo L4
                    Case -162
                        detail.Za1 = (detail.Xa1 - effect) / detail.SigmaXbar + detail.NCP
                        step3 = -7
                        GoTo L4
                    Case -161
                        GoTo L6
                End Select
L5:
                step3 = Support.ValueSource.SeedKey(90)
                GoTo L4
L6:
                ' The swap keeps Za1 at or below Za2, so the difference of CDFs below is not
                ' negative.
                NumericHelpers.SwapDoubleRefs(detail.Za2, detail.Za1)
L7:
                lowerTail = ApproximationMath.NoncentralTCdf(detail.Za1, detail.df, detail.NCP)
                upperTail = ApproximationMath.NoncentralTCdf(detail.Za2, detail.df, detail.NCP)
                ' BetaTrial is the noncentral t mass between the ordered bounds, and PowerTrial is
                ' its complement from the table value at key 0.
                detail.BetaTrial = upperTail - lowerTail
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
                Return
            Case Else
                Return
        End Select
    End Sub

    Private Enum StepCodeC As Integer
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
        StoreN2 = 11
        ComputeSigma = 12
        Power = 13
        Beta = 14
        Finish = 19
        Step20 = 20
        Step21 = 21
    End Enum

End Module
