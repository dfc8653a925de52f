Module StatsCalculator

    ''' <summary>
    ''' The values are explicit, not positional: Weight (11) is declared after Cutoff (12), and 9
    ''' and 10 carry no name. An integer in that range has no member name to convert back to.
    ''' </summary>
    Private Enum Column2
        Empty2 = 0
        D0 = 1
        D1 = 2
        Sigma = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Scale2 = 8
        Cutoff = 12
        Ratio2 = 13
        Weight = 11
    End Enum

    ''' <summary>
    ''' Results is passed ByRef, so every assignment below lands in the caller's record. Fields not
    ''' reached on a given path keep whatever the record already held.
    ''' </summary>
    Private Sub TransferColumn(ByRef column As Integer, ByRef results As PassStructures.AllocationResults, ByRef data As Double(,), ByRef allocation As Integer)
        ' This subroutine transfers one column of input to the results.
        results.Allocation = allocation
        results.M = data(ConstantTable2.ConstantHashValue(7), column)
        results.ReferenceLevel = data(ConstantTable2.ConstantHashValue(12), column)
        ' When ReferenceLevel equals ConstantKeyValue(9), only Allocation, M, ReferenceLevel and CalculatedPower are written. The
        ' D0 check below follows the same rule and also leaves D0 holding the raw value it read.
        If results.ReferenceLevel = ConstantTable2.ConstantKeyValue(9) Then
            results.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        results.D0 = data(ConstantTable2.ConstantHashValue(1), column)
        If results.D0 = ConstantTable2.ConstantKeyValue(9) Then
            results.CalculatedPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        ' D0 is made nonnegative only after the check, so asin and asio always lie on either side
        ' of ReferenceLevel. For example, ReferenceLevel 10 with D0 -2 gives asin 12 and asio 8.
        results.D0 = Math.Abs(results.D0)
        results.asin = results.ReferenceLevel + results.D0
        results.asio = results.ReferenceLevel - results.D0
        results.D1 = data(ConstantTable2.ConstantHashValue(2), column)
        results.Alpha = data(ConstantTable2.ConstantHashValue(15), column)
        ' CalculatedPower and asir both take the same cell of the column.
        results.CalculatedPower = data(ConstantTable2.ConstantHashValue(8), column)
        results.asir = data(ConstantTable2.ConstantHashValue(8), column)
        ' Allocation codes outside the listed cases fill none of N, N1 or N2.
        Select Case results.Allocation
            Case 0, 2, 10, 13
                results.N1 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                If results.N1 < ConstantTable2.ConstantKeyValue(0) Then results.N1 = ConstantTable2.ConstantKeyValue(0)
                results.EnteredRatio = data(ConstantTable2.ConstantHashValue(24), column)
                Select Case results.N1
                    Case ConstantTable2.ConstantKeyValue(5)
                        results.N1 = ConstantTable2.ConstantKeyValue(5)
                        results.N2 = ConstantTable2.ConstantKeyValue(5)
                        results.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' N2 is N1 scaled by EnteredRatio and rounded. AchievedRatio then holds that rounded size
                        ' relative to N1, so it can differ from EnteredRatio.
                        results.N2 = Math.Abs(NumericHelpers.RoundHalfAway(results.N1 * results.EnteredRatio))
                        If results.N2 < ConstantTable2.ConstantKeyValue(0) Then results.N2 = ConstantTable2.ConstantKeyValue(0)
                        results.AchievedRatio = results.N2 / results.N1
                End Select
                ' N is the sum of both group sizes after the adjustments above.
                results.N = results.N1 + results.N2
            Case 1, 11, 12
                ' Both sizes come straight from the column, rounded and clamped independently.
                ' AchievedRatio is not written on this path.
                results.N1 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                If results.N1 < ConstantTable2.ConstantKeyValue(0) Then results.N1 = ConstantTable2.ConstantKeyValue(0)
                results.N2 = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(24), column))
                If results.N2 < ConstantTable2.ConstantKeyValue(0) Then results.N2 = ConstantTable2.ConstantKeyValue(0)
                results.N = results.N1 + results.N2
            Case 3, 14
                ' N and N1 are both rounded, so N2 is whole. N1 +
                ' N2 equals N only when N1 does not exceed N.
                results.N = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                results.EnteredPercentN1 = data(ConstantTable2.ConstantHashValue(24), column)
                Select Case results.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        results.N1 = ConstantTable2.ConstantKeyValue(5)
                        results.N2 = ConstantTable2.ConstantKeyValue(5)
                        results.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                    Case ConstantTable2.ConstantKeyValue(0)
                        If results.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                            results.N1 = ConstantTable2.ConstantKeyValue(0)
                            results.N2 = ConstantTable2.ConstantKeyValue(5)
                            results.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                        Else
                            results.N1 = ConstantTable2.ConstantKeyValue(5)
                            results.N2 = ConstantTable2.ConstantKeyValue(0)
                            results.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        End If
                    Case ConstantTable2.ConstantKeyValue(8)
                        results.N1 = ConstantTable2.ConstantKeyValue(0)
                        results.N2 = ConstantTable2.ConstantKeyValue(0)
                        results.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                    Case Else
                        results.N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(results.N * results.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10))))
                        If results.N1 < ConstantTable2.ConstantKeyValue(0) Then results.N1 = ConstantTable2.ConstantKeyValue(0)
                        results.N2 = Math.Abs(results.N - results.N1)
                        ' AchievedPercentN1 is recomputed from the rounded N1, so it can differ from the EnteredPercentN1
                        ' that was read.
                        results.AchievedPercentN1 = results.N1 / results.N * ConstantTable2.ConstantKeyValue(10)
                End Select
        End Select
    End Sub

    Private Sub ComputePower(ByRef results As PassStructures.AllocationResults, ByRef inputSet As PassStructures.CrossoverInputSet)
        ' CalculatedPower is reset first, so a failed condition leaves it at ConstantKeyValue(9) instead of
        ' the value TransferColumn read.
        results.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' All conditions are checked before the divisions by M, N1 and N2 below.
        If results.D1 <> ConstantTable2.ConstantKeyValue(9) AndAlso
           results.D0 > ConstantTable2.ConstantKeyValue(5) AndAlso
           results.ReferenceLevel <> ConstantTable2.ConstantKeyValue(9) AndAlso
           results.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso
           results.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso
           results.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso
           results.M >= ConstantTable2.ConstantKeyValue(8) Then
            results.AlternativeLevel = results.ReferenceLevel + results.D1
            ' These variances are the squares of AlternativeLevel and ReferenceLevel. Each term then adds the variance
            ' over 2M to the variance squared.
            Dim variance1 As Double = results.AlternativeLevel * results.AlternativeLevel
            Dim variance2 As Double = results.ReferenceLevel * results.ReferenceLevel
            Dim variance1Sq As Double = variance1 * variance1
            Dim variance2Sq As Double = variance2 * variance2
            Dim term1 As Double = variance1 / (results.M + results.M) + variance1Sq
            Dim term2 As Double = variance2 / (results.M + results.M) + variance2Sq
            Dim stdErr As Double = Math.Sqrt(term1 / results.N1 + term2 / results.N2)
            ' zUpper is |D1 + D0| / stdErr and zLower is |D0 - D1| / stdErr. For example, D1 1, D0
            ' 3 and stdErr 0.5 give 8 and 4.
            Dim zUpper As Double = Math.Abs(-results.D1 - results.D0) / stdErr
            Dim zLower As Double = Math.Abs(-results.D1 + results.D0) / stdErr
            Dim zAlpha As Double = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - results.Alpha)
            Dim tailUpper As Double = ApproximationMath.StandardNormalCdf(zUpper - zAlpha)
            Dim tailLower As Double = ApproximationMath.StandardNormalCdf(zLower - zAlpha)
            ' The two tail values are summed and ConstantKeyValue(0) is subtracted, giving one
            ' figure for both sides of the test.
            results.CalculatedPower = tailUpper + tailLower - ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' names is replaced by a new array, so any array the caller passed in is discarded, not
    ''' filled.
    ''' </summary>
    Private Sub SelectNames(ByVal count As Integer, ByVal rawNames() As String, ByVal selection() As Integer, ByRef names() As String)

        ' This subroutine provides a string vector of length count+1 taken
        ' from rawNames at the indices given in selection.

        ReDim names(count)
        Dim i As Integer

        ' selection needs at least count + 1 entries, each a valid index into rawNames, or an
        ' IndexOutOfRangeException is raised. A count of -1 gives an empty array. Repeated indices
        ' copy the same name more than once.
        For i = 0 To count
            names(i) = rawNames(selection(i))
        Next i

    End Sub

End Module
