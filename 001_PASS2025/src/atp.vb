''' <summary>
''' Two routines update a PowerTypes.RMContrastType passed by reference. The first derives degrees
''' of freedom from TestType and a probability from Alpha and AltHypo, then stores in Dist a Student
''' t quantile scaled by the square root of |CVC/N|. The second sets BetaTrial from a noncentral F
''' CDF at an F critical value, then derives PowerTrial from BetaTrial.
''' </summary>
Module DistanceCalculator

  Private Sub CalculateDistance(ByRef A As PowerTypes.RMContrastType)

    Dim DENOM As Double, Prob As Double
    Dim Z As Double

    ' An unmatched TestType leaves DENOM at zero.
    Select Case A.TestType
      Case 0
        DENOM = A.N - ConstantTable2.ConstantKeyValue(0)
      Case ConstantTable2.ConstantHashValue(1)
        DENOM = (A.N - ConstantTable2.ConstantKeyValue(0)) * (A.M - ConstantTable2.ConstantKeyValue(0))
    End Select

    Select Case A.AltHypo
      Case ConstantTable2.ConstantHashValue(1)
        Prob = A.Alpha
      Case ConstantTable2.ConstantHashValue(2)
        Prob = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - A.Alpha) / ConstantTable2.ConstantKeyValue(8)
    End Select

    Z = ApproximationMath.StudentTQuantile(Prob, DENOM)
    ' Abs keeps the root real if CVC/N is negative.
    A.Dist = Z * Math.Sqrt(Math.Abs(A.CVC / A.N))

  End Sub

End Module

Module PowerCalculator6

  Private Sub CalculatePower(ByRef A As PowerTypes.RMContrastType)

    Dim DENOM As Double, Crit As Object, Prob As Double
    Dim NUMER As Double = ConstantTable2.ConstantKeyValue(0)

    Select Case A.TestType
      Case 0
        DENOM = A.N - ConstantTable2.ConstantKeyValue(0)
      Case ConstantTable2.ConstantHashValue(1)
        DENOM = (A.N - ConstantTable2.ConstantKeyValue(0)) * (A.M - ConstantTable2.ConstantHashValue(1))
    End Select

    ' A low or unmatched DENOM skips both F calls.
    If (DENOM <= ConstantTable2.ConstantKeyValue(5)) Then
      A.BetaTrial = ConstantTable2.ConstantKeyValue(0)
    Else
      ' For example, N = 10 and Delta = 0.5 give LAMBDA = 2.5.
      Dim LAMBDA As Double = A.N * A.Delta * A.Delta
      Prob = ConstantTable2.ConstantKeyValue(0) - A.Alpha
      Crit = ApproximationMath.FDistributionQuantile(Prob, NUMER, DENOM)
      A.BetaTrial = ApproximationMath.NoncentralFCdf(Crit, NUMER, DENOM, LAMBDA)
    End If

    A.PowerTrial = ConstantTable2.ConstantKeyValue(0) - A.BetaTrial

  End Sub

End Module
