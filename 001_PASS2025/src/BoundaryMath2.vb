' Computes bounds around an estimate, turns them into a two-sided or one-sided interval with its
' width, and loads one row of a value table into separate survival-design variables.
' ApplyBoundaryStep picks the tail split from the interval type, calls ComputeBoundaryPair, and
' copies the clamped bounds into the result. LoadSurvivalRow stands apart: it only reads the table
' and resets loop state.
Option Explicit On

Module BoundaryMath2
    ''' <summary>
    ''' Bounds are estimate ± z·se. The se comes from a variance ratio, scaled by (KeyValue(0) −
    ''' estimate²), and z comes from the normal quantile at alpha divided by KeyValue(8). Both
    ''' bounds are then clamped to the range KeyValue(49) to KeyValue(0).
    ''' </summary>
    Public Sub ComputeBoundaryPair(ByVal sampleSize As Double, ByVal estimate As Double, ByVal proportion As Double, ByVal alpha As Double, ByRef lower As Double, ByRef upper As Double)
        Dim se As Double
        Dim halfAlpha As Double
        Dim z As Double
        Dim numer As Double
        Dim denom As Double
        Dim pq As Double

        ' Each If(...) turns a comparison into 0 or 1, and the test fires when that flag equals
        ' HashValue(0). Any of these matches, an estimate equal to KeyValue(9), or a sampleSize
        ' below KeyValue(0) returns the same floor and ceiling the clamps below use, instead of
        ' computing.
        If estimate = ConstantTable2.ConstantKeyValue(9) Or If(estimate >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Or If(estimate <= ConstantTable2.ConstantKeyValue(49), 0, 1) = ConstantTable2.ConstantHashValue(0) Or sampleSize < ConstantTable2.ConstantKeyValue(0) Then
            lower = ConstantTable2.ConstantKeyValue(49)
            upper = ConstantTable2.ConstantKeyValue(0)
            Return
        End If

        pq = proportion * (ConstantTable2.ConstantKeyValue(0) - proportion)

        numer = estimate * estimate + ConstantTable2.ConstantKeyValue(8) * pq * (ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(51) * estimate * estimate)
        ' When denom does not exceed KeyValue(5), se falls back to KeyValue(0) rather than
        ' dividing. Otherwise Math.Abs keeps Sqrt defined even if numer/denom comes out negative.
        denom = ConstantTable2.ConstantKeyValue(50) * sampleSize * pq
        If denom > ConstantTable2.ConstantKeyValue(5) Then
            se = Math.Sqrt(Math.Abs(numer / denom))
        Else
            se = ConstantTable2.ConstantKeyValue(0)
        End If
        se *= ConstantTable2.ConstantKeyValue(0) - estimate * estimate

        halfAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        ' Abs gives the same z whichever tail the quantile returns, so the two bounds sit
        ' symmetrically about the estimate before clamping.
        z = Math.Abs(ApproximationMath.StandardNormalQuantile(halfAlpha))
        lower = estimate - z * se
        upper = estimate + z * se
        If lower < ConstantTable2.ConstantKeyValue(49) Then lower = ConstantTable2.ConstantKeyValue(49)
        If upper > ConstantTable2.ConstantKeyValue(0) Then upper = ConstantTable2.ConstantKeyValue(0)
    End Sub

    ''' <summary>
    ''' intervalType 0 gives a two-sided interval, 1 an upper bound and 2 a lower bound. Any other
    ''' value returns at once and leaves width and result unchanged.
    ''' </summary>
    Public Sub ApplyBoundaryStep(ByRef width As Double, ByRef confidence As Double, ByRef sampleSize As Double, ByRef estimate As Double, ByRef proportion As Double, ByRef intervalType As Integer, ByRef result As ConfidenceLimitCalc.ConfidenceResult)
        Dim upper As Double
        Dim lower As Double
        Dim alpha As Double

        Select Case intervalType
            Case 0
                alpha = ConstantTable2.ConstantKeyValue(0) - confidence
                ComputeBoundaryPair(sampleSize, estimate, proportion, alpha, lower, upper)
                width = upper - lower
                result.Upper = upper
                result.Lower = lower
            Case 1
                ' The factor KeyValue(8) here cancels the division by KeyValue(8) inside
                ' ComputeBoundaryPair, so a one-sided bound uses the quantile at (KeyValue(0) −
                ' confidence) itself.
                alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - confidence)
                ComputeBoundaryPair(sampleSize, estimate, proportion, alpha, lower, upper)
                ' Width runs from the estimate to the single reported bound. For example, estimate
                ' 0.5 and upper 0.7 give 0.2. The open side is reported as the clamp floor or
                ' ceiling.
                width = upper - estimate
                result.Upper = upper
                result.Lower = ConstantTable2.ConstantKeyValue(49)
            Case 2
                alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - confidence)
                ComputeBoundaryPair(sampleSize, estimate, proportion, alpha, lower, upper)
                width = estimate - lower
                result.Upper = ConstantTable2.ConstantKeyValue(0)
                result.Lower = lower
            Case Else
                Return
        End Select
    End Sub

    ''' <summary>
    ''' values is indexed (field, row), with field positions taken from ConstantHashValue. finish
    ''' and iter restart at HashValue(0), sampleSize is raised to at least KeyValue(0), and both old
    ''' values reset to KeyValue(9) so a following loop starts fresh.
    ''' </summary>
    Public Sub LoadSurvivalRow(ByRef finish As Integer, ByRef iter As Integer, ByRef row As Integer, ByRef old1 As Double, ByRef old2 As Double, ByRef power As Double, ByRef alpha As Double, ByRef sampleSize As Double, ByRef accrualTime As Double, ByRef followUpTime As Double, ByRef values(,) As Double)
        finish = ConstantTable2.ConstantHashValue(0)
        iter = ConstantTable2.ConstantHashValue(0)
        power = values(ConstantTable2.ConstantHashValue(1), row)
        alpha = values(ConstantTable2.ConstantHashValue(2), row)
        sampleSize = values(ConstantTable2.ConstantHashValue(12), row)
        accrualTime = values(ConstantTable2.ConstantHashValue(7), row)
        followUpTime = values(ConstantTable2.ConstantHashValue(15), row)
        If sampleSize < ConstantTable2.ConstantKeyValue(0) Then sampleSize = ConstantTable2.ConstantKeyValue(0)
        old1 = ConstantTable2.ConstantKeyValue(9)
        old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
