' Builds a Wald confidence interval for an odds ratio from a logistic model with one binary
' exposure. ComputeInformationVariance forms the two-parameter information matrix from the
' baseline probability, the exposure share and the odds ratio. It passes the matrix to
' MatrixOps.EliminatePivot and reads one entry back as the variance. ComputeOddsRatioInterval
' divides that variance by the sample size and sets limits on the log scale for two-sided or
' one-sided cases. LoadRowValues copies one table column into separate outputs and normalizes its
' count entry in place.
Imports System.Math

Module ParameterEstimator

#Region "Odds Ratio Interval Methods"

    ''' <summary>
    ''' Only limits relevant to settings.AltHypo are written. The other limit keeps the caller's
    ''' value, and width measures from the estimate when only one limit is set.
    ''' </summary>
    Private Sub ComputeOddsRatioInterval(ByRef sampleSize As Double, ByRef proportionExposed As Double, ByRef baseline As Double, ByRef oddsRatio As Double, ByRef confidence As Double, ByRef reserved As Double, ByRef width As Double, ByRef upperLimit As Double, ByRef lowerLimit As Double, ByRef settings As PowerTypes.PassLogRegType)
        Dim variance As Double = 0
        ComputeInformationVariance(proportionExposed, baseline, oddsRatio, variance)
        ' For a non-positive odds ratio, logOdds keeps the ConstantKeyValue(9) marker, so the
        ' interval is skipped and width stays at that marker.
        Dim logOdds As Double = ConstantTable2.ConstantKeyValue(9)
        If oddsRatio > ConstantTable2.ConstantKeyValue(5) Then
            logOdds = Log(oddsRatio)
        End If
        width = ConstantTable2.ConstantKeyValue(9)
        If variance > ConstantTable2.ConstantKeyValue(5) And logOdds <> ConstantTable2.ConstantKeyValue(9) Then
            Dim standardError As Double = Sqrt(Abs(variance / sampleSize))
            Dim altHypo As Integer = settings.AltHypo
            If altHypo = 0 Then
                ' In the two-sided case, the tail beyond confidence is divided by
                ' ConstantKeyValue(8) before taking the normal quantile.
                Dim level As Double = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - confidence) / ConstantTable2.ConstantKeyValue(8)
                Dim zValue As Double = ApproximationMath.StandardNormalQuantile(level)
                Dim upperLog As Double = logOdds + zValue * standardError
                Dim lowerLog As Double = logOdds - zValue * standardError
                upperLimit = Exp(upperLog)
                lowerLimit = Exp(lowerLog)
                width = upperLimit - lowerLimit
            ElseIf altHypo = ConstantTable2.ConstantHashValue(1) Then
                Dim zUpper As Double = ApproximationMath.StandardNormalQuantile(confidence)
                Dim upperLog As Double = logOdds + zUpper * standardError
                upperLimit = Exp(upperLog)
                width = upperLimit - oddsRatio
            Else
                Dim zLower As Double = ApproximationMath.StandardNormalQuantile(confidence)
                Dim lowerLog As Double = logOdds - zLower * standardError
                lowerLimit = Exp(lowerLog)
                width = oddsRatio - lowerLimit
            End If
        End If
    End Sub

    Private Sub ComputeInformationVariance(proportionExposed As Double, baseline As Double, oddsRatio As Double, ByRef variance As Double)
        variance = ConstantTable2.ConstantKeyValue(9)
        Dim logit As Double
        ' Baseline values at or beyond the range ends get fixed logits instead, so Log never sees
        ' a non-positive argument.
        If baseline <= ConstantTable2.ConstantKeyValue(5) Then
            logit = ConstantTable2.ConstantKeyValue(90)
        ElseIf baseline >= ConstantTable2.ConstantKeyValue(0) Then
            logit = ConstantTable2.ConstantKeyValue(313)
        Else
            logit = Log(baseline / (ConstantTable2.ConstantKeyValue(0) - baseline))
        End If
        Dim baseOdds As Double = Exp(logit)
        Dim ratio As Double = oddsRatio
        Dim exposedOdds As Double = baseOdds * ratio
        Dim squaredTerm As Double = (ConstantTable2.ConstantKeyValue(0) + exposedOdds) * (ConstantTable2.ConstantKeyValue(0) + exposedOdds)
        If squaredTerm > ConstantTable2.ConstantKeyValue(5) Then
            Dim exposedInformation As Double = exposedOdds * proportionExposed / squaredTerm
            Dim baseInformation As Double = baseOdds * (ConstantTable2.ConstantKeyValue(0) - proportionExposed) / ((ConstantTable2.ConstantKeyValue(0) + baseOdds) * (ConstantTable2.ConstantKeyValue(0) + baseOdds))
            ' Only the entries at indices ConstantHashValue(1) and ConstantHashValue(2) are
            ' filled, and the rest keep their default value. The diagonal holds the intercept term
            ' (both groups) and the exposure term.
            Dim matrix As Double(,) = New Double(ConstantTable2.ConstantHashValue(12) - 1, ConstantTable2.ConstantHashValue(12) - 1) {}
            matrix(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = exposedInformation + baseInformation
            matrix(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)) = exposedInformation
            matrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = exposedInformation
            matrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2)) = exposedInformation
            Dim determinant As Double = ConstantTable2.ConstantKeyValue(5)
            Dim size As Integer = ConstantTable2.ConstantHashValue(2)
            MatrixOps.EliminatePivot(matrix, size, determinant, GlobalState.PivotTolerance)
            ' Variance is read from the exposure position after elimination, with size restricting
            ' the routine to the filled block.
            variance = matrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2))
        End If
    End Sub

    ''' <summary>
    ''' Reads rows ConstantHashValue(15), 1, 7, 12, 2 and 8 of the given column, and resets status,
    ''' flag and both results.
    ''' </summary>
    Private Sub LoadRowValues(ByRef status As Integer, ByRef flag As Integer, ByRef column As Integer, ByRef firstResult As Double, ByRef secondResult As Double, ByRef limitValue As Double, ByRef firstValue As Double, ByRef seventhValue As Double, ByRef twelfthValue As Double, ByRef countValue As Double, ByRef scaledValue As Double, ByRef table As Double(,))
        status = ConstantTable2.ConstantHashValue(0)
        flag = ConstantTable2.ConstantHashValue(0)
        limitValue = table(ConstantTable2.ConstantHashValue(15), column)
        firstValue = table(ConstantTable2.ConstantHashValue(1), column)
        seventhValue = table(ConstantTable2.ConstantHashValue(7), column)
        twelfthValue = table(ConstantTable2.ConstantHashValue(12), column)
        countValue = table(ConstantTable2.ConstantHashValue(2), column)
        ' Truncates the count toward zero and drops its sign. For example, -3.7 becomes Fix(3.7) =
        ' 3, and 2.9 becomes Abs(Fix(-2.9)) = 2. The result is written back, so the caller's table
        ' changes.
        countValue = Abs(Fix(-countValue))
        table(ConstantTable2.ConstantHashValue(2), column) = countValue
        scaledValue = table(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Count's position matches the table row that LoadRowValues normalizes, if
    ''' ConstantHashValue(2) is 2.
    ''' </summary>
    Private Enum ParameterField As Integer
        Slot0 = 0
        Slot1 = 1
        Count = 2
        Slot3 = 3
        Slot4 = 4
        Pressure0 = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
    End Enum

#End Region

End Module
