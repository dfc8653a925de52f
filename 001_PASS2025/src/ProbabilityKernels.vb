''' <summary>
''' Computes the power of a conditional one-sided exact test comparing two binomial samples of sizes
''' n1 and n2, using a shared table of log factorials. AccumulateScores builds that table, then for
''' every possible column total calls ComputeRowSums and weights its result by the chance of that
''' total under p1 and p2. ComputeRowSums asks FindSplitPoint for the critical first-cell count from
''' central hypergeometric upper tails, then sums noncentral probabilities from that count upward.
''' Probabilities are formed in log space, and results return through ByRef parameters.
''' </summary>
Module ProbabilityKernels
    ''' <summary>
    ''' Walks k down from upperBound, adding each central hypergeometric probability to an upper
    ''' tail, and returns k+1 at the first k whose addition would pass alpha; if the whole range
    ''' fits, lowerBound is returned. Example with n1=2, n2=2, total=2: k=2,1,0 have probabilities
    ''' 1/6, 4/6, 1/6, so alpha=0.2 returns 2 and alpha=0.05 returns 3.
    ''' </summary>
    Public Function FindSplitPoint(ByRef n1 As Integer,
                                   ByRef n2 As Integer,
                                   ByRef total As Integer,
                                   ByRef lowerBound As Integer,
                                   ByRef upperBound As Integer,
                                   ByRef alpha As Double,
                                   ByRef logFactorial As Double()) As Short
        Dim logP As Double
        Dim r As Integer
        Dim sum As Double
        Dim logBase As Double
        Dim lastR As Integer
        Dim prob As Double
        Dim other As Integer
        Dim k As Integer
        Dim otherK As Integer
        Dim cumulative As Double = 0
        For k = upperBound To lowerBound Step -1
            otherK = total - k
            sum = 0
            r = lowerBound
            lastR = upperBound
            ' Log weight of k; the n1! and n2! terms cancel in every difference below.
            logBase = logFactorial(n1) + logFactorial(n2) - logFactorial(k) - logFactorial(n1 - k) - logFactorial(otherK) - logFactorial(n2 - otherK)
            For r = lowerBound To lastR
                other = total - r
                logP = logFactorial(n1) + logFactorial(n2) - logFactorial(r) - logFactorial(n1 - r) - logFactorial(other) - logFactorial(n2 - other)
                sum += Math.Exp(logP - logBase)
            Next r
            ' sum is the total of P(r)/P(k) over the range, so its reciprocal is P(k) normalized
            ' without a separate binomial denominator.
            If sum <> 0 Then
                sum = 1 / sum
                prob = sum
            Else
                prob = 0
            End If
            If cumulative + prob > alpha Then
                Return CShort(k + 1)
            End If
            cumulative += prob
        Next k
        Return CShort(lowerBound)
    End Function

    ''' <summary>
    ''' Sets power to the probability, at oddsRatio, that the first-cell count reaches the critical
    ''' value given sizes n1, n2 and column total total.
    ''' </summary>
    Public Sub ComputeRowSums(ByRef n1 As Integer,
                              ByRef n2 As Integer,
                              ByRef total As Integer,
                              ByRef alpha As Double,
                              ByRef oddsRatio As Double,
                              ByRef logFactorial As Double(),
                              ByRef power As Double)
        Dim logP As Double
        Dim m As Integer
        Dim sum As Double
        Dim logBase As Double
        Dim y As Integer
        Dim logRatio As Double
        Dim lastM As Integer
        Dim other As Integer
        Dim otherY As Integer
        Dim minK As Integer
        Dim maxK As Integer
        Dim critical As Integer
        power = 0
        ' Feasible first-cell counts run from max(0, total-n2) to min(n1, total).
        If total - n2 > 0 Then
            minK = total - n2
        Else
            minK = 0
        End If
        If n1 < total Then
            maxK = n1
        Else
            maxK = total
        End If
        critical = FindSplitPoint(n1, n2, total, minK, maxK, alpha, logFactorial)
        logRatio = Math.Log(oddsRatio)
        ' FindSplitPoint can return n1+1 when even the top count's tail exceeds alpha; the
        ' rejection region is then empty and power stays 0.
        If critical > n1 Then
            Return
        End If
        For y = critical To maxK
            otherY = total - y
            m = minK
            lastM = maxK
            ' Same ratio normalization as FindSplitPoint, but each term carries count times
            ' log(oddsRatio), giving the noncentral probability of y.
            logBase = logFactorial(n1) + logFactorial(n2) + y * logRatio - logFactorial(y) - logFactorial(n1 - y) - logFactorial(otherY) - logFactorial(n2 - otherY)
            sum = 0
            For m = minK To lastM
                other = total - m
                logP = logFactorial(n1) + logFactorial(n2) + logRatio * m - logFactorial(m) - logFactorial(n1 - m) - logFactorial(other) - logFactorial(n2 - other)
                sum += Math.Exp(logP - logBase)
            Next m
            If sum <> 0 Then
                power = power + 1 / sum
            End If
        Next y
    End Sub

    ''' <summary>
    ''' Averages conditional power over column totals 0 to n1+n2, weighting each by its probability
    ''' under independent binomials.
    ''' </summary>
    Public Sub AccumulateScores(ByRef n1 As Integer,
                                ByRef n2 As Integer,
                                ByRef p1 As Double,
                                ByRef p2 As Double,
                                ByRef alpha As Double,
                                ByRef power As Double)
        Dim conditionalPower As Double
        Dim oddsRatio As Double
        Dim logQ2 As Double
        Dim logQ1 As Double
        Dim logP2 As Double
        Dim logP1 As Double
        Dim q1 As Double
        Dim total As Integer
        Dim logFactorial() As Double
        Dim maxFactorial As Integer
        Dim maxTotal As Integer
        Dim i As Integer
        Dim logP As Double
        Dim j As Integer
        Dim prob As Double
        Dim lowJ As Integer
        Dim highJ As Integer
        Dim q2 As Double
        Dim n As Integer = n1 + n2
        ' 
        '  Need to set up the factorial table.
        ' 
        maxFactorial = n + 2
        ' ReDim leaves entry 0 at 0, which is log(0!), so the recurrence starts correctly.
        ReDim logFactorial(maxFactorial)
        ' 
        '  Fill the factorial table with the logs of the factorials.
        ' 
        For i = 1 To maxFactorial
            logFactorial(i) = logFactorial(i - 1) + Math.Log(CDbl(i))
        Next i
        q2 = 1 - p2
        total = 0
        power = 0
        maxTotal = n
        q1 = 1 - p1
        logP1 = Math.Log(p1)
        logQ1 = Math.Log(q1)
        logP2 = Math.Log(p2)
        logQ2 = Math.Log(q2)
        ' At p1=p2 this is 1 and the conditional power equals the test's size.
        oddsRatio = p1 * q2 / (p2 * q1)
        Do While total <= maxTotal
            ComputeRowSums(n1, n2, total, alpha, oddsRatio, logFactorial, conditionalPower)
            If total - n2 > 0 Then
                lowJ = total - n2
            Else
                lowJ = 0
            End If
            If n1 < total Then
                highJ = n1
            Else
                highJ = total
            End If
            prob = 0
            For j = lowJ To highJ
                ' Adds P(Bin(n1,p1)=j) times P(Bin(n2,p2)=total-j), giving the probability of this
                ' column total.
                logP = logFactorial(n1) + logFactorial(n2) - logFactorial(j) - logFactorial(n1 - j) - logFactorial(total - j) - logFactorial(n2 - total + j)
                logP = logP + j * logP1 + logQ1 * (n1 - j) + logP2 * (total - j) + logQ2 * (n2 - total + j)
                prob += Math.Exp(logP)
            Next j
            power = power + conditionalPower * prob
            total = total + 1
        Loop
    End Sub

End Module
