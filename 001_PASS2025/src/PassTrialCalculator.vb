''' <summary>
''' Computes the power of a stratified trial and moves trial and simulation results into storage.
''' ComputeTrialPower derives per-stratum probabilities, sizes and weights from the trial's odds
''' ratios and allocation. It sums variance and shift terms over the strata, then turns normal
''' quantiles of Alpha into BetaTrial and PowerTrial for one of three AltHypo choices.
''' SaveTrialState normalizes trial inputs and writes fields of previous into column J of results.
''' FillPanelRecord packs SimResult fields into a values array and can call FindSampleSize or
''' ComputePowerResult. Within most methods, Select Case on integer codes XORed with table values
''' decides the order of the steps.
''' </summary>
Module PassTrialCalculator
    Public Sub ComputeTrialPower(ByRef trial As AdjustmentModels.PASSEquivRType,
                                 ByRef strata As PowerTypes.StrataType())
        Dim zUpper As Double
        Dim zLower As Double
        Dim tjbar As Double
        Dim thetabarsquare As Double
        Dim tj0 As Double
        Dim pbarsquare As Double
        Dim b1 As Double
        Dim alphaLevel As Double
        ' The stratum count comes from NStrata of the element at index ConstantHashValue(1), and
        ' every loop runs from that index up to it inclusive, so strata must be indexable up to
        ' NStrata.
        Dim minsize As Integer = strata(ConstantTable2.ConstantHashValue(1)).NStrata
        Dim ll As Integer
        Dim p11 As Double
        Dim betaLower As Double
        Dim d3 As Double
        Dim w3 As Double
        Dim rho As Double
        Dim betaUpper As Double
        Dim ssbar As Double
        Dim nullState As Integer
        Dim altState As Integer

        ' ssbar takes one of two table values depending on whether CC matches
        ' ConstantHashValue(1); it is added into every normal-CDF argument at the end, so it
        ' shifts all three beta formulas alike.
        If trial.CC = ConstantTable2.ConstantHashValue(1) Then
            ssbar = ConstantTable2.ConstantKeyValue(11)
        Else
            ssbar = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Totals and accumulators are reset before the first pass because each stratum adds into
        ' them; a second call on the same trial therefore starts from these values, not from
        ' earlier sums.
        trial.N = ConstantTable2.ConstantKeyValue(5)
        trial.N1 = ConstantTable2.ConstantKeyValue(5)
        trial.N2 = ConstantTable2.ConstantKeyValue(5)
        rho = ConstantTable2.ConstantKeyValue(5)
        w3 = ConstantTable2.ConstantKeyValue(5)
        d3 = ConstantTable2.ConstantKeyValue(5)

        For ll = ConstantTable2.ConstantHashValue(1) To minsize Step ConstantTable2.ConstantHashValue(1)
            With strata(ll)
                ' p11 is scratch here, holding OR0*P2 and then OR1*P2; each is divided by a table
                ' constant minus P2 plus itself, giving P10 from OR0 and P11 from OR1.
                p11 = trial.OR0 * .P2
                .P10 = p11 / (ConstantTable2.ConstantKeyValue(0) - .P2 + p11)
                p11 = trial.OR1 * .P2
                .P11 = p11 / (ConstantTable2.ConstantKeyValue(0) - .P2 + p11)
                ' Stratum sizes scale the common multiplier M by the allocation weights: with M =
                ' 10, R1 = 3 and R2 = 2, N1 = 30, N2 = 20, N = 50 and W = 30*20/50 = 12. An N of
                ' zero makes W non-finite, because Double division does not throw.
                .N1 = trial.M * .R1
                .N2 = trial.M * .R2
                .N = .N1 + .N2
                .W = .N1 * .N2 / .N
                ' Trial totals are complete only after this first pass, which is why Tj in the
                ' second pass must be computed in a separate loop over the strata.
                trial.N = trial.N + .N
                trial.N1 = trial.N1 + .N1
                trial.N2 = trial.N2 + .N2
            End With
        Next ll

        ' The second pass depends on whether OR0 equals a table value: in that branch w3 is built
        ' from tj0, and otherwise it uses b1, the P10 variance. The d3 and rho terms are the same
        ' in both branches.
        If trial.OR0 = ConstantTable2.ConstantKeyValue(0) Then
            For ll = ConstantTable2.ConstantHashValue(1) To minsize Step ConstantTable2.ConstantHashValue(1)
                With strata(ll)
                    ' Each stratum enters at L1, which seeds nullState; L0 XORs it with a table
                    ' value to pick a case, each case leaves a raw code for the next XOR, and the
                    ' case holding Continue For moves on to the next stratum.
                    GoTo L1
L0:
                    nullState = nullState Xor ConstantTable2.ConstantHashValue(50)
                    Select Case nullState
                        Case 191
                            Continue For
                        Case 183
                            ' thetabarsquare and pbarsquare are the P2 and P11 variance terms that
                            ' d3 reads; they are recomputed for each stratum.
                            thetabarsquare = .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2)
                            nullState = 21
                            GoTo L0
                        Case 184
                            ' w3, d3 and rho read Tj, Sj, tj0, pbarsquare and thetabarsquare set
                            ' by other cases, so the next-state codes decide whether they see this
                            ' stratum's values or those left from the previous one; changing a
                            ' code can change the sums.
                            w3 += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) * tj0 *
                                  (ConstantTable2.ConstantKeyValue(0) - tj0)
                            nullState = 17
                            GoTo L0
                        Case 185
                            pbarsquare = .P11 * (ConstantTable2.ConstantKeyValue(0) - .P11)
                            nullState = 22
                            GoTo L0
                        Case 186
                            ' tj0 blends P11 and P2, weighted by the group-1 share Sj, and feeds
                            ' only the w3 term of this branch.
                            tj0 = .Sj * .P11 + (ConstantTable2.ConstantKeyValue(0) - .Sj) * .P2
                            nullState = 20
                            GoTo L0
                        Case 187
                            ' Tj is the stratum's share of the trial and Sj the group-1 share
                            ' within it: with N = 50 of trial.N = 200 and N1 = 30, Tj = 0.25 and
                            ' Sj = 0.6.
                            .Tj = .N / trial.N
                            nullState = ConstantTable2.ConstantHashValue(26)
                            GoTo L0
                        Case 188
                            .Sj = .N1 / .N
                            nullState = 18
                            GoTo L0
                        Case 189
                            d3 += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) *
                                  ((ConstantTable2.ConstantKeyValue(0) - .Sj) * pbarsquare + .Sj * thetabarsquare)
                            nullState = 19
                            GoTo L0
                        Case 190
                            ' (.P11 - .P2 - (.P10 - .P2)) reduces to P11 - P10, so a stratum where
                            ' both odds ratios yield the same probability adds nothing to rho.
                            rho += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) * (.P11 - .P2 - (.P10 - .P2))
                            nullState = 27
                            GoTo L0
                    End Select
L1:
                    nullState = ConstantTable2.ConstantHashValue(86)
                    GoTo L0
                End With
            Next ll
        Else
            ' Same per-stratum scheme with altState and its own XOR key and codes, so the order of
            ' these cases is set independently of the branch above.
            For ll = ConstantTable2.ConstantHashValue(1) To minsize Step ConstantTable2.ConstantHashValue(1)
                With strata(ll)
                    GoTo L3
L2:
                    altState = altState Xor ConstantTable2.ConstantHashValue(52)
                    Select Case altState
                        Case 187
                            Continue For
                        Case 178
                            .Sj = .N1 / .N
                            altState = 26
                            GoTo L2
                        Case 179
                            d3 += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) *
                                  ((ConstantTable2.ConstantKeyValue(0) - .Sj) * pbarsquare + .Sj * thetabarsquare)
                            altState = 22
                            GoTo L2
                        Case 180
                            ' b1 must hold the current stratum's P10 variance when this term runs;
                            ' as in the other branch, the state codes decide whether it does.
                            w3 += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) *
                                  ((ConstantTable2.ConstantKeyValue(0) - .Sj) * b1 + .Sj * thetabarsquare)
                            altState = 30
                            GoTo L2
                        Case 181
                            .Tj = .N / trial.N
                            altState = ConstantTable2.ConstantHashValue(9)
                            GoTo L2
                        Case 182
                            pbarsquare = .P11 * (ConstantTable2.ConstantKeyValue(0) - .P11)
                            altState = 23
                            GoTo L2
                        Case 183
                            tj0 = .Sj * .P11 + (ConstantTable2.ConstantKeyValue(0) - .Sj) * .P2
                            altState = 21
                            GoTo L2
                        Case 184
                            rho += .Tj * .Sj * (ConstantTable2.ConstantKeyValue(0) - .Sj) * (.P11 - .P2 - (.P10 - .P2))
                            altState = 20
                            GoTo L2
                        Case 185
                            thetabarsquare = .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2)
                            altState = 27
                            GoTo L2
                        Case 186
                            b1 = .P10 * (ConstantTable2.ConstantKeyValue(0) - .P10)
                            altState = 25
                            GoTo L2
                    End Select
L3:
                    altState = ConstantTable2.ConstantHashValue(87)
                    GoTo L2
                End With
            Next ll
        End If

        ' The sums were weighted by the fractions Tj, so multiplying by trial.N rescales them to
        ' the trial size before w3 and d3 become square roots; Math.Abs keeps Math.Sqrt from
        ' returning NaN on a negative sum.
        rho *= trial.N
        w3 *= trial.N
        d3 *= trial.N
        w3 = Math.Sqrt(Math.Abs(w3))
        d3 = Math.Sqrt(Math.Abs(d3))

        ' AltHypo equal to ConstantHashValue(1) or (2) takes a single quantile at Alpha or at a
        ' table constant minus Alpha. Any other value divides Alpha by a table divisor and takes a
        ' lower and an upper quantile for two tails.
        Select Case trial.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                alphaLevel = trial.Alpha
                tjbar = ApproximationMath.StandardNormalQuantile(alphaLevel)
            Case ConstantTable2.ConstantHashValue(2)
                alphaLevel = ConstantTable2.ConstantKeyValue(0) - trial.Alpha
                tjbar = ApproximationMath.StandardNormalQuantile(alphaLevel)
            Case Else
                alphaLevel = trial.Alpha / ConstantTable2.ConstantKeyValue(8)
                zLower = ApproximationMath.StandardNormalQuantile(alphaLevel)
                zUpper = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - alphaLevel)
        End Select

        Select Case trial.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ' Each beta is the normal CDF of a critical value times w3, plus or minus rho,
                ' plus ssbar, all over d3. A zero d3 gives a non-finite argument rather than an
                ' exception.
                trial.BetaTrial = ApproximationMath.StandardNormalCdf((-tjbar * w3 + rho + ssbar) / d3)
            Case ConstantTable2.ConstantHashValue(2)
                trial.BetaTrial = ApproximationMath.StandardNormalCdf((tjbar * w3 - rho + ssbar) / d3)
            Case Else
                betaLower = ApproximationMath.StandardNormalCdf((-zLower * w3 + rho + ssbar) / d3)
                betaUpper = ApproximationMath.StandardNormalCdf((zUpper * w3 - rho + ssbar) / d3)
                ' The two-sided beta adds both tail CDFs and subtracts a table constant.
                ' PowerTrial is that constant minus BetaTrial in every branch.
                trial.BetaTrial = betaLower + betaUpper - ConstantTable2.ConstantKeyValue(0)
        End Select
        trial.PowerTrial = ConstantTable2.ConstantKeyValue(0) - trial.BetaTrial
    End Sub

    Public Sub SaveTrialState(ByRef trial As AdjustmentModels.PASSEquivRType,
                              ByRef previous As AdjustmentModels.PASSEquivRType, ByRef results As Double(,))
        Dim saveState As Integer
        Dim setupState As Integer
        Dim dispatchCode As Integer

        ' Finish is reset on entry. Setup then steps through setupState cases chosen by
        ' dispatchCode and continues at L9 whichever way the Alpha test at L4 goes.
        trial.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        setupState = setupState Xor ConstantTable2.ConstantHashValue(271)
        GoTo L2
L1:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchCode
            Case 180
                GoTo L3
            Case 181
                Select Case setupState
                    Case 173
                        GoTo L4
                    Case 174
                        GoTo L5
                    Case 175
                        GoTo L6
                    Case 176
                        GoTo L7
                    Case 177
                        GoTo L8
                End Select
                dispatchCode = 12
                GoTo L1
            Case 182
                GoTo L0
        End Select
L2:
        dispatchCode = ConstantTable2.ConstantHashValue(48)
        GoTo L1
L3:
        setupState = ConstantTable2.ConstantHashValue(9)
        dispatchCode = 14
        GoTo L1
L4:
        ' Alpha above the table threshold jumps straight to L9, keeping Old2, Old1, iter and
        ' Alpha. Otherwise the codes step through L5 to L8, which reset Old2, Old1 and iter and
        ' replace Alpha with a table default; L8 falls into L9.
        If Not (trial.Alpha <= ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L9
        End If
        setupState = 30
        GoTo L0
L5:
        trial.Old2 = ConstantTable2.ConstantKeyValue(9)
        setupState = 2
        GoTo L0
L6:
        trial.Old1 = ConstantTable2.ConstantKeyValue(9)
        setupState = 1
        GoTo L0
L7:
        trial.iter = ConstantTable2.ConstantHashValue(0)
        setupState = 0
        GoTo L0
L8:
        trial.Alpha = ConstantTable2.ConstantKeyValue(55)
L9:
        ' Odds ratios at or below the threshold get table defaults. OR1 is rescaled when it equals
        ' OR0 because ComputeTrialPower derives P10 and P11 from them, and equal ratios would make
        ' P11 - P10 zero in every stratum, so rho would gain nothing.
        If trial.OR0 <= ConstantTable2.ConstantKeyValue(5) Then
            trial.OR0 = ConstantTable2.ConstantKeyValue(0)
        End If
        If trial.OR1 <= ConstantTable2.ConstantKeyValue(5) Then
            trial.OR1 = ConstantTable2.ConstantKeyValue(37)
        End If
        If trial.OR1 = trial.OR0 Then
            trial.OR1 = trial.OR0 * ConstantTable2.ConstantKeyValue(37)
        End If
        ' BetaTrial starts from the requested Beta, so it holds a value before any power
        ' computation overwrites it.
        trial.BetaTrial = trial.Beta
        GoTo L11
L10:
        ' This phase writes previous's OR0, OR1, Beta, Alpha and M into column trial.J of results,
        ' sets Power from Beta and assigns trial to previous. The codes decide whether each row
        ' gets previous's old fields or the new trial's, so reordering them changes what is
        ' stored.
        saveState = saveState Xor ConstantTable2.ConstantHashValue(271)
        Select Case saveState
            Case 170
                results(ConstantTable2.ConstantHashValue(7), trial.J) = previous.Beta
                saveState = 4
                GoTo L10
            Case 171
                results(ConstantTable2.ConstantHashValue(15), trial.J) = previous.M
                saveState = 30
                GoTo L10
            Case 172
                results(ConstantTable2.ConstantHashValue(2), trial.J) = previous.OR1
                saveState = 1
                GoTo L10
            Case 173
                trial.Power = ConstantTable2.ConstantKeyValue(0) - trial.Beta
                saveState = 0
                GoTo L10
            Case 174
                results(ConstantTable2.ConstantHashValue(12), trial.J) = previous.Alpha
                saveState = ConstantTable2.ConstantHashValue(15)
                GoTo L10
            Case 175
                previous = trial
                saveState = 31
                GoTo L10
            Case 176
                results(ConstantTable2.ConstantHashValue(1), trial.J) = previous.OR0
                saveState = 3
                GoTo L10
            Case 177
                ' This Return is the only way out of the method; every other path loops back
                ' through a dispatcher.
                Return
        End Select
L11:
        saveState = ConstantTable2.ConstantHashValue(2)
        GoTo L10
    End Sub

    Public Sub FillPanelRecord(ByRef result As TrialSimulator.SimResult,
                               ByRef settings As TrialSimulator.ReportSettings, ByRef panel As PASS_2025.PanelFrm)
        ' values is sized from a table count and filled at table-derived indices, then passed
        ' whole to FindSampleSize, so every index used below must fall inside it.
        Dim values(ConstantTable2.ConstantHashValue(87) - 1) As Double
        Dim entryCode As Integer
        Dim recordCode As Integer
        Dim dispatchCode As Integer
        Dim useNumerator As Integer
        ' Entry steps through entryCode cases via dispatchCode: L4 tests Method, L5 and L6 store
        ' Alpha and LowerBound, and L7 or L8 set useNumerator before L9 stores the
        ' method-dependent pair.
        GoTo L3
L0:
        entryCode = entryCode Xor ConstantTable2.ConstantHashValue(49)
        GoTo L2
L1:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchCode
            Case -173
                Select Case entryCode
                    Case -170
                        GoTo L4
                    Case -169
                        GoTo L5
                    Case -168
                        GoTo L6
                    Case -167
                        GoTo L7
                End Select
                GoTo L12
            Case -172
                GoTo L3
            Case -171
                GoTo L0
        End Select
L2:
        dispatchCode = TrialBoundsThree.GetCaseValue(94)
        GoTo L1
L3:
        entryCode = TrialBoundsThree.GetCaseValue(87)
        dispatchCode = -19
        GoTo L1
L4:
        ' Method 0 goes straight to the Median/Residual pair. Any other method returns to the
        ' dispatcher, whose codes lead to L7 and the Target/Numerator pair.
        If result.Method = 0 Then
            GoTo L8
        End If
        entryCode = SampleSizeCalculator2.SelectConstant(82)
        GoTo L0
L5:
        values(ConstantTable2.ConstantHashValue(1)) = result.Alpha
        entryCode = -13
        GoTo L0
L6:
        values(ConstantTable2.ConstantHashValue(2)) = result.LowerBound
        entryCode = -3
        GoTo L0
L7:
        useNumerator = 1
        GoTo L9
L8:
        useNumerator = 0
L9:
        ' The two slots hold Median and Residual for Method 0 and Target and Numerator otherwise;
        ' ComputePowerResult uses the same split on Method, so the two must stay in step.
        If useNumerator = 0 Then
            values(ConstantTable2.ConstantHashValue(12)) = result.Median
            values(ConstantTable2.ConstantHashValue(7)) = result.Residual
        Else
            values(ConstantTable2.ConstantHashValue(12)) = result.Target
            values(ConstantTable2.ConstantHashValue(7)) = result.Numerator
        End If
        values(ConstantTable2.ConstantHashValue(15)) = result.Method
        GoTo L11
L10:
        ' The record phase copies the remaining SimResult fields into values. It can also call
        ' FindSampleSize, bump N by a table step and copy a values slot back into UpperBound, in
        ' the order the codes give.
        recordCode = recordCode Xor ConstantTable2.ConstantHashValue(52)
        Select Case recordCode
            Case 180
                values(ConstantTable2.ConstantHashValue(25)) = result.StdError
                recordCode = 18
                GoTo L10
            Case 181
                ' If the stored slot does not exceed LowerBound, the method ends at L15 without
                ' ComputePowerResult, and Power and UpperBound keep whatever earlier cases left.
                If Not (values(ConstantTable2.ConstantHashValue(120)) > result.LowerBound) Then
                    GoTo L15
                End If
                recordCode = 110
                GoTo L10
            Case 182
                values(ConstantTable2.ConstantHashValue(41)) = result.Maximum
                recordCode = 105
                GoTo L10
            Case 183
                ' Case 187 copies result.N into values, so the codes decide whether FindSampleSize
                ' sees the incoming N or a recomputed one; its return replaces result.N.
                result.N = NumericalMethods.FindSampleSize(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(1),
                                                           ConstantTable2.ConstantKeyValue(51), GlobalState.SearchTolerance,
                                                           ConstantTable2.ConstantKeyValue(0), values, settings.Depth, panel)
                recordCode = 109
                GoTo L10
            Case 184
                values(ConstantTable2.ConstantHashValue(18)) = result.Estimate
                recordCode = 104
                GoTo L10
            Case 185
                values(ConstantTable2.ConstantHashValue(65)) = result.ZValue
                recordCode = 27
                GoTo L10
            Case 186
                values(ConstantTable2.ConstantHashValue(31)) = result.Covariance
                recordCode = 106
                GoTo L10
            Case 187
                values(ConstantTable2.ConstantHashValue(8)) = result.N
                recordCode = 108
                GoTo L10
            Case 188
                values(ConstantTable2.ConstantHashValue(121)) = result.CountA
                recordCode = 20
                GoTo L10
            Case 189
                values(ConstantTable2.ConstantHashValue(26)) = result.Power
                recordCode = 107
                GoTo L10
            Case 190
                values(ConstantTable2.ConstantHashValue(64)) = result.Variance
                recordCode = 17
                GoTo L10
            Case 191
                values(ConstantTable2.ConstantHashValue(4)) = result.Intercept
                recordCode = 100
                GoTo L10
            Case 192
                result.UpperBound = values(ConstantTable2.ConstantHashValue(120))
                recordCode = 24
                GoTo L10
            Case 193
                values(ConstantTable2.ConstantHashValue(6)) = result.Ratio
                recordCode = 101
                GoTo L10
            Case 194
                values(ConstantTable2.ConstantHashValue(86)) = result.Rank
                recordCode = 26
                GoTo L10
            Case 195
                result.N = result.N + ConstantTable2.ConstantKeyValue(0)
                recordCode = ConstantTable2.ConstantHashValue(767)
                GoTo L10
            Case 196
                values(ConstantTable2.ConstantHashValue(120)) = result.UpperBound
                recordCode = 111
                GoTo L10
            Case 197
                values(ConstantTable2.ConstantHashValue(67)) = result.Bias
                recordCode = 16
                GoTo L10
            Case 198
                values(ConstantTable2.ConstantHashValue(68)) = result.BetaValue
                recordCode = 19
                GoTo L10
            Case 199
                values(ConstantTable2.ConstantHashValue(48)) = result.Weight
                recordCode = 21
                GoTo L10
            Case 200
                values(ConstantTable2.ConstantHashValue(24)) = result.Spread
                recordCode = 25
                GoTo L10
            Case 201
                values(ConstantTable2.ConstantHashValue(3)) = result.Slope
                GoTo L13
            Case 202
                GoTo L14
        End Select
L11:
        recordCode = ConstantTable2.ConstantHashValue(120)
        GoTo L10
L12:
        dispatchCode = -20
        GoTo L1
L13:
        recordCode = 23
        GoTo L10
L14:
        ' Reached only from case 202. ComputePowerResult reads the fields set above and, unless N
        ' is at or below Rank, writes Mean, Sigma, UpperBound and Power.
        ComputePowerResult(result, panel)
L15:
    End Sub

    Public Sub ComputePowerResult(ByRef result As TrialSimulator.SimResult, ByRef panel As PASS_2025.PanelFrm)
        Dim lowerTerm As Double
        Dim upperZ As Double
        Dim upperCoef As Double
        Dim lowerRoot As Double
        Dim term As Double
        Dim varianceEstimate As Double
        Dim nullVariance As Double
        Dim shift As Double

        ' At or below Rank no power formula runs here: the fields go to
        ' OptionMath.AccumulateNotesSum, with Residual for Method 0 and Numerator otherwise. Mean,
        ' Sigma, UpperBound and Power are left as they were.
        If result.N <= result.Rank Then
            If result.Method = 0 Then
                OptionMath.AccumulateNotesSum(result.Method, result.CountA, result.StdError, result.Intercept, result.Slope,
                                              result.Covariance, result.N, result.Residual, result.Alpha, result.UpperBound,
                                              result.Power, panel)
                Return
            End If
            OptionMath.AccumulateNotesSum(result.Method, result.CountA, result.StdError, result.Intercept, result.Slope,
                                          result.Covariance, result.N, result.Numerator, result.Alpha, result.UpperBound,
                                          result.Power, panel)
            Return
        End If

        Dim upperScale As Double
        Dim lowerCoef As Double
        Dim lowerScale As Double
        Dim lowerZ As Double
        Dim stdDev As Double
        Dim adjusted As Double
        Dim root As Double
        Dim upperRoot As Double
        Dim lowerState As Integer
        Dim upperState As Integer

        ' Method 0 builds two coefficient and constant pairs, one with Residual subtracted and one
        ' with it added. It takes a root of each and turns the roots into scales for the upper and
        ' lower z limits.
        If result.Method = 0 Then
            lowerCoef = -result.Median * (ConstantTable2.ConstantKeyValue(0) - result.Residual) -
                        ConstantTable2.ConstantKeyValue(8) * (result.Intercept + result.Residual)
            GoTo L1
L0:
            lowerState = lowerState Xor ConstantTable2.ConstantHashValue(61)
            Select Case lowerState
                Case -179
                    ' Math.Abs under the root keeps a negative discriminant from making Math.Sqrt
                    ' return NaN; upperRoot below uses the same form with upperCoef and term.
                    lowerRoot = (-lowerCoef + Math.Sqrt(Math.Abs(lowerCoef * lowerCoef - ConstantTable2.ConstantKeyValue(59) * lowerTerm))) /
                                ConstantTable2.ConstantKeyValue(50)
                    lowerState = -32
                    GoTo L0
                Case -178
                    upperCoef = -result.Median * (ConstantTable2.ConstantKeyValue(0) + result.Residual) -
                                ConstantTable2.ConstantKeyValue(8) * (result.Intercept - result.Residual)
                    lowerState = SampleSizeCalculator2.SelectConstant(70)
                    GoTo L0
                Case -177
                    lowerTerm = result.Residual * (ConstantTable2.ConstantKeyValue(0) + result.Residual) * result.Intercept
                    lowerState = -31
                    GoTo L0
                Case -176
                    term = -result.Residual * (ConstantTable2.ConstantKeyValue(0) - result.Residual) * result.Intercept
                    lowerState = -4
                    GoTo L0
                Case -175
                    upperRoot = (-upperCoef + Math.Sqrt(Math.Abs(upperCoef * upperCoef - ConstantTable2.ConstantKeyValue(59) * term))) /
                                ConstantTable2.ConstantKeyValue(50)
                    ' Each scale is computed only when its denominator exceeds the table threshold
                    ' and is otherwise a table value, so the later ZValue / scale never divides by
                    ' a non-positive denominator inside the root.
                    lowerScale = lowerRoot + lowerRoot - result.Residual - result.Residual * result.Residual
                    If lowerScale > ConstantTable2.ConstantKeyValue(5) Then
                        lowerScale = Math.Sqrt(Math.Abs((result.Intercept + result.Intercept + result.Median -
                                                         result.Median * result.Median) / lowerScale))
                    Else
                        lowerScale = ConstantTable2.ConstantKeyValue(0)
                    End If
                    upperScale = upperRoot + upperRoot + result.Residual - result.Residual * result.Residual
                    If upperScale > ConstantTable2.ConstantKeyValue(5) Then
                        upperScale = Math.Sqrt(Math.Abs((result.Intercept + result.Intercept + result.Median -
                                                         result.Median * result.Median) / upperScale))
                    Else
                        upperScale = ConstantTable2.ConstantKeyValue(0)
                    End If
                    ' With Intercept = 0.3, Slope = 0.2, Median = 0.5 and N = 100, the inner value
                    ' is 0.5 - 0.25 = 0.25, so stdDev = sqrt(0.0025) = 0.05.
                    stdDev = Math.Sqrt(Math.Abs(result.Intercept + result.Slope - result.Median * result.Median) / result.N)
                    ' upperZ and lowerZ standardize plus and minus Residual around Median and
                    ' shift them by ZValue over each scale. Mean uses the normal probability
                    ' between them only when upperZ exceeds lowerZ by more than the threshold.
                    upperZ = (result.Residual - result.Median) / stdDev - result.ZValue / upperScale
                    lowerZ = (-result.Residual - result.Median) / stdDev + result.ZValue / lowerScale
                    If upperZ - lowerZ > ConstantTable2.ConstantKeyValue(5) Then
                        result.Mean = ConstantTable2.ConstantKeyValue(0) -
                                      (ApproximationMath.StandardNormalCdf(upperZ) - ApproximationMath.StandardNormalCdf(lowerZ))
                    Else
                        result.Mean = ConstantTable2.ConstantKeyValue(0)
                    End If
                    ' Sigma keeps the lower-tail probability only when Median lies above
                    ' -Residual; otherwise it takes a table value.
                    If result.Median > -result.Residual Then
                        result.Sigma = ApproximationMath.StandardNormalCdf(lowerZ)
                        GoTo L5
                    End If
                    result.Sigma = ConstantTable2.ConstantKeyValue(0)
                    GoTo L5
            End Select
L1:
            lowerState = Support.ValueSource.SeedKey(80)
            GoTo L0
        End If

        ' For other methods root is solved from Variance, BetaValue, Slope and Intercept when the
        ' factor built from Numerator exceeds the threshold, and otherwise falls back to Slope.
        root = ConstantTable2.ConstantKeyValue(8) * result.Numerator * (ConstantTable2.ConstantKeyValue(0) + result.Numerator)
        If root > ConstantTable2.ConstantKeyValue(5) Then
            term = Math.Sqrt(Math.Abs((result.Variance - result.Numerator * result.Numerator * result.BetaValue) ^ ConstantTable2.ConstantKeyValue(8) +
                                      ConstantTable2.ConstantKeyValue(50) * result.Numerator * result.Numerator * result.Slope * result.Intercept))
            root = (-result.Variance + result.Numerator * result.Numerator * (result.BetaValue + result.Slope + result.Slope) + term) / root
        Else
            root = result.Slope
        End If
        adjusted = result.Numerator * root - (result.Numerator - ConstantTable2.ConstantKeyValue(0)) *
                   (ConstantTable2.ConstantKeyValue(0) - result.StdError)
        GoTo L3
L2:
        ' The upper-state cases compute varianceEstimate, shift and nullVariance, then upperZ,
        ' Sigma as its normal CDF and Mean as twice Sigma. If the codes reach upperZ before these
        ' inputs are set, it reads their zero defaults as VB locals.
        upperState = upperState Xor ConstantTable2.ConstantHashValue(633)
        Select Case upperState
            Case -178
                ' With Numerator = 0.4, root = 0.5, adjusted = 0.3 and N = 100, varianceEstimate =
                ' 0.4*0.8/100 = 0.0032.
                varianceEstimate = result.Numerator * (root + adjusted) / result.N
                upperState = -27
                GoTo L2
            Case -177
                result.Sigma = ApproximationMath.StandardNormalCdf(upperZ)
                upperState = SampleSizeCalculator2.SelectConstant(73)
                GoTo L2
            Case -176
                result.Mean = result.Sigma + result.Sigma
                upperState = -30
                GoTo L2
            Case -175
                ' With Target = 0.6, Numerator = 0.4 and BetaValue = 2, shift = 0.2*2 = 0.4.
                shift = (result.Target - result.Numerator) * result.BetaValue
                upperState = -7
                GoTo L2
            Case -174
                upperZ = (result.ZValue * Math.Sqrt(Math.Abs(varianceEstimate)) - shift) / Math.Sqrt(Math.Abs(nullVariance))
                upperState = -8
                GoTo L2
            Case -173
                ' A Sigma above the table limit jumps to L4, which overwrites Mean with a table
                ' value before the final selection.
                If Not (result.Sigma <= ConstantTable2.ConstantKeyValue(11)) Then
                    GoTo L4
                End If
                upperState = -25
                GoTo L2
            Case -172
                nullVariance = ((result.Target + result.Numerator * result.Numerator) * result.BetaValue -
                                ConstantTable2.ConstantKeyValue(8) * result.Numerator * result.Covariance -
                                (result.Target - result.Numerator) * (result.Target - result.Numerator) *
                                result.BetaValue * result.BetaValue) / result.N
                upperState = -26
                GoTo L2
            Case -171
                GoTo L5
        End Select
L3:
        upperState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo L2
L4:
        result.Mean = ConstantTable2.ConstantKeyValue(0)
L5:
        ' CountA equal to ConstantHashValue(1) reports Sigma and any other value reports Mean;
        ' Power is a table constant minus that bound.
        If result.CountA = ConstantTable2.ConstantHashValue(1) Then
            result.UpperBound = result.Sigma
        Else
            result.UpperBound = result.Mean
        End If
        result.Power = ConstantTable2.ConstantKeyValue(0) - result.UpperBound
    End Sub
End Module
