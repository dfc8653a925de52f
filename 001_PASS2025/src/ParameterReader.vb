''' <summary>
''' Reads one row of ratio-interval inputs and computes an interval from F-distribution quantiles,
''' mapping each ratio back onto the scale of the estimate dms. ReadConstantParameters pulls N, Km,
''' CC, Width and VMax from column ROW of Values. ComputeRatioInterval uses Km as the probability
''' level, KmWidth and N to build two degrees of freedom, and CIType to pick the sides. It then
''' writes the limits into Result and the width into GammaWidthTrial.
''' </summary>
Module ParameterReader
  Private Sub ReadConstantParameters(ByRef JobMMConst As Integer, ByRef Dumm As Integer, ByRef ROW As Integer, _
                  ByRef Mark As Double, ByRef NonZeroGamma As Double, _
                  ByRef N As Double, ByRef Km As Double, ByRef CC As Double, _
                  ByRef VMax As Double, ByRef Width As Double, ByRef Values(,) As Double)

    JobMMConst = ConstantTable2.ConstantHashValue(0)
    Dumm = ConstantTable2.ConstantHashValue(0)
    N = Values(ConstantTable2.ConstantHashValue(1), ROW)
    Km = Values(ConstantTable2.ConstantHashValue(2), ROW)
    CC = Values(ConstantTable2.ConstantHashValue(12), ROW)
    Width = Values(ConstantTable2.ConstantHashValue(7), ROW)
    VMax = Values(ConstantTable2.ConstantHashValue(15), ROW)
    ' CC is floored at entry 8 after it is read.
    If (CC < ConstantTable2.ConstantKeyValue(8)) Then
      CC = ConstantTable2.ConstantKeyValue(8)
    End If
    Mark = ConstantTable2.ConstantKeyValue(9)
    NonZeroGamma = ConstantTable2.ConstantKeyValue(9)
  End Sub    '       ParameterReader.ReadConstantParameters
  Private Sub ComputeRatioInterval(ByRef GammaWidthTrial As Double, ByRef Km As Double, _
                  ByRef KmWidth As Double, ByRef N As Double, ByRef dms As Double, _
                  ByRef CIType As PowerTypes.CIOnePropType, ByRef Result As ConfidenceLimitCalc.ConfidenceResult)

    Dim RatioLower, Level, QuantileUpper, QuantileLower, DF2, Sides As Double
    Dim Upper, Lower, Denom, Factor, Offset, DF1, RatioUpper, RatioOne As Double

    ' The guard |dms| < entry 0 also excludes dms = entry 0, so the denominator entry 0 - dms is
    ' never zero here. Otherwise Factor falls back to entry 175.
    If (Math.Abs(dms) < ConstantTable2.ConstantKeyValue(0)) Then
      Factor = (dms * (N - ConstantTable2.ConstantKeyValue(0)) + ConstantTable2.ConstantKeyValue(0)) / _
               (ConstantTable2.ConstantKeyValue(0) - dms)
    Else
      Factor = ConstantTable2.ConstantKeyValue(175)
    End If

    ' TestType 0 uses Offset entry 5 and any other value uses entry 0. Offset is subtracted from
    ' KmWidth in DF2 only.
    If (CIType.TestType = 0) Then
      Offset = ConstantTable2.ConstantKeyValue(5)
    Else
      Offset = ConstantTable2.ConstantKeyValue(0)
    End If

    ' DF1 is KmWidth less entry 0, and DF2 is (KmWidth - Offset) times (N - entry 0). The quantile
    ' calls below swap their order.
    DF1 = KmWidth - ConstantTable2.ConstantKeyValue(0)
    DF2 = (KmWidth - Offset) * (N - ConstantTable2.ConstantKeyValue(0))
    Sides = CIType.Sides

    ' When Sides equals entry 5, both limits are formed at level (entry 0 + Km)/entry 8. Factor is
    ' multiplied by an F(DF2,DF1) quantile for the upper ratio and divided by an F(DF1,DF2)
    ' quantile for the lower one.
    If (Sides = ConstantTable2.ConstantKeyValue(5)) Then
      Level = (ConstantTable2.ConstantKeyValue(0) + Km) / ConstantTable2.ConstantKeyValue(8)
      QuantileUpper = ApproximationMath.FDistributionQuantile(Level, DF2, DF1)
      QuantileLower = ApproximationMath.FDistributionQuantile(Level, DF1, DF2)
      RatioLower = Factor / QuantileLower
      RatioUpper = Factor * QuantileUpper
      Denom = RatioLower + N - ConstantTable2.ConstantKeyValue(0)
      ' A denominator equal to entry 5 is replaced by entry 175 before dividing, and the same
      ' guard recurs for every ratio below.
      If (Denom = ConstantTable2.ConstantKeyValue(5)) Then
        Denom = ConstantTable2.ConstantKeyValue(175)
      End If
      ' Each ratio R maps back as (R - entry 0)/(R + N - entry 0).
      Lower = (RatioLower - ConstantTable2.ConstantKeyValue(0)) / Denom
      Denom = RatioUpper + N - ConstantTable2.ConstantKeyValue(0)
      If (Denom = ConstantTable2.ConstantKeyValue(5)) Then
        Denom = ConstantTable2.ConstantKeyValue(175)
      End If
      Upper = (RatioUpper - ConstantTable2.ConstantKeyValue(0)) / Denom
      GammaWidthTrial = Upper - Lower
      Result.Upper = Upper
      Result.Lower = Lower
      Return
    End If

    ' When Sides equals entry 0, only an upper limit is formed: Lower is set to entry 49, and the
    ' width is measured from dms up to Upper.
    If (Sides = ConstantTable2.ConstantKeyValue(0)) Then
      RatioOne = Factor * ApproximationMath.FDistributionQuantile(Km, DF2, DF1)
      Denom = RatioOne + N - ConstantTable2.ConstantKeyValue(0)
      If (Denom = ConstantTable2.ConstantKeyValue(5)) Then
        Denom = ConstantTable2.ConstantKeyValue(175)
      End If
      Upper = (RatioOne - ConstantTable2.ConstantKeyValue(0)) / Denom
      GammaWidthTrial = Upper - dms
      Result.Upper = Upper
      Result.Lower = ConstantTable2.ConstantKeyValue(49)
      Return
    End If

    ' When Sides equals entry 8, only a lower limit is formed, with Upper set to entry 0. Any
    ' other Sides value returns without writing Result or GammaWidthTrial.
    If (Sides = ConstantTable2.ConstantKeyValue(8)) Then
      RatioLower = Factor / ApproximationMath.FDistributionQuantile(Km, DF1, DF2)
      Denom = RatioLower + N - ConstantTable2.ConstantKeyValue(0)
      If (Denom = ConstantTable2.ConstantKeyValue(5)) Then
        Denom = ConstantTable2.ConstantKeyValue(175)
      End If
      Lower = (RatioLower - ConstantTable2.ConstantKeyValue(0)) / Denom
      GammaWidthTrial = dms - Lower
      Result.Upper = ConstantTable2.ConstantKeyValue(0)
      Result.Lower = Lower
    End If
  End Sub    '       ParameterReader.ComputeRatioInterval
End Module    '       ParameterReader
