''' <summary>
''' Performs the same record normalization as UpdateParameters in ParameterUpdater, with different
''' XOR keys and a different set of table rows. WriteResults rounds N1 and N2 by UseR, hands the
''' record to target, settles RL and RU from LimitsEqual, takes their logarithms and writes fields
''' into column source.J of table. It records both input sizes, and its row step writes COV, R1, RL,
''' RU, Alpha, Power and HoldInputPower in place of CVb and CVe.
''' </summary>
Module ResultWriter3

    ''' <summary>
    ''' The order matches UpdateParameters: the sizes are rewritten before target takes the record,
    ''' and each logarithm is taken only after LimitsEqual has settled both limits.
    ''' </summary>
    Private Sub WriteResults(ByRef source As AdjustmentModels.PASSEquivRType, ByRef target As AdjustmentModels.PASSEquivRType, ByRef table(,) As Double)

        Dim firstValue As Double
        Dim secondValue As Double

        Dim roundingMode As Integer

        Dim product As Double
        Dim limitMode, rowState, valueState, entryState As Integer


        source.Finish = ConstantTable2.ConstantHashValue(0)
        GoTo L1

L0:
        ' The key here is ConstantHashValue(262), not 238 as in UpdateParameters, so the same
        ' plain state numbers reach different cases in the two methods.
        entryState = entryState Xor ConstantTable2.ConstantHashValue(262)
        Select Case entryState
            Case 173
                source.iter = ConstantTable2.ConstantHashValue(0)
                GoTo L15
            Case 174
                source.Old1 = ConstantTable2.ConstantKeyValue(9)
                entryState = 23
                GoTo L0
            Case 175
                ' An Alpha above ConstantKeyValue(5) skips to L3; otherwise the sequence continues
                ' with state 22, and L2, reached from case 177, sets Alpha to
                ' ConstantKeyValue(55).
                If Not (source.Alpha <= ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L3
                End If
                entryState = 22
                GoTo L0
            Case 176
                source.Old2 = ConstantTable2.ConstantKeyValue(9)
                entryState = ConstantTable2.ConstantHashValue(24)
                GoTo L0
            Case 177
                GoTo L2
            Case Else
        End Select
L1:
        entryState = ConstantTable2.ConstantHashValue(4)
        GoTo L0
L2:
        source.Alpha = ConstantTable2.ConstantKeyValue(55)
L3:
        source.Power = source.Power
        GoTo L5

L4:
        ' Control never returns here after leaving for a rounding block or L9, so the rows
        ' ConstantHashValue(6) and ConstantHashValue(24) receive N1 and N2 as given, before
        ' rounding.
        valueState = valueState Xor ConstantTable2.ConstantHashValue(233)
        Select Case valueState
            Case 172
                table(ConstantTable2.ConstantHashValue(6), source.J) = source.N1
                valueState = 11
                GoTo L4
            Case 173
                roundingMode = source.UseR
                valueState = 10
                GoTo L4
            Case 174
                ' A UseR outside 0 to 2 continues with state 20; reaching L9 through case 176
                ' without a rounding block leaves both sizes at zero.
                Select Case roundingMode
                    Case 0
                        GoTo L6
                    Case 1
                        GoTo L7
                    Case 2
                        GoTo L8
                End Select
                valueState = 20
                GoTo L4
            Case 175
                table(ConstantTable2.ConstantHashValue(24), source.J) = source.N2
                valueState = ConstantTable2.ConstantHashValue(25)
                GoTo L4
            Case 176
                GoTo L9
        End Select
L5:
        valueState = ConstantTable2.ConstantHashValue(24)
        GoTo L4

L6:
        firstValue = NumericHelpers.RoundHalfAway(source.N1)
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        secondValue = NumericHelpers.RoundHalfAway(source.N2)
        GoTo L9

L7:
        ' For example N1 = 7.6 and N2 = 0.5 give a first size of 8 and a second of
        ' RoundHalfAway(4) = 4.
        firstValue = NumericHelpers.RoundHalfAway(source.N1)
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        product = firstValue * source.N2
        secondValue = Math.Abs(NumericHelpers.RoundHalfAway(product))
        GoTo L9

L8:
        ' As in mode 2 of UpdateParameters, the second size is the remainder from the rounded N1.
        product = NumericHelpers.RoundHalfAway(source.N1) * source.N2 / ConstantTable2.ConstantKeyValue(10)
        firstValue = Math.Abs(NumericHelpers.RoundHalfAway(product))
        If firstValue < ConstantTable2.ConstantKeyValue(0) Then
            firstValue = ConstantTable2.ConstantKeyValue(0)
        End If
        ' With N1 = 20.4 the rounded total is 20; if the first size rounds to 25, Abs turns the
        ' difference of minus 5 into 5.
        secondValue = Math.Abs(NumericHelpers.RoundHalfAway(source.N1) - firstValue)

L9:
        source.N1 = firstValue
        source.N2 = secondValue

        ' N2 gets its ConstantKeyValue(0) floor only here, after all three modes join.
        If source.N2 < ConstantTable2.ConstantKeyValue(0) Then
            source.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        target = source

        ' The three limit modes match UpdateParameters: one limit kept and the other derived as
        ' ConstantKeyValue(0) divided by it, or both kept independently.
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
        ' A limit of zero gives negative infinity here; ThetaU is computed inside the row
        ' dispatcher below.
        target.ThetaL = Math.Log(target.RL)
        GoTo L14

L13:
        ' The cases here compute ThetaU and write COV, HoldInputPower, Power, R1, RL, Alpha and RU
        ' at rows from ConstantHashValue; case 169 is the only exit from the method.
        rowState = rowState Xor ConstantTable2.ConstantHashValue(53)
        Select Case rowState
            Case 161
                table(ConstantTable2.ConstantHashValue(2), source.J) = target.COV
                rowState = 8
                GoTo L13
            Case 162
                table(ConstantTable2.ConstantHashValue(25), source.J) = target.HoldInputPower
                rowState = ConstantTable2.ConstantHashValue(6)
                GoTo L13
            Case 163
                table(ConstantTable2.ConstantHashValue(8), source.J) = target.Power
                rowState = 12
                GoTo L13
            Case 164
                target.ThetaU = Math.Log(target.RU)
                rowState = 11
                GoTo L13
            Case 165
                table(ConstantTable2.ConstantHashValue(1), source.J) = target.R1
                rowState = 15
                GoTo L13
            Case 166
                table(ConstantTable2.ConstantHashValue(12), source.J) = target.RL
                rowState = 6
                GoTo L13
            Case 167
                table(ConstantTable2.ConstantHashValue(15), source.J) = target.Alpha
                rowState = 13
                GoTo L13
            Case 168
                table(ConstantTable2.ConstantHashValue(7), source.J) = target.RU
                GoTo L16
            Case 169
                Return
        End Select

L14:
        rowState = ConstantTable2.ConstantHashValue(4)
        GoTo L13

L15:
        entryState = 9
        GoTo L0

L16:
        rowState = 9
        GoTo L13

    End Sub

    Private Enum ResultField As Integer
        Offset = 1
        Second = 2
        Third = 3
        RatioUpper = 4
        Fifth = 5
        Sixth = 6
        NormalOne = 7
        Eighth = 8
        Ninth = 9
    End Enum

End Module
