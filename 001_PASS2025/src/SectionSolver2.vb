' Normal-approximation sizing for a two-group comparison, with `System.Math` imported so `Sqrt`,
' `Abs` and `Int` need no prefix. `LoadRowValues` turns one column of the input grid into alpha,
' the two group sizes and their ratio according to `UseR`. `SolveForParameter` then derives power,
' the group sizes or the difference from the others. `RemoveZeroEntries` compacts three 1-based
' lists by dropping zero entries and shrinking their counts. When any list empties, it returns
' with a message.
Imports System.Math

Module SectionSolver2

    ''' <summary>
    ''' `solveFor` 1 yields power, 2 the sizes, any other value the difference. `TestType` 0 takes
    ''' the one-sided quantile of 1 − alpha, otherwise 1 − alpha/2. A zero variance makes the sought
    ''' value 0.
    ''' </summary>
    Private Sub SolveForParameter(ByRef solveFor As Integer, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, _
                                  ByRef delta As Double, ByRef variance As Double, ByRef alpha As Double, ByRef power As Double, _
                                  ByRef passTAD As PowerTypes.PassTADType)

        Dim denom As Double
        Dim numer As Double
        Dim totalN As Double
        Dim prop1 As Double
        Dim zValue As Double
        Dim nCalc As Double
        Dim zBeta As Double
        Dim zAlpha As Double

        Select Case solveFor
            Case 1
                If variance <> 0 Then
                    totalN = n1 + n2
                    prop1 = n1 / totalN
                    ' `totalN·(p − p²)` equals `n1·n2/totalN`. For n1 = n2 = 10, delta = 1 and
                    ' variance 1, this gives 5, so `zValue` is √5 ≈ 2.236.
                    numer = totalN * delta ^ 2 * (prop1 - prop1 ^ 2)
                    zValue = Sqrt(numer / variance)
                    If passTAD.TestType = 0 Then
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha)
                    Else
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha / 2.0)
                    End If
                    power = 1.0 - ApproximationMath.StandardNormalCdf(zValue - zAlpha)
                    Return
                End If
                power = 0

            Case 2
                If variance <> 0 Then
                    If passTAD.TestType = 0 Then
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha)
                    Else
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha / 2.0)
                    End If
                    zBeta = ApproximationMath.StandardNormalQuantile(1.0 - power)
                    If passTAD.UseR = 0 Then
                        nCalc = (zAlpha + zBeta) ^ 2 * variance / delta ^ 2
                        ' This solves 1/n1 + 1/n2 = 1/nCalc for n1 with n2 fixed. For nCalc = 5
                        ' and n2 = 20, n1 = 100/15 ≈ 6.67, rounded up to 7.
                        n1 = nCalc * n2 / (n2 - nCalc)
                        ' Abs(Int(-x)) rounds a positive x up: 12.3 becomes 13. An n2 not above
                        ' nCalc reaches the power with no n1, and n1 is 0 as for a zero variance.
                        n1 = If(n2 > nCalc, Abs(Int(-n1)), 0)
                        Return
                    End If
                    ' `ratio` is n2/n1. With ratio 2, prop1 is 1/3. The total, n1 and n2 are each
                    ' rounded up separately, so n1 + n2 can exceed `totalN`.
                    prop1 = 1.0 / (1.0 + ratio)
                    numer = (zAlpha + zBeta) ^ 2 * variance
                    denom = (prop1 - prop1 ^ 2) * delta ^ 2
                    totalN = Abs(Int(-numer / denom))
                    n1 = Abs(Int(-totalN / (1.0 + ratio)))
                    n2 = Abs(Int(-n1 * ratio))
                    Return
                End If
                n1 = 0
                ' n2 is cleared only when it would have been derived from the ratio; with `UseR` 0
                ' it is an input and is kept.
                If passTAD.UseR <> 0 Then
                    n2 = 0
                End If

            Case Else
                If variance <> 0 Then
                    totalN = n1 + n2
                    prop1 = n1 / totalN
                    If passTAD.TestType = 0 Then
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha)
                    Else
                        zAlpha = ApproximationMath.StandardNormalQuantile(1.0 - alpha / 2.0)
                    End If
                    zBeta = ApproximationMath.StandardNormalQuantile(1.0 - power)
                    numer = (zAlpha + zBeta) ^ 2 * variance
                    denom = (prop1 - prop1 ^ 2) * totalN
                    ' This inverts the power formula of case 1 for delta, with `totalN·(p − p²)`
                    ' in the denominator.
                    delta = Sqrt(numer / denom)
                    Return
                End If
                delta = 0
        End Select

    End Sub

    ''' <summary>
    ''' Row 1 is alpha, and rows 2 and 3 are read according to `UseR`: 0 gives two sizes, 1 gives n1
    ''' and a multiplier, 2 gives a total and group 1's percentage. For mode 2 with 50 and 30, n1 =
    ''' 15, n2 = 35 and ratio = 70/30 ≈ 2.33.
    ''' </summary>
    Private Sub LoadRowValues(ByRef column As Integer, ByRef row4Value As Integer, ByRef row5Value As Double, ByRef row6Value As Double, _
                              ByRef row7Value As Double, ByRef row8Value As Double, ByRef alpha As Double, ByRef n1 As Double, _
                              ByRef n2 As Double, ByRef ratio As Double, ByRef values As Double(,), ByRef confidence As Double, _
                              ByRef passTAD As PowerTypes.PassTADType)

        Dim useRMode As Integer

        alpha = values(1, column)
        useRMode = passTAD.UseR

        Select Case useRMode
            Case 0
                n1 = NumericHelpers.RoundHalfAway(values(2, column))
                If n1 < 1.0 Then
                    n1 = 1.0
                End If
                n2 = NumericHelpers.RoundHalfAway(values(3, column))
                ratio = values(3, column)
            Case 1
                n1 = NumericHelpers.RoundHalfAway(values(2, column))
                If n1 < 1.0 Then
                    n1 = 1.0
                End If
                n2 = Abs(NumericHelpers.RoundHalfAway(n1 * values(3, column)))
                ratio = values(3, column)
            Case 2
                n1 = Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(values(2, column)) * values(3, column) / 100.0))
                If n1 < 1.0 Then
                    n1 = 1.0
                End If
                n2 = Abs(NumericHelpers.RoundHalfAway(values(2, column)) - n1)
                ratio = (100.0 - values(3, column)) / values(3, column)
        End Select

        ' Each mode ends with n2 at least 1.
        If n2 < 1.0 Then
            n2 = 1.0
        End If
        ' `CInt` rounds to the nearest integer, with halves going to even.
        row4Value = CInt(values(4, column))
        row5Value = values(5, column)
        row6Value = values(6, column)
        row7Value = values(7, column)
        row8Value = values(8, column)
        confidence = 1.0 - alpha

    End Sub

    ''' <summary>
    ''' When `SolveFor` is 5, the first list is left alone.
    ''' </summary>
    Private Sub RemoveZeroEntries(ByRef passTAD As PowerTypes.PassTADType, ByRef count1 As Integer, ByRef values1 As Double(), _
                                  ByRef count2 As Integer, ByRef values2 As Double(), ByRef count3 As Integer, _
                                  ByRef values3 As Double(), ByRef message As String)

        Dim k As Integer
        Dim m As Integer
        Dim limit As Integer

        If passTAD.SolveFor <> 5 Then
            ' The bound is fixed at loop entry, so the `m > count1` test stops once the shrinking
            ' count falls below m. Stepping m back rechecks the slot that received the shifted
            ' value. For 3, 0, 0, 5, the list becomes 3, 5 with a count of 2.
            For m = 1 To CShort(count1)
                If m > count1 Then Exit For
                If values1(m) = 0 Then
                    For k = CInt(m + 1.0) To count1
                        values1(CInt(k - 1.0)) = values1(k)
                    Next
                    count1 = CInt(count1 - 1.0)
                    ' An emptied list returns at once, leaving that array unresized and any later
                    ' lists unprocessed.
                    If count1 = 0 Then
                        message = StringTable.GetString(2797648)
                        Return
                    End If
                    m = CInt(m - 1.0)
                End If
            Next
            ' `Preserve` keeps indices 0 to `count1`, dropping the duplicated tail left by the
            ' shifts.
            ReDim Preserve values1(count1)
        End If

        For m = 1 To CShort(count2)
            If m > count2 Then Exit For
            If values2(m) = 0 Then
                For k = CInt(m + 1.0) To count2
                    values2(CInt(k - 1.0)) = values2(k)
                Next
                count2 = CInt(count2 - 1.0)
                If count2 = 0 Then
                    message = StringTable.GetString(2797714)
                    Return
                End If
                m = CInt(m - 1.0)
            End If
        Next
        ReDim Preserve values2(count2)

        ' `limit` plays the same part as the `CShort` bounds above.
        limit = CShort(count3)
        For m = 1 To limit
            If m > count3 Then Exit For
            If values3(m) = 0 Then
                For k = m + 1 To count3
                    values3(k - 1) = values3(k)
                Next
                count3 = count3 - 1
                If count3 = 0 Then
                    message = StringTable.GetString(2797856)
                    Return
                End If
                m = m - 1
            End If
        Next
        ReDim Preserve values3(count3)

    End Sub

End Module
