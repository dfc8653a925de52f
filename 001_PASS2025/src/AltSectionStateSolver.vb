''' <summary>
''' Reads one column of a two-dimensional values table into a RiskInputs record and turns those
''' inputs into a PowerResult. LoadRiskInputs copies the scalar inputs from rows picked through
''' ConstantTable2.ConstantHashValue keys and, depending on the allocation kind, derives the group
''' sizes N1 and N2 and the total N. ComputePower reads the fields LoadRiskInputs fills (N1, N2,
''' Mean2, R1, Alpha, M, ScaleA, ScaleB, OffsetC) and overwrites PowerResult, so a record must be
''' loaded before its power is computed. Both routines work on the record ByRef instead of returning
''' values. ReorderLabels stands apart and permutes a label array through an index array.
''' </summary>
Module AltSectionStateSolver
    ''' <summary>
    ''' Every field comes from the same column of values, with the row chosen by a ConstantHashValue
    ''' key. allocation is both stored on the record and used as the branch kind. PowerInput and
    ''' PowerResult read the same row, so PowerResult holds the loaded value until ComputePower
    ''' replaces it.
    ''' </summary>
    Private Sub LoadRiskInputs(ByRef rowCount As Integer, ByRef colCount As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        Dim kind As Integer
        Dim ratioBase As Double
        Dim total As Double
        Dim scaled As Double
        Dim rounded As Double

        inputs.Allocation = allocation
        kind = inputs.Allocation
        inputs.OffsetC = values(ConstantTable2.ConstantHashValue(25), column)
        inputs.Mean2 = values(ConstantTable2.ConstantHashValue(1), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        inputs.PowerResult = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
        inputs.ScaleB = values(ConstantTable2.ConstantHashValue(4), column)
        inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
        inputs.ScaleA = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.PowerInput = values(ConstantTable2.ConstantHashValue(8), column)

        ' The Select has no Case Else, so any other kind leaves N, N1, N2 and the ratio and
        ' percent results as they were before the call.
        Select Case kind
            ' Both group sizes are given directly. Rows H(6) and H(24) are each rounded and raised
            ' to at least the table value at key 0, and N is their sum.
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
            ' Here row H(24) is a ratio of group two to group one, not a size. For example, N1 =
            ' 40 with SampleRatio 1.5 gives a product of 60 before rounding, and RatioResult is
            ' then N2 / 40. It is recomputed from the rounded sizes rather than copied from
            ' SampleRatio.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.SampleRatio = values(ConstantTable2.ConstantHashValue(24), column)
                ratioBase = inputs.N1
                ' When N1 equals the table value at key 5, all three outputs are preset, so the
                ' division by N1 in the Else branch is reached only for other N1 values.
                If ratioBase = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.RatioResult = ConstantTable2.ConstantKeyValue(5)
                Else
                    total = inputs.N1 * inputs.SampleRatio
                    ' Math.Abs makes the rounded product non-negative before the floor check, so a
                    ' negative SampleRatio still yields a positive-sized group.
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(total))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.RatioResult = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2
            Case 3, 14
                ' The total is rounded as it is read.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), column)
                total = inputs.N
                ' Three exact totals, the table values at keys 5, 0 and 8, take fixed splits
                ' instead of the proportional one. For the key 0 total, whether PercentInput
                ' reaches the key 6 value decides which group gets key 0 and which gets key 5.
                If total = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.PercentResult = ConstantTable2.ConstantKeyValue(5)
                ElseIf total = ConstantTable2.ConstantKeyValue(0) Then
                    If inputs.PercentInput >= ConstantTable2.ConstantKeyValue(6) Then
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.PercentResult = ConstantTable2.ConstantKeyValue(10)
                    Else
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                        inputs.PercentResult = ConstantTable2.ConstantKeyValue(5)
                    End If
                ElseIf total = ConstantTable2.ConstantKeyValue(8) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    inputs.PercentResult = ConstantTable2.ConstantKeyValue(6)
                Else
                    ' N1 is the rounded share N × PercentInput / key 10. PercentResult reverses
                    ' this as N1 / N × key 10, so it equals PercentInput exactly when the share
                    ' was already whole, and otherwise differs by the rounding. N2 takes the rest
                    ' of N.
                    scaled = inputs.N * inputs.PercentInput / ConstantTable2.ConstantKeyValue(10)
                    rounded = NumericHelpers.RoundHalfAway(scaled)
                    inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(rounded))
                    If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                    inputs.PercentResult = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' PowerResult keeps the table value at key 9 unless every guard passes. Mean2, R1, N1, N2,
    ''' ScaleA and OffsetC must each be above key 5, Alpha must differ from key 9 and M must be at
    ''' least key 8. A value is written only if the ScaleA/ScaleB check, the variance check and a
    ''' matched Sides case also hold.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef options As PassStructures.BinaryInputSet)
        Dim termA As Double
        Dim termB As Double
        Dim termC As Double
        Dim termD As Double
        Dim variance As Double
        Dim shift As Double
        Dim sides As Integer
        Dim critical As Double
        Dim upperTail As Double
        Dim upperCritical As Double
        Dim lowerTail As Double
        Dim upperTailTwo As Double
        Dim lowerCritical As Double
        Dim arg As Double
        Dim lowerResult As Double
        Dim rangeError As Integer

        inputs.PowerResult = ConstantTable2.ConstantKeyValue(9)
        If inputs.Mean2 > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                If inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) AndAlso inputs.ScaleA > ConstantTable2.ConstantKeyValue(5) Then
                    ' The inner If gives 1 when ScaleA >= ScaleB fails and 0 otherwise. That flag
                    ' must equal ConstantHashValue(0), and ScaleB must be above key 5, for
                    ' rangeError to stay 0.
                    If inputs.ScaleB > ConstantTable2.ConstantKeyValue(5) And If(Not (inputs.ScaleA >= inputs.ScaleB), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        rangeError = 0
                    Else
                        rangeError = 1
                    End If
                    If rangeError = 0 AndAlso inputs.OffsetC > ConstantTable2.ConstantKeyValue(5) Then
                        Dim diff As Double = inputs.ScaleA - inputs.ScaleB
                        ' termA and termB raise expressions that weight OffsetC and ScaleB by 1/M
                        ' to the power key 8. termC and termD scale the squared OffsetC and the
                        ' squared Mean2 × ScaleB by (M − key 0) / M². Their sum times key 8 is the
                        ' variance.
                        termA = Math.Pow(inputs.R1 * inputs.ScaleA - inputs.OffsetC + inputs.OffsetC / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        termB = inputs.Mean2 * inputs.Mean2 * Math.Pow(diff + inputs.ScaleB / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        termC = inputs.OffsetC * inputs.OffsetC * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        termD = inputs.Mean2 * inputs.Mean2 * inputs.ScaleB * inputs.ScaleB * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        variance = ConstantTable2.ConstantKeyValue(8) * (termA + termB + termC + termD)
                        ' Abs keeps Sqrt defined for a negative sum, and the same Abs is applied
                        ' when the variance is divided by N1 below.
                        If Math.Sqrt(Math.Abs(variance)) > ConstantTable2.ConstantKeyValue(5) Then
                            ' With the variance unchanged, doubling N1 multiplies shift by √2,
                            ' because the denominator is the root of variance / N1.
                            shift = (inputs.R1 - inputs.Mean2) * inputs.ScaleA / Math.Sqrt(Math.Abs(variance / inputs.N1))
                            sides = options.Sides
                            ' Sides is offset by ConstantHashValue(1) before matching. Any result
                            ' outside 0 to 2 leaves the key 9 preset. Case 0 uses the upper tail
                            ' beyond the quantile of key 0 minus Alpha. Case 1 uses the lower tail
                            ' at the quantile of Alpha. Case 2 splits Alpha by key 8 between both
                            ' tails and adds them.
                            Select Case sides - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    arg = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                                    critical = ApproximationMath.StandardNormalQuantile(arg)
                                    Dim one As Double = ConstantTable2.ConstantKeyValue(0)
                                    arg = critical - shift
                                    upperTail = one - ApproximationMath.StandardNormalCdf(arg)
                                    inputs.PowerResult = upperTail
                                Case 1
                                    arg = ApproximationMath.StandardNormalQuantile(inputs.Alpha) - shift
                                    lowerResult = ApproximationMath.StandardNormalCdf(arg)
                                    inputs.PowerResult = lowerResult
                                Case 2
                                    arg = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    lowerCritical = ApproximationMath.StandardNormalQuantile(arg)
                                    arg = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                                    upperCritical = ApproximationMath.StandardNormalQuantile(arg)
                                    arg = lowerCritical - shift
                                    lowerTail = ApproximationMath.StandardNormalCdf(arg)
                                    Dim unit As Double = ConstantTable2.ConstantKeyValue(0)
                                    arg = upperCritical - shift
                                    upperTailTwo = unit - ApproximationMath.StandardNormalCdf(arg)
                                    inputs.PowerResult = lowerTail + upperTailTwo
                            End Select
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' result is a new array, and positions from ConstantHashValue(0) through count inclusive are
    ''' filled, stepping by ConstantHashValue(1). Each slot takes labels(order(index)), so order(i)
    ''' = 2 with labels(2) = "c" puts "c" in result(i). order needs an entry at every visited index,
    ''' and each entry must be a valid labels index.
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels As String(), ByVal order As Integer(), ByRef result As String())
        Dim last As Integer
        Dim index As Integer
        result = New String(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        index = ConstantTable2.ConstantHashValue(0)
        last = count
        Do While index <= last
            result(index) = labels(order(index))
            index = index + ConstantTable2.ConstantHashValue(1)
        Loop
    End Sub

    ''' <summary>
    ''' The slot numbers are dense from 0 to 13, with R in the last slot, so a slot value can index
    ''' a 14-element array.
    ''' </summary>
    Private Enum AltLoadSlotKind As Integer
        AltLoadSlot0 = 0
        AltLoadSlot1 = 1
        R1 = 2
        AltLoadSlot3 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        AltLoadSlot8 = 8
        AltLoadSlot9 = 9
        AltLoadSlot10 = 10
        AltLoadSlot11 = 11
        AltLoadSlot12 = 12
        R = 13
    End Enum
End Module
