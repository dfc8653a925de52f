Partial Module ProbabilityFunctions2

    ''' <summary>
    ''' One-sample nonparametric test of values(1..count) about center, for the simulations.
    ''' kind 0 is the Wilcoxon signed-rank test: the differences values - center that are not zero
    ''' are ranked by size (ties share their mean rank), SumRanks is the sum of the positive ranks,
    ''' and its normal approximation with tie and continuity correction fills zcc and ZccProb
    ''' (Z and ZProb without the continuity correction); for at most 38 differences without ties
    ''' ExactProb holds the exact tails. kind 1 is the sign test: Numlowers differences lie below
    ''' center, Numuppers above, and BinomProb holds binomial(Numlowers + Numuppers, HypoProb) tails
    ''' of Numlowers, so a small Lower supports values above center, the reverse of ZccProb. In every
    ''' record Upper is the one-sided probability for the upper alternative, Lower for the lower one
    ''' and Both twice the smaller, capped at 1. The caller resets the record and sets HypoProb and
    ''' AltHypo first.
    ''' </summary>
    Public Sub OneSampleRankTest(ByVal kind As Integer, ByVal count As Integer, ByRef values() As Double, ByVal center As Double, ByRef A As PowerTypes.WilcoxonType)
        Dim diffs As New List(Of Double)
        Dim index As Integer
        Dim lowers As Integer = 0, uppers As Integer = 0, zeros As Integer = 0
        For index = 1 To count
            Dim d As Double = values(index) - center
            If d = 0.0 Then
                zeros += 1
            Else
                diffs.Add(d)
                If d < 0.0 Then lowers += 1 Else uppers += 1
            End If
        Next index
        A.NumZeros = zeros
        A.Numlowers = lowers
        A.Numuppers = uppers

        If kind = 1 Then
            Dim n As Integer = lowers + uppers
            Dim p As Double = If(A.HypoProb Is Nothing, 0.5, CDbl(A.HypoProb))
            If n = 0 Then
                A.BinomProb.Lower = 1.0 : A.BinomProb.Upper = 1.0 : A.BinomProb.Both = 1.0
                Exit Sub
            End If
            A.BinomProb.Lower = BinomialRange(n, p, 0, lowers)
            A.BinomProb.Upper = BinomialRange(n, p, lowers, n)
            A.BinomProb.Both = Math.Min(1.0, 2.0 * Math.Min(A.BinomProb.Lower, A.BinomProb.Upper))
            Exit Sub
        End If

        ' Signed-rank test.
        Dim m As Integer = diffs.Count
        If m = 0 Then
            A.SumRanks = 0.0
            A.ZProb.Lower = 1.0 : A.ZProb.Upper = 1.0 : A.ZProb.Both = 1.0
            A.ZccProb = A.ZProb
            A.ExactProb = A.ZProb
            Exit Sub
        End If
        Dim order As Integer() = Enumerable.Range(0, m).OrderBy(Function(k) Math.Abs(diffs(k))).ToArray()
        Dim ranks(m - 1) As Double
        Dim tieSets As Integer = 0
        Dim tieTerm As Double = 0.0
        Dim start As Integer = 0
        Do While start < m
            Dim finish As Integer = start
            Do While finish + 1 < m AndAlso Math.Abs(diffs(order(finish + 1))) = Math.Abs(diffs(order(start)))
                finish += 1
            Loop
            Dim meanRank As Double = (start + finish) / 2.0 + 1.0
            For index = start To finish
                ranks(order(index)) = meanRank
            Next index
            Dim t As Double = finish - start + 1
            If t > 1 Then
                tieSets += 1
                tieTerm += t * t * t - t
            End If
            start = finish + 1
        Loop
        Dim sumPositive As Double = 0.0
        For index = 0 To m - 1
            If diffs(index) > 0.0 Then sumPositive += ranks(index)
        Next index
        Dim mean As Double = m * (m + 1) / 4.0
        Dim variance As Double = m * (m + 1) * (2 * m + 1) / 24.0 - tieTerm / 48.0
        Dim sd As Double = Math.Sqrt(Math.Max(variance, 0.0))
        A.SumRanks = sumPositive
        A.NumTieSets = tieSets
        A.MeanRanks = mean
        A.StddevRanks = sd
        A.Multiplicity = tieTerm
        If sd > 0.0 Then
            A.Z.Both = (sumPositive - mean) / sd
            A.Z.Upper = A.Z.Both
            A.Z.Lower = A.Z.Both
            A.zcc.Upper = (sumPositive - mean - 0.5) / sd
            A.zcc.Lower = (sumPositive - mean + 0.5) / sd
            A.zcc.Both = (Math.Abs(sumPositive - mean) - 0.5) / sd
            A.ZProb.Upper = 1.0 - NumericalMethods.NormalCdf(A.Z.Both)
            A.ZProb.Lower = NumericalMethods.NormalCdf(A.Z.Both)
            A.ZccProb.Upper = 1.0 - NumericalMethods.NormalCdf(A.zcc.Upper)
            A.ZccProb.Lower = NumericalMethods.NormalCdf(A.zcc.Lower)
        Else
            A.ZProb.Upper = 1.0 : A.ZProb.Lower = 1.0
            A.ZccProb.Upper = 1.0 : A.ZccProb.Lower = 1.0
        End If
        A.ZProb.Both = Math.Min(1.0, 2.0 * Math.Min(A.ZProb.Upper, A.ZProb.Lower))
        A.ZccProb.Both = Math.Min(1.0, 2.0 * Math.Min(A.ZccProb.Upper, A.ZccProb.Lower))
        If tieSets = 0 AndAlso m <= 38 Then
            Dim maxSum As Integer = m * (m + 1) \ 2
            Dim w As Integer = CInt(sumPositive)
            A.ExactProb.Lower = ApproximationMath.SignedRankCounts(m, 0, w) / Math.Pow(2.0, m)
            A.ExactProb.Upper = ApproximationMath.SignedRankCounts(m, w, maxSum) / Math.Pow(2.0, m)
            A.ExactProb.Both = Math.Min(1.0, 2.0 * Math.Min(A.ExactProb.Lower, A.ExactProb.Upper))
        End If
    End Sub

    ''' <summary>P(first &lt;= X &lt;= last) for X binomial(n, p), summed in log space.</summary>
    Private Function BinomialRange(ByVal n As Integer, ByVal p As Double, ByVal first As Integer, ByVal last As Integer) As Double
        If p <= 0.0 Then Return If(first <= 0, 1.0, 0.0)
        If p >= 1.0 Then Return If(last >= n, 1.0, 0.0)
        Dim total As Double = 0.0
        Dim k As Integer
        For k = Math.Max(0, first) To Math.Min(n, last)
            Dim logTerm As Double = ApproximationMath.LogGammaValue(n + 1.0) - ApproximationMath.LogGammaValue(k + 1.0) - ApproximationMath.LogGammaValue(n - k + 1.0) + k * Math.Log(p) + (n - k) * Math.Log(1.0 - p)
            total += Math.Exp(logTerm)
        Next k
        Return Math.Min(1.0, total)
    End Function

End Module
