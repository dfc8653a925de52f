' Computes per-group sizes from the weights in MatrixM and the per-group values in ValuesU of a
' WorkspaceState. In every array, slot 0 holds a total and slots 1 to CountS hold one entry per
' group. Each Compute routine first rebuilds MatrixM(0) as the weight sum, then passes the state's
' arrays by reference to a matching Allocate routine, which may replace ValuesT, ValuesV or
' CountValues with new arrays. ComputeMomentRatio and ComputeZeta first derive a rounded-up
' overall size in ValuesV(0) from a normal quantile. EstimateLimit works from an existing
' allocation in CountValues instead, turning it into a spread and a threshold.
Partial Friend Module SolverSteps
  Private Enum LoopPhase
    Start = 0
    Middle = 1
    Finish = 2
    Count = 3
  End Enum

  ''' <summary>
  ''' Fills slot 0 of MatrixM and ValuesU, then sets Weight1, Variance2 and ThresholdValue only when
  ''' the weight sum exceeds CountS; otherwise those three keep their earlier values.
  ''' </summary>
  Private Sub EstimateLimit(ByRef state As PowerTypes.WorkspaceState)
    Dim index As Integer
    Dim total As Double
    Dim sampleTotal As Double
    Dim variance As Double
    Dim population As Double
    Dim weight As Double
    Dim term As Double
    Dim level As Double

    total = 0

    '   Compute Moments
    state.MatrixM(0) = 0
    state.ValuesU(0) = 0
    ' ValuesU(0) becomes the weighted root mean square: for M = {3, 5} and U = {2, 1}, sqrt((4*3 +
    ' 1*5) / 8) = sqrt(17/8) ≈ 1.458.
    For index = 1 To state.CountS
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
      state.ValuesU(0) = state.ValuesU(0) + state.ValuesU(index) * state.ValuesU(index) * state.MatrixM(index)
    Next index
    If state.MatrixM(0) > 0 Then
      state.ValuesU(0) = Math.Sqrt(state.ValuesU(0) / state.MatrixM(0))
    End If
    sampleTotal = state.MatrixM(0)

    If sampleTotal > state.CountS Then
      For index = 1 To state.CountS
        population = state.CountValues(index)
        weight = state.MatrixM(index)
        term = state.ValuesU(index) * state.ValuesU(index)
        ' Each term is U² times M times the part of M above the group's allocation, divided by
        ' that allocation. With allocations {1, 2} in the example above, the terms are 4*3*2/1 =
        ' 24 and 1*5*3/2 = 7.5.
        term = term * weight * NumericHelpers.MaxDouble(weight - population, 0) / population
        total = total + term
      Next index
      ' Dividing twice by the weight sum scales the example total of 31.5 to 31.5/64 ≈ 0.492.
      variance = total / sampleTotal / sampleTotal

      ' The same level formula is repeated in ComputeMomentRatio and ComputeZeta, so all three use
      ' one quantile for a given Mean1Value.
      level = 1 - (1 - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
      state.Weight1 = ApproximationMath.StandardNormalQuantile(level)
      state.Variance2 = Math.Sqrt(Math.Abs(variance))

      state.ThresholdValue = Math.Abs(state.Weight1 * state.Variance2)
    End If
  End Sub

  ''' <summary>
  ''' Writes ceiling(M0*moment / (M0²*scale² + moment)) into ValuesV(0). With M = {3, 5}, U = {2, 1}
  ''' and scale 1, that is ceiling(136/81) = 2. It then splits that total in proportion to the
  ''' weights.
  ''' </summary>
  Private Sub ComputeMomentRatio(ByRef state As PowerTypes.WorkspaceState, ByVal design As PowerTypes.PassP2Type)
    Dim moment As Double
    Dim numerator As Double
    Dim level As Double
    Dim quantile As Double
    Dim scale As Double
    Dim denominator As Double
    Dim squared As Double
    Dim index As Integer

    moment = 0
    state.MatrixM(0) = 0
    For index = 1 To state.CountS
      squared = state.ValuesU(index) * state.ValuesU(index)
      moment = moment + state.MatrixM(index) * squared
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
    Next index
    numerator = state.MatrixM(0) * moment

    level = 1 - (1 - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
    quantile = ApproximationMath.StandardNormalQuantile(level)
    ' A zero quantile is replaced by 1 so that the division for scale cannot fail.
    If quantile = 0 Then
      quantile = 1
    End If
    scale = state.Weight2 / quantile

    state.ValuesV = New Double(state.CountS) {}
    state.ValuesV(0) = 0
    denominator = state.MatrixM(0) * state.MatrixM(0) * scale * scale + moment
    ' With a zero denominator, ValuesV(0) stays 0 and the split assigns nothing beyond the
    ' rounding pass.
    If denominator <> 0 Then
      state.ValuesV(0) = Math.Ceiling(numerator / denominator)
    End If

    AllocateByProportion(state.CountS, state.MatrixM, state.ValuesT, state.ValuesV, state.CountValues)
  End Sub

  ''' <summary>
  ''' Splits targets(0) by weight share and rounds to whole numbers whose sum is CInt(targets(0)),
  ''' using the largest remainder. Weights(0) must already hold the weight sum.
  ''' </summary>
  Private Sub AllocateByProportion(ByRef count As Integer, ByRef weights() As Double, ByRef proportions() As Double, ByRef targets() As Double, ByRef allocation() As Double)
    Dim rounded() As Double
    Dim assigned As Double
    Dim best As Double
    Dim gap As Double
    Dim selected As Integer
    Dim index As Integer
    Dim extra As Integer
    Dim candidate As Integer

    ' Because the parameter is ByRef, this new array replaces the caller's CountValues; its slot 0
    ' is left at 0.
    allocation = New Double(count) {}

    ' Compute Proportions
    proportions = New Double(count) {}
    For index = 1 To count
      proportions(index) = weights(index) / weights(0)
      targets(index) = targets(0) * proportions(index)
    Next index

    ' Compute Numbers
    rounded = New Double(count) {}
    assigned = 0
    For index = 1 To count
      ' Int rounds toward negative infinity, so for non-negative targets the sum of the floors
      ' never exceeds targets(0).
      rounded(index) = Int(targets(index))
      assigned = assigned + rounded(index)
    Next index

    ' Each spare unit goes to the entry with the largest gap left. For targets 0.75 and 1.25, the
    ' floors {0, 1} leave one unit, which goes to entry 1, giving {1, 1}.
    For extra = 1 To CInt(targets(0) - assigned)
      ' Starting below any possible gap lets the first candidate always be selected. The strict
      ' comparison sends ties to the lowest index.
      best = 0 - count
      selected = 0
      For candidate = 1 To count
        gap = targets(candidate) - rounded(candidate)
        If gap > best Then
          best = gap
          selected = candidate
        End If
      Next candidate
      If selected > 0 Then
        ' After a unit is added, that entry's gap drops by 1, so the next unit goes to the
        ' next-largest remainder.
        rounded(selected) = rounded(selected) + 1
      Else
        rounded(1) = rounded(1) + 1
      End If
    Next extra

    assigned = 0
    For index = 1 To count
      assigned = assigned + rounded(index)
      allocation(index) = rounded(index)
    Next index

    ResetMinimum(count, allocation, weights)
  End Sub

  ''' <summary>
  ''' Like ComputeMomentRatio, but the numerator is the square of the sum of M*|U|. For M = {3, 5}
  ''' and U = {2, 1}, scores are 6 and 5, and ceiling(121/81) = 2.
  ''' </summary>
  Private Sub ComputeZeta(ByRef state As PowerTypes.WorkspaceState, ByVal design As PowerTypes.PassP2Type)
    Dim scores() As Double
    Dim moment As Double
    Dim level As Double
    Dim quantile As Double
    Dim scale As Double
    Dim numerator As Double
    Dim denominator As Double
    Dim squared As Double
    Dim index As Integer

    moment = 0
    scores = New Double(state.CountS) {}
    scores(0) = 0
    state.MatrixM(0) = 0
    For index = 1 To state.CountS
      squared = state.ValuesU(index) * state.ValuesU(index)
      scores(index) = state.MatrixM(index) * Math.Sqrt(squared)
      scores(0) = scores(0) + scores(index)
      moment = moment + state.MatrixM(index) * squared
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
    Next index

    level = 1 - (1 - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
    quantile = ApproximationMath.StandardNormalQuantile(level)
    If quantile = 0 Then
      quantile = 1
    End If
    scale = state.Weight2 / quantile

    state.ValuesV = New Double(state.CountS) {}
    state.ValuesV(0) = 0
    numerator = scores(0) * scores(0)
    denominator = state.MatrixM(0) * state.MatrixM(0) * scale * scale + moment
    If denominator <> 0 Then
      state.ValuesV(0) = Math.Ceiling(numerator / denominator)
    End If

    ' The split follows the scores rather than the raw weights.
    AllocateByWeight(state.CountS, state.MatrixM, scores, state.ValuesV, state.CountValues)
  End Sub

  ''' <summary>
  ''' Unlike the other splitters, this routine writes into the caller's existing allocation array,
  ''' so that array must already have at least count+1 slots. Its slot 0 is left unchanged.
  ''' </summary>
  Private Sub AllocateByWeight(ByRef count As Integer, ByRef weights() As Double, ByRef scores() As Double, ByRef targets() As Double, ByRef allocation() As Double)
    Dim rounded() As Double
    Dim assigned As Double
    Dim best As Double
    Dim gap As Double
    Dim selected As Integer
    Dim index As Integer
    Dim extra As Integer
    Dim candidate As Integer

    For index = 1 To count
      ' With targets(0) = 2 and scores {6, 5}, the targets are 1.09 and 0.91. The floors {1, 0}
      ' leave one unit for entry 2, giving {1, 1}.
      targets(index) = targets(0) * scores(index) / scores(0)
    Next index

    ' Compute Numbers
    rounded = New Double(count) {}
    assigned = 0
    For index = 1 To count
      rounded(index) = Int(targets(index))
      assigned = assigned + rounded(index)
    Next index

    For extra = 1 To CInt(targets(0) - assigned)
      best = 0 - count
      selected = 0
      For candidate = 1 To count
        gap = targets(candidate) - rounded(candidate)
        If gap > best Then
          best = gap
          selected = candidate
        End If
      Next candidate
      If selected > 0 Then
        rounded(selected) = rounded(selected) + 1
      Else
        rounded(1) = rounded(1) + 1
      End If
    Next extra

    assigned = 0
    For index = 1 To count
      assigned = assigned + rounded(index)
      allocation(index) = rounded(index)
    Next index

    ResetMinimum(count, allocation, weights)
  End Sub

  Private Sub ComputeProportionalTotal(ByRef method As Integer, ByRef total As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
    Dim index As Integer

    state.MatrixM(0) = 0
    For index = 1 To state.CountS
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
    Next index
    ' A non-positive weight sum returns status 1 without touching the allocation.
    If state.MatrixM(0) <= 0 Then
      status = 1
      Return
    End If

    AllocateProportional(method, total, state.CountS, state.MatrixM, state.ValuesT, state.CountValues, status)
    ' Writes back into the caller's total the allocation sum that AllocateProportional stored in
    ' slot 0.
    total = state.CountValues(0)
  End Sub

  ''' <summary>
  ''' Does not change entries 1 to count of the allocation. It only refreshes proportions and puts
  ''' their sum in allocation(0), taking that sum before ResetMinimum runs.
  ''' </summary>
  Private Sub AllocateProportional(ByRef method As Integer, ByRef total As Double, ByRef count As Integer, ByRef weights() As Double, ByRef proportions() As Double, ByRef allocation() As Double, ByRef status As Integer)
    Dim index As Integer

    status = 0
    proportions = New Double(count) {}
    allocation(0) = 0
    For index = 1 To count
      If weights(0) > 0 Then
        proportions(index) = weights(index) / weights(0)
      End If
      allocation(0) = allocation(0) + allocation(index)
    Next index

    ResetMinimum(count, allocation, weights)
  End Sub

  Private Sub ComputeEqualTotal(ByRef method As Integer, ByRef total As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
    Dim index As Integer

    state.MatrixM(0) = 0
    For index = 1 To state.CountS
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
    Next index
    If state.MatrixM(0) <= 0 Then
      status = 1
      Return
    End If

    AllocateEqual(method, total, state.CountS, state.MatrixM, state.ValuesT, state.CountValues, status)
  End Sub

  ''' <summary>
  ''' Gives every entry the same value: count 3 and total 4 give {12, 4, 4, 4}, with the sum in slot
  ''' 0.
  ''' </summary>
  Private Sub AllocateEqual(ByRef method As Integer, ByRef total As Double, ByRef count As Integer, ByRef weights() As Double, ByRef proportions() As Double, ByRef allocation() As Double, ByRef status As Integer)
    Dim index As Integer

    status = 0
    allocation = New Double(count) {}
    proportions = New Double(count) {}
    allocation(0) = 0
    For index = 1 To count
      If weights(0) > 0 Then
        proportions(index) = weights(index) / weights(0)
      End If
      allocation(index) = total
      allocation(0) = allocation(0) + allocation(index)
    Next index

    ResetMinimum(count, allocation, weights)
  End Sub

  Private Sub ComputeOptimalTotal(ByRef method As Integer, ByRef total As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
    Dim index As Integer

    state.MatrixM(0) = 0
    For index = 1 To state.CountS
      state.MatrixM(0) = state.MatrixM(0) + state.MatrixM(index)
    Next index
    If state.MatrixM(0) <= 0 Then
      status = 1
      Return
    End If

    AllocateOptimal(method, total, state.CountS, state.MatrixM, state.ValuesU, state.ValuesT, state.ValuesV, state.CountValues, status)
  End Sub

  ''' <summary>
  ''' Rule 0 splits total by weight share. Rule 1 splits it by weight times the square root of
  ''' U²*w/(w−1). Any other method value leaves all targets at zero.
  ''' </summary>
  Private Sub AllocateOptimal(ByRef method As Integer, ByRef total As Double, ByRef count As Integer, ByRef weights() As Double, ByRef deviations() As Double, ByRef proportions() As Double, ByRef targets() As Double, ByRef allocation() As Double, ByRef status As Integer)
    Dim rounded() As Double
    Dim scores() As Double
    Dim assigned As Double
    Dim adjusted As Double
    Dim spread As Double
    Dim best As Double
    Dim gap As Double
    Dim selected As Integer
    Dim rule As Integer
    Dim index As Integer
    Dim extra As Integer
    Dim candidate As Integer

    status = 0
    targets = New Double(count) {}
    proportions = New Double(count) {}
    allocation = New Double(count) {}
    targets(0) = 0
    rule = method

    If rule = 0 Then
      For index = 1 To count
        ' The unguarded division relies on ComputeOptimalTotal having rejected a non-positive
        ' weight sum.
        proportions(index) = weights(index) / weights(0)
        targets(index) = total * proportions(index)
        targets(0) = targets(0) + targets(index)
      Next index
    ElseIf rule = 1 Then
      scores = New Double(count) {}
      scores(0) = 0
      For index = 1 To count
        ' When a weight is 1 or less, the divisor is clamped to 1 so that the spread stays finite.
        adjusted = weights(index) - 1
        If adjusted <= 0 Then
          adjusted = 1
        End If
        spread = deviations(index) * deviations(index) * weights(index) / adjusted
        ' For w = {3, 5} and U = {2, 1}, the spreads are 4*3/2 = 6 and 5/4 = 1.25. The scores are
        ' 7.348 and 5.590, and a total of 10 gives targets of 5.679 and 4.321, which become {6,
        ' 4}.
        scores(index) = weights(index) * Math.Sqrt(Math.Abs(spread))
        scores(0) = scores(0) + scores(index)
        If weights(0) > 0 Then
          proportions(index) = weights(index) / weights(0)
        End If
      Next index
      ' On this early return, the caller's targets, proportions and allocation have already been
      ' replaced with zeroed arrays.
      If scores(0) <= 0 Then
        status = ConstantTable2.ConstantHashValue(12)
        Return
      End If
      For index = 1 To count
        targets(index) = total * scores(index) / scores(0)
        targets(0) = targets(0) + targets(index)
      Next index
    End If

    ' Compute Numbers
    rounded = New Double(count) {}
    assigned = 0
    For index = 1 To count
      rounded(index) = Int(targets(index))
      assigned = assigned + rounded(index)
    Next index

    ' Here targets(0) is a sum of fractional targets, so CInt rounds it to the nearest whole
    ' number, and a half rounds to even. For rule 0 with total 10 and w = {3, 5}, the targets 3.75
    ' and 6.25 become {4, 6}.
    For extra = 1 To CInt(targets(0) - assigned)
      best = 0 - count
      selected = 0
      For candidate = 1 To count
        gap = targets(candidate) - rounded(candidate)
        If gap > best Then
          best = gap
          selected = candidate
        End If
      Next candidate
      If selected > 0 Then
        rounded(selected) = rounded(selected) + 1
      Else
        rounded(1) = rounded(1) + 1
      End If
    Next extra

    assigned = 0
    For index = 1 To count
      assigned = assigned + rounded(index)
      allocation(index) = rounded(index)
    Next index

    ResetMinimum(count, allocation, weights)
  End Sub

End Module
