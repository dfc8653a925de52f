''' <summary>
''' Reads fixed rows of a table column into scalar outputs. It also estimates a survival value at a
''' given duration as the exponential of minus duration over scale, with chi-square based limits
''' around it. ComputeInterval validates scale, count and duration and writes survival first. It
''' then turns each chi-square quantile into an exponent and maps it through Math.Exp.
''' LoadColumnValues shares no state with it. Both use ConstantKeyValue(9) as the placeholder, and
''' ComputeInterval also writes it into survival on rejection.
''' </summary>
Friend Module ShapeSolverTwo

    Private Sub LoadColumnValues(ByRef status As Integer, ByRef warning As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef fifthValue As Double, ByRef table As Double(,))
        status = ConstantTable2.ConstantHashValue(0)
        warning = ConstantTable2.ConstantHashValue(0)
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        secondValue = table(ConstantTable2.ConstantHashValue(2), column)
        thirdValue = table(ConstantTable2.ConstantHashValue(12), column)
        fourthValue = table(ConstantTable2.ConstantHashValue(7), column)
        ' thirdValue below ConstantKeyValue(0) is raised to that floor.
        If thirdValue < ConstantTable2.ConstantKeyValue(0) Then
            thirdValue = ConstantTable2.ConstantKeyValue(0)
        End If
        fifthValue = table(ConstantTable2.ConstantHashValue(15), column)
        ' fifthValue at or below ConstantKeyValue(5) becomes ConstantKeyValue(0); there is no
        ' upper clamp on it here.
        If fifthValue <= ConstantTable2.ConstantKeyValue(5) Then
            fifthValue = ConstantTable2.ConstantKeyValue(0)
        End If
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub ComputeInterval(ByVal intervalType As Integer, ByVal auxValue As Double, ByRef count As Double, ByRef scale As Double, ByRef confidence As Double, ByRef duration As Double, ByRef survival As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef width As Double)
        Dim lowerQuantile As Double, upperQuantile As Double, lowerExponent As Double, upperExponent As Double
        Dim singleExponent As Double, singleQuantile As Double, oneSidedExponent As Double
        Dim validity As Integer

        ' Four conditions reject: scale equal to ConstantKeyValue(9), scale at or below
        ' ConstantKeyValue(5), count below ConstantKeyValue(0), or duration at or below
        ' ConstantKeyValue(5). Each If flag is 0 in the at-or-below case and is compared with
        ' ConstantHashValue(0).
        If scale = ConstantTable2.ConstantKeyValue(9) Or If(scale <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Or count < ConstantTable2.ConstantKeyValue(0) Or If(duration <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
            validity = 0
        Else
            validity = 1
        End If

        If validity = 0 Then
            width = ConstantTable2.ConstantKeyValue(9)
            lowerLimit = ConstantTable2.ConstantKeyValue(9)
            upperLimit = ConstantTable2.ConstantKeyValue(9)
            ' survival is an output too, so the rejected path resets it along with the limits.
            survival = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim alpha As Double = ConstantTable2.ConstantKeyValue(0) - confidence
        Dim degrees As Double = ConstantTable2.ConstantKeyValue(8) * count
        ' survival is the exponential of minus duration over scale; for example, duration 50 and
        ' scale 100 give about 0.607. It is computed before the Select so the one-sided cases can
        ' use it as a fixed end.
        survival = Math.Exp(-duration / scale)
        Dim sideType As Integer = intervalType
        Dim probability As Double
        Dim quantile As Double

        Select Case sideType
            Case 0
                probability = alpha / ConstantTable2.ConstantKeyValue(8)
                lowerQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                ' Each exponent is duration times a quantile over ConstantKeyValue(8) times count
                ' times scale.
                lowerExponent = duration * lowerQuantile / (ConstantTable2.ConstantKeyValue(8) * count * scale)
                upperExponent = duration * upperQuantile / (ConstantTable2.ConstantKeyValue(8) * count * scale)
                ' Math.Exp of a negated exponent falls as the exponent rises, so the larger
                ' exponent gives lowerLimit and the smaller one gives upperLimit.
                upperLimit = Math.Exp(-lowerExponent)
                lowerLimit = Math.Exp(-upperExponent)
            Case 1
                ' Case 1 builds upperLimit from the quantile at alpha and pins lowerLimit to
                ' survival. Case 2 builds lowerLimit from the quantile at ConstantKeyValue(0)
                ' minus alpha and pins upperLimit to survival.
                quantile = ApproximationMath.ChiSquareInverseCdf(alpha, degrees)
                singleExponent = duration * quantile / (ConstantTable2.ConstantKeyValue(8) * count * scale)
                lowerLimit = survival
                upperLimit = Math.Exp(-singleExponent)
            Case 2
                probability = ConstantTable2.ConstantKeyValue(0) - alpha
                singleQuantile = ApproximationMath.ChiSquareInverseCdf(probability, degrees)
                oneSidedExponent = duration * singleQuantile / (ConstantTable2.ConstantKeyValue(8) * count * scale)
                lowerLimit = Math.Exp(-oneSidedExponent)
                upperLimit = survival
        End Select

        ' For an intervalType other than 0, 1 or 2, width comes from the limits the caller passed,
        ' though survival has still been updated.
        width = upperLimit - lowerLimit
    End Sub

End Module
