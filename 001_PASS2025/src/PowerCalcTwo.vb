''' <summary>
''' Computes the same normal-approximation pieces for comparing two correlations that share a
''' variable, R12 and R13, with R23 linking the other two. CalcStandardError chooses the pair used
''' for the null case, and CalcOverlapSE turns it into a standard error. That error is 0 when the
''' 3x3 matrix from IsValidMatrix is not positive definite or N is below a table threshold. The
''' standardizing, bounds, critical-value and direction routines follow the same rules as in
''' PowerCalcOne, reading and writing the CurPC record passed in.
''' </summary>
Friend Module PowerCalcTwo
   Private Sub CalcPowerAndAlpha(ByRef Y0 As Double, ByRef Y1 As Double, ByRef R As Double, ByRef E As Double, ByRef Pow As Double, ByRef A As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      Dim YP As Double, S As Double, PY As Double, PS As Double
      ' E = 0 returns zero power and alpha instead of dividing by zero. The two-sided limits are
      ' ordered first so Pow cannot come out negative.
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
      ' A zero E zeroes all three outputs. A one-sided result lands in Pow only, and two-sided
      ' limits come back ordered with A <= B.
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
   ''' For Negative, Alpha itself is the CDF level, so Alpha = 0.05 yields Z near -1.645.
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
   Private Function CalcOverlapSE(ByVal N As Double, ByVal R12 As Double, ByVal R13 As Double, ByVal R23 As Double) As Double
      Dim SE As Double, Psi As Double, Num As Double, Den As Double
      ' And evaluates both operands, so the matrix check runs even when N fails the threshold. The
      ' N - 3 denominator below also needs N above 3.
      If IsValidMatrix(R12, R13, R23) And N >= ConstantTable2.ConstantKeyValue(50) Then
         ' With R12 = R13 = 0 this gives Psi = R23. For N = 103 and R23 = 0.5 the SE is
         ' sqrt(1/100) = 0.1.
         Num = R23 * (1.0# - R12 ^ 2.0# - R13 ^ 2.0#) - 0.5# * (R12 * R13) * (1.0# - R12 ^ 2.0# - R13 ^ 2.0# - R23 ^ 2.0#)
         Den = (1.0# - R12 ^ 2.0#) * (1.0# - R13 ^ 2.0#)
         Psi = Num / Den
         SE = Math.Sqrt((2.0# - 2.0# * Psi) / (N - 3.0#))
      Else
         SE = 0.0#
      End If
      Return SE
   End Function
   Private Function CalcStandardError(ByRef N As Double, ByRef R12 As Double, ByRef R13 As Double, ByRef R23 As Double, ByRef CurPC As PowerTypes.PassCorr2Type) As Double
      Dim SE As Double, RAve As Double
      ' NullCovCalcType 0 feeds R12 in as both shared-variable correlations, and 1 keeps them
      ' separate. TestType 1 uses their mean twice, and unmatched codes return 0. The arguments
      ' are ByRef, but none is assigned.
      Select Case CurPC.TestType
         Case 0
            Select Case CurPC.NullCovCalcType
               Case 0
                  SE = CalcOverlapSE(N, R12, R12, R23)
               Case 1
                  SE = CalcOverlapSE(N, R12, R13, R23)
            End Select
         Case 1
            RAve = 0.5# * (R12 + R13)
            SE = CalcOverlapSE(N, RAve, RAve, R23)
      End Select
      Return SE
   End Function
   Private Function IsValidMatrix(ByVal R12 As Double, ByVal R13 As Double, ByVal R23 As Double) As Boolean
      Dim Size As Integer = 3
      ' Index 0 of each dimension is allocated but left empty. Cells 1 to 3 form the symmetric
      ' unit-diagonal matrix of the three variables.
      Dim C(Size, Size) As Double
      C(1, 1) = 1.0#
      C(1, 2) = R12
      C(1, 3) = R13
      C(2, 1) = R12
      C(2, 2) = 1.0#
      C(2, 3) = R23
      C(3, 1) = R13
      C(3, 2) = R23
      C(3, 3) = 1.0#
      Return MatrixOps.IsPositiveDefinite(Size, C)
   End Function
   Private Sub SetAltDirection(ByVal Counts() As Integer, ByVal X() As Double, ByVal Y() As Double, ByRef CurPC As PowerTypes.PassCorr2Type)
      Dim I As Integer, K As Integer
      Select Case CurPC.AltHypo2
         Case PASS_2025.Enums._AltHypo2.OneSided
            ' SolveFor 4 takes the direction from Search, with 1 meaning Less and anything else
            ' Greater.
            If CurPC.SolveFor = 4 Then
               If CurPC.Search = 1 Then
                  CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Less
               Else
                  CurPC.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2.Greater
               End If
               Exit Sub
            End If
            ' Other one-sided cases combine each X and Y pair through ResolveAlternativeDirection
            ' and leave early on Mixed. Two-sided always becomes Either.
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
   Private Enum PowerCalcTwoCodes As Integer
      Initial = 0
      Power = 1
      N = 2
      Midpoint = 3
      Upper = 4
      Lower = 5
      Alpha = 6
      Trial = 7
      Final = 8
   End Enum
End Module
