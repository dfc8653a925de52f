''' <summary>
''' Normal-approximation sample size and power for comparing a proportion prop with a second
''' proportion pBar derived from prop and theta, with the group sizes related through kRatio.
''' ComputeSampleSize solves for a whole count from alpha and beta. ComputePower solves for power
''' from a given count and writes beta back as its complement. Both begin with the same steps: an
''' optional Bonferroni split of alpha, pBar from prop and theta, and null and alternative standard
''' deviations. ReadColumn copies selected rows of one table column into its scalar arguments and
''' resets the error and warning codes.
''' </summary>
Module BoundsCalculator2

    Private Sub ComputeSampleSize(ByRef prop As Double, ByRef theta As Double, ByRef sampleN As Double, ByRef kRatio As Double, ByRef alpha As Double, ByRef beta As Double, ByRef extra1 As Double, ByRef extra2 As Double, ByRef mcc As PowerTypes.PASSMCCType, ByRef panel As PASS_2025.PanelFrm)

        Dim sdAlt, sdNull, delta, zBeta, zAlpha, pMix, cumProb As Double
        Dim pBar As Double
        Dim adjAlpha As Double

        adjAlpha = alpha
        ' When the multiplicity count passes the table threshold, each comparison gets an equal
        ' share of alpha, e.g. alpha 0.05 over 5 tests gives 0.01.
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then adjAlpha = alpha / mcc.BonferroniT

        pBar = (prop + theta) / (ConstantTable2.ConstantKeyValue(0) + theta)

        pMix = prop / (ConstantTable2.ConstantKeyValue(0) + kRatio) * (kRatio + pBar / prop)
        ' Dividing the adjusted alpha by mcc.Sides spreads it over the tails tested before the
        ' critical value is taken.
        cumProb = ConstantTable2.ConstantKeyValue(0) - adjAlpha / mcc.Sides
        zAlpha = ApproximationMath.StandardNormalQuantile(cumProb)
        cumProb = ConstantTable2.ConstantKeyValue(0) - beta
        zBeta = ApproximationMath.StandardNormalQuantile(cumProb)
        delta = prop - pBar
        ' Math.Abs keeps the square-root argument non-negative, so an out-of-range pMix or pBar
        ' still yields a real number rather than NaN.
        sdNull = System.Math.Sqrt(Math.Abs((ConstantTable2.ConstantKeyValue(0) + kRatio) * pMix * (ConstantTable2.ConstantKeyValue(0) - pMix)))
        sdAlt = System.Math.Sqrt(Math.Abs(prop * (ConstantTable2.ConstantKeyValue(0) - prop) + kRatio * pBar * (ConstantTable2.ConstantKeyValue(0) - pBar)))
        ' The ratio is squared on the next line, so the sign of delta does not change the count.
        sampleN = (zAlpha * sdNull + zBeta * sdAlt) / delta
        ' The squared ratio is divided by kRatio and offset by a table constant, and Int truncates
        ' the result to a whole count.
        sampleN = Int(sampleN * sampleN / kRatio + ConstantTable2.ConstantKeyValue(100))
    End Sub

    Private Sub ComputePower(ByRef prop As Double, ByRef theta As Double, ByRef sampleN As Double, ByRef kRatio As Double, ByRef alpha As Double, ByRef beta As Double, ByRef power As Double, ByRef mcc As PowerTypes.PASSMCCType)

        Dim sdAlt, sdNull, scaledDelta, pMix, zValue As Double
        Dim pBar As Double
        Dim adjAlpha As Double
        Dim cumProb As Double

        adjAlpha = alpha
        If mcc.BonferroniT > ConstantTable2.ConstantHashValue(1) Then adjAlpha = alpha / mcc.BonferroniT

        pBar = (prop + theta) / (ConstantTable2.ConstantKeyValue(0) + theta)

        pMix = prop / (ConstantTable2.ConstantKeyValue(0) + kRatio) * (kRatio + pBar / prop)
        ' The effect is scaled by sqrt(kRatio) here and by sqrt(sampleN) below, which mirrors the
        ' division by kRatio in ComputeSampleSize.
        scaledDelta = System.Math.Abs(prop - pBar) * System.Math.Sqrt(kRatio)
        sdNull = System.Math.Sqrt(Math.Abs((ConstantTable2.ConstantKeyValue(0) + kRatio) * pMix * (ConstantTable2.ConstantKeyValue(0) - pMix)))
        sdAlt = System.Math.Sqrt(Math.Abs(prop * (ConstantTable2.ConstantKeyValue(0) - prop) + kRatio * pBar * (ConstantTable2.ConstantKeyValue(0) - pBar)))
        Dim scaledEffect As Double = System.Math.Sqrt(sampleN) * scaledDelta
        cumProb = ConstantTable2.ConstantKeyValue(0) - adjAlpha / mcc.Sides
        ' Subtracting the null-weighted critical value from the scaled effect and dividing by
        ' sdAlt gives the z whose normal CDF is the power.
        zValue = (scaledEffect - ApproximationMath.StandardNormalQuantile(cumProb) * sdNull) / sdAlt
        power = ApproximationMath.StandardNormalCdf(zValue)
        beta = ConstantTable2.ConstantKeyValue(0) - power
    End Sub

    Private Sub ReadColumn(ByRef errorCode As Integer, ByRef warnCode As Integer, ByRef column As Integer, ByRef outFirst As Double, ByRef outSecond As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef table As Double(,), ByRef complement As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value6Copy As Double, ByRef mcc As PowerTypes.PASSMCCType)

        ' The codes are reset before any table access, so callers always see reset codes on
        ' return.
        errorCode = ConstantTable2.ConstantHashValue(0)
        warnCode = ConstantTable2.ConstantHashValue(0)
        ' Row indices come from ConstantTable2 lookups, so the row layout of table is set there
        ' and not here.
        value1 = table(ConstantTable2.ConstantHashValue(1), column)
        value2 = table(ConstantTable2.ConstantHashValue(2), column)
        value3 = table(ConstantTable2.ConstantHashValue(12), column)
        value4 = table(ConstantTable2.ConstantHashValue(7), column)
        value5 = table(ConstantTable2.ConstantHashValue(15), column)
        value6 = table(ConstantTable2.ConstantHashValue(8), column)
        ' value6 is kept twice and its complement is derived. outFirst and outSecond get the
        ' table's marker value rather than entries from the column.
        value6Copy = value6
        complement = ConstantTable2.ConstantKeyValue(0) - value6
        outFirst = ConstantTable2.ConstantKeyValue(9)
        outSecond = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum BoundKind
        Test = 0
        Sides = 1
        Distance = 2
        SampleOne = 3
        Margin = 4
        Bonferroni = 5
        Ratio = 6
    End Enum

End Module
