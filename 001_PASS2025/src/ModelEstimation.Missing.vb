Partial Module ModelEstimation

	''' <summary>
	''' Fits the covariance parameters by differential evolution (SolutionType 0), the settings in
	''' DE: NumInd candidates (at least 4, else 10 per parameter), drawn around the current PList
	''' values within +- Range (variances kept positive, correlations inside -1 .. 1). Each generation
	''' mixes three other candidates with weight Mutate and crossover rate Inheritance and keeps the
	''' trial when its likelihood (FindLike on pool 0) is not lower. The search stops after MaxIters
	''' generations, or after MinIters once the spread of the likelihoods falls below MinObj. The best
	''' candidate is evaluated again into Pool(0), copied to PoolBest, and its estimates are finished
	''' as in RunModelFit (RunEstimationStage stage 2). DE.iter receives the generations run.
	''' </summary>
	Public Sub FitByDifferentialEvolution(ByRef a As MixedModelTypes.MxM_Type, ByRef b As PASS_2025.PanelFrm)
		Dim n As Integer = a.NumPlist
		If n < 1 Then Exit Sub
		TermTestBuilder.PrepareModelFit(a)
		Dim size As Integer = a.DE.NumInd
		If size < 4 Then size = Math.Max(4, 10 * n)
		Dim mutate As Double = If(a.DE.Mutate > 0.0, a.DE.Mutate, 0.8)
		Dim crossover As Double = If(a.DE.Inheritance > 0.0, a.DE.Inheritance, 0.9)
		Dim range As Double = If(a.DE.Range > 0.0, a.DE.Range, 1.0)
		Dim maxIters As Integer = If(a.DE.MaxIters > 0, a.DE.MaxIters, 100)
		Dim random As New System.Random(If(a.DE.Seed <> 0, a.DE.Seed, 1))
		Dim zero As Integer = 0
		Dim population(size, n) As Double
		Dim fitness(size) As Double
		Dim trial(n) As Double
		Dim i As Integer, k As Integer

		For i = 1 To size
			For k = 1 To n
				Dim value As Double = a.PList(k).Value
				If i > 1 Then value += range * (2.0 * random.NextDouble() - 1.0)
				trial(k) = KeepInRange(a.PList(k).DiagType, value)
				population(i, k) = trial(k)
			Next k
			fitness(i) = EvaluateCandidate(a, trial)
		Next i

		Dim generation As Integer
		For generation = 1 To maxIters
			a.DE.iter = generation
			For i = 1 To size
				Dim r1 As Integer, r2 As Integer, r3 As Integer
				Do : r1 = random.Next(1, size + 1) : Loop While r1 = i
				Do : r2 = random.Next(1, size + 1) : Loop While r2 = i Or r2 = r1
				Do : r3 = random.Next(1, size + 1) : Loop While r3 = i Or r3 = r1 Or r3 = r2
				Dim forced As Integer = random.Next(1, n + 1)
				For k = 1 To n
					If k = forced Or random.NextDouble() < crossover Then
						trial(k) = KeepInRange(a.PList(k).DiagType, population(r1, k) + mutate * (population(r2, k) - population(r3, k)))
					Else
						trial(k) = population(i, k)
					End If
				Next k
				Dim score As Double = EvaluateCandidate(a, trial)
				If score >= fitness(i) Then
					fitness(i) = score
					For k = 1 To n
						population(i, k) = trial(k)
					Next k
				End If
			Next i
			Dim best As Double = Double.NegativeInfinity, worst As Double = Double.PositiveInfinity
			For i = 1 To size
				best = Math.Max(best, fitness(i))
				worst = Math.Min(worst, fitness(i))
			Next i
			If generation >= a.DE.MinIters AndAlso best - worst < a.DE.MinObj Then Exit For
		Next generation

		Dim bestIndex As Integer = 1
		For i = 2 To size
			If fitness(i) > fitness(bestIndex) Then bestIndex = i
		Next i
		For k = 1 To n
			trial(k) = population(bestIndex, k)
		Next k
		TermTestBuilder.FindLike(zero, a, trial)
		a.Nr.BestLike = a.Pool(0).Likelihood
		a.Nr.LastLike = a.Nr.BestLike
		a.Nr.BestInd = 0
		a.PoolBest = CType(a.Pool(0).Clone, MixedModelTypes.MxM_PoolType)
		Dim stage As Integer = 2
		SearchSteps.RunEstimationStage(stage, zero, a, b)
	End Sub

	''' <summary>Likelihood of one candidate on pool 0; an unusable candidate scores minus infinity.</summary>
	Private Function EvaluateCandidate(ByRef a As MixedModelTypes.MxM_Type, ByVal values() As Double) As Double
		Dim zero As Integer = 0
		TermTestBuilder.FindLike(zero, a, values)
		If a.Pool(0).LikeTrouble <> 0 Or a.Pool(0).GOkay = 0 Then Return Double.NegativeInfinity
		Return a.Pool(0).Likelihood
	End Function

	Private Function KeepInRange(ByVal diagType As Integer, ByVal value As Double) As Double
		If diagType = 1 Then Return Math.Max(-0.9999, Math.Min(0.9999, value))
		Return Math.Max(0.00000001, Math.Abs(value))
	End Function

End Module
