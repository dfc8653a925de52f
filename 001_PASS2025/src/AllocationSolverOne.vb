''' <summary>
''' Helpers for one power setup. LoadInputs fills a RiskInputs record from one grid column,
''' CalculatePower writes the power into CalculatedPower, and ReorderLabels permutes report labels.
''' </summary>
Friend Module AllocationSolverOne
    Private Enum AllocationIndexOne As Integer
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
    ''' Reads one column of values into inputs, picking every row through
    ''' ConstantTable2.ConstantHashValue, so the row layout is kept in that table. Allocation types
    ''' outside the three Case groups load only the common fields and leave N1, N2 and N as they
    ''' were.
    ''' </summary>
    Private Sub LoadInputs(ByRef startRow As Integer, ByRef endRow As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        Dim allocationType As Integer
        Dim groupSize As Double
        Dim product As Double
        Dim totalSize As Double
        Dim scaledSize As Double
        Dim roundedSize As Double

        inputs.Allocation = allocation
        inputs.M = values(ConstantTable2.ConstantHashValue(7), column)
        inputs.RU = values(ConstantTable2.ConstantHashValue(1), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        ' CalculatedPower and askf start from the same row. CalculatePower assigns CalculatedPower before any check, so
        ' after it runs only askf still holds the loaded value.
        inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
        allocationType = inputs.Allocation

        Select Case allocationType
            ' N1 is read from the grid and the second group N2 is derived from N1 times the
            ' ratio EnteredRatio.
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                ' The floor is applied before the branch tests, so they compare the floored N1,
                ' not the raw grid value.
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                groupSize = inputs.N1
                ' These values of N1 are matched exactly and given fixed sizes and ratios. This
                ' also keeps the division by N1 in the last branch away from them.
                If groupSize = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' The rounded product is taken as a magnitude, so a negative ratio still gives
                    ' a non-negative second group before the floor. AchievedRatio is recomputed from the
                    ' rounded N2, so it holds the ratio actually achieved, not the one entered.
                    product = inputs.N1 * inputs.EnteredRatio
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                ' In every branch N is the sum of both groups after rounding.
                inputs.N = inputs.N1 + inputs.N2

            ' Both group sizes are read directly and each is rounded and floored on its own. No
            ' ratio field is set for these types.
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

            ' N is rounded as it is read, and EnteredPercentN1 is a share on the ConstantKeyValue(10) scale.
            Case 3, 14
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                totalSize = inputs.N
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
                    ' N1 is the share of N rounded to a whole count. N2 is the remainder as a
                    ' magnitude, so N1 rounding past N cannot make it negative. AchievedPercentN1 is recomputed
                    ' from the rounded N1, so it reports the achieved share.
                    scaledSize = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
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
    ''' CalculatedPower starts at the ConstantKeyValue(9) default and keeps it whenever a guard fails or the
    ''' test type matches no Case.
    ''' </summary>
    Private Sub CalculatePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim firstDf As Double
        Dim secondDf As Double
        Dim testType As Integer
        Dim oneSidedValue As Double
        Dim probability As Double
        Dim lowerTailValue As Double
        Dim lowerQuantile As Double
        Dim upperQuantile As Double
        Dim lowerValue As Double
        Dim upperValue As Double
        Dim lowerProbability As Double
        Dim upperProbability As Double

        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(5) Then
            If inputs.R1 > ConstantTable2.ConstantKeyValue(5) Then
                If inputs.RU <> inputs.R1 AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.M >= ConstantTable2.ConstantKeyValue(8) Then
                    ' Both degrees of freedom come from the pooled count N1 + N2 less
                    ' ConstantKeyValue(8), times M less ConstantKeyValue(0), so numerator and
                    ' denominator are equal.
                    firstDf = (inputs.N1 + inputs.N2 - ConstantTable2.ConstantKeyValue(8)) * (inputs.M - ConstantTable2.ConstantKeyValue(0))
                    secondDf = firstDf
                    testType = settings.Sides

                    ' settings.Sides is offset by ConstantHashValue(1) to map onto Cases 0 to 2.
                    Select Case testType - ConstantTable2.ConstantHashValue(1)
                        Case 0
                            ' The quantile at Alpha is scaled by RU / R1 and the beta ratio is
                            ' evaluated there. A scaled value at or below ConstantKeyValue(5)
                            ' skips FDistributionCdf and sets that constant as the power.
                            oneSidedValue = ApproximationMath.FDistributionQuantile(inputs.Alpha, firstDf, secondDf) * inputs.RU / inputs.R1
                            If oneSidedValue > ConstantTable2.ConstantKeyValue(5) Then
                                inputs.CalculatedPower = ApproximationMath.FDistributionCdf(oneSidedValue, firstDf, secondDf)
                            Else
                                inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
                            End If

                        Case 1
                            ' For the opposite tail the quantile is taken at the complement of
                            ' Alpha, and the power is the complement of the ratio at that point.
                            probability = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha
                            lowerTailValue = ApproximationMath.FDistributionQuantile(probability, firstDf, secondDf) * inputs.RU / inputs.R1
                            If lowerTailValue > ConstantTable2.ConstantKeyValue(5) Then
                                inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(lowerTailValue, firstDf, secondDf)
                            Else
                                inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
                            End If

                        Case 2
                            ' Each tail gets Alpha divided by ConstantKeyValue(8). The power is
                            ' the lower-tail ratio plus the upper-tail complement, and both scaled
                            ' values must pass the check or the fallback constant is used.
                            probability = inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                            lowerQuantile = ApproximationMath.FDistributionQuantile(probability, firstDf, secondDf)
                            probability = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
                            upperQuantile = ApproximationMath.FDistributionQuantile(probability, firstDf, secondDf)
                            lowerValue = lowerQuantile * inputs.RU / inputs.R1
                            upperValue = upperQuantile * inputs.RU / inputs.R1
                            If upperValue > ConstantTable2.ConstantKeyValue(5) And lowerValue > ConstantTable2.ConstantKeyValue(5) Then
                                lowerProbability = ApproximationMath.FDistributionCdf(lowerValue, firstDf, secondDf)
                                upperProbability = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(upperValue, firstDf, secondDf)
                                inputs.CalculatedPower = lowerProbability + upperProbability
                            Else
                                inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
                            End If
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets result(i) = labels(order(i)) for i from ConstantHashValue(0) through count. result is
    ''' reallocated, so an array passed in is replaced. order needs an entry at every visited index,
    ''' and each entry must index labels, or an IndexOutOfRangeException is thrown.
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
