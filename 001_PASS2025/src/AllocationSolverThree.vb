''' <summary>
''' Loads one grid column of doubles into a PassStructures.RiskInputs record and turns the entered
''' sizes into the group counts N1 and N2 and their total N. It then computes power from the F
''' distribution for the ratio RU / R1, with degrees of freedom taken from each group's own count.
''' CalculatePower reads the RU, R1, Alpha, N1 and N2 that LoadInputs writes, and it replaces
''' CalculatedPower on every call. ReorderLabels stands apart from these two: it builds a label
''' array permuted through an index array.
''' </summary>
Friend Module AllocationSolverThree
    Private Enum AllocationIndexThree As Integer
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
    ''' Fills inputs in place from values(row, column), taking each row index from
    ''' ConstantTable2.ConstantHashValue. The rows ConstantHashValue(6) and ConstantHashValue(24)
    ''' change meaning with the allocation type: they are read as first count and ratio, as two
    ''' counts, or as total and share. Types outside the three Case groups set only the common
    ''' fields and leave N1, N2 and N unchanged.
    ''' </summary>
    Private Sub LoadInputs(ByRef startRow As Integer, ByRef endRow As Integer, ByRef column As Integer, ByRef inputs As PassStructures.RiskInputs, ByRef values As Double(,), ByRef allocation As Integer)
        Dim allocationType As Integer
        Dim groupSize As Double
        Dim product As Double
        Dim totalSize As Double
        Dim scaledSize As Double
        Dim roundedSize As Double

        inputs.Allocation = allocation
        inputs.RU = values(ConstantTable2.ConstantHashValue(1), column)
        inputs.R1 = values(ConstantTable2.ConstantHashValue(12), column)
        inputs.Alpha = values(ConstantTable2.ConstantHashValue(15), column)
        ' CalculatedPower is replaced at the start of CalculatePower, so only askf keeps this loaded value.
        inputs.CalculatedPower = values(ConstantTable2.ConstantHashValue(8), column)
        inputs.askf = values(ConstantTable2.ConstantHashValue(8), column)
        allocationType = inputs.Allocation

        Select Case allocationType
            Case 0, 2, 10, 13
                inputs.N1 = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.EnteredRatio = values(ConstantTable2.ConstantHashValue(24), column)
                groupSize = inputs.N1
                ' An N1 equal to ConstantKeyValue(5) gets fixed values instead of the ratio path,
                ' which also keeps AchievedRatio from dividing by that N1.
                If groupSize = ConstantTable2.ConstantKeyValue(5) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(5)
                    inputs.N2 = ConstantTable2.ConstantKeyValue(5)
                    inputs.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' The magnitude keeps N2 non-negative for a negative ratio. AchievedRatio is
                    ' recomputed as the ratio achieved after rounding.
                    product = inputs.N1 * inputs.EnteredRatio
                    ' For example, N1 of 10 and EnteredRatio of 1.26 give a product of 12.6. If
                    ' RoundHalfAway returns 13, N2 is 13, N is 23 and AchievedRatio is 1.3 rather
                    ' than 1.26.
                    inputs.N2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                    If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
                        inputs.N2 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    inputs.AchievedRatio = inputs.N2 / inputs.N1
                End If
                inputs.N = inputs.N1 + inputs.N2

            ' Both counts are entered directly here, so the ConstantHashValue(24) row holds N2
            ' itself rather than a ratio, and each count is rounded and floored on its own.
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

            Case 3, 14
                inputs.N = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(6), column))
                inputs.EnteredPercentN1 = values(ConstantTable2.ConstantHashValue(24), column)
                totalSize = inputs.N
                ' Totals equal to ConstantKeyValue(5), ConstantKeyValue(0) or ConstantKeyValue(8)
                ' skip the share formula and get fixed counts. For ConstantKeyValue(0), the
                ' EnteredPercentN1 threshold ConstantKeyValue(6) picks which of two fixed splits
                ' applies.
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
                    ' N2 is the magnitude of the remainder, so it stays non-negative if N1
                    ' rounds past N. AchievedPercentN1 holds the achieved share.
                    scaledSize = inputs.N * inputs.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10)
                    ' For example, N of 40 with EnteredPercentN1 / ConstantKeyValue(10) equal to
                    ' 0.25 gives scaledSize 10, so N1 is 10, N2 is 30 and AchievedPercentN1 equals
                    ' what was entered. A share that does not divide N evenly makes the two
                    ' differ.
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
    ''' Sets CalculatedPower to ConstantKeyValue(9) first, so a record failing any of the five guard
    ''' conditions reports that default. Otherwise the power is FDistributionCdf evaluated at the
    ''' scaled Alpha quantile.
    ''' </summary>
    Private Sub CalculatePower(ByRef inputs As PassStructures.RiskInputs, ByRef settings As PassStructures.BinaryInputSet)
        Dim firstDf As Double
        Dim secondDf As Double
        Dim criticalValue As Double

        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        If inputs.RU > ConstantTable2.ConstantKeyValue(0) AndAlso inputs.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso inputs.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso inputs.N1 > ConstantTable2.ConstantKeyValue(0) AndAlso inputs.N2 > ConstantTable2.ConstantKeyValue(0) Then
            ' Each group gives its own degrees of freedom, its count less ConstantKeyValue(0), so
            ' unequal groups give unequal numerator and denominator degrees of freedom.
            firstDf = inputs.N1 - ConstantTable2.ConstantKeyValue(0)
            secondDf = inputs.N2 - ConstantTable2.ConstantKeyValue(0)
            ' For example, a quantile of 2.0 with RU of 3 and R1 of 1.5 gives a critical value of
            ' 4.0, the point where FDistributionCdf is evaluated.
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
    ''' Builds result as a new array in which result(i) is labels(order(i)) for each index the loop
    ''' visits. Any array passed in as result is replaced by the ReDim.
    ''' </summary>
    Private Sub ReorderLabels(ByVal count As Integer, ByVal labels() As String, ByVal order() As Integer, ByRef result() As String)
        Dim last As Integer
        Dim index As Integer
        ReDim result(count + ConstantTable2.ConstantHashValue(1) - 1)
        last = count
        index = ConstantTable2.ConstantHashValue(0)
        ' The loop runs from ConstantHashValue(0) up to and including count, so order must hold a
        ' valid labels index at every one of those positions. For example, if order(0) is 2, then
        ' result(0) gets labels(2).
        Do While index <= last
            result(index) = labels(order(index))
            index += ConstantTable2.ConstantHashValue(1)
        Loop
    End Sub
End Module
