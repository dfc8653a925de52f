''' <summary>
''' Computes k-sample test statistics and the numerical integrals behind multiple-comparison
''' critical values and power. Each statistic routine takes N groups with observations A(I, J) and
''' group sizes P(I) as doubles, indexed from 1, and returns results through ByRef outputs; three of
''' them rank all observations together through a flattened Values, SortIdx and GroupOf triple. The
''' critical-value path runs RunProbabilityCalculation, then ComputeProbabilityBounds for a bracket,
''' then SolveForRoot, which calls IntegrateProbabilityTerm and ComputeSummedProbability repeatedly.
''' Those routines read the module-level G, so InitializeProbabilityTables and the coefficient
''' set-up in RunProbabilityCalculation must run before any integration, and ComputeBoundedStepSize
''' relies on what its last RunProbabilityCalculation call left there.
''' </summary>
Module ProbabilityFunctions2
    ''' <summary>
    ''' Read and written by the critical-value routines: holds the error degrees of freedom, the
    ''' per-comparison coefficients CoefA, CoefB and CoefC, the quadrature tables and the
    ''' tolerances, and keeps them between calls.
    ''' </summary>
    Private G As PowerTypes.MCProbType

    ''' <summary>
    ''' Assigns a local that was declared but never set, so A takes the default value of
    ''' PowerTypes.WilcoxonType: every field zeroed or Nothing if it is a structure, Nothing if it
    ''' is a class.
    ''' </summary>
    Public Sub ResetWilcoxonState(ByRef A As PowerTypes.WilcoxonType)
        Dim Blank As PowerTypes.WilcoxonType
        A = Blank
    End Sub

    ''' <summary>
    ''' Reads A(I, J) for I = 1..N and J = 1..P(I); index 0 of the local arrays holds totals. Out1
    ''' is the between-group mean square of the absolute deviations over the within-group mean
    ''' square, with N − 1 and total − N degrees of freedom. Example: groups {1, 3} and {0, 2, 10}
    ''' give deviations {1, 1} and {4, 2, 6}, group averages 1 and 4, overall 14/5 = 2.8, SSBetween
    ''' = 2·1.8² + 3·1.2² = 10.8, SSWithin = 0 + 8, so Out1 = 10.8 / (8/3) = 4.05.
    ''' </summary>
    Public Sub EvaluateClusterFit(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double)
        ' Levene's statistic using absolute deviations from the group means
        Dim Means(N) As Double
        Dim Sizes(N) As Integer
        Dim AbsDev(N) As Double
        Dim I, J As Integer
        Dim Diff, SSWithin, SSBetween, MSBetween, MSWithin As Double
        ' Fewer than two groups leaves no between-group degrees of freedom, so 0 is returned
        ' before any array is read.
        If N < 2 Then
            Out1 = 0.0
            Return
        End If
        'Calculate sample averages
        Sizes(0) = 0
        For I = 1 To N
            ' CShort rounds P(I) to a whole number, halves going to even; the rounded count bounds
            ' the inner loops, while the unrounded P(I) is the divisor for averages.
            Sizes(I) = CShort(P(I))
            Sizes(0) = Sizes(0) + Sizes(I)
            For J = 1 To Sizes(I)
                Means(I) = Means(I) + A(I, J)
            Next
        Next
        ' Turns each group sum into its mean by dividing by P(I).
        For I = 1 To N
            Means(0) = Means(0) + Means(I)
            Means(I) = Means(I) / P(I)
        Next
        'Compute averages of absolute deviations
        For I = 1 To N
            AbsDev(I) = 0.0
            For J = 1 To Sizes(I)
                AbsDev(I) = AbsDev(I) + Math.Abs(A(I, J) - Means(I))
            Next
            AbsDev(0) = AbsDev(0) + AbsDev(I)
        Next
        ' AbsDev(0) becomes the mean absolute deviation over all observations; with no
        ' observations at all it stays 0.
        If Sizes(0) >= 1 Then AbsDev(0) = AbsDev(0) / Sizes(0)
        For I = 1 To N
            ' Groups with P(I) below 1 get an average of 0 instead of being divided by a
            ' fractional or zero size.
            If P(I) >= 1.0 Then
                AbsDev(I) = AbsDev(I) / P(I)
            Else
                AbsDev(I) = 0.0
            End If
        Next
        SSWithin = 0.0
        SSBetween = 0.0
        ' The between part weights each group's squared distance from the overall deviation mean
        ' by P(I); the within part sums squared distances of each deviation from its own group
        ' average.
        For I = 1 To N
            Diff = AbsDev(I) - AbsDev(0)
            SSBetween = SSBetween + P(I) * Diff * Diff
            For J = 1 To Sizes(I)
                Diff = Math.Abs(A(I, J) - Means(I)) - AbsDev(I)
                SSWithin = SSWithin + Diff * Diff
            Next
        Next
        MSBetween = SSBetween / (N - 1.0)
        ' Needs more observations than groups for positive within-group degrees of freedom;
        ' otherwise, or when every deviation equals its group average, Out1 is 0 rather than a
        ' division by zero.
        If Sizes(0) > N Then
            MSWithin = SSWithin / (Sizes(0) - N)
            If MSWithin > 0.0 Then
                Out1 = MSBetween / MSWithin
            Else
                Out1 = 0.0
            End If
        Else
            Out1 = 0.0
        End If
    End Sub

    ''' <summary>
    ''' Same flow, guards, weights and output scale as EvaluateClusterFit; only the centre of each
    ''' group differs, taken from ArraySearch.MedianValue instead of the group mean.
    ''' </summary>
    Public Sub EvaluateClusterFitAlternate(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double)
        ' Levene's statistic using absolute deviations from the group medians
        Dim Medians(N) As Double
        Dim Sizes(N) As Integer
        Dim AbsDev(N) As Double
        Dim Values() As Double
        Dim I, J As Integer
        Dim Diff, SSWithin, SSBetween, MSBetween, MSWithin As Double
        If N < 2 Then
            Out1 = 0.0
            Return
        End If
        Sizes(0) = 0
        For I = 1 To N
            Sizes(I) = CShort(P(I))
            Sizes(0) = Sizes(0) + Sizes(I)
            ' Values is rebuilt for each group and filled from index 1, leaving index 0 unused, as
            ' the 1-based copy handed to MedianValue together with the count Sizes(I).
            ReDim Values(Sizes(I))
            For J = 1 To Sizes(I)
                Values(J) = A(I, J)
            Next
            Medians(I) = ArraySearch.MedianValue(Sizes(I), Values)
        Next
        For I = 1 To N
            AbsDev(I) = 0.0
            For J = 1 To Sizes(I)
                AbsDev(I) = AbsDev(I) + Math.Abs(A(I, J) - Medians(I))
            Next
            AbsDev(0) = AbsDev(0) + AbsDev(I)
        Next
        If Sizes(0) >= 1 Then AbsDev(0) = AbsDev(0) / Sizes(0)
        For I = 1 To N
            If P(I) >= 1.0 Then
                AbsDev(I) = AbsDev(I) / P(I)
            Else
                AbsDev(I) = 0.0
            End If
        Next
        SSWithin = 0.0
        SSBetween = 0.0
        For I = 1 To N
            Diff = AbsDev(I) - AbsDev(0)
            SSBetween = SSBetween + P(I) * Diff * Diff
            For J = 1 To Sizes(I)
                Diff = Math.Abs(A(I, J) - Medians(I)) - AbsDev(I)
                SSWithin = SSWithin + Diff * Diff
            Next
        Next
        MSBetween = SSBetween / (N - 1.0)
        If Sizes(0) > N Then
            MSWithin = SSWithin / (Sizes(0) - N)
            If MSWithin > 0.0 Then
                Out1 = MSBetween / MSWithin
            Else
                Out1 = 0.0
            End If
        Else
            Out1 = 0.0
        End If
    End Sub

    ''' <summary>
    ''' Ranks the absolute deviations from the group means across all groups, gives tied values
    ''' their average rank, and compares per-group sums of squared ranks: Out1 = (Σ S_i²/P(I) −
    ''' n·S̄²) / V, where S_i is group I's sum of squared ranks, S̄ the mean squared rank over all n
    ''' observations and V the sample variance of the squared ranks. Out1 is 0 when V is 0, as when
    ''' every deviation ties.
    ''' </summary>
    Public Sub ComputeTieCorrectedStatistic(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double)
        ' Squared ranks test for equal variances
        Dim Ranks() As Double
        Dim TieRankSum As Double
        Dim Values() As Double
        Dim SortIdx(), GroupOf() As Integer
        Dim Total As Integer
        Dim PrevValue, TieCorrection As Double
        Dim TieGroups, TieCount As Integer
        Dim SumS2OverN As Double
        Dim Means(N) As Double
        Dim Sizes(N) As Integer
        Dim MaxSize As Integer = 0
        Dim AbsDev(,) As Double
        Dim NTotal As Double
        Dim Idx As Integer
        Dim RankSqSums() As Double
        Dim R2, R4, SumR4, SumS, AvgS, VarS As Double
        Dim I, J, K As Integer
        Sizes(0) = 0
        For I = 1 To N
            Sizes(I) = CShort(P(I))
            ' MaxSize is the longest group and becomes the second bound of the AbsDev matrix.
            If Sizes(I) > MaxSize Then MaxSize = Sizes(I)
            Sizes(0) = Sizes(0) + Sizes(I)
            For J = 1 To Sizes(I)
                Means(I) = Means(I) + A(I, J)
            Next
        Next
        For I = 1 To N
            Means(0) = Means(0) + Means(I)
            ' Empty groups keep a mean of 0 instead of dividing by zero.
            If P(I) > 0.0 Then Means(I) = Means(I) / P(I)
        Next
        ReDim AbsDev(N, MaxSize)
        For I = 1 To N
            For J = 1 To Sizes(I)
                AbsDev(I, J) = Math.Abs(A(I, J) - Means(I))
            Next
        Next
        ' The deviation matrix, not A, is handed to MatrixOps.ApplyRowSort with the group sizes,
        ' so this step leaves the caller's data unchanged.
        MatrixOps.ApplyRowSort(N, Sizes, AbsDev)
        ReDim Values(Sizes(0))
        ReDim SortIdx(Sizes(0))
        ReDim GroupOf(Sizes(0))
        Total = 0
        ' Flattens the groups into one 1-based list: Values holds each deviation, SortIdx starts
        ' as the identity permutation, and GroupOf remembers the source group for regrouping
        ' later.
        For I = 1 To N
            For J = 1 To Sizes(I)
                Total = Total + 1
                Values(Total) = AbsDev(I, J)
                SortIdx(Total) = Total
                GroupOf(Total) = I
            Next
        Next
        NTotal = Total
        ' The ranking below reads SortIdx(1..Total) as the positions of Values in ascending order.
        GradientSorter.SortByIndex(Total, Values, SortIdx)
        ReDim Ranks(Total)
        ' Starting one below the smallest value forces the first element into the new-run branch,
        ' which seeds TieCount = 1 and TieRankSum. At least one observation is needed, since
        ' element 1 is read here.
        PrevValue = Values(SortIdx(1)) - 1.0
        TieCorrection = 0.0
        TieGroups = 0
        TieCount = 0
        ' Each element first gets its position as its rank; a run of equal values is overwritten
        ' with its average position once the run ends. Example: sorted 2, 5, 5, 5, 9 get 1 to 5,
        ' then at the 9 the three 5s (positions 2 + 3 + 4 = 9) become rank 3 each, and
        ' TieCorrection gains 3·(9 − 1) = 24.
        For I = 1 To Total
            Idx = SortIdx(I)
            Ranks(Idx) = I
            If Values(Idx) = PrevValue Then
                TieCount = TieCount + 1
                TieRankSum = TieRankSum + I
                ' A run still open at the last element is closed here, covering positions I −
                ' TieCount + 1 to I, because no later value would reach the else branch.
                If I = Total AndAlso TieCount > 1 Then
                    TieRankSum = TieRankSum / TieCount
                    For K = 0 To TieCount - 1
                        Ranks(SortIdx(I - K)) = TieRankSum
                    Next
                    TieGroups = TieGroups + 1
                    TieCorrection = TieCorrection + TieCount * (TieCount * TieCount - 1.0)
                End If
            Else
                ' The run ended at I − 1, so the loop walks back over positions I − 1 down to I −
                ' TieCount.
                If TieCount > 1 Then
                    TieRankSum = TieRankSum / TieCount
                    For K = 1 To TieCount
                        Ranks(SortIdx(I - K)) = TieRankSum
                    Next
                    TieCorrection = TieCorrection + TieCount * (TieCount * TieCount - 1.0)
                    TieGroups = TieGroups + 1
                End If
                TieCount = 1
                PrevValue = Values(Idx)
                TieRankSum = I
            End If
        Next
        ReDim RankSqSums(N)
        For I = 1 To N
            RankSqSums(I) = 0.0
        Next
        SumR4 = 0.0
        ' Ranks is indexed by flattened position, so GroupOf maps each squared rank back to its
        ' group; SumR4 collects fourth powers for the variance of the squared ranks.
        For I = 1 To Total
            R2 = Ranks(I) * Ranks(I)
            RankSqSums(GroupOf(I)) = RankSqSums(GroupOf(I)) + R2
            R4 = R2 * R2
            SumR4 = SumR4 + R4
        Next
        SumS = 0.0
        For I = 1 To N
            SumS = SumS + RankSqSums(I)
            ' Divides by the unrounded P(I); SumS2OverN starts from the default 0 of a local
            ' Double.
            SumS2OverN = SumS2OverN + RankSqSums(I) * RankSqSums(I) / P(I)
        Next
        AvgS = SumS / NTotal
        ' Sample variance of the squared ranks, with Total − 1 in the denominator.
        VarS = (SumR4 - NTotal * AvgS * AvgS) / (NTotal - 1.0)
        If VarS <> 0.0 Then
            Out1 = (SumS2OverN - NTotal * AvgS * AvgS) / VarS
            Return
        End If
        Out1 = 0.0
    End Sub

    ''' <summary>
    ''' Returns the between-group mean square over the within-group mean square, with N − 1 and
    ''' total − N degrees of freedom. Example: groups {1, 3} and {5, 7} have means 2 and 6 and grand
    ''' mean 4, so SSBetween = 2·4 + 2·4 = 16, SSWithin = 4, and Out1 = 16 / (4/2) = 8.
    ''' </summary>
    Public Sub ComputeVarianceRatio(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double)
        ' One-way analysis of variance F ratio
        Dim SSWithin, SSBetween As Double
        Dim MSBetween, MSWithin As Double
        Dim I, J As Integer
        Dim Means(N) As Double
        Dim Sizes(N) As Integer
        Dim Diff As Double
        For I = 1 To N
            ' Sizes(0) accumulates the total count from the array's zero initial value; the grand
            ' mean divides the summed group totals by it.
            Sizes(I) = CShort(P(I))
            Sizes(0) = Sizes(0) + Sizes(I)
            For J = 1 To Sizes(I)
                Means(I) = Means(I) + A(I, J)
            Next
        Next
        For I = 1 To N
            Means(0) = Means(0) + Means(I)
            Means(I) = Means(I) / P(I)
        Next
        Means(0) = Means(0) / Sizes(0)
        SSBetween = 0.0
        SSWithin = 0.0
        For I = 1 To N
            Diff = Means(I) - Means(0)
            SSBetween = SSBetween + Sizes(I) * Diff * Diff
            For J = 1 To Sizes(I)
                Diff = A(I, J) - Means(I)
                SSWithin = SSWithin + Diff * Diff
            Next
        Next
        MSBetween = SSBetween / (N - 1.0)
        MSWithin = SSWithin / (Sizes(0) - N)
        ' Zero spread inside every group leaves the within mean square at 0, and Out1 is 0 instead
        ' of a division by zero.
        If MSWithin > 0.0 Then
            Out1 = MSBetween / MSWithin
            Return
        End If
        Out1 = 0.0
    End Sub

    ''' <summary>
    ''' Returns in q the ratio of Stat = (n − k)·ln(pooled variance) − Σ(n_i − 1)·ln(s_i²) to the
    ''' correction C = 1 + (Σ 1/(n_i − 1) − 1/(n − k)) / (3(k − 1)), with n the total count and k =
    ''' N. Example: groups {1, 3} (s² = 2) and {4, 8} (s² = 8): pooled = 10/2 = 5, Stat = 2·ln 5 −
    ''' ln 2 − ln 8 = ln(25/16) ≈ 0.446, C = 1 + (2 − 0.5)/3 = 1.5, q ≈ 0.298. Equal group variances
    ''' give Stat = 0.
    ''' </summary>
    Public Sub ComputeLogLikelihoodEstimate(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef q As Double)
        ' This subroutine calculates the Bartlett's Chi Square statistic
        Dim Correction As Double
        Dim I, J As Integer
        Dim Groups As Double = N
        Dim Diff, SumInv, SumLogVar, LogPooled, DFPooled, Stat, Variance, LogVar As Double
        Dim Means(N) As Double
        Dim Sums(N) As Double
        Dim SS(N) As Double
        Dim Counts(N) As Double
        Dim Sizes(N) As Integer
        ' Index 0 of Counts and SS collects totals over all groups.
        For I = 0 To N
            Sums(I) = 0.0
            SS(I) = 0.0
            Counts(I) = 0.0
        Next
        SumInv = 0.0
        For I = 1 To N
            Sizes(I) = CShort(P(I))
            Sizes(0) = Sizes(0) + Sizes(I)
            For J = 1 To Sizes(I)
                Sums(I) = Sums(I) + A(I, J)
                Counts(I) = Counts(I) + 1.0
            Next
            Counts(0) = Counts(0) + Counts(I)
            ' Groups with fewer than two observations add nothing to Σ 1/(n_i − 1), which avoids a
            ' division by zero.
            If Counts(I) > 1.0 Then SumInv = SumInv + 1.0 / (Counts(I) - 1.0)
        Next
        For I = 1 To N
            If Counts(I) > 0.0 Then
                Means(I) = Sums(I) / Counts(I)
            Else
                Means(I) = 0.0
            End If
        Next
        For I = 1 To N
            For J = 1 To Sizes(I)
                Diff = A(I, J) - Means(I)
                SS(I) = SS(I) + Diff * Diff
            Next
            SS(0) = SS(0) + SS(I)
        Next
        SumLogVar = 0.0
        For I = 1 To N
            ' A group enters the log sum only with at least two observations and a positive
            ' variance, so Math.Log never sees zero; a constant group adds nothing here, though
            ' its observations still count in n − k.
            If Counts(I) > 1.0 Then
                Variance = SS(I) / (Counts(I) - 1.0)
                If Variance > 0.0 Then
                    LogVar = Math.Log(Variance)
                    SumLogVar = SumLogVar + (Counts(I) - 1.0) * LogVar
                End If
            End If
        Next
        LogPooled = 0.0
        DFPooled = Counts(0) - Groups
        ' With fewer than one pooled degree of freedom the pooled log term is 0 instead of a
        ' division by zero.
        If DFPooled >= 1.0 Then
            LogPooled = Math.Log(SS(0) / DFPooled)
        Else
            LogPooled = 0.0
        End If
        Stat = (Counts(0) - Groups) * LogPooled - SumLogVar
        Correction = 1.0 + 1.0 / (3.0 * (Groups - 1.0)) * (SumInv - 1.0 / (Counts(0) - Groups))
        ' A correction of exactly 0 returns q = 0 rather than dividing by it.
        If Correction = 0.0 Then
            q = 0.0
        Else
            q = Stat / Correction
        End If
    End Sub

    ''' <summary>
    ''' Ranks all observations together, replaces each rank by two kinds of score, and returns for
    ''' each kind Σ (group score sum)² / P(I) divided by the sample variance of all scores. Out1
    ''' uses the scores filled by ApproximationMath.ComputeNormalScores, and Out2 uses
    ''' StandardNormalQuantile(rank / (Total + 1)). Tied observations share the average of the
    ''' scores their positions would get. Example with sorted values 3, 4, 4, 8: the quantile
    ''' probabilities are 0.2, 0.4, 0.6 and 0.8, and the two 4s share the average of the 0.4 and 0.6
    ''' quantiles, which is 0 by the symmetry of the normal distribution.
    ''' </summary>
    Public Sub ComputeRankCorrelation(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double, ByRef Out2 As Double)
        ' Normal scores tests based on expected normal scores and normal quantiles of the ranks
        Dim Scores() As Double
        Dim NGroups As Integer = N
        Dim Sizes(N) As Integer
        Dim I, J, T As Integer
        Dim Total As Integer = 0
        Dim Values() As Double
        Dim SortIdx(), GroupOf() As Integer
        Dim Count As Integer
        Dim Quantiles(), ExpScores(), WScores() As Double
        Dim Pos, Idx, Extra, Done As Integer
        Dim Value, ScoreSum, QuantSum, AvgScore, AvgQuant As Double
        Dim ScoreMean, QuantMean As Double
        Dim ExpSums(), WSums() As Double
        Dim SSExp, SSW, VarExp, VarW, StatExp, StatW As Double
        For I = 1 To N
            ' CInt rounds P(I), and Total is the rounded running sum, so P(I) should hold whole
            ' counts.
            Sizes(I) = CInt(P(I))
            Total = CInt(Total + P(I))
        Next
        Sizes(0) = Total
        ' A itself goes to MatrixOps.ApplyRowSort; any reordering made there stays in the caller's
        ' array, because arrays are reference types.
        MatrixOps.ApplyRowSort(N, Sizes, A)
        ReDim Values(Total)
        ReDim SortIdx(Total)
        ReDim GroupOf(Total)
        Count = 0
        For I = 1 To N
            For J = 1 To Sizes(I)
                Count = Count + 1
                Values(Count) = A(I, J)
                SortIdx(Count) = Count
                GroupOf(Count) = I
            Next
        Next
        GradientSorter.SortByIndex(Total, Values, SortIdx)
        ReDim Quantiles(Total)
        ReDim ExpScores(Total)
        ReDim WScores(Total)
        ' Scores is sized by this call; Scores(Pos) is then read as the score for sorted position
        ' Pos.
        ApproximationMath.ComputeNormalScores(Total, Scores)
        Pos = 0
        ' Each observation, in sorted order, receives the score and quantile of its position;
        ' SortIdx maps the position back to the flattened index, so ExpScores and WScores stay
        ' aligned with GroupOf.
        For I = 1 To Total
            Pos = Pos + 1
            ExpScores(SortIdx(I)) = Scores(Pos)
            Quantiles(Pos) = ApproximationMath.StandardNormalQuantile(Pos / (Total + 1))
            WScores(SortIdx(I)) = Quantiles(Pos)
        Next
        Pos = 0
        For I = 1 To Total - 1
            Pos = Pos + 1
            Idx = SortIdx(I)
            Value = Values(Idx)
            ScoreSum = Scores(Pos)
            QuantSum = Quantiles(Pos)
            Extra = 0
            Done = 0
            Do While Done = 0
                If I + Extra + 1 <= Total Then
                    If Not (Values(SortIdx(I + Extra + 1)) = Value) Or SortIdx(I + Extra + 1) > Total Then
                        Done = 1
                    Else
                        Extra = Extra + 1
                        Pos = Pos + 1
                        ScoreSum = ScoreSum + Scores(Pos)
                        QuantSum = QuantSum + Quantiles(Pos)
                    End If
                Else
                    Done = 1
                End If
            Loop
            If Extra > 0 Then
                AvgScore = ScoreSum / (Extra + 1)
                AvgQuant = QuantSum / (Extra + 1)
                For T = I To I + Extra
                    ExpScores(SortIdx(T)) = AvgScore
                    WScores(SortIdx(T)) = AvgQuant
                Next
                I = I + Extra
            End If
        Next
        ScoreMean = 0.0
        QuantMean = 0.0
        ReDim ExpSums(NGroups)
        ReDim WSums(NGroups)
        For I = 1 To NGroups
            ExpSums(I) = 0.0
            WSums(I) = 0.0
        Next
        ' GroupOf regroups the averaged scores; ScoreMean and QuantMean are used only for the
        ' variances.
        For I = 1 To Total
            ScoreMean = ScoreMean + ExpScores(I)
            QuantMean = QuantMean + WScores(I)
            ExpSums(GroupOf(I)) = ExpSums(GroupOf(I)) + ExpScores(I)
            WSums(GroupOf(I)) = WSums(GroupOf(I)) + WScores(I)
        Next
        ScoreMean = ScoreMean / Total
        QuantMean = QuantMean / Total
        SSExp = 0.0
        SSW = 0.0
        For I = 1 To Total
            SSExp = SSExp + (ExpScores(I) - ScoreMean) ^ 2
            SSW = SSW + (WScores(I) - QuantMean) ^ 2
        Next
        ' Sample variances over all Total scores with Total − 1 in the denominator, so Total must
        ' be at least 2.
        VarExp = SSExp / (Total - 1)
        VarW = SSW / (Total - 1)
        StatExp = 0.0
        StatW = 0.0
        ' Each group's score sum is squared and divided in place by its unrounded size, so ExpSums
        ' and WSums afterwards hold the per-group terms.
        For I = 1 To NGroups
            ExpSums(I) = ExpSums(I) * ExpSums(I) / P(I)
            WSums(I) = WSums(I) * WSums(I) / P(I)
            StatExp = StatExp + ExpSums(I)
            StatW = StatW + WSums(I)
        Next
        Out1 = StatExp / VarExp
        Out2 = StatW / VarW
    End Sub

    ''' <summary>
    ''' Ranks all observations together with average ranks for ties and forms H = 12 / (n(n + 1)) ·
    ''' Σ (R_i − P(I)(n + 1)/2)² / P(I) from the group rank sums R_i. It then divides by 1 − ΣT/(n³
    ''' − n), where each tie run of length t adds t(t² − 1) to ΣT. Example: groups {1, 2} and {3, 4}
    ''' have R = 3 and 7 against an expected 5 each, so Σ = 2 + 2 = 4 and H = 4·12/4/5 = 2.4; with
    ''' no ties it stays 2.4.
    ''' </summary>
    Public Sub ComputeObjectSums(ByRef N As Integer, ByRef A(,) As Double, ByRef P() As Double, ByRef Out1 As Double)
        ' Kruskal-Wallis statistic with correction for ties
        Dim TieCount, Total As Integer
        Dim MaxTerm As Double
        Dim NPlus1 As Integer
        Dim Values() As Double
        Dim SortIdx(), GroupOf() As Integer
        Dim TieRankSum As Double
        Dim Idx, I, J, K As Integer
        Dim Sizes(N) As Integer
        Dim Ranks() As Double
        Dim TieTerm As Double
        Dim TieGroups As Integer
        Dim PrevValue As Double
        Dim RankSums() As Object
        For J = 1 To N
            Sizes(J) = CInt(P(J))
            ' Sizes(0) is the total of the rounded P(J) values and sizes every flattened array.
            Sizes(0) = CInt(Sizes(0) + P(J))
        Next
        ' As in ComputeRankCorrelation, A itself is passed to MatrixOps.ApplyRowSort.
        MatrixOps.ApplyRowSort(N, Sizes, A)
        ReDim Values(Sizes(0))
        ReDim SortIdx(Sizes(0))
        ReDim GroupOf(Sizes(0))
        Total = 0
        For J = 1 To N
            For K = 1 To Sizes(J)
                Total = Total + 1
                Values(Total) = A(J, K)
                SortIdx(Total) = Total
                GroupOf(Total) = J
            Next
        Next
        GradientSorter.SortByIndex(Total, Values, SortIdx)
        ReDim Ranks(Total)
        ' Same ranking scheme as ComputeTieCorrectedStatistic: the sentinel one below the smallest
        ' value starts the first run, runs close when the value changes or at the last element,
        ' and TieTerm accumulates t(t² − 1) per run.
        PrevValue = Values(SortIdx(1)) - 1.0
        TieTerm = 0.0
        TieGroups = 0
        For J = 1 To Total
            Idx = SortIdx(J)
            Ranks(Idx) = J
            If Values(Idx) = PrevValue Then
                TieCount = TieCount + 1
                TieRankSum = TieRankSum + J
                If J = Total AndAlso TieCount > 1 Then
                    TieRankSum = TieRankSum / TieCount
                    For I = 0 To TieCount - 1
                        Ranks(SortIdx(J - I)) = TieRankSum
                    Next
                    TieGroups = TieGroups + 1
                    TieTerm = TieTerm + TieCount * (TieCount * TieCount - 1.0)
                End If
            Else
                If TieCount > 1 Then
                    TieRankSum = TieRankSum / TieCount
                    For I = 1 To TieCount
                        Ranks(SortIdx(J - I)) = TieRankSum
                    Next
                    TieTerm = TieTerm + TieCount * (TieCount * TieCount - 1.0)
                    TieGroups = TieGroups + 1
                End If
                TieCount = 1
                PrevValue = Values(Idx)
                TieRankSum = J
            End If
        Next
        ReDim RankSums(N)
        Out1 = 0.0
        NPlus1 = Total + 1
        MaxTerm = Total * (Total * Total - 1.0)
        For J = 1 To Total
            ' Adds each flattened rank to the sum of its source group through GroupOf.
            RankSums(GroupOf(J)) = RankSums(GroupOf(J)) + Ranks(J)
        Next
        For J = 1 To N
            ' P(J)·(n + 1)/2 is the rank sum group J would have if its ranks averaged (n + 1)/2.
            Out1 = Out1 + (RankSums(J) - P(J) * NPlus1 / 2.0) ^ 2 / P(J)
        Next
        Out1 = Out1 * 12.0 / Total / NPlus1
        ' TieTerm equals MaxTerm when every observation ties, since one run of length n gives n(n²
        ' − 1), and that would make the divisor 0; within ConstantKeyValue(62) of that case, Out1
        ' is set to 0 instead.
        If Math.Abs(TieTerm - MaxTerm) > ConstantTable2.ConstantKeyValue(62) Then
            Out1 = Out1 / (1.0 - TieTerm / MaxTerm)
            Return
        End If
        Out1 = 0.0
    End Sub

    ''' <summary>
    ''' N selects the comparison family. A value of 1 gives two-sided comparisons of all I1(I1 −
    ''' 1)/2 pairs with integrand method 1; 2 gives one-sided comparisons, pairing each of the first
    ''' I1 − 1 groups with group I1, with method 2; any other value gives the two-sided form of
    ''' those I1 − 1 comparisons with method 4. N2 holds the I1 group sizes. Del is the root that
    ''' SolveForRoot finds for IntegrateProbabilityTerm(...) = Alpha inside the bracket from
    ''' ComputeProbabilityBounds.
    ''' </summary>
    Public Sub RunProbabilityCalculation(ByRef N As Integer, ByRef I1 As Integer, ByRef Alpha As Double, ByRef N2() As Integer, ByRef Del As Double)
        'This subroutine computes Del to give error rate Alpha.
        Dim Iter, IMax As Integer
        Dim Root, Upper, Lower As Double
        Dim Method, NComp, Sides As Integer
        Dim I As Integer
        ' Resets the tolerances and reallocates the coefficient arrays in G before they are filled
        ' below.
        InitializeProbabilityTables()
        Dim Nm1 As Integer = I1 - 1
        Select Case N
            Case 1
                Sides = 2
                Method = 1
                ' For example, I1 = 4 gives 6 pairwise comparisons.
                NComp = CInt(I1 * (I1 - 1) / 2.0)
            Case 2
                Sides = 1
                Method = 2
                NComp = I1 - 1
            Case Else
                Sides = 2
                Method = 4
                NComp = I1 - 1
        End Select
        With G
            InitializeProbabilityTables()
            'Compute the error degrees of freedom.
            .DFerror = 0.0
            ' Error degrees of freedom are Σ(N2(I) − 1); for example, sizes 5, 5 and 10 give 17.
            ' LGDFE stores ln Γ(DFerror/2) for the chi-square weighting in
            ' IntegrateProbabilityTerm.
            For I = 1 To I1
                .DFerror = .DFerror + (N2(I) - 1)
            Next
            .DFError2 = .DFerror / 2.0
            .LGDFE = NumericHelpers.LogGamma(.DFError2)
            For I = 1 To Nm1
                ' Comparisons with group I1 use sqrt(n_I / (n_I + n_I1)); for example, 5 and 10
                ' give sqrt(1/3) ≈ 0.577 and CoefC = 1/sqrt(1 − 1/3) ≈ 1.225. All-pairs uses 1/√2,
                ' which gives CoefC = √2. The '/' operator divides in floating point, so integer
                ' sizes are not truncated.
                If N > 1 Then
                    .Fact1(I) = Math.Sqrt(N2(I) / (N2(I) + N2(I1)))
                Else
                    .Fact1(I) = 1.0 / .Sqr2
                End If
                .CoefA(I) = .Fact1(I)
                ' CoefC is 1/sqrt(1 − a²), or 1/sqrt(1 − a² − b²) when the second coefficient is
                ' used, so the coefficients must leave that radicand positive for a real result.
                If .IFact <> 2 Then
                    .CoefC(I) = 1.0 / Math.Sqrt(1.0 - .CoefA(I) * .CoefA(I))
                Else
                    .CoefB(I) = .Fact2(I)
                    .CoefC(I) = 1.0 / Math.Sqrt(1.0 - .CoefA(I) * .CoefA(I) - .CoefB(I) * .CoefB(I))
                End If
            Next
            ' Lower and Upper come back as the starting bracket for the root search.
            ComputeProbabilityBounds(NComp, N, Sides, Alpha, Lower, Upper)
            ' IFact selects the integrand: the single-coefficient setup solves with the method
            ' chosen above, and the two-coefficient setup solves with method 3.
            If .IFact <> 2 Then
                SolveForRoot(Method, I1, Alpha, Lower, Upper, Root, IMax, Iter)
                Del = Root
                Return
            End If
            SolveForRoot(3, I1, Alpha, Lower, Upper, Root, IMax, Iter)
            Del = Root
        End With
    End Sub

    ''' <summary>
    ''' Every call resets the scalar settings and replaces the five coefficient arrays with fresh
    ''' zeroed ones of NDim + 1 elements, so any coefficients set earlier are lost. The quadrature
    ''' tables are built only on the first call, guarded by InitFlag. MaxIters = 9 caps the
    ''' root-finding iterations, and Precision = 0 selects the approximate normal CDF in
    ''' FillNormalUpperTails.
    ''' </summary>
    Public Sub InitializeProbabilityTables()
        'This subroutine initializes the common arrays and variables.
        Dim I As Integer
        With G
            .IFact = 1
            .Precision = 0
            .DFErrorMax = ConstantTable2.ConstantKeyValue(19)
            .CCEps = ConstantTable2.ConstantKeyValue(10489)
            .DEps = ConstantTable2.ConstantKeyValue(43)
            .MaxIters = 9
            .Sqr2 = GlobalState.SqrtTwo
            .PD = ConstantTable2.ConstantHashValue(114)
            .NDim = ConstantTable2.ConstantHashValue(149)
            .CoefA = New Double(.NDim) {}
            .CoefB = New Double(.NDim) {}
            .CoefC = New Double(.NDim) {}
            .Fact1 = New Double(.NDim) {}
            .Fact2 = New Double(.NDim) {}
            ' InitFlag keeps the tables across calls; G is a module-level field, so they persist
            ' for the life of the process.
            If .InitFlag <> 1 Then
                .InitFlag = 1
                .UpperPh = New Double(.PD) {}
                .UpperWh = New Double(.PD) {}
                .WhLn = New Double(.PD) {}
                .ZH = New Double(.PD) {}
                .LowerPl = New Double(.PD) {}
                .LowerWl = New Double(.PD) {}
                .CoefAH = New Double(7) {}
                .CoefBh = New Double(12) {}
                .UpperPh(1) = ConstantTable2.ConstantKeyValue(10490)
                .UpperPh(2) = ConstantTable2.ConstantKeyValue(10491)
                .UpperPh(3) = ConstantTable2.ConstantKeyValue(10492)
                .UpperPh(4) = ConstantTable2.ConstantKeyValue(10493)
                .UpperPh(5) = ConstantTable2.ConstantKeyValue(10494)
                .UpperPh(6) = ConstantTable2.ConstantKeyValue(10495)
                .UpperPh(7) = ConstantTable2.ConstantKeyValue(10496)
                .UpperPh(8) = ConstantTable2.ConstantKeyValue(10497)
                .UpperPh(9) = ConstantTable2.ConstantKeyValue(10498)
                .UpperPh(10) = ConstantTable2.ConstantKeyValue(10499)
                .UpperPh(11) = ConstantTable2.ConstantKeyValue(10500)
                .UpperPh(12) = ConstantTable2.ConstantKeyValue(10501)
                .UpperPh(13) = ConstantTable2.ConstantKeyValue(10502)
                .UpperPh(14) = ConstantTable2.ConstantKeyValue(10503)
                .UpperPh(15) = ConstantTable2.ConstantKeyValue(10504)
                .UpperPh(16) = ConstantTable2.ConstantKeyValue(10505)
                .UpperPh(17) = ConstantTable2.ConstantKeyValue(10506)
                .UpperPh(18) = ConstantTable2.ConstantKeyValue(10507)
                .UpperPh(19) = ConstantTable2.ConstantKeyValue(10508)
                .UpperPh(20) = ConstantTable2.ConstantKeyValue(10509)
                .UpperPh(21) = ConstantTable2.ConstantKeyValue(10510)
                .UpperPh(22) = ConstantTable2.ConstantKeyValue(10511)
                .UpperPh(23) = ConstantTable2.ConstantKeyValue(10512)
                .UpperPh(24) = ConstantTable2.ConstantKeyValue(10513)
                .UpperWh(1) = ConstantTable2.ConstantKeyValue(10514)
                .UpperWh(2) = ConstantTable2.ConstantKeyValue(10515)
                .UpperWh(3) = ConstantTable2.ConstantKeyValue(10516)
                .UpperWh(4) = ConstantTable2.ConstantKeyValue(10517)
                .UpperWh(5) = ConstantTable2.ConstantKeyValue(10518)
                .UpperWh(6) = ConstantTable2.ConstantKeyValue(10519)
                .UpperWh(7) = ConstantTable2.ConstantKeyValue(10520)
                .UpperWh(8) = ConstantTable2.ConstantKeyValue(10521)
                .UpperWh(9) = ConstantTable2.ConstantKeyValue(10522)
                .UpperWh(10) = ConstantTable2.ConstantKeyValue(10523)
                .UpperWh(11) = ConstantTable2.ConstantKeyValue(10524)
                .UpperWh(12) = ConstantTable2.ConstantKeyValue(10525)
                .UpperWh(13) = ConstantTable2.ConstantKeyValue(10526)
                .UpperWh(14) = ConstantTable2.ConstantKeyValue(10527)
                .UpperWh(15) = ConstantTable2.ConstantKeyValue(10528)
                .UpperWh(16) = ConstantTable2.ConstantKeyValue(10529)
                .UpperWh(17) = ConstantTable2.ConstantKeyValue(10530)
                .UpperWh(18) = ConstantTable2.ConstantKeyValue(10531)
                .UpperWh(19) = ConstantTable2.ConstantKeyValue(10532)
                .UpperWh(20) = ConstantTable2.ConstantKeyValue(10533)
                .UpperWh(21) = ConstantTable2.ConstantKeyValue(10534)
                .UpperWh(22) = ConstantTable2.ConstantKeyValue(10535)
                .UpperWh(23) = ConstantTable2.ConstantKeyValue(10536)
                .UpperWh(24) = ConstantTable2.ConstantKeyValue(10537)
                ' Only 24 node and weight pairs are stored, and entries 25 to 48 mirror them with
                ' negated nodes and equal weights, so the rule is symmetric about 0 and PD must be
                ' at least 48. ZH scales each node by √2, the form that ComputeSummedProbability
                ' uses as its normal argument, and WhLn keeps the log weights.
                For I = 1 To 24
                    .UpperPh(I + 24) = -.UpperPh(I)
                    .UpperWh(I + 24) = .UpperWh(I)
                    .ZH(I) = .Sqr2 * .UpperPh(I)
                    .ZH(I + 24) = -.ZH(I)
                    .WhLn(I) = Math.Log(.UpperWh(I))
                    .WhLn(I + 24) = .WhLn(I)
                Next
                .LowerPl(1) = ConstantTable2.ConstantKeyValue(10538)
                .LowerPl(2) = ConstantTable2.ConstantKeyValue(10539)
                .LowerPl(3) = ConstantTable2.ConstantKeyValue(10540)
                .LowerPl(4) = ConstantTable2.ConstantKeyValue(10541)
                .LowerPl(5) = ConstantTable2.ConstantKeyValue(10542)
                .LowerPl(6) = ConstantTable2.ConstantKeyValue(10543)
                .LowerPl(7) = ConstantTable2.ConstantKeyValue(10544)
                .LowerPl(8) = ConstantTable2.ConstantKeyValue(10545)
                .LowerPl(9) = ConstantTable2.ConstantKeyValue(10546)
                .LowerPl(10) = ConstantTable2.ConstantKeyValue(10547)
                .LowerPl(11) = ConstantTable2.ConstantKeyValue(10548)
                .LowerPl(12) = ConstantTable2.ConstantKeyValue(10549)
                .LowerPl(13) = ConstantTable2.ConstantKeyValue(10550)
                .LowerPl(14) = ConstantTable2.ConstantKeyValue(10551)
                .LowerPl(15) = ConstantTable2.ConstantKeyValue(10552)
                .LowerPl(16) = ConstantTable2.ConstantKeyValue(10553)
                .LowerPl(17) = ConstantTable2.ConstantKeyValue(10554)
                .LowerPl(18) = ConstantTable2.ConstantKeyValue(10555)
                .LowerPl(19) = ConstantTable2.ConstantKeyValue(10556)
                .LowerPl(20) = ConstantTable2.ConstantKeyValue(10557)
                .LowerPl(21) = ConstantTable2.ConstantKeyValue(10558)
                .LowerPl(22) = ConstantTable2.ConstantKeyValue(10559)
                .LowerPl(23) = ConstantTable2.ConstantKeyValue(10560)
                .LowerPl(24) = ConstantTable2.ConstantKeyValue(10561)
                .LowerWl(1) = ConstantTable2.ConstantKeyValue(10562)
                .LowerWl(2) = ConstantTable2.ConstantKeyValue(10563)
                .LowerWl(3) = ConstantTable2.ConstantKeyValue(10564)
                .LowerWl(4) = ConstantTable2.ConstantKeyValue(10565)
                .LowerWl(5) = ConstantTable2.ConstantKeyValue(10566)
                .LowerWl(6) = ConstantTable2.ConstantKeyValue(10567)
                .LowerWl(7) = ConstantTable2.ConstantKeyValue(10568)
                .LowerWl(8) = ConstantTable2.ConstantKeyValue(10569)
                .LowerWl(9) = ConstantTable2.ConstantKeyValue(10570)
                .LowerWl(10) = ConstantTable2.ConstantKeyValue(10571)
                .LowerWl(11) = ConstantTable2.ConstantKeyValue(10572)
                .LowerWl(12) = ConstantTable2.ConstantKeyValue(10573)
                .LowerWl(13) = ConstantTable2.ConstantKeyValue(10574)
                .LowerWl(14) = ConstantTable2.ConstantKeyValue(10575)
                .LowerWl(15) = ConstantTable2.ConstantKeyValue(10576)
                .LowerWl(16) = ConstantTable2.ConstantKeyValue(10577)
                .LowerWl(17) = ConstantTable2.ConstantKeyValue(10578)
                .LowerWl(18) = ConstantTable2.ConstantKeyValue(10579)
                .LowerWl(19) = ConstantTable2.ConstantKeyValue(10580)
                .LowerWl(20) = ConstantTable2.ConstantKeyValue(10581)
                .LowerWl(21) = ConstantTable2.ConstantKeyValue(10582)
                .LowerWl(22) = ConstantTable2.ConstantKeyValue(10583)
                .LowerWl(23) = ConstantTable2.ConstantKeyValue(10584)
                .LowerWl(24) = ConstantTable2.ConstantKeyValue(10585)
                ' The second rule is mirrored the same way; IntegrateProbabilityTerm maps these
                ' nodes from [−1, 1] onto its integration interval.
                For I = 1 To 24
                    .LowerPl(I + 24) = -.LowerPl(I)
                    .LowerWl(I + 24) = .LowerWl(I)
                Next
                .CoefAH(1) = ConstantTable2.ConstantKeyValue(10586)
                .CoefAH(2) = ConstantTable2.ConstantKeyValue(10587)
                .CoefAH(3) = ConstantTable2.ConstantKeyValue(10588)
                .CoefAH(4) = ConstantTable2.ConstantKeyValue(10589)
                .CoefAH(5) = ConstantTable2.ConstantKeyValue(10590)
                .CoefAH(6) = ConstantTable2.ConstantKeyValue(10591)
                .CoefAH(7) = ConstantTable2.ConstantKeyValue(10592)
                .CoefBh(1) = ConstantTable2.ConstantKeyValue(10593)
                .CoefBh(2) = ConstantTable2.ConstantKeyValue(10594)
                .CoefBh(3) = ConstantTable2.ConstantKeyValue(10595)
                .CoefBh(4) = ConstantTable2.ConstantKeyValue(10596)
                .CoefBh(5) = ConstantTable2.ConstantKeyValue(10597)
                .CoefBh(6) = ConstantTable2.ConstantKeyValue(10598)
                .CoefBh(7) = ConstantTable2.ConstantKeyValue(10599)
                .CoefBh(8) = ConstantTable2.ConstantKeyValue(10600)
                .CoefBh(9) = ConstantTable2.ConstantKeyValue(10601)
                .CoefBh(10) = ConstantTable2.ConstantKeyValue(10602)
                .CoefBh(11) = ConstantTable2.ConstantKeyValue(10603)
                .CoefBh(12) = ConstantTable2.ConstantKeyValue(10604)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Produces the bracket for SolveForRoot from a single-comparison quantile (Upper) and a
    ''' quantile adjusted for NComp comparisons (Lower). Normal quantiles replace t quantiles once
    ''' DFerror exceeds DFErrorMax. With ProbType 1 and Sides 1 neither bound is assigned;
    ''' RunProbabilityCalculation pairs type 1 only with two sides.
    ''' </summary>
    Public Sub ComputeProbabilityBounds(ByRef NComp As Integer, ByRef ProbType As Integer, ByRef Sides As Integer, ByRef Alpha As Double, ByRef Lower As Double, ByRef Upper As Double)
        Dim Kind As Integer
        Dim Prob As Double
        With G
            Kind = ProbType
            If Kind = 1 Then
                If Sides <> 1 Then
                    If .DFerror > .DFErrorMax Then
                        Upper = ApproximationMath.StandardNormalQuantile(0.5 + 0.5 * Alpha)
                        ' Math.Exp(Math.Log(Alpha) / NComp) is Alpha^(1/NComp). For example, Alpha
                        ' = 0.95 and NComp = 3 give about 0.9830, so Lower takes the quantile at
                        ' about 0.9915, against 0.975 for Upper.
                        Lower = ApproximationMath.StandardNormalQuantile(0.5 + 0.5 * Math.Exp(Math.Log(Alpha) / NComp))
                    Else
                        Upper = TwoSidedTCriticalValue(1.0 - Alpha, .DFerror)
                        Lower = TwoSidedTCriticalValue(1.0 - Math.Exp(Math.Log(Alpha) / NComp), .DFerror)
                    End If
                End If
            ElseIf Sides = 1 Then
                If .DFerror > .DFErrorMax Then
                    Upper = ApproximationMath.StandardNormalQuantile(Alpha)
                    Lower = ApproximationMath.StandardNormalQuantile(1.0 - (1.0 - Alpha) / NComp)
                Else
                    ' Prob = 2 − 2·Alpha, and TwoSidedTCriticalValue halves it, so Alpha = 0.95
                    ' gives the t quantile at 0.05 for Upper and, with NComp = 2, at 0.025 for
                    ' Lower.
                    Prob = 2.0 - Alpha - Alpha
                    Upper = TwoSidedTCriticalValue(Prob, .DFerror)
                    Prob = Prob / NComp
                    Lower = TwoSidedTCriticalValue(Prob, .DFerror)
                End If
            ElseIf .DFerror > .DFErrorMax Then
                Upper = ApproximationMath.StandardNormalQuantile(0.5 + 0.5 * Alpha)
                ' Bonferroni-style split: the two-sided remainder 1 − Alpha is divided among the
                ' NComp comparisons.
                Lower = ApproximationMath.StandardNormalQuantile(1.0 - 0.5 * (1.0 - Alpha) / NComp)
            Else
                Prob = 1.0 - Alpha
                Upper = TwoSidedTCriticalValue(Prob, .DFerror)
                Prob = Prob / NComp
                Lower = TwoSidedTCriticalValue(Prob, .DFerror)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Finds Root with IntegrateProbabilityTerm(Method, NGroups, Root, Scale) = Alpha by false
    ''' position with the Illinois adjustment. Status reports how it ended: 3 or 4 when Lower or
    ''' Upper already meets the tolerance CCEps; 1 when an iterate does; 2 when the bracket
    ''' half-width falls to DEps; 3 again when MaxIters run out; −1 when ten bracket widenings fail,
    ''' in which case Root is not assigned. Iterations holds the last iteration number.
    ''' </summary>
    Public Sub SolveForRoot(ByRef Method As Integer, ByRef NGroups As Integer, ByRef Alpha As Double, ByRef Lower As Double, ByRef Upper As Double, ByRef Root As Double, ByRef Status As Integer, ByRef Iterations As Integer)
        Dim SignPrev, FUpper, SignLower, Scale As Double
        Dim Iter As Integer
        Dim FRoot, FLower As Double
        Dim Expansions As Integer
        With G
            Status = 0
            Iterations = 0
            ' Scale is passed as the Limit argument of IntegrateProbabilityTerm on every
            ' evaluation.
            Scale = ConstantTable2.ConstantKeyValue(49)
            Expansions = 0
            Do
                FLower = IntegrateProbabilityTerm(Method, NGroups, Lower, Scale) - Alpha
                If Math.Abs(FLower) <= .CCEps Then
                    Root = Lower
                    Status = 3
                    Return
                End If
                SignLower = NumericHelpers.CopySign(1.0, FLower)
                FUpper = IntegrateProbabilityTerm(Method, NGroups, Upper, Scale) - Alpha
                If Math.Abs(FUpper) <= .CCEps Then
                    Root = Upper
                    Status = 4
                    Return
                End If
                ' The loop ends when the two function values differ in sign, or at once when
                ' NGroups is 2; otherwise both ends are multiplied by the constant factors and
                ' tried again, up to ten times.
                If NGroups = 2 OrElse Not (SignLower * FUpper > 0.0) Then Exit Do
                Status = -1
                Expansions = Expansions + 1
                If Expansions >= 10 Then Return
                Lower = Lower * ConstantTable2.ConstantKeyValue(502)
                Upper = Upper * ConstantTable2.ConstantKeyValue(60)
            Loop
            Root = Lower
            FRoot = FLower
            For Iter = 1 To .MaxIters
                If Math.Abs(FRoot) <= .CCEps Then
                    Status = 1
                    Return
                End If
                If Math.Abs(Upper - Lower) / 2.0 <= .DEps Then
                    Status = 2
                    Return
                End If
                ' Secant through the current bracket ends. For example, Lower = 1, Upper = 3,
                ' FLower = −0.2 and FUpper = 0.2 give Root = (−0.6 − 0.2)/(−0.4) = 2.
                Root = (FLower * Upper - FUpper * Lower) / (FLower - FUpper)
                SignPrev = NumericHelpers.CopySign(1.0, FRoot)
                FRoot = IntegrateProbabilityTerm(Method, NGroups, Root, Scale) - Alpha
                Iterations = Iter
                ' The end whose sign matches the new value is replaced. When that sign also
                ' matches the previous iterate, the kept end's function value is halved, which
                ' pulls the next secant point toward it and keeps one end from staying fixed.
                If SignLower * FRoot >= 0.0 Then
                    Lower = Root
                    FLower = FRoot
                    If FRoot * SignPrev > 0.0 Then FUpper = FUpper / 2.0
                Else
                    Upper = Root
                    FUpper = FRoot
                    If FRoot * SignPrev > 0.0 Then FLower = FLower / 2.0
                End If
            Next
            Status = 3
        End With
    End Sub

    ''' <summary>
    ''' Averages ComputeSummedProbability over the distribution of the estimated scale. With x =
    ''' sqrt(χ²/2) for χ² on DFerror degrees of freedom, x has density 2x^(df − 1)e^(−x²)/Γ(df/2);
    ''' each node adds Prob·exp(LogArg)·Width·weight, where Width = 2·HalfWidth supplies the factor
    ''' 2 and LGDFE the log gamma. Z = √2·x/√df equals sqrt(χ²/df) and scales Delta in the
    ''' integrand. Above DFErrorMax the scale is treated as known and Z is 1.
    ''' </summary>
    Public Function IntegrateProbabilityTerm(ByRef Method As Integer, ByRef NGroups As Integer, ByRef Delta As Double, ByRef Limit As Double) As Double
        Dim Result, Term, Z, Prob As Double
        Dim I, Last As Integer
        Dim Sum, HalfWidth, SqrtDf, LowerLimit, UpperLimit As Double
        Dim LogArg, X, UpperX, LowerX, Width, LogNorm As Double
        With G
            LowerLimit = ConstantTable2.ConstantKeyValue(10605)
            UpperLimit = ConstantTable2.ConstantKeyValue(10606)
            SqrtDf = Math.Sqrt(.DFerror)
            If .DFerror > .DFErrorMax Then
                Result = ComputeSummedProbability(Method, NGroups, Delta, 1.0)
                Return Result
            End If
            LogNorm = .LGDFE
            ' Integration runs over x from the point given by the chi-square quantile at
            ' LowerLimit up to Limit when Limit ≥ 0, otherwise up to the matching point for
            ' UpperLimit; ComputeBoundedStepSize uses Limit to pass its own upper bound.
            LowerX = Math.Sqrt(0.5 * ApproximationMath.ChiSquareInverseCdf(LowerLimit, .DFerror))
            If Limit >= 0.0 Then
                UpperX = Limit
            Else
                UpperX = Math.Sqrt(0.5 * ApproximationMath.ChiSquareInverseCdf(UpperLimit, .DFerror))
            End If
            Width = UpperX - LowerX
            HalfWidth = 0.5 * Width
            Sum = 0.0
            Last = .PD
            For I = 1 To Last
                ' Maps node LowerPl(I) from [−1, 1] onto [LowerX, UpperX]: −1 lands on LowerX and
                ' 1 on UpperX.
                X = HalfWidth * (1.0 + .LowerPl(I)) + LowerX
                Z = .Sqr2 * X / SqrtDf
                Prob = ComputeSummedProbability(Method, NGroups, Delta, Z)
                ' Working in logs keeps x^(DFerror − 1), e^(−x²) and Γ(DFerror/2) from overflowing
                ' or underflowing on their own.
                LogArg = (.DFerror - 1.0) * Math.Log(X) - X * X - LogNorm
                Term = Prob * Math.Exp(LogArg) * Width * .LowerWl(I)
                Sum = Sum + Term
            Next
            Result = Sum
        End With
        Return Result
    End Function

    ''' <summary>
    ''' Evaluates, for one scale value, products of normal upper-tail terms at shift Delta·Scale,
    ''' averaged by quadrature over a normal variable with nodes ZH and weights UpperWh. The
    ''' weighted sum is divided by the square root of ConstantKeyValue(228), or by its plain value
    ''' in the two-dimensional method 3. Method 1 raises one tail difference to NGroups − 1 and
    ''' multiplies by NGroups; 2 multiplies one-sided tails over the NGroups − 1 rows; 4 multiplies
    ''' two-sided differences over the rows; 3 adds a second variable through CoefB on a grid. Any
    ''' other method gives 0.
    ''' </summary>
    Public Function ComputeSummedProbability(ByRef Method As Integer, ByRef NGroups As Integer, ByRef Delta As Double, ByRef Scale As Double) As Double
        Dim BTerm, ATerm As Double
        Dim Col As Integer
        Dim Result As Double
        Dim Node, Last, Count, Half, Row As Integer
        Dim Sum, Ax As Double
        Dim I As Integer
        Dim Shift As Double
        Dim Dfn As Integer
        Dim Args(), Quant() As Double
        Dim Prods() As Object
        With G
            Select Case Method
                Case 1
                    Dfn = NGroups - 1
                    Shift = Delta * Scale
                    ReDim Args(.PD + .PD)
                    ReDim Quant(.PD + .PD)
                    ' Only the row 1 coefficients are read. In the all-pairs setting CoefA(1) =
                    ' 1/√2 and CoefC(1) = √2, whose product is 1, so Args(I) = −ZH(I) and Args(I +
                    ' PD) = −ZH(I) + √2·Shift.
                    For I = 1 To .PD
                        Ax = .CoefA(1) * .ZH(I)
                        Args(I) = -Ax * .CoefC(1)
                        Args(I + .PD) = -(Ax - Shift) * .CoefC(1)
                    Next
                    FillNormalUpperTails(.PD + .PD, Args, Quant, .Precision)
                    Sum = 0.0
                    For I = 1 To .PD
                        ' Quant(I) − Quant(I + PD) is the difference of the two upper tails,
                        ' raised to Dfn = NGroups − 1; a Dfn of 0 makes each term 1.
                        Sum = Sum + (Quant(I) - Quant(I + .PD)) ^ Dfn * .UpperWh(I)
                    Next
                    Sum = NGroups * Sum
                    Result = Sum / Math.Sqrt(ConstantTable2.ConstantKeyValue(228))
                Case 2
                    ReDim Args(.PD)
                    ReDim Quant(.PD + .PD)
                    ReDim Prods(.PD)
                    Dfn = NGroups - 1
                    Shift = Delta * Scale
                    For I = 1 To .PD
                        Prods(I) = 1.0
                    Next
                    ' Prods(I) accumulates, for each node, the product over rows of one upper
                    ' tail; only the first PD entries of Quant are filled here.
                    For Row = 1 To Dfn
                        For I = 1 To .PD
                            Ax = .CoefA(Row) * .ZH(I)
                            Args(I) = -(Ax + Shift) * .CoefC(Row)
                        Next
                        FillNormalUpperTails(.PD, Args, Quant, .Precision)
                        For I = 1 To .PD
                            Prods(I) = Prods(I) * Quant(I)
                        Next
                    Next
                    Sum = 0.0
                    For I = 1 To .PD
                        Sum = Sum + Prods(I) * .UpperWh(I)
                    Next
                    Result = Sum / Math.Sqrt(ConstantTable2.ConstantKeyValue(228))
                Case 3
                    ' Method 3 uses a grid of Half points with two arguments each; the second half
                    ' of Args holds the −Shift versions.
                    Half = ConstantTable2.ConstantHashValue(392)
                    Count = Half + Half
                    Last = Half - 1
                    ReDim Args(Count)
                    Dim Pairs(Half) As Object
                    Dim PairQuant(Count) As Double
                    Dfn = NGroups - 1
                    Shift = Delta * Scale
                    For I = 1 To Half
                        Pairs(I) = 1.0
                    Next
                    For Row = 1 To Dfn
                        For I = 0 To Last
                            ' Node cycles through the first 24 nodes, and I + 1 − Node is the
                            ' multiple of 24 at or below I; for example, I = 25 gives Node 2 and
                            ' 24. Col turns that block offset into the second node index through
                            ' ConstantKeyValue(684).
                            Node = I Mod 24 + 1
                            Col = CInt((I + 1 - Node) / ConstantTable2.ConstantKeyValue(684) + 1.0)
                            ATerm = .CoefA(Row) * .ZH(Node)
                            BTerm = .CoefB(Row) * .ZH(Col)
                            Args(I + 1) = -(ATerm + BTerm + Shift) * .CoefC(Row)
                            Args(I + Half + 1) = -(ATerm + BTerm - Shift) * .CoefC(Row)
                        Next
                        FillNormalUpperTails(Count, Args, PairQuant, .Precision)
                        For I = 1 To Half
                            Pairs(I) = Pairs(I) * (PairQuant(I) - PairQuant(I + Half))
                        Next
                    Next
                    Sum = 0.0
                    For I = 0 To Last
                        Node = I Mod 24 + 1
                        Col = CInt((I + 1 - Node) / ConstantTable2.ConstantKeyValue(684) + 1.0)
                        ' Both weights multiply, and the sum is divided by ConstantKeyValue(228)
                        ' itself rather than by its square root as in the one-dimensional methods.
                        Sum = Sum + Pairs(I + 1) * .UpperWh(Node) * .UpperWh(Col)
                    Next
                    Result = Sum / ConstantTable2.ConstantKeyValue(228)
                Case 4
                    ReDim Args(.PD + .PD)
                    ReDim Quant(.PD + .PD)
                    ReDim Prods(.PD)
                    Dfn = NGroups - 1
                    Shift = Delta * Scale
                    For I = 1 To .PD
                        Prods(I) = 1.0
                    Next
                    ' Two-sided form of method 2: each row contributes the tail difference between
                    ' the −(Ax + Shift) and −(Ax − Shift) arguments, multiplied across the NGroups
                    ' − 1 rows.
                    For Row = 1 To Dfn
                        For I = 1 To .PD
                            Ax = .CoefA(Row) * .ZH(I)
                            Args(I) = -(Ax + Shift) * .CoefC(Row)
                            Args(I + .PD) = -(Ax - Shift) * .CoefC(Row)
                        Next
                        FillNormalUpperTails(.PD + .PD, Args, Quant, .Precision)
                        For I = 1 To .PD
                            Prods(I) = Prods(I) * (Quant(I) - Quant(I + .PD))
                        Next
                    Next
                    Sum = 0.0
                    For I = 1 To .PD
                        Sum = Sum + Prods(I) * .UpperWh(I)
                    Next
                    Result = Sum / Math.Sqrt(ConstantTable2.ConstantKeyValue(228))
                Case Else
                    Result = 0.0
            End Select
        End With
        Return Result
    End Function

    ''' <summary>
    ''' Converts each X(I) into the upper tail 1 − Φ(X(I)) in Q(I) for I = 1..N, so Q needs at least
    ''' N + 1 elements; the two loops differ only in the CDF routine they call.
    ''' </summary>
    Public Sub FillNormalUpperTails(ByRef N As Integer, ByRef X() As Double, ByRef Q() As Double, ByRef Precision As Integer)
        Dim I As Integer
        If Precision = 0 Then
            For I = 1 To N
                ' InitializeProbabilityTables sets Precision to 0, so StandardNormalCdfApprox is the
                ' path taken after it. X and Q are 1-based.
                Q(I) = 1.0 - ApproximationMath.StandardNormalCdfApprox(X(I))
            Next
            Return
        End If
        For I = 1 To N
            Q(I) = 1.0 - ApproximationMath.StandardNormalCdf(X(I))
        Next
    End Sub

    ''' <summary>
    ''' Halves P and returns the magnitude of the t quantile there, so P = 0.05 yields the size of
    ''' the 0.025 quantile, which by symmetry equals the 0.975 quantile.
    ''' </summary>
    Public Function TwoSidedTCriticalValue(ByRef P As Double, ByRef Df As Double) As Double
        Dim HalfP As Double = P / 2.0
        Return Math.Abs(ApproximationMath.StudentTQuantile(HalfP, Df))
    End Function

    ''' <summary>
    ''' Finds the critical value for confidence 1 − Alpha with RunProbabilityCalculation, turns the
    ''' difference Delta into a standardized ratio for the pair of sizes with the smallest 1/n_i +
    ''' 1/n_j, and integrates the matching method up to that ratio. Result is 1 − Alpha when
    ''' Ratio/Crit reaches ConstantKeyValue(184), and is clamped to [0, 1 − Alpha].
    ''' IntegrateProbabilityTerm uses whatever DFerror and coefficients the last
    ''' RunProbabilityCalculation call left in G.
    ''' </summary>
    Public Sub ComputeBoundedStepSize(ByRef ProbType As Integer, ByRef NGroups As Integer, ByRef Alpha As Double, ByRef Sizes() As Integer, ByRef Delta As Double, ByRef Result As Double)
        Dim Crit, MinInv As Double
        Dim I, J, LastI, Pos As Integer
        Dim Crits() As Double
        Dim Inv, Scaled, Ratio, MinRatio As Double
        Dim HalfDelta As Double = Delta / 2.0
        Dim Reordered() As Integer
        With G
            Select Case ProbType
                Case 1
                    RunProbabilityCalculation(ProbType, NGroups, 1.0 - Alpha, Sizes, Crit)
                    ' Smallest 1/n_i + 1/n_j over all pairs: sizes 4, 6 and 10 give 0.417, 0.35
                    ' and 0.267, so MinInv = 0.267.
                    MinInv = 1.0 / Sizes(1) + 1.0 / Sizes(2)
                    LastI = NGroups - 1
                    For I = 1 To LastI
                        For J = I + 1 To NGroups
                            Inv = 1.0 / Sizes(I) + 1.0 / Sizes(J)
                            If Inv < MinInv Then MinInv = Inv
                        Next
                    Next
                    ' Ratio = Delta/2 · sqrt(DFerror/2 / MinInv) / Crit, passed as the upper
                    ' integration limit with Crit taking the place of Delta.
                    Ratio = Math.Sqrt(.DFerror * 0.5 / MinInv) * HalfDelta / Crit
                    If Ratio / Crit < ConstantTable2.ConstantKeyValue(184) Then
                        Result = IntegrateProbabilityTerm(1, NGroups, Crit, Ratio)
                    Else
                        Result = 1.0 - Alpha
                    End If
                Case 2
                    ReDim Crits(NGroups)
                    ReDim Reordered(NGroups)
                    For I = 1 To NGroups
                        Pos = 0
                        For J = 1 To NGroups
                            If I <> J Then
                                Pos = Pos + 1
                                Reordered(Pos) = Sizes(J)
                            Else
                                Reordered(NGroups) = Sizes(J)
                            End If
                        Next
                        Pos = 0
                        ' An earlier group of the same size puts the same size in the last slot,
                        ' so its critical value is reused; in the example, group 3 reuses group
                        ' 1's.
                        For J = 1 To I - 1
                            If Reordered(NGroups) = Sizes(J) Then
                                Pos = J
                                Exit For
                            End If
                        Next
                        If Pos = 0 Then
                            RunProbabilityCalculation(ProbType, NGroups, 1.0 - Alpha, Reordered, Crit)
                            Crits(I) = Crit
                        Else
                            Crits(I) = Crits(Pos)
                        End If
                    Next
                    ' DFerror is Σ(n_i − 1) in any order, so the value left by the last solve
                    ' serves for every group.
                    Scaled = HalfDelta * Math.Sqrt(.DFerror * 0.5)
                    ' MinRatio starts at the magnitude of ConstantKeyValue(9) and drops to the
                    ' smallest Delta/2·sqrt(DFerror/2)/sqrt(1/n_i + 1/n_j)/Crits(I) over ordered
                    ' pairs; the critical values are then averaged into Crit.
                    MinRatio = Math.Abs(ConstantTable2.ConstantKeyValue(9))
                    Crit = 0.0
                    For I = 1 To NGroups
                        Crit = Crit + Crits(I)
                        For J = 1 To NGroups
                            If I <> J Then
                                Inv = Math.Sqrt(1.0 / Sizes(I) + 1.0 / Sizes(J))
                                Ratio = Scaled / Inv / Crits(I)
                                If Ratio < MinRatio Then MinRatio = Ratio
                            End If
                        Next
                    Next
                    Crit = Crit / NGroups
                    If MinRatio / Crit < ConstantTable2.ConstantKeyValue(184) Then
                        Result = IntegrateProbabilityTerm(2, NGroups, Crit, MinRatio)
                    Else
                        Result = 1.0 - Alpha
                    End If
                Case Else
                    RunProbabilityCalculation(ProbType, NGroups, 1.0 - Alpha, Sizes, Crit)
                    MinInv = 1.0 / Sizes(1) + 1.0 / Sizes(NGroups)
                    LastI = NGroups - 1
                    For I = 2 To LastI
                        Inv = 1.0 / Sizes(I) + 1.0 / Sizes(NGroups)
                        If Inv < MinInv Then MinInv = Inv
                    Next
                    Ratio = Math.Sqrt(.DFerror * 0.5 / MinInv) * HalfDelta / Crit
                    If Ratio / Crit < ConstantTable2.ConstantKeyValue(184) Then
                        Result = IntegrateProbabilityTerm(4, NGroups, Crit, Ratio)
                    Else
                        Result = 1.0 - Alpha
                    End If
            End Select
        End With
        ' Clamps the result into [0, 1 − Alpha].
        If Result < 0.0 Then Result = 0.0
        If Result > 1.0 - Alpha Then Result = 1.0 - Alpha
    End Sub

    ''' <summary>
    ''' Returns 1 for P outside the open interval (0, 1), including exactly 0 or 1. Otherwise it
    ''' packs X, N and P into the 1-based Params array and returns what
    ''' NumericalMethods.BrentMinimize yields with method 2 and the constant start points, tolerance
    ''' and iteration limit. The iteration limit reuses ConstantHashValue(149), the same entry that
    ''' sizes G's coefficient arrays.
    ''' </summary>
    Public Function ComputeBivariateProbability(ByRef N As Integer, ByRef X As Double, ByRef P As Double) As Double
        Dim StartA, StartB, Tol As Double
        Dim MaxIter, Method As Integer
        Dim Result As Double
        If P >= 1.0 Or P <= 0.0 Then
            Result = 1.0
        Else
            Dim Params(3) As Double
            Dim Flag As Integer
            Params(1) = X
            Params(2) = N
            Params(3) = P
            MaxIter = ConstantTable2.ConstantHashValue(149)
            Tol = ConstantTable2.ConstantKeyValue(41)
            StartA = ConstantTable2.ConstantKeyValue(409)
            StartB = ConstantTable2.ConstantKeyValue(93)
            Method = 2
            Flag = 0
            Result = NumericalMethods.BrentMinimize(Method, Flag, StartA, StartB, Tol, Params, MaxIter)
        End If
        Return Result
    End Function
End Module
