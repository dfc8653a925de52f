' Computes normal-approximation quantities for comparing two correlations, R12 and R34, taken from
' four distinct variables. CalcStandardError picks which correlations stand in for the null case
' and passes them to CalcNonOverlapSE. CalcNonOverlapSE returns 0 whenever the 4x4 matrix built by
' IsValidMatrix is not positive definite. CalcCriticalValue turns Alpha into a normal quantile,
' and CalcPowerAndAlpha and CalcBounds turn limits and a standard error E into probabilities or an
' interval, returning zeros when E is 0. SetAltDirection stores the test direction in the shared
' CurPC record.
Option Explicit On
Friend Module PowerCalcOne
   ''' <summary>
   ''' Positive reads Y0/E through the normal CDF: Y0 = 1.645 and E = 1 give Pow near 0.95 and A
   ''' near 0.05. Negative gives that CDF value to A instead. TwoSided orders R/E and Y1/E so Pow is
   ''' the normal mass between them and cannot be negative.
   ''' </summary>
   Private Sub CalcPowerAndAlpha(ByRef Y0 As Double, ByRef Y1 As Double, ByRef R As Double, ByRef E As Double, ByRef Pow As Double, ByRef A As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      Dim YP As Double, S As Double, PY As Double, PS As Double
      If E = 0.0# Then Pow = 0.0# : A = 0.0# : Exit Sub
      Select Case CurPC.AltHypo
         Case PASS_2025.Enums._AltHypo.Positive
            S = Y0 / E : Pow = ApproximationMath.StandardNormalCdf(S) : A = 1.0# - Pow
         Case PASS_2025.Enums._AltHypo.Negative
            S = Y0 / E : A = ApproximationMath.StandardNormalCdf(S) : Pow = 1.0# - A
         Case PASS_2025.Enums._AltHypo.TwoSided
            YP = R / E
            S = Y1 / E
            If YP < S Then NumericHelpers.SwapDoubleRefs(YP, S)
            PS = ApproximationMath.StandardNormalCdf(S)
            PY = ApproximationMath.StandardNormalCdf(YP)
            Pow = PY - PS
            A = 1.0# - Pow
      End Select
   End Sub
   Private Sub CalcBounds(ByRef Y0 As Double, ByRef Y1 As Double, ByRef R As Double, ByRef E As Double, ByRef Pow As Double, ByRef A As Double, ByRef B As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      ' Selects on AltHypo2, not AltHypo. OneSided leaves the single limit Y1 - R + Y0*E in Pow
      ' and does not touch A or B. TwoSided subtracts and adds Y0*E: Y1 = 0.3, R = 0.1, Y0 = 1.96
      ' and E = 0.1 give A = 0.004 and B = 0.396. The swap keeps A <= B when Y0*E is negative.
      If E = 0.0# Then Pow = 0.0# : A = 0.0# : B = 0.0# : Exit Sub
      Select Case CurPC.AltHypo2
         Case PASS_2025.Enums._AltHypo2.OneSided
            Pow = Y1 - R + (Y0 * E)
         Case PASS_2025.Enums._AltHypo2.TwoSided
            A = Y0 * E
            B = Y1 - R + A
            A = Y1 - R - A
            If A > B Then NumericHelpers.SwapDoubleRefs(A, B)
      End Select
   End Sub
   ''' <summary>
   ''' Alpha = 0.05 gives P = 0.95 and Z near 1.645 for Positive, and P = 0.025 with a lower-tail Z
   ''' near -1.96 for TwoSided. An AltHypo outside the three cases leaves P at 0.
   ''' </summary>
   Private Sub CalcCriticalValue(ByRef Alpha As Double, ByRef Z As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      Dim P As Double
      Select Case CurPC.AltHypo
         Case PASS_2025.Enums._AltHypo.Positive
            P = 1.0# - Alpha
         Case PASS_2025.Enums._AltHypo.Negative
            P = Alpha
         Case PASS_2025.Enums._AltHypo.TwoSided
            P = Alpha / 2.0#
      End Select
      Z = ApproximationMath.StandardNormalQuantile(P)
   End Sub
   Private Function CalcNonOverlapSE(ByVal N As Double, ByVal R12 As Double, ByVal R34 As Double, ByVal R13 As Double, ByVal R14 As Double, ByVal R23 As Double, ByVal R24 As Double) As Double
      Dim SE As Double, Psi As Double, Num As Double, Den As Double
      If IsValidMatrix(R12, R34, R13, R14, R23, R24) Then
         ' With R12 = R34 = 0 this reduces to Psi = R13*R24 + R14*R23. Psi enters the variance (2
         ' - 2*Psi)/(N - 3), so N must exceed 3 for a finite real SE.
         Num = ((R13 - R12 * R23) * (R24 - R23 * R34) + (R14 - R13 * R34) * (R23 - R12 * R13) + (R13 - R14 * R34) * (R24 - R12 * R14) + (R14 - R12 * R24) * (R23 - R24 * R34)) * 0.5#
         Den = (1.0# - R12 ^ 2.0#) * (1.0# - R34 ^ 2.0#)
         Psi = Num / Den
         SE = Math.Sqrt((2.0# - 2.0# * Psi) / (N - 3.0#))
      Else
         SE = 0.0#
      End If
      Return SE
   End Function
   Private Function CalcStandardError(ByRef N As Double, ByVal R12 As Double, ByVal R34 As Double, ByVal R13 As Double, ByVal R14 As Double, ByVal R23 As Double, ByVal R24 As Double, ByRef CurPC As PowerTypes.PassCorr2Type) As Double
      Dim SE As Double, RAve As Double
      ' TestType 0 with NullCovCalcType 0 sets both compared correlations to R12. TestType 1 sets
      ' both to their mean, so R12 = 0.5 and R34 = 0.3 give 0.4. Unmatched codes return 0. The
      ' matrix check sees these substituted values.
      Select Case CurPC.TestType
         Case 0
            Select Case CurPC.NullCovCalcType
               Case 0
                  SE = CalcNonOverlapSE(N, R12, R12, R13, R14, R23, R24)
               Case 1
                  SE = CalcNonOverlapSE(N, R12, R34, R13, R14, R23, R24)
            End Select
         Case 1
            RAve = 0.5# * (R12 + R34)
            SE = CalcNonOverlapSE(N, RAve, RAve, R13, R14, R23, R24)
      End Select
      Return SE
   End Function
   Private Function IsValidMatrix(ByVal R12 As Double, ByVal R34 As Double, ByVal R13 As Double, ByVal R14 As Double, ByVal R23 As Double, ByVal R24 As Double) As Boolean
      Dim Size As Integer = 4
      ' C spans 0 to Size in each dimension, but only rows and columns 1 to 4 are filled. They
      ' hold a symmetric unit-diagonal matrix with R12 at (1,2) and R34 at (3,4).
      Dim C(Size, Size) As Double
      C(1, 1) = 1.0#
      C(1, 2) = R12
      C(1, 3) = R13
      C(1, 4) = R14
      C(2, 1) = R12
      C(2, 2) = 1.0#
      C(2, 3) = R23
      C(2, 4) = R24
      C(3, 1) = R13
      C(3, 2) = R23
      C(3, 3) = 1.0#
      C(3, 4) = R34
      C(4, 1) = R14
      C(4, 2) = R24
      C(4, 3) = R34
      C(4, 4) = 1.0#
      Return MatrixOps.IsPositiveDefinite(Size, C)
   End Function
   Private Sub SetAltDirection(ByVal Counts() As Integer, ByVal X() As Double, ByVal Y() As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      Dim I As Integer, K As Integer
      Select Case CurPC.AltHypo2
         Case PASS_2025.Enums._AltHypo2.OneSided
            ' When SolveFor is 4 the direction comes from Search alone and the scan is skipped.
            If CurPC.SolveFor = 4 Then
               If CurPC.Search = 1 Then
                  CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Less
               Else
                  CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Greater
               End If
               Exit Sub
            End If
            ' Folds every Y(K) against every X(I), 1-based, into the running direction, starting
            ' from whatever CurPC already holds. The loops stop at the first Mixed, and zero
            ' counts leave the direction unchanged.
            For I = 1 To Counts(3)
               For K = 1 To Counts(4)
                  CurPC.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(Y(K), X(I), CurPC.AltHypoDirection)
                  If CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Mixed Then Exit Sub
               Next K
            Next I
         Case PASS_2025.Enums._AltHypo2.TwoSided
            CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Either
      End Select
   End Sub
   Private Enum PowerCalcOneCodes As Integer
      Initial = 0
      Power = 1
      N = 2
      Midpoint = 3
      Upper = 4
      Lower = 5
      Trial = 6
      Second = 7
      Third = 8
      Alpha = 9
      Final = 10
      Last = 11
   End Enum
End Module
