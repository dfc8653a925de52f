''' <summary>
''' Computes the power of a two-group comparison of means where each group is made of clusters of
''' subjects. LoadParameters reads one column of the ZDB2 grid into a CRMeanType record, copies
''' settings from a CRM2Type record and writes derived sizes back to the grid. ComputeTrialPower
''' then takes that record and works out design effects, a standard error, a critical t value and a
''' noncentral t probability, storing PowerTrial and BetaTrial on it. Each routine steps through its
''' work with Select Case state loops, and each loop runs until an Exit Do or Return case is
''' reached.
''' </summary>
Friend Module PowerSolver
    ''' <summary>
    ''' Names positions 0 through 20 for the solver's parameters.
    ''' </summary>
    Private Enum ParameterIndex As Integer
        Sigma = 0
        Delta = 1
        Rho = 2
        Cov = 3
        Alpha = 4
        Power = 5
        K1 = 6
        Kk2 = 7
        M1 = 8
        M2 = 9
        N2 = 10
        K2 = 11
        Beta = 12
        Mm2 = 13
        Xbar = 14
        N1 = 15
        TestKind = 16
        N = 17
        K = 18
        AltHypothesis = 19
        ActiveAlpha = 20
    End Enum

    ''' <summary>
    ''' Fills DE1, DE2, RE1, RE2, SigmaXbar, TCrit, Xa, PowerTrial and BetaTrial on outk from the
    ''' cluster counts, cluster sizes, Rho, COV, Sigma, NIM and Delta already on it. The panel
    ''' argument is not read.
    ''' </summary>
    Private Sub ComputeTrialPower(ByRef outk As PowerTypes.CRMeanType, ByRef panel As PASS_2025.PanelFrm)
        Dim denom1 As Double, denom2 As Double, frac1 As Double, var2 As Double, ncp As Double
        Dim altHypo As Integer
        Dim tValue2 As Double
        Dim frac2 As Double, ceil1 As Double, ceil2 As Double, degFree As Double, nim As Double,
            delta As Double, var1 As Double, tValue As Double, oneMinusAlpha As Double
        Dim state As Integer, caseState As Integer, tailState As Integer

        ' Design effect of group 1, built from M1 and Rho; DE2 is built the same way from MM2.
        outk.DE1 = ConstantTable2.ConstantKeyValue(0) + (outk.M1 - ConstantTable2.ConstantKeyValue(0)) * outk.Rho

        ' Each pass XORs the state with a fixed table value and runs the matching case; unmatched
        ' values restart from the seed.
        state = ConstantTable2.ConstantHashValue(458)
        Do
            state = state Xor ConstantTable2.ConstantHashValue(191)
            Select Case state
                Case 170
                    frac1 = ConstantTable2.ConstantKeyValue(5)
                    state = 25
                Case 171
                    ' Guards the division that sets frac1; when denom1 equals this constant, frac1
                    ' takes it instead and the loop ends at once, so any case not yet reached is
                    ' skipped.
                    If denom1 = ConstantTable2.ConstantKeyValue(5) Then
                        frac1 = ConstantTable2.ConstantKeyValue(5)
                        Exit Do
                    End If
                    state = 24
                Case 172
                    frac1 = outk.M1 * outk.Rho / denom1
                    state = 5
                Case 173
                    frac2 = ConstantTable2.ConstantKeyValue(5)
                    state = 31
                Case 174
                    ' Shares its form with denom2, which is built from MM2 in place of M1.
                    denom1 = outk.M1 * outk.Rho + (ConstantTable2.ConstantKeyValue(0) - outk.Rho)
                    state = 4
                Case 175
                    outk.DE2 = ConstantTable2.ConstantKeyValue(0) + (outk.MM2 - ConstantTable2.ConstantKeyValue(0)) * outk.Rho
                    state = 26
                Case 176
                    denom2 = outk.MM2 * outk.Rho + (ConstantTable2.ConstantKeyValue(0) - outk.Rho)
                    state = 30
                Case 177
                    Exit Do
                Case Else
                    state = ConstantTable2.ConstantHashValue(458)
            End Select
        Loop

        ' Guards the division by denom2 in the same way as denom1 is guarded above.
        If denom2 <> ConstantTable2.ConstantKeyValue(5) Then
            frac2 = outk.MM2 * outk.Rho / denom2
        Else
            frac2 = ConstantTable2.ConstantKeyValue(5)
        End If
        ' RE1 and RE2 shrink as COV grows, scaled by frac times its complement for each group;
        ' they later divide the group variances.
        outk.RE1 = ConstantTable2.ConstantKeyValue(0) - outk.COV * outk.COV * frac1 * (ConstantTable2.ConstantKeyValue(0) - frac1)
        outk.RE2 = ConstantTable2.ConstantKeyValue(0) - outk.COV * outk.COV * frac2 * (ConstantTable2.ConstantKeyValue(0) - frac2)

        ' Replaces any of the four factors that equal ConstantKeyValue(5) with
        ' ConstantKeyValue(0), so var1 and var2 never divide by that value in RE1 or RE2.
        If outk.DE1 = ConstantTable2.ConstantKeyValue(5) Then outk.DE1 = ConstantTable2.ConstantKeyValue(0)
        If outk.DE2 = ConstantTable2.ConstantKeyValue(5) Then outk.DE2 = ConstantTable2.ConstantKeyValue(0)
        If outk.RE1 = ConstantTable2.ConstantKeyValue(5) Then outk.RE1 = ConstantTable2.ConstantKeyValue(0)
        If outk.RE2 = ConstantTable2.ConstantKeyValue(5) Then outk.RE2 = ConstantTable2.ConstantKeyValue(0)

        ' Total subjects per group, rounded up: K1 = 2.5 and M1 = 3 give Math.Ceiling(7.5) = 8.
        ceil1 = Math.Ceiling(outk.K1 * outk.M1)
        ceil2 = Math.Ceiling(outk.KK2 * outk.MM2)

        ' TestType 0 takes degrees of freedom from the rounded subject totals; any other type
        ' takes them from the cluster counts K1 and KK2.
        If outk.TestType = 0 Then
            degFree = ceil1 + ceil2 - ConstantTable2.ConstantKeyValue(8)
        Else
            degFree = outk.K1 + outk.KK2 - ConstantTable2.ConstantKeyValue(8)
        End If
        nim = outk.NIM
        delta = outk.Delta

        ' When NIM and Delta give a difference equal to ConstantKeyValue(5), Delta is replaced by
        ' a multiple of Sigma, so ncp is built from that instead.
        If nim - delta = ConstantTable2.ConstantKeyValue(5) Then delta = ConstantTable2.ConstantKeyValue(66) * outk.Sigma
        ' Variance of group 1 inflated by its design effect and divided by its RE factor; var2
        ' follows the same form for group 2.
        var1 = outk.Sigma * outk.Sigma * outk.DE1 / outk.RE1

        caseState = TrialBoundsThree.GetCaseValue(103)
        Do
            caseState = caseState Xor ConstantTable2.ConstantHashValue(681)
            Select Case caseState
                Case -172
                    If altHypo = ConstantTable2.ConstantHashValue(2) Then
                        Exit Do
                    End If
                    caseState = -20
                Case -171
                    ' Noncentrality is the distance between NIM and Delta measured in standard
                    ' errors.
                    ncp = (nim - delta) / outk.SigmaXbar
                    caseState = -32
                Case -170
                    altHypo = outk.AltHypo
                    caseState = -17
                Case -169
                    var2 = outk.Sigma * outk.Sigma * outk.DE2 / outk.RE2
                    caseState = -18
                Case -168
                    ' Standard error of the difference: var1 = 4, ceil1 = 8, var2 = 2, ceil2 = 4
                    ' give Math.Sqrt(0.5 + 0.5) = 1.
                    outk.SigmaXbar = Math.Sqrt(var1 / ceil1 + var2 / ceil2)
                    caseState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                Case -167
                    ' With this hypothesis code, power comes straight from the noncentral t
                    ' distribution at the Alpha quantile. When ncp holds (NIM - Delta) /
                    ' SigmaXbar, tValue reduces to TCrit: TCrit = 2, SigmaXbar = 1, NIM - Delta =
                    ' 0.5 give Xa = 2, ncp = 0.5 and tValue = 1.5 + 0.5 = 2.
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        outk.TCrit = ApproximationMath.StudentTQuantile(outk.Alpha, degFree)
                        outk.Xa = outk.TCrit * outk.SigmaXbar
                        tValue = (outk.Xa - (nim - delta)) / outk.SigmaXbar + ncp
                        outk.PowerTrial = ApproximationMath.NoncentralTCdf(tValue, degFree, ncp)
                        outk.BetaTrial = ConstantTable2.ConstantKeyValue(0) - outk.PowerTrial
                        Return
                    End If
                    caseState = -30
                Case -166
                    Return
                Case Else
                    caseState = TrialBoundsThree.GetCaseValue(103)
            End Select
        Loop

        ' Reached only through the Exit Do taken when altHypo equals ConstantHashValue(2); this
        ' tail uses the quantile of the complement of Alpha.
        oneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - outk.Alpha
        outk.TCrit = ApproximationMath.StudentTQuantile(oneMinusAlpha, degFree)

        tailState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        Do
            tailState = tailState Xor ConstantTable2.ConstantHashValue(271)
            Select Case tailState
                Case -181
                    outk.PowerTrial = ConstantTable2.ConstantKeyValue(0) - outk.BetaTrial
                    tailState = -32
                Case -180
                    outk.Xa = outk.TCrit * outk.SigmaXbar
                    tailState = -30
                Case -179
                    ' Built like tValue above; it depends on Xa being set first.
                    tValue2 = (outk.Xa - (nim - delta)) / outk.SigmaXbar + ncp
                    tailState = TrialBoundsThree.GetCaseValue(103)
                Case -178
                    ' On this tail the noncentral t probability is stored as BetaTrial, and
                    ' PowerTrial is then derived from it.
                    outk.BetaTrial = ApproximationMath.NoncentralTCdf(tValue2, degFree, ncp)
                    tailState = -28
                Case -177
                    Return
                Case Else
                    tailState = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Loads column col of ZDB2 into outk, copies TestType and AltHypo from crm2, resets errCode,
    ''' flag, both bounds and two crm2 fields, and writes Beta, N1, N2, N, MM2 and KK2 back into the
    ''' same column. ComputeTrialPower relies on these fields being set.
    ''' </summary>
    Private Sub LoadParameters(ByRef errCode As Integer, ByRef flag As Integer, ByRef col As Integer,
                               ByRef lowerBound As Double, ByRef upperBound As Double,
                               ByRef outk As PowerTypes.CRMeanType, ByRef ZDB2(,) As Double,
                               ByRef crm2 As PowerTypes.CRM2Type)
        Dim selector As Integer, dispatch As Integer, fieldState As Integer

        ' errCode is set before any grid cell is read, so every exit path leaves it at this value.
        errCode = ConstantTable2.ConstantHashValue(0)
        selector = Support.ValueSource.SeedKey(83)
        dispatch = 22
        Do
            dispatch = dispatch Xor ConstantTable2.ConstantHashValue(271)
            Select Case dispatch
                Case 183
                    selector = Support.ValueSource.SeedKey(83)
                    dispatch = 22
                Case 184
                    ' The inner Select only runs under dispatch 184; after a case runs, the
                    ' selector is XORed and dispatch is reset so the outer loop chooses again.
                    Select Case selector
                        Case -170
                            outk.Beta = ConstantTable2.ConstantKeyValue(0) - outk.Power
                            selector = -9
                        Case -169
                            outk.Alpha = ZDB2(ConstantTable2.ConstantHashValue(7), col)
                            selector = HypothesisSolverA.MapCodeToValue(95)
                        Case -168
                            outk.Power = ZDB2(ConstantTable2.ConstantHashValue(15), col)
                            selector = -10
                        Case -167
                            outk.TestType = crm2.TestType
                            selector = -6
                        Case -166
                            ZDB2(ConstantTable2.ConstantHashValue(31), col) = outk.Beta
                            selector = -16
                        Case -165
                            ' When Power equals ConstantKeyValue(9), Beta and its grid cell
                            ' are both overwritten and the loop ends, skipping any step not yet
                            ' run.
                            If outk.Power = ConstantTable2.ConstantKeyValue(9) Then
                                outk.Beta = ConstantTable2.ConstantKeyValue(9)
                                ZDB2(ConstantTable2.ConstantHashValue(31), col) = ConstantTable2.ConstantKeyValue(9)
                                Exit Do
                            End If
                            selector = -5
                        Case -164
                            flag = ConstantTable2.ConstantHashValue(0)
                            selector = -12
                        Case -163
                            Exit Do
                        ' An unknown selector switches dispatch and skips the selector XOR through
                        ' Continue Do.
                        Case Else
                            dispatch = 24
                            Continue Do
                    End Select
                    selector = selector Xor ConstantTable2.ConstantHashValue(52)
                    dispatch = ConstantTable2.ConstantHashValue(86)
                Case 185
                    selector = selector Xor ConstantTable2.ConstantHashValue(52)
                    dispatch = ConstantTable2.ConstantHashValue(86)
                Case Else
                    dispatch = ConstantTable2.ConstantHashValue(86)
            End Select
        Loop

        ' NIM is read between the two loops, so it is already set whichever way the first loop
        ' ends.
        outk.NIM = ZDB2(ConstantTable2.ConstantHashValue(1), col)

        ' The second loop reads the remaining design inputs and writes derived values back into
        ' the grid, ending only at its Return case.
        fieldState = Support.ValueSource.SeedKey(76)
        Do
            fieldState = fieldState Xor ConstantTable2.ConstantHashValue(637)
            Select Case fieldState
                Case -173
                    ' Grid rows are picked by table lookups on ConstantHashValue, so each field
                    ' maps to a fixed row of the column.
                    outk.K1 = ZDB2(ConstantTable2.ConstantHashValue(8), col)
                    fieldState = -37
                Case -172
                    outk.Sigma = ZDB2(ConstantTable2.ConstantHashValue(12), col)
                    fieldState = -17
                Case -171
                    ZDB2(ConstantTable2.ConstantHashValue(67), col) = outk.N1
                    fieldState = -29
                Case -170
                    outk.Delta = ZDB2(ConstantTable2.ConstantHashValue(2), col)
                    fieldState = -20
                Case -169
                    outk.Rho = ZDB2(ConstantTable2.ConstantHashValue(3), col)
                    fieldState = -21
                Case -168
                    outk.COV = ZDB2(ConstantTable2.ConstantHashValue(4), col)
                    fieldState = -39
                Case -167
                    crm2.Active = ConstantTable2.ConstantHashValue(1)
                    fieldState = -35
                Case -166
                    ' Grid writes store whatever MM2, N2, KK2, N1 and N hold when their case runs,
                    ' so they track any change SumOfCeilingProducts makes to those fields before
                    ' them.
                    ZDB2(ConstantTable2.ConstantHashValue(18), col) = outk.MM2
                    fieldState = -19
                Case -165
                    ZDB2(ConstantTable2.ConstantHashValue(26), col) = outk.N2
                    fieldState = -40
                Case -164
                    ZDB2(ConstantTable2.ConstantHashValue(48), col) = outk.KK2
                    fieldState = -30
                Case -163
                    outk.M2 = ZDB2(ConstantTable2.ConstantHashValue(25), col)
                    fieldState = -36
                Case -162
                    lowerBound = ConstantTable2.ConstantKeyValue(9)
                    fieldState = -25
                Case -161
                    upperBound = ConstantTable2.ConstantKeyValue(9)
                    fieldState = -33
                Case -160
                    ZDB2(ConstantTable2.ConstantHashValue(68), col) = outk.N
                    fieldState = -32
                Case -159
                    outk.AltHypo = crm2.AltHypo
                    fieldState = -31
                Case -158
                    crm2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    fieldState = -26
                Case -157
                    outk.K2 = ZDB2(ConstantTable2.ConstantHashValue(6), col)
                    fieldState = -34
                Case -156
                    ' Receives the cluster counts, cluster sizes and the N1, N2 and N fields
                    ' together.
                    SurvivalPowerCalc.SumOfCeilingProducts(outk.K1, outk.K2, outk.KK2, outk.K, outk.M1,
                                                           outk.M2, outk.MM2, outk.N1, outk.N2, outk.N)
                    fieldState = -28
                Case -155
                    ' ActAlpha and PowerTrial on crm2 are reset here, so no values from an earlier
                    ' run stay on them.
                    crm2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                    fieldState = ConstantTable.SelectConstant(168)
                Case -154
                    outk.M1 = ZDB2(ConstantTable2.ConstantHashValue(24), col)
                    fieldState = -27
                Case -153
                    Return
                Case Else
                    fieldState = Support.ValueSource.SeedKey(76)
            End Select
        Loop
    End Sub
End Module
