Partial Module PowerTestCalculator

    ''' <summary>
    ''' The Mann-Whitney (Wilcoxon rank-sum) z statistic for data1(1..n1) less shift against
    ''' data2(1..n2): the rank sum of the first group minus its expectation n1 (N + 1) / 2, with a
    ''' continuity correction of one half toward zero in the direction of tails (1 upper, 2 lower,
    ''' otherwise two-sided), divided by the tie-corrected standard deviation. An empty group or a
    ''' zero variance returns the sentinel ConstantKeyValue(9).
    ''' </summary>
    Public Sub ComputeStatisticByType(ByRef n1 As Integer, ByRef n2 As Integer, ByRef shift As Double, ByRef data1 As Double(), ByRef data2 As Double(), ByRef tails As Integer, ByRef result As Double)
        Dim total As Integer = n1 + n2
        If n1 < 1 Or n2 < 1 Then
            result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim values(total - 1) As Double
        Dim fromFirst(total - 1) As Boolean
        For k As Integer = 1 To n1
            values(k - 1) = data1(k) - shift
            fromFirst(k - 1) = True
        Next
        For k As Integer = 1 To n2
            values(n1 + k - 1) = data2(k)
        Next
        Array.Sort(values, fromFirst)

        ' Midranks for ties; the tie sum feeds the variance correction.
        Dim rankSum As Double = 0.0
        Dim tieSum As Double = 0.0
        Dim first As Integer = 0
        Do While first < total
            Dim last As Integer = first
            Do While last + 1 < total AndAlso values(last + 1) = values(first)
                last += 1
            Loop
            Dim midRank As Double = (first + last + 2) / 2.0
            For k As Integer = first To last
                If fromFirst(k) Then rankSum += midRank
            Next
            Dim ties As Double = last - first + 1
            tieSum += ties * ties * ties - ties
            first = last + 1
        Loop

        Dim dn1 As Double = n1
        Dim dn2 As Double = n2
        Dim dn As Double = total
        Dim variance As Double = dn1 * dn2 / 12.0 * ((dn + 1.0) - tieSum / (dn * (dn - 1.0)))
        If total < 2 OrElse variance <= 0.0 Then
            result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Dim diff As Double = rankSum - dn1 * (dn + 1.0) / 2.0
        Select Case tails
            Case 1
                diff -= 0.5
            Case 2
                diff += 0.5
            Case Else
                If Math.Abs(diff) <= 0.5 Then
                    diff = 0.0
                Else
                    diff -= 0.5 * Math.Sign(diff)
                End If
        End Select
        result = diff / Math.Sqrt(variance)
    End Sub

End Module
