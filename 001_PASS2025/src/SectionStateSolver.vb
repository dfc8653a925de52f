''' <summary>
''' Loads one column of a two-dimensional values table into a RiskInputs record and computes from it
''' a PowerResult whose variance includes a correlation term. LoadRiskInputs copies the scalar
''' inputs, including Correlation, from rows chosen through ConstantHashValue keys, fixes M to a
''' table value, and derives N1, N2 and N by allocation kind. ComputePower reads those fields and
''' overwrites PowerResult, dividing the variance by degrees = N1 + N2 − key 8 for its standard
''' error. Both routines work on the record ByRef. ReorderLabels is a separate helper that permutes
''' labels through an index array.
''' </summary>
Module SectionStateSolver
    ''' <summary>
    ''' Every field comes from one column of values with the row chosen by a ConstantHashValue key,
    ''' except M. PowerInput and PowerResult read the same row, so PowerResult holds the loaded
    ''' value until ComputePower overwrites it. allocation is stored on the record and also picks
    ''' the branch.
    ''' </summary>
    Private Sub LoadRiskInputs(ByRef rowCount As Integer, ByRef colCount As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        Dim kind As Integer
        Dim ratioBase As Double
        Dim total As Double
        Dim scaled As Double
        Dim rounded As Double

        inputs.Allocation = allocation
        kind = inputs.Allocation
        inputs.PowerInput = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.PowerResult = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(2), column)
        inputs.ScaleA = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.OffsetC = values(ConstantTable2.ConstantHashValue(25), column)
        inputs.Mean2 = values(ConstantTable2.ConstantHashValue(1), column)
        ' M is set to the table value at key 0 rather than read from values. In ComputePower the
        ' factor (M − key 0) is therefore exactly zero, so termC and termD drop out for records
        ' loaded here.
        inputs.M = ConstantTable2.ConstantKeyValue(0)
        inputs.ScaleB = values(ConstantTable2.ConstantHashValue(4), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        ' Correlation comes from row H(3). ComputePower rejects it outside its bounds and uses its
        ' square in the variance.
        inputs.Correlation = values(ConstantTable2.ConstantHashValue(3), column)

        ' There is no Case Else, so an allocation outside the listed kinds leaves N, N1, N2 and
        ' the ratio and percent results unchanged.
        Select Case kind
            ' Both sizes are read directly from rows H(6) and H(24), rounded and floored at the
            ' key 0 value, and N is their sum.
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
            ' Row H(24) holds a ratio rather than a size. N2 is the absolute rounded product N1 ×
            ' SampleRatio, and RatioResult is recomputed as N2 / N1. For example, N1 = 40 with
            ' SampleRatio 0.5 gives a product of 20 before rounding.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.SampleRatio = values(ConstantTable2.ConstantHashValue(24), column)
                ratioBase = inputs.N1
                ' An N1 equal to the key 5 value presets all three outputs, so the division by N1
                ' below runs only for other values.
                If ratioBase = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.RatioResult = ConstantTable2.ConstantKeyValue(5)
                Else
                    total = inputs.N1 * inputs.SampleRatio
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(total))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.RatioResult = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2
            Case 3, 14
                ' The total is rounded as it is read, like N1 and N2.
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.PercentInput = values(ConstantTable2.ConstantHashValue(24), column)
                total = inputs.N
                ' Totals equal to keys 5, 0 and 8 get fixed splits. For the key 0 total,
                ' PercentInput at or above key 6 decides whether N1 or N2 receives the key 0
                ' value.
                If total = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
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
                    ' N1 is the rounded share N × PercentInput / key 10, and N2 = |N − N1| takes
                    ' the remainder. PercentResult = N1 / N × key 10 undoes the scaling, so it
                    ' matches PercentInput exactly only when the share was already whole.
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
    ''' PowerResult is preset to the key 9 value and replaced only when every guard passes. These
    ''' cover Mean2, R1, N1, N2, ScaleA, ScaleB and OffsetC against key 5, Alpha against key 9,
    ''' degrees against key 0, the ScaleA/ScaleB flag, the Correlation bounds, a non-trivial
    ''' variance, and a matched Sides case.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.RiskInputs, ByRef options As PassStructures.BinaryInputSet)
        Dim slopeTerm As Double
        Dim termA As Double
        Dim termB As Double
        Dim termC As Double
        Dim termD As Double
        Dim crossTerm As Double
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
        Dim boundError As Integer

        inputs.PowerResult = ConstantTable2.ConstantKeyValue(9)
        ' degrees is computed before the guards, must reach the key 0 value, and later divides the
        ' variance in place of a single group size.
        Dim degrees As Double = inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)
        If inputs.Mean2 > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso degrees >= ConstantTable2.ConstantKeyValue(0) AndAlso inputs.ScaleA > ConstantTable2.ConstantKeyValue(5) Then
                ' The inner If gives 1 when ScaleA >= ScaleB fails. That flag must equal
                ' ConstantHashValue(0), and ScaleB must be above key 5, for rangeError to be 0.
                If inputs.ScaleB > ConstantTable2.ConstantKeyValue(5) And If(Not (inputs.ScaleA >= inputs.ScaleB), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    rangeError = 0
                Else
                    rangeError = 1
                End If
                If rangeError = 0 AndAlso inputs.OffsetC > ConstantTable2.ConstantKeyValue(5) Then
                    ' Each inner If gives 1 when its comparison fails. Correlation is checked
                    ' against key 49 from above and key 0 from below, and both flags must equal
                    ' ConstantHashValue(0) for boundError to be 0.
                    If If(Not (inputs.Correlation >= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (inputs.Correlation <= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        boundError = 0
                    Else
                        boundError = 1
                    End If
                    If boundError = 0 Then
                        Dim diff As Double = inputs.ScaleA - inputs.ScaleB
                        ' slopeTerm is kept separately because it enters both termA and crossTerm.
                        slopeTerm = inputs.R1 * inputs.ScaleA - inputs.OffsetC
                        termA = Math.Pow(slopeTerm + inputs.OffsetC / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        termB = inputs.Mean2 * inputs.Mean2 * Math.Pow(diff + inputs.ScaleB / inputs.M, ConstantTable2.ConstantKeyValue(8))
                        termC = inputs.OffsetC * inputs.OffsetC * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        termD = inputs.Mean2 * inputs.Mean2 * inputs.ScaleB * inputs.ScaleB * (inputs.M - ConstantTable2.ConstantKeyValue(0)) / (inputs.M * inputs.M)
                        ' crossTerm is key 8 × Mean2 × slopeTerm × diff × Correlation², and it is
                        ' subtracted from the sum of the four terms. Since Correlation enters
                        ' squared, its sign does not change the variance.
                        crossTerm = ConstantTable2.ConstantKeyValue(8) * inputs.Mean2 * slopeTerm * diff * inputs.Correlation * inputs.Correlation
                        variance = ConstantTable2.ConstantKeyValue(8) * (termA + termB + termC + termD - crossTerm)
                        ' Abs keeps Sqrt defined if the subtraction of crossTerm drives the sum
                        ' negative.
                        If Math.Sqrt(Math.Abs(variance)) > ConstantTable2.ConstantKeyValue(5) Then
                            ' With the variance unchanged, doubling degrees multiplies shift by
                            ' √2, since shift divides by the root of variance / degrees.
                            shift = (inputs.R1 - inputs.Mean2) * inputs.ScaleA / Math.Sqrt(Math.Abs(variance / degrees))
                            sides = options.Sides
                            ' Sides is offset by ConstantHashValue(1). Any value outside 0 to 2
                            ' keeps the key 9 preset. Case 0 takes the upper tail past the
                            ' quantile of key 0 minus Alpha. Case 1 takes the lower tail at the
                            ' quantile of Alpha. Case 2 divides Alpha by key 8 per tail and adds
                            ' the two tails.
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
    ''' A new result array is allocated, and indexes from ConstantHashValue(0) through count
    ''' inclusive are filled, stepping by ConstantHashValue(1). Each slot receives
    ''' labels(order(index)), so order(i) = 1 with labels(1) = "b" makes result(i) = "b". Every
    ''' visited index needs an order entry that is itself a valid labels index.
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
    ''' The slot numbers run densely from 0 to 14, with R last, so a slot value can index a
    ''' 15-element array.
    ''' </summary>
    Private Enum LoadSlotKind As Integer
        LoadSlot0 = 0
        LoadSlot1 = 1
        R1 = 2
        LoadSlot3 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        LoadSlot8 = 8
        LoadSlot9 = 9
        LoadSlot10 = 10
        LoadSlot11 = 11
        LoadSlot12 = 12
        LoadSlot13 = 13
        R = 14
    End Enum
End Module
