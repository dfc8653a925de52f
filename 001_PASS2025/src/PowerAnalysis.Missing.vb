Partial Module PowerAnalysis

    ' The missing-data patterns BuildMissingPatternMatrices calls. Each fills PMi (the chance of
    ' a missing value at each time point, 1 to numTimes), Qi = 1 - PMi (the chance it is seen)
    ' and Qij (the chance a pair of time points is seen together). Under the independent pattern
    ' a pair is seen with probability Qi * Qj; under the monotone (dropout) pattern with the
    ' probability of the later time point. All outputs are allocated here.

    Private Sub FillPairMatrix(ByVal numTimes As Integer, ByRef qi() As Double, ByRef qij(,) As Double, ByVal monotone As Boolean)
        ReDim qij(numTimes, numTimes)
        For row As Integer = 1 To numTimes
            For col As Integer = 1 To numTimes
                If monotone Then
                    qij(row, col) = qi(Math.Max(row, col))
                ElseIf row = col Then
                    qij(row, col) = qi(row)
                Else
                    qij(row, col) = qi(row) * qi(col)
                End If
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' The missing proportion runs on a straight line through first at time 0 and last at time
    ''' 1; equal ends give the same proportion at every time point.
    ''' </summary>
    Private Sub FillLinearMissing(ByVal numTimes As Integer, ByRef times() As Double, ByRef first As Double, ByRef last As Double,
                                  ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double, ByVal monotone As Boolean)
        ReDim pmiModel(numTimes)
        ReDim pmi(numTimes), qi(numTimes)
        For j As Integer = 1 To numTimes
            If last = first Then
                pmiModel(j) = last
            Else
                pmiModel(j) = first + (last - first) * times(j)
            End If
            pmi(j) = pmiModel(j)
            qi(j) = 1.0 - pmi(j)
        Next j
        FillPairMatrix(numTimes, qi, qij, monotone)
    End Sub

    Private Sub ComputeLinearIndependentMissing(ByVal numTimes As Integer, ByRef times() As Double, ByRef first As Double, ByRef last As Double,
                                                ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        FillLinearMissing(numTimes, times, first, last, pmiModel, pmi, qi, qij, False)
    End Sub

    Private Sub ComputeLinearMonotoneMissing(ByVal numTimes As Integer, ByRef times() As Double, ByRef first As Double, ByRef last As Double,
                                             ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        FillLinearMissing(numTimes, times, first, last, pmiModel, pmi, qi, qij, True)
    End Sub

    ''' <summary>
    ''' Each time point takes the proportion at the first listed time at or after it; times after
    ''' the last listed time keep a proportion of 0.
    ''' </summary>
    Private Sub ComputeStepMissing(ByVal numTimes As Integer, ByRef proportions As SampleSizeCalc.GEEColumnOfDataType, ByRef listTimes As SampleSizeCalc.GEEColumnOfDataType,
                                   ByRef times() As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        ReDim pmiModel(numTimes)
        ReDim pmi(numTimes), qi(numTimes)
        For j As Integer = 1 To numTimes
            For k As Integer = 1 To listTimes.NumValues
                If times(j) <= listTimes.Values(k) OrElse k = listTimes.NumValues Then
                    pmi(j) = proportions.Values(k)
                    pmiModel(j) = pmi(j)
                    Exit For
                End If
            Next k
            qi(j) = 1.0 - pmi(j)
        Next j
        FillPairMatrix(numTimes, qi, qij, False)
    End Sub

    ''' <summary>
    ''' Each time point takes the proportion interpolated on the first listed interval that holds
    ''' it; a time outside every interval keeps a proportion of 0.
    ''' </summary>
    Private Sub ComputeInterpolatedMissing(ByVal numTimes As Integer, ByRef proportions As SampleSizeCalc.GEEColumnOfDataType, ByRef listTimes As SampleSizeCalc.GEEColumnOfDataType,
                                           ByRef times() As Double, ByRef pmiModel() As Double, ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        Dim slope As Double
        ReDim pmiModel(numTimes)
        ReDim pmi(numTimes), qi(numTimes)
        For j As Integer = 1 To numTimes
            For k As Integer = 1 To listTimes.NumValues - 1
                If listTimes.Values(k) <= times(j) AndAlso times(j) <= listTimes.Values(k + 1) Then
                    If listTimes.Values(k + 1) = listTimes.Values(k) Then
                        slope = 0.0
                    Else
                        slope = (proportions.Values(k + 1) - proportions.Values(k)) / (listTimes.Values(k + 1) - listTimes.Values(k))
                    End If
                    pmi(j) = proportions.Values(k) + slope * (times(j) - listTimes.Values(k))
                    pmiModel(j) = pmi(j)
                    Exit For
                End If
            Next k
            qi(j) = 1.0 - pmi(j)
        Next j
        FillPairMatrix(numTimes, qi, qij, False)
    End Sub

    ''' <summary>
    ''' The proportions are listed per time point; time points past the count listed reuse the
    ''' last one.
    ''' </summary>
    Private Sub FillListMissing(ByVal numTimes As Integer, ByRef count As Integer, ByRef listed() As Double,
                                ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double, ByVal monotone As Boolean)
        ReDim pmi(numTimes), qi(numTimes)
        For j As Integer = 1 To numTimes
            If j <= count Then
                pmi(j) = listed(j)
            Else
                pmi(j) = listed(count)
            End If
            qi(j) = 1.0 - pmi(j)
        Next j
        FillPairMatrix(numTimes, qi, qij, monotone)
    End Sub

    Private Sub ComputeListIndependentMissing(ByVal numTimes As Integer, ByRef count As Integer, ByRef listed() As Double,
                                              ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        FillListMissing(numTimes, count, listed, pmi, qi, qij, False)
    End Sub

    Private Sub ComputeListMonotoneMissing(ByVal numTimes As Integer, ByRef count As Integer, ByRef listed() As Double,
                                           ByRef pmi() As Double, ByRef qi() As Double, ByRef qij(,) As Double)
        FillListMissing(numTimes, count, listed, pmi, qi, qij, True)
    End Sub

End Module
