''' <summary>
''' Sets up and evaluates power for a two-group comparison of means. All three private routines
''' share one AdjustmentModels.BADetailType passed ByRef. InitializeSampleSizes rounds or splits the
''' group sizes and writes them, with Alpha and Beta, into a results column. ComputeCriticalValues
''' derives the tail level, the quantile and one or two bounds from Alpha, AltHypo, SigmasKnown and
''' SigmasEqual. ComputePower calls ComputeCriticalValues and then turns the bound into PowerTrial
''' and BetaTrial with a noncentral t CDF, reading the W and df values that ComputeCriticalValues
''' left in the record. Most steps run inside case loops where a step variable XORed with a table
''' value picks the next case, so those values set the order of the assignments.
''' </summary>
Module PowerStepsA

    ''' <summary>
    ''' Normalises N1 and N2 in place according to UseR, resets iter, Old1 and Old2, derives Beta
    ''' from Power, and fills column detail.J of results at rows chosen by ConstantHashValue
    ''' indices.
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
        ' The next case is step1 Xor a table value, and each case sets the step that follows, so
        ' changing a step number or a table index reorders or skips these assignments. Any results
        ' writes of N1 and N2 here store the unrounded sizes, because once control leaves for a
        ' sizing branch or the final store it never returns to this loop.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(527)
        Select Case step1
            Case 161
                detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
                GoTo L14
            Case 162
                results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
                step1 = 15
                GoTo L0
            Case 163
                detail.iter = ConstantTable2.ConstantHashValue(0)
                step1 = 8
                GoTo L0
            Case 164
                results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.N1
                step1 = 11
                GoTo L0
            Case 165
                detail.Old1 = ConstantTable2.ConstantKeyValue(9)
                step1 = ConstantTable2.ConstantHashValue(18)
                GoTo L0
            Case 166
                sizeMode = detail.UseR
                step1 = 1
                GoTo L0
            Case 167
                detail.Old2 = ConstantTable2.ConstantKeyValue(9)
                step1 = 13
                GoTo L0
            Case 168
                ' UseR 0 rounds both sizes, 1 multiplies the rounded N1 by N2, and 2 treats N1 as
                ' a total to be split. Any other value sets step1 to 0 and keeps looping.
                Select Case sizeMode
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                step1 = 0
                GoTo L0
            Case 169
                GoTo L9
        End Select
L1:
        step1 = ConstantTable2.ConstantHashValue(4)
        GoTo L0
L2:
        ' Group one is rounded and held at or above ConstantKeyValue(0). Group two is only rounded
        ' here, and its floor is applied after the store.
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
        ' N2 acts as a multiplier on the already rounded and clamped N1: a rounded N1 of 10 with
        ' N2 = 1.5 gives a product of 15, so group two becomes 15.
        product = newN1 * detail.N2
        newN2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
        GoTo L9
L4:
        ' The rounded total is scaled by N2 and divided by a table value. The rounded, absolute
        ' result becomes group one, which is clamped to the floor, and group two gets what remains
        ' of the rounded total.
        product = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
        GoTo L6
L5:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(49)
        Select Case step2
            Case 174
                newN1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                step2 = 4
                GoTo L5
            Case 175
                If Not (newN1 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L8
                End If
                step2 = 27
                GoTo L5
            Case 176
                GoTo L7
        End Select
L6:
        step2 = ConstantTable2.ConstantHashValue(15)
        GoTo L5
L7:
        newN1 = ConstantTable2.ConstantKeyValue(0)
L8:
        ' detail.N1 still holds the total because it is overwritten only at the store below. A
        ' rounded total of 30 with group one at 12 leaves 18. Math.Abs keeps the remainder
        ' non-negative when the clamp lifts group one above the total.
        newN2 = Math.Abs(NumericHelpers.RoundHalfAway(detail.N1) - newN1)
L9:
        ' newN1 and newN2 start at zero, so a path that reaches this store without a sizing branch
        ' writes zero to N1.
        detail.N1 = newN1
        GoTo L11
L10:
        ' N2 is assigned newN2 and then raised to the table floor if it is lower. The floor test
        ' has to run after that assignment or it would check the old N2.
        step3 = step3 Xor ConstantTable2.ConstantHashValue(236)
        Select Case step3
            Case -173
                If Not (detail.N2 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L13
                End If
                step3 = -10
                GoTo L10
            Case -172
                detail.N2 = newN2
                step3 = -16
                GoTo L10
            Case -171
                GoTo L12
        End Select
L11:
        step3 = Support.ValueSource.SeedKey(74)
        GoTo L10
L12:
        detail.N2 = ConstantTable2.ConstantKeyValue(0)
L13:
        ' Alpha and Beta land in the same column J as the sizes.
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
        Return
L14:
        step1 = 12
        GoTo L0
    End Sub

    ''' <summary>
    ''' Fills SigmaXbar and A, plus df on the t paths, and either Xa or the pair Xa1/Xa2. N1 and N2
    ''' must be non-zero because both are divisors here.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef detail As AdjustmentModels.BADetailType)
        Dim altHypo As Integer
        Dim criticalValue As Double
        Dim hypothesis As Integer
        Dim knownFlag As Integer
        Dim equalFlag As Integer
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        ' This is the standard error of the difference of two means with separate standard
        ' deviations. It is computed before any branch, so every hypothesis and variance option
        ' sees it.
        detail.SigmaXbar = Math.Sqrt(detail.SD1 * detail.SD1 / detail.N1 + detail.SD2 * detail.SD2 / detail.N2)
        GoTo L1
L0:
        ' AltHypo equal to the key-1 hash sets A to the table value at key 0 minus Alpha. The
        ' key-2 hash sets A to Alpha itself. Any other code divides Alpha by a table value.
        step1 = step1 Xor ConstantTable2.ConstantHashValue(238)
        Select Case step1
            Case -163
                altHypo = detail.AltHypo
                GoTo L11
            Case -162
                If altHypo = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L3
                End If
                step1 = -59
                GoTo L0
            Case -161
                If altHypo = ConstantTable2.ConstantHashValue(1) Then
                    GoTo L2
                End If
                step1 = -5
                GoTo L0
            Case -160
                GoTo L4
        End Select
L1:
        step1 = SampleSizeCalculator2.SelectConstant(84)
        GoTo L0
L2:
        detail.A = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
        GoTo L5
L3:
        detail.A = detail.Alpha
        GoTo L5
L4:
        detail.A = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
L5:
        ' Masking both sides to 32 bits makes this an unsigned comparison, so a negative
        ' SigmasKnown becomes a huge number, counts as above the threshold and selects the normal
        ' quantile.
        If (CLng(detail.SigmasKnown) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL) Then
            knownFlag = 0
        Else
            knownFlag = 1
        End If
        If knownFlag = 0 Then
            criticalValue = ApproximationMath.StandardNormalQuantile(detail.A)
        Else
            If (CLng(detail.SigmasEqual) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL) Then
                equalFlag = 0
            Else
                equalFlag = 1
            End If
            If equalFlag = 0 Then
                detail.df = detail.N1 + detail.N2 - ConstantTable2.ConstantKeyValue(8)
            Else
                ' V and U are the per-group variance terms and W is their sum. They stay on detail
                ' because ComputePower takes Sigma as the square root of W. W is written only on
                ' this path, so on other paths ComputePower sees whatever W already held.
                detail.V = detail.SD1 * detail.SD1 / detail.N1
                GoTo L7
L6:
                step2 = step2 Xor ConstantTable2.ConstantHashValue(233)
                Select Case step2
                    Case -165
                        detail.W = detail.V + detail.U
                        step2 = -7
                        GoTo L6
                    Case -164
                        detail.U = detail.SD2 * detail.SD2 / detail.N2
                        step2 = -1
                        GoTo L6
                    Case -163
                        GoTo L8
                End Select
L7:
                step2 = SampleSizeCalculator2.SelectConstant(84)
                GoTo L6
L8:
                ' Degrees of freedom are W times W divided by the sum of each squared variance
                ' term over its group size less a table value.
                detail.df = detail.W / (detail.V * detail.V / (detail.N1 - ConstantTable2.ConstantKeyValue(0)) + detail.U * detail.U / (detail.N2 - ConstantTable2.ConstantKeyValue(0))) * detail.W
            End If
            ' df is set on both t paths but not on the normal path, which ComputePower's t CDF
            ' later reads anyway.
            criticalValue = ApproximationMath.StudentTQuantile(detail.A, detail.df)
        End If
        hypothesis = detail.AltHypo
        ' This is an unsigned range test. After subtracting the key-1 hash and masking, any
        ' AltHypo below that hash wraps to a huge value. For a non-negative hash, only codes from
        ' the hash up to twice it take the single bound. For example, a difference of −1 masks to
        ' 4294967295 and fails.
        If ((CLng(hypothesis) - ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) <= (CLng(ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) Then
            detail.Xa = criticalValue * detail.SigmaXbar
            Return
        End If
        ' Xa2 is the quantile times SigmaXbar and Xa1 is its negation. With a quantile of −1.5 and
        ' SigmaXbar 2, Xa2 is −3 and Xa1 is 3, and the swap leaves Xa1 = −3 and Xa2 = 3 so Xa1
        ' holds the lower bound.
        detail.Xa2 = criticalValue * detail.SigmaXbar
        GoTo L10
L9:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(52)
        Select Case step3
            Case -164
                If Not (detail.Xa1 > detail.Xa2) Then
                    GoTo L14
                End If
                step3 = -13
                GoTo L9
            Case -163
                detail.Xa1 = -criticalValue * detail.SigmaXbar
                GoTo L12
            Case -162
                GoTo L13
        End Select
L10:
        step3 = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        GoTo L9
L11:
        step1 = Support.ValueSource.SeedKey(90)
        GoTo L0
L12:
        step3 = -15
        GoTo L9
L13:
        NumericHelpers.SwapDoubleRefs(detail.Xa1, detail.Xa2)
L14:
    End Sub

    ''' <summary>
    ''' Recomputes the critical values first, so N1, N2, SD1, SD2, Alpha and AltHypo must be final
    ''' before the call.
    ''' </summary>
    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim altHypo As Integer
        Dim effect As Double
        Dim step1 As Integer
        Dim step2 As Integer
        Dim step3 As Integer
        ComputeCriticalValues(detail)
        ' The effect is NIM minus Delta. A difference equal to one particular table value is
        ' replaced by a table multiple of SD1.
        effect = detail.NIM - detail.Delta
        If effect = ConstantTable2.ConstantKeyValue(5) Then
            effect = ConstantTable2.ConstantKeyValue(15) * detail.SD1
        End If
        ' Math.Abs keeps the square root defined for a negative W. NCP is the effect divided by
        ' this Sigma.
        detail.Sigma = Math.Sqrt(Math.Abs(detail.W))
        GoTo L1
L0:
        step1 = step1 Xor ConstantTable2.ConstantHashValue(233)
        ' Only AltHypo equal to the key-1 or key-2 hash reaches code that writes PowerTrial or
        ' BetaTrial. For any other code this routine leaves both fields as they were.
        Select Case step1
            Case -168
                detail.NCP = effect / detail.Sigma
                step1 = -2
                GoTo L0
            Case -167
                If altHypo = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L5
                End If
                step1 = -8
                GoTo L0
            Case -166
                altHypo = detail.AltHypo
                step1 = -1
                GoTo L0
            Case -165
                If altHypo = ConstantTable2.ConstantHashValue(1) Then
                    GoTo L2
                End If
                step1 = TrialBoundsThree.GetCaseValue(97)
                GoTo L0
            Case -164
                Return
        End Select
L1:
        step1 = TrialBoundsThree.GetCaseValue(87)
        GoTo L0
L2:
        ' Za is the critical bound shifted by the effect on the SigmaXbar scale plus NCP. Here the
        ' noncentral t CDF at Za becomes BetaTrial. PowerTrial is its complement, so the CDF case
        ' must run first.
        detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
        GoTo L4
L3:
        step2 = step2 Xor ConstantTable2.ConstantHashValue(261)
        Select Case step2
            Case -174
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
                step2 = -14
                GoTo L3
            Case -173
                detail.BetaTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                step2 = -12
                GoTo L3
            Case -172
                Return
        End Select
L4:
        step2 = HypothesisSolverA.MapCodeToValue(95)
        GoTo L3
L5:
        ' The other one-sided code reads the same CDF as PowerTrial and derives BetaTrial from it,
        ' so the CDF case has to precede the complement.
        detail.Za = (detail.Xa - effect) / detail.SigmaXbar + detail.NCP
        GoTo L7
L6:
        step3 = step3 Xor ConstantTable2.ConstantHashValue(261)
        Select Case step3
            Case 164
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                step3 = 0
                GoTo L6
            Case 165
                detail.PowerTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                step3 = 2
                GoTo L6
            Case 166
                Return
        End Select
L7:
        step3 = ConstantTable2.ConstantHashValue(12)
        GoTo L6
    End Sub

    Private Enum StepCodeA As Integer
        Begin = 0
        ReadUseR = 1
        ComputeAlpha = 3
        ClampN1 = 4
        ComputeN2Product = 5
        NA = 6
        N1 = 7
        SetOld1 = 8
        SetOld2 = 9
        StoreN1 = 10
        StoreN2 = 11
        ResetBeta = 15
        AbsN1 = 12
        ResetN2 = 13
        ZeroN2 = 14
        ComputeSigma = 19
        AdjustPower = 20
        Finish = 21
    End Enum

End Module
