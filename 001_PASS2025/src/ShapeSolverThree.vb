''' <summary>
''' Reads fixed rows of a table column into scalar outputs. It also builds a normal-approximation
''' interval around a mean whose relative spread depends on the mean and the sample size.
''' ComputeInterval validates mean and sampleSize and computes spread once. It then picks a quantile
''' by intervalType and scales the mean by ConstantKeyValue(0) plus or minus spread times that
''' quantile. The two candidate ends go through NumericHelpers.MinDouble and MaxDouble before being
''' stored. LoadColumnValues shares no state with it beyond both using ConstantKeyValue(9) as a
''' placeholder.
''' </summary>
Friend Module ShapeSolverThree

    Private Sub LoadColumnValues(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef table As Double(,))
        status = ConstantTable2.ConstantHashValue(0)
        warning = ConstantTable2.ConstantHashValue(0)
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        secondValue = table(ConstantTable2.ConstantHashValue(2), column)
        thirdValue = table(ConstantTable2.ConstantHashValue(12), column)
        fourthValue = table(ConstantTable2.ConstantHashValue(7), column)
        ' thirdValue is floored at ConstantKeyValue(0); larger values are kept.
        If thirdValue < ConstantTable2.ConstantKeyValue(0) Then
            thirdValue = ConstantTable2.ConstantKeyValue(0)
        End If
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Interval around mean using z values from StandardNormalQuantile. A sampleSize below
    ''' ConstantKeyValue(8) is rejected.
    ''' </summary>
    Private Sub ComputeInterval(ByVal intervalType As Integer, ByRef sampleSize As Double, ByRef mean As Double, ByRef confidence As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef width As Double)
        Dim zValue As Double, lowerValue As Double, upperValue As Double
        Dim singleZ As Double, singleLower As Double, singleUpper As Double
        Dim boundLower As Double, boundUpper As Double
        Dim validity As Integer

        ' A mean equal to ConstantKeyValue(9) or exactly equal to ConstantKeyValue(5) is also
        ' rejected. This is an equality test, so a mean below ConstantKeyValue(5) still proceeds.
        If mean = ConstantTable2.ConstantKeyValue(9) Or mean = ConstantTable2.ConstantKeyValue(5) Or sampleSize < ConstantTable2.ConstantKeyValue(8) Then
            validity = 0
        Else
            validity = 1
        End If

        If validity = 0 Then
            width = ConstantTable2.ConstantKeyValue(9)
            lowerLimit = ConstantTable2.ConstantKeyValue(9)
            upperLimit = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim alpha As Double = ConstantTable2.ConstantKeyValue(0) - confidence
        ' spread is the square root of the absolute value of a quotient. The quotient is
        ' (ConstantKeyValue(0) over ConstantKeyValue(313) times mean squared, plus
        ' ConstantKeyValue(11)) divided by sampleSize. Abs keeps Math.Sqrt from returning NaN when
        ' the quotient is negative. Spread falls as sampleSize grows: quadrupling sampleSize
        ' halves it.
        Dim spread As Double = Math.Sqrt(Math.Abs((ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(313) * mean * mean) + ConstantTable2.ConstantKeyValue(11)) / sampleSize))
        Dim sideType As Integer = intervalType
        Dim probability As Double
        Dim boundZ As Double

        ' width is set inside each case, so an intervalType other than 0, 1 or 2 leaves all three
        ' outputs as the caller passed them.
        Select Case sideType
            Case 0
                ' Case 0 splits alpha over two tails and applies one quantile symmetrically to
                ' both ends.
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                zValue = ApproximationMath.StandardNormalQuantile(probability)
                lowerValue = mean * (ConstantTable2.ConstantKeyValue(0) - spread * zValue)
                upperValue = mean * (ConstantTable2.ConstantKeyValue(0) + spread * zValue)
                ' The two products are not assigned directly, because a negative mean or quantile
                ' flips which one is smaller.
                lowerLimit = NumericHelpers.MinDouble(lowerValue, upperValue)
                upperLimit = NumericHelpers.MaxDouble(lowerValue, upperValue)
                width = upperLimit - lowerLimit
            Case 1
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                singleZ = ApproximationMath.StandardNormalQuantile(probability)
                singleLower = mean * (ConstantTable2.ConstantKeyValue(0) - spread * singleZ)
                singleUpper = mean * (ConstantTable2.ConstantKeyValue(0) + spread * singleZ)
                ' Case 1 keeps only the larger candidate as upperLimit and pins lowerLimit to the
                ' mean.
                upperLimit = NumericHelpers.MaxDouble(singleLower, singleUpper)
                lowerLimit = mean
                width = upperLimit - lowerLimit
            Case 2
                ' Case 2 takes the quantile at alpha itself, keeps the smaller candidate as
                ' lowerLimit and pins upperLimit to the mean.
                boundZ = ApproximationMath.StandardNormalQuantile(alpha)
                boundLower = mean * (ConstantTable2.ConstantKeyValue(0) - spread * boundZ)
                boundUpper = mean * (ConstantTable2.ConstantKeyValue(0) + spread * boundZ)
                upperLimit = mean
                lowerLimit = NumericHelpers.MinDouble(boundLower, boundUpper)
                width = upperLimit - lowerLimit
        End Select
    End Sub

End Module
