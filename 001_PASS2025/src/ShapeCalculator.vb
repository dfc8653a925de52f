''' <summary>
''' Copies one design's parameters from a column of a two-dimensional table into a RiskInputs
''' record, derives the group sizes from an allocation code, and computes CalculatedPower from the
''' result. ReadInputs must run first, since ComputePower reads the copied fields and sizes and
''' resets the CalculatedPower value that ReadInputs copies in. Both routines set NullRatio to
''' ConstantKeyValue(0), so no table row feeds it. The routines share state only through the
''' RiskInputs argument passed ByRef. MapLabels separately builds a label array reordered through an
''' index array. Every routine is driven by XOR-stepped stage variables dispatched through Select
''' Case.
''' </summary>
Module ShapeCalculator

    ''' <summary>
    ''' Members take the default values 0 through 14 in declared order: Radius is 2, Modulus 4,
    ''' Alpha 5, Power 6, Width 7 and Ratio 14. Reordering a member shifts every later value.
    ''' </summary>
    Private Enum ParameterSlot

        Slot0

        Slot1

        Radius

        Slot3

        Modulus

        Alpha

        Power

        Width

        Slot8

        Slot9

        Slot10

        Slot11

        Slot12

        Slot13

        Ratio

    End Enum

    ''' <summary>
    ''' Copies one design's parameters from column column of values into inputs. It then sets the
    ''' group sizes N1 and N2 and the total N by the allocation code.
    ''' ConstantTable2.ConstantHashValue gives each field's row. designIndex and optionIndex are not
    ''' read here.
    ''' </summary>
    Private Sub ReadInputs(ByRef designIndex As Integer, ByRef optionIndex As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        ' mode starts at 0, inside the accepted range. The stage that copies inputs.Allocation
        ' into it must run before the range test, or an out-of-range code would pass as code 0.
        Dim mode As Integer = 0
        ' firstSize stays 0 until a stage in the sizing loop copies N1 into it. The comparison in
        ' that loop depends on that copy running first.
        Dim firstSize As Double = 0
        Dim temp As Double = 0
        Dim rounded, scaled As Double

        ' Allocation is stored before the loop because one stage reads it back into mode. The
        ' caller also sees the code in inputs afterwards.
        inputs.Allocation = allocation

        ' Each pass XORs stage with ConstantHashValue(61) and runs the matching case, so a target
        ' written in a case leads to a different label once it is XORed. An unmatched value
        ' restarts from SelectConstant(71). The order of the copies follows only from these
        ' numbers.
        Dim stage As Integer = SampleSizeCalculator2.SelectConstant(71)
        Do
            stage = stage Xor ConstantTable2.ConstantHashValue(61)
            Select Case stage
                Case -180
                    ' Every copy indexes values as (row, column). A row or column outside the
                    ' array's bounds raises IndexOutOfRangeException, and later copies are
                    ' skipped.
                    inputs.asjz = values(ConstantTable2.ConstantHashValue(12), column)
                    stage = -25
                Case -179
                    ' CalculatedPower and askf are both read from table row ConstantHashValue(8).
                    inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
                    stage = -32
                Case -178
                    inputs.askd = values(ConstantTable2.ConstantHashValue(3), column)
                    stage = -28
                Case -177
                    ' NullRatio gets a fixed key value here, not a table entry.
                    inputs.NullRatio = ConstantTable2.ConstantKeyValue(0)
                    stage = -29
                Case -176
                    inputs.askc = values(ConstantTable2.ConstantHashValue(25), column)
                    stage = -1
                Case -175
                    inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
                    stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                Case -174
                    inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
                    stage = -3
                Case -173
                    inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
                    stage = -2
                Case -172
                    ' Exit Do is the only path to the size derivation, and only codes 0 to 14 take
                    ' it. Any other code moves the stage on, so no sizes are derived for it.
                    Select Case mode
                        Case 0 To 14
                            Exit Do
                        Case Else
                            stage = -23
                    End Select
                Case -171
                    inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
                    stage = -4
                Case -170
                    inputs.askb = values(ConstantTable2.ConstantHashValue(4), column)
                    stage = -31
                Case -169
                    ' Only this stage fills mode. Both the range test and the Select after the
                    ' loop read mode rather than inputs.Allocation.
                    mode = inputs.Allocation
                    stage = -27
                Case -168
                    ' Returning here skips the size derivation, so N1, N2, N and the ratio fields
                    ' keep the caller's values.
                    Return
                Case Else
                    stage = SampleSizeCalculator2.SelectConstant(71)
            End Select
        Loop

        ' The allocation code picks how N1, N2 and N are derived. Codes in 0 to 14 that are not
        ' listed here leave them untouched.
        Select Case mode
            ' Both sizes come from the table, each rounded and raised to at least
            ' ConstantKeyValue(0). For example, 20 and 30, both above the floor, give N = 50.
            Case 1, 11, 12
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

            ' N1 comes from the table. EnteredRatio, read from row ConstantHashValue(24), is the
            ' multiplier that sizes the second group.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                ' The floor is applied before firstSize copies N1, so the equality test and the
                ' ratio division both use the floored value.
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' EnteredRatio stays in inputs next to AchievedRatio, so the requested and
                ' achieved ratios can be compared after rounding.
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)

                ' The sizing loop uses the XOR dispatch with ConstantHashValue(191) from
                ' ConstantHashValue(458). A stage copies N1 into firstSize, and the test on it
                ' decides whether the loop sets the fixed split or exits to the general formula.
                Dim sizeStage As Integer = ConstantTable2.ConstantHashValue(458)
                ' A first size equal to ConstantKeyValue(5) is handled inside this loop, which
                ' sets N1, N2 and AchievedRatio to that value and returns. Only a different firstSize
                ' leaves through Exit Do.
                Do
                    sizeStage = sizeStage Xor ConstantTable2.ConstantHashValue(191)
                    Select Case sizeStage
                        Case 172
                            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                            sizeStage = 25
                        Case 173
                            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                            sizeStage = 4
                        Case 174
                            ' The comparison is an exact Double equality, so only a floored N1
                            ' equal to ConstantKeyValue(5) stays in the loop.
                            If firstSize <> ConstantTable2.ConstantKeyValue(5) Then
                                Exit Do
                            End If
                            sizeStage = 24
                        Case 175
                            firstSize = inputs.N1
                            sizeStage = 26
                        Case 176
                            inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                            sizeStage = 5
                        Case 177
                            ' On the fixed path N is formed here from the two fixed sizes, and the
                            ' code after the loop is skipped.
                            inputs.N = inputs.N1 + inputs.N2
                            Return
                        Case Else
                            sizeStage = ConstantTable2.ConstantHashValue(458)
                    End Select
                Loop

                ' In the general case N2 = |round(N1 * EnteredRatio)| and AchievedRatio is the achieved ratio
                ' N2 / N1. For example, N1 = 20 and EnteredRatio = 1.5 give N2 = 30, AchievedRatio = 1.5
                ' and N = 50. A product that doesn't round evenly leaves AchievedRatio different from
                ' EnteredRatio.
                temp = inputs.N1 * inputs.EnteredRatio
                ' Math.Abs keeps N2 non-negative when EnteredRatio is negative.
                inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                ' The floor follows Math.Abs, so N2 ends at least ConstantKeyValue(0).
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' AchievedRatio divides by the floored N1. For example, N1 = 20 and EnteredRatio =
                ' 1.52 give a product of 30.4, which rounds to N2 = 30, so AchievedRatio is 1.5.
                inputs.AchievedRatio = inputs.N2 / inputs.N1
                ' N is recomputed from the final sizes, so a later change to either size needs
                ' this sum again.
                inputs.N = inputs.N1 + inputs.N2
                Return

            Case 3, 14
                ' Here the table gives the total N. The first group takes the share EnteredPercentN1 of it,
                ' and N2 is the remainder.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))

                ' This loop uses the XOR dispatch with ConstantHashValue(50). It reads
                ' EnteredPercentN1 and copies N into temp. temp is 0 from its declaration until
                ' that copy runs, so the copy must come before the test.
                Dim splitStage As Integer = ConstantTable2.ConstantHashValue(2)
                ' A total equal to ConstantKeyValue(5) sets N1, N2 and AchievedPercentN1 to that value and
                ' returns inside this loop. Any other total leaves through Exit Do.
                Do
                    splitStage = splitStage Xor ConstantTable2.ConstantHashValue(50)
                    Select Case splitStage
                        Case 172
                            inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = 30
                        Case 173
                            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = 0
                        Case 174
                            inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                            splitStage = 3
                        Case 175
                            temp = inputs.N
                            splitStage = 29
                        Case 176
                            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = 1
                        Case 177
                            ' Only a total other than ConstantKeyValue(5) exits the loop. That
                            ' total sets fixed values inside the loop and returns from it.
                            If temp <> ConstantTable2.ConstantKeyValue(5) Then
                                Exit Do
                            End If
                            splitStage = 28
                        Case 178
                            Return
                        Case Else
                            splitStage = ConstantTable2.ConstantHashValue(2)
                    End Select
                Loop

                ' Totals equal to ConstantKeyValue(0) or ConstantKeyValue(8) skip the proportional
                ' formula and return fixed values, so the division by N below never sees them. For
                ' the first, EnteredPercentN1 against ConstantKeyValue(6) picks between two
                ' mirror-image assignments.
                If temp = ConstantTable2.ConstantKeyValue(0) Then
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
                ' This total ignores EnteredPercentN1, so the returned percent does not reflect
                ' what was entered.
                If temp = ConstantTable2.ConstantKeyValue(8) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                    Return
                End If
                ' N1 = round(N * EnteredPercentN1 / ConstantKeyValue(10)), where N is the table value without
                ' rounding.
                scaled = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                ' For example, N = 50 with a scaled share of exactly 20 gives N1 = 20 and N2 = 30.
                ' AchievedPercentN1 is then 20 / 50 * ConstantKeyValue(10), provided 20 is not
                ' below ConstantKeyValue(0).
                rounded = NumericHelpers.RoundHalfAway(scaled)
                ' The rounded value goes through RoundHalfAway again before Math.Abs. A negative
                ' share from a negative EnteredPercentN1 therefore becomes a positive N1.
                inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Math.Abs keeps N2 non-negative even when N1 exceeds N.
                inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                ' AchievedPercentN1 is recomputed from the rounded N1. It therefore matches EnteredPercentN1 only when N *
                ' EnteredPercentN1 / ConstantKeyValue(10) is already whole and was not raised to the floor.
                inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
        End Select
    End Sub

    ''' <summary>
    ''' Computes power into inputs.CalculatedPower from the fields ReadInputs filled. It uses normal
    ''' approximations, and binaryInputs.Sides picks the form of the test.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef binaryInputs As PassStructures.BinaryInputSet)
        ' These locals are set in one stage and read in later ones, so they live outside the loop.
        ' Each is 0 until its stage runs.
        Dim term2, term3, term4, term5, variance, shift As Double
        Dim sides As Integer
        Dim lowerQuantile, lowerTail, upperQuantile, upperTail, lowerPart As Double

        ' This is set first so that every early exit, including a failed check, leaves CalculatedPower at
        ' ConstantKeyValue(9).
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' totalDf is the combined size less ConstantKeyValue(8). It divides the variance inside
        ' shift, and the checks require it to be at least ConstantKeyValue(0).
        Dim totalDf As Double = inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)
        ' NullRatio is fixed here, so the first condition and every term below use this value whatever
        ' the caller stored.
        inputs.NullRatio = ConstantTable2.ConstantKeyValue(0)
        ' The terms below divide by M, by M - ConstantKeyValue(0) and by totalDf, and these checks
        ' bound those and the other factors first. If any check fails, the routine ends with CalculatedPower
        ' unchanged.
        If inputs.NullRatio > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso totalDf >= ConstantTable2.ConstantKeyValue(0) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.asjz > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askb > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askc > ConstantTable2.ConstantKeyValue(5) Then
            Dim rangeFlag As Integer
            ' Each askd comparison becomes 0 or 1 and is matched against ConstantHashValue(0),
            ' with And evaluating both. rangeFlag is 0 only when both match. Otherwise the routine
            ' ends with CalculatedPower at its initial value.
            If If(Not (inputs.askd >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (inputs.askd <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                rangeFlag = 0
            Else
                rangeFlag = 1
            End If
            If rangeFlag = 0 Then
                ' term1 is formed before the stage loop, so it is available to the variance stage
                ' whenever that stage runs.
                Dim term1 As Double = (inputs.R1 * inputs.asjz + inputs.askc / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                Dim z As Double

                ' The other terms, sides, the variance and shift each get a stage here. variance
                ' needs all five terms and shift needs variance. A stage target that moves a step
                ' ahead of its inputs would use 0 for them.
                Dim stage As Integer = ConstantTable2.ConstantHashValue(6)
                Do
                    stage = stage Xor ConstantTable2.ConstantHashValue(50)
                    Select Case stage
                        Case 170
                            ' shift scales R1 - NullRatio by asjz over the square root of
                            ' |variance / totalDf|. The absolute value keeps the square root
                            ' defined when the variance comes out negative.
                            shift = (inputs.R1 - inputs.NullRatio) * inputs.asjz / Math.Sqrt(Math.Abs(variance / totalDf))
                            stage = ConstantTable2.ConstantHashValue(12)
                        Case 171
                            ' Because NullRatio was forced to ConstantKeyValue(0), term2, term4
                            ' and term5 all scale by that fixed value rather than a table entry.
                            term2 = inputs.NullRatio * inputs.NullRatio * (inputs.asjz + inputs.askb / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                            stage = 29
                        Case 172
                            ' term4 shares term3's denominator M^2 (M - ConstantKeyValue(0)),
                            ' which the M bound checked earlier keeps away from M =
                            ' ConstantKeyValue(0).
                            term4 = inputs.NullRatio * inputs.NullRatio * inputs.askb * inputs.askb / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                            stage = 1
                        Case 173
                            ' term5 is the only term subtracted in the variance, and it is 0 when
                            ' askd is 0.
                            term5 = ConstantTable2.ConstantKeyValue(8) * inputs.NullRatio * inputs.R1 * inputs.asjz * inputs.asjz * inputs.askd * inputs.askd
                            stage = 28
                        Case 174
                            ' The offset ConstantHashValue(1) maps Sides onto the forms 0, 1 and
                            ' 2. Any other value sends the stage on without a result.
                            Select Case sides - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    z = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                                    ' This loop takes the quantile at ConstantKeyValue(0) - Alpha
                                    ' and forms lowerTail as ConstantKeyValue(0) minus the CDF at
                                    ' that quantile less shift, then stores it. The store must
                                    ' follow the lowerTail step, or it writes 0.
                                    Dim tailStage As Integer = TrialBoundsThree.GetCaseValue(97)
                                    Do
                                        tailStage = tailStage Xor ConstantTable2.ConstantHashValue(53)
                                        Select Case tailStage
                                            Case -174
                                                inputs.CalculatedPower = lowerTail
                                                tailStage = -5
                                            Case -173
                                                lowerQuantile = ApproximationMath.StandardNormalQuantile(z)
                                                tailStage = -6
                                            Case -172
                                                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                                                z = lowerQuantile - shift
                                                lowerTail = origin - ApproximationMath.StandardNormalCdf(z)
                                                tailStage = TrialBoundsThree.GetCaseValue(87)
                                            Case -171
                                                Return
                                            Case Else
                                                tailStage = TrialBoundsThree.GetCaseValue(97)
                                        End Select
                                    Loop
                                Case 1
                                    z = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - shift
                                    ' Unlike the other two forms, this one stores the CDF value
                                    ' itself rather than ConstantKeyValue(0) minus it.
                                    Dim power As Double = ApproximationMath.StandardNormalCdf(z)
                                    inputs.CalculatedPower = power
                                    Return
                                Case 2
                                    ' Alpha is divided by ConstantKeyValue(8) for each of two
                                    ' critical values, and CalculatedPower becomes the sum of the two tail
                                    ' parts.
                                    z = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    ' z enters as Alpha / ConstantKeyValue(8) and is overwritten
                                    ' inside the loop. Which value upperTail's CDF call receives
                                    ' depends on whether its stage runs before or after z is
                                    ' replaced.
                                    Dim splitStage As Integer = ConstantTable2.ConstantHashValue(0)
                                    Do
                                        splitStage = splitStage Xor ConstantTable2.ConstantHashValue(678)
                                        Select Case splitStage
                                            Case 180
                                                upperTail = ApproximationMath.StandardNormalCdf(z)
                                                splitStage = 3
                                            Case 181
                                                ' lowerBound keeps the quantile at the halved Alpha
                                                ' before z is reused for the upper point.
                                                Dim lowerBound As Double = ApproximationMath.StandardNormalQuantile(z)
                                                z = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                                upperQuantile = ApproximationMath.StandardNormalQuantile(z)
                                                z = lowerBound - shift
                                                splitStage = 1
                                            Case 182
                                                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                                                z = upperQuantile - shift
                                                ' lowerPart is the upper tail beyond the shifted
                                                ' upper quantile, in the same form as the one-sided
                                                ' upper branch.
                                                lowerPart = origin - ApproximationMath.StandardNormalCdf(z)
                                                splitStage = ConstantTable2.ConstantHashValue(2)
                                            Case 183
                                                Exit Do
                                            Case Else
                                                splitStage = ConstantTable2.ConstantHashValue(0)
                                        End Select
                                    Loop
                                    ' The loop leaves only through Exit Do, and power is the sum
                                    ' of the two parts computed inside it.
                                    inputs.CalculatedPower = upperTail + lowerPart
                                    Return
                                Case Else
                                    ' An unmatched form leaves CalculatedPower at its initial
                                    ' value and sends control back into the stage loop.
                                    stage = 31
                            End Select
                        Case 175
                            ' sides is 0 until this stage runs, so the form test must come after
                            ' it.
                            sides = binaryInputs.Sides
                            stage = 2
                        Case 176
                            ' variance is ConstantKeyValue(8) times term1 + term2 + term3 + term4
                            ' - term5, and it can be negative.
                            variance = ConstantTable2.ConstantKeyValue(8) * (term1 + term2 + term3 + term4 - term5)
                            stage = 30
                        Case 177
                            term3 = inputs.askc * inputs.askc / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                            stage = 0
                        Case 178
                            ' This stage only redirects and sets no value.
                            stage = 6
                        Case 179
                            ' Reaching this stage ends the routine without a new power value.
                            Return
                        Case Else
                            stage = ConstantTable2.ConstantHashValue(6)
                    End Select
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills result so that result(i) = labels(order(i)) for each index the copy loop covers. For
    ''' example, when it covers 0 to 2, labels {"a","b","c"} with order {2, 0, 1} give
    ''' {"c","a","b"}. result is replaced by a new array, so its earlier contents are not kept.
    ''' </summary>
    Private Sub MapLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer = 0
        Dim index As Integer = 0
        ' The upper bound is count + ConstantHashValue(1) - 1, and the copy loop writes up to
        ' index count, so result must reach that index.
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)

        ' stage is XORed with ConstantHashValue(53) on each pass, routeStage chooses a branch
        ' within one stage, and rowStage chooses the step inside that branch.
        Dim rowStage As Integer = SampleSizeCalculator2.SelectConstant(73)
        Dim routeStage As Integer = 2
        routeStage = routeStage Xor ConstantTable2.ConstantHashValue(636)
        Dim stage As Integer = SampleSizeCalculator2.SelectConstant(78)
        Do
            stage = stage Xor ConstantTable2.ConstantHashValue(53)
            Select Case stage
                Case -170
                    routeStage = ConstantTable2.ConstantHashValue(1)
                    stage = -10
                Case -169
                    Select Case routeStage
                        Case 176
                            rowStage = SampleSizeCalculator2.SelectConstant(73)
                            routeStage = 2
                            routeStage = routeStage Xor ConstantTable2.ConstantHashValue(636)
                            stage = SampleSizeCalculator2.SelectConstant(78)
                        Case 177
                            Select Case rowStage
                                Case -176
                                    ' index and lastIndex both start at 0. This step and the one
                                    ' setting lastIndex to count must precede the copy step for
                                    ' the whole range to be copied.
                                    index = ConstantTable2.ConstantHashValue(0)
                                    rowStage = -25
                                    rowStage = rowStage Xor ConstantTable2.ConstantHashValue(678)
                                    routeStage = ConstantTable2.ConstantHashValue(1)
                                    stage = -10
                                Case -175
                                    lastIndex = count
                                    rowStage = -27
                                    rowStage = rowStage Xor ConstantTable2.ConstantHashValue(678)
                                    routeStage = ConstantTable2.ConstantHashValue(1)
                                    stage = -10
                                Case -174
                                    ' order needs entries up to count, and each of those entries
                                    ' must be a valid labels index. index advances by
                                    ' ConstantHashValue(1).
                                    Do While index <= lastIndex
                                        result(index) = labels(order(index))
                                        index += ConstantTable2.ConstantHashValue(1)
                                    Loop
                                    ' This is the routine's only Return. Every other branch just
                                    ' rewrites the stage variables.
                                    Return
                                Case Else
                                    routeStage = 0
                                    routeStage = routeStage Xor ConstantTable2.ConstantHashValue(636)
                                    stage = SampleSizeCalculator2.SelectConstant(78)
                            End Select
                        Case 178
                            rowStage = rowStage Xor ConstantTable2.ConstantHashValue(678)
                            routeStage = ConstantTable2.ConstantHashValue(1)
                            stage = -10
                        Case Else
                            stage = -8
                    End Select
                Case -168
                    routeStage = routeStage Xor ConstantTable2.ConstantHashValue(636)
                    stage = SampleSizeCalculator2.SelectConstant(78)
                Case Else
                    stage = SampleSizeCalculator2.SelectConstant(78)
            End Select
        Loop
    End Sub

End Module
