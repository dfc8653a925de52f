''' <summary>
''' Reads one column of a numeric grid into a PassStructures.RiskInputs record and turns those
''' fields into an F-distribution probability, in three module variants that differ in which ratio
''' fields they read, how they form degrees of freedom and which tail regions they use. In each
''' module LoadInputs fills the counts, ratios, Alpha and related fields, and ComputePower then
''' reads them and writes inputs.Result, so ComputePower depends on LoadInputs having filled the
''' same record first. Each routine steps through Select Case blocks driven by state integers
''' combined by Xor with table values, and most cases set the next state before looping back.
''' MapLabels separately builds a reordered copy of a string array, and each enum pairs field names
''' with integer codes.
''' </summary>
Module SectionStressSolverA
    ''' <summary>
    ''' Copies the grid column chosen by columnIndex into inputs. Grid rows are picked by
    ''' ConstantTable2.ConstantHashValue indices, and what a row means depends on the allocation
    ''' mode. The ratio fields are loaded first according to RatioInputType, then R1, and then the
    ''' allocation mode decides how N1, N2 and N are formed. Codes 4 to 9 jump to the end and leave
    ''' N1, N2 and N as the caller passed them.
    ''' </summary>
    Private Sub LoadInputs(ByRef rowIndex As Integer, ByRef itemIndex As Integer, ByRef columnIndex As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef grid As Double(,), ByRef allocation As Integer, ByRef ratioType As Integer)
        Dim ratioMode As Integer
        Dim allocationMode As Integer
        Dim work As Double
        Dim n1Copy, roundedValue, scaledValue As Double
        Dim state, allocationState, percentState As Integer
        ' RatioInputType is written before the dispatch below reads it back into ratioMode, so the
        ' caller's ratioType decides which of RU and RatioReciprocal come from the grid and which
        ' are computed.
        inputs.RatioInputType = ratioType
        GoTo L1
L0:
        ' Each pass combines state with a table value by Xor and runs the matching case. A case
        ' either sets the next raw state and loops, or leaves through a label. A value that
        ' matches no case falls through to L1, which reseeds state and re-enters.
        state = state Xor ConstantTable2.ConstantHashValue(49)
        Select Case state
            Case -169
                ' Allocation is copied from the argument here, and the allocation dispatch later
                ' reads it back from inputs, so changing this assignment changes which count path
                ' runs.
                inputs.Allocation = allocation
                GoTo L14
            Case -168
                ' M is read here and in SectionStressSolverC's loader but not in
                ' SectionStressSolverB's. ComputePower in this module requires M to be at least
                ' ConstantKeyValue(8) and scales the degrees of freedom by M minus
                ' ConstantKeyValue(0).
                inputs.M = grid(ConstantTable2.ConstantHashValue(7), columnIndex)
                state = -15
                GoTo L0
            Case -167
                ' With ratioMode 0, RU and RatioReciprocal are both taken from the grid. With 1,
                ' RU is read and RatioReciprocal is computed from it. With 2, the reverse happens.
                ' Other values continue the state loop instead of jumping to a ratio label.
                Select Case ratioMode
                    Case 0
                        GoTo L2
                    Case 1
                        GoTo L3
                    Case 2
                        GoTo L4
                End Select
                state = -16
                GoTo L0
            Case -166
                ratioMode = inputs.RatioInputType
                state = -14
                GoTo L0
            Case -165
                GoTo L5
        End Select
L1:
        state = TrialBoundsThree.GetCaseValue(87)
        GoTo L0
L2:
        inputs.RU = grid(ConstantTable2.ConstantHashValue(1), columnIndex)
        inputs.RatioReciprocal = grid(ConstantTable2.ConstantHashValue(2), columnIndex)
        GoTo L5
L3:
        inputs.RU = grid(ConstantTable2.ConstantHashValue(1), columnIndex)
        ' RU times RatioReciprocal equals ConstantKeyValue(0) up to floating-point rounding. With
        ' RU read as 4, the reciprocal field becomes ConstantKeyValue(0) / 4. An RU of zero is a
        ' Double division by zero, which yields infinity or NaN rather than raising an exception.
        inputs.RatioReciprocal = ConstantTable2.ConstantKeyValue(0) / inputs.RU
        GoTo L5
L4:
        inputs.RatioReciprocal = grid(ConstantTable2.ConstantHashValue(2), columnIndex)
        ' Mirror of mode 1: RU is derived from the stored reciprocal, so the product of the two
        ' fields again equals ConstantKeyValue(0).
        inputs.RU = ConstantTable2.ConstantKeyValue(0) / inputs.RatioReciprocal
L5:
        ' Modes 0 and 1 jump here and mode 2 falls through, so R1 is loaded whichever ratio form
        ' was chosen. Both ComputePower bounds are later divided by it.
        inputs.R1 = grid(ConstantTable2.ConstantHashValue(12), columnIndex)
        GoTo L7
L6:
        ' This second state loop reads TargetValue, Alpha and Result and copies Allocation into
        ' allocationMode before dispatching on it. TargetValue and Result come from the same row
        ' index, ConstantHashValue(8), so Result holds the target value until ComputePower
        ' overwrites it.
        allocationState = allocationState Xor ConstantTable2.ConstantHashValue(527)
        Select Case allocationState
            Case -164
                inputs.TargetValue = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                allocationState = -55
                GoTo L6
            Case -163
                ' Codes 0, 2, 10 and 13 derive N2 from N1 and a sample ratio. Codes 1, 11 and 12
                ' read both counts. Codes 3 and 14 read a total and a percentage for N1. Codes 4
                ' to 9 skip count loading entirely. An unlisted code keeps the state loop running.
                Select Case allocationMode
                    Case 0
                        GoTo L9
                    Case 1
                        GoTo L8
                    Case 2
                        GoTo L9
                    Case 3
                        GoTo L10
                    Case 4 To 9
                        GoTo L16
                    Case 10
                        GoTo L9
                    Case 11
                        GoTo L8
                    Case 12
                        GoTo L8
                    Case 13
                        GoTo L9
                    Case 14
                        GoTo L10
                End Select
                allocationState = -56
                GoTo L6
            Case -162
                inputs.Alpha = grid(ConstantTable2.ConstantHashValue(15), columnIndex)
                allocationState = -10
                GoTo L6
            Case -161
                inputs.Result = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                allocationState = -11
                GoTo L6
            Case -160
                allocationMode = inputs.Allocation
                allocationState = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                GoTo L6
            Case -159
                Return
        End Select
L7:
        allocationState = Support.ValueSource.SeedKey(74)
        GoTo L6
L8:
        ' Both counts are read, rounded by NumericHelpers.RoundHalfAway and clamped below at
        ' ConstantKeyValue(0), and N is their sum. SampleRatio, ActualRatio and the percent fields
        ' are not written on this path.
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Row ConstantHashValue(24) holds N2 here, but it holds the sample ratio on the ratio path
        ' and the percent on the percent path. The column must therefore be filled to match the
        ' allocation mode.
        inputs.N2 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(24), columnIndex))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N = inputs.N1 + inputs.N2
        Return
L9:
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' SampleRatio is kept unrounded. It multiplies N1 in the general case, and its sign picks
        ' the branch when N1 equals ConstantKeyValue(0).
        inputs.SampleRatio = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
        ' n1Copy takes N1 after the lower clamp, so the special cases below compare against the
        ' clamped value, not the raw grid entry.
        n1Copy = inputs.N1
        ' Three fixed cases bypass the multiplication. At ConstantKeyValue(5), N1, N2 and
        ' ActualRatio all take that value. At ConstantKeyValue(0), the sign of SampleRatio decides
        ' which group gets ConstantKeyValue(0). At ConstantKeyValue(8), both counts keep that
        ' value and ActualRatio becomes ConstantKeyValue(0).
        If n1Copy = ConstantTable2.ConstantKeyValue(5) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(5)
            inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
        ElseIf n1Copy = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.SampleRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf n1Copy = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.ActualRatio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' General case: N2 is N1 times the ratio, rounded. ActualRatio records the ratio
            ' achieved after rounding, N2 / N1. For N1 = 8 and SampleRatio = 1.5, work is 12, N2
            ' is 12 and ActualRatio is 12 / 8 = 1.5.
            work = inputs.N1 * inputs.SampleRatio
            ' Math.Abs turns a negative product into a positive N2, so the sign of SampleRatio
            ' matters only in the ConstantKeyValue(0) branch above.
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(work))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            inputs.ActualRatio = inputs.N2 / inputs.N1
        End If
        ' N is rebuilt from the final counts after every branch of the ratio path, including the
        ' three fixed cases.
        inputs.N = inputs.N1 + inputs.N2
        Return
L10:
        ' The total is rounded as it is read from the grid, like the group counts.
        inputs.N = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        GoTo L12
L11:
        ' This third state loop serves the total-and-percent codes. It reads PercentInput from row
        ' ConstantHashValue(24) and copies N into work. Its other cases set N1, N2 and PercentN1
        ' to ConstantKeyValue(5), while a total different from ConstantKeyValue(5) jumps to L13.
        percentState = percentState Xor ConstantTable2.ConstantHashValue(262)
        Select Case percentState
            Case -173
                If work <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L13
                End If
                percentState = -13
                GoTo L11
            Case -172
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                percentState = Support.ValueSource.SeedKey(83)
                GoTo L11
            Case -171
                work = inputs.N
                percentState = -12
                GoTo L11
            Case -170
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                percentState = -16
                GoTo L11
            Case -169
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                percentState = -2
                GoTo L11
            Case -168
                inputs.PercentInput = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                percentState = -14
                GoTo L11
            Case -167
                Return
        End Select
L12:
        percentState = Support.ValueSource.SeedKey(80)
        GoTo L11
L13:
        ' At a total of ConstantKeyValue(0), the group that receives ConstantKeyValue(5) is chosen
        ' by whether PercentInput reaches ConstantKeyValue(6), and PercentN1 is set to match. At
        ' ConstantKeyValue(8), both groups get ConstantKeyValue(0) and PercentN1 is
        ' ConstantKeyValue(6). These branches return without recomputing N.
        If work = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If work = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' N1 is the share N * PercentInput / ConstantKeyValue(10), rounded and then passed through
        ' Math.Abs and the lower clamp, so a negative percent still gives a non-negative N1. If N
        ' = 40 and the share works out to exactly 10, N1 becomes 10.
        scaledValue = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
        roundedValue = NumericHelpers.RoundHalfAway(scaledValue)
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' N2 takes the absolute remainder. With N = 40 and N1 = 10, N2 is 30. If N1 exceeds N, for
        ' example N = 20 and N1 = 25, Math.Abs makes N2 equal to 5 while N stays 20.
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L15
L14:
        state = Support.ValueSource.SeedKey(93)
        GoTo L0
L15:
        ' PercentN1 is recomputed from the rounded counts, so it reports the share actually
        ' assigned. N = 40 and N1 = 10 give 10 / 40 = 0.25 before scaling by ConstantKeyValue(10).
        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
L16:
    End Sub

    ''' <summary>
    ''' Turns the loaded fields into inputs.Result using F-distribution quantiles and CDFs from
    ''' ApproximationMath. Result stays at its preset unless RU exceeds ConstantKeyValue(0),
    ''' RatioReciprocal lies strictly between ConstantKeyValue(5) and ConstantKeyValue(0), and R1,
    ''' Alpha, both counts and M pass their checks.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef options As PassStructures.BinaryInputSet)
        Dim df2 As Double
        Dim lowerQuantile As Double
        Dim lowerBound As Double
        Dim upperBound As Double
        Dim level As Double
        Dim ratioCheck As Integer
        Dim df1 As Double
        Dim stepState, blockState, state As Integer
        Dim quantile As Double
        ' The preset comes before any check, so every early exit leaves Result at
        ' ConstantKeyValue(9) instead of the grid value that LoadInputs copied into it.
        inputs.Result = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(0) Then
            ' And evaluates both comparisons. ratioCheck is 0 only when the reciprocal is strictly
            ' inside the interval, and any other value leaves Result at its preset.
            If inputs.RatioReciprocal > ConstantTable2.ConstantKeyValue(5) And inputs.RatioReciprocal < ConstantTable2.ConstantKeyValue(0) Then
                ratioCheck = 0
            Else
                ratioCheck = 1
            End If
            If ratioCheck = 0 AndAlso inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) Then
                ' Both degrees of freedom come from the pooled count: df1 = (N1 + N2 −
                ' ConstantKeyValue(8)) × (M − ConstantKeyValue(0)). A later step copies it into
                ' df2. For N1 + N2 − ConstantKeyValue(8) = 20 and M − ConstantKeyValue(0) = 3, df1
                ' is 60.
                df1 = (inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)) * (inputs.M - ConstantTable2.ConstantKeyValue(0))
                GoTo L6
L0:
                ' The steps below run in the order set by stepState and blockState. A step that
                ' reads a value needs the step that writes it to have run first: the bounds need
                ' lowerQuantile, and the CDF difference needs both bounds and df2.
                stepState = stepState Xor ConstantTable2.ConstantHashValue(11)
                GoTo L4
L1:
                blockState = blockState Xor ConstantTable2.ConstantHashValue(11)
                GoTo L3
L2:
                state = state Xor ConstantTable2.ConstantHashValue(262)
                Select Case state
                    Case -164
                        Select Case blockState
                            Case 162
                                GoTo L5
                            Case 163
                                GoTo L6
                            Case 164
                                GoTo L7
                        End Select
                        state = -6
                        GoTo L2
                    Case -163
                        GoTo L4
                    Case -162
                        GoTo L1
                End Select
L3:
                state = Support.ValueSource.SeedKey(88)
                GoTo L2
L4:
                blockState = ConstantTable2.ConstantHashValue(12)
                state = -7
                GoTo L2
L5:
                Select Case stepState
                    Case 171
                        quantile = ApproximationMath.FDistributionQuantile(inputs.Alpha, df1, df2)
                        ' lowerBound scales the quantile at the complementary level by
                        ' RatioReciprocal, while upperBound scales the quantile at Alpha by RU,
                        ' both divided by R1. lowerQuantile must already hold its value when this
                        ' case runs.
                        lowerBound = lowerQuantile * inputs.RatioReciprocal / inputs.R1
                        upperBound = quantile * inputs.RU / inputs.R1
                        stepState = 12
                        GoTo L0
                    Case 172
                        ' df2 mirrors df1, so the quantile and CDF calls here work with equal
                        ' numerator and denominator degrees of freedom once this copy is made.
                        df2 = df1
                        stepState = 17
                        GoTo L0
                    Case 173
                        ' If upperBound does not exceed lowerBound, the region is empty or
                        ' reversed. Result is then set to ConstantKeyValue(5) instead of a CDF
                        ' difference that would not be positive.
                        If Not (upperBound > lowerBound) Then
                            GoTo L8
                        End If
                        stepState = 14
                        GoTo L0
                    Case 174
                        ' lowerQuantile is the quantile at ConstantKeyValue(0) minus Alpha. It is
                        ' consumed by the step that also computes the Alpha quantile and both
                        ' bounds.
                        lowerQuantile = ApproximationMath.FDistributionQuantile(level, df1, df2)
                        stepState = 10
                        GoTo L0
                    Case 175
                        ' Result is the F probability mass between the two bounds: the CDF at
                        ' upperBound minus the CDF at lowerBound, with the same df1 and df2.
                        inputs.Result = ApproximationMath.FDistributionCdf(upperBound, df1, df2) - ApproximationMath.FDistributionCdf(lowerBound, df1, df2)
                        stepState = ConstantTable2.ConstantHashValue(26)
                        GoTo L0
                    Case 176
                        ' The complementary level feeds lowerQuantile, while the upper quantile is
                        ' taken at Alpha itself.
                        level = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                        stepState = 15
                        GoTo L0
                    Case 177
                        Return
                    Case Else
                        blockState = 2
                        GoTo L1
                End Select
L6:
                stepState = ConstantTable2.ConstantHashValue(48)
                blockState = 5
                GoTo L1
L7:
                GoTo L0
L8:
                ' This is reached only through the empty-interval test, so a valid interval never
                ' overwrites Result with ConstantKeyValue(5).
                inputs.Result = ConstantTable2.ConstantKeyValue(5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds target as a reordered copy of source: target(index) receives source(order(index)) for
    ''' index from ConstantHashValue(0) up to count, stepping by ConstantHashValue(1). ReDim without
    ''' Preserve hands the caller a new array, discarding what target held. order must give a valid
    ''' source index at every visited position, or the read throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub MapLabels(ByVal count As Integer, ByVal source() As String, ByVal order() As Integer, ByRef target() As String)
        Dim lastIndex, index As Integer
        Dim outerState, middleState, state As Integer
        ' The copy loop writes up to target(count), so this upper bound must reach count.
        ReDim target(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        ' The state cases only set lastIndex to count and index to ConstantHashValue(0) before L8
        ' hands control to the copy loop at L9 and L11.
        outerState = outerState Xor ConstantTable2.ConstantHashValue(49)
        GoTo L4
L1:
        middleState = middleState Xor ConstantTable2.ConstantHashValue(261)
        GoTo L3
L2:
        state = state Xor ConstantTable2.ConstantHashValue(262)
        Select Case state
            Case 166
                Select Case middleState
                    Case -173
                        GoTo L5
                    Case -172
                        GoTo L6
                    Case -171
                        GoTo L7
                End Select
                GoTo L10
            Case 167
                GoTo L4
            Case 168
                GoTo L1
        End Select
L3:
        state = ConstantTable2.ConstantHashValue(1)
        GoTo L2
L4:
        middleState = HypothesisSolverA.MapCodeToValue(95)
        state = 15
        GoTo L2
L5:
        Select Case outerState
            Case -170
                index = ConstantTable2.ConstantHashValue(0)
                outerState = -13
                GoTo L0
            Case -169
                lastIndex = count
                outerState = -3
                GoTo L0
            Case -168
                GoTo L8
            Case Else
                middleState = -14
                GoTo L1
        End Select
L6:
        outerState = TrialBoundsThree.GetCaseValue(87)
        middleState = -13
        GoTo L1
L7:
        GoTo L0
L8:
        GoTo L11
L9:
        ' source is read through order, so a repeated entry in order copies the same label into
        ' several slots, and a source index that order never lists is left out.
        target(index) = source(order(index))
        index = index + ConstantTable2.ConstantHashValue(1)
        GoTo L11
L10:
        state = 0
        GoTo L2
L11:
        ' The test is inclusive, so the element at index count is copied as well.
        If index <= lastIndex Then
            GoTo L9
        End If
    End Sub

    ''' <summary>
    ''' Pairs field names with integer codes. Codes 9 and 10 have no member, and Height (11) is
    ''' declared after R (13), so declaration order does not follow the codes.
    ''' </summary>
    Private Enum ShapeFieldIndexA As Integer
        None = 0
        RU = 1
        Moment = 2
        Shear = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Depth = 8
        Width = 12
        R = 13
        Height = 11
    End Enum
End Module

''' <summary>
''' Repeats the first module's loading and copying, but has no ratio-type argument and no M.
''' ComputePower here chooses its tail region from options.TestDirection.
''' </summary>
Module SectionStressSolverB
    ''' <summary>
    ''' Reads the column like the first module's loader, but RU comes straight from row
    ''' ConstantHashValue(1). RatioReciprocal, M and RatioInputType are not written, so they keep
    ''' whatever the caller left in them.
    ''' </summary>
    Private Sub LoadInputs(ByRef rowIndex As Integer, ByRef itemIndex As Integer, ByRef columnIndex As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef grid As Double(,), ByRef allocation As Integer)
        Dim allocationMode As Integer
        Dim n1Copy, work As Double
        Dim roundedValue, scaledValue As Double
        Dim state As Integer
        Dim percentState, ratioState As Integer
        inputs.Allocation = allocation
        GoTo L1
L0:
        ' A single state loop loads the scalar fields and then dispatches on allocationMode.
        ' TargetValue and Result again share row ConstantHashValue(8), so Result starts equal to
        ' the target.
        state = state Xor ConstantTable2.ConstantHashValue(11)
        Select Case state
            Case 164
                ' Same code groups as SectionStressSolverA. Codes 4 to 9 jump to L14 at the end,
                ' leaving N1, N2 and N unchanged. Unlisted codes go to L12, which reseeds state
                ' and re-enters the loop.
                Select Case allocationMode
                    Case 0
                        GoTo L3
                    Case 1
                        GoTo L2
                    Case 2
                        GoTo L3
                    Case 3
                        GoTo L8
                    Case 4 To 9
                        GoTo L14
                    Case 10
                        GoTo L3
                    Case 11
                        GoTo L2
                    Case 12
                        GoTo L2
                    Case 13
                        GoTo L3
                    Case 14
                        GoTo L8
                End Select
                GoTo L12
            Case 165
                inputs.Alpha = grid(ConstantTable2.ConstantHashValue(15), columnIndex)
                state = 7
                GoTo L0
            Case 166
                inputs.Result = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                state = 6
                GoTo L0
            Case 167
                inputs.TargetValue = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                state = 11
                GoTo L0
            Case 168
                inputs.RU = grid(ConstantTable2.ConstantHashValue(1), columnIndex)
                state = 8
                GoTo L0
            Case 169
                inputs.R1 = grid(ConstantTable2.ConstantHashValue(12), columnIndex)
                state = 4
                GoTo L0
            Case 170
                allocationMode = inputs.Allocation
                state = 5
                GoTo L0
            Case 171
                Return
        End Select
L1:
        state = ConstantTable2.ConstantHashValue(25)
        GoTo L0
L2:
        ' On the direct-count path, a negative grid entry is clamped up to ConstantKeyValue(0)
        ' rather than rejected, and N is the sum of the clamped counts.
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(24), columnIndex))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N = inputs.N1 + inputs.N2
        Return
L3:
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' SampleRatio stays unrounded. L5 then starts the ratioState loop, which saves N1 into
        ' n1Copy and handles the ConstantKeyValue(5) case before the other special cases at L6.
        inputs.SampleRatio = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
        GoTo L5
L4:
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(52)
        Select Case ratioState
            Case -170
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
                ratioState = -10
                GoTo L4
            Case -169
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -12
                GoTo L4
            Case -168
                ' N1 values other than ConstantKeyValue(5) leave the loop for L6. The loop's own
                ' cases set N1, N2 and ActualRatio to ConstantKeyValue(5) and then reach L7 for
                ' the total.
                If n1Copy <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                ratioState = -6
                GoTo L4
            Case -167
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -5
                GoTo L4
            Case -166
                n1Copy = inputs.N1
                ratioState = HypothesisSolverA.MapCodeToValue(95)
                GoTo L4
            Case -165
                GoTo L7
        End Select
L5:
        ratioState = Support.ValueSource.SeedKey(74)
        GoTo L4
L6:
        ' The branch rules match the first module. ConstantKeyValue(0) splits by the sign of
        ' SampleRatio, ConstantKeyValue(8) fixes both counts, and otherwise N2 is the rounded
        ' absolute product.
        If n1Copy = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.SampleRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf n1Copy = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.ActualRatio = ConstantTable2.ConstantKeyValue(0)
        Else
            work = inputs.N1 * inputs.SampleRatio
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(work))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            ' ActualRatio is the ratio achieved after rounding. With N1 = 10 and SampleRatio =
            ' 0.5, work is 5, N2 is 5 and ActualRatio is 0.5.
            inputs.ActualRatio = inputs.N2 / inputs.N1
        End If
L7:
        ' Every ratio branch, including the loop's fixed case, ends here, so N equals N1 + N2 on
        ' this path.
        inputs.N = inputs.N1 + inputs.N2
        Return
L8:
        ' On the percent path, the total is read from the row that holds N1 on the other paths.
        ' PercentInput comes from the row that holds N2 or the sample ratio.
        inputs.N = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        GoTo L10
L9:
        percentState = percentState Xor ConstantTable2.ConstantHashValue(116)
        Select Case percentState
            Case 169
                work = inputs.N
                percentState = 13
                GoTo L9
            Case 170
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                percentState = 12
                GoTo L9
            Case 171
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                percentState = ConstantTable2.ConstantHashValue(4)
                GoTo L9
            Case 172
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                percentState = 15
                GoTo L9
            Case 173
                If work <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L11
                End If
                percentState = 11
                GoTo L9
            Case 174
                inputs.PercentInput = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                percentState = 9
                GoTo L9
            Case 175
                Return
        End Select
L10:
        percentState = ConstantTable2.ConstantHashValue(18)
        GoTo L9
L11:
        ' At a total of ConstantKeyValue(0), the group is picked by comparing PercentInput with
        ' ConstantKeyValue(6). At ConstantKeyValue(8), both groups become ConstantKeyValue(0).
        ' Each of these branches returns before the PercentN1 formula at L13.
        If work = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If work = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' N1 is the share of N given by PercentInput over ConstantKeyValue(10), rounded, made
        ' non-negative and clamped. N2 is the absolute remainder, so N = 50 with a share of
        ' exactly 20 gives N1 = 20 and N2 = 30.
        scaledValue = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
        roundedValue = NumericHelpers.RoundHalfAway(scaledValue)
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L13
L12:
        state = ConstantTable2.ConstantHashValue(4)
        GoTo L0
L13:
        ' PercentN1 reports the share after rounding. N1 = 20 of N = 50 gives 0.4 before the
        ' ConstantKeyValue(10) scale.
        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
L14:
    End Sub

    ''' <summary>
    ''' df1 = N1 − ConstantKeyValue(0) and df2 = N2 − ConstantKeyValue(0). Result stays
    ''' ConstantKeyValue(9) unless RU and R1 exceed ConstantKeyValue(5), Alpha differs from
    ''' ConstantKeyValue(9), and both counts exceed ConstantKeyValue(0).
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef options As PassStructures.BinaryInputSet)
        Dim df2 As Double
        Dim direction As Integer
        Dim lowerBound, firstQuantile, firstBound, secondBound As Double
        Dim df1 As Double
        Dim bound, level, firstPart, secondPart As Double
        Dim twoSidedState, oneSidedState, state As Integer
        Dim secondQuantile As Double
        Dim boundsCheck As Integer
        inputs.Result = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                If inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(0) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(0) Then
                    df1 = inputs.N1 - ConstantTable2.ConstantKeyValue(0)
                    GoTo L1
L0:
                    state = state Xor ConstantTable2.ConstantHashValue(52)
                    Select Case state
                        Case -165
                            ' options.TestDirection minus ConstantHashValue(1) selects the region.
                            ' 0 uses the upper tail at Alpha, 1 uses the lower tail at
                            ' ConstantKeyValue(0) minus Alpha, and 2 divides Alpha by
                            ' ConstantKeyValue(8) across both tails. Other directions keep the
                            ' state loop running.
                            Select Case direction - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    GoTo L2
                                Case 1
                                    GoTo L3
                                Case 2
                                    GoTo L7
                            End Select
                            state = -13
                            GoTo L0
                        Case -164
                            direction = options.TestDirection
                            state = -10
                            GoTo L0
                        Case -163
                            ' df2 is taken from N2 while df1 comes from N1. Unlike
                            ' SectionStressSolverA, the two groups supply separate degrees of
                            ' freedom: N1 = 11 and N2 = 21 give different df1 and df2.
                            df2 = inputs.N2 - ConstantTable2.ConstantKeyValue(0)
                            state = -15
                            GoTo L0
                        Case -162
                            Return
                    End Select
L1:
                    state = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
                    GoTo L0
L2:
                    ' Upper-tail case: the F quantile at Alpha is rescaled by RU / R1 into a
                    ' bound, and Result is the CDF at that bound. For RU = 2 and R1 = 1, the bound
                    ' is twice the quantile. A bound not above ConstantKeyValue(5) sets Result to
                    ' ConstantKeyValue(5).
                    bound = ApproximationMath.FDistributionQuantile(inputs.Alpha, df1, df2) * inputs.RU / inputs.R1
                    If bound > ConstantTable2.ConstantKeyValue(5) Then
                        inputs.Result = ApproximationMath.FDistributionCdf(bound, df1, df2)
                        Return
                    End If
                    inputs.Result = ConstantTable2.ConstantKeyValue(5)
                    Return
L3:
                    ' Lower-tail case: the quantile is taken at ConstantKeyValue(0) minus Alpha
                    ' and scaled by RU / R1. Result is ConstantKeyValue(0) minus the CDF there,
                    ' which is the mass above the bound.
                    level = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                    GoTo L5
L4:
                    oneSidedState = oneSidedState Xor ConstantTable2.ConstantHashValue(52)
                    Select Case oneSidedState
                        Case -174
                            lowerBound = ApproximationMath.FDistributionQuantile(level, df1, df2) * inputs.RU / inputs.R1
                            oneSidedState = -2
                            GoTo L4
                        Case -173
                            ' A bound not above ConstantKeyValue(5) goes to L6, which stores
                            ' ConstantKeyValue(5) instead of a tail probability.
                            If Not (lowerBound > ConstantTable2.ConstantKeyValue(5)) Then
                                GoTo L6
                            End If
                            oneSidedState = SampleSizeCalculator2.NextKey(78)
                            GoTo L4
                        Case -172
                            inputs.Result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerBound, df1, df2)
                            oneSidedState = -8
                            GoTo L4
                        Case -171
                            Return
                    End Select
L5:
                    oneSidedState = Support.ValueSource.SeedKey(80)
                    GoTo L4
L6:
                    inputs.Result = ConstantTable2.ConstantKeyValue(5)
                    Return
L7:
                    ' Two-sided case: level starts at Alpha / ConstantKeyValue(8) and is later
                    ' replaced by ConstantKeyValue(0) minus that amount. Which tail firstQuantile
                    ' and secondQuantile stand for depends on which loop step reads level first.
                    level = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                    GoTo L9
L8:
                    twoSidedState = twoSidedState Xor ConstantTable2.ConstantHashValue(53)
                    Select Case twoSidedState
                        Case -164
                            secondQuantile = ApproximationMath.FDistributionQuantile(level, df1, df2)
                            ' Both bounds use the same RU / R1 scale. secondQuantile is computed
                            ' here from the current level, and firstQuantile must already be set.
                            firstBound = firstQuantile * inputs.RU / inputs.R1
                            secondBound = secondQuantile * inputs.RU / inputs.R1
                            twoSidedState = Support.ValueSource.SeedKey(93)
                            GoTo L8
                        Case -163
                            ' And evaluates both comparisons. If either bound is not above
                            ' ConstantKeyValue(5), boundsCheck becomes 1 and Result falls to
                            ' ConstantKeyValue(5).
                            If Not (secondBound > ConstantTable2.ConstantKeyValue(5) And firstBound > ConstantTable2.ConstantKeyValue(5)) Then
                                GoTo L10
                            End If
                            twoSidedState = -50
                            GoTo L8
                        Case -162
                            level = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                            twoSidedState = -14
                            GoTo L8
                        Case -161
                            firstQuantile = ApproximationMath.FDistributionQuantile(level, df1, df2)
                            twoSidedState = -16
                            GoTo L8
                        Case -160
                            boundsCheck = 0
                            GoTo L11
                    End Select
L9:
                    twoSidedState = Support.ValueSource.SeedKey(83)
                    GoTo L8
L10:
                    boundsCheck = 1
L11:
                    If boundsCheck = 0 Then
                        ' Result adds the CDF below firstBound to the mass above secondBound, the
                        ' probability of landing in either tail.
                        firstPart = ApproximationMath.FDistributionCdf(firstBound, df1, df2)
                        secondPart = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(secondBound, df1, df2)
                        inputs.Result = firstPart + secondPart
                        Return
                    End If
                    inputs.Result = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reordering copy as the first module's MapLabels: target is reallocated, and
    ''' target(index) takes source(order(index)) for index from ConstantHashValue(0) through count.
    ''' Only the state values that steer the setup differ.
    ''' </summary>
    Private Sub MapLabels(ByVal count As Integer, ByVal source() As String, ByVal order() As Integer, ByRef target() As String)
        Dim lastIndex, index As Integer
        Dim outerState, middleState, state As Integer
        ReDim target(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        outerState = outerState Xor ConstantTable2.ConstantHashValue(236)
        GoTo L4
L1:
        middleState = middleState Xor ConstantTable2.ConstantHashValue(233)
        GoTo L3
L2:
        state = state Xor ConstantTable2.ConstantHashValue(11)
        Select Case state
            Case -174
                Select Case middleState
                    Case 162
                        GoTo L5
                    Case 163
                        GoTo L6
                    Case 164
                        GoTo L7
                End Select
                GoTo L10
            Case -173
                GoTo L4
            Case -172
                GoTo L1
        End Select
L3:
        state = Support.ValueSource.SeedKey(93)
        GoTo L2
L4:
        middleState = ConstantTable2.ConstantHashValue(8)
        state = -11
        GoTo L2
L5:
        Select Case outerState
            Case 162
                ' lastIndex equals count, so the inclusive test at L11 copies index count as well,
                ' and order must have an entry there.
                lastIndex = count
                outerState = 0
                GoTo L0
            Case 163
                index = ConstantTable2.ConstantHashValue(0)
                outerState = 7
                GoTo L0
            Case 164
                GoTo L8
            Case Else
                middleState = 7
                GoTo L1
        End Select
L6:
        outerState = ConstantTable2.ConstantHashValue(1)
        middleState = 0
        GoTo L1
L7:
        GoTo L0
L8:
        GoTo L11
L9:
        target(index) = source(order(index))
        index = index + ConstantTable2.ConstantHashValue(1)
        GoTo L11
L10:
        state = -14
        GoTo L2
L11:
        If index <= lastIndex Then
            GoTo L9
        End If
    End Sub

    ''' <summary>
    ''' Uses the same codes as ShapeFieldIndexA, with different names for codes 1, 2, 3, 8, 11 and
    ''' 12. Codes 9 and 10 are again absent.
    ''' </summary>
    Private Enum ShapeFieldIndexB As Integer
        None = 0
        Stress = 1
        Load = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Span = 8
        Thickness = 12
        R = 13
        Length = 11
    End Enum
End Module

''' <summary>
''' Reads M like the first module. Degrees of freedom scale each group size by M −
''' ConstantKeyValue(0), bounds are divided by R1 alone, and power is always two-sided.
''' </summary>
Module SectionStressSolverC
    ''' <summary>
    ''' Loads the column like SectionStressSolverB's loader but reads M from row
    ''' ConstantHashValue(7) instead of RU. RU, RatioReciprocal and RatioInputType keep whatever the
    ''' caller left in them.
    ''' </summary>
    Private Sub LoadInputs(ByRef rowIndex As Integer, ByRef itemIndex As Integer, ByRef columnIndex As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef grid As Double(,), ByRef allocation As Integer)
        Dim allocationMode As Integer
        Dim n1Copy, work As Double
        Dim roundedValue, scaledValue As Double
        Dim state As Integer
        Dim percentState, ratioState As Integer
        inputs.Allocation = allocation
        GoTo L1
L0:
        ' The scalar fields, M included, are read inside this state loop before the allocation
        ' dispatch. TargetValue and Result share row ConstantHashValue(8), as in the other
        ' modules.
        state = state Xor ConstantTable2.ConstantHashValue(52)
        Select Case state
            Case 165
                inputs.TargetValue = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                GoTo L12
            Case 166
                ' Allocation codes route as in the other modules. Codes 4 to 9 end the routine at
                ' L14 without writing N1, N2 or N.
                Select Case allocationMode
                    Case 0
                        GoTo L3
                    Case 1
                        GoTo L2
                    Case 2
                        GoTo L3
                    Case 3
                        GoTo L8
                    Case 4 To 9
                        GoTo L14
                    Case 10
                        GoTo L3
                    Case 11
                        GoTo L2
                    Case 12
                        GoTo L2
                    Case 13
                        GoTo L3
                    Case 14
                        GoTo L8
                End Select
                state = 1
                GoTo L0
            Case 167
                inputs.Result = grid(ConstantTable2.ConstantHashValue(8), columnIndex)
                state = 8
                GoTo L0
            Case 168
                inputs.Alpha = grid(ConstantTable2.ConstantHashValue(15), columnIndex)
                state = ConstantTable2.ConstantHashValue(4)
                GoTo L0
            Case 169
                allocationMode = inputs.Allocation
                state = 11
                GoTo L0
            Case 170
                inputs.R1 = grid(ConstantTable2.ConstantHashValue(12), columnIndex)
                state = 5
                GoTo L0
            Case 171
                inputs.M = grid(ConstantTable2.ConstantHashValue(7), columnIndex)
                state = 7
                GoTo L0
            Case 172
                Return
        End Select
L1:
        state = ConstantTable2.ConstantHashValue(8)
        GoTo L0
L2:
        ' For codes 1, 11 and 12, both group sizes come straight from the grid, rounded and
        ' clamped below at ConstantKeyValue(0), and N is their sum.
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(24), columnIndex))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N = inputs.N1 + inputs.N2
        Return
L3:
        inputs.N1 = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' SampleRatio is used unrounded. VarianceMath.ResolveSelector seeds the ratioState loop,
        ' which captures n1Copy and tests it against ConstantKeyValue(5).
        inputs.SampleRatio = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
        GoTo L5
L4:
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(527)
        Select Case ratioState
            Case -162
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
                ratioState = -54
                GoTo L4
            Case -161
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -9
                GoTo L4
            Case -160
                n1Copy = inputs.N1
                ratioState = -53
                GoTo L4
            Case -159
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -10
                GoTo L4
            Case -158
                ' N1 values other than ConstantKeyValue(5) continue at L6. The loop's cases set
                ' N1, N2 and ActualRatio to ConstantKeyValue(5) before a later case goes to L7.
                If n1Copy <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                ratioState = VarianceMath.ResolveSelector(154)
                GoTo L4
            Case -157
                GoTo L7
        End Select
L5:
        ratioState = VarianceMath.ResolveSelector(163)
        GoTo L4
L6:
        If n1Copy = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.SampleRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.ActualRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf n1Copy = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.ActualRatio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' work is the unrounded product. N1 = 6 and SampleRatio = 2 give 12, so N2 is 12 and
            ' ActualRatio is 12 / 6 = 2.
            work = inputs.N1 * inputs.SampleRatio
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(work))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            inputs.ActualRatio = inputs.N2 / inputs.N1
        End If
L7:
        inputs.N = inputs.N1 + inputs.N2
        Return
L8:
        inputs.N = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), columnIndex))
        GoTo L10
L9:
        percentState = percentState Xor ConstantTable2.ConstantHashValue(50)
        Select Case percentState
            Case -174
                work = inputs.N
                percentState = -7
                GoTo L9
            Case -173
                inputs.PercentInput = grid(ConstantTable2.ConstantHashValue(24), columnIndex)
                percentState = -2
                GoTo L9
            Case -172
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                percentState = -5
                GoTo L9
            Case -171
                ' A total other than ConstantKeyValue(5) goes to L11. The loop's cases write
                ' ConstantKeyValue(5) into N1, N2 and PercentN1 for that total.
                If work <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L11
                End If
                percentState = -6
                GoTo L9
            Case -170
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                percentState = SampleSizeCalculator2.NextKey(84)
                GoTo L9
            Case -169
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                percentState = -12
                GoTo L9
            Case -168
                Return
        End Select
L10:
        percentState = Support.ValueSource.SeedKey(80)
        GoTo L9
L11:
        If work = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If work = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' This is the share of N given by PercentInput, rounded and forced non-negative, and N2 is
        ' the absolute difference from N. With N = 30 and a share of exactly 12, N1 is 12 and N2
        ' is 18.
        scaledValue = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
        roundedValue = NumericHelpers.RoundHalfAway(scaledValue)
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L13
L12:
        state = 4
        GoTo L0
L13:
        ' PercentN1 is the rounded split expressed on the ConstantKeyValue(10) scale. 12 of 30
        ' gives 0.4 before scaling.
        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
L14:
    End Sub

    ''' <summary>
    ''' Result stays at ConstantKeyValue(9) if any gate check fails, because each failure jumps to
    ''' L14 at the end. R1, M, both counts and Alpha are tested, and RU is not read by this routine.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef options As PassStructures.BinaryInputSet)
        Dim df1, df2, lowerQuantile, lowerBound, upperBound, level, upperPart, lowerPart As Double
        Dim powerState, checkState As Integer
        Dim state As Integer
        Dim scale As Double
        Dim upperQuantile As Double
        ' This overwrites the grid value that LoadInputs placed in Result, so a failed gate
        ' reports ConstantKeyValue(9) rather than the target.
        inputs.Result = ConstantTable2.ConstantKeyValue(9)
        GoTo L3
L0:
        ' checkState drives the gate checks and the degrees-of-freedom step, and L10 leads on to
        ' the power loop at L11.
        checkState = checkState Xor ConstantTable2.ConstantHashValue(526)
        GoTo L2
L1:
        state = state Xor ConstantTable2.ConstantHashValue(218)
        Select Case state
            Case 172
                GoTo L3
            Case 173
                Select Case checkState
                    Case -170
                        GoTo L4
                    Case -169
                        GoTo L5
                    Case -168
                        GoTo L6
                    Case -167
                        GoTo L7
                    Case -166
                        GoTo L8
                    Case -165
                        GoTo L9
                    Case -164
                        GoTo L10
                End Select
                state = 6
                GoTo L1
            Case 174
                GoTo L0
        End Select
L2:
        state = ConstantTable2.ConstantHashValue(6)
        GoTo L1
L3:
        checkState = SampleSizeCalculator2.NextKey(70)
        state = 4
        GoTo L1
L4:
        If Not (inputs.R1 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        checkState = -14
        GoTo L0
L5:
        ' Here df1 = scale × N1 and df2 = scale × N2. For M − ConstantKeyValue(0) = 2, N1 = 10 and
        ' N2 = 15, that gives df1 = 20 and df2 = 30.
        scale = inputs.M - ConstantTable2.ConstantKeyValue(0)
        df1 = scale * inputs.N1
        df2 = scale * inputs.N2
        checkState = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo L0
L6:
        ' M below ConstantKeyValue(8) ends the routine with Result still at ConstantKeyValue(9).
        If Not (inputs.M >= ConstantTable2.ConstantKeyValue(8)) Then
            GoTo L14
        End If
        checkState = -1
        GoTo L0
L7:
        If Not (inputs.N2 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        checkState = -16
        GoTo L0
L8:
        ' An Alpha equal to ConstantKeyValue(9) exits the same way, leaving the preset Result.
        If inputs.Alpha = ConstantTable2.ConstantKeyValue(9) Then
            GoTo L14
        End If
        checkState = -13
        GoTo L0
L9:
        If Not (inputs.N1 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        checkState = -15
        GoTo L0
L10:
        GoTo L12
L11:
        ' The power loop computes level as Alpha / ConstantKeyValue(8) and its complement, the two
        ' quantiles and bounds, and then the two tail parts that a later case adds into Result.
        powerState = powerState Xor ConstantTable2.ConstantHashValue(116)
        Select Case powerState
            Case 174
                ' upperPart is the CDF below upperBound and lowerPart is the mass above
                ' lowerBound. Their sum is the two-tail probability stored in Result.
                upperPart = ApproximationMath.FDistributionCdf(upperBound, df1, df2)
                powerState = 15
                GoTo L11
            Case 175
                lowerPart = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerBound, df1, df2)
                powerState = 19
                GoTo L11
            Case 176
                upperQuantile = ApproximationMath.FDistributionQuantile(level, df1, df2)
                ' The statistic over R1 follows the central F, so both bounds are divided by R1.
                ' Both quantiles read the shared level, so their tails depend on the step order.
                lowerBound = lowerQuantile / inputs.R1
                upperBound = upperQuantile / inputs.R1
                powerState = ConstantTable2.ConstantHashValue(65)
                GoTo L11
            Case 177
                level = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                powerState = 16
                GoTo L11
            Case 178
                lowerQuantile = ApproximationMath.FDistributionQuantile(level, df1, df2)
                powerState = 17
                GoTo L11
            Case 179
                inputs.Result = upperPart + lowerPart
                powerState = 22
                GoTo L11
            Case 180
                ' Only upperBound is tested. When it is not above ConstantKeyValue(5), L13 sets
                ' Result to ConstantKeyValue(5) and lowerBound is never checked.
                If Not (upperBound > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L13
                End If
                powerState = 14
                GoTo L11
            Case 181
                level = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                powerState = 18
                GoTo L11
            Case 182
                Return
        End Select
L12:
        powerState = ConstantTable2.ConstantHashValue(41)
        GoTo L11
L13:
        ' This is reached only when upperBound fails its test. Gate failures skip it and go
        ' straight to L14, so Result then stays at ConstantKeyValue(9).
        inputs.Result = ConstantTable2.ConstantKeyValue(5)
L14:
    End Sub

    ''' <summary>
    ''' Third copy of the reordering routine: target is reallocated, then target(index) =
    ''' source(order(index)) for each index from ConstantHashValue(0) through count.
    ''' </summary>
    Private Sub MapLabels(ByVal count As Integer, ByVal source() As String, ByVal order() As Integer, ByRef target() As String)
        Dim lastIndex, index As Integer
        Dim outerState, middleState, state As Integer
        ReDim target(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        outerState = outerState Xor ConstantTable2.ConstantHashValue(526)
        GoTo L4
L1:
        middleState = middleState Xor ConstantTable2.ConstantHashValue(53)
        GoTo L3
L2:
        state = state Xor ConstantTable2.ConstantHashValue(261)
        Select Case state
            Case 160
                Select Case middleState
                    Case -165
                        GoTo L5
                    Case -164
                        GoTo L6
                    Case -163
                        GoTo L7
                End Select
                GoTo L10
            Case 161
                GoTo L4
            Case 162
                GoTo L1
        End Select
L3:
        state = ConstantTable2.ConstantHashValue(8)
        GoTo L2
L4:
        middleState = HypothesisSolverA.MapCodeToValue(95)
        state = 4
        GoTo L2
L5:
        Select Case outerState
            Case -161
                lastIndex = count
                outerState = -56
                GoTo L0
            Case -160
                index = ConstantTable2.ConstantHashValue(0)
                outerState = -55
                GoTo L0
            Case -159
                GoTo L8
            Case Else
                middleState = -14
                GoTo L1
        End Select
L6:
        outerState = Support.ValueSource.SeedKey(74)
        middleState = -13
        GoTo L1
L7:
        GoTo L0
L8:
        GoTo L11
L9:
        ' A repeated entry in order copies the same label into several target slots, and a source
        ' index that order never lists is left out of target.
        target(index) = source(order(index))
        index = index + ConstantTable2.ConstantHashValue(1)
        GoTo L11
L10:
        state = 7
        GoTo L2
L11:
        If index <= lastIndex Then
            GoTo L9
        End If
    End Sub

    ''' <summary>
    ''' Uses the same codes again, differing from both other enums at codes 1, 2, 8, 11 and 12, and
    ''' sharing the name R1 for code 3 with ShapeFieldIndexB.
    ''' </summary>
    Private Enum ShapeFieldIndexC As Integer
        None = 0
        Force = 1
        Bending = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Axial = 8
        Torsion = 12
        R = 13
        Slenderness = 11
    End Enum
End Module
