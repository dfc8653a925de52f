''' <summary>
''' Solves one quantity of a normal-approximation relation between relative risk RR, sample size N,
''' power and alpha, given the others. The relation is (y1 + y2)² = N * Log(RR)² * L1² *
''' (ConstantKeyValue(0) - RR0) * Disp * Share, where Share = Frac / (Disp + Frac), y1 is the
''' quantile at ConstantKeyValue(0) - Alpha / Sides and y2 is the quantile at Power. SolveAlternate,
''' SolveSampleSize, SolvePower and SolveAlpha share one ByRef signature, and each writes only its
''' own output. Each returns ConstantKeyValue(9) when Disp or Frac is not above ConstantKeyValue(5).
''' Datacopy unpacks one table column into those ByRef scalars.
''' </summary>
Module StructureMath

#Region "Z Interpolation Program(Number of Subjects)"

    ''' <summary>
    ''' Reads column Ctr of Array into the scalars and resets both status flags. RR and Alpha get
    ''' the ConstantKeyValue(9) marker rather than table values, while Frac, N and Others are left
    ''' untouched.
    ''' </summary>
    Private Sub Datacopy(ByRef Status1 As Integer, ByRef Status2 As Integer, ByRef Ctr As Integer, ByRef RR As Double, ByRef Alpha As Double, _
                         ByRef Disp As Double, ByRef L2a As Double, ByRef RR0 As Double, ByRef N1 As Double, ByRef N2Ratio As Double, ByRef T1 As Double, _
                         ByRef Power As Double, ByRef L1 As Double, ByRef Array As Double(,), ByRef Frac As Double, ByRef N As Double, ByRef Others As PowerTypes.PASSMCCType)

        Status1 = ConstantTable2.ConstantHashValue(0)
        Status2 = ConstantTable2.ConstantHashValue(0)
        Disp = Array(ConstantTable2.ConstantHashValue(15), Ctr)
        ' A dispersion at or below ConstantKeyValue(5) is replaced by ConstantKeyValue(47) before
        ' any solver sees it.
        If Disp <= ConstantTable2.ConstantKeyValue(5) Then Disp = ConstantTable2.ConstantKeyValue(47)

        L2a = Array(ConstantTable2.ConstantHashValue(6), Ctr)
        L1 = Array(ConstantTable2.ConstantHashValue(8), Ctr)
        N1 = Array(ConstantTable2.ConstantHashValue(2), Ctr)
        Power = Array(ConstantTable2.ConstantHashValue(1), Ctr)
        RR = ConstantTable2.ConstantKeyValue(9)
        N2Ratio = Array(ConstantTable2.ConstantHashValue(12), Ctr)
        RR0 = Array(ConstantTable2.ConstantHashValue(24), Ctr)
        T1 = Array(ConstantTable2.ConstantHashValue(7), Ctr)
        Alpha = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Sub SolveAlternate(ByRef RR As Double, ByRef L1 As Double, ByRef RR0 As Double, ByRef Disp As Double, ByRef Frac As Double, _
                               ByRef N As Double, ByRef Alpha As Double, ByRef Power As Double, ByRef Sides As Double)
        Dim y1 As Double, y2 As Double, Share As Double, Area As Double, Ans As Double

        If Disp > ConstantTable2.ConstantKeyValue(5) And Frac > ConstantTable2.ConstantKeyValue(5) Then
            ' Alpha is divided by Sides before the quantile is taken, the mirror of SolveAlpha
            ' multiplying its result back by Sides.
            Dim I1 As Double = ConstantTable2.ConstantKeyValue(0) - Alpha / Sides

            Share = Frac / (Disp + Frac)
            Area = N * (L1 * L1 * (ConstantTable2.ConstantKeyValue(0) - RR0) * Disp * Share)
            ' A non-positive Area, from a zero N or a negative product, leaves no solution and is
            ' marked with ConstantKeyValue(9).
            If Area > ConstantTable2.ConstantKeyValue(5) Then
                y1 = ApproximationMath.StandardNormalQuantile(I1)
                y2 = ApproximationMath.StandardNormalQuantile(Power)
                ' Math.Abs and the square root give a non-negative log effect, so the RR from
                ' Math.Exp comes out at or above one whichever side the effect lies on.
                Ans = Math.Sqrt(Math.Abs((y1 + y2) * (y1 + y2) / Area))
                RR = Math.Exp(Ans)
            Else
                RR = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            RR = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    Private Sub SolveSampleSize(ByRef RR As Double, ByRef L1 As Double, ByRef RR0 As Double, ByRef Disp As Double, ByRef Frac As Double, _
                                ByRef N As Double, ByRef Alpha As Double, ByRef Power As Double, ByRef Sides As Double)
        Dim y1 As Double, y2 As Double, Area As Double, Ans As Double

        If Disp > ConstantTable2.ConstantKeyValue(5) And Frac > ConstantTable2.ConstantKeyValue(5) Then
            Dim Share As Double
            Dim I1 As Double = ConstantTable2.ConstantKeyValue(0) - Alpha / Sides
            ' Because the log is taken in absolute value, RR and its reciprocal give the same N.
            Dim LogRR As Double = Math.Abs(Math.Log(RR))

            Share = Frac / (Disp + Frac)
            Area = LogRR * LogRR * (L1 * L1 * (ConstantTable2.ConstantKeyValue(0) - RR0) * Disp * Share)
            ' A non-positive Area skips the division, and N becomes the Ceiling of
            ' ConstantKeyValue(5).
            If Area > ConstantTable2.ConstantKeyValue(5) Then
                y1 = ApproximationMath.StandardNormalQuantile(I1)
                y2 = ApproximationMath.StandardNormalQuantile(Power)
                Ans = (y1 + y2) * (y1 + y2) / Area
            Else
                Ans = ConstantTable2.ConstantKeyValue(5)
            End If
            ' Rounds up, never down: a quotient of 37.2 gives N = 38.
            N = Math.Ceiling(Ans)
        Else
            N = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    ''' <summary>
    ''' Forward form of the same relation: the z-distance from |log RR| and N, less the alpha
    ''' quantile, goes through StandardNormalCdf.
    ''' </summary>
    Private Sub SolvePower(ByRef RR As Double, ByRef L1 As Double, ByRef RR0 As Double, ByRef Disp As Double, ByRef Frac As Double, _
                           ByRef N As Double, ByRef Alpha As Double, ByRef Power As Double, ByRef Sides As Double)
        Dim y1 As Double, Area As Double

        If Disp > ConstantTable2.ConstantKeyValue(5) And Frac > ConstantTable2.ConstantKeyValue(5) Then
            Dim Share As Double, RightHalf As Double
            Dim I1 As Double = ConstantTable2.ConstantKeyValue(0) - Alpha / Sides

            y1 = ApproximationMath.StandardNormalQuantile(I1)
            Dim RightSide As Double = Math.Abs(Math.Log(RR))
            Share = Frac / (Disp + Frac)
            ' Math.Abs keeps the square root real when the product is negative, so the sign of the
            ' (ConstantKeyValue(0) - RR0) factor never reaches the result.
            RightHalf = Math.Sqrt(Math.Abs(L1 * L1 * (ConstantTable2.ConstantKeyValue(0) - RR0) * N * Disp * Share))
            ' Area here holds a z-value, not an area; Power is its lower-tail normal probability.
            Area = RightSide * RightHalf - y1
            Power = ApproximationMath.StandardNormalCdf(Area)
        Else
            Power = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    Private Sub SolveAlpha(ByRef RR As Double, ByRef L1 As Double, ByRef RR0 As Double, ByRef Disp As Double, ByRef Frac As Double, _
                           ByRef N As Double, ByRef Alpha As Double, ByRef Power As Double, ByRef Sides As Double)
        Dim Area As Double

        If Disp > ConstantTable2.ConstantKeyValue(5) And Frac > ConstantTable2.ConstantKeyValue(5) Then
            Dim Share As Double, RightHalf As Double
            ' Works as the inverse of SolvePower: the same z-distance minus the power quantile
            ' gives the upper-tail probability, which becomes Alpha.
            Dim y2 As Double = ApproximationMath.StandardNormalQuantile(Power)

            Dim RightSide As Double = Math.Abs(Math.Log(RR))
            Share = Frac / (Disp + Frac)
            RightHalf = Math.Sqrt(Math.Abs(L1 * L1 * (ConstantTable2.ConstantKeyValue(0) - RR0) * N * Disp * Share))
            Area = RightSide * RightHalf - y2
            Alpha = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Area)
            ' Only when Sides equals ConstantKeyValue(8) is the one-tail probability multiplied
            ' back by Sides, matching the Alpha / Sides split in the other solvers; any other
            ' Sides returns the single tail.
            If Sides = ConstantTable2.ConstantKeyValue(8) Then Alpha = Alpha * Sides
        Else
            Alpha = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

#End Region

End Module
