''' <summary>
''' Turns one column of a numeric parameter grid into a normal-approximation power result. GetData
''' copies the column's entries into a Mix3MeanLevel3Type record, derives Beta from Power and writes
''' it back into the grid, and resets MixM2, ActAlpha and Beta. CheckMixedModeThreeMean1 reads those
''' record fields (Delta, Sigma, Rho1, Rho2, C1, C2, M, K, Alpha) and writes CC2, PowerTrial,
''' BetaTrial and N back into it. Both take the record ByRef, so their results land in the caller's
''' copy.
''' </summary>
Module MixPowerSolver

   ''' <summary>
   ''' Power is the standard normal CDF of U times the square root of W over YY, minus a normal
   ''' quantile taken from Alpha; W grows with the adjusted C2, K and M, and YY combines the
   ''' correlation and cluster terms.
   ''' </summary>
   Private Sub CheckMixedModeThreeMean1(ByRef Err1 As PowerTypes.Mix3MeanLevel3Type, ByRef f As PASS_2025.PanelFrm)
#Region " Calculate Beta and Power "
      Dim C2 As Double = Err1.C2
      ' A C2 below ConstantKeyValue(5) is replaced by the rounded-up magnitude of C2 times C1. This adjusted
      ' value goes to CC2 and drives lambda, W and N.
      If C2 < ConstantTable2.ConstantKeyValue(5) Then
         C2 = Math.Ceiling(Math.Abs(Err1.C2 * Err1.C1))
      End If
      Err1.CC2 = C2
      ' The exit comes before lambda divides by C2, so only CC2 and PowerTrial change here;
      ' BetaTrial and N keep whatever the record already held.
      If C2 = ConstantTable2.ConstantKeyValue(5) Then
         Err1.PowerTrial = ConstantTable2.ConstantKeyValue(5)
         Exit Sub
      End If
      Dim lambda As Double = Err1.C1 / C2
      Dim SigmaA0 As Double
      Dim U As Double
      Dim SigmaB2 As Double
      Dim SigmaA1 As Double
      Dim MAlphaOverM As Double
      Dim YY As Double
      Dim V As Double
      Dim Phi2 As Double
      Dim W As Double
      Dim PowerTrial As Double
      Dim PowerTrialNew As Double
      Dim BetaTrial As Double

      SigmaA0 = ConstantTable2.ConstantKeyValue(0) + Err1.M * (Err1.K - ConstantTable2.ConstantKeyValue(0)) * Err1.Rho2 + (Err1.M - ConstantTable2.ConstantKeyValue(0)) * Err1.Rho1
      ' Abs makes the sign of Delta irrelevant; a Sigma of zero gives an infinite or NaN U under
      ' Double arithmetic, not an exception.
      U = Math.Abs(Err1.Delta / Err1.Sigma)
      SigmaB2 = (Err1.M - ConstantTable2.ConstantKeyValue(0)) * (Err1.M + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
      SigmaA1 = ConstantTable2.ConstantKeyValue(5)
      ' CInt rounds M minus ConstantKeyValue(0) to the nearest integer, ties to even, so a fractional M shifts
      ' the loop bound.
      For i As Integer = ConstantTable2.ConstantHashValue(0) To CInt(Err1.M - ConstantTable2.ConstantKeyValue(0)) Step ConstantTable2.ConstantHashValue(1)
         SigmaA1 = SigmaA1 + i
      Next
      MAlphaOverM = SigmaA1 / Err1.M
#End Region

      ' Abs keeps the square root from receiving a negative SigmaB2, which would yield NaN.
      V = Math.Sqrt(Math.Abs(SigmaB2)) / MAlphaOverM
      Phi2 = ConstantTable2.ConstantKeyValue(0) + (ConstantTable2.ConstantKeyValue(0) - Err1.Rho1) / (V * V) / SigmaA0
      W = C2 * Err1.K * Err1.M
      YY = SigmaA0 * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / lambda) * Phi2
      ' Only a YY above ConstantKeyValue(5) reaches the formula that divides W by YY; otherwise
      ' fixed PowerTrial and BetaTrial values are stored.
      If YY > ConstantTable2.ConstantKeyValue(5) Then
         ' The local BetaTrial holds the probability passed to the quantile function, and the
         ' local PowerTrial holds the returned quantile; neither is a power or beta yet.
         BetaTrial = ConstantTable2.ConstantKeyValue(0) - Err1.Alpha / ConstantTable2.ConstantKeyValue(8)
         PowerTrial = ApproximationMath.StandardNormalQuantile(BetaTrial)
         PowerTrialNew = U * Math.Sqrt(Math.Abs(W / YY)) - PowerTrial
         Err1.PowerTrial = ApproximationMath.StandardNormalCdf(PowerTrialNew)
         Err1.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Err1.PowerTrial
      Else
         Err1.PowerTrial = ConstantTable2.ConstantKeyValue(5)
         Err1.BetaTrial = ConstantTable2.ConstantKeyValue(0)
      End If
      ' N adds the unadjusted C1 to the adjusted CC2, scales by K and M and rounds up; it runs
      ' after either YY branch but not after the early exit.
      Err1.N = Math.Ceiling((Err1.C1 + Err1.CC2) * Err1.K * Err1.M)

   End Sub

   ''' <summary>
   ''' Every read takes column c of DataY at row indices drawn from ConstantHashValue, so the grid's
   ''' row layout must match those entries; CI, RI, ActAlpha and Beta are overwritten in the
   ''' caller's variables.
   ''' </summary>
   Private Sub GetData(ByRef CI As Integer, ByRef RI As Integer, ByRef c As Integer, ByRef ActAlpha As Double, ByRef Beta As Double, ByRef Mix3MeanLevel3 As PowerTypes.Mix3MeanLevel3Type, ByRef DataY(,) As Double, ByRef MixM2 As PowerTypes.MixM2Type)
      Dim Total As Double
      CI = ConstantTable2.ConstantHashValue(0)
      RI = ConstantTable2.ConstantHashValue(0)
      Mix3MeanLevel3.Alpha = DataY(ConstantTable2.ConstantHashValue(12), c)
      Mix3MeanLevel3.Power = DataY(ConstantTable2.ConstantHashValue(7), c)
      ' When Power equals ConstantKeyValue(9), Beta takes that same value rather than the complement.
      If Mix3MeanLevel3.Power = ConstantTable2.ConstantKeyValue(9) Then
         Mix3MeanLevel3.Beta = ConstantTable2.ConstantKeyValue(9)
         ' Writes Beta back into the caller's grid at row ConstantHashValue(31), column c.
         DataY(ConstantTable2.ConstantHashValue(31), c) = ConstantTable2.ConstantKeyValue(9)
      Else
         Mix3MeanLevel3.Beta = ConstantTable2.ConstantKeyValue(0) - Mix3MeanLevel3.Power
         DataY(ConstantTable2.ConstantHashValue(31), c) = Mix3MeanLevel3.Beta
      End If
      Mix3MeanLevel3.Delta = DataY(ConstantTable2.ConstantHashValue(1), c)
      Mix3MeanLevel3.Sigma = DataY(ConstantTable2.ConstantHashValue(2), c)
      Mix3MeanLevel3.Rho1 = DataY(ConstantTable2.ConstantHashValue(25), c)
      Mix3MeanLevel3.Rho2 = DataY(ConstantTable2.ConstantHashValue(4), c)
      Mix3MeanLevel3.C1 = DataY(ConstantTable2.ConstantHashValue(15), c)
      Mix3MeanLevel3.C2 = DataY(ConstantTable2.ConstantHashValue(8), c)
      Mix3MeanLevel3.M = DataY(ConstantTable2.ConstantHashValue(24), c)
      Mix3MeanLevel3.K = DataY(ConstantTable2.ConstantHashValue(6), c)
      SurvivalPowerCalc.ComputeSumAndProduct(Mix3MeanLevel3.C1, Mix3MeanLevel3.C2, Mix3MeanLevel3.CC2, Total)
      MixM2.Active = ConstantTable2.ConstantHashValue(1)
      MixM2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
      MixM2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
      ActAlpha = ConstantTable2.ConstantKeyValue(9)
      Beta = ConstantTable2.ConstantKeyValue(9)
   End Sub

   Private Enum MixParameter As Integer
      Delta = 0
      C1 = 1
      C2 = 2
      Alpha = 3
      Power = 4
      Rho1 = 5
      Rho2 = 6
      K = 7
      M = 8
      Sigma = 9
      CC2 = 10
      N = 11
      ActAlpha = 12
      PowerTrial = 13
      Beta = 12
      Active = 13
   End Enum

End Module
