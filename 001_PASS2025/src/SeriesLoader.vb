' Holds three private helpers around a Rho-based power calculation. PPM1Use1 unpacks one J1
' column, derives Confidence from Alpha and floors Beta at ConstantKeyValue(50). PPM1Use3 computes
' the critical bounds Lower and Upper, which PPM1Use2 takes as inputs to return Power and Beta;
' Method 0 uses the point-biserial routines and Method 1 a noncentral t shifted by Rho and N.
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Reflection

Module SeriesLoader

#Region "REVISED_HEADPM1S"

  Private Sub PPM1Use1(ByRef KR As Integer, ByRef INotched As Integer, ByRef Last As Integer, _
                      ByRef Old1 As Double, ByRef Old2 As Double, ByRef Mean As Double, ByRef SD As Double, _
                      ByRef Delta As Double, ByRef Alpha As Double, ByRef Beta As Double, _
                      ByRef J1(,) As Double, ByRef Confidence As Double, ByRef N As Double)
    KR = 0
    INotched = 0
    Mean = J1(1, Last)
    SD = J1(2, Last)
    Delta = J1(3, Last)
    Alpha = J1(4, Last)
    Confidence = ConstantTable2.ConstantKeyValue(0) - Alpha
    Beta = J1(5, Last)
    If Beta < ConstantTable2.ConstantKeyValue(50) Then
      Beta = ConstantTable2.ConstantKeyValue(50)
    End If
    N = J1(ConstantTable2.ConstantHashValue(8), Last)
    Old1 = ConstantTable2.ConstantKeyValue(9)
    Old2 = ConstantTable2.ConstantKeyValue(9)
  End Sub

  ''' <summary>
  ''' Power is recomputed from Beta on the last line, so whatever a branch assigns to Power is
  ''' replaced; for Method 0 only Beta matters, and a Method other than 0 or 1 keeps Beta as passed
  ''' in.
  ''' </summary>
  Private Sub PPM1Use2(ByVal Method As Integer, ByVal N As Double, ByVal Rho As Double, ByVal Alpha As Double, _
                       ByVal Lower As Double, ByVal Upper As Double, ByVal Sides As Integer, _
                       ByRef Power As Double, ByRef Beta As Double)
    Dim DF As Double = 0
    Dim NCP As Double
    Dim P1 As Double, P2 As Double = 0
    Select Case Method
      Case 0
        Beta = ApproximationMath.PointBiserialTProbability(CInt(N), Alpha, Rho, Sides, Lower, Upper)
      Case 1
        ' Rho at or above ConstantKeyValue(0) or N at or below ConstantKeyValue(51) skips the t
        ' calculation; Lower and Upper are ByVal, so resetting them here does not reach the
        ' caller.
        If Rho >= ConstantTable2.ConstantKeyValue(0) Or N <= ConstantTable2.ConstantKeyValue(51) Then
          Lower = ConstantTable2.ConstantKeyValue(5)
          Upper = ConstantTable2.ConstantKeyValue(5)
          NCP = ConstantTable2.ConstantKeyValue(5)
          Power = ConstantTable2.ConstantKeyValue(11)
          Beta = ConstantTable2.ConstantKeyValue(11)
        Else
          ' Abs keeps Math.Sqrt defined when Rho squared exceeds ConstantKeyValue(0); DF is N
          ' minus ConstantKeyValue(8).
          NCP = Rho * Math.Sqrt(Math.Abs(N / (ConstantTable2.ConstantKeyValue(0) - Rho * Rho)))
          DF = N - ConstantTable2.ConstantKeyValue(8)
          Select Case Sides
            Case 1
              Power = ApproximationMath.NoncentralTCdf(Lower, DF, NCP)
              Beta = ConstantTable2.ConstantKeyValue(0) - Power
            Case 2
              Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Lower, DF, NCP)
              Beta = ConstantTable2.ConstantKeyValue(0) - Power
            Case 0, 3
              P1 = ApproximationMath.NoncentralTCdf(Lower, DF, NCP)
              P2 = ApproximationMath.NoncentralTCdf(Upper, DF, NCP)
              ' Abs makes the mass between the two bounds positive whichever bound is larger; a
              ' Sides outside 0 to 3 leaves Beta unchanged.
              Power = Math.Abs(P2 - P1)
              Beta = ConstantTable2.ConstantKeyValue(0) - Power
          End Select
        End If
    End Select
    Power = ConstantTable2.ConstantKeyValue(0) - Beta
  End Sub

  ''' <summary>
  ''' Writes only the bounds the chosen Sides needs: Sides 1 and 2 set Lower alone, and Upper is
  ''' written only for Sides 0 or 3 or by the Method 1 guard; Lambda is read only by Method 0.
  ''' </summary>
  Private Sub PPM1Use3(ByVal Method As Integer, ByVal N As Double, ByVal Rho As Double, ByVal Alpha As Double, _
                       ByVal Lambda As Double, ByVal Sides As Integer, ByRef Lower As Double, ByRef Upper As Double)
    Dim NCP As Double, DF As Double, Prob As Double
    Select Case Method
      Case 0
        Select Case Sides
          Case 1
            Lower = ApproximationMath.PointBiserialTInverseCdf(ConstantTable2.ConstantKeyValue(0) - Alpha, CInt(N), Lambda, Rho)
          Case 2
            Lower = ApproximationMath.PointBiserialTInverseCdf(Alpha, CInt(N), Lambda, Rho)
          Case 0, 3
            Lower = ApproximationMath.PointBiserialTInverseCdf(Alpha / ConstantTable2.ConstantKeyValue(8), CInt(N), Lambda, Rho)
            Upper = ApproximationMath.PointBiserialTInverseCdf(ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8), CInt(N), Lambda, Rho)
            ' Out-of-order inverse values are swapped so Lower never exceeds Upper; for example
            ' 2.1 and -2.1 come back as -2.1 and 2.1.
            If Lower > Upper Then
              NumericHelpers.SwapDoubleRefs(Lower, Upper)
            End If
        End Select
      Case 1
        NCP = ConstantTable2.ConstantKeyValue(5)
        DF = N - ConstantTable2.ConstantKeyValue(8)
        ' This guard matches the one in PPM1Use2, so a case that PPM1Use2 skips also gets both
        ' bounds set to ConstantKeyValue(5) here.
        If Rho >= ConstantTable2.ConstantKeyValue(0) Or N <= ConstantTable2.ConstantKeyValue(51) Then
          Lower = ConstantTable2.ConstantKeyValue(5)
          Upper = ConstantTable2.ConstantKeyValue(5)
          NCP = ConstantTable2.ConstantKeyValue(5)
        Else
          NCP = Rho * Math.Sqrt(Math.Abs(N / (ConstantTable2.ConstantKeyValue(0) - Rho * Rho)))
          Select Case Sides
            Case 1
              Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
              Lower = ApproximationMath.NoncentralTQuantile(Prob, DF, NCP)
            Case 2
              Lower = ApproximationMath.NoncentralTQuantile(Alpha, DF, NCP)
            Case 0, 3
              Prob = Alpha / ConstantTable2.ConstantKeyValue(8)
              Lower = ApproximationMath.NoncentralTQuantile(Prob, DF, NCP)
              Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
              Upper = ApproximationMath.NoncentralTQuantile(Prob, DF, NCP)
              If Lower > Upper Then
                NumericHelpers.SwapDoubleRefs(Lower, Upper)
              End If
          End Select
        End If
    End Select
  End Sub

#End Region 'HEADPM1S

End Module
