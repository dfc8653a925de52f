''' <summary>
''' Reads one row of coefficient inputs from a two-index value table, and turns an estimate into
''' lower and upper limits scaled by chi-square quantiles. ReadCoefficientParameters fills Km, VMax,
''' N and CC for column ROW. ComputeCoefficientWidths takes an estimate, N, a level and a Kind, and
''' writes Lower, Upper and Width through its ByRef arguments. The two subs share no state, and
''' every threshold and table row comes from a ConstantTable2 entry.
''' </summary>
Module CoefficientSolver
  ''' <summary>
  ''' The first index of Values comes from a ConstantHashValue entry (1, 2, 12 or 7) and the second
  ''' is always ROW.
  ''' </summary>
  Private Sub ReadCoefficientParameters(ByRef JobMMConst As Integer, ByRef Dumm As Integer, ByRef ROW As Integer, _
             ByRef Mark As Double, ByRef NonZeroGamma As Double, _
             ByRef Km As Double, ByRef VMax As Double, ByRef N As Double, _
             ByRef CC As Double, ByRef Values(,) As Double)

    JobMMConst = ConstantTable2.ConstantHashValue(0)
    Dumm = ConstantTable2.ConstantHashValue(0)
    Km = Values(ConstantTable2.ConstantHashValue(1), ROW)
    VMax = Values(ConstantTable2.ConstantHashValue(2), ROW)
    N = Values(ConstantTable2.ConstantHashValue(12), ROW)
    CC = Values(ConstantTable2.ConstantHashValue(7), ROW)
    ' N is floored at entry 0, so DF = N - entry 0 in ComputeCoefficientWidths cannot be negative.
    If (N < ConstantTable2.ConstantKeyValue(0)) Then
      N = ConstantTable2.ConstantKeyValue(0)
    End If
    ' Mark and NonZeroGamma are reset to entry 9, the same value the width routine writes when no
    ' interval is formed.
    Mark = ConstantTable2.ConstantKeyValue(9)
    NonZeroGamma = ConstantTable2.ConstantKeyValue(9)
  End Sub    '       CoefficientSolver.ReadCoefficientParameters
  Private Sub ComputeCoefficientWidths(ByVal Kind As Integer, ByRef N As Double, _
                  ByRef Estimate As Double, ByRef Level As Double, ByRef Lower As Double, _
                  ByRef Upper As Double, ByRef Width As Double)

    Dim LowerTerm, UpperTerm, CoeffTerm As Double
    Dim Alpha, DF, Quantile, Term As Double
    Dim TF As Integer

    ' TF is 0 in three cases: Estimate equals entry 9, the If-expression (1 when Estimate exceeds
    ' entry 5, else 0) equals hash entry 0, or N is below entry 8.
    If (Estimate = ConstantTable2.ConstantKeyValue(9) Or _
        If(Not (Estimate <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or _
        N < ConstantTable2.ConstantKeyValue(8)) Then
      TF = 0
    Else
      TF = 1
    End If

    If (TF = 0) Then
      ' Without a usable estimate or enough observations, all three outputs become entry 9 and no
      ' quantile is computed.
      Width = ConstantTable2.ConstantKeyValue(9)
      Lower = ConstantTable2.ConstantKeyValue(9)
      Upper = ConstantTable2.ConstantKeyValue(9)
      Return
    End If

    Alpha = ConstantTable2.ConstantKeyValue(0) - Level
    DF = N - ConstantTable2.ConstantKeyValue(0)
    Select Case Kind
      ' Kind 0 gives both limits. It divides Alpha by entry 8 for the lower quantile and uses
      ' entry 0 minus that for the upper one, then multiplies each factor onto Estimate.
      Case 0
        Quantile = Alpha / ConstantTable2.ConstantKeyValue(8)
        LowerTerm = ApproximationMath.ChiSquareInverseCdf(Quantile, DF)
        ' Math.Abs keeps the square root defined even when the quantile or DF is negative.
        LowerTerm = Math.Sqrt(Math.Abs(LowerTerm / DF))
        Quantile = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        UpperTerm = ApproximationMath.ChiSquareInverseCdf(Quantile, DF)
        UpperTerm = Math.Sqrt(Math.Abs(UpperTerm / DF))
        Lower = Estimate * LowerTerm
        Upper = Estimate * UpperTerm
        Width = Upper - Lower
        Return

      ' Kind 1 keeps Lower at Estimate and puts all of Alpha in the upper quantile, so Width is
      ' Estimate times (CoeffTerm - 1).
      Case 1
        Quantile = ConstantTable2.ConstantKeyValue(0) - Alpha
        CoeffTerm = ApproximationMath.ChiSquareInverseCdf(Quantile, DF)
        CoeffTerm = Math.Sqrt(Math.Abs(CoeffTerm / DF))
        Lower = Estimate
        Upper = Estimate * CoeffTerm
        Width = Upper - Lower
        Return

      ' Kind 2 mirrors Kind 1 on the lower side. Any other Kind returns with Lower, Upper and
      ' Width as passed in.
      Case 2
        Term = ApproximationMath.ChiSquareInverseCdf(Alpha, DF)
        Term = Math.Sqrt(Math.Abs(Term / DF))
        Lower = Estimate * Term
        Upper = Estimate
        Width = Upper - Lower
        Return

    End Select

  End Sub    '       CoefficientSolver.ComputeCoefficientWidths
End Module    '       CoefficientSolver
