''' <summary>
''' Loads the settings of one column of a numeric input table into a RiskInputs record, turns them
''' into a tail probability in Result, and builds reordered column-title arrays. Each module pairs a
''' loader with a calculator. ActiveArrayDGUS writes the Scale, limit, Offset and Rho fields that
''' calc_Cap_nen_Tiet_2_BHD feeds to standard normal functions. ActiveArrayUngSuataiLopDatthu2
''' writes RU, R1 and Alpha, which calc_Cap_nen_Tiet_2 feeds to F-distribution functions. Both
''' loaders also derive N1, N2 and N from the allocation code. Every method advances integer state
''' variables combined with table values, so those transitions fix the order in which dependent
''' values are computed.
''' </summary>
Module SectionStateModule

    Private Enum ParameterSlot
        Unset = 0
        Flag = 1
        R1 = 2
        Mode = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Step8 = 8
        Step9 = 9
        Step10 = 10
        Step11 = 11
        Step12 = 12
        Step13 = 13
        Result = 14
    End Enum

    ''' <summary>
    ''' Reads one column (Option_column) of input into DAKm8. It takes the scalar fields first, then
    ''' picks one of three ways to set the group sizes N1, N2 and N from the allocation code i.
    ''' Codes 4 to 9 leave the size fields as they were. A and Z are never read here.
    ''' </summary>
    Private Sub ActiveArrayDGUS(ByRef A As Integer, ByRef Z As Integer, ByRef Option_column As Integer, ByRef DAKm8 As PassStructures.RiskInputs, ByRef input As Double(,), ByRef i As Integer)
        Dim allocationCode As Integer
        Dim temp As Double
        Dim Length_b As Double
        Dim rounded As Double
        Dim scaled As Double
        Dim state As Integer
        Dim stateTwo As Integer
        ' The code is kept on the record and read back into allocationCode by the state machine
        ' below, so callers see the allocation on DAKm8 whichever branch runs.
        DAKm8.Allocation = i
        GoTo L1
L0:
        ' Each pass XORs state with ConstantHashValue(238) and runs the matching case. Each case
        ' stores the next state and loops back, so the order of the field reads comes from those
        ' stored values, not from the textual order of the cases.
        state = state Xor ConstantTable2.ConstantHashValue(238)
        Select Case state
            Case 167
                DAKm8.LowerLimit = input(ConstantTable2.ConstantHashValue(4), Option_column)
                GoTo L8
            Case 168
                DAKm8.Scale = input(ConstantTable2.ConstantHashValue(1), Option_column)
                state = 20
                GoTo L0
            Case 169
                DAKm8.Alpha = input(ConstantTable2.ConstantHashValue(15), Option_column)
                state = 23
                GoTo L0
            Case 170
                DAKm8.Offset = input(ConstantTable2.ConstantHashValue(25), Option_column)
                state = ConstantTable2.ConstantHashValue(3)
                GoTo L0
            Case 171
                allocationCode = DAKm8.Allocation
                state = 10
                GoTo L0
            Case 172
                ' Target and Result (case 178) are both read from the row at ConstantHashValue(8),
                ' so after loading they hold the same value until a calculator overwrites Result.
                DAKm8.Target = input(ConstantTable2.ConstantHashValue(8), Option_column)
                state = 14
                GoTo L0
            Case 173
                DAKm8.M = input(ConstantTable2.ConstantHashValue(7), Option_column)
                state = 13
                GoTo L0
            Case 174
                DAKm8.Rho = input(ConstantTable2.ConstantHashValue(3), Option_column)
                state = 12
                GoTo L0
            Case 175
                ' Codes 0, 2, 10 and 13 take a size plus a ratio. Codes 1, 11 and 12 take two
                ' explicit sizes. Codes 3 and 14 take a total plus a percentage. Codes 4 to 9 jump
                ' to the end without touching N1, N2 or N.
                Select Case allocationCode
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L4
                    Case 4 To 9
                        GoTo L10
                End Select
                ' A code outside 0 to 14 matches no branch, so the loop simply continues with
                ' state 22 rather than failing.
                state = 22
                GoTo L0
            Case 176
                DAKm8.UpperLimit = input(ConstantTable2.ConstantHashValue(12), Option_column)
                state = 2
                GoTo L0
            Case 177
                DAKm8.R1 = input(ConstantTable2.ConstantHashValue(2), Option_column)
                state = 21
                GoTo L0
            Case 178
                DAKm8.Result = input(ConstantTable2.ConstantHashValue(8), Option_column)
                state = 9
                GoTo L0
            Case 179
                Return
        End Select
L1:
        ' Entry point of the dispatch loop: the starting state is a table value, and the XOR at L0
        ' turns it into the first case label.
        state = ConstantTable2.ConstantHashValue(24)
        GoTo L0
L2:
        ' Both sizes come from their own rows, are rounded with RoundHalfAway and are floored at
        ' ConstantKeyValue(0); N is their sum. For example, sizes 12 and 8 give N = 20.
        DAKm8.N1 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N2 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(24), Option_column))
        If DAKm8.N2 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N = DAKm8.N1 + DAKm8.N2
        Return
L3:
        ' Ratio mode: N1 comes from its row as in L2, and the second row is read as a ratio that
        ' scales N1 into N2 rather than as a size.
        DAKm8.N1 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.RatioInput = input(ConstantTable2.ConstantHashValue(24), Option_column)
        Length_b = DAKm8.N1
        ' Select Case takes the first matching constant, so if two of ConstantKeyValue(5), (0) and
        ' (8) are equal, the earlier case decides N2 and Ratio.
        Select Case Length_b
            Case Is = ConstantTable2.ConstantKeyValue(5)
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.Ratio = ConstantTable2.ConstantKeyValue(5)
            Case Is = ConstantTable2.ConstantKeyValue(0)
                ' With N1 equal to ConstantKeyValue(0), the sign test on RatioInput alone chooses
                ' which fixed pair of N2 and Ratio is used. No multiplication takes place.
                If (DAKm8.RatioInput >= ConstantTable2.ConstantKeyValue(0)) Then
                    DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
                    DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                    DAKm8.Ratio = ConstantTable2.ConstantKeyValue(5)
                Else
                    DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                    DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
                    DAKm8.Ratio = ConstantTable2.ConstantKeyValue(9)
                End If
            Case Is = ConstantTable2.ConstantKeyValue(8)
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(8)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(8)
                DAKm8.Ratio = ConstantTable2.ConstantKeyValue(0)
            Case Else
                ' General case: N2 is the rounded absolute product and Ratio is recomputed from
                ' the whole numbers. For example, N1 = 10 and RatioInput = 1.5 give temp = 15, N2
                ' = 15 and Ratio = 1.5. Rounding can make Ratio differ from RatioInput.
                temp = DAKm8.N1 * DAKm8.RatioInput
                DAKm8.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
                If DAKm8.N2 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
                DAKm8.Ratio = DAKm8.N2 / DAKm8.N1
        End Select
        ' Every ratio branch, fixed pairs included, ends here, so N always equals N1 + N2 on
        ' return from this mode.
        DAKm8.N = DAKm8.N1 + DAKm8.N2
        Return
L4:
        ' Here the row that holds N1 in the other branches holds the total N, and it is stored
        ' rounded.
        DAKm8.N = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        GoTo L6
L5:
        ' Percentage mode dispatch. stateTwo starts from ComputeSelectorCode(119), and each pass
        ' XORs it with ConstantHashValue(116). Its cases copy N into temp, read PercentInput and
        ' set the fixed fallback values.
        stateTwo = stateTwo Xor ConstantTable2.ConstantHashValue(116)
        Select Case stateTwo
            Case -174
                temp = DAKm8.N
                stateTwo = -9
                GoTo L5
            Case -173
                DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(5)
                stateTwo = SampleSizeCalculator2.SelectConstant(84)
                GoTo L5
            Case -172
                DAKm8.PercentInput = input(ConstantTable2.ConstantHashValue(24), Option_column)
                stateTwo = -14
                GoTo L5
            Case -171
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                stateTwo = -13
                GoTo L5
            Case -170
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                stateTwo = -11
                GoTo L5
            Case -169
                ' When the total differs from ConstantKeyValue(5), control leaves for the split at
                ' L7 and skips whatever cases of this loop have not yet run. Only a total equal to
                ' ConstantKeyValue(5) keeps the loop going until case -168 returns.
                If temp <> ConstantTable2.ConstantKeyValue(5) Then GoTo L7
                stateTwo = -10
                GoTo L5
            Case -168
                Return
        End Select
L6:
        stateTwo = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo L5
L7:
        ' Fixed totals bypass the percentage arithmetic. A total of ConstantKeyValue(0) puts it
        ' all in one group, chosen by comparing PercentInput with ConstantKeyValue(6). A total of
        ' ConstantKeyValue(8) splits it evenly.
        If temp = ConstantTable2.ConstantKeyValue(0) Then
            If DAKm8.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
            DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If temp = ConstantTable2.ConstantKeyValue(8) Then
            DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' N1 is the share of N given by PercentInput out of ConstantKeyValue(10), and N2 is the
        ' remainder. For example, N = 40 with PercentInput equal to a quarter of
        ' ConstantKeyValue(10) gives N1 = 10 and N2 = 30.
        scaled = DAKm8.N * DAKm8.PercentInput / ConstantTable2.ConstantKeyValue(10)
        rounded = NumericHelpers.RoundHalfAway(scaled)
        DAKm8.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N2 = Math.Abs(DAKm8.N - DAKm8.N1)
        GoTo L9
L8:
        ' L8 only re-enters the main dispatch with state 15 after LowerLimit is read.
        state = 15
        GoTo L0
L9:
        ' PercentGroup1 is rebuilt from the whole-number N1, so it may differ from PercentInput.
        ' In the example, 10 / 40 gives a quarter of ConstantKeyValue(10) again. N is never zero
        ' here, because the fixed-total branches return before this point.
        DAKm8.PercentGroup1 = DAKm8.N1 / DAKm8.N * ConstantTable2.ConstantKeyValue(10)
' Target of codes 4 to 9: the method ends with only the scalar fields loaded.
L10:
    End Sub

    ''' <summary>
    ''' Computes Result from the fields loaded by ActiveArrayDGUS. It checks the inputs, builds a
    ''' variance from the limits, Offset, Scale, M and Rho, turns it into a shift, and then
    ''' evaluates a one-sided or two-sided standard normal tail chosen by Option_column.Sides.
    ''' </summary>
    Private Sub calc_Cap_nen_Tiet_2_BHD(ByRef DAKm8 As PassStructures.RiskInputs, ByRef Option_column As PassStructures.BinaryInputSet)
        Dim adjusted As Double
        Dim term1 As Double
        Dim term2 As Double
        Dim term3 As Double
        Dim term4 As Double
        Dim crossTerm As Double
        Dim variance As Double
        Dim shift As Double
        Dim sides As Integer
        Dim zValue As Double
        Dim lowerTail As Double
        Dim zLower As Double
        Dim upperPart As Double
        Dim lowerPart As Double
        Dim arg As Double
        Dim tail As Double
        Dim unit As Double
        Dim zUpper As Double
        Dim unitTwo As Double
        Dim state As Integer
        Dim stateOne As Integer
        Dim stateTwo As Integer
        Dim ordered As Integer
        Dim inRange As Integer
        ' ConstantKeyValue(9) is the result left in place whenever any guard below fails or the
        ' variance is too small.
        DAKm8.Result = ConstantTable2.ConstantKeyValue(9)
        ' y is N1 + N2 less ConstantKeyValue(8). It is required to be at least ConstantKeyValue(0)
        ' and later divides the variance when the shift is formed.
        Dim y As Double = DAKm8.N1 + DAKm8.N2 - ConstantTable2.ConstantKeyValue(8)
        If DAKm8.Scale > ConstantTable2.ConstantKeyValue(5) Then
            ' AndAlso stops at the first failed test, so a later field is never compared once an
            ' earlier one has failed.
            If DAKm8.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso DAKm8.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso DAKm8.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso DAKm8.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso y >= ConstantTable2.ConstantKeyValue(0) AndAlso DAKm8.M >= ConstantTable2.ConstantKeyValue(8) AndAlso DAKm8.UpperLimit > ConstantTable2.ConstantKeyValue(5) Then
                ' ordered is 0 only when LowerLimit exceeds ConstantKeyValue(5) and the 0/1 flag
                ' from UpperLimit >= LowerLimit equals ConstantHashValue(0). And evaluates both
                ' sides.
                If DAKm8.LowerLimit > ConstantTable2.ConstantKeyValue(5) And (If(Not (DAKm8.UpperLimit >= DAKm8.LowerLimit), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ordered = 0
                Else
                    ordered = 1
                End If
                If ordered = 0 AndAlso DAKm8.Offset > ConstantTable2.ConstantKeyValue(5) Then
                    ' Rho is tested against ConstantKeyValue(49) and ConstantKeyValue(0) through
                    ' the same 0/1-flag comparison. inRange = 0 lets the calculation proceed.
                    If (If(Not (DAKm8.Rho >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(Not (DAKm8.Rho <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        inRange = 0
                    Else
                        inRange = 1
                    End If
                    If inRange = 0 Then
                        ' range is the gap between the two limits and feeds both term2 and
                        ' crossTerm.
                        Dim range As Double = DAKm8.UpperLimit - DAKm8.LowerLimit
                        GoTo L1
L0:
                        ' The cases have data dependencies: adjusted must come before term1 and
                        ' crossTerm, all terms before variance, and variance before the size check
                        ' and shift. Locals start at zero, so a changed next-state value would
                        ' silently use zeros.
                        state = state Xor ConstantTable2.ConstantHashValue(116)
                        Select Case state
                            Case 173
                                sides = Option_column.Sides
                                state = 20
                                GoTo L0
                            Case 174
                                term2 = DAKm8.Scale * DAKm8.Scale * (range + DAKm8.LowerLimit / DAKm8.M) ^ ConstantTable2.ConstantKeyValue(8)
                                state = 23
                                GoTo L0
                            Case 175
                                ' variance is ConstantKeyValue(8) times the four terms less the
                                ' Rho-weighted cross term. Only its absolute value is used
                                ' afterwards.
                                variance = ConstantTable2.ConstantKeyValue(8) * (term1 + term2 + term3 + term4 - crossTerm)
                                state = 16
                                GoTo L0
                            Case 176
                                ' A variance whose square root does not exceed ConstantKeyValue(5)
                                ' ends the method at L10, leaving Result at its sentinel and
                                ' avoiding a zero divisor in shift.
                                If Not (Math.Sqrt(Math.Abs(variance)) > ConstantTable2.ConstantKeyValue(5)) Then GoTo L10
                                state = 22
                                GoTo L0
                            Case 177
                                crossTerm = ConstantTable2.ConstantKeyValue(8) * DAKm8.Scale * adjusted * range * DAKm8.Rho * DAKm8.Rho
                                state = 15
                                GoTo L0
                            Case 178
                                term4 = DAKm8.Scale * DAKm8.Scale * DAKm8.LowerLimit * DAKm8.LowerLimit * (DAKm8.M - ConstantTable2.ConstantKeyValue(0)) / (DAKm8.M * DAKm8.M)
                                state = 17
                                GoTo L0
                            Case 179
                                adjusted = DAKm8.R1 * DAKm8.UpperLimit - DAKm8.Offset
                                state = 21
                                GoTo L0
                            Case 180
                                ' Sides is offset by ConstantHashValue(1): the three resulting
                                ' values pick the two one-sided forms (L2, L5) and the two-sided
                                ' form (L6). Any other value continues the loop with state 24.
                                Select Case sides - ConstantTable2.ConstantHashValue(1)
                                    Case 0
                                        GoTo L2
                                    Case 1
                                        GoTo L5
                                    Case 2
                                        GoTo L6
                                End Select
                                state = 24
                                GoTo L0
                            Case 181
                                term1 = (adjusted + DAKm8.Offset / DAKm8.M) ^ ConstantTable2.ConstantKeyValue(8)
                                state = 14
                                GoTo L0
                            Case 182
                                ' shift is the gap (R1 - Scale) * UpperLimit measured in units of
                                ' sqrt(|variance / y|). Every tail below is taken at a quantile
                                ' minus this shift.
                                shift = (DAKm8.R1 - DAKm8.Scale) * DAKm8.UpperLimit / Math.Sqrt(Math.Abs(variance / y))
                                state = 13
                                GoTo L0
                            Case 183
                                term3 = DAKm8.Offset * DAKm8.Offset * (DAKm8.M - ConstantTable2.ConstantKeyValue(0)) / (DAKm8.M * DAKm8.M)
                                state = ConstantTable2.ConstantHashValue(64)
                                GoTo L0
                            Case 184
                                Return
                        End Select
L1:
                        state = ConstantTable2.ConstantHashValue(121)
                        GoTo L0
L2:
                        ' Upper one-sided form: the quantile of ConstantKeyValue(0) - Alpha is
                        ' taken, and Result is ConstantKeyValue(0) minus the CDF at that quantile
                        ' less shift.
                        arg = ConstantTable2.ConstantKeyValue(0) - DAKm8.Alpha
                        GoTo L4
L3:
                        ' arg is reused. Case 168 must read it as the probability before case 167
                        ' overwrites it with zValue - shift, and case 166 then stores the tail.
                        stateOne = stateOne Xor ConstantTable2.ConstantHashValue(262)
                        Select Case stateOne
                            Case 166
                                DAKm8.Result = lowerTail
                                stateOne = 14
                                GoTo L3
                            Case 167
                                unit = ConstantTable2.ConstantKeyValue(0)
                                arg = zValue - shift
                                lowerTail = unit - ApproximationMath.StandardNormalCdf(arg)
                                stateOne = 1
                                GoTo L3
                            Case 168
                                zValue = ApproximationMath.StandardNormalQuantile(arg)
                                stateOne = 0
                                GoTo L3
                            Case 169
                                Return
                        End Select
L4:
                        stateOne = ConstantTable2.ConstantHashValue(67)
                        GoTo L3
L5:
                        ' Lower one-sided form: Result is the normal CDF at the Alpha quantile
                        ' minus shift.
                        arg = ApproximationMath.StandardNormalQuantile(DAKm8.Alpha) - shift
                        tail = ApproximationMath.StandardNormalCdf(arg)
                        DAKm8.Result = tail
                        Return
L6:
                        ' Two-sided form: Alpha is split by ConstantKeyValue(8) between the two
                        ' tails.
                        arg = DAKm8.Alpha / ConstantTable2.ConstantKeyValue(8)
                        GoTo L8
L7:
                        ' Case 167 builds both quantiles and leaves arg = zUpper - shift. Case 166
                        ' must run next, before case 168 overwrites arg with zLower - shift.
                        ' Otherwise upperPart would be taken at the wrong point.
                        stateTwo = stateTwo Xor ConstantTable2.ConstantHashValue(49)
                        Select Case stateTwo
                            Case 166
                                upperPart = ApproximationMath.StandardNormalCdf(arg)
                                stateTwo = 3
                                GoTo L7
                            Case 167
                                zUpper = ApproximationMath.StandardNormalQuantile(arg)
                                arg = ConstantTable2.ConstantKeyValue(0) - DAKm8.Alpha / ConstantTable2.ConstantKeyValue(8)
                                zLower = ApproximationMath.StandardNormalQuantile(arg)
                                arg = zUpper - shift
                                stateTwo = 13
                                GoTo L7
                            Case 168
                                unitTwo = ConstantTable2.ConstantKeyValue(0)
                                arg = zLower - shift
                                lowerPart = unitTwo - ApproximationMath.StandardNormalCdf(arg)
                                stateTwo = ConstantTable2.ConstantHashValue(2)
                                GoTo L7
                            Case 169
                                GoTo L9
                        End Select
L8:
                        stateTwo = ConstantTable2.ConstantHashValue(31)
                        GoTo L7
L9:
                        ' Result sums the lower-side CDF and the upper-side complement.
                        DAKm8.Result = upperPart + lowerPart
                    End If
                End If
            End If
        End If
' Every failed guard lands here with Result still at ConstantKeyValue(9).
L10:
    End Sub

    ''' <summary>
    ''' Fills columnForPage with titles reordered by x. Each visited position index receives
    ''' columnTitle(x(index)), so x(index) = 2 puts columnTitle(2) there. x must cover every visited
    ''' index and hold valid title indices, or an IndexOutOfRangeException is raised.
    ''' </summary>
    Private Sub ActiveArrayDoThiUngSuatTrongDat(ByVal columnsize2 As Integer, ByVal columnTitle As String(), ByVal x As Integer(), ByRef columnForPage As String())
        Dim lastIndex As Integer
        Dim index As Integer
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer
        ' The array is always replaced, so any caller-supplied contents are discarded. Its upper
        ' bound is columnsize2 + ConstantHashValue(1) - 1.
        columnForPage = New String(columnsize2 + ConstantTable2.ConstantHashValue(1) - 1) {}
        GoTo L6
L0:
        ' stateA selects the setup step in L5, while stateB and stateC route control back to it.
        ' Each label XORs its state with a table value before the next jump.
        stateA = stateA Xor ConstantTable2.ConstantHashValue(53)
        GoTo L4
L1:
        stateB = stateB Xor ConstantTable2.ConstantHashValue(116)
        GoTo L3
L2:
        stateC = stateC Xor ConstantTable2.ConstantHashValue(262)
        Select Case stateC
            Case -162
                GoTo L4
            Case -161
                Select Case stateB
                    Case -169
                        GoTo L5
                    Case -168
                        GoTo L6
                    Case -167
                        GoTo L7
                End Select
                stateC = -7
                GoTo L2
            Case -160
                GoTo L1
        End Select
L3:
        stateC = SampleSizeCalculator2.SelectConstant(84)
        GoTo L2
L4:
        stateB = Support.ValueSource.SeedKey(74)
        stateC = -57
        GoTo L2
L5:
        ' These cases set index and lastIndex before the copy loop. The copy case must come last,
        ' because it reads both.
        Select Case stateA
            Case -171
                index = ConstantTable2.ConstantHashValue(0)
                stateA = -7
                GoTo L0
            Case -170
                lastIndex = columnsize2
                stateA = -5
                GoTo L0
            Case -169
                ' The loop runs from ConstantHashValue(0) up to columnsize2 inclusive, stepping by
                ' ConstantHashValue(1). If index starts above lastIndex, nothing is copied.
                Do While index <= lastIndex
                    columnForPage(index) = columnTitle(x(index))
                    index = index + ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                stateB = -8
                GoTo L1
        End Select
L6:
        stateA = SampleSizeCalculator2.SelectConstant(84)
        stateB = -7
        GoTo L1
L7:
        GoTo L0
    End Sub

End Module

''' <summary>
''' Mirrors the first module, with an F-distribution calculation and different input rows for R1.
''' </summary>
Module StressStateModule

    Private Enum ShapeSlot
        Unset = 0
        Flag = 1
        Mode = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Step8 = 8
        Step12 = 12
        Result = 13
        Step11 = 11
    End Enum

    ''' <summary>
    ''' Loads one input column into DAKm8 for calc_Cap_nen_Tiet_2. It sets Allocation, RU, Target,
    ''' Result, Alpha and R1, then sizes the groups by allocation code exactly as ActiveArrayDGUS
    ''' does. A and Z are never read.
    ''' </summary>
    Private Sub ActiveArrayUngSuataiLopDatthu2(ByRef A As Integer, ByRef Z As Integer, ByRef Option_column As Integer, ByRef DAKm8 As PassStructures.RiskInputs, ByRef input As Double(,), ByRef i As Integer)
        Dim allocationCode As Integer
        Dim current As Double
        Dim temp As Double
        Dim rounded As Double
        Dim scaled As Double
        Dim state As Integer
        Dim stateTwo As Integer
        Dim stateThree As Integer
        DAKm8.Allocation = i
        GoTo L1
L0:
        ' Dispatch starts from SeedKey(90), and each pass XORs with ConstantHashValue(262). Case
        ' -164 copies Allocation into allocationCode and re-enters through L12 before the size
        ' branch in case -160 can use it.
        state = state Xor ConstantTable2.ConstantHashValue(262)
        Select Case state
            Case -164
                allocationCode = DAKm8.Allocation
                GoTo L12
            Case -163
                ' RU is not read from input. Each load sets it to ConstantKeyValue(0), and
                ' calc_Cap_nen_Tiet_2 requires it to exceed ConstantKeyValue(5).
                DAKm8.RU = ConstantTable2.ConstantKeyValue(0)
                state = -59
                GoTo L0
            Case -162
                DAKm8.Target = input(ConstantTable2.ConstantHashValue(8), Option_column)
                state = -5
                GoTo L0
            Case -161
                ' Result and Target share the row at ConstantHashValue(8), as in the first loader.
                DAKm8.Result = input(ConstantTable2.ConstantHashValue(8), Option_column)
                state = -7
                GoTo L0
            Case -160
                ' Same code groups as in ActiveArrayDGUS: two sizes, size plus ratio, or total
                ' plus percentage. Codes 4 to 9 leave sizes untouched, and other codes continue
                ' the loop with state -60.
                Select Case allocationCode
                    Case 0, 2, 10, 13
                        GoTo L3
                    Case 1, 11, 12
                        GoTo L2
                    Case 3, 14
                        GoTo L8
                    Case 4 To 9
                        GoTo L14
                End Select
                state = -60
                GoTo L0
            Case -159
                DAKm8.Alpha = input(ConstantTable2.ConstantHashValue(15), Option_column)
                state = -8
                GoTo L0
            Case -158
                ' R1 here comes from the row at ConstantHashValue(12), the row the first loader
                ' uses for UpperLimit.
                DAKm8.R1 = input(ConstantTable2.ConstantHashValue(12), Option_column)
                state = -58
                GoTo L0
            Case -157
                Return
        End Select
L1:
        state = Support.ValueSource.SeedKey(90)
        GoTo L0
L2:
        DAKm8.N1 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N2 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(24), Option_column))
        If DAKm8.N2 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N = DAKm8.N1 + DAKm8.N2
        Return
L3:
        DAKm8.N1 = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.RatioInput = input(ConstantTable2.ConstantHashValue(24), Option_column)
        GoTo L5
L4:
        ' Ratio-mode dispatch. Case -162 must copy N1 into current before case -164 tests it. A
        ' current different from ConstantKeyValue(5) goes to L6, and an equal one stays in the
        ' loop, whose other cases set the ConstantKeyValue(5) fallbacks before case -159 reaches
        ' L7.
        stateTwo = stateTwo Xor ConstantTable2.ConstantHashValue(49)
        Select Case stateTwo
            Case -164
                If current <> ConstantTable2.ConstantKeyValue(5) Then GoTo L6
                stateTwo = -53
                GoTo L4
            Case -163
                DAKm8.Ratio = ConstantTable2.ConstantKeyValue(5)
                stateTwo = -54
                GoTo L4
            Case -162
                current = DAKm8.N1
                stateTwo = -9
                GoTo L4
            Case -161
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                stateTwo = -10
                GoTo L4
            Case -160
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                stateTwo = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                GoTo L4
            Case -159
                GoTo L7
        End Select
L5:
        stateTwo = HypothesisSolverA.MapCodeToValue(95)
        GoTo L4
L6:
        ' ConstantKeyValue(0) is tested before ConstantKeyValue(8), so if the two were equal the
        ' RatioInput sign test would decide.
        If current = ConstantTable2.ConstantKeyValue(0) Then
            If DAKm8.RatioInput >= ConstantTable2.ConstantKeyValue(0) Then
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.Ratio = ConstantTable2.ConstantKeyValue(5)
            Else
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
                DAKm8.Ratio = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf current = ConstantTable2.ConstantKeyValue(8) Then
            DAKm8.N1 = ConstantTable2.ConstantKeyValue(8)
            DAKm8.N2 = ConstantTable2.ConstantKeyValue(8)
            DAKm8.Ratio = ConstantTable2.ConstantKeyValue(0)
        Else
            ' Same rounding as the first loader. For example, N1 = 8 and RatioInput = 0.5 give N2
            ' = 4 and Ratio = 0.5.
            temp = DAKm8.N1 * DAKm8.RatioInput
            DAKm8.N2 = Math.Abs(NumericHelpers.RoundHalfAway(temp))
            If DAKm8.N2 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.Ratio = DAKm8.N2 / DAKm8.N1
        End If
L7:
        ' Every ratio path ends with N = N1 + N2.
        DAKm8.N = DAKm8.N1 + DAKm8.N2
        Return
L8:
        ' Percentage mode reads the total N first, then splits it.
        DAKm8.N = NumericHelpers.RoundHalfAway(input(ConstantTable2.ConstantHashValue(6), Option_column))
        GoTo L10
L9:
        ' stateThree starts from GetCaseValue(102) and is XORed with ConstantHashValue(238). Case
        ' -161 must store N in temp before case -159 compares it.
        stateThree = stateThree Xor ConstantTable2.ConstantHashValue(238)
        Select Case stateThree
            Case -161
                temp = DAKm8.N
                stateThree = -60
                GoTo L9
            Case -160
                DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(5)
                stateThree = -64
                GoTo L9
            Case -159
                ' A total other than ConstantKeyValue(5) leaves for L11. An equal total keeps the
                ' fixed fallbacks and returns through case -155.
                If temp <> ConstantTable2.ConstantKeyValue(5) Then GoTo L11
                stateThree = HypothesisSolverA.MapCodeToValue(98)
                GoTo L9
            Case -158
                DAKm8.PercentInput = input(ConstantTable2.ConstantHashValue(24), Option_column)
                stateThree = -6
                GoTo L9
            Case -157
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                stateThree = -59
                GoTo L9
            Case -156
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
                stateThree = -58
                GoTo L9
            Case -155
                Return
        End Select
L10:
        stateThree = TrialBoundsThree.GetCaseValue(102)
        GoTo L9
L11:
        ' Fixed totals are handled as in ActiveArrayDGUS: one group by PercentInput for
        ' ConstantKeyValue(0), and an even split for ConstantKeyValue(8).
        If temp = ConstantTable2.ConstantKeyValue(0) Then
            If DAKm8.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
                DAKm8.N2 = ConstantTable2.ConstantKeyValue(5)
                DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(10)
                Return
            End If
            DAKm8.N1 = ConstantTable2.ConstantKeyValue(5)
            DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If temp = ConstantTable2.ConstantKeyValue(8) Then
            DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.N2 = ConstantTable2.ConstantKeyValue(0)
            DAKm8.PercentGroup1 = ConstantTable2.ConstantKeyValue(6)
            Return
        End If
        ' For example, N = 50 with PercentInput at one fifth of ConstantKeyValue(10) gives N1 = 10
        ' and N2 = 40.
        scaled = DAKm8.N * DAKm8.PercentInput / ConstantTable2.ConstantKeyValue(10)
        rounded = NumericHelpers.RoundHalfAway(scaled)
        DAKm8.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
        If DAKm8.N1 < ConstantTable2.ConstantKeyValue(0) Then DAKm8.N1 = ConstantTable2.ConstantKeyValue(0)
        DAKm8.N2 = Math.Abs(DAKm8.N - DAKm8.N1)
        GoTo L13
L12:
        state = TrialBoundsThree.GetCaseValue(102)
        GoTo L0
L13:
        ' Recomputed from the whole-number split, as in the first loader.
        DAKm8.PercentGroup1 = DAKm8.N1 / DAKm8.N * ConstantTable2.ConstantKeyValue(10)
' Codes 4 to 9 end here without setting sizes.
L14:
    End Sub

    ''' <summary>
    ''' Computes Result from an F distribution with df1 and df2 taken from the group sizes.
    ''' Quantiles at Alpha are scaled by RU / R1, and Option_column.Sides selects one of three tail
    ''' forms. A failed guard or a non-positive scaled quantile produces fixed results.
    ''' </summary>
    Private Sub calc_Cap_nen_Tiet_2(ByRef DAKm8 As PassStructures.RiskInputs, ByRef Option_column As PassStructures.BinaryInputSet)
        Dim df2 As Double
        Dim sides As Integer
        Dim scaledLower As Double
        Dim upperQuantile As Double
        Dim upperScaled As Double
        Dim lowerScaled As Double
        Dim scaled As Double
        Dim arg As Double
        Dim upperPart As Double
        Dim lowerPart As Double
        Dim lowerQuantile As Double
        Dim state As Integer
        Dim stateTwo As Integer
        Dim stateThree As Integer
        Dim outsideRange As Integer
        ' ConstantKeyValue(9) is returned unchanged when RU, R1, Alpha, N1 or N2 fail their
        ' guards.
        DAKm8.Result = ConstantTable2.ConstantKeyValue(9)
        If DAKm8.RU > ConstantTable2.ConstantKeyValue(5) Then
            If DAKm8.R1 > ConstantTable2.ConstantKeyValue(5) Then
                If DAKm8.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso DAKm8.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso DAKm8.N2 > ConstantTable2.ConstantKeyValue(5) Then
                    ' Both degrees of freedom are the group size less ConstantKeyValue(0). df2 is
                    ' only set inside the dispatch loop (case 162).
                    Dim df1 As Double = DAKm8.N1 - ConstantTable2.ConstantKeyValue(0)
                    GoTo L1
L0:
                    ' Case 163 (sides) and case 162 (df2) must both run before case 161 dispatches
                    ' on sides. Otherwise the tails would see a zero df2 or a zero side count.
                    state = state Xor ConstantTable2.ConstantHashValue(262)
                    Select Case state
                        Case 161
                            ' The ConstantHashValue(1)-offset side count picks L2, L3 or L7. Other
                            ' values continue the loop with state 3.
                            Select Case sides - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    GoTo L2
                                Case 1
                                    GoTo L3
                                Case 2
                                    GoTo L7
                            End Select
                            state = 3
                            GoTo L0
                        Case 162
                            df2 = DAKm8.N2 - ConstantTable2.ConstantKeyValue(0)
                            state = 4
                            GoTo L0
                        Case 163
                            sides = Option_column.Sides
                            state = 6
                            GoTo L0
                        Case 164
                            Return
                    End Select
L1:
                    state = ConstantTable2.ConstantHashValue(15)
                    GoTo L0
L2:
                    ' The quantile is scaled by RU/R1 before the probability is taken. Example: RU
                    ' = 2 and R1 = 4 halve it. A scaled value not above ConstantKeyValue(5) gives
                    ' Result = ConstantKeyValue(5) instead of calling FDistributionCdf.
                    scaled = ApproximationMath.FDistributionQuantile(DAKm8.Alpha, df1, df2) * DAKm8.RU / DAKm8.R1
                    If scaled > ConstantTable2.ConstantKeyValue(5) Then
                        DAKm8.Result = ApproximationMath.FDistributionCdf(scaled, df1, df2)
                        Return
                    End If
                    DAKm8.Result = ConstantTable2.ConstantKeyValue(5)
                    Return
L3:
                    ' This form takes the quantile at ConstantKeyValue(0) - Alpha and reports
                    ' ConstantKeyValue(0) minus the CDF at its scaled value.
                    arg = ConstantTable2.ConstantKeyValue(0) - DAKm8.Alpha
                    GoTo L5
L4:
                    ' Case 171 scales the quantile and case 172 checks it. Case 170 then forms
                    ' Result only for a scaled value above ConstantKeyValue(5), and the loop
                    ' returns through case 173.
                    stateTwo = stateTwo Xor ConstantTable2.ConstantHashValue(238)
                    Select Case stateTwo
                        Case 170
                            DAKm8.Result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(scaledLower, df1, df2)
                            stateTwo = ConstantTable2.ConstantHashValue(24)
                            GoTo L4
                        Case 171
                            scaledLower = ApproximationMath.FDistributionQuantile(arg, df1, df2) * DAKm8.RU / DAKm8.R1
                            stateTwo = 9
                            GoTo L4
                        Case 172
                            If Not (scaledLower > ConstantTable2.ConstantKeyValue(5)) Then GoTo L6
                            stateTwo = 15
                            GoTo L4
                        Case 173
                            Return
                    End Select
L5:
                    stateTwo = ConstantTable2.ConstantHashValue(18)
                    GoTo L4
L6:
                    ' A scaled quantile not above ConstantKeyValue(5) gives Result =
                    ' ConstantKeyValue(5) without calling FDistributionCdf.
                    DAKm8.Result = ConstantTable2.ConstantKeyValue(5)
                    Return
L7:
                    ' Two-sided form: Alpha is split by ConstantKeyValue(8) between the tails.
                    arg = DAKm8.Alpha / ConstantTable2.ConstantKeyValue(8)
                    GoTo L9
L8:
                    ' arg is reused. Case 171 must take the quantile at Alpha /
                    ' ConstantKeyValue(8) before case 172 replaces arg with its complement, and
                    ' case 170 reads the complement and scales both. Case 173 then needs both
                    ' scaled values.
                    stateThree = stateThree Xor ConstantTable2.ConstantHashValue(117)
                    Select Case stateThree
                        Case 170
                            lowerQuantile = ApproximationMath.FDistributionQuantile(arg, df1, df2)
                            upperScaled = upperQuantile * DAKm8.RU / DAKm8.R1
                            lowerScaled = lowerQuantile * DAKm8.RU / DAKm8.R1
                            stateThree = ConstantTable2.ConstantHashValue(67)
                            GoTo L8
                        Case 171
                            upperQuantile = ApproximationMath.FDistributionQuantile(arg, df1, df2)
                            stateThree = 14
                            GoTo L8
                        Case 172
                            arg = ConstantTable2.ConstantKeyValue(0) - DAKm8.Alpha / ConstantTable2.ConstantKeyValue(8)
                            stateThree = 8
                            GoTo L8
                        Case 173
                            ' And evaluates both comparisons. If either scaled quantile is not
                            ' above ConstantKeyValue(5), outsideRange becomes 1.
                            If Not (lowerScaled > ConstantTable2.ConstantKeyValue(5) And upperScaled > ConstantTable2.ConstantKeyValue(5)) Then GoTo L10
                            stateThree = 12
                            GoTo L8
                        Case 174
                            outsideRange = 0
                            GoTo L11
                    End Select
L9:
                    stateThree = ConstantTable2.ConstantHashValue(25)
                    GoTo L8
L10:
                    outsideRange = 1
L11:
                    ' The result is the CDF at the scaled quantile of Alpha / ConstantKeyValue(8),
                    ' plus ConstantKeyValue(0) minus the CDF at the scaled quantile of its
                    ' complement.
                    If outsideRange = 0 Then
                        upperPart = ApproximationMath.FDistributionCdf(upperScaled, df1, df2)
                        lowerPart = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerScaled, df1, df2)
                        DAKm8.Result = upperPart + lowerPart
                        Return
                    End If
                    ' A rejected scaled quantile gives ConstantKeyValue(5) rather than the
                    ' sentinel.
                    DAKm8.Result = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reordering as ActiveArrayDoThiUngSuatTrongDat: position index gets
    ''' columnTitle(x(index)) for each index up to columnsize2. Only the table keys that drive its
    ''' three states differ.
    ''' </summary>
    Private Sub ActiveArray340(ByVal columnsize2 As Integer, ByVal columnTitle As String(), ByVal x As Integer(), ByRef columnForPage As String())
        Dim lastIndex As Integer
        Dim index As Integer
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer
        ' The output array is always newly allocated, with upper bound columnsize2 +
        ' ConstantHashValue(1) - 1.
        columnForPage = New String(columnsize2 + ConstantTable2.ConstantHashValue(1) - 1) {}
        GoTo L6
L0:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(116)
        GoTo L4
L1:
        stateB = stateB Xor ConstantTable2.ConstantHashValue(527)
        GoTo L3
L2:
        stateC = stateC Xor ConstantTable2.ConstantHashValue(52)
        Select Case stateC
            Case -173
                GoTo L4
            Case -172
                Select Case stateB
                    Case -162
                        GoTo L5
                    Case -161
                        GoTo L6
                    Case -160
                        GoTo L7
                End Select
                stateC = -2
                GoTo L2
            Case -171
                GoTo L1
        End Select
L3:
        stateC = SampleSizeCalculator2.SelectConstant(78)
        GoTo L2
L4:
        stateB = Support.ValueSource.SeedKey(74)
        stateC = -8
        GoTo L2
L5:
        ' Cases 172 and 173 set lastIndex and index. The copy in case 174 needs both, so it must
        ' be reached after them.
        Select Case stateA
            Case 172
                lastIndex = columnsize2
                stateA = 13
                GoTo L0
            Case 173
                index = ConstantTable2.ConstantHashValue(0)
                stateA = 14
                GoTo L0
            Case 174
                ' The loop copies nothing when index starts above lastIndex. x and columnTitle
                ' must be large enough for every visited index, or an IndexOutOfRangeException is
                ' raised.
                Do While index <= lastIndex
                    columnForPage(index) = columnTitle(x(index))
                    index = index + ConstantTable2.ConstantHashValue(1)
                Loop
                Return
            Case Else
                stateB = -10
                GoTo L1
        End Select
L6:
        stateA = ConstantTable2.ConstantHashValue(31)
        stateB = -55
        GoTo L1
L7:
        GoTo L0
    End Sub

End Module
