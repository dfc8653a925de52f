Module DerivedRateCalculator

  Public Sub ComputeDerivedRates(ByRef groups As Integer, ByRef variance As Double, ByRef ratio As Double, ByRef scale As Double, ByRef alpha As Double, ByRef beta As Double, ByRef power As Double, ByVal sampleSize As Double)

    Dim quantile As Double
    Dim shift As Double
    Dim confidence As Double

    Dim degrees As Double = groups * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(12)

    confidence = ConstantTable2.ConstantKeyValue(0) - alpha
    quantile = ApproximationMath.StudentTQuantile(confidence, degrees)
    Dim effect As Double = scale * NumericHelpers.Log10Safe(ratio)
    ' This is effect squared times sampleSize, divided by the product of
    ' ConstantKeyValue(8) and variance.
    shift = Math.Sqrt(Math.Abs(effect * effect * sampleSize / (ConstantTable2.ConstantKeyValue(8) * variance))) - quantile

    ' With too few degrees of freedom, beta is pinned to ConstantKeyValue(0), so
    ' StudentTCdf never sees degrees at or below ConstantKeyValue(5).
    If degrees <= ConstantTable2.ConstantKeyValue(5) Then
      beta = ConstantTable2.ConstantKeyValue(0)
    Else
      beta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StudentTCdf(shift, degrees)
    End If

    power = ConstantTable2.ConstantKeyValue(0) - beta

  End Sub

End Module
