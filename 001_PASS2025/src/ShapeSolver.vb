''' <summary>
''' Derives two rounded bounds for one column of a parameter table, and builds a
''' normal-approximation interval around an estimate. ComputeBounds reads H, T and XJ1 from column
''' Order of A and derives Diff and XJ by the method Deriv selects. It then floors both values and
''' stores them back in two other rows of that column. ComputeInterval derives a standard error from
''' SumTManti, SumSqT and SumError, then uses a normal quantile of SumSqX to set Result's limits and
''' return the width in SumSqError.
''' </summary>
Module ShapeSolver

  Public Sub ComputeBounds(ByRef Job As Integer, ByRef N As Integer, ByRef Order As Integer, _
               ByRef X As Double, ByRef Y As Double, _
               ByVal Deriv As Integer, ByRef H As Double, ByRef T As Double, _
               ByRef Diff As Double, ByRef XJ As Double, ByRef XJ1 As Double, _
               ByRef A(,) As Double)

    Dim Method As Integer
    Dim Temp As Double

    ' Job and N are reset to hash entry 0 here, and X and Y are set to entry 9 at the end,
    ' whichever method runs.
    Job = ConstantTable2.ConstantHashValue(0)
    N = ConstantTable2.ConstantHashValue(0)
    H = A(ConstantTable2.ConstantHashValue(1), Order)
    T = A(ConstantTable2.ConstantHashValue(2), Order)
    XJ1 = A(ConstantTable2.ConstantHashValue(7), Order)
    Method = Deriv

    Select Case Method
      ' Method 0 rounds the hash-12 row into Diff, floored at entry 0, and rounds the hash-15 row
      ' into XJ.
      Case 0
        Diff = NumericHelpers.RoundHalfAway(A(ConstantTable2.ConstantHashValue(12), Order))
        If (Diff < ConstantTable2.ConstantKeyValue(0)) Then
          Diff = ConstantTable2.ConstantKeyValue(0)
        End If
        XJ = NumericHelpers.RoundHalfAway(A(ConstantTable2.ConstantHashValue(15), Order))

      ' Method 1 makes XJ the absolute rounded product of Diff and the hash-15 row. For example,
      ' if Diff stays 3 and the entry is 2.4, the product 7.2 gives XJ = 7.
      Case 1
        Diff = NumericHelpers.RoundHalfAway(A(ConstantTable2.ConstantHashValue(12), Order))
        If (Diff < ConstantTable2.ConstantKeyValue(0)) Then
          Diff = ConstantTable2.ConstantKeyValue(0)
        End If
        Temp = Diff * A(ConstantTable2.ConstantHashValue(15), Order)
        XJ = Math.Abs(NumericHelpers.RoundHalfAway(Temp))

      ' Method 2 builds Diff from the rounded hash-12 row times the hash-15 row over entry 10. XJ
      ' is then the absolute distance from the hash-12 row to Diff.
      Case 2
        Temp = NumericHelpers.RoundHalfAway(A(ConstantTable2.ConstantHashValue(12), Order)) * _
               A(ConstantTable2.ConstantHashValue(15), Order) / ConstantTable2.ConstantKeyValue(10)
        Diff = Math.Abs(NumericHelpers.RoundHalfAway(Temp))
        If (Diff < ConstantTable2.ConstantKeyValue(0)) Then
          Diff = ConstantTable2.ConstantKeyValue(0)
        End If
        XJ = Math.Abs(A(ConstantTable2.ConstantHashValue(12), Order) - Diff)
    End Select

    ' Any Deriv outside 0..2 keeps the incoming Diff and XJ. Every result then has Diff floored at
    ' entry 8 and XJ at entry 0 before both are stored in rows hash 4 and hash 3.
    If (Diff < ConstantTable2.ConstantKeyValue(8)) Then
      Diff = ConstantTable2.ConstantKeyValue(8)
    End If
    If (XJ < ConstantTable2.ConstantKeyValue(0)) Then
      XJ = ConstantTable2.ConstantKeyValue(0)
    End If
    A(ConstantTable2.ConstantHashValue(4), Order) = Diff
    A(ConstantTable2.ConstantHashValue(3), Order) = XJ
    X = ConstantTable2.ConstantKeyValue(9)
    Y = ConstantTable2.ConstantKeyValue(9)
  End Sub    '       ShapeSolver.ComputeBounds
  Public Sub ComputeInterval(ByRef SumSqError As Double, ByRef SumSqX As Double, _
                 ByRef SumSqT As Double, ByRef SumError As Double, _
                 ByRef SumTManti As Double, ByRef N As Integer, _
                 ByRef Result As ConfidenceLimitCalc.ConfidenceResult)

    Dim MeanX, MeanY, TrialSlope, TrialR2, TempMeanX, TempMeanY, ZValue As Double
    Dim I As Integer

    ' TrialR2 and TempMeanX each fall back to entry 5 when their denominator equals entry 5, so
    ' neither division runs on that value.
    If (ConstantTable2.ConstantKeyValue(8) - SumTManti <> ConstantTable2.ConstantKeyValue(5)) Then
      TrialR2 = SumTManti / (ConstantTable2.ConstantKeyValue(8) - SumTManti)
    Else
      TrialR2 = ConstantTable2.ConstantKeyValue(5)
    End If

    If (ConstantTable2.ConstantKeyValue(0) + SumTManti <> ConstantTable2.ConstantKeyValue(5)) Then
      TempMeanX = ConstantTable2.ConstantKeyValue(8) * SumTManti * SumTManti / _
                  (ConstantTable2.ConstantKeyValue(0) + SumTManti)
    Else
      TempMeanX = ConstantTable2.ConstantKeyValue(5)
    End If
    TempMeanY = SumTManti * SumTManti

    ' The variance combines SumTManti, its square and the two ratio terms, weighted by SumSqT and
    ' SumError less entry 0. It is then divided by SumSqT*SumError, and Math.Abs keeps the root
    ' defined.
    Result.StdError = SumTManti - TempMeanY + (SumSqT - ConstantTable2.ConstantKeyValue(0)) * (TrialR2 - TempMeanY) + _
                      (SumError - ConstantTable2.ConstantKeyValue(0)) * (TempMeanX - TempMeanY)
    Result.StdError = Math.Sqrt(Math.Abs(Result.StdError / (SumSqT * SumError)))
    I = N

    ' N picks the interval shape. Any value outside 0..2 writes only StdError and leaves the
    ' limits and SumSqError untouched.
    Select Case I
      Case 0
        ' Case 0 gives both limits, using the quantile at (SumSqX + entry 0)/entry 8, and returns
        ' their full span as the width.
        MeanY = (SumSqX + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
        MeanX = Math.Abs(ApproximationMath.StandardNormalQuantile(MeanY))
        Result.Upper = SumTManti + MeanX * Result.StdError
        Result.Lower = SumTManti - MeanX * Result.StdError
        SumSqError = Result.Upper - Result.Lower

      Case 1
        ' Case 1 forms only an upper limit, with Lower set to entry 5. The width is measured from
        ' the estimate up to that limit.
        ZValue = Math.Abs(ApproximationMath.StandardNormalQuantile(SumSqX))
        Result.Upper = SumTManti + ZValue * Result.StdError
        Result.Lower = ConstantTable2.ConstantKeyValue(5)
        SumSqError = Math.Abs(SumTManti - Result.Upper)

      Case 2
        ' Case 2 forms only a lower limit, with Upper set to entry 0. The width is measured from
        ' the estimate down to that limit.
        TrialSlope = Math.Abs(ApproximationMath.StandardNormalQuantile(SumSqX))
        Result.Upper = ConstantTable2.ConstantKeyValue(0)
        Result.Lower = SumTManti - TrialSlope * Result.StdError
        SumSqError = Math.Abs(SumTManti - Result.Lower)
    End Select
  End Sub    '       ShapeSolver.ComputeInterval
End Module    '       ShapeSolver
