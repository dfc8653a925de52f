' Computes the power of a two-group comparison of proportions whose variance is inflated by
' cluster size and ICC. LoadTrialInputs reads one column of X into PP and turns the effect into
' P1, whether it is given as P1, a difference, a ratio or an odds ratio. It also writes the
' derived values back into X. ComputeTrialPower reads only PP's fields, so they must be filled
' first. It then stores PowerTrial and BetaTrial in PP and in PP2.T(0).
Imports System.Math

Module TrialCalculations
   Public Sub ComputeTrialPower(ByRef PP As PowerTypes.P2Type, ByRef PP2 As PowerTypes.PassP2Type, ByRef d As PanelFrm)
      Dim KK1, KK2 As Double
      KK1 = PP.K1
      KK2 = PP.K2
      Dim Karma As Integer
      ' PP.K is updated only when both group counts are non-negative; otherwise it keeps its
      ' earlier value.
      If KK1 >= 0 And KK2 >= 0 Then
         Karma = 0
      Else
         Karma = 1
      End If

      If Karma = 0 Then PP.K = KK1 + KK2

      Dim WPrime, SumU2, N As Double
      Dim DeltaPrime, P1, P2 As Double
      Dim SPrime, Z1mAlphaOver2, BetaPrime, ZPower As Double
      Dim ICC, M1 As Double
      Dim R, RPrime As Double

      M1 = PP.M1

      ' Alpha is split over two tails, e.g. 0.05 gives the 0.975 quantile.
      BetaPrime = 1 - PP.Alpha / 2
      Z1mAlphaOver2 = ApproximationMath.StandardNormalQuantile(BetaPrime)
      ICC = PP.ICC
      P1 = PP.P1
      P2 = PP.P2
      N = KK1 / KK2
      ' R weights P1 by N and P2 by 1, e.g. P1 0.3, P2 0.2, N 0.5 give (0.15 + 0.2) / 1.5, about
      ' 0.233.
      R = (N * P1 + P2) / (1 + N)
      ' The factor grows with M1 and ICC, e.g. M1 20 and ICC 0.05 give 1.95; an ICC of 0 leaves it
      ' at 1.
      WPrime = 1 + (M1 - 1) * ICC
      SumU2 = Abs(P1 - P2) * Sqrt(Abs(M1 * KK2) / WPrime)
      ' Abs keeps each square root from getting a negative argument.
      RPrime = Z1mAlphaOver2 * Sqrt(Abs((1 + 1 / N) * R * (1 - R)))
      DeltaPrime = SumU2 - RPrime
      SPrime = Sqrt(Abs(P1 * (1 - P1) / N + P2 * (1 - P2)))

      If SPrime > 0 Then
         ZPower = DeltaPrime / SPrime
         PP.PowerTrial = ApproximationMath.StandardNormalCdf(ZPower)
         PP.BetaTrial = 1 - PP.PowerTrial
      Else
         PP.PowerTrial = 0
         PP.BetaTrial = 1
      End If

      PP2.T(0).BetaTrial = PP.BetaTrial
      PP2.T(0).PowerTrial = PP.PowerTrial
   End Sub

   Private Sub LoadTrialInputs(ByRef Const1 As Integer, ByRef Const2 As Integer, ByRef LookupRow As Integer, ByRef T1Equiv As Double, ByRef T2Equiv As Double, ByRef PP As PowerTypes.P2Type, ByRef X(,) As Double, ByRef PP2 As PowerTypes.PassP2Type)
      Dim ParmType As Integer
      Const1 = 0
      Const2 = 0
      PP.AltHypo = PP2.AltHypo

      PP.P2 = X(2, LookupRow)
      PP.K1 = X(5, LookupRow)
      PP.K2 = X(9, LookupRow)
      ' A negative field 9 gives K2 as a multiple of K1, e.g. -2 with K1 10 gives K2 20.
      If X(9, LookupRow) < 0 Then
         PP.K2 = Abs(X(9, LookupRow)) * PP.K1
      End If
      X(ConstantTable2.ConstantHashValue(31), LookupRow) = PP.K2

      PP.M = X(6, LookupRow)
      PP.M1 = PP.M
      PP.M2 = PP.M
      PP.N1 = PP.K1 * PP.M
      PP.N2 = PP.K2 * PP.M
      ' Counts are rounded up, e.g. K1 3.3 and M 5 give 16.5, stored as 17.
      PP.N1 = Ceiling(PP.N1)
      PP.N2 = Ceiling(PP.N2)
      PP.N = PP.N1 + PP.N2
      PP.P1H1.Value = X(1, LookupRow)
      ParmType = PP2.ParmType

      Dim R1 As Double
      ' Any ParmType not listed leaves P1 and the effect measures as they already were in PP.
      Select Case ParmType
         Case 0 'returns differences given P1
            PP.P1 = X(1, LookupRow)
            PP.Difference = PP.P1 - PP.P2
            PP.Ratio = PP.P1 / PP.P2
            PP.OddsRatio = PP.P1 / (1 - PP.P1) * ((1 - PP.P2) / PP.P2)
         Case 1 'returns P1 given the difference
            PP.Difference = X(1, LookupRow)
            PP.P1 = PP.Difference + PP.P2
            If PP.P1 >= 1 Then PP.P1 = ConstantTable2.ConstantKeyValue(287)
            If PP.P1 <= 0 Then PP.P1 = ConstantTable2.ConstantKeyValue(32)
            PP.Ratio = PP.P1 / PP.P2
            PP.OddsRatio = PP.P1 / (1 - PP.P1) * ((1 - PP.P2) / PP.P2)
         Case 2 'returns P1 given the ratio
            PP.Ratio = X(1, LookupRow)
            PP.P1 = PP.P2 * PP.Ratio
            If PP.P1 >= 1 Then PP.P1 = ConstantTable2.ConstantKeyValue(287)
            If PP.P1 <= 0 Then PP.P1 = ConstantTable2.ConstantKeyValue(32)
            PP.Difference = PP.P1 - PP.P2
            PP.OddsRatio = PP.P1 / (1 - PP.P1) * ((1 - PP.P2) / PP.P2)
         Case 3 'returns P1 given the odds ratio
            PP.OddsRatio = X(1, LookupRow)
            ' Converts through odds, e.g. P2 0.2 and odds ratio 2 give R1 0.5 and P1 about 0.333.
            R1 = PP.P2 * PP.OddsRatio / (1 - PP.P2)
            PP.P1 = R1 / (1 + R1)
            PP.Difference = PP.P1 - PP.P2
            PP.Ratio = PP.P1 / PP.P2
      End Select
      PP.P1H1.Difference = PP.Difference

      PP.P1H1.Ratio = PP.Ratio
      PP.P1H1.OddsRatio = PP.OddsRatio
      ' Field 1 now holds P1 whatever form it came in; the raw input remains only in P1H1.Value.
      X(1, LookupRow) = PP.P1
      X(ConstantTable2.ConstantHashValue(64), LookupRow) = PP.Difference
      X(ConstantTable2.ConstantHashValue(121), LookupRow) = PP.Ratio
      X(ConstantTable2.ConstantHashValue(65), LookupRow) = PP.OddsRatio
      PP.Alpha = X(3, LookupRow)
      PP.Power = X(4, LookupRow)
      PP.ICC = Abs(X(8, LookupRow))
      T1Equiv = ConstantTable2.ConstantKeyValue(9)
      T2Equiv = ConstantTable2.ConstantKeyValue(9)
   End Sub

   ''' <summary>
   ''' Values are explicit and not in declaration order, and 11 is unassigned.
   ''' </summary>
   Private Enum TrialField As Integer
      Unspecified = 0
      Difference = 1
      Ratio = 2
      Alpha = 3
      Power = 4
      Beta = 5
      M1 = 6
      Icc = 9
      M2 = 10
      OddsRatio = 8
      P1 = 12
      P2 = 13
      N1 = 14
      K1 = 15
      N = 16
      K = 17
      K2 = 18
      N2 = 19
      Sigma = 20
      ParmType = 7
      Pooled = 21
      Adjusted = 22
   End Enum
End Module
