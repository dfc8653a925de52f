''' <summary>
''' Computes power and its complement on the original scale, using the same two paths as the
''' log-normal solver but with Diff and S or Sigma in place of RMean and Sm. COType 0 evaluates a
''' noncentral t probability on DF = N less entry 8. Other COType values evaluate a central t
''' approximation, with degrees of freedom and variance factor built from N/NumNs. The result is
''' clamped into PowerTrial, and BetaTrial holds its complement.
''' </summary>
Module PassPowerSolver
  Private Sub ComputePower(ByRef ParameterValue As AdjustmentModels.PASSEquivRType)

    Dim Term, PowerNormal, NTC, PDash, TempDiff, LowerBound, UpperBound, TempN, Temp1, TempZN As Double
    Dim TempPower, K, Integral, Critical As Double
    Dim AltHypo As Integer

    If (ParameterValue.COType = 0) Then

      TempDiff = ParameterValue.Diff
      ' A difference whose negation equals entry 5 is replaced by entry 29 times S before K and
      ' TempN are built from it.
      If (-TempDiff = ConstantTable2.ConstantKeyValue(5)) Then TempDiff = ConstantTable2.ConstantKeyValue(29) * ParameterValue.S

      '         Section to calculate power for one-mean CI
      ParameterValue.DF = ParameterValue.N - ConstantTable2.ConstantKeyValue(8)

      ' K is -TempDiff over S*sqrt(entry 8/N). When S is not above entry 5, the fallback divides
      ' by sqrt(N) and multiplies by entry 10.
      If (ParameterValue.S > ConstantTable2.ConstantKeyValue(5)) Then
        K = -TempDiff / (ParameterValue.S * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) / ParameterValue.N))
      Else
        K = -TempDiff / Math.Sqrt(ParameterValue.N) * ConstantTable2.ConstantKeyValue(10)
      End If

      NTC = ParameterValue.S * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) / ParameterValue.N)
      AltHypo = ParameterValue.AltHypo
      ' AltHypo hash entry 1 puts all of Alpha into one t quantile, and hash entry 2 uses
      ' Alpha/entry 8. Other values leave Integral at zero.
      Select Case AltHypo
        Case ConstantTable2.ConstantHashValue(1)
          Integral = ApproximationMath.StudentTQuantile(ParameterValue.Alpha, ParameterValue.DF) * NTC

        Case ConstantTable2.ConstantHashValue(2)

          '             Type 2 CI.
          TempZN = ParameterValue.Alpha / ConstantTable2.ConstantKeyValue(8)
          Integral = ApproximationMath.StudentTQuantile(TempZN, ParameterValue.DF) * NTC
      End Select

      ' When NTC is not above entry 5, multiplying by entry 19 replaces the division by NTC.
      If (NTC > ConstantTable2.ConstantKeyValue(5)) Then
        TempN = (Integral + TempDiff) / NTC + K
      Else
        TempN = (Integral + TempDiff) * ConstantTable2.ConstantKeyValue(19) + K
      End If

      ' The BetaTrial set here is replaced after the final clamp.
      ParameterValue.PowerTrial = ApproximationMath.NoncentralTCdf(TempN, ParameterValue.DF, K)
      ParameterValue.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ParameterValue.PowerTrial

    Else

      ' Each of the four cases sets PDash = N/NumNs, LowerBound as the t degrees of freedom, and
      ' UpperBound for the factor sqrt(|UpperBound/PDash|). COType values outside them leave all
      ' three at zero.
      Select Case ParameterValue.COType - ConstantTable2.ConstantHashValue(1)

        Case 0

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
      TempPower = ConstantTable2.ConstantKeyValue(0) - Temp1
      ' Critical is the t quantile at entry 0 minus the Alpha share on LowerBound degrees of
      ' freedom.
      Critical = ApproximationMath.StudentTQuantile(TempPower, LowerBound)
      ' This path standardizes Diff by Sigma, while the COType 0 path uses S.
      Term = ParameterValue.Diff / ParameterValue.Sigma / Math.Sqrt(Math.Abs(UpperBound / PDash)) _
            - Critical
      PowerNormal = ApproximationMath.StudentTCdf(Term, LowerBound)

      ParameterValue.PowerTrial = PowerNormal
    End If

    ' PowerTrial is clamped between entry 5 and entry 0 on both paths, and BetaTrial is then its
    ' complement.
    If (ParameterValue.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then ParameterValue.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    If (ParameterValue.PowerTrial > ConstantTable2.ConstantKeyValue(0)) Then _
          ParameterValue.PowerTrial = ConstantTable2.ConstantKeyValue(0)
    ParameterValue.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ParameterValue.PowerTrial
  End Sub    '       PassPowerSolver.ComputePower
  Private Enum PowerParameter
    Alpha = 1
    Power = 2
    N = 3
    Ratio = 4
    Sigma = 5
    Difference = 6
    Covariance = 7
    Sides = 8
  End Enum    '       end of Private Enum
End Module    '       PassPowerSolver
