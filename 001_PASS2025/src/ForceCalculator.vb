''' <summary>
''' Computes Mcd and Mab from standard normal CDF values for a chosen Sides setting. ComputeCapacity
''' reads a table column and clamps its sizes the same way DesignCalculator.ComputeDesign does. It
''' then derives a shared spread from the mean of two row entries and branches on the summed
''' minimums. Its general branch, like those of ComputeDesign and SectionSolver.SolveSection,
''' reduces the spreads to two values and calls ComputeForces, which works out both results using
''' only its arguments and ApproximationMath.
''' </summary>
Module ForceCalculator

    ''' <summary>
    ''' varA and varB arrive already transformed by the caller, effect is the critical or test
    ''' value, and shift is the raw difference; Mcd and Mab are the only outputs.
    ''' </summary>
    Public Sub ComputeForces(ByVal varA As Double, ByVal varB As Double, ByVal alpha As Double, ByVal effect As Double, ByVal shift As Double, ByVal sides As Integer, ByRef Mcd As Double, ByRef Mab As Double)
        Dim zCrit As Double, posShift As Double, negShift As Double, posMargin As Double, negMargin As Double
        Dim rootB As Double = Math.Sqrt(varB)
        Dim rootA As Double = Math.Sqrt(varA)
        ' rootDiff is the shared denominator of every standardized point; for example, varA = 4
        ' and varB = 9 give rootA 2, rootB 3 and rootDiff √5 ≈ 2.236. When varA equals varB it is
        ' zero, and the outputs become Infinity or NaN.
        Dim rootDiff As Double = Math.Sqrt(Math.Abs(varB - varA))
        Dim adjAlpha As Double

        ' Each case builds two points. The margin points scale effect by rootB, carry no shift and
        ' feed Mab. The shift points scale effect by rootA, add (varB - varA) times shift and feed
        ' Mcd.
        Select Case sides
            Case ConstantTable2.IntValue(1)
                adjAlpha = ConstantTable2.DoubleValue(0) - alpha
                zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                posMargin = (effect * rootB - zCrit * rootA) / rootDiff
                posShift = (effect * rootA - zCrit * rootB + (varB - varA) * shift) / rootDiff
                Mcd = ApproximationMath.StandardNormalCdf(posShift)
                Mab = ApproximationMath.StandardNormalCdf(posMargin)
            ' This case uses the same adjusted alpha as the first case but negates effect and the
            ' shift term, so it is the first case's mirror image.
            Case ConstantTable2.IntValue(2)
                adjAlpha = ConstantTable2.DoubleValue(0) - alpha
                zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                negMargin = (-effect * rootB - zCrit * rootA) / rootDiff
                negShift = (-effect * rootA - zCrit * rootB - (varB - varA) * shift) / rootDiff
                Mcd = ApproximationMath.StandardNormalCdf(negShift)
                Mab = ApproximationMath.StandardNormalCdf(negMargin)
            Case Else
                ' Case Else divides alpha by a ConstantTable2 divisor and adds the positive and
                ' negative tails. Math.Abs on effect makes Mab the same for either sign of effect,
                ' while the shift points keep effect's sign.
                adjAlpha = ConstantTable2.DoubleValue(0) - alpha / ConstantTable2.DoubleValue(8)
                zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                posMargin = (Math.Abs(effect) * rootB - zCrit * rootA) / rootDiff
                negMargin = (-Math.Abs(effect) * rootB - zCrit * rootA) / rootDiff
                posShift = (effect * rootA - zCrit * rootB + (varB - varA) * shift) / rootDiff
                negShift = (-effect * rootA - zCrit * rootB - (varB - varA) * shift) / rootDiff
                Mcd = ApproximationMath.StandardNormalCdf(posShift) + ApproximationMath.StandardNormalCdf(negShift)
                Mab = ApproximationMath.StandardNormalCdf(posMargin) + ApproximationMath.StandardNormalCdf(negMargin)
        End Select
    End Sub

    ''' <summary>
    ''' delta is an output here, unlike ComputeDesign where it stays local. n1 and n2 are local, and
    ''' only their clamped values reach the table.
    ''' </summary>
    Public Sub ComputeCapacity(ByRef Mcd As Double, ByRef Mab As Double, ByRef delta As Double, ByRef col As Integer, ByRef table As Double(,), ByRef LFlag As PassStructures.SampleInputSet)
        Dim diff2 As Double, sdA As Double, sdB As Double, critical As Double
        Dim upperPoint As Double, lowerPoint As Double, pBar As Double
        Dim total As Double, minTotal As Double, zStat As Double
        Dim adjAlpha As Double, zCrit As Double, zDiff As Double
        Dim zLower As Double, zUpper As Double
        Dim varMin As Double, varN As Double

        Dim alpha As Double = table(ConstantTable2.IntValue(2), col)
        Dim n1 As Double = Math.Ceiling(table(ConstantTable2.IntValue(12), col))
        If n1 < ConstantTable2.DoubleValue(0) Then
            n1 = ConstantTable2.DoubleValue(0)
        End If
        Dim n2 As Double
        Dim min1 As Double = Math.Ceiling(table(ConstantTable2.IntValue(15), col))
        Dim min2 As Double = Math.Ceiling(table(ConstantTable2.IntValue(8), col))
        If min1 > n1 Then
            n1 = min1
            table(ConstantTable2.IntValue(12), col) = n1
        End If
        If LFlag.UseRatio = 0 Then
            n2 = Math.Ceiling(table(ConstantTable2.IntValue(7), col))
            If min2 > n2 Then
                n2 = min2
                table(ConstantTable2.IntValue(7), col) = n2
            End If
        Else
            ' Rounds the product up the same way as in ComputeDesign: n1 = 10 with ratio 1.25
            ' gives n2 = 13.
            n2 = Math.Abs(Int(-n1 * table(ConstantTable2.IntValue(7), col)))
            If min2 > n2 Then
                n2 = min2
                table(ConstantTable2.IntValue(7), col) = n2 / n1
            End If
        End If
        If n2 < ConstantTable2.DoubleValue(0) Then
            n2 = ConstantTable2.DoubleValue(0)
        End If

        Dim diff1 As Double
        Dim baseValue As Double = table(ConstantTable2.IntValue(6), col)
        ' DifferenceMode 0 reads both points as absolute values; the other listed mode treats them
        ' as offsets from baseValue. Any other mode leaves both points at 0, which makes delta 0.
        Select Case LFlag.DifferenceMode
            Case 0
                upperPoint = table(ConstantTable2.IntValue(24), col)
                lowerPoint = table(ConstantTable2.IntValue(25), col)
            Case ConstantTable2.IntValue(1)
                upperPoint = baseValue + table(ConstantTable2.IntValue(24), col)
                lowerPoint = baseValue + table(ConstantTable2.IntValue(25), col)
        End Select
        diff1 = upperPoint - baseValue

        diff2 = lowerPoint - baseValue
        ' baseValue cancels, so delta is lowerPoint - upperPoint: base 0.3, upper 0.5 and lower
        ' 0.4 give diff1 0.2, diff2 0.1 and delta -0.1.
        delta = diff2 - diff1
        ' pBar averages baseValue and lowerPoint using a ConstantTable2 divisor, and the single
        ' spread sdA built from it is shared by both groups through sdB.
        pBar = (baseValue + lowerPoint) / ConstantTable2.DoubleValue(8)
        sdA = Math.Sqrt(Math.Abs(pBar * (ConstantTable2.DoubleValue(0) - pBar)))
        sdB = sdA
        ' The comparison value comes from a different row than in ComputeDesign and is used as
        ' read, with no input-mode conversion.
        critical = table(ConstantTable2.IntValue(4), col)
        total = n1 + n2
        minTotal = min1 + min2

        ' The three-way branch and its formulas match ComputeDesign, with the shared spread in
        ' place of two separate spreads.
        If minTotal = ConstantTable2.DoubleValue(5) Then
            zStat = delta / Math.Sqrt(Math.Abs(sdA * sdA / n1 + sdB * sdB / n2))
            Select Case LFlag.Sides
                Case ConstantTable2.IntValue(1)
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    zDiff = zStat - zCrit
                    Mcd = ApproximationMath.StandardNormalCdf(zDiff)
                    Mab = Mcd
                Case ConstantTable2.IntValue(2)
                    zCrit = ApproximationMath.StandardNormalQuantile(alpha)
                    zDiff = zStat - zCrit
                    Mcd = ConstantTable2.DoubleValue(0) - ApproximationMath.StandardNormalCdf(zDiff)
                    Mab = Mcd
                Case Else
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha / ConstantTable2.DoubleValue(8)
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    zLower = zStat - zCrit
                    zUpper = zStat + zCrit
                    Mcd = ApproximationMath.StandardNormalCdf(zLower) + (ConstantTable2.DoubleValue(0) - ApproximationMath.StandardNormalCdf(zUpper))
                    Mab = Mcd
            End Select
        ElseIf minTotal = total Then
            Select Case LFlag.Sides
                Case ConstantTable2.IntValue(1)
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    If critical > zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
                Case ConstantTable2.IntValue(2)
                    zCrit = ApproximationMath.StandardNormalQuantile(alpha)
                    If critical < zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
                Case Else
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha / ConstantTable2.DoubleValue(8)
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    If critical > zCrit Or critical < -zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
            End Select
        Else
            If min1 = ConstantTable2.DoubleValue(5) Then
                If min2 = ConstantTable2.DoubleValue(5) Then
                    varMin = ConstantTable2.DoubleValue(0)
                Else
                    varMin = sdB * sdB / min2
                End If
            ElseIf min2 = ConstantTable2.DoubleValue(5) Then
                varMin = sdA * sdA / min1
            Else
                varMin = sdA * sdA / min1 + sdB * sdB / min2
            End If
            ' As in ComputeDesign, varMin is replaced by a ConstantTable2 numerator over varMin
            ' only above the threshold; varN has no such guard.
            If varMin > ConstantTable2.DoubleValue(5) Then
                varMin = ConstantTable2.DoubleValue(0) / varMin
            Else
                varMin = ConstantTable2.DoubleValue(0)
            End If
            varN = sdA * sdA / n1 + sdB * sdB / n2
            varN = ConstantTable2.DoubleValue(0) / varN
            ' The delta computed above, which is also returned to the caller, is passed as the
            ' shift.
            ComputeForces(varMin, varN, alpha, critical, delta, LFlag.Sides, Mcd, Mab)
        End If
    End Sub

End Module
