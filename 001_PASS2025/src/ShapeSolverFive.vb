''' <summary>
''' Reads fixed rows of one column of a two-dimensional table into scalar outputs, clamping two of
''' them. It also builds an interval around an estimate from chi-square quantiles and rescales every
''' limit by a log factor. LoadColumnValues fills its ByRef outputs and resets status, warning and
''' both results. ComputeInterval takes count, estimate, confidence and proportion and rejects
''' unusable inputs with a marker value. Otherwise it writes lowerLimit, upperLimit and width. The
''' two routines share no state; both write ConstantKeyValue(9) as a placeholder result.
''' </summary>
Friend Module ShapeSolverFive

    Private Sub LoadColumnValues(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef fifthValue As Double, ByRef table As Double(,))
        ' Status and warning are reset before any table read. If column lies outside the table's
        ' second dimension, the IndexOutOfRangeException leaves them reset, while the value
        ' outputs keep what the caller passed.
        status = ConstantTable2.ConstantHashValue(0)
        warning = ConstantTable2.ConstantHashValue(0)
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        secondValue = table(ConstantTable2.ConstantHashValue(2), column)
        thirdValue = table(ConstantTable2.ConstantHashValue(12), column)
        fourthValue = table(ConstantTable2.ConstantHashValue(7), column)
        ' thirdValue is floored at ConstantKeyValue(0); values at or above that floor pass through
        ' unchanged.
        If thirdValue < ConstantTable2.ConstantKeyValue(0) Then
            thirdValue = ConstantTable2.ConstantKeyValue(0)
        End If
        fifthValue = table(ConstantTable2.ConstantHashValue(15), column)
        ' The two checks on fifthValue run in this order, so the second check sees any value the
        ' first has already replaced.
        If fifthValue <= ConstantTable2.ConstantKeyValue(5) Then
            fifthValue = ConstantTable2.ConstantKeyValue(0)
        End If
        If fifthValue >= ConstantTable2.ConstantKeyValue(10) Then
            fifthValue = ConstantTable2.ConstantKeyValue(175)
        End If
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub ComputeInterval(ByVal intervalType As Integer, ByVal auxValue As Double, ByRef count As Double, ByRef estimate As Double, ByRef confidence As Double, ByRef proportion As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef width As Double)
        Dim degrees As Double, logFactor As Double
        Dim sideType As Integer
        Dim lowerQuantile As Double, upperQuantile As Double, boundQuantile As Double
        Dim validity As Integer

        ' Inputs are rejected when estimate equals ConstantKeyValue(9), or when count is below
        ' ConstantKeyValue(0). They are also rejected when the If flag equals
        ' ConstantHashValue(0); that flag is 0 for an estimate at or below ConstantKeyValue(5) and
        ' 1 otherwise.
        If estimate = ConstantTable2.ConstantKeyValue(9) Or If(estimate <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or count < ConstantTable2.ConstantKeyValue(0) Then
            validity = 0
        Else
            validity = 1
        End If

        If validity = 0 Then
            ' Rejected inputs get the same ConstantKeyValue(9) marker in all three outputs, and
            ' the method returns before any quantile is computed.
            width = ConstantTable2.ConstantKeyValue(9)
            lowerLimit = ConstantTable2.ConstantKeyValue(9)
            upperLimit = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim alpha As Double = ConstantTable2.ConstantKeyValue(0) - confidence
        Dim probability As Double
        Dim singleQuantile As Double

        degrees = ConstantTable2.ConstantKeyValue(8) * count
        ' Every limit is multiplied by logFactor, the negated log of the absolute value of
        ' ConstantKeyValue(0) minus proportion over ConstantKeyValue(10). For example, an inner
        ' value of 0.5 gives a factor of about 0.693. Abs keeps Math.Log from returning NaN on a
        ' negative inner value.
        logFactor = -Math.Log(Math.Abs(ConstantTable2.ConstantKeyValue(0) - proportion / ConstantTable2.ConstantKeyValue(10)))
        sideType = intervalType

        ' Only intervalType 0, 1 and 2 set the limits. Any other value leaves lowerLimit and
        ' upperLimit as the caller passed them, and width is still computed from them.
        Select Case sideType
            Case 0
                probability = alpha / ConstantTable2.ConstantKeyValue(8)
                lowerQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                ' The pairing is crossed: lowerLimit divides by the quantile taken at the upper
                ' probability, and upperLimit divides by the one taken at the lower probability.
                lowerLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / upperQuantile * logFactor
                upperLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / lowerQuantile * logFactor
            Case 1
                singleQuantile = ApproximationMath.ChiSquareInverseCdf(alpha, degrees)
                ' In the one-sided cases, the estimate itself, scaled by logFactor, is the fixed
                ' end of the interval.
                lowerLimit = estimate * logFactor
                upperLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / singleQuantile * logFactor
            Case 2
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                boundQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                lowerLimit = ConstantTable2.ConstantKeyValue(8) * count * estimate / boundQuantile * logFactor
                upperLimit = estimate * logFactor
        End Select

        width = upperLimit - lowerLimit
    End Sub

End Module
