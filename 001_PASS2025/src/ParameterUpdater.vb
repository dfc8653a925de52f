''' <summary>
''' Normalizes a PASSEquivRType record and records its fields in column source.J of a
''' two-dimensional table, and separately computes a probability from Student t distributions.
''' UpdateParameters rounds the sizes N1 and N2 by the rule in UseR, hands the record to target,
''' settles the limits RL and RU by LimitsEqual, takes their logarithms and writes chosen fields to
''' table rows indexed through ConstantHashValue. ComputeResidual derives degrees and a critical
''' value, then picks a branch from how ratio compares with ConstantKeyValue(0). Control moves
''' through integer states that are XORed with a key before each Select Case.
''' </summary>
Module ParameterUpdater

    ''' <summary>
    ''' Rewrites source in place, then hands it to target and fills column source.J of table. The
    ''' table must hold that column and every row index drawn from ConstantHashValue below, or a
    ''' write throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub UpdateParameters(ByRef source As AdjustmentModels.PASSEquivRType, ByRef target As AdjustmentModels.PASSEquivRType, ByRef table(,) As Double)

        Dim firstValue As Double
        Dim secondValue As Double

        Dim roundingMode As Integer

        Dim product As Double
        Dim limitMode, rowState, entryState, valueState As Integer


        ' Finish is reset first; depending on which states the entry dispatcher visits, it may
        ' also reset iter and set Old1 and Old2 to ConstantKeyValue(9).
        source.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo L1

L0:
        ' Each pass XORs entryState with the key and dispatches on the result, so a plain number
        ' assigned in a case leads next to that number XOR the key, not the number itself. A
        ' result matching no case falls out to L1, which restarts the entry sequence.
        entryState = entryState Xor ConstantTable2.ConstantHashValue(238)
        Select Case entryState
            Case 173
                source.iter = ConstantTable2.ConstantHashValue(0)
                GoTo L15
            Case 174
                source.Old1 = ConstantTable2.ConstantKeyValue(9)
                entryState = 10
                GoTo L0
            Case 175
                source.Old2 = ConstantTable2.ConstantKeyValue(9)
                entryState = 21
                GoTo L0
            Case 176
                ' An Alpha above ConstantKeyValue(5) skips to L3 unchanged; otherwise the
                ' dispatcher continues with state 20, and L2, reached from case 177, replaces
                ' Alpha with ConstantKeyValue(55).
                If Not (source.Alpha <= ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L3
                End If
                entryState = 20
                GoTo L0
            Case 177
                GoTo L2
            Case Else
        End Select
L1:
        entryState = ConstantTable2.ConstantHashValue(24)
        GoTo L0
L2:
        source.Alpha = ConstantTable2.ConstantKeyValue(55)
L3:
        source.Power = source.Power
        GoTo L5

L4:
        ' Once control leaves this dispatcher for a rounding block or L9 it never comes back here,
        ' so the N1 written at row ConstantHashValue(2) is always the unrounded input.
        valueState = valueState Xor ConstantTable2.ConstantHashValue(526)
        Select Case valueState
            Case 168
                table(ConstantTable2.ConstantHashValue(2), source.J) = source.N1
                valueState = ConstantTable2.ConstantHashValue(1)
                GoTo L4
            Case 169
                roundingMode = source.UseR
                valueState = 2
                GoTo L4
            Case 170
                ' A UseR outside 0 to 2 matches no inner case and the dispatch continues with
                ' state 3; if it then reaches L9 through case 171, firstValue and secondValue
                ' still hold their default of zero and both sizes become zero.
                Select Case roundingMode
                    Case 0
                        GoTo L6
                    Case 1
                        GoTo L7
                    Case 2
                        GoTo L8
                End Select
                valueState = 3
                GoTo L4
            Case 171
                GoTo L9
        End Select
L5:
        valueState = ConstantTable2.ConstantHashValue(0)
        GoTo L4

L6:
        ' Mode 0 rounds each size on its own; only the first is floored at ConstantKeyValue(0)
        ' here, and the second gets the same floor after L9.
        firstValue = NumericHelpers.RoundHalfAway(source.N1)
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        secondValue = NumericHelpers.RoundHalfAway(source.N2)
        GoTo L9

L7:
        firstValue = NumericHelpers.RoundHalfAway(source.N1)
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Mode 1 takes the second size as N2 times the first. For example N1 = 10.4 and N2 = 1.5
        ' give a first size of 10, if that is not below the floor, and a second size of
        ' RoundHalfAway(15) = 15.
        product = firstValue * source.N2
        secondValue = Math.Abs(NumericHelpers.RoundHalfAway(product))
        GoTo L9

' Mode 2 treats N1 as a total and derives the first size from N1 times N2, scaled by
' ConstantKeyValue(10). The second size is the remainder from the rounded N1. For example,
' N1 = 20.4 and a first size of 8 give 12.
L8:
        product = NumericHelpers.RoundHalfAway(source.N1) * source.N2 / ConstantTable2.ConstantKeyValue(10)
        firstValue = Math.Abs(NumericHelpers.RoundHalfAway(product))
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Abs keeps the remainder non-negative when the derived first size is larger than the
        ' rounded N1.
        secondValue = Math.Abs(NumericHelpers.RoundHalfAway(source.N1) - firstValue)

L9:
        ' All modes join here with both sizes settled, and N2 now gets the ConstantKeyValue(0)
        ' floor that the first size received inside its block.
        source.N1 = firstValue
        source.N2 = secondValue

        If source.N2 < ConstantTable2.ConstantKeyValue(0) Then
            source.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' target takes the record only after N1 and N2 are rewritten, so the limit and row steps
        ' below see the new sizes; the raw limits and the column J are still read from source.
        target = source

        ' LimitsEqual equal to ConstantHashValue(1) keeps RU and derives RL, ConstantHashValue(2)
        ' keeps RL and derives RU, and any other value keeps both limits independently. Each limit
        ' is taken as an absolute value and swapped for a fixed constant when it equals
        ' ConstantKeyValue(5).
        limitMode = target.LimitsEqual
        If limitMode <> ConstantTable2.ConstantHashValue(1) Then
            If limitMode = ConstantTable2.ConstantHashValue(2) Then
                GoTo L10
            End If
            GoTo L11
        End If
        target.RU = Math.Abs(source.RU)
        If target.RU = ConstantTable2.ConstantKeyValue(5) Then
            target.RU = ConstantTable2.ConstantKeyValue(21)
        End If
        ' RL is tied to RU as ConstantKeyValue(0) divided by RU, so in this mode a change to RU
        ' moves both limits.
        target.RL = ConstantTable2.ConstantKeyValue(0) / target.RU
        GoTo L12

L10:
        target.RL = Math.Abs(source.RL)
        If target.RL = ConstantTable2.ConstantKeyValue(5) Then
            target.RL = ConstantTable2.ConstantKeyValue(83)
        End If
        target.RU = ConstantTable2.ConstantKeyValue(0) / target.RL
        GoTo L12

L11:
        target.RL = Math.Abs(source.RL)
        target.RU = Math.Abs(source.RU)
        If target.RL = ConstantTable2.ConstantKeyValue(5) Then
            target.RL = ConstantTable2.ConstantKeyValue(83)
        End If
        If target.RU = ConstantTable2.ConstantKeyValue(5) Then
            target.RU = ConstantTable2.ConstantKeyValue(21)
        End If

L12:
        ' Math.Log is finite only for a positive limit; Abs above rules out the NaN a negative
        ' limit would give, but a limit of zero gives negative infinity. ThetaU is computed later,
        ' inside the row dispatcher.
        target.ThetaL = Math.Log(target.RL)
        GoTo L14

L13:
        ' The cases here compute ThetaU and write RL, R1, CVb, Power, CVe, Alpha, HoldInputPower
        ' and RU at rows from ConstantHashValue; case 176 is the only exit from the method.
        rowState = rowState Xor ConstantTable2.ConstantHashValue(50)
        Select Case rowState
            Case 167
                target.ThetaU = Math.Log(target.RU)
                rowState = 5
                GoTo L13
            Case 168
                table(ConstantTable2.ConstantHashValue(12), source.J) = target.RL
                rowState = 3
                GoTo L13
            Case 169
                table(ConstantTable2.ConstantHashValue(15), source.J) = target.R1
                rowState = 0
                GoTo L13
            Case 170
                table(ConstantTable2.ConstantHashValue(6), source.J) = target.CVb
                rowState = 4
                GoTo L13
            Case 171
                table(ConstantTable2.ConstantHashValue(1), source.J) = target.Power
                rowState = 2
                GoTo L13
            Case 172
                table(ConstantTable2.ConstantHashValue(8), source.J) = target.CVe
                rowState = 6
                GoTo L13
            Case 173
                table(ConstantTable2.ConstantHashValue(24), source.J) = target.Alpha
                rowState = 7
                GoTo L13
            Case 174
                table(ConstantTable2.ConstantHashValue(25), source.J) = target.HoldInputPower
                rowState = ConstantTable2.ConstantHashValue(30)
                GoTo L13
            Case 175
                table(ConstantTable2.ConstantHashValue(7), source.J) = target.RU
                GoTo L16
            Case 176
                Return
        End Select

L14:
        rowState = ConstantTable2.ConstantHashValue(3)
        GoTo L13

L15:
        entryState = ConstantTable2.ConstantHashValue(3)
        GoTo L0

L16:
        rowState = 1
        GoTo L13

    End Sub

    ''' <summary>
    ''' Computes result from alpha, the per-group sampleSize, the two limits, the ratio and the two
    ''' spreads. The critical value comes from StudentTQuantile, using ConstantKeyValue(0) minus
    ''' alpha and the degrees below. All arguments are ByRef, but only result is assigned.
    ''' </summary>
    Public Sub ComputeResidual(ByRef alpha As Double, ByRef sampleSize As Double, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef ratio As Double, ByRef firstSpread As Double, ByRef secondSpread As Double, ByRef result As Double)

        Dim critical As Double
        Dim tail As Double
        Dim spread, zValue, spreadAbs, ratioAbs, spreadUpper, ratioUpper As Double
        Dim innerState, outerState, dispatchState As Integer

        ' The Select Case at L5 subtracts ConstantHashValue(1) from mode, so its case 0 is the
        ' branch this test picks when ratio equals ConstantKeyValue(0).
        Dim mode As Integer = ConstantTable2.ConstantHashValue(0)
        If ratio = ConstantTable2.ConstantKeyValue(0) Then
            mode = ConstantTable2.ConstantHashValue(1)
        Else
            If ratio < ConstantTable2.ConstantKeyValue(0) Then
                mode = ConstantTable2.ConstantHashValue(2)
            Else
                mode = ConstantTable2.ConstantHashValue(12)
            End If
        End If
        ' For sampleSize 10, degrees is 20 minus ConstantKeyValue(8).
        Dim degrees As Double = sampleSize + sampleSize - ConstantTable2.ConstantKeyValue(8)
        GoTo L3

L0:
        outerState = outerState Xor ConstantTable2.ConstantHashValue(262)
        GoTo L2

L1:
        ' dispatchState picks the action, and in case -167 outerState picks the block that runs
        ' next; L4 and L10 set outerState and return through L0, which XORs it and reseeds
        ' dispatchState from TrialBoundsThree.GetCaseValue(87).
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(238)
        Select Case dispatchState
            Case -168
                GoTo L3
            Case -167
                Select Case outerState
                    Case 173
                        GoTo L4
                    Case 174
                        GoTo L5
                    Case 175
                        GoTo L10
                    Case 176
                        GoTo L11
                End Select
                dispatchState = -3
                GoTo L1
            Case -166
                GoTo L0
        End Select

L2:
        dispatchState = TrialBoundsThree.GetCaseValue(87)
        GoTo L1

L3:
        outerState = ConstantTable2.ConstantHashValue(4)
        dispatchState = -1
        GoTo L1

L4:
        ' The branches at L5 read critical but never set it, so it keeps its default of zero
        ' unless the outer sequence runs L4 and then L10 before L5.
        tail = ConstantTable2.ConstantKeyValue(0) - alpha
        outerState = 8
        GoTo L0

L5:
        Select Case mode - ConstantTable2.ConstantHashValue(1)
            Case 0
                Dim diff As Double = ratio - lowerBound
                ' The same spread form recurs with lowerBound here and in case 1 and with
                ' upperBound at L12; a sampleSize of zero divides by zero and makes the spread
                ' infinite or NaN.
                spread = secondSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) + lowerBound ^ ConstantTable2.ConstantKeyValue(8)) + firstSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - lowerBound) ^ ConstantTable2.ConstantKeyValue(8)
                spread = Math.Sqrt(spread / (ConstantTable2.ConstantKeyValue(8) * sampleSize))
                zValue = diff / spread
                GoTo L7
L6:
                innerState = innerState Xor ConstantTable2.ConstantHashValue(262)
                Select Case innerState
                    Case -160
                        ' result is ConstantKeyValue(0) minus ConstantKeyValue(8) times the
                        ' noncentral t CDF at critical with noncentrality zValue; the checks in
                        ' case -159 and at L9 then bound it by ConstantKeyValue(5) below and
                        ' ConstantKeyValue(0) above.
                        result = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * ApproximationMath.NoncentralTCdf(critical, degrees, zValue)
                        innerState = -58
                        GoTo L6
                    Case -159
                        If Not (result < ConstantTable2.ConstantKeyValue(5)) Then
                            GoTo L9
                        End If
                        innerState = -59
                        GoTo L6
                    Case -158
                        GoTo L8
                End Select
L7:
                innerState = TrialBoundsThree.GetCaseValue(102)
                GoTo L6
L8:
                result = ConstantTable2.ConstantKeyValue(5)
L9:
                ' Only a result above ConstantKeyValue(0) is capped and returns here; any other
                ' result jumps to L13, the end of the method.
                If Not (result > ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L13
                End If
                result = ConstantTable2.ConstantKeyValue(0)
                Return
            Case 1
                Dim absDiff As Double = Math.Abs(ratio - lowerBound)
                spreadAbs = secondSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) + lowerBound ^ ConstantTable2.ConstantKeyValue(8)) + firstSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - lowerBound) ^ ConstantTable2.ConstantKeyValue(8)
                spreadAbs = Math.Sqrt(spreadAbs / (ConstantTable2.ConstantKeyValue(8) * sampleSize))
                ' Case 1 and L12 share one form: the central t CDF at the distance from the bound
                ' in spread units minus critical. Case 1 measures from lowerBound, L12 from
                ' upperBound.
                ratioAbs = absDiff / spreadAbs - critical
                result = ApproximationMath.StudentTCdf(ratioAbs, degrees)
                Return
            Case 2
                GoTo L12
            Case Else
                ' A mode outside the three cases leaves result unassigned and returns to the outer
                ' dispatch with state 23.
                outerState = 23
                GoTo L0
        End Select

L10:
        critical = ApproximationMath.StudentTQuantile(tail, degrees)
        outerState = 9
        GoTo L0

L11:
        Return

L12:
        Dim absDiffUpper As Double = Math.Abs(ratio - upperBound)
        spreadUpper = secondSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) + upperBound ^ ConstantTable2.ConstantKeyValue(8)) + firstSpread ^ ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - upperBound) ^ ConstantTable2.ConstantKeyValue(8)
        spreadUpper = Math.Sqrt(spreadUpper / (ConstantTable2.ConstantKeyValue(8) * sampleSize))
        ratioUpper = absDiffUpper / spreadUpper - critical
        result = ApproximationMath.StudentTCdf(ratioUpper, degrees)

L13:
    End Sub

    Private Enum UpdateField As Integer
        Unused = 0
        Flag = 1
        NormalOne = 2
        Slot = 3
        RatioUpper = 4
        RatioOne = 5
        Coefficient = 6
        Exponent = 7
        Limit = 8
        Total = 9
    End Enum

End Module
