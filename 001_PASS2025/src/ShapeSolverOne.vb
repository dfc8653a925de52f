''' <summary>
''' Loads fixed rows of a table column into scalar outputs. It also computes an interval whose
''' limits scale an estimate by a chi-square quantile over ConstantKeyValue(8) times count. The
''' quantile multiplies the estimate rather than dividing it, so each limit rises with its own
''' quantile. LoadColumnValues and ComputeInterval share no state. A rejected input to
''' ComputeInterval yields the same ConstantKeyValue(9) marker that LoadColumnValues places in its
''' two results.
''' </summary>
Friend Module ShapeSolverOne

    Private Sub LoadColumnValues(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef table As Double(,))
        status = ConstantTable2.ConstantHashValue(0)
        warning = ConstantTable2.ConstantHashValue(0)
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        secondValue = table(ConstantTable2.ConstantHashValue(2), column)
        thirdValue = table(ConstantTable2.ConstantHashValue(12), column)
        fourthValue = table(ConstantTable2.ConstantHashValue(7), column)
        ' thirdValue is floored at ConstantKeyValue(0) after the table read.
        If thirdValue < ConstantTable2.ConstantKeyValue(0) Then
            thirdValue = ConstantTable2.ConstantKeyValue(0)
        End If
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub ComputeInterval(ByVal intervalType As Integer, ByVal auxValue As Double, ByRef count As Double, ByRef estimate As Double, ByRef confidence As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef width As Double)
        Dim degrees As Double
        Dim sideType As Integer
        Dim lowerQuantile As Double, upperQuantile As Double, singleQuantile As Double
        Dim probability As Double
        Dim validity As Integer

        ' Rejection covers an estimate equal to ConstantKeyValue(9), an estimate at or below
        ' ConstantKeyValue(5) (the If flag then equals ConstantHashValue(0)), and a count below
        ' ConstantKeyValue(0).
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
        ' Degrees of freedom scale with count by ConstantKeyValue(8), and the same product is the
        ' divisor of every limit.
        degrees = ConstantTable2.ConstantKeyValue(8) * count
        sideType = intervalType

        Select Case sideType
            Case 0
                probability = alpha / ConstantTable2.ConstantKeyValue(8)
                lowerQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                ' lowerLimit pairs with the quantile at the lower probability, and upperLimit with
                ' the one at the upper probability; the pairing is not crossed.
                lowerLimit = lowerQuantile * estimate / (ConstantTable2.ConstantKeyValue(8) * count)
                upperLimit = upperQuantile * estimate / (ConstantTable2.ConstantKeyValue(8) * count)
            Case 1
                ' Case 1 takes the quantile at ConstantKeyValue(0) minus alpha for upperLimit and
                ' pins lowerLimit to estimate.
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                singleQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                lowerLimit = estimate
                upperLimit = singleQuantile * estimate / (ConstantTable2.ConstantKeyValue(8) * count)
            Case 2
                ' Case 2 uses the quantile at alpha itself for lowerLimit and pins upperLimit to
                ' estimate.
                Dim quantile As Double = ApproximationMath.ChiSquareInverseCdf(alpha, degrees)
                lowerLimit = quantile * estimate / (ConstantTable2.ConstantKeyValue(8) * count)
                upperLimit = estimate
        End Select

        ' An intervalType other than 0, 1 or 2 skips every case, so width is taken from the limits
        ' the caller passed.
        width = upperLimit - lowerLimit
    End Sub

End Module
