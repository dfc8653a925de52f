''' <summary>
''' Copies one design's parameters from a column of a two-dimensional table into a RiskInputs
''' record, derives the group sizes from an allocation code, and turns those fields into a
''' probability stored in CalculatedPower. ReadInputs must run before ComputePower, because
''' ComputePower reads N1, N2, M, R1, NullRatio, Alpha and the other copied fields. ReadInputs also
''' copies a table value into CalculatedPower, and ComputePower resets that value first. The two
''' routines share state only through the RiskInputs argument passed ByRef. MapLabels separately
''' fills a label array reordered through an index array. Each routine steps a stage variable that
''' is XORed with a table constant on every pass and dispatched through Select Case.
''' </summary>
Module AlternateShapeCalculator

    ''' <summary>
    ''' Members take the default values 0 through 14 in declared order: Radius is 2, Modulus 4,
    ''' Alpha 5, Power 6, Width 7 and Ratio 14. Inserting or reordering a member shifts every later
    ''' value.
    ''' </summary>
    Private Enum SlotIndex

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
    ''' Copies one design's parameters from column column of values into inputs, then derives N1,
    ''' N2 and N by the allocation code. ConstantTable2.ConstantHashValue gives each field's row.
    ''' designIndex and optionIndex are not read.
    ''' </summary>
    Private Sub ReadInputs(ByRef designIndex As Integer, ByRef optionIndex As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        ' mode starts at 0, which lies inside the accepted 0 to 14 range. The stage that copies
        ' inputs.Allocation into it must therefore run before the range test, or an out-of-range
        ' code would be handled as code 0.
        Dim mode As Integer = 0
        Dim temp As Double = 0
        ' These hold intermediate values for the group-size derivation after the stage loop and
        ' are not read inside it.
        Dim firstSize, rounded, scaled As Double

        ' Allocation is stored before the loop because one stage reads it back into mode. The
        ' caller also sees the code in inputs afterwards.
        inputs.Allocation = allocation

        ' Each pass XORs stage with ConstantHashValue(208) and runs the case that matches the
        ' result. A target written in a case therefore leads to a different label once it is XORed
        ' on the next pass. A value with no case sends control back to the start value. The order
        ' of the field copies is fixed only by these numbers.
        Dim stage As Integer = ConstantTable2.ConstantHashValue(7)
        Do
            stage = stage Xor ConstantTable2.ConstantHashValue(208)
            Select Case stage
                Case 179
                    ' CalculatedPower and askf both come from table row ConstantHashValue(8).
                    inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
                    stage = 10
                Case 180
                    ' Every copy indexes values as (row, column). A row or column outside the
                    ' array's bounds raises IndexOutOfRangeException, and nothing after that copy
                    ' is stored.
                    inputs.askb = values(ConstantTable2.ConstantHashValue(4), column)
                    stage = 8
                Case 181
                    ' Only this copy puts the allocation code into mode. The range test and the
                    ' Select after the loop both read mode, not inputs.Allocation.
                    mode = inputs.Allocation
                    stage = 9
                Case 182
                    inputs.asjz = values(ConstantTable2.ConstantHashValue(12), column)
                    stage = 7
                Case 183
                    inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
                    stage = 14
                Case 184
                    inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
                    stage = 0
                Case 185
                    inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
                    stage = 6
                Case 186
                    ' Exit Do is the only way to reach the group-size code below, and it is taken
                    ' only for codes 0 to 14. Any other code moves the stage on instead, so the
                    ' sizes are never derived for it.
                    Select Case mode
                        Case 0 To 14
                            Exit Do
                        Case Else
                            stage = 12
                    End Select
                Case 187
                    inputs.askc = values(ConstantTable2.ConstantHashValue(25), column)
                    stage = 15
                Case 188
                    inputs.askd = values(ConstantTable2.ConstantHashValue(3), column)
                    stage = 11
                Case 189
                    ' NullRatio is taken from table row ConstantHashValue(1), and ComputePower tests it
                    ' before anything else.
                    inputs.NullRatio = values(ConstantTable2.ConstantHashValue(1), column)
                    stage = ConstantTable2.ConstantHashValue(48)
                Case 190
                    inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
                    stage = 5
                Case 191
                    ' Leaving here returns without touching N1, N2, N or the ratio fields, so they
                    ' keep whatever the caller passed in.
                    Return
                Case Else
                    ' An unmatched stage restarts the dispatch from its initial value rather than
                    ' failing.
                    stage = ConstantTable2.ConstantHashValue(7)
            End Select
        Loop

        ' Codes in 0 to 14 that are not listed below leave N1, N2 and N as they were.
        Select Case mode
            ' Both group sizes come straight from the table. Each is rounded and then raised to at
            ' least ConstantKeyValue(0), so in these modes N is never read from the table.
            Case 1, 11, 12
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' N is the sum after flooring. For example, table values 20 and 30, both at or
                ' above the floor, give N = 50.
                inputs.N = inputs.N1 + inputs.N2
                Return

            Case 0, 2, 10, 13
                ' The table gives N1, and EnteredRatio from row ConstantHashValue(24) scales it into the
                ' second group's size.
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                ' The floor is applied before firstSize is taken. The comparison with
                ' ConstantKeyValue(5) and the ratio division below therefore both see the floored
                ' N1.
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' EnteredRatio is kept in inputs next to AchievedRatio, so a caller can compare
                ' the requested ratio with the one the rounded sizes give.
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                firstSize = inputs.N1
                ' Three first sizes get fixed splits. For N1 equal to ConstantKeyValue(0), the
                ' sign of EnteredRatio chooses between two of them.
                If firstSize = ConstantTable2.ConstantKeyValue(5) Then
                    ' The equality test on a Double is exact. Only a floored N1 that equals
                    ' ConstantKeyValue(5) takes this branch, and all three fields then get that
                    ' same value.
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' In the general case N2 = |round(N1 * EnteredRatio)| and AchievedRatio = N2 / N1 is the
                    ' ratio actually achieved. For example, N1 = 20 and EnteredRatio = 1.5 give N2 = 30,
                    ' AchievedRatio = 1.5 and N = 50.
                    temp = inputs.N1 * inputs.EnteredRatio
                    ' Math.Abs keeps N2 non-negative for a negative EnteredRatio.
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                    ' The floor follows Math.Abs, so N2 ends at least ConstantKeyValue(0) whatever
                    ' the sign or size of the product.
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    ' AchievedRatio divides by the floored N1. For example, N1 = 20 and
                    ' EnteredRatio = 1.52 give a product of 30.4, which rounds to N2 = 30, so
                    ' AchievedRatio comes back as 1.5 rather than 1.52.
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                ' N is recomputed from the final N1 and N2 in both branches. Any later change to
                ' either size must be followed by this sum.
                inputs.N = inputs.N1 + inputs.N2
                Return

            Case 3, 14
                ' The table gives the total N here. The first group gets the share EnteredPercentN1 of it, and
                ' N2 takes what is left.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))

                ' This loop uses the same XOR dispatch with ConstantHashValue(50). It reads
                ' EnteredPercentN1 and copies N into temp. The copy must run before the comparison
                ' stage, because temp is still 0 from its declaration if the test comes first.
                Dim splitStage As Integer = ConstantTable2.ConstantHashValue(12)
                ' A total equal to ConstantKeyValue(5) sets N1, N2 and AchievedPercentN1 to that value and
                ' returns within this loop. Only other totals leave through Exit Do.
                Do
                    splitStage = splitStage Xor ConstantTable2.ConstantHashValue(50)
                    Select Case splitStage
                        Case 173
                            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = 2
                        Case 174
                            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = ConstantTable2.ConstantHashValue(107)
                        Case 175
                            inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                            splitStage = 28
                        Case 176
                            temp = inputs.N
                            splitStage = 29
                        Case 177
                            ' Only a total different from ConstantKeyValue(5) leaves the loop. For
                            ' that total, the sizes and percent are set inside the loop and the
                            ' routine returns from one of its cases.
                            If temp <> ConstantTable2.ConstantKeyValue(5) Then
                                Exit Do
                            End If
                            splitStage = 1
                        Case 178
                            inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                            splitStage = 31
                        Case 179
                            Return
                        Case Else
                            splitStage = ConstantTable2.ConstantHashValue(12)
                    End Select
                Loop

                ' Totals equal to ConstantKeyValue(0) or ConstantKeyValue(8) bypass the
                ' proportional formula and return fixed sizes and percents, so they never reach
                ' the division by N further down. For the first of these, the threshold
                ' ConstantKeyValue(6) on EnteredPercentN1 chooses between two mirror-image
                ' assignments.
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
                ' This total ignores EnteredPercentN1 entirely, so the returned percent does not
                ' depend on what was entered.
                If temp = ConstantTable2.ConstantKeyValue(8) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                    Return
                End If
                ' N1 = round(N * EnteredPercentN1 / ConstantKeyValue(10)), where N is the rounded table
                ' value.
                scaled = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                ' For example, N = 50 with a scaled share of exactly 20 keeps N1 at 20 and gives
                ' N2 = 30. AchievedPercentN1 is then 20 / 50 * ConstantKeyValue(10), provided 20
                ' is not below ConstantKeyValue(0).
                rounded = NumericHelpers.RoundHalfAway(scaled)
                ' The already rounded value passes through RoundHalfAway a second time before
                ' Math.Abs. A negative share from a negative EnteredPercentN1 therefore turns into
                ' a positive N1.
                inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Math.Abs keeps N2 non-negative even when N1 is larger than N.
                inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                ' AchievedPercentN1 is recomputed from the rounded N1. It equals EnteredPercentN1 only when N * EnteredPercentN1 /
                ' ConstantKeyValue(10) was already whole and not floored.
                inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
        End Select
    End Sub

    ''' <summary>
    ''' Computes power into inputs.CalculatedPower with normal approximations. binaryInputs.Sides selects the
    ''' form of the test.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef binaryInputs As PassStructures.BinaryInputSet)
        ' These locals are assigned in separate stage cases and read in later ones, so they are
        ' declared outside the loop. Each starts at 0, which is what a term read before its stage
        ' runs would contribute.
        Dim term2, term3, term4, term5, variance, shift As Double
        Dim sides As Integer
        Dim lowerQuantile, lowerTail, upperQuantile, upperTail, lowerPart As Double

        ' Set before any check, so every early exit leaves CalculatedPower at ConstantKeyValue(9).
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' totalDf is the combined size less ConstantKeyValue(8). It divides the variance when
        ' shift is formed, and the checks below require it to be at least ConstantKeyValue(0).
        Dim totalDf As Double = inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)
        ' NullRatio is tested alone first. If it is not above ConstantKeyValue(5), CalculatedPower keeps its
        ' initial value.
        If inputs.NullRatio > ConstantTable2.ConstantKeyValue(5) Then
            ' The terms below divide by M, by M - ConstantKeyValue(0) and by totalDf, so these
            ' bounds are checked before any arithmetic. Any failure ends the routine with CalculatedPower
            ' unchanged.
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso totalDf >= ConstantTable2.ConstantKeyValue(0) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.asjz > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askb > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.askc > ConstantTable2.ConstantKeyValue(5) Then
                Dim rangeFlag As Integer
                ' Both comparisons are turned into 0 or 1 and matched against
                ' ConstantHashValue(0), and And evaluates both sides. rangeFlag is 0 only when
                ' both results match. Any other outcome ends the routine with CalculatedPower at
                ' its initial value.
                If If(Not (inputs.askd >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (inputs.askd <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    rangeFlag = 0
                Else
                    rangeFlag = 1
                End If
                If rangeFlag = 0 Then
                    ' term1 is computed once, outside the stage loop, so it is ready before any
                    ' stage combines the terms into the variance.
                    Dim term1 As Double = (inputs.R1 * inputs.asjz + inputs.askc / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                    Dim z As Double

                    ' The remaining terms, the variance, sides and shift are each set in their own
                    ' stage. variance needs all five terms and shift needs variance. A change to a
                    ' stage target that moves a step ahead of its inputs would silently use 0 for
                    ' them.
                    Dim stage As Integer = ConstantTable2.ConstantHashValue(66)
                    Do
                        stage = stage Xor ConstantTable2.ConstantHashValue(271)
                        Select Case stage
                            Case 180
                                ' term5 is the only term subtracted in the variance. It is
                                ' proportional to NullRatio and to askd squared, so it adds
                                ' nothing when askd is 0.
                                term5 = ConstantTable2.ConstantKeyValue(8) * inputs.NullRatio * inputs.R1 * inputs.asjz * inputs.asjz * inputs.askd * inputs.askd
                                stage = 25
                            Case 181
                                ' term2 mirrors term1, with asjz and askb/M in place of R1*asjz
                                ' and askc/M, scaled by NullRatio squared.
                                term2 = inputs.NullRatio * inputs.NullRatio * (inputs.asjz + inputs.askb / inputs.M) ^ ConstantTable2.ConstantKeyValue(8)
                                stage = 23
                            Case 182
                                ' variance is ConstantKeyValue(8) times term1 + term2 + term3 +
                                ' term4 - term5. It can come out negative, which is why shift
                                ' takes an absolute value before the square root.
                                variance = ConstantTable2.ConstantKeyValue(8) * (term1 + term2 + term3 + term4 - term5)
                                stage = 21
                            Case 183
                                ' term4 shares the denominator M^2 (M - ConstantKeyValue(0)) with
                                ' term3. It is the NullRatio-squared counterpart of term3, with
                                ' askb in place of askc.
                                term4 = inputs.NullRatio * inputs.NullRatio * inputs.askb * inputs.askb / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                                stage = 27
                            Case 184
                                ' This denominator is zero when M equals ConstantKeyValue(0). The
                                ' earlier check requires M to be at least ConstantKeyValue(8).
                                term3 = inputs.askc * inputs.askc / (inputs.M * inputs.M * (inputs.M - ConstantTable2.ConstantKeyValue(0)))
                                stage = 24
                            Case 185
                                ' The offset ConstantHashValue(1) maps the Sides value onto the
                                ' three forms 0, 1 and 2. A value outside them moves the stage on
                                ' instead of computing a result.
                                Select Case sides - ConstantTable2.ConstantHashValue(1)
                                    Case 0
                                        ' The quantile at ConstantKeyValue(0) - Alpha is shifted,
                                        ' and CalculatedPower becomes ConstantKeyValue(0) minus the tail
                                        ' value there.
                                        z = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                                        ' This loop computes the quantile, then lowerTail from the
                                        ' CDF at the quantile minus shift, and then stores it. The
                                        ' store must run after lowerTail is formed, since
                                        ' lowerTail is 0 until then.
                                        Dim tailStage As Integer = Support.ValueSource.SeedKey(90)
                                        Do
                                            tailStage = tailStage Xor ConstantTable2.ConstantHashValue(271)
                                            Select Case tailStage
                                                Case -171
                                                    lowerQuantile = ApproximationMath.StandardNormalQuantile(z)
                                                    tailStage = -8
                                                Case -170
                                                    inputs.CalculatedPower = lowerTail
                                                    tailStage = -9
                                                Case -169
                                                    Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                                                    z = lowerQuantile - shift
                                                    lowerTail = origin - ApproximationMath.StandardNormalCdf(z)
                                                    tailStage = -7
                                                Case -168
                                                    Return
                                                Case Else
                                                    tailStage = Support.ValueSource.SeedKey(90)
                                            End Select
                                        Loop
                                    Case 1
                                        ' The quantile at Alpha is shifted, and CalculatedPower becomes the
                                        ' tail value there.
                                        z = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - shift
                                        ' Unlike the other two forms, this one stores the CDF
                                        ' value itself rather than ConstantKeyValue(0) minus it.
                                        Dim power As Double = ApproximationMath.StandardNormalCdf(z)
                                        inputs.CalculatedPower = power
                                        Return
                                    Case 2
                                        ' Each of the two critical values uses Alpha divided by
                                        ' ConstantKeyValue(8), and CalculatedPower is the sum of both tail
                                        ' parts.
                                        z = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                        ' z holds Alpha / ConstantKeyValue(8) on entry and is
                                        ' overwritten in these stages. Which value each CDF and
                                        ' quantile call receives therefore depends on the stage
                                        ' order set by the XOR targets. upperTail, in particular,
                                        ' takes whatever z holds when its stage runs.
                                        Dim splitStage As Integer = SampleSizeCalculator2.SelectConstant(84)
                                        Do
                                            splitStage = splitStage Xor ConstantTable2.ConstantHashValue(271)
                                            Select Case splitStage
                                                Case -170
                                                    upperTail = ApproximationMath.StandardNormalCdf(z)
                                                    splitStage = -9
                                                Case -169
                                                    ' lowerBound is the quantile taken from z before z
                                                    ' is replaced by the upper point,
                                                    ' ConstantKeyValue(0) minus the same halved Alpha.
                                                    Dim lowerBound As Double = ApproximationMath.StandardNormalQuantile(z)
                                                    z = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                                    upperQuantile = ApproximationMath.StandardNormalQuantile(z)
                                                    z = lowerBound - shift
                                                    splitStage = -7
                                                Case -168
                                                    Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                                                    z = upperQuantile - shift
                                                    ' lowerPart has the same tail form as the one-sided
                                                    ' branch: ConstantKeyValue(0) minus the CDF at the
                                                    ' upper quantile less shift.
                                                    lowerPart = origin - ApproximationMath.StandardNormalCdf(z)
                                                    splitStage = -10
                                                Case -167
                                                    Exit Do
                                                Case Else
                                                    splitStage = SampleSizeCalculator2.SelectConstant(84)
                                            End Select
                                        Loop
                                        ' Exit Do is the only way out of the loop. The power is
                                        ' the sum of the two parts computed inside it.
                                        inputs.CalculatedPower = upperTail + lowerPart
                                        Return
                                    Case Else
                                        ' An unmatched form leaves CalculatedPower at its initial
                                        ' value and returns control to the stage loop.
                                        stage = 18
                                End Select
                            Case 186
                                ' This case only redirects the stage and sets no value.
                                stage = ConstantTable2.ConstantHashValue(121)
                            Case 187
                                ' sides is 0 until this stage runs, so the form test has to come
                                ' after it.
                                sides = binaryInputs.Sides
                                stage = 22
                            Case 188
                                ' shift scales R1 - NullRatio by asjz over the square root of
                                ' |variance / totalDf|. It is 0 when R1 equals NullRatio.
                                shift = (inputs.R1 - inputs.NullRatio) * inputs.asjz / Math.Sqrt(Math.Abs(variance / totalDf))
                                stage = 20
                            Case 189
                                ' Reaching this stage ends the routine without a new power value.
                                Return
                            Case Else
                                stage = ConstantTable2.ConstantHashValue(66)
                        End Select
                    Loop
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills result with labels picked through order, so result(i) = labels(order(i)) for each
    ''' index the copy loop covers. For example, when it covers 0 to 2, labels {"a","b","c"} and
    ''' order {2, 0, 1} give {"c","a","b"}. result is replaced by a new array, so its earlier
    ''' contents are not kept.
    ''' </summary>
    Private Sub MapLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer = 0
        Dim index As Integer = 0
        ' The upper bound is count + ConstantHashValue(1) - 1, and the copy loop writes up to
        ' index count, so result must reach at least that index.
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)

        ' Three stage variables steer the copy. stage is XORed with ConstantHashValue(681) on each
        ' pass, routeStage picks a branch within one stage, and rowStage picks the step within
        ' that branch.
        Dim rowStage As Integer = Support.ValueSource.SeedKey(80)
        Dim routeStage As Integer = -26
        routeStage = routeStage Xor ConstantTable2.ConstantHashValue(62)
        Dim stage As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        Do
            stage = stage Xor ConstantTable2.ConstantHashValue(681)
            Select Case stage
                Case -177
                    routeStage = SampleSizeCalculator2.SelectConstant(81)
                    stage = -25
                Case -176
                    Select Case routeStage
                        Case -174
                            Select Case rowStage
                                Case -172
                                    ' index and lastIndex both start at 0. This step and the one
                                    ' that sets lastIndex to count must run before the copy step
                                    ' for the full range to be copied.
                                    index = ConstantTable2.ConstantHashValue(0)
                                    rowStage = -4
                                    rowStage = rowStage Xor ConstantTable2.ConstantHashValue(218)
                                    routeStage = SampleSizeCalculator2.SelectConstant(81)
                                    stage = -25
                                Case -171
                                    lastIndex = count
                                    rowStage = -2
                                    rowStage = rowStage Xor ConstantTable2.ConstantHashValue(218)
                                    routeStage = SampleSizeCalculator2.SelectConstant(81)
                                    stage = -25
                                Case -170
                                    ' Each index reads order(index) and then labels at that
                                    ' position. order therefore needs entries up to count, and
                                    ' each entry must be a valid labels index.
                                    Do While index <= lastIndex
                                        result(index) = labels(order(index))
                                        index += ConstantTable2.ConstantHashValue(1)
                                    Loop
                                    ' This is the routine's only Return. Every other branch only
                                    ' rewrites the stage variables.
                                    Return
                                Case Else
                                    routeStage = -31
                                    routeStage = routeStage Xor ConstantTable2.ConstantHashValue(62)
                                    stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                            End Select
                        Case -173
                            ' This branch restores rowStage and routeStage to their start values,
                            ' so the dispatch begins again from the top.
                            rowStage = Support.ValueSource.SeedKey(80)
                            routeStage = -26
                            routeStage = routeStage Xor ConstantTable2.ConstantHashValue(62)
                            stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                        Case -172
                            rowStage = rowStage Xor ConstantTable2.ConstantHashValue(218)
                            routeStage = SampleSizeCalculator2.SelectConstant(81)
                            stage = -25
                        Case Else
                            stage = -7
                    End Select
                Case -175
                    routeStage = routeStage Xor ConstantTable2.ConstantHashValue(62)
                    stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                Case Else
                    stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
            End Select
        Loop
    End Sub

End Module
