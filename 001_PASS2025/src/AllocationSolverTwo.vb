''' <summary>
''' Loads one grid column into a PassStructures.RiskInputs record, turning the entered sizes into
''' the group counts N1 and N2 and the total N. It then computes F-distribution power for the ratio
''' RU / R1, scaling each group's count by M less ConstantKeyValue(0) to get the degrees of freedom.
''' LoadInputs supplies M, RU, R1, Alpha, N1 and N2, which are the fields that CalculatePower's
''' guard and formula read. CalculatePower overwrites CalculatedPower on each call, and
''' ReorderLabels independently permutes labels through an index array.
''' </summary>
Friend Module AllocationSolverTwo
    Private Enum AllocationIndexTwo As Integer
        Zero = 0
        Ru = 1
        Two = 2
        R1 = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Eight = 8
        Twelve = 12
        Thirteen = 13
        Eleven = 11
    End Enum

    ''' <summary>
    ''' Reads one column into inputs through ConstantTable2.ConstantHashValue rows. Allocation types
    ''' outside the Case groups leave N1, N2 and N untouched.
    ''' </summary>
    Private Sub LoadInputs(ByRef startRow As Integer, ByRef endRow As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        Dim allocationType As Integer
        Dim groupSize As Double
        Dim product As Double
        Dim totalSize As Double
        Dim scaledSize As Double
        Dim roundedSize As Double

        inputs.Allocation = allocation
        ' M is read here because CalculatePower requires M to be at least ConstantKeyValue(8) and
        ' multiplies both degrees of freedom by M less ConstantKeyValue(0).
        inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
        inputs.RU = values(ConstantTable2.ConstantHashValue(1), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        ' CalculatedPower is overwritten at the start of CalculatePower, so only askf keeps this loaded
        ' value.
        inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
        allocationType = inputs.Allocation

        ' The rows ConstantHashValue(6) and ConstantHashValue(24) mean first count and ratio, two
        ' counts, or total and share, depending on which Case group the allocation type falls in.
        Select Case allocationType
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                groupSize = inputs.N1
                ' A first count equal to ConstantKeyValue(5) takes fixed values, which also keeps
                ' AchievedRatio from dividing by it.
                If groupSize = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' The magnitude keeps N2 non-negative for a negative ratio. AchievedRatio is then the
                    ' ratio achieved after rounding.
                    product = inputs.N1 * inputs.EnteredRatio
                    ' For example, N1 of 8 and EnteredRatio of 1.5 give a product of 12, so N2 is
                    ' 12, N is 20 and AchievedRatio stays 1.5. A product with a fractional part
                    ' makes AchievedRatio differ from EnteredRatio.
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2

            Case 1, 11, 12
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' The row that holds a ratio for the previous group holds N2 itself here, and N2
                ' is floored at ConstantKeyValue(0) just like N1.
                inputs.N2 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(24), column))
                If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N = inputs.N1 + inputs.N2

            Case 3, 14
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                totalSize = inputs.N
                ' Totals equal to ConstantKeyValue(5), ConstantKeyValue(0) or ConstantKeyValue(8)
                ' get fixed counts instead of the share formula. For ConstantKeyValue(0), the
                ' threshold ConstantKeyValue(6) on EnteredPercentN1 picks between two fixed
                ' splits.
                If totalSize = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                ElseIf totalSize = ConstantTable2.ConstantKeyValue(0) Then
                    If inputs.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                        inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                    Else
                        inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                        inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                    End If
                ElseIf totalSize = ConstantTable2.ConstantKeyValue(8) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    inputs.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                Else
                    ' The remainder is taken as a magnitude so it stays non-negative if N1 rounds
                    ' past N. AchievedPercentN1 reports the share actually achieved.
                    scaledSize = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                    ' For example, N of 50 with EnteredPercentN1 / ConstantKeyValue(10) equal to
                    ' 0.3 gives scaledSize 15, so N1 is 15, N2 is 35 and AchievedPercentN1 matches
                    ' what was entered.
                    roundedSize = NumericHelpers.RoundHalfAway(scaledSize)
                    inputs.N1 = Math.Abs(NumericHelpers.RoundHalfAway(roundedSize))
                    If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.N2 = Math.Abs(inputs.N - inputs.N1)
                    inputs.AchievedPercentN1 = inputs.N1 / inputs.N * ConstantTable2.ConstantKeyValue(10)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' CalculatedPower starts at ConstantKeyValue(9) and keeps that value unless all six guard
    ''' conditions hold. This version has stricter count thresholds than the form without M: N1 and
    ''' N2 must exceed ConstantKeyValue(5), and M must reach ConstantKeyValue(8).
    ''' </summary>
    Private Sub CalculatePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim firstDf As Double
        Dim secondDf As Double
        Dim criticalValue As Double

        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(0) AndAlso inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) Then
            ' Both degrees of freedom share this factor, so the numerator comes from N1 and the
            ' denominator from N2. For example, a factor of 3 with N1 of 10 and N2 of 20 gives
            ' degrees of freedom of 30 and 60.
            Dim factor As Double = inputs.M - ConstantTable2.ConstantKeyValue(0)
            firstDf = factor * inputs.N1
            secondDf = factor * inputs.N2
            ' The Alpha quantile is multiplied by RU / R1, so a quantile of 2.0 with RU of 3 and
            ' R1 of 1.5 puts FDistributionCdf at 4.0.
            criticalValue = ApproximationMath.FDistributionQuantile(inputs.Alpha, firstDf, secondDf) * inputs.RU / inputs.R1
            ' At or below ConstantKeyValue(5) the scaled quantile skips FDistributionCdf and that
            ' constant becomes the power.
            If criticalValue > ConstantTable2.ConstantKeyValue(5) Then
                inputs.CalculatedPower = ApproximationMath.FDistributionCdf(criticalValue, firstDf, secondDf)
            Else
                inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns a new result array in which each visited position i holds labels(order(i)), from
    ''' ConstantHashValue(0) through count inclusive. Order must give a valid labels index at every
    ''' such position, and any result array passed in is replaced by the ReDim.
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim last As Integer
        Dim index As Integer
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)
        last = count
        index = ConstantTable2.ConstantHashValue(0)
        Do While index <= last
            result(index) = labels(order(index))
            index += ConstantTable2.ConstantHashValue(1)
        Loop
    End Sub
End Module
