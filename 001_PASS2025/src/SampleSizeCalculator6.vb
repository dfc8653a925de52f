''' <summary>
''' Reads one column of a numeric matrix into a RiskInputs record and computes a
''' normal-approximation power for a ratio comparison from it. StoreInputValues copies the scalar
''' fields from fixed rows, then derives N1, N2 and N by allocation type; that allocation branch
''' ends the Sub. ComputeTestPower reads the stored ratios, sizes, Alpha, M and the asjz, askb, askc
''' and askd fields, plus Sides from binaryInputs. It writes only CalculatedPower. MapLabels is
''' independent: it builds a label array by looking up source entries through an index array.
''' </summary>
Module SampleSizeCalculator6

    ''' <summary>
    ''' Stores NullRatio, R1, askd, askb, M, askf, CalculatedPower, asjz, Alpha and askc from fixed
    ''' rows, then sets group sizes by allocation type. Each field case stores one value and picks
    ''' the next state. Reaching the allocation switch in case 182 hands over to a size branch.
    ''' Every matched size branch ends the Sub, so any field case not visited by then is not read.
    ''' status and errorFlag are never written here.
    ''' </summary>
    Private Sub StoreInputValues(
                     ByRef status As Integer,
                     ByRef errorFlag As Integer,
                     ByRef column As Integer,
                     ByRef inputs As PassStructures.RiskInputs,
                     ByRef values As Double(,),
                     ByRef allocation As Integer)
        '
        ' stores the input values of one column
        '
        Dim allocationType As Integer = 0
        Dim total As Double = 0
        Dim groupSize As Double
        Dim rounded As Double
        Dim scaled As Double
        Dim fieldState As Integer
        Dim splitState As Integer
        ' allocationType stays 0 until case 178 copies inputs.Allocation into it. If the switch in
        ' case 182 ran before that copy, it would branch as type 0.
        inputs.Allocation = allocation
        GoTo L1
L0:
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(637)
        Select Case fieldState
            Case 178
                allocationType = inputs.Allocation
                GoTo L8
            Case 179
                ' CalculatedPower and askf are both read from row CH(8). ComputeTestPower later overwrites
                ' CalculatedPower with its result.
                inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
                fieldState = 0
                GoTo L0
            Case 180
                inputs.asjz = values(ConstantTable2.ConstantHashValue(12), column)
                fieldState = 13
                GoTo L0
            Case 181
                inputs.askb = values(ConstantTable2.ConstantHashValue(4), column)
                fieldState = 1
                GoTo L0
            Case 182
                ' Types 0, 2, 10 and 13 split N1 by the ratio EnteredRatio. Types 1, 11 and 12 read both
                ' group sizes. Types 3 and 14 split a total N by EnteredPercentN1. Types 4 to 9 end without
                ' setting any group size.
                Select Case allocationType
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L4
                    Case 4, 5, 6, 7, 8, 9
                        GoTo L10
                End Select
                ' An allocation type outside 0 to 14 matches no branch, so the field loop
                ' continues instead of ending the Sub.
                fieldState = 6
                GoTo L0
            Case 183
                inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
                fieldState = 11
                GoTo L0
            Case 184
                inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
                fieldState = 10
                GoTo L0
            Case 185
                inputs.askc = values(ConstantTable2.ConstantHashValue(25), column)
                fieldState = 3
                GoTo L0
            Case 186
                inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
                fieldState = 5
                GoTo L0
            Case 187
                inputs.askd = values(ConstantTable2.ConstantHashValue(3), column)
                fieldState = 15
                GoTo L0
            Case 188
                inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
                fieldState = ConstantTable2.ConstantHashValue(31)
                GoTo L0
            Case 189
                inputs.NullRatio = values(ConstantTable2.ConstantHashValue(1), column)
                fieldState = 4
                GoTo L0
            Case 190
                Return
        End Select
L1:
        fieldState = ConstantTable2.ConstantHashValue(2)
        GoTo L0
L2:
        ' Row CH(24) holds N2 for these types, EnteredRatio for types 0, 2, 10 and 13, and
        ' EnteredPercentN1 for types 3 and 14. Each size read here is rounded with RoundHalfAway
        ' and floored at KV(0) before N is summed.
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N = inputs.N1 + inputs.N2
        Return
L3:
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' EnteredRatio is kept unrounded; only the derived N2 is rounded.
        inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
        ' groupSize holds N1 after rounding and flooring, so the special cases below compare that
        ' adjusted value, not the raw matrix entry.
        groupSize = inputs.N1
        ' A groupSize equal to KV(5), KV(0) or KV(8) gets fixed sizes instead of a multiple of
        ' EnteredRatio. For KV(0), comparing EnteredRatio with KV(0) decides which of N1 and N2 receives KV(0).
        If groupSize = ConstantTable2.ConstantKeyValue(5) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
            inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
        ElseIf groupSize = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.EnteredRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf groupSize = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' When no special case or floor applies, N1 = 20 and EnteredRatio = 1.5 give total 30, N2
            ' 30, AchievedRatio 1.5 and N 50. AchievedRatio is recomputed from the rounded N2, so it can differ
            ' from the entered EnteredRatio.
            total = inputs.N1 * inputs.EnteredRatio
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(total))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            inputs.AchievedRatio = inputs.N2 / inputs.N1
        End If
        inputs.N = inputs.N1 + inputs.N2
        Return
L4:
        ' N is rounded as it is read; N1 is rounded below.
        inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        GoTo L6
L5:
        ' This split loop handles types 3 and 14. Its cases read EnteredPercentN1, set total to N,
        ' and set N1, N2 and AchievedPercentN1 to KV(5). Case -182 jumps to L7 only when total
        ' differs from KV(5). A total equal to KV(5) keeps those KV(5) values until case -176
        ' returns.
        splitState = splitState Xor ConstantTable2.ConstantHashValue(61)
        Select Case splitState
            Case -182
                If total <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L7
                End If
                splitState = -3
                GoTo L5
            Case -181
                inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                splitState = -31
                GoTo L5
            Case -180
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                splitState = Support.ValueSource.SeedKey(80)
                GoTo L5
            Case -179
                total = inputs.N
                splitState = -5
                GoTo L5
            Case -178
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                splitState = -6
                GoTo L5
            Case -177
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                splitState = -4
                GoTo L5
            Case -176
                Return
        End Select
L6:
        splitState = SampleSizeCalculator2.SelectConstant(70)
        GoTo L5
L7:
        ' Totals of KV(0) and KV(8) get fixed splits. For KV(0), an EnteredPercentN1 at or above
        ' KV(6) gives N1 = KV(0), N2 = KV(5) and AchievedPercentN1 = KV(10); a lower percentage
        ' swaps N1 and N2 and sets AchievedPercentN1 to KV(5). KV(8) gives N1 = N2 = KV(0) and
        ' AchievedPercentN1 = KV(6).
        If total = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If total = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' Dividing by KV(10) uses the same scale that L9 later uses to express AchievedPercentN1,
        ' so entered and achieved percentages are directly comparable.
        scaled = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
        rounded = NumericHelpers.RoundHalfAway(scaled)
        ' Abs keeps N1 nonnegative for a negative N or EnteredPercentN1. This second RoundHalfAway acts on an
        ' already rounded value.
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Abs keeps N2 nonnegative even when the floor pushes N1 above N.
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L9
L8:
        fieldState = 14
        GoTo L0
L9:
        ' AchievedPercentN1 is recomputed from the rounded N1, so it can differ from the entered EnteredPercentN1.
        inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
' Types 4 to 9 jump here, so N, N1, N2, EnteredRatio, AchievedRatio and both percentage fields
' keep whatever values inputs held on entry.
L10:
    End Sub

    ''' <summary>
    ''' Writes only inputs.CalculatedPower. It is reset to KV(9) first, so any failed guard leaves KV(9) as the
    ''' result.
    ''' </summary>
    Private Sub ComputeTestPower(
                     ByRef inputs As PassStructures.RiskInputs,
                     ByRef binaryInputs As PassStructures.BinaryInputSet)
        '
        ' computes the test result from the stored inputs
        '
        Dim firstTerm As Double = 0
        Dim secondTerm As Double = 0
        Dim thirdTerm As Double = 0
        Dim crossTerm As Double = 0
        Dim varianceSum As Double = 0
        Dim shift As Double = 0
        Dim testType As Integer = 0
        Dim zValue As Double = 0
        Dim oneSided As Double = 0
        Dim zUpper As Double = 0
        Dim lowerTail As Double = 0
        Dim upperTail As Double = 0
        Dim meanTerm As Double
        Dim argument As Double
        Dim tailValue As Double
        Dim termState As Integer
        Dim singleState As Integer
        Dim doubleState As Integer
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' degreesFreedom is formed before the guards and must be at least KV(0) for any term to be
        ' built. It later divides varianceSum inside shift.
        Dim degreesFreedom As Double = inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)
        If inputs.NullRatio > ConstantTable2.ConstantKeyValue(5) Then
            ' R1, N1, N2, asjz, askb and askc must each exceed KV(5). Alpha must differ from
            ' KV(9), and M must be at least KV(8). Only then is askd tested.
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso degreesFreedom >= ConstantTable2.ConstantKeyValue(0) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.asjz > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askb > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askc > ConstantTable2.ConstantKeyValue(5) Then
                ' askd is tested against KV(49) and KV(0) through the If(..., 1, 0) = CH(0) form.
                ' The variance terms are built only when both tests pass.
                If If(Not (inputs.askd >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (inputs.askd <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    ' meanTerm and firstTerm raise a ratio-weighted mean expression to KV(8).
                    ' secondTerm and thirdTerm divide askc² and NullRatio²·askb² by M·M·(M −
                    ' KV(0)). crossTerm is subtracted from their sum.
                    meanTerm = (inputs.R1 * inputs.asjz + inputs.askc / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    GoTo L1
L0:
                    termState = termState Xor ConstantTable2.ConstantHashValue(218)
                    Select Case termState
                        Case -182
                            testType = binaryInputs.Sides
                            termState = -28
                            GoTo L0
                        Case -181
                            secondTerm = inputs.askc * inputs.askc / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                            termState = -5
                            GoTo L0
                        Case -180
                            firstTerm = inputs.NullRatio * inputs.NullRatio * (inputs.asjz + inputs.askb / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                            termState = TrialBoundsThree.GetCaseValue(103)
                            GoTo L0
                        Case -179
                            Math.Sqrt(Math.Abs(varianceSum))
                            termState = -6
                            GoTo L0
                        Case -178
                            ' Sides − CH(1) selects the formula: 0 goes to L2 (upper one-sided), 1
                            ' to L5 (lower one-sided) and 2 to L6 (two-sided). Any other value
                            ' continues the term loop, and since only those three paths write
                            ' CalculatedPower, it stays KV(9).
                            Select Case testType - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    GoTo L2
                                Case 1
                                    GoTo L5
                                Case 2
                                    GoTo L6
                            End Select
                            termState = -7
                            GoTo L0
                        Case -177
                            varianceSum = ConstantTable2.ConstantKeyValue(8) * (meanTerm + firstTerm + secondTerm + thirdTerm - crossTerm)
                            termState = -25
                            GoTo L0
                        Case -176
                            ' shift is (R1 − NullRatio)·asjz divided by the standard error
                            ' sqrt(|varianceSum/degreesFreedom|). Abs keeps the square root
                            ' defined even if varianceSum or degreesFreedom makes the quotient
                            ' negative.
                            shift = (inputs.R1 - inputs.NullRatio) * inputs.asjz / Math.Sqrt(Math.Abs(varianceSum / degreesFreedom))
                            termState = -32
                            GoTo L0
                        Case -175
                            thirdTerm = inputs.NullRatio * inputs.NullRatio * inputs.askb * inputs.askb / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                            termState = -8
                            GoTo L0
                        Case -174
                            crossTerm = ConstantTable2.ConstantKeyValue(8) * inputs.NullRatio * inputs.R1 * inputs.asjz * inputs.asjz * inputs.askd * inputs.askd
                            termState = -27
                            GoTo L0
                        Case -173
                            Return
                    End Select
L1:
                    termState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                    GoTo L0
L2:
                    ' For the upper one-sided test, power is KV(0) − Φ(z − shift), where z is the
                    ' normal quantile of KV(0) − Alpha. A larger positive shift gives more power.
                    argument = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                    GoTo L4
L3:
                    singleState = singleState Xor ConstantTable2.ConstantHashValue(633)
                    Select Case singleState
                        Case 171
                            zValue = ApproximationMath.StandardNormalQuantile(argument)
                            singleState = 27
                            GoTo L3
                        Case 172
                            argument = zValue - shift
                            oneSided = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(argument)
                            singleState = 26
                            GoTo L3
                        Case 173
                            inputs.CalculatedPower = oneSided
                            singleState = 25
                            GoTo L3
                        Case 174
                            Return
                    End Select
L4:
                    singleState = ConstantTable2.ConstantHashValue(30)
                    GoTo L3
L5:
                    ' For the lower one-sided test, power is Φ(quantile(Alpha) − shift). It rises
                    ' as shift becomes more negative.
                    argument = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - shift
                    tailValue = ApproximationMath.StandardNormalCdf(argument)
                    inputs.CalculatedPower = tailValue
                    Return
L6:
                    ' For the two-sided test, Alpha is divided by KV(8) between the two tails.
                    ' zLower is the quantile of that share and zUpper the quantile of KV(0) minus
                    ' it. The lower and upper tail probabilities are added at L9.
                    argument = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                    GoTo L8
L7:
                    doubleState = doubleState Xor ConstantTable2.ConstantHashValue(191)
                    Select Case doubleState
                        Case 173
                            argument = zUpper - shift
                            upperTail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(argument)
                            doubleState = 4
                            GoTo L7
                        Case 174
                            lowerTail = ApproximationMath.StandardNormalCdf(argument)
                            doubleState = ConstantTable2.ConstantHashValue(88)
                            GoTo L7
                        Case 175
                            Dim zLower As Double = ApproximationMath.StandardNormalQuantile(argument)
                            argument = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                            zUpper = ApproximationMath.StandardNormalQuantile(argument)
                            argument = zLower - shift
                            doubleState = 26
                            GoTo L7
                        Case 176
                            GoTo L9
                    End Select
L8:
                    doubleState = ConstantTable2.ConstantHashValue(458)
                    GoTo L7
L9:
                    inputs.CalculatedPower = lowerTail + upperTail
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds target as a reordered copy of source: position i receives source(indexes(i)) for each
    ''' i from CH(0) through count. ReDim without Preserve discards any earlier contents of target
    ''' on every call. indexes must have an entry at each of those positions, and each entry must be
    ''' a valid index into source. Otherwise the array access throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub MapLabels(
                     ByVal count As Integer,
                     ByVal source As String(),
                     ByVal indexes As Integer(),
                     ByRef target As String())
        Dim lastIndex As Integer = 0
        Dim index As Integer = 0
        Dim loopState As Integer
        Dim branchState As Integer
        Dim route As Integer
        ReDim target(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        loopState = loopState Xor ConstantTable2.ConstantHashValue(53)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(50)
        GoTo L3
L2:
        route = route Xor ConstantTable2.ConstantHashValue(637)
        Select Case route
            Case 175
                GoTo L4
            Case 176
                Select Case branchState
                    Case -175
                        GoTo L5
                    Case -174
                        GoTo L6
                    Case -173
                        GoTo L7
                End Select
                route = 23
                GoTo L2
            Case 177
                GoTo L1
        End Select
L3:
        route = ConstantTable2.ConstantHashValue(24)
        GoTo L2
L4:
        branchState = TrialBoundsThree.GetCaseValue(97)
        route = 9
        GoTo L2
L5:
        ' These loopState steps set lastIndex to count and index to CH(0) before the copy loop
        ' runs. A value that matches no case reroutes through L1 and the route loop.
        Select Case loopState
            Case 175
                lastIndex = count
                loopState = 30
                GoTo L0
            Case 176
                index = ConstantTable2.ConstantHashValue(0)
                loopState = 31
                GoTo L0
            Case 177
                ' lastIndex is inclusive, so the loop writes count − CH(0) + 1 entries, reading
                ' indexes in order from CH(0).
                Do While index <= lastIndex
                    target(index) = source(indexes(index))
                    index = index + ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                branchState = -2
                GoTo L1
        End Select
L6:
        loopState = ConstantTable2.ConstantHashValue(1)
        branchState = -1
        GoTo L1
L7:
        GoTo L0
    End Sub

    Private Enum InputField As Integer
        Unset = 0
        Flag = 1
        Ratio1 = 2
        Third = 3
        Multiplier = 4
        Alpha = 5
        Power = 6
        SampleSize1 = 7
        Stage = 8
        Ninth = 9
        Tenth = 10
        Eleventh = 11
        Twelfth = 12
        Thirteenth = 13
        Ratio = 14
    End Enum

End Module
