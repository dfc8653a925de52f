Partial Module TrialPowerCalculator

    ''' <summary>
    ''' Builds the 2x2 table from X1 of N1 and X2 of N2 successes and fills ZCalc of each active
    ''' test against the single null P2.P1H0 (non-inferiority and superiority by a margin). It is
    ''' the one-bound form of PowerCalculator13.ComputeUpperLowerZ, with the same test numbering:
    ''' 0 pooled z, 1 unpooled z, 2 and 3 the same with continuity correction, 4 the pooled-variance
    ''' t form, 5, ConstantHashValue(8) and ConstantHashValue(6) the score statistics of
    ''' ModelCalculations (Flag 0, 1, 2). A statistic that cannot be formed stays the marker
    ''' ConstantKeyValue(9).
    ''' </summary>
    Public Sub ComputeTestZScores(ByRef X1 As Integer, ByRef X2 As Integer, ByRef N1 As Integer, ByRef N2 As Integer, ByRef P2 As PowerTypes.P2Type, ByRef P As PowerTypes.PassP2Type)

        Dim Stats As PassStructures.SampleStats
        Dim Est As LinearModelTypes.TestStatistics
        Dim DNum, SE, PHat1, PHat2, Q1, Q2, Diff, CC As Double
        Dim I As Integer

        Stats.N1 = N1
        Stats.N2 = N2
        Stats.N = N1 + N2
        Stats.X11 = X1
        Stats.X21 = X2
        Stats.X12 = N1 - X1
        Stats.X22 = N2 - X2
        Stats.StatCount = 0
        Stats.ZeroMethod = P.ZeroMethod
        Stats.StatTail = P.ZeroValue
        NumericalMethods.NormalizeTable(Stats)

        ' StatScale and StatShift are the two sample proportions after NormalizeTable.
        DNum = Stats.StatScale - Stats.StatShift

        For I = 0 To P.NumTests
            P.T(I).ZCalc = ConstantTable2.ConstantKeyValue(9)
        Next I

        CC = ConstantTable2.ConstantKeyValue(11) * (1 / Stats.N1 + 1 / Stats.N2)

        If P.T(0).Active Then
            SE = Math.Sqrt(Math.Abs(Stats.P * (1 - Stats.P) * (1 / Stats.N1 + 1 / Stats.N2)))
            If SE > 0 Then P.T(0).ZCalc = -(DNum - P2.P1H0.Difference) / SE
        End If

        If P.T(1).Active Then
            SE = ComputeStandardError(Stats.StatScale, Stats.StatShift, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            If SE > 0 Then P.T(1).ZCalc = -(DNum - P2.P1H0.Difference) / SE
        End If

        If P.T(2).Active Then
            SE = Math.Sqrt(Math.Abs(Stats.P * (1 - Stats.P) * (1 / Stats.N1 + 1 / Stats.N2)))
            If SE > 0 Then P.T(2).ZCalc = (Math.Abs(-DNum + P2.P1H0.Difference) - CC) / SE * Math.Sign(-DNum + P2.P1H0.Difference)
        End If

        If P.T(3).Active Then
            SE = ComputeStandardError(Stats.StatScale, Stats.StatShift, Stats.N1, Stats.N2, ConstantTable2.ConstantKeyValue(49))
            If SE > 0 Then P.T(3).ZCalc = (Math.Abs(-DNum + P2.P1H0.Difference) - CC) / SE * Math.Sign(-DNum + P2.P1H0.Difference)
        End If

        If P.T(4).Active Then
            PHat1 = Stats.StatScale
            PHat2 = Stats.StatShift
            Q1 = 1 - PHat1
            Q2 = 1 - PHat2
            ' Below ConstantKeyValue(51) observations there are no degrees of freedom left; the
            ' statistic is 0, as in the two-bound routine.
            If N1 + N2 < ConstantTable2.ConstantKeyValue(51) Then
                P.T(4).ZCalc = 0
            Else
                SE = Stats.X11 * Q1 + Stats.X21 * Q2
                SE /= Stats.N1 + Stats.N2 - 2
                SE *= 1 / Stats.N1 + 1 / Stats.N2
                SE = Math.Sqrt(Math.Abs(SE))
                Diff = PHat1 - PHat2 - P2.P1H0.Difference
                If SE > 0 Then
                    P.T(4).ZCalc = -Diff / SE
                Else
                    P.T(4).ZCalc = 0
                End If
            End If
        End If

        If P.T(5).Active Then
            Est.Flag = 0
            LoadScoreTable(Est, Stats)
            P.T(5).ZCalc = ScoreStatistic(Est, P2, True)
        End If

        If P.T(ConstantTable2.ConstantHashValue(8)).Active Then
            Est.Flag = 1
            LoadScoreTable(Est, Stats)
            P.T(ConstantTable2.ConstantHashValue(8)).ZCalc = ScoreStatistic(Est, P2, True)
        End If

        If P.T(ConstantTable2.ConstantHashValue(6)).Active Then
            Est.Flag = 2
            LoadScoreTable(Est, Stats)
            ' This statistic has no odds-ratio form, so that case keeps the marker.
            P.T(ConstantTable2.ConstantHashValue(6)).ZCalc = ScoreStatistic(Est, P2, False)
        End If

    End Sub

    Private Sub LoadScoreTable(ByRef Est As LinearModelTypes.TestStatistics, ByRef Stats As PassStructures.SampleStats)
        Est.Spec.X11 = Stats.X11
        Est.Spec.X12 = Stats.X12
        Est.Spec.X21 = Stats.X21
        Est.Spec.X22 = Stats.X22
    End Sub

    ''' <summary>
    ''' Runs the ModelCalculations score routine for P2.ParmType (difference, ratio or odds ratio)
    ''' against P2.P1H0 and returns the negated statistic, as ComputeUpperLowerZ does.
    ''' </summary>
    Private Function ScoreStatistic(ByRef Est As LinearModelTypes.TestStatistics, ByRef P2 As PowerTypes.P2Type, ByVal allowOddsRatio As Boolean) As Double
        Select Case P2.ParmType
            Case -1 To 1
                Est.Coef1 = P2.P1H0.Difference
                ModelCalculations.EstimateSolverStep(Est)
            Case 2
                Est.Ratio = P2.P1H0.Ratio
                ModelCalculations.EstimateRatioEffect(Est)
            Case Else
                Est.Coef6 = P2.P1H0.OddsRatio
                If Not allowOddsRatio Then Return ConstantTable2.ConstantKeyValue(9)
                ModelCalculations.EstimateAlternateRatio(Est)
        End Select
        Return -Est.Coef4
    End Function

    ''' <summary>
    ''' Exact unconditional power and actual size of the two-sided Fisher exact test for N1 and N2
    ''' subjects with true proportions P1 and P2 at level TargetAlpha. For every total number of
    ''' successes the two-sided conditional rejection region is the set of tables whose
    ''' hypergeometric probability is no larger than the observed one, with tail sum at most
    ''' TargetAlpha (the usual two-sided p-value). Power sums the product binomial probability of
    ''' the rejected tables under P1 and P2; ActAlpha does the same with both groups at P2. The
    ''' one-sided form is ProbabilityKernels.AccumulateScores.
    ''' </summary>
    Public Sub AccumulateCondPower(ByRef h As PowerTypes.PassP2CType)
        Dim n1, n2, total, x, lo, hi, i As Integer
        Dim logFact() As Double
        Dim hyper() As Double
        Dim reject() As Boolean
        Dim pValue, cut, power, size, alpha As Double
        Dim lp1, lq1, lp2, lq2, lp0, lq0 As Double

        n1 = CInt(h.N1)
        n2 = CInt(h.N2)
        alpha = h.TargetAlpha
        If n1 < 1 Or n2 < 1 Then
            h.Power = 0
            h.ActAlpha = 0
            Exit Sub
        End If

        ReDim logFact(n1 + n2 + 1)
        For i = 1 To n1 + n2 + 1
            logFact(i) = logFact(i - 1) + Math.Log(i)
        Next i

        lp1 = SafeLog(h.P1) : lq1 = SafeLog(1 - h.P1)
        lp2 = SafeLog(h.P2) : lq2 = SafeLog(1 - h.P2)
        ' Size is taken where the null holds with both groups at the reference proportion P2.
        lp0 = lp2 : lq0 = lq2

        ReDim hyper(n1)
        ReDim reject(n1)
        power = 0
        size = 0
        For total = 0 To n1 + n2
            lo = Math.Max(0, total - n2)
            hi = Math.Min(n1, total)
            ' Conditional (hypergeometric) probabilities of x successes in group 1.
            For x = lo To hi
                hyper(x) = Math.Exp(logFact(n1) - logFact(x) - logFact(n1 - x) + logFact(n2) - logFact(total - x) - logFact(n2 - total + x) _
                                    - (logFact(n1 + n2) - logFact(total) - logFact(n1 + n2 - total)))
            Next x
            For x = lo To hi
                ' Two-sided p-value: all tables no more probable than this one (relative
                ' tolerance guards ties against rounding).
                cut = hyper(x) * (1 + 0.0000001)
                pValue = 0
                For i = lo To hi
                    If hyper(i) <= cut Then pValue += hyper(i)
                Next i
                reject(x) = (pValue <= alpha)
            Next x
            For x = lo To hi
                If reject(x) Then
                    power += Math.Exp(logFact(n1) - logFact(x) - logFact(n1 - x) + x * lp1 + (n1 - x) * lq1 _
                                      + logFact(n2) - logFact(total - x) - logFact(n2 - total + x) + (total - x) * lp2 + (n2 - total + x) * lq2)
                    size += Math.Exp(logFact(n1) - logFact(x) - logFact(n1 - x) + x * lp0 + (n1 - x) * lq0 _
                                     + logFact(n2) - logFact(total - x) - logFact(n2 - total + x) + (total - x) * lp0 + (n2 - total + x) * lq0)
                End If
            Next x
        Next total

        h.Power = power
        h.ActAlpha = size
    End Sub

    ''' <summary>Log that maps 0 to a large negative number, so x * log(0) with x = 0 gives 0.</summary>
    Private Function SafeLog(ByVal value As Double) As Double
        If value <= 0 Then Return -1.0E+300
        Return Math.Log(value)
    End Function

End Module
