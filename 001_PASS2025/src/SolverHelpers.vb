''' <summary>
''' Turns per-group sizes and proportions held in a shared WorkspaceState into a pooled proportion
''' with a normal-quantile interval, a required overall total, and integer per-group allocations.
''' The Allocate routines compute a total from sizes and the variance term
''' P·(ConstantKeyValue(0)−P)·M/dof, store it in the ConstantHashValue(0) slot of ValuesV, and pass
''' it to a Distribute routine that splits it and rounds by largest remainder. The Apply/Compute
''' pairs share one guard that rebuilds the size total in M and sets status before delegating.
''' Throughout, slot ConstantHashValue(0) of each array holds a total and slots ConstantHashValue(1)
''' to CountS hold the groups.
''' </summary>
Friend Module SolverHelpers

    ''' <summary>
    ''' Pools group proportions weighted by size into P's total slot and derives a symmetric
    ''' interval around it; when the summed size does not exceed CountS, nothing past the summing
    ''' loop is written.
    ''' </summary>
    Private Sub EstimateProportionInterval(ByRef state As PowerTypes.WorkspaceState)
        Dim f, r, x, y As Double
        Dim b As Double = ConstantTable2.ConstantKeyValue(5)
        Dim d As Double = ConstantTable2.ConstantKeyValue(5)
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        Dim e As Double
        ' The total slot is recomputed here, so a stale total left in M by another routine has no
        ' effect.
        For i As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(i)
        Next i
        e = state.M(ConstantTable2.ConstantHashValue(0))
        If Not (e <= state.CountS) Then
            Dim n As Double
            Dim term As Double
            Dim zArg As Double
            For m As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
                n = state.CountValues(m)
                r = state.M(m)
                ' Degrees of freedom are clamped to at least ConstantKeyValue(0) so the division
                ' on the next term cannot use a smaller divisor.
                x = r - ConstantTable2.ConstantKeyValue(0)
                y = state.P(m)
                If x < ConstantTable2.ConstantKeyValue(0) Then
                    x = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Group variance term P·(ConstantKeyValue(0)−P)·M/dof, the same expression the
                ' allocation routines use.
                term = y * (ConstantTable2.ConstantKeyValue(0) - y) * r / x
                ' CountValues(m) is a divisor here, so each group's count must be nonzero for b to
                ' stay finite; MaxDouble keeps the (size − count) factor from dropping below
                ' ConstantKeyValue(5).
                term = term * r * NumericHelpers.MaxDouble(r - n, ConstantTable2.ConstantKeyValue(5)) / n
                b += term
                d += y * r
            Next m
            ' Pooled proportion: Σ(P·M)/ΣM, for example sizes 10 and 30 with proportions 0.2 and
            ' 0.4 give (2 + 12)/40 = 0.35.
            state.P(ConstantTable2.ConstantHashValue(0)) = d / e
            f = b / e / e
            ' b/e² is the pooled variance; Abs keeps Math.Sqrt from returning NaN if rounding
            ' drives it negative.
            state.Variance2 = Math.Sqrt(Math.Abs(f))
            ' The same quantile argument built from Mean1Value and ConstantKeyValue(8) appears in
            ' both Allocate routines, so a change here should be mirrored there.
            zArg = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
            state.Weight1 = ApproximationMath.StandardNormalQuantile(zArg)
            ' Mean2Value receives the centre minus the quantile times Variance2 and Variance1 the
            ' centre plus it, whatever the names suggest.
            state.Mean2Value = state.P(ConstantTable2.ConstantHashValue(0)) - state.Weight1 * state.Variance2
            state.Variance1 = state.P(ConstantTable2.ConstantHashValue(0)) + state.Weight1 * state.Variance2
            ' ThresholdValue is the interval width divided by ConstantKeyValue(8).
            state.ThresholdValue = (state.Variance1 - state.Mean2Value) / ConstantTable2.ConstantKeyValue(8)
        End If
    End Sub

    ''' <summary>
    ''' Computes a required overall total from the size-weighted variance sum and Weight2, stores it
    ''' in ValuesV's total slot, then has DistributeByWeight split it by size share into
    ''' CountValues.
    ''' </summary>
    Private Sub AllocateByVariance(ByRef state As PowerTypes.WorkspaceState, ByVal options As PowerTypes.PassP2Type)
        Dim zArg As Double, z As Double, denominator As Double
        Dim weightedSum As Double = ConstantTable2.ConstantKeyValue(5)
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        Dim total As Double, ratio As Double
        Dim dof As Double, variance As Double
        For m As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            ' Same dof clamp as in EstimateProportionInterval; it must match so the variance terms
            ' agree across routines.
            dof = state.M(m) - ConstantTable2.ConstantKeyValue(0)
            If dof < ConstantTable2.ConstantKeyValue(0) Then
                dof = ConstantTable2.ConstantKeyValue(0)
            End If
            variance = state.P(m) * (ConstantTable2.ConstantKeyValue(0) - state.P(m)) * state.M(m) / dof
            weightedSum += state.M(m) * variance
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(m)
        Next m
        ' Numerator is ΣM times Σ(M·variance), built before M's total slot is read again below.
        total = state.M(ConstantTable2.ConstantHashValue(0)) * weightedSum

        zArg = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
        z = ApproximationMath.StandardNormalQuantile(zArg)
        ' A quantile equal to ConstantKeyValue(5) is replaced with ConstantKeyValue(0) before it
        ' becomes the divisor of Weight2.
        If z = ConstantTable2.ConstantKeyValue(5) Then
            z = ConstantTable2.ConstantKeyValue(0)
        End If
        ratio = state.Weight2 / z

        ' Denominator is (ΣM·Weight2/z)² + Σ(M·variance); when it equals ConstantKeyValue(5) the
        ' total slot keeps that value instead of dividing.
        denominator = state.M(ConstantTable2.ConstantHashValue(0)) * state.M(ConstantTable2.ConstantHashValue(0)) * ratio * ratio + weightedSum
        ' ValuesV is replaced on every call, so any earlier per-group targets in it are discarded;
        ' only the total slot is filled here.
        state.ValuesV = New Double(state.CountS + ConstantTable2.ConstantHashValue(1) - 1) {}
        state.ValuesV(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        ' Ceiling rounds the total up, so 12.1 becomes 13.
        If denominator <> ConstantTable2.ConstantKeyValue(5) Then
            state.ValuesV(ConstantTable2.ConstantHashValue(0)) = Math.Ceiling(total / denominator)
        End If

        ' DistributeByWeight reads M's total slot, which the loop above has just rebuilt.
        DistributeByWeight(state.CountS, state.M, state.ValuesT, state.ValuesV, state.CountValues)
    End Sub

    ''' <summary>
    ''' Splits targets' total slot across groups in proportion to weights, then rounds by largest
    ''' remainder; shares and result are reallocated, and because they are ByRef the caller's arrays
    ''' are replaced.
    ''' </summary>
    Private Sub DistributeByWeight(ByRef count As Integer, ByRef weights() As Double, ByRef shares() As Double, ByRef targets() As Double, ByRef result() As Double)
        Dim total As Double
        Dim best As Integer
        Dim largest As Double, remainder As Double

        result = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        shares = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        For k As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            ' weights' total slot must already hold the sum of the group weights; nothing here
            ' recomputes it.
            shares(k) = weights(k) / weights(ConstantTable2.ConstantHashValue(0))
            targets(k) = targets(ConstantTable2.ConstantHashValue(0)) * shares(k)
        Next k

        Dim rounded As Double() = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        total = ConstantTable2.ConstantKeyValue(5)
        For n As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            ' Int floors toward negative infinity, so Int(4.7) is 4 and Int(-1.5) is -2.
            rounded(n) = Int(targets(n))
            total += rounded(n)
        Next n

        ' add the largest fractional part
        For x As Integer = ConstantTable2.ConstantHashValue(1) To CInt(targets(ConstantTable2.ConstantHashValue(0)) - total) Step ConstantTable2.ConstantHashValue(1)
            ' Each pass rescans every group and adds one unit to the group with the largest
            ' remaining fraction; the strict comparison keeps the earliest group on ties, and if
            ' no group beats the starting value, best stays at the ConstantHashValue(0) sentinel
            ' and the first group gets the unit. The loop bound uses CInt, which rounds half to
            ' even, so a shortfall of 2.5 counts as 2.
            largest = ConstantTable2.ConstantHashValue(0) - count
            best = ConstantTable2.ConstantHashValue(0)
            For cc As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                remainder = targets(cc) - rounded(cc)
                If remainder > largest Then
                    largest = remainder
                    best = cc
                End If
            Next cc
            If best > ConstantTable2.ConstantHashValue(0) Then
                rounded(best) += ConstantTable2.ConstantKeyValue(0)
            Else
                rounded(ConstantTable2.ConstantHashValue(1)) += ConstantTable2.ConstantKeyValue(0)
            End If
        Next x

        total = ConstantTable2.ConstantKeyValue(5)
        ' result receives the final rounded counts; its total slot is not written here.
        For i As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            total += rounded(i)
            result(i) = rounded(i)
        Next i

        StoreAllocation(count, result, weights)
    End Sub

    ''' <summary>
    ''' Like AllocateByVariance, but the numerator is the squared sum of M·√variance per group, and
    ''' those per-group spreads, not sizes, drive the split.
    ''' </summary>
    Private Sub AllocateByStandardDeviation(ByRef state As PowerTypes.WorkspaceState, ByVal options As PowerTypes.PassP2Type)
        Dim spread() As Double
        Dim numerator As Double, denominator As Double
        Dim weightedSum As Double = ConstantTable2.ConstantKeyValue(5)
        Dim dof As Double, variance As Double
        Dim zArg As Double, z As Double, ratio As Double

        spread = New Double(state.CountS + ConstantTable2.ConstantHashValue(1) - 1) {}
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        spread(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For n As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            dof = state.M(n) - ConstantTable2.ConstantKeyValue(0)
            If dof < ConstantTable2.ConstantKeyValue(0) Then
                dof = ConstantTable2.ConstantKeyValue(0)
            End If
            variance = state.P(n) * (ConstantTable2.ConstantKeyValue(0) - state.P(n)) * state.M(n) / dof
            weightedSum += state.M(n) * variance
            ' spread(n) is the group size times its standard deviation; the loop accumulates these
            ' into spread's total slot for the numerator and for DistributeByShare.
            spread(n) = state.M(n) * Math.Sqrt(variance)
            spread(ConstantTable2.ConstantHashValue(0)) += spread(n)
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(n)
        Next n

        zArg = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - state.Mean1Value) / ConstantTable2.ConstantKeyValue(8)
        z = ApproximationMath.StandardNormalQuantile(zArg)
        If z = ConstantTable2.ConstantKeyValue(5) Then
            z = ConstantTable2.ConstantKeyValue(0)
        End If
        ratio = state.Weight2 / z

        ' Squared total spread: for example spreads 3 and 5 give 64.
        numerator = spread(ConstantTable2.ConstantHashValue(0)) * spread(ConstantTable2.ConstantHashValue(0))
        denominator = state.M(ConstantTable2.ConstantHashValue(0)) * state.M(ConstantTable2.ConstantHashValue(0)) * ratio * ratio + weightedSum
        state.ValuesV = New Double(state.CountS + ConstantTable2.ConstantHashValue(1) - 1) {}
        state.ValuesV(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        If denominator <> ConstantTable2.ConstantKeyValue(5) Then
            state.ValuesV(ConstantTable2.ConstantHashValue(0)) = Math.Ceiling(numerator / denominator)
        End If

        ' DistributeByShare writes into state.CountValues without resizing it, so Counts must already
        ' have a slot for every group.
        DistributeByShare(state.CountS, state.M, spread, state.ValuesV, state.CountValues)
    End Sub

    ''' <summary>
    ''' Each target is the total scaled by its share over the shares' total slot, or zero when that
    ''' slot is zero. Unlike
    ''' DistributeByWeight, result is not reallocated, and only targets and result are written.
    ''' </summary>
    Private Sub DistributeByShare(ByRef count As Integer, ByRef weights() As Double, ByRef shares() As Double, ByRef targets() As Double, ByRef result() As Double)
        Dim total As Double
        Dim best As Integer
        Dim largest As Double, remainder As Double

        For k As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            If shares(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantKeyValue(5) Then
                targets(k) = targets(ConstantTable2.ConstantHashValue(0)) * shares(k) / shares(ConstantTable2.ConstantHashValue(0))
            Else
                targets(k) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next k

        Dim rounded As Double() = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        total = ConstantTable2.ConstantKeyValue(5)
        For n As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            ' The flooring and top-up below repeat DistributeByWeight step for step, so the two
            ' must change together.
            rounded(n) = Int(targets(n))
            total += rounded(n)
        Next n

        ' add the largest fractional part
        For x As Integer = ConstantTable2.ConstantHashValue(1) To CInt(targets(ConstantTable2.ConstantHashValue(0)) - total) Step ConstantTable2.ConstantHashValue(1)
            ' Top-up: one unit per pass to the group whose target most exceeds its rounded value,
            ' earliest group on ties, first group when none qualifies.
            largest = ConstantTable2.ConstantHashValue(0) - count
            best = ConstantTable2.ConstantHashValue(0)
            For cc As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                remainder = targets(cc) - rounded(cc)
                If remainder > largest Then
                    largest = remainder
                    best = cc
                End If
            Next cc
            If best > ConstantTable2.ConstantHashValue(0) Then
                rounded(best) += ConstantTable2.ConstantKeyValue(0)
            Else
                rounded(ConstantTable2.ConstantHashValue(1)) += ConstantTable2.ConstantKeyValue(0)
            End If
        Next x

        total = ConstantTable2.ConstantKeyValue(5)
        For i As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            total += rounded(i)
            result(i) = rounded(i)
        Next i

        StoreAllocation(count, result, weights)
    End Sub

    ''' <summary>
    ''' Rebuilds the size total, refuses a non-positive total with status ConstantHashValue(1), then
    ''' takes the allocated total back into totalSize from CountValues' total slot.
    ''' </summary>
    Private Sub ApplyProportionalAllocation(ByRef method As Integer, ByRef totalSize As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For index As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(index)
        Next index
        ' On this early return no allocation array is touched and totalSize keeps its input value.
        If state.M(ConstantTable2.ConstantHashValue(0)) <= ConstantTable2.ConstantKeyValue(5) Then
            status = ConstantTable2.ConstantHashValue(1)
            Return
        End If
        ComputeProportionalShares(method, totalSize, state.CountS, state.M, state.P, state.ValuesT, state.CountValues, status)
        ' totalSize is ByRef, so the caller's value is replaced by whatever total
        ' ComputeProportionalShares left in result.
        totalSize = state.CountValues(ConstantTable2.ConstantHashValue(0))
    End Sub

    ''' <summary>
    ''' Recomputes size shares and sets result's total slot to the sum of the per-group values
    ''' already in result, which it does not change; result is not reallocated, so it must already
    ''' be at least count slots long.
    ''' </summary>
    Private Sub ComputeProportionalShares(ByRef method As Integer, ByRef totalSize As Double, ByRef count As Integer, ByRef sizes() As Double, ByRef proportions() As Double, ByRef shares() As Double, ByRef result() As Double, ByRef status As Integer)
        status = ConstantTable2.ConstantHashValue(0)
        shares = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Shares stay at the new array's default of 0 when the size total is not positive.
        result(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For m As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            If sizes(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                shares(m) = sizes(m) / sizes(ConstantTable2.ConstantHashValue(0))
            End If
            result(ConstantTable2.ConstantHashValue(0)) += result(m)
        Next m
        StoreAllocation(count, result, sizes)
    End Sub

    Private Sub ApplyEqualAllocation(ByRef method As Integer, ByRef totalSize As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For index As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(index)
        Next index
        If state.M(ConstantTable2.ConstantHashValue(0)) <= ConstantTable2.ConstantKeyValue(5) Then
            status = ConstantTable2.ConstantHashValue(1)
            Return
        End If
        ComputeEqualShares(method, totalSize, state.CountS, state.M, state.P, state.ValuesT, state.CountValues, status)
    End Sub

    ''' <summary>
    ''' Gives every group the full totalSize, not a fraction of it; result and shares are
    ''' reallocated, so the caller's arrays are replaced.
    ''' </summary>
    Private Sub ComputeEqualShares(ByRef method As Integer, ByRef totalSize As Double, ByRef count As Integer, ByRef sizes() As Double, ByRef proportions() As Double, ByRef shares() As Double, ByRef result() As Double, ByRef status As Integer)
        status = ConstantTable2.ConstantHashValue(0)
        result = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        shares = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        result(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For m As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            If sizes(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                shares(m) = sizes(m) / sizes(ConstantTable2.ConstantHashValue(0))
            End If
            result(m) = totalSize
            ' The total slot sums totalSize once per group visited.
            result(ConstantTable2.ConstantHashValue(0)) += result(m)
        Next m
        StoreAllocation(count, result, sizes)
    End Sub

    ''' <summary>
    ''' Same guard as the other Apply routines, then delegates to ComputeWeightedShares, which also
    ''' reallocates ValuesV as its targets array.
    ''' </summary>
    Private Sub ApplyWeightedAllocation(ByRef method As Integer, ByRef totalSize As Double, ByRef state As PowerTypes.WorkspaceState, ByRef status As Integer)
        state.M(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For index As Integer = ConstantTable2.ConstantHashValue(1) To state.CountS Step ConstantTable2.ConstantHashValue(1)
            state.M(ConstantTable2.ConstantHashValue(0)) += state.M(index)
        Next index
        If state.M(ConstantTable2.ConstantHashValue(0)) <= ConstantTable2.ConstantKeyValue(5) Then
            status = ConstantTable2.ConstantHashValue(1)
            Return
        End If
        ComputeWeightedShares(method, totalSize, state.CountS, state.M, state.P, state.ValuesT, state.ValuesV, state.CountValues, status)
    End Sub

    ''' <summary>
    ''' Builds fractional targets for totalSize in one of two ways chosen by method, then floors
    ''' them and tops them up by largest remainder into result; a method value matching neither case
    ''' leaves every target at its default, so the rounding sees only zeros.
    ''' </summary>
    Private Sub ComputeWeightedShares(ByRef method As Integer, ByRef totalSize As Double, ByRef count As Integer, ByRef sizes() As Double, ByRef proportions() As Double, ByRef shares() As Double, ByRef targets() As Double, ByRef result() As Double, ByRef status As Integer)
        Dim total As Double
        Dim best As Integer
        Dim largest As Double, remainder As Double
        Dim dof As Double, variance As Double

        status = ConstantTable2.ConstantHashValue(0)
        result = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        shares = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        targets = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        targets(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        Select Case method
            ' By size share: sizes 30 and 70 with totalSize 15 give targets 4.5 and 10.5; Int
            ' gives 4 and 10, leaving a shortfall of 1, and with equal remainders of 0.5 the
            ' strict comparison gives that unit to the first group.
            Case 0
                For y As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                    ' The size total has no guard here; the Apply routine has already rejected a
                    ' non-positive total.
                    shares(y) = sizes(y) / sizes(ConstantTable2.ConstantHashValue(0))
                    targets(y) = totalSize * shares(y)
                    targets(ConstantTable2.ConstantHashValue(0)) += targets(y)
                Next y
            ' By spread: each target is totalSize times the group's M·√variance over the summed
            ' spread.
            Case ConstantTable2.ConstantHashValue(1)
                Dim spread As Double() = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
                spread(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
                For df As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                    dof = sizes(df) - ConstantTable2.ConstantKeyValue(0)
                    ' This clamp replaces any dof at or below ConstantKeyValue(5), unlike the
                    ' Allocate routines, which clamp below ConstantKeyValue(0).
                    If dof <= ConstantTable2.ConstantKeyValue(5) Then
                        dof = ConstantTable2.ConstantKeyValue(0)
                    End If
                    variance = proportions(df) * (ConstantTable2.ConstantKeyValue(0) - proportions(df)) * sizes(df) / dof
                    ' Abs keeps Math.Sqrt from producing NaN if the variance product turns
                    ' negative.
                    spread(df) = sizes(df) * Math.Sqrt(Math.Abs(variance))
                    spread(ConstantTable2.ConstantHashValue(0)) += spread(df)
                    If sizes(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                        shares(df) = sizes(df) / sizes(ConstantTable2.ConstantHashValue(0))
                    End If
                Next df
                ' With no positive total spread the targets cannot be scaled, so status becomes
                ' ConstantHashValue(12) and result, shares and targets stay as freshly allocated
                ' default arrays.
                If spread(ConstantTable2.ConstantHashValue(0)) <= ConstantTable2.ConstantKeyValue(5) Then
                    status = ConstantTable2.ConstantHashValue(12)
                    Return
                End If
                For i As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                    targets(i) = totalSize * spread(i) / spread(ConstantTable2.ConstantHashValue(0))
                    ' Unlike DistributeByWeight, the target total is accumulated here from the
                    ' fractional targets rather than supplied by the caller.
                    targets(ConstantTable2.ConstantHashValue(0)) += targets(i)
                Next i
        End Select

        Dim rounded As Double() = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        total = ConstantTable2.ConstantKeyValue(5)
        For n As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            rounded(n) = Int(targets(n))
            total += rounded(n)
        Next n

        ' add the largest fractional part
        For x As Integer = ConstantTable2.ConstantHashValue(1) To CInt(targets(ConstantTable2.ConstantHashValue(0)) - total) Step ConstantTable2.ConstantHashValue(1)
            ' Same largest-remainder top-up as in the Distribute routines; CInt of the gap between
            ' the target total and the floored total sets the number of passes.
            largest = ConstantTable2.ConstantHashValue(0) - count
            best = ConstantTable2.ConstantHashValue(0)
            For cc As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                remainder = targets(cc) - rounded(cc)
                If remainder > largest Then
                    largest = remainder
                    best = cc
                End If
            Next cc
            If best > ConstantTable2.ConstantHashValue(0) Then
                rounded(best) += ConstantTable2.ConstantKeyValue(0)
            Else
                rounded(ConstantTable2.ConstantHashValue(1)) += ConstantTable2.ConstantKeyValue(0)
            End If
        Next x

        ' result's total slot is left at its allocation default; only per-group slots are filled.
        total = ConstantTable2.ConstantKeyValue(5)
        For i As Integer = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            total += rounded(i)
            result(i) = rounded(i)
        Next i

        StoreAllocation(count, result, sizes)
    End Sub

    Private Enum SolverPhase
        Init = 0
        Iterate = 1
        Finalize = 2
        ''' <summary>
        ''' Count follows the last phase and equals the number of phases before it.
        ''' </summary>
        Count = 3
    End Enum

End Module
