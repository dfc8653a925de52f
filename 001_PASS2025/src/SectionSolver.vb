''' <summary>
''' SolveSection computes Mcd and Mab for a single pair of values, p1 and p2, rather than a table
''' column. It builds one spread from their mean and then takes one of three paths: a direct CDF of
''' a z statistic, a fixed pick between two constants by comparing testValue with a quantile, or
''' ForceCalculator.ComputeForces. LoadSection separately copies a column's entries into ByRef
''' variables and raises n1 to n2 in both the variables and the table.
''' </summary>
Module SectionSolver

    Public Sub SolveSection(ByRef Mcd As Double, ByRef Mab As Double, ByRef alpha As Double, ByRef nValue As Double, ByRef mValue As Double, ByRef p1 As Double, ByRef p2 As Double, ByRef testValue As Double, ByRef LFlag As PassStructures.ReportInputSet)
        Dim sd As Double, diff As Double, scale As Double, zStat As Double
        Dim sides As Integer
        Dim zCrit As Double, zDiff As Double, zLower As Double, zUpper As Double
        Dim adjAlpha As Double
        Dim pBar As Double = (p2 + p1) / ConstantTable2.DoubleValue(8)

        sd = Math.Sqrt(Math.Abs(pBar * (ConstantTable2.DoubleValue(0) - pBar)))
        diff = p2 - p1
        scale = mValue
        ' The branch depends only on mValue: equal to the ConstantTable2 entry, equal to nValue,
        ' or neither.
        If scale = ConstantTable2.DoubleValue(5) Then
            ' zStat scales diff / sd by the root of nValue; for example, diff 0.1, sd 0.5 and
            ' nValue 100 give 0.2 × 10 = 2.
            zStat = diff / sd * Math.Sqrt(Math.Abs(nValue))
            sides = LFlag.Sides
            Select Case sides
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
        ElseIf scale = nValue Then
            ' Only testValue is compared here, so p1, p2 and the spread have no effect on the
            ' result.
            Select Case LFlag.Sides
                Case ConstantTable2.IntValue(1)
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    If testValue > zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
                Case ConstantTable2.IntValue(2)
                    zCrit = ApproximationMath.StandardNormalQuantile(alpha)
                    If testValue < zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
                Case Else
                    adjAlpha = ConstantTable2.DoubleValue(0) - alpha / ConstantTable2.DoubleValue(8)
                    zCrit = ApproximationMath.StandardNormalQuantile(adjAlpha)
                    If testValue > zCrit Or testValue < -zCrit Then
                        Mcd = ConstantTable2.DoubleValue(0)
                    Else
                        Mcd = ConstantTable2.DoubleValue(5)
                    End If
                    Mab = Mcd
            End Select
        Else
            ' Unlike the table-based callers, this passes each size divided by sd squared, so sd
            ' of zero makes both ratios Infinity or NaN. testValue goes in as effect and diff as
            ' the shift.
            Dim ratioM As Double = mValue / (sd * sd)
            Dim ratioN As Double = nValue / (sd * sd)
            ForceCalculator.ComputeForces(ratioM, ratioN, alpha, testValue, diff, LFlag.Sides, Mcd, Mab)
        End If
    End Sub

    Public Sub LoadSection(ByRef index As Integer, ByRef col As Integer, ByRef firstValue As Double, ByRef secondValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef min1 As Double, ByRef min2 As Double, ByRef baseValue As Double, ByRef table As Double(,), ByRef LFlag As PassStructures.ReportInputSet)
        ' index is reset to a ConstantTable2 entry each time, and the two values come from the
        ' column's own rows.
        index = ConstantTable2.IntValue(0)
        firstValue = table(ConstantTable2.IntValue(1), col)
        secondValue = table(ConstantTable2.IntValue(2), col)
        n1 = Math.Ceiling(table(ConstantTable2.IntValue(12), col))
        n2 = Math.Ceiling(table(ConstantTable2.IntValue(7), col))
        ' After this step n1 >= n2 holds both in the variables and in the table, because the
        ' raised value is written back.
        If n2 > n1 Then
            n1 = n2
            table(ConstantTable2.IntValue(12), col) = n2
        End If
        ' min1, min2 and baseValue are copied without Math.Ceiling, unlike the two sizes above.
        min1 = table(ConstantTable2.IntValue(15), col)
        min2 = table(ConstantTable2.IntValue(8), col)
        baseValue = table(ConstantTable2.IntValue(6), col)
    End Sub

End Module
