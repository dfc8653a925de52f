' Supplies two power-calculation steps that return their results through ByRef arguments.
' ComputeRateLimits picks its formula from V1: a shifted normal formula when V1 equals
' ConstantKeyValue(5), a decision from TestStat when V1 equals V0, and otherwise ForceCalculator
' on variances divided by Sigma squared. ApplySimulationStep reads one J1 column into sizes,
' bounds and a critical value.
Option Explicit On
Option Strict On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Reflection

Module RateLimitCalculator

#Region "Power_N_Simulation"

  Public Sub ComputeRateLimits(ByRef Power As Double, ByRef PowerOut As Double, ByRef Alpha As Double, _
                               ByRef V0 As Double, ByRef V1 As Double, ByRef Delta As Double, ByRef Sigma As Double, _
                               ByRef TestStat As Double, ByRef Inputs As PassStructures.SurvivalInputSet)
    Dim ZA As Double = 0, ZB As Double = 0, Dev As Double = 0, ZC As Double = 0, Lo As Double = 0, Hi As Double = 0
    Dim NCP As Double, Prob As Double, ZLim As Double
    Dim V1Scaled As Double, V0Scaled As Double
    ' Case clauses are tried in order, so a V1 equal to both ConstantKeyValue(5) and V0 takes only
    ' the first branch.
    Select Case V1
      Case ConstantTable2.ConstantKeyValue(5)
        ' Abs keeps Math.Sqrt from returning NaN for a negative V0; for example Delta 0.5, Sigma 1
        ' and V0 16 give NCP = 0.5 * 4 = 2.
        NCP = Delta / Sigma * Math.Sqrt(Math.Abs(V0))
        ' Sides 1 uses the quantile at ConstantKeyValue(0) minus Alpha and Sides 2 the quantile at
        ' Alpha; other values split Alpha by ConstantKeyValue(8) and add both outer tail
        ' probabilities.
        Select Case Inputs.Sides
          Case 1
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
            ZA = ApproximationMath.StandardNormalQuantile(Prob)
            ZB = NCP - ZA
            Power = ApproximationMath.StandardNormalCdf(ZB)
            PowerOut = Power
          Case 2
            ZLim = ApproximationMath.StandardNormalQuantile(Alpha)
            Dev = NCP - ZLim
            Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Dev)
            PowerOut = Power
          Case Else
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
            ZC = ApproximationMath.StandardNormalQuantile(Prob)
            Lo = NCP - ZC
            Hi = NCP + ZC
            Power = ApproximationMath.StandardNormalCdf(Lo) + (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Hi))
            PowerOut = Power
        End Select
      ' Here Power is ConstantKeyValue(0) when TestStat lies past the cutoff for the chosen side,
      ' else ConstantKeyValue(5); other Sides values test beyond plus or minus ZLim.
      Case V0
        Select Case Inputs.Sides
          Case 1
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
            ZLim = ApproximationMath.StandardNormalQuantile(Prob)
            If TestStat > ZLim Then
              Power = ConstantTable2.ConstantKeyValue(0)
            Else
              Power = ConstantTable2.ConstantKeyValue(5)
            End If
            PowerOut = Power
          Case 2
            ZLim = ApproximationMath.StandardNormalQuantile(Alpha)
            If TestStat < ZLim Then
              Power = ConstantTable2.ConstantKeyValue(0)
            Else
              Power = ConstantTable2.ConstantKeyValue(5)
            End If
            PowerOut = Power
          Case Else
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
            ZLim = ApproximationMath.StandardNormalQuantile(Prob)
            If TestStat > ZLim Or TestStat < -ZLim Then
              Power = ConstantTable2.ConstantKeyValue(0)
            Else
              Power = ConstantTable2.ConstantKeyValue(5)
            End If
            PowerOut = Power
        End Select
      Case Else
        ' A zero Sigma makes both scaled variances infinite or NaN before ForceCalculator sets
        ' Power and PowerOut.
        V1Scaled = V1 / (Sigma * Sigma)
        V0Scaled = V0 / (Sigma * Sigma)
        ForceCalculator.ComputeForces(V1Scaled, V0Scaled, Alpha, TestStat, Delta, Inputs.Sides, Power, PowerOut)
    End Select
  End Sub

  Public Sub ApplySimulationStep(ByRef Status As Integer, ByRef Col As Integer, ByRef P1 As Double, ByRef P2 As Double, _
                                 ByRef NLow As Double, ByRef NHigh As Double, ByRef Lower As Double, ByRef Upper As Double, _
                                 ByRef Range As Double, ByRef Rows As Integer, ByRef V1 As Double, ByRef V2 As Double, _
                                 ByRef V3 As Double, ByRef V4 As Double, ByRef Critical As Double, ByRef J1(,) As Double, _
                                 ByRef Inputs As PassStructures.SurvivalInputSet)
    Dim ScaleArg As Double, DF As Double
    Dim ZArg As Double = 0
    Inputs.StepFlag = 1
    Status = 0
    P1 = J1(1, Col)
    P2 = J1(2, Col)
    NLow = Math.Ceiling(J1(3, Col))
    NHigh = Math.Ceiling(J1(4, Col))
    ' Row 3 is overwritten when the rounded row-4 value is larger, so later reads of J1 see the
    ' raised size; for example 9.2 and 12.1 round up to 10 and 13, and row 3 becomes 13.
    If NHigh > NLow Then
      NLow = NHigh
      J1(3, Col) = NHigh
    End If
    Lower = J1(5, Col)
    Upper = J1(ConstantTable2.ConstantHashValue(8), Col)
    Range = Upper - Lower
    SectionCalculator2.InterpolateValue(Col, Rows, ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(24), _
                                        ConstantTable2.ConstantHashValue(25), V1, V2, V3, V4, J1)
    ' ScaleType 1 converts the stored value through StudentTCdf with NHigh minus
    ' ConstantKeyValue(0) degrees of freedom and then StandardNormalQuantile; any ScaleType other
    ' than 0 or 1 leaves Critical as passed in.
    Select Case Inputs.ScaleType
      Case 0
        Critical = J1(ConstantTable2.ConstantHashValue(4), Col)
      Case 1
        ScaleArg = J1(ConstantTable2.ConstantHashValue(4), Col)
        DF = NHigh - ConstantTable2.ConstantKeyValue(0)
        ZArg = ApproximationMath.StudentTCdf(ScaleArg, DF)
        Critical = ApproximationMath.StandardNormalQuantile(ZArg)
    End Select
  End Sub

  Private Enum StepStage As Integer
    Start = 1
    Alpha = 2
    N = 3
    Reset = 4
    D0 = 5
    D1 = 6
    Finish = 7
    Pending = 8
    Complete = 9
    Stopped = 10
  End Enum

#End Region 'Power_N_Simulation

End Module
