' Holds two private helpers. PPM1MDUse1 derives a shift NNE from Delta, PS0 and Scale and turns
' PSCV over that shift into the tail probability PS1 for one or two sides, or sets PS1 to Alpha
' when NNE is not above ConstantKeyValue(5). PASSM1Indicate2 unpacks one J1 column and floors SD.
Option Explicit On

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module RootSolver

#Region "HEADPM1MD"

  Private Sub PPM1MDUse1(ByRef Scale As Double, ByRef PSCV As Double, ByRef Delta As Double, _
                         ByRef PS0 As Double, ByRef Alpha As Double, ByRef PS1 As Double, ByRef KSDR As Integer)
    Dim PS2 As Double = 0, ZA As Double = 0, PA As Double = 0
    Dim Sides As Integer = 0
    Dim ES As Double = 0
    Dim EN As Double, QE As Double
    ' Abs keeps Math.Sqrt defined when PS0 exceeds ConstantKeyValue(0).
    Dim NNE As Double = Delta * Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) - PS0) / (Scale / ConstantTable2.ConstantKeyValue(50)))
    If NNE > ConstantTable2.ConstantKeyValue(5) Then
      PS2 = PSCV / NNE
      ' KSDR both divides Alpha and picks the branch: a KSDR of 0 yields an infinite or NaN PA,
      ' and any value other than 1 or 2 leaves PS1 as passed in.
      PA = ConstantTable2.ConstantKeyValue(0) - Alpha / KSDR
      ZA = ApproximationMath.StandardNormalQuantile(PA)
      Sides = KSDR
      'Use the correct side of the distribution
      Select Case Sides
        Case 1
          EN = ZA - PS2
          PS1 = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(EN)
        Case 2
          QE = -ZA - PS2
          ES = ZA - PS2
          PS1 = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ES) + ApproximationMath.StandardNormalCdf(QE)
      End Select
    Else
      PS1 = Alpha
    End If
  End Sub

  Private Sub PASSM1Indicate2(ByRef JJ As Integer, ByRef KSDR As Integer, ByRef Last As Integer, ByRef Old1 As Double, _
                          ByRef Old2 As Double, ByRef SD As Double, ByRef Mean As Double, ByRef Delta As Double, _
                          ByRef Alpha As Double, ByRef Beta As Double, ByRef N As Double, ByRef J1(,) As Double, _
                          ByRef MCM As PowerTypes.MulticenterMeansType)
    JJ = 0
    KSDR = 0
    Mean = J1(1, Last)
    SD = J1(2, Last)
    ' SD alone is floored, at ConstantKeyValue(8); the other fields are copied as stored.
    If SD < ConstantTable2.ConstantKeyValue(8) Then
      SD = ConstantTable2.ConstantKeyValue(8)
    End If
    Delta = J1(3, Last)
    Alpha = J1(4, Last)
    Beta = J1(5, Last)
    N = J1(ConstantTable2.ConstantHashValue(8), Last)
    Old1 = ConstantTable2.ConstantKeyValue(9)
    Old2 = ConstantTable2.ConstantKeyValue(9)
  End Sub

#End Region 'PASSM1Indicate2

End Module
