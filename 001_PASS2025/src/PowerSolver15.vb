' Computes power figures for two groups of binomial outcomes and builds the matching titles and
' footer notes. PrepareTrialInputs reads one column of a Double table, converts its entries with
' ConvertProportion, and writes the derived values back into the table. It also marks which
' options.T entries are active and calls ComputeNextStepExact and ComputeTCrit, so calc is ready.
' ComputeTrialPowers then fills PowerTrial, BetaTrial and ActAlpha for each active entry, either
' from normal approximations or by summing binomial probabilities over every outcome pair. It also
' sets options.ApproxUsedForExact, which AddExactLimitMessage reads to choose a footer.
Option Strict On
Option Explicit On
Option Infer Off

Module PowerSolver15
    ''' <summary>
    ''' Builds target as source permuted by order: target(i) = source(order(i)), and count returns
    ''' the length of order. For example, order {2,0,1} with source {"a","b","c"} gives
    ''' {"c","a","b"}. An empty order makes count 0, and ReDim target(-1) then yields an empty array
    ''' without running the loop.
    ''' </summary>
    Private Sub ReorderByIndex(ByRef order() As Integer, ByRef source() As String, ByRef target() As String, ByRef count As Integer)
        Dim last, index As Integer
        count = order.Count()
        ReDim target(count - 1)
        last = count - 1
        For index = 0 To last
            target(index) = source(order(index))
        Next index
    End Sub

    ''' <summary>
    ''' Appends footer lines to header according to how power was obtained. CalcApproxPower = 1 is
    ''' tested before ApproxUsedForExact, so the first flag's messages win when both are set. Inside
    ''' a branch, messageCase picks the message text.
    ''' </summary>
    Private Sub AddExactLimitMessage(ByVal messageCase As Integer, ByRef options As PowerTypes.PassP2Type, ByRef header As PassStructures.HeType)
        Dim maxN As Double
        Dim halve As Integer
        ' maxN, the figure printed in the messages, is halved only when UseR = 2 and SolveFor > 4.
        ' For example, MaxNExactPower = 5000 prints 2500 in that case and 5000 otherwise.
        If (options.UseR = 2 And options.SolveFor > 4) Then halve = 0 Else halve = 1

        If halve = 0 Then maxN = options.MaxNExactPower / 2 Else maxN = options.MaxNExactPower

        If options.CalcApproxPower = 1 Then
            Select Case messageCase
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1319542), 0, header, 0)
                Case Else
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1319552), 0, header, 0)
            End Select
        ElseIf options.ApproxUsedForExact = 1 Then
            Select Case messageCase
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1326218) & CStr(maxN) & StringTable.GetString(1326356), 0, header, 0)
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1326489), 0, header, 0)
                Case 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1326797) & CStr(maxN) & StringTable.GetString(1326937), 0, header, 0)
                Case 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1326992) & CStr(maxN) & StringTable.GetString(1325078), 0, header, 0)
                Case 3
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1325154) & CStr(maxN) & StringTable.GetString(1325302), 0, header, 0)
            End Select
        Else
            Select Case messageCase
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1325259), 0, header, 0)
                    ' The two nested conditions together add the second line only when SolveFor
                    ' equals 5.
                    If options.SolveFor <> 1 Then
                        If options.SolveFor = 5 Then
                            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1326489), 0, header, 0)
                        End If
                    End If
                Case 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1325410), 0, header, 0)
                Case 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1325447), 0, header, 0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the inputs for one table column into calc and decides which options.T entries take
    ''' part in the trial. errorCode and warningCode are only zeroed here. Rows 1 to 7 of the column
    ''' are read, and rows 8, 10, 14 and the hashed row are written. The method ends by calling
    ''' ComputeTCrit, whose results ComputeTrialPowers reads, so it must run before that method.
    ''' </summary>
    Private Sub PrepareTrialInputs(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef column As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef calc As PowerTypes.P2Type, ByRef table(,) As Double, ByRef options As PowerTypes.PassP2Type)
        Dim k, status As Integer
        errorCode = 0
        warningCode = 0
        calc.AltHypo = options.AltHypo
        calc.P2 = table(2, column)
        ' A row 7 entry holding the ConstantKeyValue(9) marker is replaced by the row 2 value
        ' before conversion, so the H0 value then derives from calc.P2 itself.
        If table(7, column) = ConstantTable2.ConstantKeyValue(9) Then
            table(7, column) = calc.P2
        End If

        ' VEinput 0 converts the table entries with mode 0, where value = (1 - input) * P2.
        ' VEinput 1 copies them with mode 1. Both then derive Ratio = value / P2 with mode 2. Any
        ' other VEinput leaves calc.P1H1 and calc.P1H0 untouched.
        Select Case options.VEinput
            Case 0
                ' input is ByRef and refers to the table element, so when mode 0 clamps the value,
                ' the adjusted input is written back into table(1, column) or table(7, column).
                ConvertProportion(0, 2, table(1, column), calc.P2, calc.P1H1.Value, status)
                ConvertProportion(0, 2, table(7, column), calc.P2, calc.P1H0.Value, status)
                ConvertProportion(2, 2, calc.P1H1.Ratio, calc.P2, calc.P1H1.Value, status)
                ConvertProportion(2, 2, calc.P1H0.Ratio, calc.P2, calc.P1H0.Value, status)
            Case 1
                ConvertProportion(1, 2, table(1, column), calc.P2, calc.P1H1.Value, status)
                ConvertProportion(1, 2, table(7, column), calc.P2, calc.P1H0.Value, status)
                ConvertProportion(2, 2, calc.P1H1.Ratio, calc.P2, calc.P1H1.Value, status)
                ConvertProportion(2, 2, calc.P1H0.Ratio, calc.P2, calc.P1H0.Value, status)
        End Select

        ' The converted values and ratios are stored back into the column so that later readers of
        ' the table see the clamped, derived figures.
        table(8, column) = calc.P1H1.Value
        table(10, column) = calc.P1H1.Ratio
        table(ConstantTable2.ConstantHashValue(31), column) = calc.P1H0.Value
        table(14, column) = calc.P1H0.Ratio

        ' When ShowCompare is set or ShowPlots is at least 2, every entry from 0 to NumTests is
        ' reset. Otherwise only the WhichTest entry is touched and the rest keep their earlier
        ' state.
        If options.ShowCompare <> 0 Or options.P.ShowPlots >= 2 Then
            'C Set Active values for trial tables based on test type.  Set all trial statistics to blank if not active.
            Select Case options.ParmType
                Case 0, 1
                    For k = 0 To options.NumTests
                        options.T(k).Active = 1
                        options.T(k).ActAlpha = 0
                        options.T(k).PowerTrial = 0
                    Next k
                Case 2
                    For k = 0 To options.NumTests
                        ' With ParmType 2 only indices 15 to 17 stay active. With ParmType above 2
                        ' only 15 and 16 stay active. Inactive entries get the marker so they show
                        ' blank.
                        If k >= 15 And k <= 17 Then
                            options.T(k).Active = 1
                            options.T(k).ActAlpha = 0
                            options.T(k).PowerTrial = 0
                        Else
                            options.T(k).Active = 0
                            options.T(k).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                            options.T(k).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End If
                    Next k
                Case Else
                    For k = 0 To options.NumTests
                        If k >= 15 And k <= 16 Then
                            options.T(k).Active = 1
                            options.T(k).ActAlpha = 0
                            options.T(k).PowerTrial = 0
                        Else
                            options.T(k).Active = 0
                            options.T(k).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                            options.T(k).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        End If
                    Next k
            End Select
        Else
            ' This single-entry path applies the same ParmType index ranges as the loop above, but
            ' only to WhichTest.
            k = options.WhichTest
            Select Case options.ParmType
                Case 0, 1
                    options.T(k).Active = 1
                    options.T(k).ActAlpha = 0
                    options.T(k).PowerTrial = 0
                Case 2
                    If options.WhichTest >= 15 And options.WhichTest <= 17 Then
                        options.T(k).Active = 1
                        options.T(k).ActAlpha = 0
                        options.T(k).PowerTrial = 0
                    Else
                        options.T(k).Active = 0
                        options.T(k).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                        options.T(k).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    End If
                Case Else
                    If options.WhichTest >= 15 And options.WhichTest <= 16 Then
                        options.T(k).Active = 1
                        options.T(k).ActAlpha = 0
                        options.T(k).PowerTrial = 0
                    Else
                        options.T(k).Active = 0
                        options.T(k).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                        options.T(k).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    End If
            End Select
        End If
        calc.Alpha = table(3, column)
        calc.Beta = table(4, column)
        calc.M = table(5, column)
        ' A calc.M value below 1, including 0 or a negative entry, is raised to 1 before it
        ' reaches ComputeNextStepExact.
        If calc.M < 1 Then calc.M = 1
        If options.UseR = 1 Then
            calc.NRatio = table(6, column)
        End If
        ' calc.N1 and calc.N2 are among the arguments here, and ComputeTrialPowers reads calc.N1
        ' and calc.N2 as the group counts for its enumeration.
        StepMath.ComputeNextStepExact(options.CC, options.CC1, options.UseR, calc.M, calc.P1H1.Value, calc.P2, table(6, column), calc.N1, calc.N2, calc.M1, calc.M2)
        calc.Power = 1 - calc.Beta
        PowerCalculator13.ComputeTCrit(calc)
        lowerValue = ConstantTable2.ConstantKeyValue(9)
        upperValue = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Fills the per-entry power results for the inputs that PrepareTrialInputs placed in calc. The
    ''' approximate path uses closed normal formulas per entry. The exact path sums the
    ''' probabilities of every outcome pair (row, col) that the entry's test rejects, in log space,
    ''' under both H1 and H0. Either way, calc.PowerTrial and calc.BetaTrial end up copied from the
    ''' WhichTest entry.
    ''' </summary>
    Private Sub ComputeTrialPowers(ByRef calc As PowerTypes.P2Type, ByRef options As PowerTypes.PassP2Type, ByRef panel As PASS_2025.PanelFrm)
        Dim altProb, nullProb As Double
        Dim useApprox, rejected, row, col, index, testIndex, maxCount, n1Count, n2Count As Integer
        Dim prefix As String
        Dim n1, n2 As Double
        Dim critProb, zAlpha, correction, pooled, zValue, seNull, seAlt, diff, ccFactor As Double
        Dim powerValue, betaValue, lowerTail, root1, root2 As Double
        Dim logP0, logP1, logP2, logQ0, logQ1, logQ2, logit0, logit1, logit2 As Double
        Dim logNull1, logAlt1, logGroup2 As Double

        n1 = calc.N1
        n2 = calc.N2
        ' The normal approximation is used when either count exceeds MaxNExactPower, or when
        ' ForceApprox or CalcApproxPower is nonzero.
        If (options.MaxNExactPower < n1 Or options.MaxNExactPower < n2) Or options.ForceApprox <> 0 Or options.CalcApproxPower <> 0 Then useApprox = 1 Else useApprox = 0

        If useApprox <> 0 Then
            ' ApproxUsedForExact is raised only when the size limit, not a user choice, forced the
            ' approximation. AddExactLimitMessage reports it only when CalcApproxPower is not 1.
            If options.CalcApproxPower = 0 And (options.MaxNExactPower < n1 Or options.MaxNExactPower < n2) Then options.ApproxUsedForExact = 1

            ' AltHypo 1 uses Alpha, AltHypo 2 uses 1 - Alpha, and any other value splits Alpha
            ' over two tails. With Alpha = 0.05 and two tails, critProb = 0.025. Taking the
            ' absolute value afterwards keeps zAlpha positive whichever tail critProb lies in.
            Select Case CInt(options.AltHypo)
                Case 1
                    critProb = calc.Alpha
                Case 2
                    critProb = 1 - calc.Alpha
                Case Else
                    critProb = calc.Alpha / 2
            End Select

            zAlpha = ApproximationMath.StandardNormalQuantile(critProb)
            ' The correction shrinks as the counts grow, for example (1/50 + 1/50) = 0.04 times
            ' the table constant. It enters the z formulas only where ccFactor = 1.
            correction = (1 / n1 + 1 / n2) * ConstantTable2.ConstantKeyValue(11)
            zAlpha = Math.Abs(zAlpha)

            For testIndex = 0 To options.NumTests
                If options.T(testIndex).Active <> 0 Then
                    Select Case testIndex
                        ' Entries 0 and 4 use a pooled proportion for the null error, entry 1 uses
                        ' unpooled errors, and entries 2 and 3 repeat those with the correction
                        ' added. Indices 5 and above fall to the ParmType-specific forms.
                        Case 0, 4
                            ' The pooled value weights each proportion by its count. For example,
                            ' n1 = n2 = 50, P1H1 = 0.3 and P2 = 0.5 give (25 + 15) / 100 = 0.4.
                            pooled = (n2 * calc.P2 + n1 * calc.P1H1.Value) / (n1 + n2)
                            seNull = TrialPowerCalculator.ComputeStandardError(pooled, pooled, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            diff = calc.P1H1.Value - calc.P2 - calc.P1H0.Difference
                            ccFactor = 0
                        Case 1
                            seNull = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            diff = calc.P1H1.Value - calc.P2 - calc.P1H0.Difference
                            ccFactor = 0
                        Case 2
                            pooled = (n2 * calc.P2 + n1 * calc.P1H1.Value) / (n1 + n2)
                            seNull = TrialPowerCalculator.ComputeStandardError(pooled, pooled, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            diff = calc.P1H1.Value - calc.P2 - calc.P1H0.Difference
                            ccFactor = 1
                        Case 3
                            seNull = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                            diff = calc.P1H1.Value - calc.P2 - calc.P1H0.Difference
                            ccFactor = 1
                        Case Else
                            ' ParmType 0 or 1 uses P1H0.Difference, ParmType 2 uses P1H0.Ratio,
                            ' and higher values use P1H0.OddsRatio. Each first obtains root1 and
                            ' root2 from SolveBoundaryRoots for the null standard error.
                            Select Case options.ParmType
                                Case 0, 1
                                    TrialPowerCalculator.SolveBoundaryRoots(0, n1, n2, calc.P1H1.Value, calc.P2, calc.P1H0.Difference, root1, root2)
                                    seNull = TrialPowerCalculator.ComputeStandardError(root1, root2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                                    seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, ConstantTable2.ConstantKeyValue(49))
                                    diff = calc.P1H1.Value - calc.P2 - calc.P1H0.Difference
                                    ccFactor = 0
                                Case 2
                                    TrialPowerCalculator.SolveBoundaryRoots(1, n1, n2, calc.P1H1.Value, calc.P2, calc.P1H0.Ratio, root1, root2)
                                    seNull = TrialPowerCalculator.ComputeStandardError(root1, root2, n1, n2, calc.P1H0.Ratio)
                                    seAlt = TrialPowerCalculator.ComputeStandardError(calc.P1H1.Value, calc.P2, n1, n2, calc.P1H0.Ratio)
                                    ' For ParmType 2 the distance from the null is P1H1 - P2 *
                                    ' Ratio. For example, 0.3 - 0.5 * 0.6 = 0, which gives no
                                    ' shift.
                                    diff = calc.P1H1.Value - calc.P2 * calc.P1H0.Ratio
                                    ccFactor = 0
                                Case Else
                                    TrialPowerCalculator.SolveBoundaryRoots(2, n1, n2, calc.P1H1.Value, calc.P2, calc.P1H0.OddsRatio, root1, root2)
                                    seNull = TrialPowerCalculator.ComputeRelativeStdError(root1, root2, n1, n2)
                                    seAlt = TrialPowerCalculator.ComputeRelativeStdError(calc.P1H1.Value, calc.P2, n1, n2)
                                    diff = (calc.P1H1.Value - root1) / (root1 * (1 - root1)) - _
                                        (calc.P2 - root2) / (root2 * (1 - root2))
                                    ccFactor = 0
                            End Select
                            ' Test 6 scales seNull by sqrt(N / (N - 1)). With n1 + n2 = 100 the
                            ' factor is sqrt(100/99), about 1.005.
                            If testIndex = 6 Then seNull *= Math.Sqrt(Math.Abs((n1 + n2) / (n1 + n2 - 1)))
                    End Select

                    ' Each one-sided case shifts diff by the critical distance zAlpha * seNull,
                    ' plus any correction, and scales by seAlt. AltHypo 1 reads power from the
                    ' lower tail. AltHypo 2 reads beta first and takes power as its complement.
                    Select Case CInt(options.AltHypo)
                        Case 1
                            zValue = (diff - ccFactor * correction - zAlpha * seNull) / seAlt
                            powerValue = ApproximationMath.StandardNormalCdf(zValue)
                            betaValue = 1 - powerValue
                        Case 2
                            zValue = (diff + ccFactor * correction + zAlpha * seNull) / seAlt
                            betaValue = ApproximationMath.StandardNormalCdf(zValue)
                            powerValue = 1 - betaValue
                        Case Else
                            zValue = (diff - ccFactor * correction - zAlpha * seNull) / seAlt
                            ' The two-sided power adds both rejection tails: Φ(z1) + 1 - Φ(z2).
                            ' For example, z1 = 1 and z2 = 3 give 0.8413 + 1 - 0.9987 ≈ 0.8427.
                            lowerTail = ApproximationMath.StandardNormalCdf(zValue) + 1
                            zValue = (diff + ccFactor * correction + zAlpha * seNull) / seAlt
                            powerValue = lowerTail - ApproximationMath.StandardNormalCdf(zValue)
                            betaValue = 1 - powerValue
                    End Select
                    options.T(testIndex).BetaTrial = betaValue
                    options.T(testIndex).PowerTrial = powerValue
                    ' The approximate path gives no actual alpha, so ActAlpha is set to the marker
                    ' rather than left at an earlier value.
                    options.T(testIndex).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                End If
            Next testIndex
        Else
            ' Active entries start from zero because the loop below adds into PowerTrial and
            ' ActAlpha.
            For testIndex = 0 To options.NumTests
                With options.T(testIndex)
                    If .Active <> 0 Then
                        .BetaTrial = 0
                        .PowerTrial = 0
                        .ActAlpha = 0
                        ' Entry 4 compares against calc.TCrit and all others against calc.ZCrit,
                        ' both left in calc after PrepareTrialInputs called ComputeTCrit.
                        If testIndex = 4 Then .ZCrit = calc.TCrit Else .ZCrit = calc.ZCrit
                    End If
                End With
            Next testIndex
            ' logValues(k) holds ln k for k = 1 to the larger count. Index 0 is never read,
            ' because the recurrences below index only from 1 up to n1Count or n2Count.
            maxCount = CInt(NumericHelpers.MaxDouble(n1, n2))
            Dim logValues(maxCount) As Double
            For index = 1 To maxCount
                logValues(index) = Math.Log(index)
            Next index
            n1Count = CInt(n1)
            n2Count = CInt(n2)
            ' Each log-probability is computed once outside the loops. The logits, ln(p / (1 -
            ' p)), are the per-step factor of the binomial recurrence.
            logP2 = Math.Log(calc.P2)
            logP0 = Math.Log(calc.P1H0.Value)
            logP1 = Math.Log(calc.P1H1.Value)
            logQ2 = Math.Log(1 - calc.P2)
            logQ1 = Math.Log(1 - calc.P1H1.Value)
            logQ0 = Math.Log(1 - calc.P1H0.Value)
            logit2 = logP2 - logQ2
            logit0 = logP0 - logQ0
            logit1 = logP1 - logQ1
            ' The notes text is captured once, so each progress message is built on that same
            ' starting text instead of on the previous message.
            prefix = RichTextFormatter.GetTaggedText(panel.RichTextBox_Notes)

            For row = 0 To n1Count
                ' A progress line is posted every ConstantHashValue(65) rows, including row 0.
                If row Mod ConstantTable2.ConstantHashValue(65) = 0 Then
                    RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, prefix & StringTable.GetString(1325706) & CStr(row) & StringTable.GetString(1325860) & CStr(n1Count))
                End If
                ' logNull1 and logAlt1 hold ln of the binomial probability of row successes out of
                ' n1Count. Each step multiplies by (n - r + 1) / r * p / q. For example, with n =
                ' 3 and p = 0.5, row 0 gives ln 0.125, and row 1 adds ln 3 to give ln 0.375.
                If row = 0 Then
                    logNull1 = logQ0 * n1Count
                    logAlt1 = logQ1 * n1Count
                Else
                    logNull1 = logNull1 + logit0 + logValues(n1Count - row + 1) - logValues(row)
                    logAlt1 = logAlt1 + logit1 + logValues(n1Count - row + 1) - logValues(row)
                End If
                ' The same recurrence is restarted for every row, so logGroup2 always matches the
                ' current col. Group 2 uses calc.P2 under both hypotheses.
                For col = 0 To n2Count
                    If col = 0 Then
                        logGroup2 = logQ2 * n2Count
                    Else
                        logGroup2 = logGroup2 + logit2 + logValues(n2Count - col + 1) - logValues(col)
                    End If

                    ' ComputeTestZScores fills ZCalc for the current (row, col) pair. The marker
                    ' in ZCalc excludes an entry for that pair only.
                    TrialPowerCalculator.ComputeTestZScores(row, col, n1Count, n2Count, calc, options)
                    For testIndex = 0 To options.NumTests
                        With options.T(testIndex)
                            If .ZCalc <> ConstantTable2.ConstantKeyValue(9) And .Active <> 0 Then
                                rejected = 0
                                ' Rejection follows calc.AltHypo, copied from options.AltHypo in
                                ' PrepareTrialInputs. AltHypo 1 rejects at or below ZCrit, AltHypo
                                ' 2 rejects at or above it, and any other value compares absolute
                                ' values.
                                Select Case CInt(calc.AltHypo)
                                    Case 1
                                        If .ZCalc <= .ZCrit Then rejected = 1
                                    Case 2
                                        If .ZCalc >= .ZCrit Then rejected = 1
                                    Case Else
                                        If Math.Abs(.ZCalc) >= Math.Abs(.ZCrit) Then rejected = 1
                                End Select
                                If rejected = 1 Then
                                    ' The joint probability of the pair is the product of the two
                                    ' group probabilities, taken as a sum of logs and
                                    ' exponentiated. The H1 product accumulates into power and the
                                    ' H0 product into actual alpha.
                                    nullProb = Math.Exp(logGroup2 + logNull1)
                                    altProb = Math.Exp(logGroup2 + logAlt1)
                                    .PowerTrial += altProb
                                    .ActAlpha += nullProb
                                End If
                            End If
                        End With
                    Next testIndex
                Next col
            Next row

            ' The check here reads ZCalc as left by the final (n1Count, n2Count) pair. Entries
            ' whose ZCalc is the marker at that point, and inactive entries, are blanked.
            For testIndex = 0 To options.NumTests
                With options.T(testIndex)
                    If .Active <> 0 And .ZCalc <> ConstantTable2.ConstantKeyValue(9) Then
                        .BetaTrial = 1 - .PowerTrial
                        ' ActAlpha is capped at 1, since rounding in the summed exponentials can
                        ' push a full sum slightly past 1.
                        If .ActAlpha > 1 Then .ActAlpha = 1
                    Else
                        .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                        .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                    End If
                End With
            Next testIndex
        End If
        ' Whichever path ran, calc reports the result of the WhichTest entry. In the approximate
        ' path, an inactive WhichTest entry passes on whatever its entry already held.
        calc.PowerTrial = options.T(options.WhichTest).PowerTrial
        calc.BetaTrial = options.T(options.WhichTest).BetaTrial
    End Sub

    ''' <summary>
    ''' Converts between a value and its ratio to reference, by mode, and always handles kind 2.
    ''' Mode 0 derives value from input, mode 1 copies input into value, and mode 2 derives input as
    ''' value / reference. A marker input, or a marker value or reference in mode 2, produces a
    ''' marker output, and status stays 0.
    ''' </summary>
    Private Sub ConvertProportion(ByRef mode As Integer, ByRef kind As Integer, ByRef input As Double, ByRef reference As Double, ByRef value As Double, ByRef status As Integer)
        status = 0

        Select Case mode
            Case 0
                If input = ConstantTable2.ConstantKeyValue(9) Then
                    value = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' Mode 0 computes value = (1 - input) * reference. For example, input 0.4 and
                ' reference 0.5 give value 0.3.
                If kind = 2 Then
                    value = (1 - input) * reference
                    ' A value outside (0, 1) is replaced by a table constant, and input is
                    ' recomputed as 1 - value / reference so the pair stays consistent. status
                    ' reports 1 for the low clamp and 2 for the high clamp.
                    If value <= 0 Then
                        value = ConstantTable2.ConstantKeyValue(29)
                        input = 1 - value / reference
                        status = 1
                    End If
                    If value >= 1 Then
                        value = ConstantTable2.ConstantKeyValue(96)
                        input = 1 - value / reference
                        status = 2
                    End If
                End If
            Case 1
                If input = ConstantTable2.ConstantKeyValue(9) Then
                    value = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' Mode 1 copies input unchanged and applies no clamp.
                If kind = 2 Then
                    value = input
                End If
            Case 2
                If reference = ConstantTable2.ConstantKeyValue(9) Or value = ConstantTable2.ConstantKeyValue(9) Then
                    input = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' Mode 2 writes the ratio back through input. For example, 0.3 / 0.5 = 0.6. A zero
                ' reference yields the marker instead of a division by zero.
                If kind = 2 Then
                    If reference = 0 Then
                        input = ConstantTable2.ConstantKeyValue(9)
                    Else
                        input = value / reference
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns GlobalState.SmallValue for text that IsNumericText rejects. Numeric text is trimmed
    ''' and upper-cased, parsed with CDbl, then raised to the ConstantKeyValue(10) bound or lowered
    ''' to the ConstantKeyValue(149) bound.
    ''' </summary>
    Private Function ParseRawDifference(ByVal rawValue As Object) As Double
        'C Convert string print of raw difference to double for calculations
        Dim text As String
        Dim result As Double
        text = UCase(Trim(CStr(rawValue)))
        result = GlobalState.SmallValue
        If NumericHelpers.IsNumericText(text) <> 0 Then
            result = CDbl(text)
            ' The lower bound is applied first, so if the two constants were ever reversed the
            ' upper bound would decide the result.
            If result < ConstantTable2.ConstantKeyValue(10) Then result = ConstantTable2.ConstantKeyValue(10)
            If result > ConstantTable2.ConstantKeyValue(149) Then result = ConstantTable2.ConstantKeyValue(149)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Fills the titles record from StringTable text according to kind (0/1, 2 or 3) and direction
    ''' (1 to 5). T6 and T8 are composed around T7. T9 and T6 end with labels(labelIndex), so
    ''' labelIndex must be a valid index for kinds 0 to 3.
    ''' </summary>
    Private Sub BuildTitles(ByRef unitText As String, ByRef kind As Integer, ByRef direction As PASS_2025.Enums._AltHypoDirection2, ByRef labelIndex As Integer, ByRef measureFlag As Integer, ByRef labels() As String, ByRef titles As PowerTypes.PASSP2TitleType, Optional ByVal twoLines As Boolean = False)
        ' T9 is the only field cleared up front. A kind outside 0 to 3 leaves it empty and every
        ' other field as the caller passed it.
        titles.T9 = ""
        Select Case kind
            Case 0, 1
                titles.T1 = StringTable.GetString(1314289)
                titles.T2 = StringTable.GetString(1314375)
                titles.T3 = StringTable.GetString(1314553)
                titles.T4 = StringTable.GetString(1315149)
                titles.T5 = unitText
                titles.T9 = StringTable.GetString(1315226) & labels(labelIndex)
                ' measureFlag chooses the T7 text that the direction formulas below embed, so it
                ' must be set before T6 and T8 are composed.
                If measureFlag = 0 Then titles.T7 = StringTable.GetString(1315299) Else titles.T7 = StringTable.GetString(1314553)

                Select Case CInt(direction)
                    Case 1
                        'C Single-Sided Less-Than
                        titles.T6 = StringTable.GetString(1315301) & titles.T7 & StringTable.GetString(1315268) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1339888) & titles.T7 & StringTable.GetString(1315268) & titles.T7
                    Case 2
                        'C Single-Sided Greater-Than
                        titles.T6 = StringTable.GetString(1333180) & titles.T7 & StringTable.GetString(1333136) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1333233) & titles.T7 & StringTable.GetString(1333136) & titles.T7
                    Case 3
                        'C Double-Sided Test
                        titles.T6 = StringTable.GetString(1333180) & titles.T7 & StringTable.GetString(1333136) & titles.T7 & StringTable.GetString(1333214) & titles.T7 & StringTable.GetString(1315268) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1333233) & titles.T7 & StringTable.GetString(1333136) & titles.T7 & StringTable.GetString(1333214) & titles.T7 & StringTable.GetString(1315268) & titles.T7
                    Case 4
                        titles.T6 = StringTable.GetString(1331362) & titles.T7 & StringTable.GetString(1357098) & titles.T7 & StringTable.GetString(1345941) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1346452) & titles.T7 & StringTable.GetString(1357098) & titles.T7
                    Case 5
                        'C Two one-sided equivalence tests
                        titles.T7 = StringTable.GetString(1333191)
                        titles.T7U = StringTable.GetString(1331250)
                        titles.T6 = StringTable.GetString(1333180) & titles.T7 & StringTable.GetString(1331219) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1331286) & titles.T7U & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1333233) & titles.T7 & StringTable.GetString(1331219) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1331286) & titles.T7U
                End Select
            Case 2
                ' twoLines affects only T1 and only for kind 2.
                If twoLines = True Then
                    titles.T1 = StringTable.GetString(1344543)
                Else
                    titles.T1 = StringTable.GetString(1344757)
                End If
                titles.T2 = StringTable.GetString(1344780)
                titles.T3 = StringTable.GetString(1344867)
                titles.T4 = StringTable.GetString(1348976)
                titles.T5 = unitText
                titles.T9 = StringTable.GetString(1315226) & labels(labelIndex)
                If measureFlag = 0 Then titles.T7 = StringTable.GetString(1348980) Else titles.T7 = StringTable.GetString(1348970)

                Select Case CInt(direction)
                    ' For kind 2 with direction 1 only T8 is assigned, so T6 keeps whatever value
                    ' the caller passed in.
                    Case 1
                        titles.T8 = StringTable.GetString(1348975)
                    Case 2
                        titles.T6 = StringTable.GetString(1349047) & titles.T7 & StringTable.GetString(1371273) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1371454) & titles.T7 & StringTable.GetString(1371273) & titles.T7
                    Case 3
                        titles.T6 = StringTable.GetString(1349047) & titles.T7 & StringTable.GetString(1371273) & titles.T7 & StringTable.GetString(1371499) & titles.T7 & StringTable.GetString(1371474) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1371454) & titles.T7 & StringTable.GetString(1371273) & titles.T7 & StringTable.GetString(1371499) & titles.T7 & StringTable.GetString(1371474) & titles.T7
                    Case 4
                        titles.T6 = StringTable.GetString(1373515) & titles.T7 & StringTable.GetString(1373757) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1373103) & titles.T7 & StringTable.GetString(1373757) & titles.T7
                    Case 5
                        titles.T7 = StringTable.GetString(1371569)
                        titles.T7U = StringTable.GetString(1371574)
                        titles.T6 = StringTable.GetString(1349047) & titles.T7 & StringTable.GetString(1371526) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1371705) & titles.T7U & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1371454) & titles.T7 & StringTable.GetString(1371526) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1371705) & titles.T7U
                End Select
            Case 3
                titles.T1 = StringTable.GetString(1373139)
                titles.T2 = StringTable.GetString(1373121)
                'T3 is used for Header 3 text
                titles.T3 = StringTable.GetString(1363093)
                titles.T4 = StringTable.GetString(1363173)
                titles.T5 = unitText
                titles.T9 = StringTable.GetString(1315226) & labels(labelIndex)
                If measureFlag = 0 Then titles.T7 = StringTable.GetString(1348980) Else titles.T7 = StringTable.GetString(1363093)

                Select Case CInt(direction)
                    Case 1
                        titles.T6 = StringTable.GetString(1366305) & titles.T7 & StringTable.GetString(1366369) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1366516) & titles.T7 & StringTable.GetString(1366369) & titles.T7
                    Case 2
                        titles.T6 = StringTable.GetString(1366581) & titles.T7 & StringTable.GetString(1366559) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1365028) & titles.T7 & StringTable.GetString(1366559) & titles.T7
                    Case 3
                        titles.T6 = StringTable.GetString(1366581) & titles.T7 & StringTable.GetString(1366559) & titles.T7 & StringTable.GetString(1364704) & titles.T7 & StringTable.GetString(1366369) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1365028) & titles.T7 & StringTable.GetString(1366559) & titles.T7 & StringTable.GetString(1364704) & titles.T7 & StringTable.GetString(1366369) & titles.T7
                    Case 4
                        titles.T6 = StringTable.GetString(1389177) & titles.T7 & StringTable.GetString(1389203) & titles.T7 & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1389338) & titles.T7 & StringTable.GetString(1389203) & titles.T7
                    Case 5
                        titles.T7 = StringTable.GetString(1364785)
                        titles.T7U = StringTable.GetString(1364753)
                        titles.T6 = StringTable.GetString(1366581) & titles.T7 & StringTable.GetString(1364812) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1389091) & titles.T7U & StringTable.GetString(1340933) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(1365028) & titles.T7 & StringTable.GetString(1364812) & titles.T7U & StringTable.GetString(1331288) & titles.T7 & StringTable.GetString(1389091) & titles.T7U
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Members are listed out of numeric order, with Skip = 5 after Abort = 9, and numbers such as
    ''' 4 and 10 to 16 have no member. Any conversion from Integer must therefore use these explicit
    ''' values rather than positions.
    ''' </summary>
    Private Enum FlowState As Integer
        Start = 1
        SampleOne = 2
        Branch = 3
        Finish = 6
        BaseCase = 7
        Retry = 8
        Abort = 9
        Skip = 5
        Verify = 17
        Report = 18
        Accumulate = 21
        Normalize = 22
        Converge = 23
        Complete = 24
    End Enum
End Module
