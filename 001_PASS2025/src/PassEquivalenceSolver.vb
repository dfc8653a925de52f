''' <summary>
''' Computes power and its complement for a log-normal mean ratio by moving to the log scale and
''' then running the same two power paths as PassPowerSolver. ComputeLogNormalPower replaces TMean
''' with the absolute value of its log and replaces COV with a log-scale spread Sm. It then either
''' evaluates a noncentral t probability (COType 0) or a central t approximation whose degrees of
''' freedom and variance factor depend on COType and N/NumNs. All results, including RMean, Sm,
''' SigmaXbar, DF, N1, N2, PowerTrial and BetaTrial, are written back into the record it receives.
''' </summary>
Module PassEquivalenceSolver
  Private Sub ComputeLogNormalPower(ByRef ParameterValue As AdjustmentModels.PASSEquivRType)

    Dim Term, PowerNormal, NTC, PDash, TempDiff, LowerBound, UpperBound, TempN, Temp1, TempZN As Double
    Dim TempPower, K, Integral, Critical As Double
    Dim AltHypo, Mode As Integer

    ' A non-positive TMean becomes entry 62 so the log is defined. Because the absolute log is
    ' taken, a ratio and its reciprocal give the same RMean.
    If (ParameterValue.TMean <= ConstantTable2.ConstantKeyValue(5)) Then _
          ParameterValue.TMean = ConstantTable2.ConstantKeyValue(62)
    ParameterValue.RMean = Math.Abs(Math.Log(ParameterValue.TMean))

    NumericHelpers.SplitHalf(ParameterValue.N, ParameterValue.N1, ParameterValue.N2)
    ' Sm is sqrt(ln(COV squared + entry 0)), and SigmaXbar scales Sm by sqrt(entry 0/N).
    ParameterValue.Sm = Math.Sqrt(Math.Log(ParameterValue.COV * ParameterValue.COV + ConstantTable2.ConstantKeyValue(0)))
    ParameterValue.SigmaXbar = ParameterValue.Sm * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / ParameterValue.N)
    ' DF is N less entry 8, and only the COType 0 path reads it.
    ParameterValue.DF = ParameterValue.N - ConstantTable2.ConstantKeyValue(8)
    ' COType 0 takes the noncentral-t path; every other value takes the approximation path.
    If (ParameterValue.COType = 0) Then
      Mode = 0
    Else
      Mode = 1
    End If

    If (Mode = 0) Then
      '         Section to calculate power for one-mean CI
      TempDiff = ParameterValue.RMean
      ' If the negated difference equals entry 5, it is replaced by entry 29 times S before K is
      ' formed.
      If (-TempDiff = ConstantTable2.ConstantKeyValue(5)) Then TempDiff = ConstantTable2.ConstantKeyValue(29) * ParameterValue.S

      ' K, the noncentrality passed to NoncentralTCdf, is -TempDiff over Sm*sqrt(entry 8/N). When
      ' Sm is not above entry 5, the result is instead divided by sqrt(N) and multiplied by entry
      ' 10.
      If (ParameterValue.Sm > ConstantTable2.ConstantKeyValue(5)) Then
        K = -TempDiff / (ParameterValue.Sm * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) / ParameterValue.N))
      Else
        K = -TempDiff / Math.Sqrt(ParameterValue.N) * ConstantTable2.ConstantKeyValue(10)
      End If

      NTC = ParameterValue.Sm * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) / ParameterValue.N)
      AltHypo = ParameterValue.AltHypo

      ' AltHypo hash entry 1 takes the t quantile at Alpha, and hash entry 2 takes it at
      ' Alpha/entry 8. Any other value leaves Integral at zero.
      Select Case AltHypo
        Case ConstantTable2.ConstantHashValue(1)
          Integral = ApproximationMath.StudentTQuantile(ParameterValue.Alpha, ParameterValue.DF) * NTC

        Case ConstantTable2.ConstantHashValue(2)

          '             Type 2 CI.
          TempZN = ParameterValue.Alpha / ConstantTable2.ConstantKeyValue(8)
          Integral = ApproximationMath.StudentTQuantile(TempZN, ParameterValue.DF) * NTC

      End Select

      ' TempN turns the critical bound plus the difference into a t value shifted by K. When NTC
      ' is not above entry 5, multiplying by entry 19 replaces the division by NTC.
      If NTC > ConstantTable2.ConstantKeyValue(5) Then
        TempN = (Integral + TempDiff) / NTC + K
      Else
        TempN = (Integral + TempDiff) * ConstantTable2.ConstantKeyValue(19) + K
      End If

      ' The BetaTrial written here is overwritten after the clamp at the end.
      ParameterValue.PowerTrial = ApproximationMath.NoncentralTCdf(TempN, ParameterValue.DF, K)
      ParameterValue.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ParameterValue.PowerTrial

    Else

      ' Only COType minus hash entry 1 in 0..3 sets PDash and the bounds; any other value leaves
      ' all three at zero.
      Select Case ParameterValue.COType - ConstantTable2.ConstantHashValue(1)
        Case 0
          ' PDash is N per NumNs. LowerBound becomes the t degrees of freedom, and
          ' UpperBound/PDash sets the variance factor.
          PDash = ParameterValue.N / ParameterValue.NumNs
          LowerBound = ConstantTable2.ConstantKeyValue(50) * PDash - ConstantTable2.ConstantKeyValue(50)
          UpperBound = ConstantTable2.ConstantKeyValue(142)
        Case 1
          PDash = ParameterValue.N / ParameterValue.NumNs
          LowerBound = ConstantTable2.ConstantKeyValue(14) * PDash - ConstantTable2.ConstantKeyValue(154)
          UpperBound = ConstantTable2.ConstantKeyValue(321)
        Case 2
          PDash = ParameterValue.N / ParameterValue.NumNs
          LowerBound = ConstantTable2.ConstantKeyValue(50) * PDash - ConstantTable2.ConstantKeyValue(51)
          UpperBound = ConstantTable2.ConstantKeyValue(8)
        Case 3
          PDash = ParameterValue.N / ParameterValue.NumNs
          LowerBound = ConstantTable2.ConstantKeyValue(138) * PDash - ConstantTable2.ConstantKeyValue(154)
          UpperBound = ConstantTable2.ConstantKeyValue(267)
      End Select

      '         Section to calculate power for one-mean CI
      AltHypo = ParameterValue.AltHypo
      Select Case AltHypo
        Case ConstantTable2.ConstantHashValue(1)
          Temp1 = ParameterValue.Alpha
        Case ConstantTable2.ConstantHashValue(2)

          '             Type 2 CI.
          Temp1 = ParameterValue.Alpha / ConstantTable2.ConstantKeyValue(8)

      End Select
      ' TempPower is entry 0 minus the Alpha share chosen by AltHypo, and Critical is the t
      ' quantile at TempPower on LowerBound degrees of freedom.
      TempPower = ConstantTable2.ConstantKeyValue(0) - Temp1

      Critical = ApproximationMath.StudentTQuantile(TempPower, LowerBound)
      ' RMean and Sm take the places of Diff and Sigma in the normal-approximation term.
      ' When Sm is not above entry 5, RMean is multiplied by entry 10 instead of divided by Sm.
      If (ParameterValue.Sm > ConstantTable2.ConstantKeyValue(5)) Then
        Term = ParameterValue.RMean / ParameterValue.Sm / Math.Sqrt(Math.Abs(UpperBound / PDash)) - Critical
      Else
        Term = ParameterValue.RMean * ConstantTable2.ConstantKeyValue(10) / Math.Sqrt(Math.Abs(UpperBound / PDash)) - Critical
      End If
      ' Power is the central t CDF of the standardized effect minus Critical.
      PowerNormal = ApproximationMath.StudentTCdf(Term, LowerBound)

      ParameterValue.PowerTrial = PowerNormal

    End If

    ' For both paths, PowerTrial is clamped between entry 5 and entry 0, and BetaTrial is entry 0
    ' minus the clamped value.
    If (ParameterValue.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then ParameterValue.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    If (ParameterValue.PowerTrial > ConstantTable2.ConstantKeyValue(0)) Then _
          ParameterValue.PowerTrial = ConstantTable2.ConstantKeyValue(0)
    ParameterValue.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ParameterValue.PowerTrial


  End Sub    '       PassEquivalenceSolver.ComputeLogNormalPower
  Private Enum ParameterKind
    None = 0
    Alpha = 1
    Power = 2
    N = 3
    Ratio = 4
    Sigma = 5
    Difference = 6

  End Enum    '       end of Private Enum
End Module    '       PassEquivalenceSolver
