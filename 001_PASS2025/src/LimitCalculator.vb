' Computes interval limits, test statistics and root-search helpers for a four-cell table held in
' a PanelModels.ContingencyData record. ComputeConfidenceLimits and ComputeHypothesisStats first
' call FillDerivedFields. That routine fills margins, proportions, PDiff and PRatio once and marks
' the record through DerivedState. ComputeConfidenceLimits picks one of six formulas by CellType:
' two fill a parameter array and call NumericalMethods.BrentMinimize twice, and the rest solve
' closed-form quadratics. ComputeRootBound and ComputeQuadraticRoot read the derived fields
' without filling them, so the record must already have been through FillDerivedFields.
Option Strict Off
Option Explicit On
Module LimitCalculator

    Public Sub ComputeConfidenceLimits(ByRef CellType As Integer, ByRef tbl As PanelModels.ContingencyData, ByRef Z As Double, ByRef CLim As StatModels.ConLimType)

        Dim tolerance As Double
        Dim maxIter As Integer
        Dim lowBound As Double, highBound As Double

        ' The case branches read P1, Q1, PB, PC, PDiff, PRatio and the Count fields, so these must
        ' be filled first; the call does nothing if the record is already marked.
        FillDerivedFields(tbl)
        ' All three outputs get the same default. Any exit that writes nothing else leaves them at
        ' this value: N at or below the guard, a CellType outside 0–5, or an early Exit Sub.
        CLim.Lower = ConstantTable2.ConstantKeyValue(9)
        CLim.Upper = ConstantTable2.ConstantKeyValue(9)
        CLim.Value = ConstantTable2.ConstantKeyValue(9)

        ' Every branch divides by tbl.N or passes it to the search, so the whole Select runs only
        ' when N exceeds the ConstantKeyValue(5) threshold.
        If Not (tbl.N <= ConstantTable2.ConstantKeyValue(5)) Then
            Dim halfWidth, lowerLim, coefB, coefA, upperLim, lowP2, lowP1, zSqOverN, coefC, disc As Double
            Dim highP1, highP2, highDist, dHigh2, dLow2, dLow1, dHigh1, lowDist, phi, cross As Double
            Dim parms() As Double

            Select Case CellType
                Case 0
                    ' The slots are addressed by ConstantHashValue ids rather than by position,
                    ' and this layout is what BrentMinimize receives in parms.
                    ReDim parms(ConstantTable2.ConstantHashValue(6) - 1)
                    highBound = ConstantTable2.ConstantKeyValue(98)
                    lowBound = -highBound
                    CLim.Value = tbl.PDiff
                    parms(ConstantTable2.ConstantHashValue(1)) = tbl.PB
                    parms(ConstantTable2.ConstantHashValue(2)) = tbl.PC
                    parms(ConstantTable2.ConstantHashValue(12)) = tbl.PDiff
                    parms(ConstantTable2.ConstantHashValue(7)) = tbl.N
                    parms(ConstantTable2.ConstantHashValue(15)) = Z
                    ' Slot ConstantHashValue(8) holds ConstantKeyValue(5) for the lower-limit
                    ' search and is switched to ConstantKeyValue(0) before the upper search; no
                    ' other slot changes between the two calls.
                    parms(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(5)
                    maxIter = ConstantTable2.ConstantHashValue(451)
                    tolerance = ConstantTable2.ConstantKeyValue(15)
                    CLim.Lower = NumericalMethods.BrentMinimize(ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(0), lowBound, highBound, tolerance, parms, maxIter)
                    ' The second search starts again from the same symmetric interval,
                    ' ±ConstantKeyValue(98).
                    highBound = ConstantTable2.ConstantKeyValue(98)
                    lowBound = -highBound
                    parms(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(0)
                    CLim.Upper = NumericalMethods.BrentMinimize(ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(0), lowBound, highBound, tolerance, parms, maxIter)

                Case 1
                    CLim.Value = tbl.PDiff
                    ' Each of P1 and Q1 gets two roots of a quadratic whose coefficients are built
                    ' from that proportion and zSqOverN; the roots become its low and high end
                    ' points.
                    zSqOverN = Z * Z / tbl.N
                    dLow1 = tbl.P1
                    dHigh1 = tbl.P1
                    coefA = ConstantTable2.ConstantKeyValue(0) + zSqOverN
                    coefB = -tbl.P1 - tbl.P1 - zSqOverN
                    coefC = tbl.P1 * tbl.P1
                    disc = coefB * coefB - ConstantTable2.ConstantKeyValue(50) * coefA * coefC
                    ' A negative discriminant ends the routine. Value already holds PDiff, while
                    ' Lower and Upper keep the seeded default.
                    If disc < ConstantTable2.ConstantKeyValue(5) Then Exit Sub
                    disc = System.Math.Sqrt(disc)
                    lowP1 = (-coefB - disc) / (coefA + coefA)
                    highP1 = (-coefB + disc) / (coefA + coefA)
                    ' If coefA is negative, (-b - d)/2a is larger than (-b + d)/2a, so the swap
                    ' keeps lowP1 <= highP1 whatever the sign.
                    If lowP1 > highP1 Then
                        NumericHelpers.SwapDoubles(lowP1, highP1)
                    End If

                    ' The same root construction is repeated for Q1, reusing zSqOverN.
                    dLow2 = tbl.Q1
                    dHigh2 = tbl.Q1
                    coefA = ConstantTable2.ConstantKeyValue(0) + zSqOverN
                    coefB = -tbl.Q1 - tbl.Q1 - zSqOverN
                    coefC = tbl.Q1 * tbl.Q1
                    disc = coefB * coefB - ConstantTable2.ConstantKeyValue(50) * coefA * coefC
                    If disc < ConstantTable2.ConstantKeyValue(5) Then Exit Sub
                    disc = System.Math.Sqrt(disc)
                    lowP2 = (-coefB - disc) / (coefA + coefA)
                    highP2 = (-coefB + disc) / (coefA + coefA)
                    If lowP2 > highP2 Then
                        NumericHelpers.SwapDoubles(lowP2, highP2)
                    End If

                    ' These become one-sided widths: how far each proportion lies above its low
                    ' root and below its high root.
                    dLow1 -= lowP1
                    dLow2 -= lowP2
                    dHigh1 = highP1 - dHigh1
                    dHigh2 = highP2 - dHigh2

                    ' phi starts as the product of the four Count margins. When that product is
                    ' positive, it becomes the adjusted cross product divided by its square root;
                    ' otherwise it falls back to ConstantKeyValue(5).
                    phi = (tbl.CountA + tbl.CountB) * (tbl.CountC + tbl.CountD) * (tbl.CountA + tbl.CountC) * (tbl.CountB + tbl.CountD)
                    If phi > ConstantTable2.ConstantKeyValue(5) Then
                        cross = tbl.CountA * tbl.CountD - tbl.CountB * tbl.CountC
                        ' Only a positive cross product is reduced by N/ConstantKeyValue(8), and
                        ' the floor stops that shift from pushing it below ConstantKeyValue(5); a
                        ' non-positive one passes unchanged.
                        If cross > ConstantTable2.ConstantKeyValue(5) Then
                            cross -= tbl.N / ConstantTable2.ConstantKeyValue(8)
                            If cross <= ConstantTable2.ConstantKeyValue(5) Then
                                cross = ConstantTable2.ConstantKeyValue(5)
                            End If
                        End If
                        phi = cross / System.Math.Sqrt(phi)
                    Else
                        phi = ConstantTable2.ConstantKeyValue(5)
                    End If

                    ' The lower distance pairs P1's downward width with Q1's upward width, and the
                    ' upper distance does the reverse; phi weights the cross term in each. A
                    ' negative sum exits with Lower and Upper left at the default.
                    lowDist = dLow1 * dLow1 - ConstantTable2.ConstantKeyValue(8) * phi * dLow1 * dHigh2 + dHigh2 * dHigh2
                    If lowDist < ConstantTable2.ConstantKeyValue(5) Then Exit Sub
                    lowDist = System.Math.Sqrt(lowDist)
                    highDist = dHigh1 * dHigh1 - ConstantTable2.ConstantKeyValue(8) * phi * dHigh1 * dLow2 + dLow2 * dLow2
                    If highDist < ConstantTable2.ConstantKeyValue(5) Then Exit Sub
                    highDist = System.Math.Sqrt(highDist)

                    lowerLim = tbl.PDiff - lowDist
                    upperLim = tbl.PDiff + highDist
                    ' Both limits are clamped into the range ConstantKeyValue(49) to
                    ' ConstantKeyValue(0), the same clamp used by cases 2 and 3.
                    If lowerLim < ConstantTable2.ConstantKeyValue(49) Then
                        lowerLim = ConstantTable2.ConstantKeyValue(49)
                    End If
                    If upperLim > ConstantTable2.ConstantKeyValue(0) Then
                        upperLim = ConstantTable2.ConstantKeyValue(0)
                    End If
                    CLim.Lower = lowerLim
                    CLim.Upper = upperLim

                Case 2
                    ' Abs keeps the square root defined whatever the sign of the combined term;
                    ' the result is divided by N once inside the root and once outside.
                    halfWidth = System.Math.Sqrt(System.Math.Abs((tbl.A + tbl.D) * (tbl.B + tbl.C) + ConstantTable2.ConstantKeyValue(50) * tbl.B * tbl.C) / tbl.N) / tbl.N
                    CLim.Value = tbl.PDiff
                    CLim.Lower = CLim.Value - Z * halfWidth
                    CLim.Upper = CLim.Value + Z * halfWidth
                    If CLim.Lower < ConstantTable2.ConstantKeyValue(49) Then
                        CLim.Lower = ConstantTable2.ConstantKeyValue(49)
                    End If
                    If CLim.Upper > ConstantTable2.ConstantKeyValue(0) Then
                        CLim.Upper = ConstantTable2.ConstantKeyValue(0)
                    End If

                Case 3
                    halfWidth = System.Math.Sqrt(System.Math.Abs((tbl.A + tbl.D) * (tbl.B + tbl.C) + ConstantTable2.ConstantKeyValue(50) * tbl.B * tbl.C) / tbl.N) / tbl.N
                    CLim.Value = tbl.PDiff
                    ' Case 3 matches case 2, but each side is widened by a further
                    ' ConstantKeyValue(0)/N before clamping.
                    CLim.Lower = CLim.Value - Z * halfWidth - ConstantTable2.ConstantKeyValue(0) / tbl.N
                    CLim.Upper = CLim.Value + Z * halfWidth + ConstantTable2.ConstantKeyValue(0) / tbl.N
                    If CLim.Lower < ConstantTable2.ConstantKeyValue(49) Then
                        CLim.Lower = ConstantTable2.ConstantKeyValue(49)
                    End If
                    If CLim.Upper > ConstantTable2.ConstantKeyValue(0) Then
                        CLim.Upper = ConstantTable2.ConstantKeyValue(0)
                    End If

                Case 4
                    ' The ratio search fills nine slots, including Count, proportion and margin
                    ' values, and searches between ConstantKeyValue(29) and ConstantKeyValue(659).
                    ReDim parms(ConstantTable2.ConstantHashValue(4) - 1)
                    highBound = ConstantTable2.ConstantKeyValue(659)
                    lowBound = ConstantTable2.ConstantKeyValue(29)
                    CLim.Value = tbl.PRatio
                    parms(ConstantTable2.ConstantHashValue(1)) = tbl.CountB
                    parms(ConstantTable2.ConstantHashValue(2)) = tbl.CountC
                    parms(ConstantTable2.ConstantHashValue(12)) = tbl.PB
                    parms(ConstantTable2.ConstantHashValue(7)) = tbl.PC
                    parms(ConstantTable2.ConstantHashValue(15)) = tbl.PD
                    parms(ConstantTable2.ConstantHashValue(8)) = tbl.N
                    parms(ConstantTable2.ConstantHashValue(6)) = Z
                    parms(ConstantTable2.ConstantHashValue(24)) = tbl.P1
                    parms(ConstantTable2.ConstantHashValue(25)) = tbl.Q1
                    maxIter = ConstantTable2.ConstantHashValue(451)
                    tolerance = ConstantTable2.ConstantKeyValue(15)
                    ' The objective id here is ConstantHashValue(4), unlike the
                    ' ConstantHashValue(25) used in case 0.
                    CLim.Lower = NumericalMethods.BrentMinimize(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0), lowBound, highBound, tolerance, parms, maxIter)
                    ' Only the Z slot changes between the two searches: +Z gives the lower limit
                    ' and -Z the upper.
                    parms(ConstantTable2.ConstantHashValue(6)) = -Z
                    CLim.Upper = NumericalMethods.BrentMinimize(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0), lowBound, highBound, tolerance, parms, maxIter)

                Case 5
                    CLim.Value = tbl.PRatio
                    ' The quadratic in the ratio uses coefA = Q1², coefC = P1², and coefB =
                    ' ConstantKeyValue(48)·Q1·P1 minus Z²/N·(PB+PC).
                    coefA = tbl.Q1 * tbl.Q1
                    coefC = tbl.P1 * tbl.P1
                    coefB = Z * Z / tbl.N * (tbl.PB + tbl.PC)
                    coefB = ConstantTable2.ConstantKeyValue(48) * tbl.Q1 * tbl.P1 - coefB
                    disc = coefB * coefB - ConstantTable2.ConstantKeyValue(50) * coefA * coefC
                    ' Both tests are evaluated, since And does not short-circuit. A positive coefA
                    ' also keeps the division below defined.
                    If disc >= ConstantTable2.ConstantKeyValue(5) And coefA > ConstantTable2.ConstantKeyValue(5) Then
                        disc = System.Math.Sqrt(disc)
                        lowP1 = (-coefB - disc) / (coefA + coefA)
                        ' MaxDouble floors each root at ConstantKeyValue(5). If both roots then
                        ' equal ConstantKeyValue(0), both are replaced by the default.
                        lowP1 = NumericHelpers.MaxDouble(lowP1, ConstantTable2.ConstantKeyValue(5))
                        highP1 = (-coefB + disc) / (coefA + coefA)
                        highP1 = NumericHelpers.MaxDouble(highP1, ConstantTable2.ConstantKeyValue(5))
                        If highP1 = ConstantTable2.ConstantKeyValue(0) And lowP1 = ConstantTable2.ConstantKeyValue(0) Then
                            highP1 = ConstantTable2.ConstantKeyValue(9)
                            lowP1 = ConstantTable2.ConstantKeyValue(9)
                        End If
                    Else
                        ' With a negative discriminant or a non-positive coefA, both limits take
                        ' the default while Value keeps PRatio.
                        lowP1 = ConstantTable2.ConstantKeyValue(9)
                        highP1 = ConstantTable2.ConstantKeyValue(9)
                    End If
                    CLim.Lower = lowP1
                    CLim.Upper = highP1
            End Select
        End If

    End Sub

    Public Sub ComputeHypothesisStats(ByRef CellType As Integer, ByRef tbl As PanelModels.ContingencyData, ByRef HypoTst As StatModels.HypoType, ByRef NullHypoTst As StatModels.HypoType)

        ' When B + C does not exceed the threshold, nothing is written and both HypoType records
        ' keep whatever the caller passed in.
        If tbl.B + tbl.C > ConstantTable2.ConstantKeyValue(5) Then

            FillDerivedFields(tbl)

            If CellType = 0 Then
                ' CellType 0 uses only B and C. The second statistic subtracts ConstantKeyValue(0)
                ' from |B − C| before raising it to the same power.
                HypoTst.Ts = Math.Pow(System.Math.Abs(tbl.B - tbl.C), ConstantTable2.ConstantKeyValue(8)) / (tbl.B + tbl.C)
                NullHypoTst.Ts = Math.Pow(System.Math.Abs(tbl.B - tbl.C) - ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantKeyValue(8)) / (tbl.B + tbl.C)
            Else
                ' mhat is read from HypoTst.HypoValue, so the caller must set it before the call;
                ' the statistics then use PB and PC instead of raw cells.
                Dim mhat As Double = HypoTst.HypoValue

                HypoTst.Ts = tbl.N * Math.Pow(System.Math.Abs(tbl.PB - tbl.PC) - System.Math.Abs(mhat), ConstantTable2.ConstantKeyValue(8)) / _
                (tbl.PB + tbl.PC - mhat * mhat)

                NullHypoTst.Ts = tbl.N * Math.Pow(System.Math.Abs(tbl.PB - tbl.PC) - System.Math.Abs(mhat) - ConstantTable2.ConstantKeyValue(0) / tbl.N, ConstantTable2.ConstantKeyValue(8)) / (tbl.PB + tbl.PC - mhat * mhat)
            End If

            ' Each Prob is ConstantKeyValue(0) minus ChiSquareCdf evaluated at that record's Ts.
            HypoTst.Prob = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.ChiSquareCdf(HypoTst.Ts, ConstantTable2.ConstantKeyValue(0))
            NullHypoTst.Prob = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.ChiSquareCdf(NullHypoTst.Ts, ConstantTable2.ConstantKeyValue(0))

            ' HypoTst.Value changes only when C passes the threshold; for example, B = 6 and C = 3
            ' give 2. NullHypoTst.Value is always written, with ConstantKeyValue(11) added to both
            ' cells.
            If tbl.C > ConstantTable2.ConstantKeyValue(5) Then
                HypoTst.Value = tbl.B / tbl.C
            End If

            NullHypoTst.Value = (tbl.B + ConstantTable2.ConstantKeyValue(11)) / (tbl.C + ConstantTable2.ConstantKeyValue(11))

            ' The SE fields are written only when B and C both pass the threshold; otherwise they
            ' keep the caller's values.
            If tbl.B > ConstantTable2.ConstantKeyValue(5) And tbl.C > ConstantTable2.ConstantKeyValue(5) Then

                HypoTst.SE = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / tbl.B + ConstantTable2.ConstantKeyValue(0) / tbl.C)

                ' The square root is exponentiated only below ConstantKeyValue(10); at or above
                ' it, SE gets the default.
                If HypoTst.SE < ConstantTable2.ConstantKeyValue(10) Then
                    HypoTst.SE = Math.Exp(HypoTst.SE)
                Else
                    HypoTst.SE = ConstantTable2.ConstantKeyValue(9)
                End If

                NullHypoTst.SE = Math.Exp(Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / (tbl.B + ConstantTable2.ConstantKeyValue(11)) + ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(11) + tbl.C)))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Given a trial X, this builds a floored root term from P1, Q1, PB and PC, combines it with X
    ''' and PD, and returns Z through the ByRef parameter. X is only read.
    ''' </summary>
    Public Sub ComputeRootBound(ByRef tbl As PanelModels.ContingencyData, ByRef X As Double, ByRef Z As Double)

        Dim fTerm As Double, hTerm As Double, rootTerm As Double
        Dim xSq As Double = X * X

        rootTerm = Math.Pow(tbl.P1 - xSq * tbl.Q1, ConstantTable2.ConstantKeyValue(8)) + ConstantTable2.ConstantKeyValue(50) * xSq * tbl.PB * tbl.PC
        ' A negative term is set to ConstantKeyValue(5) directly rather than passed to Sqrt.
        If rootTerm < ConstantTable2.ConstantKeyValue(5) Then
            rootTerm = ConstantTable2.ConstantKeyValue(5)
        Else
            rootTerm = Math.Sqrt(rootTerm)
        End If
        rootTerm = rootTerm - tbl.P1 + xSq * (tbl.Q1 + tbl.PB + tbl.PB)

        fTerm = rootTerm / (ConstantTable2.ConstantKeyValue(8) * X * (X + ConstantTable2.ConstantKeyValue(0)))
        hTerm = X * fTerm - (X - ConstantTable2.ConstantKeyValue(0)) * (ConstantTable2.ConstantKeyValue(0) - tbl.PD)
        rootTerm = Math.Sqrt(System.Math.Abs(X * (fTerm + hTerm)))

        If rootTerm > ConstantTable2.ConstantKeyValue(5) Then
            ' The numerator is P1 − X·Q1. At X = PRatio = P1/Q1 it is zero up to rounding, so Z is
            ' zero there.
            Z = Math.Sqrt(tbl.N) * (tbl.P1 - X * tbl.Q1) / rootTerm
        Else
            Z = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    ''' <summary>
    ''' This routine works on two bare counts rather than a table. All three limits keep the default
    ''' unless both counts exceed the threshold or Method matches a case.
    ''' </summary>
    Public Sub ComputeRatioLimits(ByRef Method As Integer, ByRef Count1 As Double, ByRef Count2 As Double, ByRef Alpha As Double, ByRef CLim As StatModels.ConLimType)

        Dim seLog As Double, tailProb As Double, qHigh As Double, zValue As Double, logRatio As Double
        Dim qLow As Double
        Dim df1 As Double, df2 As Double

        CLim.Upper = ConstantTable2.ConstantKeyValue(9)
        CLim.Value = ConstantTable2.ConstantKeyValue(9)
        CLim.Lower = ConstantTable2.ConstantKeyValue(9)
        ' tailProb is computed once from Alpha and shared by the F-quantile and normal-quantile
        ' methods.
        tailProb = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)

        If Count2 > ConstantTable2.ConstantKeyValue(5) And Count1 > ConstantTable2.ConstantKeyValue(5) Then
            Select Case Method
                Case 0
                    ' The lower quantile uses degrees of freedom (2·Count2 + ConstantKeyValue(8),
                    ' 2·Count1), and the upper uses the mirror pair; for example, Count1 = 4 and
                    ' Count2 = 10 give Value = 0.4.
                    df2 = Count2 + Count2 + ConstantTable2.ConstantKeyValue(8)
                    df1 = Count1 + Count1
                    qLow = ApproximationMath.FDistributionQuantile(tailProb, df2, df1)
                    df1 = Count1 + Count1 + ConstantTable2.ConstantKeyValue(8)
                    df2 = Count2 + Count2
                    qHigh = ApproximationMath.FDistributionQuantile(tailProb, df1, df2)
                    CLim.Lower = Count1 / ((Count2 + ConstantTable2.ConstantKeyValue(0)) * qLow)
                    CLim.Upper = (Count1 + ConstantTable2.ConstantKeyValue(0)) / Count2 * qHigh
                    CLim.Value = Count1 / Count2

                ' The limits are built on the log scale as logRatio ± zValue·seLog, so Count1 = 4
                ' and Count2 = 10 centre them on ln 0.4 ≈ −0.916.
                Case ConstantTable2.ConstantHashValue(1)
                    CLim.Value = Count1 / Count2
                    logRatio = Math.Log(CLim.Value)
                    zValue = ApproximationMath.StandardNormalQuantile(tailProb)
                    seLog = Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Count1 + ConstantTable2.ConstantKeyValue(0) / Count2)
                    CLim.Lower = logRatio - zValue * seLog
                    ' A limit at or above ConstantKeyValue(219) is replaced by the default instead
                    ' of exponentiated; the upper limit gets the same test.
                    If CLim.Lower < ConstantTable2.ConstantKeyValue(219) Then
                        CLim.Lower = Math.Exp(CLim.Lower)
                    Else
                        CLim.Lower = ConstantTable2.ConstantKeyValue(9)
                    End If

                    CLim.Upper = logRatio + zValue * seLog
                    If CLim.Upper < ConstantTable2.ConstantKeyValue(219) Then
                        CLim.Upper = Math.Exp(CLim.Upper)
                    Else
                        CLim.Upper = ConstantTable2.ConstantKeyValue(9)
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Given X, this solves a quadratic built from PDiff and PC for one root. It then returns Z,
    ''' and SE when the derived variance is positive.
    ''' </summary>
    Public Sub ComputeQuadraticRoot(ByRef tbl As PanelModels.ContingencyData, ByRef X As Double, ByRef Z As Double, ByRef SE As Double)

        Dim coefC As Double, coefB As Double, disc As Double
        Dim shifted As Double
        Dim negX As Double = -X

        coefB = -tbl.PDiff * (ConstantTable2.ConstantKeyValue(0) - negX) - ConstantTable2.ConstantKeyValue(8) * (tbl.PC + negX)
        coefC = negX * (ConstantTable2.ConstantKeyValue(0) + negX) * tbl.PC
        ' A negative discriminant is floored to ConstantKeyValue(5), so the root below then
        ' depends on coefB alone.
        disc = coefB * coefB - ConstantTable2.ConstantKeyValue(59) * coefC
        If disc >= ConstantTable2.ConstantKeyValue(5) Then
            disc = System.Math.Sqrt(disc)
        Else
            disc = ConstantTable2.ConstantKeyValue(5)
        End If

        Dim root As Double = (-coefB + disc) / ConstantTable2.ConstantKeyValue(50)
        ' Because negX = −X, shifted equals root + X, so variance works out to (2·root + X −
        ' X²)/N.
        shifted = root - negX
        Dim variance As Double = (root + shifted - X * X) / tbl.N

        ' When the variance is not positive, Z takes the default and SE is left as the caller
        ' passed it.
        If variance > ConstantTable2.ConstantKeyValue(5) Then
            SE = System.Math.Sqrt(variance)
            Z = (tbl.PDiff - X) / SE
        Else
            Z = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    Public Sub FillDerivedFields(ByRef tbl As PanelModels.ContingencyData)

        ' DerivedState equal to ConstantHashValue(1) marks the record as filled. If A–D change
        ' later, DerivedState must be reset or the old derived values stay in place.
        If tbl.DerivedState <> ConstantTable2.ConstantHashValue(1) Then
            tbl.DerivedState = ConstantTable2.ConstantHashValue(1)

            tbl.CountA = tbl.A
            tbl.CountB = tbl.B
            tbl.CountC = tbl.C
            tbl.CountD = tbl.D
            tbl.M1 = tbl.A + tbl.B
            tbl.M2 = tbl.C + tbl.D
            tbl.N1 = tbl.A + tbl.C
            tbl.N2 = tbl.B + tbl.D
            ' For example, A=10, B=5, C=3 and D=2 give M1=15, M2=5, N1=13, N2=7 and N=20, hence
            ' P1=0.75, Q1=0.65, PDiff=0.10 and PRatio≈1.154.
            tbl.N = tbl.M1 + tbl.M2

            ' When N does not pass the threshold, the proportion fields are not assigned and keep
            ' their earlier values.
            If tbl.N > ConstantTable2.ConstantKeyValue(5) Then
                tbl.P1 = tbl.M1 / tbl.N
                tbl.PA = tbl.A / tbl.N
                tbl.PB = tbl.B / tbl.N
                tbl.Q1 = tbl.N1 / tbl.N
                tbl.PC = tbl.C / tbl.N
                tbl.PD = tbl.D / tbl.N
                tbl.PDiff = tbl.P1 - tbl.Q1

                ' A Q1 at or below the threshold sets PRatio to ConstantKeyValue(5) instead of
                ' dividing.
                If tbl.Q1 > ConstantTable2.ConstantKeyValue(5) Then
                    tbl.PRatio = tbl.P1 / tbl.Q1
                Else
                    tbl.PRatio = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
        End If

    End Sub

End Module
