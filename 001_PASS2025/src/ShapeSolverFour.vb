''' <summary>
''' Reads fixed rows of one table column into ByRef outputs, and builds a chi-square based interval
''' around an estimate whose degrees of freedom grow with count. LoadColumnValues resets status,
''' warning and the two results, and floors thirdValue. ComputeInterval validates its inputs, picks
''' two-sided or one-sided limits by intervalType and derives width from them. The routines share no
''' state; both write ConstantKeyValue(9) as a placeholder.
''' </summary>
Friend Module ShapeSolverFour

    Private Sub LoadColumnValues(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef table As Double(,))
        status = ConstantTable2.ConstantHashValue(0)
        warning = ConstantTable2.ConstantHashValue(0)
        ' Rows come from the ConstantHashValue entries at 1, 2, 12 and 7, all in the same column;
        ' the first array index is the row.
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        secondValue = table(ConstantTable2.ConstantHashValue(2), column)
        thirdValue = table(ConstantTable2.ConstantHashValue(12), column)
        fourthValue = table(ConstantTable2.ConstantHashValue(7), column)
        ' thirdValue below ConstantKeyValue(0) is raised to it; other values are kept.
        If thirdValue < ConstantTable2.ConstantKeyValue(0) Then
            thirdValue = ConstantTable2.ConstantKeyValue(0)
        End If
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub ComputeInterval(ByVal intervalType As Integer, ByVal auxValue As Double, ByRef count As Double, ByRef estimate As Double, ByRef confidence As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef width As Double)
        Dim lowerQuantile As Double, upperQuantile As Double, boundQuantile As Double
        Dim validity As Integer

        ' An estimate equal to ConstantKeyValue(9) or at or below ConstantKeyValue(5) is rejected,
        ' and so is a count below ConstantKeyValue(0).
        If estimate = ConstantTable2.ConstantKeyValue(9) Or If(estimate <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or count < ConstantTable2.ConstantKeyValue(0) Then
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
        ' Degrees of freedom are ConstantKeyValue(8) times count. The same product reappears as
        ' the numerator factor of each chi-square limit below.
        Dim degrees As Double = ConstantTable2.ConstantKeyValue(8) * count
        Dim sideType As Integer = intervalType
        Dim probability As Double
        Dim singleQuantile As Double

        Select Case sideType
            Case 0
                ' Case 0 splits alpha evenly over both tails. It takes one quantile at alpha over
                ' ConstantKeyValue(8) and one at ConstantKeyValue(0) minus that share.
                probability = alpha / ConstantTable2.ConstantKeyValue(8)
                lowerQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                ' The quantile divides the scaled estimate, so lowerLimit uses the quantile from
                ' the upper probability and upperLimit the one from the lower probability.
                lowerLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / upperQuantile
                upperLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / lowerQuantile
            Case 1
                ' Case 1 uses the quantile at alpha for upperLimit and keeps estimate as
                ' lowerLimit. Case 2 mirrors this with the quantile at ConstantKeyValue(0) minus
                ' alpha.
                singleQuantile = ApproximationMath.ChiSquareInverseCdf(alpha, degrees)
                lowerLimit = estimate
                upperLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / singleQuantile
            Case 2
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                boundQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                lowerLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / boundQuantile
                upperLimit = estimate
        End Select

        ' For an intervalType other than 0, 1 or 2, no case runs, so width comes from whatever
        ' limits the caller passed in.
        width = upperLimit - lowerLimit
    End Sub

End Module
