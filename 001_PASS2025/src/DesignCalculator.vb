''' <summary>
''' Turns one column of a shared Double table into two results, Mcd and Mab, returned through ByRef
''' parameters. ComputeDesign first reads the column's rows and rounds the two sizes up. It raises
''' each size to its stored minimum and writes any raised value back into the table. It then derives
''' a difference, two spreads and a comparison value, and picks one of three branches by comparing
''' min1 + min2 with a ConstantTable2 entry and with n1 + n2. Two branches call ApproximationMath
''' directly; the third reduces the spreads to two values and hands them to
''' ForceCalculator.ComputeForces.
''' </summary>
Module DesignCalculator

    ''' <summary>
    ''' n1 and n2 are outputs too, and table is changed in place whenever a minimum overrides a
    ''' stored size, so callers see the adjusted column afterwards; every row index comes from
    ''' ConstantTable2.IntValue and col picks the column.
    ''' </summary>
    Public Sub ComputeDesign(ByRef Mcd As Double, ByRef Mab As Double, ByRef col As Integer, ByRef table As Double(,), ByRef n1 As Double, ByRef n2 As Double, ByRef LFlag As PassStructures.TrialInputSet)
        Dim sd1 As Double, sd2 As Double, critical As Double
        Dim inputMode As Integer
        Dim rawValue As Double, scaled As Double, dfValue As Double
        Dim total As Double, sdPooled As Double, zStat As Double
        Dim adjAlpha As Double, zCrit As Double, zDiff As Double
        Dim zLower As Double, zUpper As Double
        Dim varMin As Double, varN As Double

        Dim alpha As Double = table(ConstantTable2.IntValue(2), col)
        ' Math.Ceiling turns a fractional entry such as 10.2 into 11 before any comparison, and a
        ' value below the ConstantTable2 floor is replaced by that floor.
        n1 = Math.Ceiling(table(ConstantTable2.IntValue(12), col))
        If n1 < ConstantTable2.DoubleValue(0) Then
            n1 = ConstantTable2.DoubleValue(0)
        End If
        Dim min1 As Double = Math.Ceiling(table(ConstantTable2.IntValue(15), col))
        Dim min2 As Double = Math.Ceiling(table(ConstantTable2.IntValue(8), col))
        ' Writing the raised n1 back keeps the stored column equal to the size actually used in
        ' the calculation below.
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
            ' In ratio mode the row holds a multiplier of n1, and Abs(Int(-x)) rounds x up: n1 =
            ' 10 with ratio 1.25 gives Int(-12.5) = -13, so n2 = 13.
            n2 = Math.Abs(Int(-n1 * table(ConstantTable2.IntValue(7), col)))
            If min2 > n2 Then
                n2 = min2
                ' When the minimum wins in ratio mode, the ratio n2 / n1 is stored back rather
                ' than the count, so the row keeps meaning a multiplier; n1 must be non-zero here.
                table(ConstantTable2.IntValue(7), col) = n2 / n1
            End If
        End If
        If n2 < ConstantTable2.DoubleValue(0) Then
            n2 = ConstantTable2.DoubleValue(0)
        End If

        ' delta is the difference of two row entries of this column and is the shift tested in the
        ' z branch and passed to ComputeForces.
        Dim delta As Double = table(ConstantTable2.IntValue(24), col) - table(ConstantTable2.IntValue(6), col)
        sd1 = table(ConstantTable2.IntValue(25), col)
        sd2 = table(ConstantTable2.IntValue(4), col)
        inputMode = LFlag.InputMode
        ' InputMode 0 uses the table entry as it stands; the other listed mode runs it through
        ' StudentTCdf and then StandardNormalQuantile. Any other mode leaves critical at its
        ' default of 0.
        Select Case inputMode
            Case 0
                critical = table(ConstantTable2.IntValue(3), col)
            Case ConstantTable2.IntValue(1)
                rawValue = table(ConstantTable2.IntValue(3), col)
                dfValue = min1 + min2 - ConstantTable2.DoubleValue(8)
                scaled = ApproximationMath.StudentTCdf(rawValue, dfValue)
                critical = ApproximationMath.StandardNormalQuantile(scaled)
        End Select

        total = n1 + n2
        dfValue = min1 + min2
        ' The branch depends on the minimums. If their sum equals this ConstantTable2 entry, only
        ' the n-based spread is used. If it equals n1 + n2, the result is a fixed pick between two
        ' constants. Otherwise both spreads go to ComputeForces.
        If dfValue = ConstantTable2.DoubleValue(5) Then
            sdPooled = Math.Sqrt(Math.Abs(sd1 * sd1 / n1 + sd2 * sd2 / n2))
            zStat = delta / sdPooled
            ' Sides picks the test shape. One case subtracts alpha from a ConstantTable2 entry
            ' before the quantile, the second uses the quantile of alpha and takes the CDF's
            ' complement, and Case Else divides alpha before the quantile and adds both tails.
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
        ElseIf dfValue = total Then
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
                    ' Both bounds are tested, so critical outside ±zCrit on either side selects
                    ' the first value.
                    If critical > zCrit Or critical < -zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
            End Select
        Else
            ' A group adds a term only when its minimum differs from the ConstantTable2 entry,
            ' which avoids dividing by that minimum; if neither group contributes, varMin takes
            ' the other constant.
            If min1 = ConstantTable2.DoubleValue(5) Then
                If min2 = ConstantTable2.DoubleValue(5) Then
                    varMin = ConstantTable2.DoubleValue(0)
                Else
                    varMin = sd2 * sd2 / min2
                End If
            ElseIf min2 = ConstantTable2.DoubleValue(5) Then
                varMin = sd1 * sd1 / min1
            Else
                varMin = sd1 * sd1 / min1 + sd2 * sd2 / min2
            End If
            ' Above the threshold entry, varMin is replaced by a ConstantTable2 numerator divided
            ' by varMin; otherwise it is set to that constant directly.
            If varMin > ConstantTable2.DoubleValue(5) Then
                varMin = ConstantTable2.DoubleValue(0) / varMin
            Else
                varMin = ConstantTable2.DoubleValue(0)
            End If
            ' varN uses the actual sizes and is transformed without a threshold check, so its sum
            ' must be non-zero.
            varN = sd1 * sd1 / n1 + sd2 * sd2 / n2
            varN = ConstantTable2.DoubleValue(0) / varN
            ' ComputeForces divides by the root of |varN - varMin|, so equal values give a zero
            ' denominator there.
            ForceCalculator.ComputeForces(varMin, varN, alpha, critical, delta, LFlag.Sides, Mcd, Mab)
        End If
    End Sub

    Private Enum SectionStage As Integer
        Start = 0
        [Step] = 1
        Alpha = 2
        N1 = 3
        Mid = 4
        Span = 5
        Limit = 6
        Ratio = 7
        Offset = 8
        S1 = 9
        S2 = 10
        Weight = 11
        Margin = 12
    End Enum

End Module
