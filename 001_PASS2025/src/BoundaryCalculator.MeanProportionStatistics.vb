' Computes test statistics as standardized differences: a two-group mean contrast, one-sample
' proportion Z-scores with an optional margin, two-sample proportion Z-scores with optional
' zero-cell adjustment, continuity correction and margin, and a two-group event-rate contrast from
' survival records cut at a given time. Each function tallies its input arrays itself, reading
' indices 1 through the given count, then derives estimates and a standard error and returns the
' statistic boxed as Object. When a count or standard error fails its guard, each function returns
' ConstantTable2.ConstantKeyValue(9) instead of a ratio, so callers must treat that value as the
' no-result marker. The functions share no state, and only EstimateSurvivalDifference writes back
' to its arguments, namely its two event totals.
Imports System.Math

Partial Friend Module BoundaryCalculator

    ''' <summary>
    ''' Both arrays are read from index 1 up to their counts, so each needs an upper bound of at
    ''' least iN1 or iN2; element 0 is never read.
    ''' </summary>
    Public Function CalculateSplitStatistic(ByRef iN1 As Integer, ByRef iN2 As Integer, ByRef dX1() As Double, _
              ByRef dX2() As Double, ByRef iSides As Integer, ByRef dDelta As Double) As Object

        'Purpose:   Obtains the standardized difference of two group means, shifted by dDelta
        'Outputs:   dStat (return)

        Dim i As Integer
        Dim dStat As Double, dMean2 As Double, dSE As Double
        ' The sums start from ConstantKeyValue(5) rather than a literal, and dSum2 is seeded the
        ' same way below, so both groups start from the same base.
        Dim dSum1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dSum2 As Double, dMean1 As Double

        For i = 1 To iN1
            dSum1 = dSum1 + dX1(i)
        Next i
        dSum2 = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To iN2
            dSum2 = dSum2 + dX2(i)
        Next i

        ' Both counts must be positive before dividing. If either is zero or negative, its loop
        ' above ran no iterations and the result is the ConstantKeyValue(9) marker.
        If iN1 > 0 And iN2 > 0 Then
            dMean1 = dSum1 / iN1
            dMean2 = dSum2 / iN2
            ' The standard error uses each group's mean in place of its variance. A negative value
            ' under the root gives NaN, and NaN fails the greater-than test below, which sends the
            ' result to the marker.
            dSE = Sqrt(dMean1 / iN1 + dMean2 / iN2)
            If dSE > ConstantTable2.ConstantKeyValue(5) Then
                dStat = (dMean1 - dMean2) / dSE
                ' iSides = 1 adds dDelta to the mean difference, and every other value, including
                ' 0 and 2, subtracts it. Example: means 5 and 3, dSE 2 and dDelta 1 give (5-3+1)/2
                ' = 1.5 for iSides = 1 and (5-3-1)/2 = 0.5 otherwise.
                Select Case iSides
                    Case 1
                        dStat = (dMean1 - dMean2 + dDelta) / dSE
                    Case Else
                        dStat = (dMean1 - dMean2 - dDelta) / dSE
                End Select
            Else
                dStat = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            dStat = ConstantTable2.ConstantKeyValue(9)
        End If

        'Return
        CalculateSplitStatistic = dStat

    End Function

    ''' <summary>
    ''' Treats dX as binary outcomes: an element equal to ConstantKeyValue(5) counts as a failure,
    ''' and any other value counts as a success.
    ''' </summary>
    Public Function CalculateProportionZScore(ByRef [iN] As Integer, ByRef dX() As Double, ByRef dP0 As Double) As Object

        'Purpose:   Obtains the Z-Score of an observed proportion against dP0
        'Outputs:   dStat (return)

        Dim i As Integer
        Dim dFail As Double, dPHat As Double, dSE As Double
        Dim dStat As Double
        Dim dSucc As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dN As Double

        ' Each tally starts at ConstantKeyValue(5) and grows by ConstantKeyValue(0) per element,
        ' so dN depends on those table values as well as on iN.
        dFail = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To [iN]
            If dX(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail = dFail + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc = dSucc + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dN = dSucc + dFail
        ' When dN is not above ConstantKeyValue(8), dPHat and dSE keep the zero they get from Dim,
        ' and the test on dSE below decides whether the marker is returned.
        If dN > ConstantTable2.ConstantKeyValue(8) Then
            dPHat = dSucc / dN
            ' The standard error is built from the hypothesised dP0 and dN, not from the observed
            ' dPHat. A dP0 that makes the product under the root non-positive gives a zero or NaN
            ' standard error, and the marker is returned.
            dSE = Sqrt(dP0 * (ConstantTable2.ConstantKeyValue(0) - dP0) / dN)
        End If
        If dSE > ConstantTable2.ConstantKeyValue(5) Then
            dStat = (dPHat - dP0) / dSE
        Else
            dStat = ConstantTable2.ConstantKeyValue(9)
        End If

        'Return
        CalculateProportionZScore = dStat

    End Function

    ''' <summary>
    ''' Uses the same tallies and standard error as CalculateProportionZScore; it differs only in
    ''' shifting the numerator by dMargin, in a direction set by iSides.
    ''' </summary>
    Public Function CalculateOneSidedStatistic(ByRef [iN] As Integer, ByRef dX() As Double, ByRef dP0 As Double, _
              ByRef iSides As Integer, ByRef dMargin As Double) As Object

        'Purpose:   Obtains the Z-Score of an observed proportion against dP0 shifted by dMargin
        'Outputs:   dStat (return)

        Dim i As Integer
        Dim dFail As Double, dPHat As Double, dSE As Double
        Dim dStat As Double
        Dim dSucc As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dN As Double

        dFail = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To [iN]
            If dX(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail = dFail + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc = dSucc + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dN = dSucc + dFail
        ' This is the same guard as in CalculateProportionZScore: when dN is not above
        ' ConstantKeyValue(8), dSE keeps its zero default and the test below decides the result.
        If dN > ConstantTable2.ConstantKeyValue(8) Then
            dPHat = dSucc / dN
            dSE = Sqrt(dP0 * (ConstantTable2.ConstantKeyValue(0) - dP0) / dN)
        End If
        If dSE > ConstantTable2.ConstantKeyValue(5) Then
            ' iSides = 1 subtracts dMargin and any other value adds it; CalculateTwoSidedStatistic
            ' uses the opposite pairing. Example: dPHat 0.6, dP0 0.5, dMargin 0.05 and dSE 0.05
            ' give (0.6-0.5-0.05)/0.05 = 1 for iSides = 1, and 3 otherwise.
            Select Case iSides
                Case 1
                    dStat = (dPHat - dP0 - dMargin) / dSE
                Case Else
                    dStat = (dPHat - dP0 + dMargin) / dSE
            End Select
        Else
            dStat = ConstantTable2.ConstantKeyValue(9)
        End If

        'Return
        CalculateOneSidedStatistic = dStat

    End Function

    ''' <summary>
    ''' Matches CalculateOneSidedStatistic except that the margin signs are swapped, so for the same
    ''' inputs the two functions return each other's iSides = 1 and iSides &lt;&gt; 1 results.
    ''' </summary>
    Public Function CalculateTwoSidedStatistic(ByRef [iN] As Integer, ByRef dX() As Double, ByRef dP0 As Double, _
              ByRef iSides As Integer, ByRef dMargin As Double) As Object

        'Purpose:   Obtains the Z-Score of an observed proportion against dP0 shifted by dMargin
        'Outputs:   dStat (return)

        Dim i As Integer
        Dim dFail As Double, dPHat As Double, dSE As Double
        Dim dStat As Double
        Dim dSucc As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dN As Double

        dFail = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To [iN]
            If dX(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail = dFail + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc = dSucc + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dN = dSucc + dFail
        If dN > ConstantTable2.ConstantKeyValue(8) Then
            dPHat = dSucc / dN
            dSE = Sqrt(dP0 * (ConstantTable2.ConstantKeyValue(0) - dP0) / dN)
        End If
        If dSE > ConstantTable2.ConstantKeyValue(5) Then
            ' iSides = 1 adds dMargin, and any other value subtracts it.
            Select Case iSides
                Case 1
                    dStat = (dPHat - dP0 + dMargin) / dSE
                Case Else
                    dStat = (dPHat - dP0 - dMargin) / dSE
            End Select
        Else
            dStat = ConstantTable2.ConstantKeyValue(9)
        End If

        'Return
        CalculateTwoSidedStatistic = dStat

    End Function

    ''' <summary>
    ''' Counts successes and failures per group, optionally adjusts the tallies, then forms a
    ''' Z-score for dP1 - dP2 with a pooled or unpooled standard error and an optional continuity
    ''' correction. Every derived value is computed before any guard, so the guards decide only
    ''' which value is returned.
    ''' </summary>
    Public Function CalculateIntervalEstimate(ByRef iVarianceType As Integer, ByRef iUncorrected As Integer, _
              ByRef iZeroAdjust As Integer, ByRef dAdjust As Double, ByRef iN1 As Integer, ByRef iN2 As Integer, _
              ByRef dX1() As Double, ByRef dX2() As Double, ByRef iSides As Integer) As Object

        'Purpose:   Obtains the Z-Score for the difference of two proportions
        'Inputs:    iVarianceType (0 = pooled variance), iUncorrected (1 = no continuity correction),
        '           iZeroAdjust (1 = replace empty cells, 2 = add to all cells), dAdjust
        'Outputs:   dStat (return)

        Dim dPooledP As Double, dP1 As Double, dP2 As Double, dPooledSE As Double
        Dim dN2 As Double, dCorrection As Double, dUnpooledSE As Double
        Dim i As Integer
        Dim dStat As Double
        Dim dSucc1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dFail1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dSucc2 As Double, dFail2 As Double, dN1 As Double

        ' An element equal to ConstantKeyValue(5) is a failure and anything else is a success;
        ' each tally starts at ConstantKeyValue(5) and grows by ConstantKeyValue(0).
        For i = 1 To iN1
            If dX1(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail1 = dFail1 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc1 = dSucc1 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dSucc2 = ConstantTable2.ConstantKeyValue(5)
        dFail2 = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To iN2
            If dX2(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail2 = dFail2 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc2 = dSucc2 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i

        ' Case 1 replaces with dAdjust only a tally that still equals its starting value. Case 2
        ' adds dAdjust to all four tallies, and any other iZeroAdjust leaves them as counted.
        ' Because dN1 and dN2 are summed from the adjusted tallies, Case 2 with dAdjust = 0.5
        ' enlarges each group size by 1 and moves both proportions.
        Select Case iZeroAdjust
            Case 1
                If dSucc1 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc1 = dAdjust
                End If
                If dFail1 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail1 = dAdjust
                End If
                If dSucc2 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc2 = dAdjust
                End If
                If dFail2 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail2 = dAdjust
                End If
            Case 2
                dSucc1 = dSucc1 + dAdjust
                dFail1 = dFail1 + dAdjust
                dSucc2 = dSucc2 + dAdjust
                dFail2 = dFail2 + dAdjust
        End Select

        ' Double division does not throw, so an empty total below yields NaN or infinity instead
        ' of an error. A NaN standard error fails the greater-than comparison in the guards, which
        ' then return the marker.
        dN1 = dSucc1 + dFail1
        dN2 = dSucc2 + dFail2
        ' The pooled proportion puts both groups' successes over the combined size, and the pooled
        ' standard error applies that single proportion's variance term to each group size. The
        ' unpooled standard error below uses each group's own proportion instead.
        dPooledP = (dSucc1 + dSucc2) / (dN1 + dN2)
        dPooledSE = Sqrt(dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN1 + _
                         dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN2)
        dP1 = dSucc1 / dN1
        dP2 = dSucc2 / dN2
        dUnpooledSE = Sqrt(dP1 * (ConstantTable2.ConstantKeyValue(0) - dP1) / dN1 + _
                           dP2 * (ConstantTable2.ConstantKeyValue(0) - dP2) / dN2)
        ' The continuity correction scales with the reciprocal group sizes, so it shrinks as
        ' either group grows. It enters the numerator only when iUncorrected is not 1.
        dCorrection = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / dN1 + ConstantTable2.ConstantKeyValue(0) / dN2)

        ' iUncorrected = 1 skips the correction. iVarianceType = 0 selects the pooled standard
        ' error, and any other value selects the unpooled one. All four branches apply the same
        ' size guard: the combined size must not be below ConstantKeyValue(51) and neither group
        ' size may be below ConstantKeyValue(0), otherwise the marker is returned.
        If iUncorrected = 1 Then
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    dStat = (dP1 - dP2) / dPooledSE
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    dStat = (dP1 - dP2) / dUnpooledSE
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        Else
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' iSides = 1 adds the correction and 2 subtracts it. Any other value takes the
                    ' sign from the data, adding the correction when dP1 - dP2 is below
                    ' ConstantKeyValue(5) and subtracting it otherwise. Example: difference 0.1,
                    ' correction 0.02 and SE 0.04 give 3 for iSides 1 and 2 for iSides 2.
                    Select Case iSides
                        Case 1
                            dStat = (dP1 - dP2 + dCorrection) / dPooledSE
                        Case 2
                            dStat = (dP1 - dP2 - dCorrection) / dPooledSE
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dPooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dPooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' The sign rules match the pooled branch, divided by the unpooled standard
                    ' error.
                    Select Case iSides
                        Case 1
                            dStat = (dP1 - dP2 + dCorrection) / dUnpooledSE
                        Case 2
                            dStat = (dP1 - dP2 - dCorrection) / dUnpooledSE
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dUnpooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dUnpooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        End If

        'Return
        CalculateIntervalEstimate = dStat

    End Function

    ''' <summary>
    ''' Follows CalculateIntervalEstimate through tallying, zero adjustment, proportions, both
    ''' standard errors, the correction and the size guard. It then also shifts the difference by
    ''' dMargin, with iBound choosing the margin's sign.
    ''' </summary>
    Public Function CalculateBoundedEstimate(ByRef iVarianceType As Integer, ByRef iUncorrected As Integer, _
              ByRef iZeroAdjust As Integer, ByRef dAdjust As Double, ByRef iN1 As Integer, ByRef iN2 As Integer, _
              ByRef dX1() As Double, ByRef dX2() As Double, ByRef iSides As Integer, ByRef iBound As Integer, _
              ByRef dMargin As Double) As Object

        'Purpose:   Obtains the Z-Score for the difference of two proportions against a margin
        'Inputs:    iVarianceType (0 = pooled variance), iUncorrected (1 = no continuity correction),
        '           iZeroAdjust (1 = replace empty cells, 2 = add to all cells), dAdjust, iBound, dMargin
        'Outputs:   dStat (return)

        Dim dPooledP As Double, dP1 As Double, dP2 As Double, dPooledSE As Double
        Dim dN2 As Double, dCorrection As Double, dUnpooledSE As Double
        Dim i As Integer
        Dim dStat As Double
        Dim dSucc1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dFail1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dSucc2 As Double, dFail2 As Double, dN1 As Double

        For i = 1 To iN1
            If dX1(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail1 = dFail1 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc1 = dSucc1 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dSucc2 = ConstantTable2.ConstantKeyValue(5)
        dFail2 = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To iN2
            If dX2(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail2 = dFail2 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc2 = dSucc2 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i

        ' Zero-cell handling matches CalculateIntervalEstimate: Case 1 fills only tallies still at
        ' their starting value, and Case 2 adds dAdjust to all four.
        Select Case iZeroAdjust
            Case 1
                If dSucc1 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc1 = dAdjust
                End If
                If dFail1 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail1 = dAdjust
                End If
                If dSucc2 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc2 = dAdjust
                End If
                If dFail2 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail2 = dAdjust
                End If
            Case 2
                dSucc1 = dSucc1 + dAdjust
                dFail1 = dFail1 + dAdjust
                dSucc2 = dSucc2 + dAdjust
                dFail2 = dFail2 + dAdjust
        End Select

        dN1 = dSucc1 + dFail1
        dN2 = dSucc2 + dFail2
        dPooledP = (dSucc1 + dSucc2) / (dN1 + dN2)
        dPooledSE = Sqrt(dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN1 + _
                         dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN2)
        dP1 = dSucc1 / dN1
        dP2 = dSucc2 / dN2
        dUnpooledSE = Sqrt(dP1 * (ConstantTable2.ConstantKeyValue(0) - dP1) / dN1 + _
                           dP2 * (ConstantTable2.ConstantKeyValue(0) - dP2) / dN2)
        dCorrection = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / dN1 + ConstantTable2.ConstantKeyValue(0) / dN2)

        If iUncorrected = 1 Then
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' Without correction, iBound = 1 subtracts dMargin and any other value adds
                    ' it; iSides plays no part in this branch.
                    Select Case iBound
                        Case 1
                            dStat = (dP1 - dP2 - dMargin) / dPooledSE
                        Case Else
                            dStat = (dP1 - dP2 + dMargin) / dPooledSE
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    Select Case iBound
                        Case 1
                            dStat = (dP1 - dP2 - dMargin) / dUnpooledSE
                        Case Else
                            dStat = (dP1 - dP2 + dMargin) / dUnpooledSE
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        Else
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' With correction, iSides chooses the correction sign (1 adds, 2 subtracts)
                    ' and iBound chooses the margin sign (1 subtracts, otherwise adds). Example:
                    ' difference 0.1, correction 0.02, margin 0.05 and SE 0.05 with iSides 1 and
                    ' iBound 1 give (0.1+0.02-0.05)/0.05 = 1.4.
                    Select Case iSides
                        Case 1
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 + dCorrection - dMargin) / dPooledSE
                                Case Else
                                    dStat = (dP1 - dP2 + dCorrection + dMargin) / dPooledSE
                            End Select
                        Case 2
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 - dCorrection - dMargin) / dPooledSE
                                Case Else
                                    dStat = (dP1 - dP2 - dCorrection + dMargin) / dPooledSE
                            End Select
                        ' For any other iSides, the numerator is the corrected difference alone,
                        ' with the correction sign taken from dP1 - dP2 as in
                        ' CalculateIntervalEstimate.
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dPooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dPooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' This is the unpooled counterpart of the branch above, with the same iSides
                    ' and iBound sign rules.
                    Select Case iSides
                        Case 1
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 + dCorrection - dMargin) / dUnpooledSE
                                Case Else
                                    dStat = (dP1 - dP2 + dCorrection + dMargin) / dUnpooledSE
                            End Select
                        Case 2
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 - dCorrection - dMargin) / dUnpooledSE
                                Case Else
                                    dStat = (dP1 - dP2 - dCorrection + dMargin) / dUnpooledSE
                            End Select
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dUnpooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dUnpooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        End If

        'Return
        CalculateBoundedEstimate = dStat

    End Function

    ''' <summary>
    ''' Performs the same computation as CalculateBoundedEstimate with every margin sign reversed:
    ''' iBound = 1 adds dMargin and other values subtract it, in both the uncorrected and corrected
    ''' branches. The correction signs and the guards are unchanged.
    ''' </summary>
    Public Function CalculateBoundedEstimateAlt(ByRef iVarianceType As Integer, ByRef iUncorrected As Integer, _
              ByRef iZeroAdjust As Integer, ByRef dAdjust As Double, ByRef iN1 As Integer, ByRef iN2 As Integer, _
              ByRef dX1() As Double, ByRef dX2() As Double, ByRef iSides As Integer, ByRef iBound As Integer, _
              ByRef dMargin As Double) As Object

        'Purpose:   Obtains the Z-Score for the difference of two proportions against a margin
        '           applied in the opposite direction
        'Inputs:    iVarianceType (0 = pooled variance), iUncorrected (1 = no continuity correction),
        '           iZeroAdjust (1 = replace empty cells, 2 = add to all cells), dAdjust, iBound, dMargin
        'Outputs:   dStat (return)

        Dim dPooledP As Double, dP1 As Double, dP2 As Double, dPooledSE As Double
        Dim dN2 As Double, dCorrection As Double, dUnpooledSE As Double
        Dim i As Integer
        Dim dStat As Double
        Dim dSucc1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dFail1 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dSucc2 As Double, dFail2 As Double, dN1 As Double

        For i = 1 To iN1
            If dX1(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail1 = dFail1 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc1 = dSucc1 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i
        dSucc2 = ConstantTable2.ConstantKeyValue(5)
        dFail2 = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To iN2
            If dX2(i) = ConstantTable2.ConstantKeyValue(5) Then
                dFail2 = dFail2 + ConstantTable2.ConstantKeyValue(0)
            Else
                dSucc2 = dSucc2 + ConstantTable2.ConstantKeyValue(0)
            End If
        Next i

        ' The tallies and zero-cell adjustment here are identical to the two functions above.
        Select Case iZeroAdjust
            Case 1
                If dSucc1 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc1 = dAdjust
                End If
                If dFail1 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail1 = dAdjust
                End If
                If dSucc2 = ConstantTable2.ConstantKeyValue(5) Then
                    dSucc2 = dAdjust
                End If
                If dFail2 = ConstantTable2.ConstantKeyValue(5) Then
                    dFail2 = dAdjust
                End If
            Case 2
                dSucc1 = dSucc1 + dAdjust
                dFail1 = dFail1 + dAdjust
                dSucc2 = dSucc2 + dAdjust
                dFail2 = dFail2 + dAdjust
        End Select

        dN1 = dSucc1 + dFail1
        dN2 = dSucc2 + dFail2
        dPooledP = (dSucc1 + dSucc2) / (dN1 + dN2)
        dPooledSE = Sqrt(dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN1 + _
                         dPooledP * (ConstantTable2.ConstantKeyValue(0) - dPooledP) / dN2)
        dP1 = dSucc1 / dN1
        dP2 = dSucc2 / dN2
        dUnpooledSE = Sqrt(dP1 * (ConstantTable2.ConstantKeyValue(0) - dP1) / dN1 + _
                           dP2 * (ConstantTable2.ConstantKeyValue(0) - dP2) / dN2)
        dCorrection = ConstantTable2.ConstantKeyValue(11) * (ConstantTable2.ConstantKeyValue(0) / dN1 + ConstantTable2.ConstantKeyValue(0) / dN2)

        If iUncorrected = 1 Then
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' For the same inputs, each result here equals the CalculateBoundedEstimate
                    ' result for the other iBound choice, since only the margin's sign is swapped.
                    Select Case iBound
                        Case 1
                            dStat = (dP1 - dP2 + dMargin) / dPooledSE
                        Case Else
                            dStat = (dP1 - dP2 - dMargin) / dPooledSE
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    Select Case iBound
                        Case 1
                            dStat = (dP1 - dP2 + dMargin) / dUnpooledSE
                        Case Else
                            dStat = (dP1 - dP2 - dMargin) / dUnpooledSE
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        Else
            If iVarianceType = 0 Then
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dPooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' Example: difference 0.1, correction 0.02, margin 0.05 and SE 0.05 with
                    ' iSides 1 and iBound 1 give (0.1+0.02+0.05)/0.05 = 3.4, against 1.4 from
                    ' CalculateBoundedEstimate.
                    Select Case iSides
                        Case 1
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 + dCorrection + dMargin) / dPooledSE
                                Case Else
                                    dStat = (dP1 - dP2 + dCorrection - dMargin) / dPooledSE
                            End Select
                        Case 2
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 - dCorrection + dMargin) / dPooledSE
                                Case Else
                                    dStat = (dP1 - dP2 - dCorrection - dMargin) / dPooledSE
                            End Select
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dPooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dPooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                If dN1 + dN2 < ConstantTable2.ConstantKeyValue(51) Or dN1 < ConstantTable2.ConstantKeyValue(0) Or dN2 < ConstantTable2.ConstantKeyValue(0) Then
                    dStat = ConstantTable2.ConstantKeyValue(9)
                ElseIf dUnpooledSE > ConstantTable2.ConstantKeyValue(5) Then
                    ' This is the unpooled counterpart, with the same reversed margin signs.
                    Select Case iSides
                        Case 1
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 + dCorrection + dMargin) / dUnpooledSE
                                Case Else
                                    dStat = (dP1 - dP2 + dCorrection - dMargin) / dUnpooledSE
                            End Select
                        Case 2
                            Select Case iBound
                                Case 1
                                    dStat = (dP1 - dP2 - dCorrection + dMargin) / dUnpooledSE
                                Case Else
                                    dStat = (dP1 - dP2 - dCorrection - dMargin) / dUnpooledSE
                            End Select
                        Case Else
                            If dP1 - dP2 < ConstantTable2.ConstantKeyValue(5) Then
                                dStat = (dP1 - dP2 + dCorrection) / dUnpooledSE
                            Else
                                dStat = (dP1 - dP2 - dCorrection) / dUnpooledSE
                            End If
                    End Select
                Else
                    dStat = ConstantTable2.ConstantKeyValue(9)
                End If
            End If
        End If

        'Return
        CalculateBoundedEstimateAlt = dStat

    End Function

    ''' <summary>
    ''' Summarises each group's survival records up to the cut-off time dTimes(iTimeIndex) as events
    ''' over exposure time. It then returns the difference of the two rates over the square root of
    ''' the sum of their variances, and passes the event counts back through dEvents1 and dEvents2.
    ''' </summary>
    Public Function EstimateSurvivalDifference(ByRef iN1 As Integer, ByRef iN2 As Integer, _
              ByRef udtGroup1() As PowerTypes.SurvivalHazardType, ByRef udtGroup2() As PowerTypes.SurvivalHazardType, _
              ByRef iTimeIndex As Integer, ByRef dTimes() As Double, ByRef iMethod As Integer, _
              ByRef dEvents1 As Double, ByRef dEvents2 As Double) As Object

        'Purpose:   Obtains the Z-Score for the difference of two event rates up to a cut-off time
        'Outputs:   dStat (return), dEvents1, dEvents2 (events observed before the cut-off)

        Dim i As Integer, iAtRisk1 As Integer, iAtRisk2 As Integer, iEvents1 As Integer, iEvents2 As Integer
        Dim dExposure1 As Double, dExposure2 As Double, dVar1 As Double, dVar2 As Double
        ' dTimes must have an element at iTimeIndex; the cut-off is read once and used for both
        ' groups.
        Dim dCutTime As Double = dTimes(iTimeIndex)
        Dim dRate1 As Double, dRate2 As Double, dStat As Double

        For i = 1 To iN1
            ' Only records that start before the cut-off contribute. A record that ends before the
            ' cut-off adds its full SurvTime and its Event1Censor0 value; one that ends at or
            ' after it adds only the time from start to cut-off and no event. Example with cut-off
            ' 10: start 2 with SurvTime 3 ends at 5 and adds 3 plus its event flag, while start 8
            ' with SurvTime 5 ends at 13 and adds 2 with no event.
            If udtGroup1(i).StartTime < dCutTime Then
                iAtRisk1 = iAtRisk1 + 1
                If udtGroup1(i).StartTime + udtGroup1(i).SurvTime < dCutTime Then
                    dExposure1 = dExposure1 + udtGroup1(i).SurvTime
                    ' Event1Censor0 is added as it stands, so whatever value the field holds
                    ' enters the event total.
                    iEvents1 = iEvents1 + udtGroup1(i).Event1Censor0
                Else
                    dExposure1 = dExposure1 + (dCutTime - udtGroup1(i).StartTime)
                    iEvents1 = iEvents1 + 0
                End If
            End If
        Next i

        ' Group 2 is summarised by the same rules against the same cut-off.
        For i = 1 To iN2
            If udtGroup2(i).StartTime < dCutTime Then
                iAtRisk2 = iAtRisk2 + 1
                If udtGroup2(i).StartTime + udtGroup2(i).SurvTime < dCutTime Then
                    dExposure2 = dExposure2 + udtGroup2(i).SurvTime
                    iEvents2 = iEvents2 + udtGroup2(i).Event1Censor0
                Else
                    dExposure2 = dExposure2 + (dCutTime - udtGroup2(i).StartTime)
                    iEvents2 = iEvents2 + 0
                End If
            End If
        Next i

        ' Each rate is events per unit of exposure, and its variance is events over exposure
        ' squared. Example: 4 events over 20 time units give a rate of 0.2 and a variance of 0.01.
        ' Without exposure above ConstantKeyValue(5), the rate is set to the marker value and the
        ' variance keeps its Dim default of zero.
        If dExposure1 > ConstantTable2.ConstantKeyValue(5) Then
            dRate1 = iEvents1 / dExposure1
            dVar1 = iEvents1 / (dExposure1 * dExposure1)
        Else
            dRate1 = ConstantTable2.ConstantKeyValue(9)
        End If
        If dExposure2 > ConstantTable2.ConstantKeyValue(5) Then
            dRate2 = iEvents2 / dExposure2
            dVar2 = iEvents2 / (dExposure2 * dExposure2)
        Else
            dRate2 = ConstantTable2.ConstantKeyValue(9)
        End If
        ' The event totals are written back to the ByRef arguments before the guard, so callers
        ' receive them even when the statistic is the marker.
        dEvents1 = iEvents1
        dEvents2 = iEvents2

        ' Or lets the statistic be formed when just one variance is positive; a group with
        ' exposure but no events then contributes a rate and variance of zero. Example: rates 0.2
        ' and 0 with variances 0.01 and 0 give 0.2/0.1 = 2.
        If dVar1 > ConstantTable2.ConstantKeyValue(5) Or dVar2 > ConstantTable2.ConstantKeyValue(5) Then
            dStat = (dRate1 - dRate2) / Sqrt(dVar1 + dVar2)
        Else
            dStat = ConstantTable2.ConstantKeyValue(9)
        End If

        'Return
        EstimateSurvivalDifference = dStat

    End Function

End Module
