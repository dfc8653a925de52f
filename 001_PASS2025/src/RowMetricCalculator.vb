''' <summary>
''' Loads risk inputs from one column of a two-dimensional table of doubles, splits the sample
''' between two groups according to an allocation code, and computes a two-tailed power from
''' ApproximationMath F-distribution quantiles and CDFs. The RiskInputs record passed ByRef is the
''' only state shared between LoadInputs and CalculatePower, so the power step reads the N1, N2, M,
''' Alpha and R1 that loading stored. Control in each routine moves through integer state variables:
''' a step stores a successor, a dispatch label XORs it with a ConstantTable2 entry, and a Select
''' Case runs the matching step. ReorderLabels builds a new label array through an index array.
''' </summary>
Module RowMetricCalculator
    ''' <summary>
    ''' Copies Alpha, M, R1, Power and TargetPower from column `column` of values, then fills the
    ''' sample sizes by allocation code. Codes 1, 11 and 12 read both sizes. Codes 0, 2, 10 and 13
    ''' read N1 plus a ratio. Codes 3 and 14 read a total plus a percentage. Codes 4 to 9 leave the
    ''' size fields untouched. RU is not loaded here.
    ''' </summary>
    Private Sub LoadInputs(ByRef row As Integer, ByRef scenario As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, _
                    ByRef values(,) As Double, ByRef allocation As Integer)
        Dim allocationCase As Integer = 0
        Dim groupSize As Double = 0
        Dim workValue As Double = 0
        Dim roundedValue As Double
        Dim scaledValue As Double
        Dim loadState As Integer
        Dim percentState As Integer
        Dim ratioState As Integer
        ' Stored first because case 175 reads Allocation back into allocationCase before case 174
        ' branches on it.
        inputs.Allocation = allocation
        GoTo L1
L0:
        ' All load transitions pass through this XOR with ConstantHashValue(116), so a literal
        ' assigned in a case identifies its successor only after the XOR.
        loadState = loadState Xor ConstantTable2.ConstantHashValue(116)
        Select Case loadState
            Case 170
                ' R1 is the only field whose case leaves through L12, which stores 12 and
                ' re-enters the machine.
                inputs.R1 = values(ConstantTable2.ConstantHashValue(12), column)
                GoTo L12
            Case 171
                inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
                loadState = 10
                GoTo L0
            Case 172
                inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
                loadState = 13
                GoTo L0
            Case 173
                inputs.Power = values(ConstantTable2.ConstantHashValue(8), column)
                loadState = ConstantTable2.ConstantHashValue(26)
                GoTo L0
            Case 174
                ' A code outside the four lists stores 17 and the load machine continues without
                ' setting sample sizes.
                Select Case allocationCase
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L8
                    ' Codes 4 through 9 jump to the end label, so N, N1, N2, Ratio, SizeRatio and
                    ' PercentN1 keep their earlier values.
                    Case 4 To 9
                        GoTo L14
                End Select
                loadState = 17
                GoTo L0
            Case 175
                allocationCase = inputs.Allocation
                loadState = 14
                GoTo L0
            Case 176
                ' TargetPower uses the same first index as Power, ConstantHashValue(8), so the two
                ' start out equal.
                inputs.TargetPower = values(ConstantTable2.ConstantHashValue(8), column)
                loadState = 15
                GoTo L0
            Case 177
                Exit Sub
        End Select
L1:
        loadState = ConstantTable2.ConstantHashValue(3)
        GoTo L0
L2:
        ' Each size is rounded by NumericHelpers.RoundHalfAway and raised to ConstantKeyValue(0)
        ' if it falls below; N is their sum, e.g. 8 and 12 give 20 when both clear the floor.
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        inputs.N = inputs.N1 + inputs.N2
        Exit Sub
L3:
        inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' The second value is a ratio here; N2 is computed from N1 and this ratio in L6.
        inputs.SizeRatio = values(ConstantTable2.ConstantHashValue(24), column)
        GoTo L5
L4:
        ' The ratio machine XORs ratioState with ConstantHashValue(53) and starts from
        ' Support.ValueSource.SeedKey(74), set at L5.
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(53)
        Select Case ratioState
            Case -169
                inputs.Ratio = ConstantTable2.ConstantKeyValue(5)
                ratioState = -14
                GoTo L4
            Case -168
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -7
                GoTo L4
            Case -167
                groupSize = inputs.N1
                ratioState = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                GoTo L4
            Case -166
                ' An N1 other than ConstantKeyValue(5) goes to L6; for that value the other cases
                ' set N1, N2 and Ratio to ConstantKeyValue(5), and case -164 reaches L7.
                If groupSize <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                ratioState = -11
                GoTo L4
            Case -165
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -10
                GoTo L4
            Case -164
                GoTo L7
        End Select
L5:
        ratioState = Support.ValueSource.SeedKey(74)
        GoTo L4
L6:
        ' N1 values of ConstantKeyValue(0) and ConstantKeyValue(8) receive preset sizes and
        ' ratios; the first picks between two presets depending on whether SizeRatio reaches
        ' ConstantKeyValue(0).
        If groupSize = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.SizeRatio >= ConstantTable2.ConstantKeyValue(0) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.Ratio = ConstantTable2.ConstantKeyValue(5)
            Else
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                inputs.Ratio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf groupSize = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(8)
            inputs.N2 = ConstantTable2.ConstantKeyValue(8)
            inputs.Ratio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' In the general case, N1 = 40 and SizeRatio = 0.5 give workValue 20, N2 = 20 and
            ' Ratio 0.5, provided 20 clears the ConstantKeyValue(0) floor.
            workValue = inputs.N1 * inputs.SizeRatio
            inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(workValue))
            If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            End If
            ' Ratio is taken from the rounded N2, so it can drift from SizeRatio, and it needs N1
            ' to be nonzero.
            inputs.Ratio = inputs.N2 / inputs.N1
        End If
L7:
        inputs.N = inputs.N1 + inputs.N2
        Exit Sub
L8:
        ' For codes 3 and 14, the first value is the total N, and N1 and N2 are split from it by
        ' the percentage that case -167 reads.
        inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
        GoTo L10
L9:
        ' The percent machine starts from SampleSizeCalculator2.SelectConstant(82) at L10 and XORs
        ' each successor with ConstantHashValue(49).
        percentState = percentState Xor ConstantTable2.ConstantHashValue(49)
        Select Case percentState
            Case -172
                inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                percentState = -3
                GoTo L9
            Case -171
                workValue = inputs.N
                percentState = -13
                GoTo L9
            Case -170
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                percentState = TrialBoundsThree.GetCaseValue(87)
                GoTo L9
            Case -169
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
                percentState = -15
                GoTo L9
            Case -168
                ' Totals other than ConstantKeyValue(5) go to L11; for that total, the other cases
                ' set N1, N2 and PercentN1 to ConstantKeyValue(5) before case -166 exits.
                If workValue <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L11
                End If
                percentState = -1
                GoTo L9
            Case -167
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), column)
                percentState = -2
                GoTo L9
            Case -166
                Exit Sub
        End Select
L10:
        percentState = SampleSizeCalculator2.SelectConstant(82)
        GoTo L9
L11:
        ' Totals equal to ConstantKeyValue(0) or ConstantKeyValue(8) exit with preset splits and a
        ' constant PercentN1, so L13 is skipped for them.
        If workValue = ConstantTable2.ConstantKeyValue(0) Then
            If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                inputs.PercentN1 = ConstantTable2.ConstantKeyValue(10)
                Exit Sub
            End If
            inputs.N1 = ConstantTable2.ConstantKeyValue(5)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        If workValue = ConstantTable2.ConstantKeyValue(8) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
            inputs.PercentN1 = ConstantTable2.ConstantKeyValue(6)
            Exit Sub
        End If
        ' N1 is the total times PercentInput over ConstantKeyValue(10), rounded and made
        ' non-negative, then floored at ConstantKeyValue(0).
        scaledValue = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
        roundedValue = NumericHelpers.RoundHalfAway(scaledValue)
        inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue))
        If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Math.Abs keeps N2 non-negative even when the floored N1 ends up larger than N.
        inputs.N2 = Math.Abs(inputs.N - inputs.N1)
        GoTo L13
L12:
        loadState = 12
        GoTo L0
L13:
        ' PercentN1 reflects the rounded N1 rather than PercentInput, so for example a percentage
        ' that does not split N evenly reports the share actually assigned.
        inputs.PercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
L14:
    End Sub

    ''' <summary>
    ''' Computes a two-tailed power with equal pooled degrees of freedom and bounds scaled by R1
    ''' alone; binary is accepted but no step reads it. Power stays at ConstantKeyValue(9) if any
    ''' check between L5 and L9 sends control to L14, and becomes ConstantKeyValue(5) when the upper
    ''' bound does not exceed ConstantKeyValue(5).
    ''' </summary>
    Private Sub CalculatePower(ByRef inputs As PassStructures.RiskInputs, ByRef binary As PassStructures.BinaryInputSet)
        Dim degrees1 As Double = 0
        Dim degrees2 As Double = 0
        Dim lowerQuantile As Double = 0
        Dim lowerBound As Double = 0
        Dim upperBound As Double = 0
        Dim probability As Double = 0
        Dim upperPower As Double = 0
        Dim lowerPower As Double = 0
        Dim upperQuantile As Double
        Dim calcState As Integer
        Dim stepState As Integer
        Dim dispatchState As Integer
        ' This starting value is left in place by every jump to L14.
        inputs.Power = ConstantTable2.ConstantKeyValue(9)
        GoTo L3
L0:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(52)
        GoTo L2
L1:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(116)
        Select Case dispatchState
            Case -172
                GoTo L3
            Case -171
                Select Case stepState
                    Case 164
                        GoTo L4
                    Case 165
                        GoTo L5
                    Case 166
                        GoTo L6
                    Case 167
                        GoTo L7
                    Case 168
                        GoTo L8
                    Case 169
                        GoTo L9
                    Case 170
                        GoTo L10
                End Select
                dispatchState = -12
                GoTo L1
            Case -170
                GoTo L0
        End Select
L2:
        dispatchState = HypothesisSolverA.MapCodeToValue(95)
        GoTo L1
L3:
        ' The check sequence starts from ConstantHashValue(4); each step stores its successor and
        ' goes through L0 and L2 so that stepState is XORed and dispatched from L1.
        stepState = ConstantTable2.ConstantHashValue(4)
        dispatchState = -10
        GoTo L1
L4:
        ' degrees1 pools both groups: for example, N1 + N2 - ConstantKeyValue(8) equal to 20 and M
        ' - ConstantKeyValue(0) equal to 3 give 60. Case 180 later copies it into degrees2.
        degrees1 = (inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)) * (inputs.M - ConstantTable2.ConstantKeyValue(0))
        stepState = 7
        GoTo L0
L5:
        ' Each guard step jumps to L14 on failure, so no quantile or CDF is evaluated with an
        ' Alpha of ConstantKeyValue(9), non-positive group sizes relative to ConstantKeyValue(5),
        ' an R1 at or below ConstantKeyValue(5), or M below ConstantKeyValue(8).
        If inputs.Alpha = ConstantTable2.ConstantKeyValue(9) Then
            GoTo L14
        End If
        stepState = 11
        GoTo L0
L6:
        If Not (inputs.N1 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        stepState = ConstantTable2.ConstantHashValue(7)
        GoTo L0
L7:
        If Not (inputs.R1 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        stepState = 8
        GoTo L0
L8:
        If Not (inputs.M >= ConstantTable2.ConstantKeyValue(8)) Then
            GoTo L14
        End If
        stepState = 9
        GoTo L0
L9:
        If Not (inputs.N2 > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L14
        End If
        stepState = 5
        GoTo L0
L10:
        ' After all checks pass, L12 starts the calculation machine from ConstantHashValue(41).
        GoTo L12
L11:
        calcState = calcState Xor ConstantTable2.ConstantHashValue(11)
        Select Case calcState
            Case 173
                ' Cases 181 and 173 both write the shared probability variable, so each quantile
                ' must be taken after its own probability is set: case 174 for lowerQuantile and
                ' case 178 for upperQuantile.
                probability = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                calcState = 15
                GoTo L11
            Case 174
                lowerQuantile = ApproximationMath.FDistributionQuantile(probability, degrees1, degrees2)
                calcState = 20
                GoTo L11
            Case 175
                upperPower = ApproximationMath.FDistributionCdf(upperBound, degrees1, degrees2)
                calcState = 16
                GoTo L11
            Case 176
                ' Only upperBound is compared with ConstantKeyValue(5); when it fails, L13 sets
                ' Power to ConstantKeyValue(5) and the CDF sum is not formed.
                If Not (upperBound > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L13
                End If
                calcState = 14
                GoTo L11
            Case 177
                lowerPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerBound, degrees1, degrees2)
                calcState = 18
                GoTo L11
            Case 178
                upperQuantile = ApproximationMath.FDistributionQuantile(probability, degrees1, degrees2)
                ' The quantiles are scaled by R1 into the bounds that are passed to
                ' FDistributionCdf.
                lowerBound = lowerQuantile * inputs.R1
                upperBound = upperQuantile * inputs.R1
                calcState = ConstantTable2.ConstantHashValue(68)
                GoTo L11
            Case 179
                ' Power adds FDistributionCdf at upperBound to ConstantKeyValue(0) minus
                ' FDistributionCdf at lowerBound.
                inputs.Power = upperPower + lowerPower
                calcState = 23
                GoTo L11
            Case 180
                degrees2 = degrees1
                calcState = 12
                GoTo L11
            Case 181
                probability = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                calcState = 19
                GoTo L11
            Case 182
                Exit Sub
        End Select
L12:
        calcState = ConstantTable2.ConstantHashValue(41)
        GoTo L11
L13:
        inputs.Power = ConstantTable2.ConstantKeyValue(5)
L14:
    End Sub

    ''' <summary>
    ''' Creates result and fills result(i) = labels(order(i)) for i from ConstantHashValue(0) up to
    ''' and including count. Each order entry in that range must index labels, or the access throws
    ''' IndexOutOfRangeException; for example, order(i) = 0 copies labels(0) into result(i).
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim lastIndex As Integer = 0
        Dim index As Integer = 0
        Dim loopState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer

        ' ReDim without Preserve makes a new array, so the caller's result is replaced by one
        ' sized from count.
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)
        GoTo L6
L0:
        ' loopState, branchState and dispatchState are each XORed with their own ConstantHashValue
        ' entry; dispatchState chooses among L1, L4 and the branch targets, and branchState
        ' chooses L5, L6 or L7.
        loopState = loopState Xor ConstantTable2.ConstantHashValue(261)
        GoTo L4
L1:
        branchState = branchState Xor ConstantTable2.ConstantHashValue(238)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(526)
        Select Case dispatchState
            Case -171
                Select Case branchState
                    Case 166
                        GoTo L5
                    Case 167
                        GoTo L6
                    Case 168
                        GoTo L7
                End Select
                GoTo L10
            Case -170
                GoTo L4
            Case -169
                GoTo L1
        End Select
L3:
        dispatchState = TrialBoundsThree.GetCaseValue(97)
        GoTo L2
L4:
        branchState = ConstantTable2.ConstantHashValue(12)
        dispatchState = -1
        GoTo L2
L5:
        ' Case 174 fixes the inclusive bound, case 175 sets the start index, and case 176 enters
        ' the copy loop through L8; any other loopState stores 2 in branchState and returns to the
        ' branch machine.
        Select Case loopState
            Case 174
                lastIndex = count
                loopState = 9
                GoTo L0
            Case 175
                index = ConstantTable2.ConstantHashValue(0)
                loopState = 22
                GoTo L0
            Case 176
                GoTo L8
            Case Else
                branchState = 2
                GoTo L1
        End Select
L6:
        loopState = ConstantTable2.ConstantHashValue(24)
        branchState = 13
        GoTo L1
L7:
        GoTo L0
L8:
        GoTo L11
L9:
        ' Each pass copies one label through the order mapping and advances index by
        ' ConstantHashValue(1) before L11 retests the bound.
        result(index) = labels(order(index))
        index = index + ConstantTable2.ConstantHashValue(1)
        GoTo L11
L10:
        dispatchState = -2
        GoTo L2
L11:
        ' The test is inclusive, so the routine also writes result(count) and ends as soon as
        ' index passes lastIndex.
        If index <= lastIndex Then
            GoTo L9
        End If
    End Sub

    ''' <summary>
    ''' Integer names for field positions; no member has value 9 or 10, and Eleven comes after R in
    ''' declaration order.
    ''' </summary>
    Private Enum RowFieldIndex As Integer
        Zero = 0
        One = 1
        Two = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Eight = 8
        Twelve = 12
        R = 13
        Eleven = 11
    End Enum
End Module
