' Reads one column of a numeric design table into an AllocationInputs record and derives the group
' sizes N1 and N2 and their total N by one of several allocation rules. It then turns that record
' into one probability stored in ashd. ComputeSignificance depends on LoadDesignRow having run
' first, because its weights use the N1 and N2 that loading produces, and it divides Alpha by a
' count taken from the AllocationInputSet. All three routines move through integer state variables
' that are XORed with table constants and dispatched by Select Case, so the order of steps comes
' from those state values and not from line order. ReorderLabels stands apart and copies labels
' into a new array in the order given by an index array.
Imports System.Math

Module CurveSolver
    ''' <summary>
    ''' Every member has an explicit value, so declaration order does not matter; Step11 is 11 even
    ''' though it is listed after R.
    ''' </summary>
    Private Enum Stage
        Step0 = 0
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step4 = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Step8 = 8
        Step9 = 9
        Step10 = 10
        Step12 = 12
        R = 13
        Step11 = 11
    End Enum

    ''' <summary>
    ''' Fills sng from one column of data. The allocation setting decides which of N, N1 and N2
    ''' are read from the table and which are derived. ByRef means the caller's record is updated in
    ''' place.
    ''' </summary>
    Private Sub LoadDesignRow(ByRef rowIndex As Integer, ByRef groupIndex As Integer, ByRef column As Integer, ByRef sng As PassStructures.AllocationInputs, ByRef data As Double(,), ByRef Session_Allocation As Integer)
        Dim allocationCase As Integer
        Dim n1Value As Double
        Dim nValue As Double
        ' The caller's allocation is stored on the record first, so both the branch below and any
        ' later reader of sng see the setting this row was loaded under.
        sng.Allocation = Session_Allocation
        GoTo L1
L0:
        Dim mainState As Integer
        ' Each pass XORs mainState with the same table constant, so a value assigned before GoTo
        ' L0 is the pre-image of the next case label, not the label itself.
        mainState = mainState Xor ConstantTable2.ConstantHashValue(236)
        Select Case mainState
            Case 165
                allocationCase = sng.Allocation
                GoTo L12
            Case 166
                sng.CommonSD = data(ConstantTable2.ConstantHashValue(2), column)
                mainState = 12
                GoTo L0
            Case 167
                ' Allocations 0, 2, 10 and 13 read N1 plus a ratio, 1, 11 and 12 read N1 and N2
                ' directly, and 3 and 14 read a total plus a share. Any other value takes a new
                ' mainState from the table and re-enters the dispatcher.
                Select Case allocationCase
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L8
                    ' These allocations exit without touching N, N1 or N2, which keep whatever
                    ' the caller passed in.
                    Case 4, 5, 6, 7, 8, 9
                        GoTo L14
                End Select
                mainState = ConstantTable2.ConstantHashValue(64)
                GoTo L0
            Case 168
                sng.ashc = data(ConstantTable2.ConstantHashValue(7), column)
                mainState = 13
                GoTo L0
            Case 169
                ' ComputeSignificance overwrites ashd before any of its tests, so the value read
                ' here does not survive into its result.
                sng.ashd = data(ConstantTable2.ConstantHashValue(8), column)
                mainState = 14
                GoTo L0
            Case 170
                ' asgz is a difference of two fields loaded by other states, so it relies on asgw
                ' and asgx already holding this column's values when this state runs.
                sng.asgz = sng.asgw - sng.asgx
                mainState = 5
                GoTo L0
            Case 171
                sng.asgx = data(ConstantTable2.ConstantHashValue(25), column)
                mainState = 19
                GoTo L0
            Case 172
                sng.asgw = data(ConstantTable2.ConstantHashValue(1), column)
                mainState = 8
                GoTo L0
            Case 173
                sng.ashe = data(ConstantTable2.ConstantHashValue(8), column)
                mainState = 6
                GoTo L0
            Case 174
                sng.Alpha = data(ConstantTable2.ConstantHashValue(15), column)
                mainState = 10
                GoTo L0
            Case 175
                sng.ashb = data(ConstantTable2.ConstantHashValue(12), column)
                mainState = 11
                GoTo L0
            Case 176
                sng.asgy = data(ConstantTable2.ConstantHashValue(4), column)
                mainState = 9
                GoTo L0
            Case 177
                Return
            Case Else
        End Select
L1:
        mainState = ConstantTable2.ConstantHashValue(67)
        GoTo L0
L2:
        sng.N1 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
        ' Rounded counts below ConstantKeyValue(0) are raised to it, so each group has the same
        ' floor on this path and on the others.
        If sng.N1 < ConstantTable2.ConstantKeyValue(0) Then
            sng.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        sng.N2 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(24), column))
        If sng.N2 < ConstantTable2.ConstantKeyValue(0) Then
            sng.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' For example, N1 = 40 and N2 = 60 give N = 100.
        sng.N = sng.N1 + sng.N2
        Return
L3:
        sng.N1 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
        If sng.N1 < ConstantTable2.ConstantKeyValue(0) Then
            sng.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' This row holds N2 on the direct path but is read here as a ratio of N2 to N1, so what
        ' the table stores in that row depends on the allocation.
        sng.EnteredRatio = data(ConstantTable2.ConstantHashValue(24), column)
        GoTo L5
L4:
        Dim ratioState As Integer
        Dim splitState As Integer
        ' splitState is XORed with its own constant, so the values assigned to it are pre-images
        ' for that constant, not for the one mainState uses.
        splitState = splitState Xor ConstantTable2.ConstantHashValue(218)
        Select Case splitState
            Case 174
                ' n1Value keeps the clamped N1, so the special-case tests below still compare
                ' against it after sng.N1 has been rewritten.
                n1Value = sng.N1
                splitState = 27
                GoTo L4
            Case 175
                sng.N2 = ConstantTable2.ConstantKeyValue(5)
                splitState = 24
                GoTo L4
            Case 176
                sng.N1 = ConstantTable2.ConstantKeyValue(5)
                splitState = 5
                GoTo L4
            Case 177
                ' Only an N1 equal to ConstantKeyValue(5) stays in this dispatcher. The remaining
                ' states there set N1, N2 and AchievedRatio all to that constant before the total
                ' is formed.
                If n1Value <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                splitState = ConstantTable2.ConstantHashValue(66)
                GoTo L4
            Case 178
                sng.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                splitState = 25
                GoTo L4
            Case 179
                GoTo L7
        End Select
L5:
        splitState = ConstantTable2.ConstantHashValue(7)
        GoTo L4
L6:
        ' N1 values equal to the listed constants get fixed splits and never reach the N2 / N1
        ' division below.
        If n1Value = ConstantTable2.ConstantKeyValue(0) Then
            ' A non-negative entered ratio keeps N1 at the floor value and sets N2 to
            ' ConstantKeyValue(5); a negative one swaps them, so the sign of the ratio decides
            ' which group gets the floor.
            If sng.EnteredRatio >= ConstantTable2.ConstantKeyValue(0) Then
                sng.N1 = ConstantTable2.ConstantKeyValue(0)
                sng.N2 = ConstantTable2.ConstantKeyValue(5)
                sng.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
            Else
                sng.N1 = ConstantTable2.ConstantKeyValue(5)
                sng.N2 = ConstantTable2.ConstantKeyValue(0)
                sng.AchievedRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf n1Value = ConstantTable2.ConstantKeyValue(8) Then
            ' Here both groups take the same constant, and the achieved ratio is assigned directly
            ' instead of being divided out.
            sng.N1 = ConstantTable2.ConstantKeyValue(8)
            sng.N2 = ConstantTable2.ConstantKeyValue(8)
            sng.AchievedRatio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' For example, N1 = 40 and EnteredRatio = 1.5 give N2 = 60 and AchievedRatio = 1.5. Abs makes a
            ' negative ratio give the same size as its positive.
            sng.N2 = Abs(NumericHelpers.RoundHalfAway(sng.N1 * sng.EnteredRatio))
            If sng.N2 < ConstantTable2.ConstantKeyValue(0) Then
                sng.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            ' This is recomputed from the rounded N2, so it reflects the split actually used
            ' rather than the ratio that was requested.
            sng.AchievedRatio = sng.N2 / sng.N1
        End If
L7:
        ' The fixed splits and the computed split both reach this sum, so on the ratio path N
        ' always comes from the final N1 and N2.
        sng.N = sng.N1 + sng.N2
        Return
L8:
        ' Here the table gives the total N, and the two groups are carved out of it using the
        ' share in EnteredPercentN1.
        sng.N = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
        GoTo L10
L9:
        ' ratioState works like mainState: values assigned to it are pre-images of the next case
        ' label under this XOR constant.
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(262)
        Select Case ratioState
            Case 161
                sng.N1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = ConstantTable2.ConstantHashValue(15)
                GoTo L9
            Case 162
                sng.N2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = 1
                GoTo L9
            Case 163
                ' The share comes from the same row that holds N2 or the ratio on the other paths.
                sng.EnteredPercentN1 = data(ConstantTable2.ConstantHashValue(24), column)
                ratioState = 3
                GoTo L9
            Case 164
                ' nValue keeps the rounded total, so the special totals can be tested after N1 and
                ' N2 have been assigned.
                nValue = sng.N
                ratioState = 2
                GoTo L9
            Case 165
                ' When the total equals ConstantKeyValue(5), the following states set N1, N2 and
                ' AchievedPercentN1 to that constant and return. The share calculation, which
                ' divides by N, is never reached.
                If nValue <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L11
                End If
                ratioState = 6
                GoTo L9
            Case 166
                sng.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = 0
                GoTo L9
            Case 167
                Return
        End Select
L10:
        ratioState = ConstantTable2.ConstantHashValue(7)
        GoTo L9
L11:
        ' N is never re-summed on this path. The fixed cases return with N as it was read, and the
        ' general case derives N2 from N.
        If nValue = ConstantTable2.ConstantKeyValue(0) Then
            ' The share threshold ConstantKeyValue(6) decides which group receives the fixed size
            ' ConstantKeyValue(5) and which keeps the floor.
            If sng.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                sng.N1 = ConstantTable2.ConstantKeyValue(0)
                sng.N2 = ConstantTable2.ConstantKeyValue(5)
                sng.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            sng.N1 = ConstantTable2.ConstantKeyValue(5)
            sng.N2 = ConstantTable2.ConstantKeyValue(0)
            sng.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If nValue = ConstantTable2.ConstantKeyValue(8) Then
            sng.N1 = ConstantTable2.ConstantKeyValue(0)
            sng.N2 = ConstantTable2.ConstantKeyValue(0)
            sng.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' For example, N = 100 with a product N * EnteredPercentN1 / ConstantKeyValue(10) of 37.2
        ' rounds N1 to 37, and N2 then becomes 63.
        sng.N1 = Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(sng.N * sng.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10))))
        If sng.N1 < ConstantTable2.ConstantKeyValue(0) Then
            sng.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Abs keeps the second group non-negative even if N1 rounds above N. In that case N1 +
        ' N2 no longer equals N.
        sng.N2 = Abs(sng.N - sng.N1)
        GoTo L13
L12:
        mainState = 4
        GoTo L0
L13:
        ' This maps the rounded N1 back onto the scale of EnteredPercentN1, so it can differ slightly from the
        ' requested share.
        sng.AchievedPercentN1 = sng.N1 / sng.N * ConstantTable2.ConstantKeyValue(10)
L14:
    End Sub

    ''' <summary>
    ''' Turns the loaded inputs into a probability in Bedtype.ashd. Two z values measure asgy
    ''' against asgw and against asgx in units of CommonSD, and each is fed to the normal CDF and
    ''' GaussianKernel to give a shifted bound and a variance term for one group. The absolute
    ''' difference of the bounds, divided by a standard error built from those variances and the
    ''' group weights, gives zStatistic. That value is added to the normal quantile of an adjusted
    ''' Alpha and passed back through the CDF.
    ''' </summary>
    Private Sub ComputeSignificance(ByRef Bedtype As PassStructures.AllocationInputs, ByRef DimMode As PassStructures.AllocationInputSet)
        Dim zSecond As Double
        Dim tailFirst As Double
        Dim tailSecond As Double
        Dim kernelFirst As Double
        Dim kernelSecond As Double
        Dim boundFirst As Double
        Dim boundSecond As Double
        Dim termFirst As Double
        Dim termSecond As Double
        Dim varianceFirst As Double
        Dim varianceSecond As Double
        Dim difference As Double
        Dim weightFirst As Double
        Dim weightSecond As Double
        Dim adjustedCount As Double
        Dim criticalValue As Double
        Dim adjustedAlpha As Double

        ' Because this assignment comes before every test, each exit that skips the calculation
        ' leaves ashd at ConstantKeyValue(9), the same constant the inputs are compared against
        ' below.
        Bedtype.ashd = ConstantTable2.ConstantKeyValue(9)

        If Bedtype.asgw <> ConstantTable2.ConstantKeyValue(9) Then
            If Bedtype.asgx <> ConstantTable2.ConstantKeyValue(9) Then
                ' An input equal to ConstantKeyValue(9) stops the computation. CommonSD is the divisor
                ' of both z values, so it must pass the greater-than test first.
                If Bedtype.CommonSD > ConstantTable2.ConstantKeyValue(5) AndAlso Bedtype.asgy <> ConstantTable2.ConstantKeyValue(9) AndAlso Bedtype.ashb <> ConstantTable2.ConstantKeyValue(9) AndAlso Bedtype.ashc <> ConstantTable2.ConstantKeyValue(9) AndAlso Bedtype.Alpha <> ConstantTable2.ConstantKeyValue(9) Then
                    Dim zFirst As Double = (Bedtype.asgy - Bedtype.asgw) / Bedtype.CommonSD
                    GoTo L1
L0:
                    Dim standardError As Double
                    Dim zStatistic As Double
                    Dim stepB As Integer
                    Dim stepA As Integer
                    stepA = stepA Xor ConstantTable2.ConstantHashValue(261)
                    Select Case stepA
                        Case 168
                            ' zFirst is computed before this dispatcher, while zSecond is computed
                            ' inside it, so the second group's CDF and kernel states depend on the
                            ' state that sets zSecond running first.
                            tailFirst = ApproximationMath.StandardNormalCdf(zFirst)
                            stepA = 12
                            GoTo L0
                        Case 169
                            boundSecond = Bedtype.asgx + Bedtype.CommonSD * kernelSecond / (ConstantTable2.ConstantKeyValue(0) - tailSecond)
                            stepA = 23
                            GoTo L0
                        Case 170
                            tailSecond = ApproximationMath.StandardNormalCdf(zSecond)
                            stepA = 22
                            GoTo L0
                        Case 171
                            kernelSecond = ApproximationMath.GaussianKernel(zSecond)
                            stepA = 10
                            GoTo L0
                        Case 172
                            ' A tail at or above ConstantKeyValue(0) exits with ashd unchanged.
                            ' This keeps every (ConstantKeyValue(0) - tail) denominator in the
                            ' bound and term formulas strictly positive.
                            If Not (tailFirst < ConstantTable2.ConstantKeyValue(0)) Then
                                GoTo L10
                            End If
                            stepA = 9
                            GoTo L0
                        Case 173
                            zSecond = (Bedtype.asgy - Bedtype.asgx) / Bedtype.CommonSD
                            stepA = 14
                            GoTo L0
                        Case 174
                            If Not (tailSecond < ConstantTable2.ConstantKeyValue(0)) Then
                                GoTo L10
                            End If
                            stepA = 15
                            GoTo L0
                        Case 175
                            ' Shifts asgw by CommonSD times the kernel-over-remaining-tail ratio.
                            ' boundSecond applies the same form to asgx.
                            boundFirst = Bedtype.asgw + Bedtype.CommonSD * kernelFirst / (ConstantTable2.ConstantKeyValue(0) - tailFirst)
                            stepA = 8
                            GoTo L0
                        Case 176
                            kernelFirst = ApproximationMath.GaussianKernel(zFirst)
                            stepA = ConstantTable2.ConstantHashValue(48)
                            GoTo L0
                        Case 177
                            GoTo L2
                    End Select
L1:
                    stepA = ConstantTable2.ConstantHashValue(3)
                    GoTo L0
L2:
                    GoTo L4
L3:
                    stepB = stepB Xor ConstantTable2.ConstantHashValue(527)
                    Dim skipped As Integer
                    Select Case stepB
                        Case -172
                            ' Each flag records whether a weight equals ConstantKeyValue(5). VB's
                            ' And evaluates both sides, and when the combined test fails, skipped
                            ' is set and ashd keeps its default.
                            If Not ((If(weightFirst = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(weightSecond = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0))) Then
                                GoTo L5
                            End If
                            stepB = -11
                            GoTo L3
                        Case -171
                            varianceSecond = Bedtype.CommonSD * Bedtype.CommonSD * termSecond
                            stepB = -1
                            GoTo L3
                        Case -170
                            ' For example, boundFirst = 10.5 and boundSecond = 9.7 give a
                            ' difference of 0.8. Abs makes the order of the two groups irrelevant.
                            difference = Abs(boundFirst - boundSecond)
                            stepB = Support.ValueSource.SeedKey(93)
                            GoTo L3
                        Case -169
                            ' termFirst scales CommonSD squared into varianceFirst, so it must be
                            ' computed before varianceFirst.
                            termFirst = ConstantTable2.ConstantKeyValue(0) + zFirst * kernelFirst / (ConstantTable2.ConstantKeyValue(0) - tailFirst) - kernelFirst * kernelFirst / (ConstantTable2.ConstantKeyValue(0) - tailFirst) ^ ConstantTable2.ConstantKeyValue(8)
                            stepB = -16
                            GoTo L3
                        Case -168
                            ' weightSecond mirrors weightFirst, using N2, ashc and tailSecond, so
                            ' ashb and ashc act as per-group factors on the group sizes.
                            weightSecond = Bedtype.N2 * (ConstantTable2.ConstantKeyValue(0) - Bedtype.ashc) * (ConstantTable2.ConstantKeyValue(0) - tailSecond)
                            stepB = -3
                            GoTo L3
                        Case -167
                            termSecond = ConstantTable2.ConstantKeyValue(0) + zSecond * kernelSecond / (ConstantTable2.ConstantKeyValue(0) - tailSecond) - kernelSecond * kernelSecond / (ConstantTable2.ConstantKeyValue(0) - tailSecond) ^ ConstantTable2.ConstantKeyValue(8)
                            stepB = -14
                            GoTo L3
                        Case -166
                            ' Uses the group sizes N1 and N2 that LoadDesignRow derived, so the
                            ' allocation path determines these weights.
                            weightFirst = Bedtype.N1 * (ConstantTable2.ConstantKeyValue(0) - Bedtype.ashb) * (ConstantTable2.ConstantKeyValue(0) - tailFirst)
                            stepB = -15
                            GoTo L3
                        Case -165
                            varianceFirst = Bedtype.CommonSD * Bedtype.CommonSD * termFirst
                            stepB = -4
                            GoTo L3
                        Case -164
                            skipped = 0
                            GoTo L6
                    End Select
L4:
                    stepB = SampleSizeCalculator2.SelectConstant(70)
                    GoTo L3
L5:
                    skipped = 1
L6:
                    If skipped = 0 Then
                        ' Each group adds its variance divided by its weight. For example, 4/16 +
                        ' 9/36 = 0.5, whose square root is about 0.707; with a difference of 0.8
                        ' this gives zStatistic of about 1.13.
                        standardError = varianceFirst / weightFirst + varianceSecond / weightSecond
                        standardError = Abs(Sqrt(standardError))
                        ' A standard error equal to ConstantKeyValue(5) leaves ashd at its
                        ' default, so zStatistic is never divided out with that value.
                        If standardError <> ConstantTable2.ConstantKeyValue(5) Then
                            zStatistic = difference / standardError
                            GoTo L8
L7:
                            Dim stepC As Integer
                            ' stepC has its own XOR constant. Its states must set adjustedCount,
                            ' then adjustedAlpha, then criticalValue, because each value is
                            ' computed from the one before it.
                            stepC = stepC Xor ConstantTable2.ConstantHashValue(116)
                            Select Case stepC
                                Case -166
                                    adjustedCount = DimMode.ashm + ConstantTable2.ConstantHashValue(1)
                                    stepC = -4
                                    GoTo L7
                                Case -165
                                    criticalValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha) + zStatistic
                                    stepC = TrialBoundsThree.GetCaseValue(97)
                                    GoTo L7
                                Case -164
                                    ' Alpha is shared over a count taken from DimMode.ashm, so a
                                    ' larger ashm gives a smaller adjustedAlpha and a more extreme
                                    ' quantile.
                                    adjustedAlpha = Bedtype.Alpha / adjustedCount
                                    stepC = -5
                                    GoTo L7
                                Case -163
                                    GoTo L9
                            End Select
L8:
                            stepC = Support.ValueSource.SeedKey(90)
                            GoTo L7
L9:
                            ' Only this line replaces the default in ashd, and it runs only when
                            ' every test above has passed.
                            Bedtype.ashd = ApproximationMath.StandardNormalCdf(criticalValue)
                        End If
                    End If
                End If
            End If
        End If
L10:
    End Sub

    ''' <summary>
    ''' Gathers labels through the index array, so that result(i) = labels(order(i)) for each index
    ''' from ConstantHashValue(0) up to count inclusive. For example, labels {"a","b","c"} with
    ''' order {2,0,1} give {"c","a","b"} when the loop starts at position 0. Every order entry
    ''' visited must be a valid index into labels, and order must reach position count, or the array
    ''' access throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer
        Dim index As Integer

        ' ReDim without Preserve replaces the caller's array with a new one sized from count, so
        ' any contents passed in are discarded, not filled.
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        Dim outerState As Integer
        outerState = outerState Xor ConstantTable2.ConstantHashValue(262)
        GoTo L4
L1:
        Dim innerState As Integer
        innerState = innerState Xor ConstantTable2.ConstantHashValue(261)
        GoTo L3
L2:
        Dim dispatchState As Integer
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(49)
        ' Three state variables each use their own XOR constant. When dispatchState reaches 170,
        ' innerState chooses the jump, and any unmatched value sends control back through the
        ' dispatcher.
        Select Case dispatchState
            Case 170
                Select Case innerState
                    Case -167
                        GoTo L5
                    Case -166
                        GoTo L6
                    Case -165
                        GoTo L7
                End Select
                GoTo L10
            Case 171
                GoTo L4
            Case 172
                GoTo L1
            Case Else
        End Select
L3:
        dispatchState = ConstantTable2.ConstantHashValue(1)
        GoTo L2
L4:
        innerState = Support.ValueSource.SeedKey(80)
        dispatchState = 7
        GoTo L2
L5:
        Select Case outerState
            Case 169
                ' index and lastIndex are set only in these outerState cases, so the copy loop
                ' relies on both states having run before it is entered.
                index = ConstantTable2.ConstantHashValue(0)
                outerState = 12
                GoTo L0
            Case 170
                lastIndex = count
                outerState = 14
                GoTo L0
            Case 171
                GoTo L8
            Case Else
                innerState = -4
                GoTo L1
        End Select
L6:
        outerState = ConstantTable2.ConstantHashValue(48)
        innerState = -3
        GoTo L1
L7:
        GoTo L0
L8:
        GoTo L11
L9:
        result(index) = labels(order(index))
        index = index + ConstantTable2.ConstantHashValue(1)
        GoTo L11
L10:
        dispatchState = 0
        GoTo L2
L11:
        ' The loop is formed by jumps between this test and the copy step, and the comparison
        ' includes lastIndex itself, so position count is also copied.
        If index <= lastIndex Then
            GoTo L9
        End If
    End Sub
End Module
