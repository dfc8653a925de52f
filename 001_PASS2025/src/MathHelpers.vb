' Numeric routines behind chart drawing: collision-free resource keys, axis ranges and tick steps
' built from nice numbers, a locally weighted regression sampled along an interval, moving
' trimmed-mean smoothing, a monotone cubic Hermite spline and a least-squares polynomial. Each
' curve builder runs as a chain. BuildSamplePoints calls EvaluateFittedValue, which calls
' SolveNormalEquations. ApplySmoothingWindow runs ComputeBinnedAverages. BuildWeightedSpline goes
' through PrepareSplineWorkspace to ComputeSplineSlopes, then through ProcessSplineIntervals to
' FindSplineIntervals and FitCubicSpline. ComputeSplineSlopes and GetCalcXY index their data from
' 1 to count and leave slot 0 unused. UniqueCounter is module state that carries across
' NextUniqueKey calls, and SolveNormalEquations reads GlobalState.NumericTolerance on each call.
Partial Module MathHelpers

    ''' <summary>
    ''' Module-wide counter shared by every NextUniqueKey call whatever the prefix. It is advanced
    ''' before each candidate is built, so its starting value ConstantHashValue(4) is never used as
    ''' a key itself, and after a call it holds the number inside the key just returned.
    ''' </summary>
    Public UniqueCounter As Integer = ConstantTable2.ConstantHashValue(4)

    ''' <summary>
    ''' Returns the first candidate path that GetFileLength does not report as longer than
    ''' ConstantHashValue(0). Each candidate is prefix, the counter's text and the
    ''' StringTable.GetString(2517242) suffix, passed through PlotDrawingHelpers.BuildResourcePath.
    ''' Two different prefixes still draw numbers from the same sequence, so numbering is not
    ''' consecutive per prefix.
    ''' </summary>
    Public Function NextUniqueKey(ByVal prefix As String) As String

        Dim key As String

        UniqueCounter = UniqueCounter + ConstantTable2.ConstantHashValue(1)
        ' The suffix is appended before BuildResourcePath sees the name, so the length check in
        ' the loop tests the same full path that is finally returned.
        key = PlotDrawingHelpers.BuildResourcePath(prefix & UniqueCounter.ToString() & StringTable.GetString(2517242))

        ' The counter steps and the path is rebuilt while GetFileLength returns more than
        ' ConstantHashValue(0) for the candidate; the first key for which it does not is returned.
        Do While FileAndDialogHelper.GetFileLength(key) > ConstantTable2.ConstantHashValue(0)
            UniqueCounter = UniqueCounter + ConstantTable2.ConstantHashValue(1)
            key = PlotDrawingHelpers.BuildResourcePath(prefix & UniqueCounter.ToString() & StringTable.GetString(2517242))
        Loop

        Return key

    End Function

    ''' <summary>
    ''' Normalises a range in place. A reversed pair is swapped through
    ''' NumericHelpers.SwapDoubleRefs, and a zero-width pair is widened around its old value. An
    ''' ordered, distinct pair is left alone.
    ''' </summary>
    Public Sub EnsureOrderedRange(ByRef low As Double, ByRef high As Double)

        If low > high Then

            NumericHelpers.SwapDoubleRefs(low, high)

        ElseIf low = high Then

            'all data points for this serie have the same XV
            low = low - ConstantTable2.ConstantKeyValue(11)

            ' high is measured from the already lowered low, so the resulting width is
            ' ConstantKeyValue(0) and not that plus ConstantKeyValue(11).
            high = low + ConstantTable2.ConstantKeyValue(0)

        End If

    End Sub

    ''' <summary>
    ''' Evaluates one cubic fixed by the end values and end slopes of [leftX, rightX] at
    ''' xValues(first) through xValues(first + count - 1). Values go to yValues and derivatives to
    ''' slopes, at the same indexes. outside(ConstantHashValue(1)) and outside(ConstantHashValue(2))
    ''' receive how many of those abscissas fell before and after the interval; they are still
    ''' evaluated by extending the same cubic. status is -1 when count is below
    ''' ConstantHashValue(1), ConstantHashValue(629) when width equals ConstantKeyValue(5), and
    ''' ConstantHashValue(0) otherwise.
    ''' </summary>
    Public Sub FitCubicSpline(ByRef leftX As Double, ByRef rightX As Double, ByRef leftY As Double, ByRef rightY As Double, ByRef leftSlope As Double, ByRef rightSlope As Double, ByRef count As Integer, ByRef first As Integer, ByRef xValues() As Double, ByRef yValues() As Double, ByRef slopes() As Double, ByRef outside() As Integer, ByRef status As Integer)

        'evaluates the cubic segment between two data points at the requested abscissas
        'and counts the abscissas that lie outside the segment

        Dim index As Integer
        Dim slopeCubic As Double, cubic As Double, slopeQuadratic As Double, quadratic As Double
        Dim rightDiff As Double, leftDiff As Double, lowBound As Double

        If count >= ConstantTable2.ConstantHashValue(1) Then

            Dim offset As Double, secant As Double, highBound As Double
            Dim width As Double = rightX - leftX

            ' This test guards the divisions by width below. On this exit the outside counters are
            ' not reset and no output is written.
            If width = ConstantTable2.ConstantKeyValue(5) Then
                status = ConstantTable2.ConstantHashValue(629)
                Exit Sub
            End If

            status = ConstantTable2.ConstantHashValue(0)
            outside(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
            outside(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)

            ' lowBound and highBound are the smaller and larger of width and ConstantKeyValue(5),
            ' so the side tests below work whichever way the interval runs from leftX.
            If width < ConstantTable2.ConstantKeyValue(5) Then
                lowBound = width
            Else
                lowBound = ConstantTable2.ConstantKeyValue(5)
            End If

            If width > ConstantTable2.ConstantKeyValue(5) Then
                highBound = width
            Else
                highBound = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Power-form coefficients in the offset from leftX, chosen so the curve reaches rightY
            ' with rightSlope at offset width; slopeQuadratic and slopeCubic are the derivative's
            ' factors. Example: leftX 0, rightX 2, leftY 0, rightY 4, slopes 0 and 4 give secant
            ' 2, leftDiff -1, rightDiff 1, quadratic 1 and cubic 0. The curve is then offset
            ' squared, with slope twice the offset, matching 4 and 4 at the right end.
            secant = (rightY - leftY) / width

            leftDiff = (leftSlope - secant) / width
            rightDiff = (rightSlope - secant) / width
            quadratic = -(leftDiff + leftDiff + rightDiff)
            slopeQuadratic = quadratic + quadratic
            cubic = (leftDiff + rightDiff) / width
            slopeCubic = cubic + cubic + cubic

            For index = first To count + first - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)

                offset = xValues(index) - leftX

                ' Value and derivative are both evaluated in nested form, one multiply-add per
                ' power.
                yValues(index) = leftY + offset * (leftSlope + offset * (quadratic + offset * cubic))
                slopes(index) = leftSlope + offset * (slopeQuadratic + offset * slopeCubic)

                ' An abscissa beyond the interval is only counted, not clamped; its value comes
                ' from the same cubic.
                If offset < lowBound Then
                    outside(ConstantTable2.ConstantHashValue(1)) = outside(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantHashValue(1)
                End If

                If offset > highBound Then
                    outside(ConstantTable2.ConstantHashValue(2)) = outside(ConstantTable2.ConstantHashValue(2)) + ConstantTable2.ConstantHashValue(1)
                End If

            Next

            Exit Sub

        End If

        ' Reached only when count is below ConstantHashValue(1); outside and the output arrays
        ' keep their previous contents.
        status = -1

    End Sub

    ''' <summary>
    ''' Scales value by factor and floors two shifted copies: roundedPart with the shift
    ''' ConstantKeyValue(142), raisedPart with the shift ConstantKeyValue(0). Int rounds toward
    ''' negative infinity, so a negative product moves down, not toward zero. CInt then raises an
    ''' OverflowException when the floored value lies outside the Integer range.
    ''' </summary>
    Public Sub ComputeRoundedBounds(ByVal value As Double, ByVal factor As Integer, ByRef roundedPart As Integer, ByRef raisedPart As Integer)

        Dim raisedValue As Double, roundedValue As Double
        Dim scale As Double

        scale = factor

        roundedValue = value * scale + ConstantTable2.ConstantKeyValue(142)
        raisedValue = value * scale + ConstantTable2.ConstantKeyValue(0)
        roundedPart = CInt(Int(roundedValue))
        raisedPart = CInt(Int(raisedValue))

    End Sub

    ''' <summary>
    ''' Maps a (row, column) pair to one slot of packed triangular storage, always treating the
    ''' larger index as the row, so (row, column) and (column, row) give the same index. The \
    ''' operator keeps the division integral. row * row overflows Integer, raising
    ''' OverflowException, once the larger index passes 46340.
    ''' </summary>
    Public Sub ComputeTriangularIndex(ByRef row As Integer, ByRef column As Integer, ByRef index As Integer)

        If row >= column Then

            index = (row * row - row) \ ConstantTable2.ConstantHashValue(2) + column

        Else

            index = (column * column - column) \ ConstantTable2.ConstantHashValue(2) + row

        End If

    End Sub

    ''' <summary>
    ''' Uses the first Q entries of SortIndex's order of distances to params.X, fits with degree
    ''' params.P, then refits params.Trials times with residual-based weights. Too few points or no
    ''' bracketing data gives the ConstantKeyValue(9) sentinel.
    ''' </summary>
    Public Function EvaluateFittedValue(ByRef params As ArrayHelpers.TestParameters, ByRef xData() As Double, ByRef yData() As Double) As Double

        'computes the locally weighted fitted value at params.X

        Dim result As Double, quadratic As Double, slope As Double, intercept As Double, nearest As Double
        Dim order() As Integer, residualOrder() As Integer
        Dim weights() As Double
        Dim farthest As Double, residualScale As Double

        ' When params.N is not above ConstantHashValue(0), no branch assigns result. The function
        ' then returns a Double's default of 0 rather than the ConstantKeyValue(9) sentinel.
        If params.N > ConstantTable2.ConstantHashValue(0) Then

            Dim xValue As Double
            Dim pass As Integer, below As Integer, pointIndex As Integer, idx As Integer, above As Integer
            Dim distances(params.N + ConstantTable2.ConstantHashValue(1) - 1) As Double
            Dim residuals() As Double
            Dim robustWeight As Double, weight As Double

            weights = New Double(params.Q + ConstantTable2.ConstantHashValue(1) - 1) {}
            residuals = New Double(params.Q + ConstantTable2.ConstantHashValue(1) - 1) {}

            If params.N < ConstantTable2.ConstantHashValue(12) Or params.Q < ConstantTable2.ConstantHashValue(1) Then

                result = ConstantTable2.ConstantKeyValue(9)

            Else

                below = ConstantTable2.ConstantHashValue(0)
                above = ConstantTable2.ConstantHashValue(0)

                ' below and above record whether any point lies at or left of, and at or right of,
                ' params.X. A point equal to params.X sets both, so an exact hit on a data
                ' abscissa counts as bracketed.
                For idx = ConstantTable2.ConstantHashValue(1) To params.N Step ConstantTable2.ConstantHashValue(1)
                    distances(idx) = Math.Abs(params.X - xData(idx))

                    If params.X >= xData(idx) Then
                        below = ConstantTable2.ConstantHashValue(1)
                    End If

                    If params.X <= xData(idx) Then
                        above = ConstantTable2.ConstantHashValue(1)
                    End If
                Next

                If below = ConstantTable2.ConstantHashValue(0) Or above = ConstantTable2.ConstantHashValue(0) Then

                    result = ConstantTable2.ConstantKeyValue(9)

                Else

                    GradientSorter.SortIndex(params.N, distances, order)

                    ' farthest is the distance of the params.Q-th entry in SortIndex's order and
                    ' serves as the neighbourhood radius; nearest is the first entry's distance.
                    farthest = distances(order(params.Q))
                    nearest = distances(order(ConstantTable2.ConstantHashValue(1)))

                    For idx = ConstantTable2.ConstantHashValue(1) To params.Q Step ConstantTable2.ConstantHashValue(1)

                        ' When the radius equals ConstantKeyValue(5) or equals nearest, the scaled
                        ' distance is not formed and each chosen point gets the weight
                        ' ConstantKeyValue(0).
                        If farthest = ConstantTable2.ConstantKeyValue(5) Or farthest = nearest Then
                            weight = ConstantTable2.ConstantKeyValue(0)
                        Else
                            ' Weight is (ConstantKeyValue(0) - r³)³, with r the point's distance
                            ' over the radius. weights is indexed by rank, not by data index, and
                            ' SolveNormalEquations reads it the same way through order.
                            weight = distances(order(idx)) / farthest
                            weight = ConstantTable2.ConstantKeyValue(0) - weight * weight * weight
                            weight = weight * weight * weight
                        End If

                        weights(idx) = weight
                    Next

                    ' First fit. intercept, slope and quadratic come back by reference and feed
                    ' both the residuals below and the final value.
                    SolveNormalEquations(params.Q, params.P, xData, yData, weights, order, intercept, slope, quadratic)

                    If params.Trials > ConstantTable2.ConstantHashValue(0) Then

                        For pass = ConstantTable2.ConstantHashValue(1) To params.Trials Step ConstantTable2.ConstantHashValue(1)

                            ' A fresh residual array is made on every pass. Entries are stored by
                            ' rank so they line up with weights.
                            residuals = New Double(params.Q + ConstantTable2.ConstantHashValue(1) - 1) {}

                            For idx = ConstantTable2.ConstantHashValue(1) To params.Q Step ConstantTable2.ConstantHashValue(1)

                                pointIndex = order(idx)
                                xValue = xData(pointIndex)

                                ' SolveNormalEquations reports a straight line by setting
                                ' quadratic to ConstantKeyValue(5), so this test picks the formula
                                ' the last fit produced.
                                If quadratic <> ConstantTable2.ConstantKeyValue(5) Then
                                    'quadratic case
                                    residuals(idx) = Math.Abs(yData(pointIndex) - intercept - slope * xValue - quadratic * xValue * xValue)
                                Else
                                    'linear case
                                    residuals(idx) = Math.Abs(yData(pointIndex) - intercept - slope * xValue)
                                End If

                            Next

                            GradientSorter.SortIndex(params.Q, residuals, residualOrder)

                            ' The robustness scale is one rank-selected residual, at position
                            ' CInt((params.Q + ConstantHashValue(1)) / ConstantKeyValue(8)) in
                            ' residualOrder, times ConstantKeyValue(14). CInt rounds a .5 position
                            ' to the even neighbour.
                            residualScale = residuals(residualOrder(CInt((params.Q + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8)))) * ConstantTable2.ConstantKeyValue(14)

                            ' When the scale is not above ConstantKeyValue(5), this pass keeps the
                            ' current weights and only refits.
                            If residualScale > ConstantTable2.ConstantKeyValue(5) Then

                                For idx = ConstantTable2.ConstantHashValue(1) To params.Q Step ConstantTable2.ConstantHashValue(1)

                                    ' A scaled residual u below ConstantKeyValue(0) gives the
                                    ' factor (ConstantKeyValue(0) - u²)²; larger ones give
                                    ' ConstantKeyValue(5).
                                    robustWeight = residuals(idx) / residualScale

                                    If robustWeight < ConstantTable2.ConstantKeyValue(0) Then
                                        robustWeight = ConstantTable2.ConstantKeyValue(0) - robustWeight * robustWeight
                                        robustWeight *= robustWeight
                                    Else
                                        robustWeight = ConstantTable2.ConstantKeyValue(5)
                                    End If

                                    ' The factor multiplies the existing weight, so the distance
                                    ' weight and every earlier pass's factor stay in the product
                                    ' across passes.
                                    weights(idx) = weights(idx) * robustWeight
                                Next

                            End If

                            SolveNormalEquations(params.Q, params.P, xData, yData, weights, order, intercept, slope, quadratic)

                        Next

                    End If

                    ' Uses the coefficients of the last refit, or of the first fit when
                    ' params.Trials is not above ConstantHashValue(0).
                    If quadratic <> ConstantTable2.ConstantKeyValue(5) Then
                        result = intercept + slope * params.X + quadratic * params.X * params.X
                    Else
                        result = intercept + slope * params.X
                    End If

                End If

            End If

        End If

        Return result

    End Function

    ''' <summary>
    ''' Weighted least-squares fit over a chosen subset. Point idx is xData(order(idx)) with weight
    ''' weights(idx), for idx from ConstantHashValue(1) to count. degree ConstantHashValue(2) fits
    ''' constant + linear·x + quadratic·x²; any other degree fits a line and sets quadratic to
    ''' ConstantKeyValue(5). Each stage falls back when its denominator fails the tolerance:
    ''' quadratic to line, line to the flat weighted mean of y, and too little total weight to all
    ''' coefficients set to ConstantKeyValue(5).
    ''' </summary>
    Public Sub SolveNormalEquations(ByRef count As Integer, ByRef degree As Integer, ByRef xData() As Double, ByRef yData() As Double, ByRef weights() As Double, ByRef order() As Integer, ByRef constant As Double, ByRef linear As Double, ByRef quadratic As Double)

        Dim centeredSquare As Double, dy As Double, dx As Double, weightedX As Double, weight As Double
        Dim determinant As Double, meanSquare As Double, weightSum As Double, sumXY As Double, sumXQ As Double
        Dim meanY As Double, meanX As Double, sumXX As Double, sumQQ As Double, sumQY As Double
        Dim tolerance As Double = GlobalState.NumericTolerance

        ' The tolerance from GlobalState.NumericTolerance is raised to a floor; it gates the weight sum, the
        ' determinant and the x spread below.
        If tolerance < ConstantTable2.ConstantKeyValue(26) Then
            tolerance = ConstantTable2.ConstantKeyValue(26)
        End If

        Dim idx As Integer, point As Integer

        If degree = ConstantTable2.ConstantHashValue(2) Then

            ' The first pass accumulates weighted sums of x, x² and y and the weight total; they
            ' become weighted means after the division below.
            meanX = ConstantTable2.ConstantKeyValue(5)
            meanSquare = ConstantTable2.ConstantKeyValue(5)
            meanY = ConstantTable2.ConstantKeyValue(5)
            weightSum = ConstantTable2.ConstantKeyValue(5)

            For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)

                point = order(idx)
                weight = weights(idx)
                dx = xData(point)
                dy = yData(point)
                weightedX = weight * dx
                meanX += weightedX
                meanSquare += weightedX * dx
                meanY += weight * dy
                weightSum += weight

            Next

            If weightSum > tolerance Then

                'there are more than two effective data points, normal function
                meanY /= weightSum
                meanX /= weightSum
                meanSquare /= weightSum
                sumXX = ConstantTable2.ConstantKeyValue(5)
                sumXQ = ConstantTable2.ConstantKeyValue(5)
                sumQQ = ConstantTable2.ConstantKeyValue(5)
                sumXY = ConstantTable2.ConstantKeyValue(5)
                sumQY = ConstantTable2.ConstantKeyValue(5)

                For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)

                    point = order(idx)
                    weight = weights(idx)
                    ' x is centred on its weighted mean and x² on the weighted mean of x², so both
                    ' regressors and y enter as deviations and the constant is recovered
                    ' afterwards from the means.
                    dx = xData(point) - meanX
                    centeredSquare = xData(point) * xData(point) - meanSquare
                    dy = yData(point) - meanY
                    sumXX += weight * dx * dx
                    sumXQ += weight * dx * centeredSquare
                    sumQQ += weight * centeredSquare * centeredSquare
                    sumXY += weight * dx * dy
                    sumQY += weight * centeredSquare * dy

                Next

                ' Solves the 2×2 normal equations in the centred regressors by Cramer's rule. The
                ' quadratic solution is used only when the determinant clears the tolerance;
                ' otherwise the fit drops to a line.
                determinant = sumXX * sumQQ - sumXQ * sumXQ

                If determinant > tolerance Then
                    linear = (sumQQ * sumXY - sumXQ * sumQY) / determinant
                    quadratic = (sumXX * sumQY - sumXQ * sumXY) / determinant
                    ' meanSquare enters the intercept because x² was centred on it.
                    constant = meanY - linear * meanX - quadratic * meanSquare
                    Exit Sub
                End If

                ' line function
                If sumXX > tolerance Then
                    quadratic = ConstantTable2.ConstantKeyValue(5)

                    If Math.Abs(sumXX) > tolerance Then
                        linear = sumXY / sumXX
                        constant = meanY - linear * meanX
                        Exit Sub
                    End If

                    ' With no usable x spread, the best constant is the weighted mean of y.
                    constant = meanY
                    linear = ConstantTable2.ConstantKeyValue(5)
                    Exit Sub
                End If

                ' Same flat result. quadratic is cleared here too, because this path skipped the
                ' branch that clears it above.
                constant = meanY
                linear = ConstantTable2.ConstantKeyValue(5)
                quadratic = ConstantTable2.ConstantKeyValue(5)
                Exit Sub

            End If

            ' Total weight at or below the tolerance leaves nothing to average, so every
            ' coefficient is set to ConstantKeyValue(5).
            constant = ConstantTable2.ConstantKeyValue(5)
            linear = ConstantTable2.ConstantKeyValue(5)
            quadratic = ConstantTable2.ConstantKeyValue(5)
            Exit Sub

        End If

        ' For non-quadratic degrees quadratic is cleared first, so EvaluateFittedValue's test on
        ' it selects the linear formula.
        quadratic = ConstantTable2.ConstantKeyValue(5)

        meanX = ConstantTable2.ConstantKeyValue(5)
        meanY = ConstantTable2.ConstantKeyValue(5)
        weightSum = ConstantTable2.ConstantKeyValue(5)

        For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)

            point = order(idx)
            weight = weights(idx)
            dx = xData(point)
            dy = yData(point)
            meanX += weight * dx
            meanY += weight * dy
            weightSum += weight

        Next

        If weightSum > tolerance Then

            'there are more than two effective data points, normal function
            meanY /= weightSum
            meanX /= weightSum
            sumXX = ConstantTable2.ConstantKeyValue(5)
            sumXY = ConstantTable2.ConstantKeyValue(5)

            'linear function
            For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)

                point = order(idx)
                weight = weights(idx)
                dx = xData(point) - meanX
                dy = yData(point) - meanY
                weightedX = weight * dx
                sumXX += weightedX * dx
                sumXY += weightedX * dy

            Next

            If sumXX > tolerance Then
                linear = sumXY / sumXX
                constant = meanY - linear * meanX
                Exit Sub
            End If

            ' Too little spread in x leaves a flat line at the weighted mean of y.
            constant = meanY
            linear = ConstantTable2.ConstantKeyValue(5)
            Exit Sub

        End If

        ' quadratic was already cleared above; constant and linear are cleared here when the
        ' weight total fails the tolerance.
        constant = ConstantTable2.ConstantKeyValue(5)
        linear = ConstantTable2.ConstantKeyValue(5)

    End Sub

    ''' <summary>
    ''' Samples the locally weighted fit at params.Rounds abscissas spread evenly from params.Beta
    ''' to params.Delta, calling EvaluateFittedValue for each one. params.Q is set here from
    ''' params.Alpha and params.N, so any incoming Q is ignored. status is set to
    ''' ConstantHashValue(0) and not changed afterwards.
    ''' </summary>
    Public Sub BuildSamplePoints(ByVal params As ArrayHelpers.TestParameters, ByVal xData() As Double, ByVal yData() As Double, ByRef xOut() As Double, ByRef yOut() As Double, ByRef status As Integer)

        'computes the locally smoothed curve at evenly spaced abscissas

        Dim lower As Double, stepSize As Double
        Dim stored As Integer, point As Integer

        ' Neighbourhood size is Int(Alpha·N) plus ConstantKeyValue(0), clamped between
        ' ConstantHashValue(12) and params.N. The upper clamp runs last, so a data set smaller
        ' than ConstantHashValue(12) gets Q = N, which EvaluateFittedValue then rejects through
        ' its own N check.
        params.Q = CInt(Int(params.Alpha * params.N) + ConstantTable2.ConstantKeyValue(0))
        If params.Q < ConstantTable2.ConstantHashValue(12) Then params.Q = ConstantTable2.ConstantHashValue(12) 'tests minimum subset size requirement met
        If params.Q > params.N Then params.Q = params.N 'test if subset entire data set

        status = ConstantTable2.ConstantHashValue(0)
        If params.Rounds < ConstantTable2.ConstantHashValue(2) Then
            params.Rounds = ConstantTable2.ConstantHashValue(2)
        End If

        xOut = New Double(params.Rounds + ConstantTable2.ConstantHashValue(1) - 1) {}
        yOut = New Double(params.Rounds + ConstantTable2.ConstantHashValue(1) - 1) {}

        If params.Rounds < ConstantTable2.ConstantHashValue(2) Then
            params.Rounds = ConstantTable2.ConstantHashValue(2)
        End If

        Dim upper As Double, fitted As Double

        ' Delta is the upper end and Beta the lower end of the sampled interval. stepSize splits
        ' it into params.Rounds - ConstantHashValue(1) gaps.
        upper = params.Delta
        lower = params.Beta

        'compute interval between data points
        stepSize = (upper - lower) / (params.Rounds - ConstantTable2.ConstantHashValue(1))
        stored = ConstantTable2.ConstantHashValue(0)

        For point = ConstantTable2.ConstantHashValue(1) To params.Rounds Step ConstantTable2.ConstantHashValue(1)

            ' X is accumulated by adding stepSize, but the last sample is set to upper directly,
            ' so rounding in the running sum cannot move the final abscissa off the interval end.
            If point = ConstantTable2.ConstantHashValue(1) Then
                params.X = lower
            ElseIf point = params.Rounds Then
                params.X = upper
            Else
                params.X = params.X + stepSize
            End If

            fitted = EvaluateFittedValue(params, xData, yData)
            ' Samples where the fit returned the ConstantKeyValue(9) sentinel are skipped, and
            ' later good samples are packed behind the earlier ones, so the stored points keep
            ' their order with no gaps.
            If fitted <> ConstantTable2.ConstantKeyValue(9) Then

                stored = stored + ConstantTable2.ConstantHashValue(1)

                'store the subset data
                xOut(stored) = params.X
                yOut(stored) = fitted
            End If

        Next

        ' Unused tail slots repeat the last stored point, so readers always find params.Rounds
        ' entries.
        If stored < params.Rounds Then

            Dim fill As Integer

            'store the last values
            For fill = stored + ConstantTable2.ConstantHashValue(1) To params.Rounds Step ConstantTable2.ConstantHashValue(1)
                xOut(fill) = xOut(stored)
                yOut(fill) = yOut(stored)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Sorts (xData, yData) by x through SortIndex, then runs ComputeBinnedAverages twice, feeding
    ''' each result back in, and ends with a three-point weighted pass. sortedX receives the sorted
    ''' abscissas and smoothed the final ordinates. status is written only on the too-few-points
    ''' exit; on success it keeps the caller's value.
    ''' </summary>
    Public Sub ApplySmoothingWindow(ByRef count As Integer, ByRef span As Integer, ByVal xData() As Double, ByVal yData() As Double, ByRef sortedX() As Double, ByRef smoothed() As Double, ByRef status As Integer)

        'sorts the data points by abscissa and smooths the ordinates

        Dim order() As Integer
        Dim sortedY() As Double
        Dim idx As Integer

        Dim windowSize As Integer = span

        ' span is cut down by repeated division by ConstantKeyValue(57), truncated each time,
        ' until it is no longer above ConstantHashValue(2449). Only the local copy changes,
        ' although span is passed ByRef.
        Do While windowSize > ConstantTable2.ConstantHashValue(2449)
            windowSize = CInt(Int(windowSize / ConstantTable2.ConstantKeyValue(57)))
        Loop

        'check minimum subset size requirement
        If windowSize < ConstantTable2.ConstantHashValue(2) Then
            windowSize = ConstantTable2.ConstantHashValue(2)
        End If

        'check whether entire data set is subset of data
        If count < windowSize + ConstantTable2.ConstantHashValue(1) Then
            status = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If

        sortedX = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        smoothed = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        order = New Integer(count + ConstantTable2.ConstantHashValue(1) - 1) {}
        sortedY = New Double(count + ConstantTable2.ConstantHashValue(1) - 1) {}

        'sort data points into ascending order
        GradientSorter.SortIndex(count, xData, order)

        For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            sortedX(idx) = xData(order(idx))
            sortedY(idx) = yData(order(idx))
            ' smoothed starts as a copy of the sorted y because ComputeBinnedAverages reads it
            ' while writing into sortedY.
            smoothed(idx) = sortedY(idx)
        Next

        ' The copy back after each call makes the second call smooth the first call's output.
        ComputeBinnedAverages(count, windowSize, smoothed, sortedY)

        For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            smoothed(idx) = sortedY(idx)
        Next

        ComputeBinnedAverages(count, windowSize, smoothed, sortedY)

        For idx = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
            smoothed(idx) = sortedY(idx)
        Next

        ' Only interior points are filtered; the two ends keep the second pass's values, since the
        ' filter needs a neighbour on each side. Neighbours weigh ConstantKeyValue(267) and the
        ' point itself ConstantKeyValue(11). Reading sortedY instead of smoothed keeps each output
        ' free of neighbours already filtered.
        For idx = ConstantTable2.ConstantHashValue(2) To count - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
            smoothed(idx) = ConstantTable2.ConstantKeyValue(267) * sortedY(idx - ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(11) * sortedY(idx) + ConstantTable2.ConstantKeyValue(267) * sortedY(idx + ConstantTable2.ConstantHashValue(1))
        Next

    End Sub

    ''' <summary>
    ''' Fills averages(ConstantHashValue(1)..count), one bin per index, from a window over
    ''' values(firstIdx..lastIdx). The window starts at ConstantHashValue(12) values from the first.
    ''' It widens by one per bin up to maxWindow while its end is short of count, then narrows once
    ''' the end reaches count. values must hold at least the initial window.
    ''' </summary>
    Public Sub ComputeBinnedAverages(ByVal count As Integer, ByVal maxWindow As Integer, ByRef values() As Double, ByRef averages() As Double)

        'computes a trimmed average of each moving subset of values

        Dim windowSize As Integer, lastIdx As Integer, taken As Integer
        Dim smallest As Double, largest As Double, value As Double
        Dim binCount As Integer, bin As Integer, idx As Integer
        Dim firstIdx As Integer = ConstantTable2.ConstantHashValue(1)
        Dim span As Integer
        Dim total As Double

        ' lastIdx starts at the initial window size without a check against count, so the first
        ' bin reads values up to index ConstantHashValue(12).
        windowSize = ConstantTable2.ConstantHashValue(12)
        lastIdx = windowSize
        binCount = count
        bin = ConstantTable2.ConstantHashValue(1)

        Do While bin <= binCount

            total = ConstantTable2.ConstantKeyValue(5)
            ' smallest and largest start from ConstantKeyValue(207) and ConstantKeyValue(9) and
            ' are replaced by the first values that pass them.
            smallest = ConstantTable2.ConstantKeyValue(207)
            largest = ConstantTable2.ConstantKeyValue(9)
            taken = ConstantTable2.ConstantHashValue(0)

            For idx = firstIdx To lastIdx Step ConstantTable2.ConstantHashValue(1)

                taken = taken + ConstantTable2.ConstantHashValue(1)
                value = values(idx)
                total += value

                If smallest > value Then
                    smallest = value
                End If

                If largest < value Then
                    largest = value
                End If

            Next

            span = lastIdx - firstIdx + ConstantTable2.ConstantHashValue(1)
            If span > ConstantTable2.ConstantHashValue(2) Then
                ' One occurrence of the minimum and one of the maximum are removed even when other
                ' values tie with them. The divisor is the count taken less ConstantHashValue(2).
                averages(bin) = (total - smallest - largest) / (taken - ConstantTable2.ConstantHashValue(2))
            ElseIf span = ConstantTable2.ConstantHashValue(2) Then
                averages(bin) = total / ConstantTable2.ConstantKeyValue(8)
            Else
                averages(bin) = total
            End If

            ' Growth and shrinkage are decided from the window just used. The size rises toward
            ' maxWindow while that window stopped short of count; once it reached count the size
            ' falls each bin, though not below ConstantHashValue(1).
            If lastIdx < count Then
                If windowSize < maxWindow Then
                    windowSize = windowSize + ConstantTable2.ConstantHashValue(1)
                End If
            Else
                windowSize = windowSize - ConstantTable2.ConstantHashValue(1)

                If windowSize < ConstantTable2.ConstantHashValue(1) Then
                    windowSize = ConstantTable2.ConstantHashValue(1)
                End If
            End If

            ' The start moves forward by one per bin only after bin exceeds Int(windowSize /
            ' ConstantKeyValue(8) + ConstantKeyValue(11)). Until then the window grows from a
            ' fixed start at the first value.
            If bin > Int(windowSize / ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(11)) Then
                firstIdx = firstIdx + ConstantTable2.ConstantHashValue(1)
            End If

            ' The end follows the start and the new size and is clamped to count. windowSize is
            ' then recomputed from the clamped span, so the next bin's growth test uses the real
            ' width.
            lastIdx = firstIdx + windowSize - ConstantTable2.ConstantHashValue(1)

            If lastIdx > count Then
                lastIdx = count
            End If

            windowSize = lastIdx - firstIdx + ConstantTable2.ConstantHashValue(1)

            bin = bin + ConstantTable2.ConstantHashValue(1)

        Loop

    End Sub

    ''' <summary>
    ''' Widens [low, high] to a range whose ends are whole multiples of a nice step, aiming at
    ''' ConstantHashValue(15) - ConstantHashValue(1) intervals. A bound whose magnitude equals that
    ''' of ConstantKeyValue(9) is treated as missing and gives [ConstantKeyValue(5),
    ''' ConstantKeyValue(0)]. Equal or reversed bounds are widened or swapped before the step is
    ''' picked.
    ''' </summary>
    Public Sub ComputeNiceRange(ByVal low As Double, ByVal high As Double, ByRef lower As Double, ByRef upper As Double)

        Dim stepSize As Double

        If Math.Abs(low) = Math.Abs(ConstantTable2.ConstantKeyValue(9)) Or Math.Abs(high) = Math.Abs(ConstantTable2.ConstantKeyValue(9)) Then
            lower = ConstantTable2.ConstantKeyValue(5)
            upper = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If

        Dim intervals As Integer
        Dim unitRange As Boolean

        If low = high Then

            ' unitRange starts from one masked constant and is set from another when low lies
            ' between ConstantKeyValue(5) and ConstantKeyValue(0). high equals low in this branch,
            ' so the inner test repeats the outer one.
            unitRange = (ConstantTable2.ConstantHashValue(0) And &HFF) <> 0

            If low >= ConstantTable2.ConstantKeyValue(5) And low <= ConstantTable2.ConstantKeyValue(0) Then
                If high >= ConstantTable2.ConstantKeyValue(5) And high <= ConstantTable2.ConstantKeyValue(0) Then
                    unitRange = (ConstantTable2.ConstantHashValue(1) And &HFF) <> 0
                End If
            End If

            If unitRange Then
                lower = ConstantTable2.ConstantKeyValue(5)
                upper = ConstantTable2.ConstantKeyValue(0)
            Else
                lower = low - ConstantTable2.ConstantKeyValue(0)
                upper = low + ConstantTable2.ConstantKeyValue(0)
            End If

        Else

            ' Both non-equal branches copy low, so lower differs from low only when neither
            ' comparison holds, as with a NaN low, which becomes ConstantKeyValue(5). upper is
            ' derived from high the same way.
            If low > ConstantTable2.ConstantKeyValue(5) Then
                lower = low
            ElseIf low < ConstantTable2.ConstantKeyValue(5) Then
                lower = low
            Else
                lower = ConstantTable2.ConstantKeyValue(5)
            End If

            If high > ConstantTable2.ConstantKeyValue(5) Then
                upper = high
            ElseIf high < ConstantTable2.ConstantKeyValue(5) Then
                upper = high
            Else
                upper = ConstantTable2.ConstantKeyValue(5)
            End If

        End If

        ' Bounds that are still identical are pulled apart. A bound equal to ConstantKeyValue(5)
        ' becomes [ConstantKeyValue(268), ConstantKeyValue(11)]; any other is scaled by
        ' ConstantKeyValue(60) and ConstantKeyValue(502).
        If upper = lower Then
            If upper = ConstantTable2.ConstantKeyValue(5) Then
                upper = ConstantTable2.ConstantKeyValue(11)
                lower = ConstantTable2.ConstantKeyValue(268)
            Else
                upper = ConstantTable2.ConstantKeyValue(502) * lower
                lower = ConstantTable2.ConstantKeyValue(60) * lower
            End If
        End If

        If upper < lower Then

            'reverse ordering of input values
            NumericHelpers.SwapDoubleRefs(lower, upper)
        End If

        intervals = ConstantTable2.ConstantHashValue(15)

        ' The raw span is first rounded by NiceNumberCeiling in mode ConstantHashValue(0), divided
        ' by the interval count less ConstantHashValue(1), and rounded again in mode
        ' ConstantHashValue(1) to give the step.
        stepSize = NiceNumberCeiling(NiceNumberCeiling(upper - lower, ConstantTable2.ConstantHashValue(0)) / (intervals - ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(1))
        ' The ends are snapped outward to the step. With a step of 5, a range from 3 to 42 becomes
        ' 0 to 45 (Floor of 0.6 and Ceiling of 8.4).
        lower = Math.Floor(lower / stepSize) * stepSize
        upper = Math.Ceiling(upper / stepSize) * stepSize

    End Sub

    ''' <summary>
    ''' Splits value into a fraction and a power of ConstantKeyValue(20), swaps the fraction for one
    ''' of four fixed values and scales back. The exponent is the floor of
    ''' NumericHelpers.Log10Safe(value). roundMode ConstantHashValue(1) picks the value through
    ''' strict thresholds ConstantKeyValue(33), ConstantKeyValue(51) and ConstantKeyValue(137). Any
    ''' other mode takes the first of ConstantKeyValue(0), ConstantKeyValue(8) and
    ''' ConstantKeyValue(154) that the fraction does not exceed, else ConstantKeyValue(20).
    ''' </summary>
    Public Function NiceNumberCeiling(ByVal value As Double, ByVal roundMode As Integer) As Double

        Dim fraction As Double, niceFraction As Double

        ' CInt raises OverflowException if the floored logarithm is outside the Integer range, for
        ' instance an infinity or NaN returned by Log10Safe.
        Dim exponent As Integer = CInt(Math.Floor(NumericHelpers.Log10Safe(value)))

        fraction = value / ConstantTable2.ConstantKeyValue(20) ^ exponent

        If roundMode = ConstantTable2.ConstantHashValue(1) Then

            If fraction < ConstantTable2.ConstantKeyValue(33) Then
                niceFraction = ConstantTable2.ConstantKeyValue(0)
            ElseIf fraction < ConstantTable2.ConstantKeyValue(51) Then
                niceFraction = ConstantTable2.ConstantKeyValue(8)
            ElseIf fraction < ConstantTable2.ConstantKeyValue(137) Then
                niceFraction = ConstantTable2.ConstantKeyValue(154)
            Else
                niceFraction = ConstantTable2.ConstantKeyValue(20)
            End If

        Else

            If fraction <= ConstantTable2.ConstantKeyValue(0) Then
                niceFraction = ConstantTable2.ConstantKeyValue(0)
            ElseIf fraction <= ConstantTable2.ConstantKeyValue(8) Then
                niceFraction = ConstantTable2.ConstantKeyValue(8)
            ElseIf fraction <= ConstantTable2.ConstantKeyValue(154) Then
                niceFraction = ConstantTable2.ConstantKeyValue(154)
            Else
                niceFraction = ConstantTable2.ConstantKeyValue(20)
            End If

        End If

        Return niceFraction * ConstantTable2.ConstantKeyValue(20) ^ exponent

    End Function

    ''' <summary>
    ''' Returns axis bounds. When scaleType is not above ConstantHashValue(1), the work goes to
    ''' ComputeNiceRange. Otherwise lower and upper are whole exponents in base logBase +
    ''' ConstantHashValue(2): lower is Int of the low end's logarithm and upper the ceiling of the
    ''' high end's. The missing-value check matches ComputeNiceRange's and gives
    ''' [ConstantKeyValue(5), ConstantKeyValue(0)].
    ''' </summary>
    Public Sub ComputeTickBounds(ByVal low As Double, ByVal high As Double, ByRef lower As Double, ByRef upper As Double, ByVal scaleType As Integer, ByVal logBase As Integer)

        Dim lowLog As Double, highLog As Double

        If Math.Abs(low) = Math.Abs(ConstantTable2.ConstantKeyValue(9)) Or Math.Abs(high) = Math.Abs(ConstantTable2.ConstantKeyValue(9)) Then
            lower = ConstantTable2.ConstantKeyValue(5)
            upper = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If

        If scaleType <= ConstantTable2.ConstantHashValue(1) Then
            ComputeNiceRange(low, high, lower, upper)
            Exit Sub
        End If

        Dim bound As Integer
        Dim baseValue As Double = logBase + ConstantTable2.ConstantHashValue(2)

        ' A non-positive low has no logarithm. lowLog is then highLog - ConstantKeyValue(154) when
        ' highLog is not above ConstantKeyValue(5), else ConstantKeyValue(5). A non-positive high
        ' sets both logarithms from constants.
        If high > ConstantTable2.ConstantKeyValue(5) Then

            highLog = NumericHelpers.LogBaseSafe(high, baseValue)

            If low > ConstantTable2.ConstantKeyValue(5) Then
                lowLog = NumericHelpers.LogBaseSafe(low, baseValue)
            ElseIf highLog <= ConstantTable2.ConstantKeyValue(5) Then
                lowLog = highLog - ConstantTable2.ConstantKeyValue(154)
            Else
                lowLog = ConstantTable2.ConstantKeyValue(5)
            End If

        Else

            highLog = ConstantTable2.ConstantKeyValue(5)
            lowLog = ConstantTable2.ConstantKeyValue(706)

        End If

        ' Int floors toward negative infinity, so -1.5 gives -2 and 1.5 gives 1; the equality
        ' branch gives ConstantHashValue(0).
        If lowLog < ConstantTable2.ConstantKeyValue(5) Then
            bound = CInt(Int(lowLog))
        ElseIf lowLog = ConstantTable2.ConstantKeyValue(5) Then
            bound = ConstantTable2.ConstantHashValue(0)
        Else
            bound = CInt(Int(lowLog))
        End If

        lower = bound

        ' Both non-equal branches yield the ceiling. Fix truncates a negative logarithm toward
        ' zero (-2.3 gives -2), and Abs(Int(-highLog)) rounds a positive one up (Int(-2.3) is -3,
        ' so 3). A whole logarithm such as 2 stays 2.
        If highLog < ConstantTable2.ConstantKeyValue(5) Then
            bound = CInt(Fix(highLog))
        ElseIf highLog = ConstantTable2.ConstantKeyValue(5) Then
            bound = ConstantTable2.ConstantHashValue(0)
        Else
            bound = CInt(Math.Abs(Int(-highLog)))
        End If

        upper = bound

    End Sub

    ''' <summary>
    ''' Overwrites coefficients in place with divided differences over xValues, then evaluates the
    ''' resulting nested form at xValues(count) into value. When count is below
    ''' ConstantHashValue(12), status is -1, value is ConstantKeyValue(5) and coefficients is
    ''' untouched; otherwise status is ConstantHashValue(0).
    ''' </summary>
    Public Sub ComputeNewtonCoefficients(ByRef count As Integer, ByRef xValues() As Double, ByRef coefficients() As Double, ByRef status As Integer, ByRef value As Double)

        'computes divided difference coefficients and evaluates the polynomial at the last data point

        Dim idx As Object
        Dim order As Integer

        If count < ConstantTable2.ConstantHashValue(12) Then
            status = -1
            value = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' Each pass rewrites coefficients(idx) from itself and coefficients(idx +
        ' ConstantHashValue(1)) in ascending idx, so the neighbour still holds the previous pass's
        ' value when it is read. Equal abscissas order positions apart make the Double division
        ' yield an infinite or NaN coefficient, not an exception.
        For order = ConstantTable2.ConstantHashValue(2) To count - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)

            For idx = ConstantTable2.ConstantHashValue(1) To count - order Step ConstantTable2.ConstantHashValue(1)
                coefficients(CInt(idx)) = (coefficients(CInt(idx + ConstantTable2.ConstantHashValue(1))) - coefficients(CInt(idx))) / (xValues(CInt(idx + order)) - xValues(CInt(idx)))
            Next

        Next

        value = coefficients(ConstantTable2.ConstantHashValue(1)) 'use leading difference coefficient for intercept term

        ' Nested evaluation: each step multiplies the running value by the distance from
        ' xValues(count) to the next node and adds the next coefficient.
        For idx = ConstantTable2.ConstantHashValue(2) To count - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
            value = coefficients(CInt(idx)) + value * (xValues(count) - xValues(CInt(idx)))
        Next

        status = ConstantTable2.ConstantHashValue(0)

    End Sub

    ''' <summary>
    ''' Forwards to FindSplineIntervals with the arguments rearranged into that routine's order.
    ''' </summary>
    Public Sub ProcessSplineIntervals(ByRef options As Integer, ByRef count As Integer, ByRef xValues() As Double, ByRef yValues() As Double, ByRef slopes() As Double, ByRef outCount As Integer, ByRef xOut() As Double, ByRef yOut() As Double, ByRef slopeOut() As Double, ByRef status As Integer)

        FindSplineIntervals(count, xValues, yValues, slopes, options, outCount, xOut, yOut, slopeOut, status)

    End Sub

    ''' <summary>
    ''' Allocates fresh markers and workspace arrays and sets markers(ConstantHashValue(1)) and
    ''' markers(ConstantHashValue(2)) to ConstantHashValue(0). Slopes are computed through
    ''' ComputeSplineSlopes only when mode equals ConstantHashValue(2); for any other mode, slopes
    ''' and status stay as the caller passed them. A workspace enlarged by ComputeSplineSlopes's
    ''' ReDim is dropped with this routine's locals.
    ''' </summary>
    Public Sub PrepareSplineWorkspace(ByRef count As Integer, ByRef xValues() As Double, ByRef yValues() As Double, ByRef slopes() As Double, ByRef mode As Integer, ByRef workSize As Integer, ByRef options As Integer, ByRef status As Integer)

        Dim workspace() As Double
        Dim markers(ConstantTable2.ConstantHashValue(12) - 1) As Integer

        workspace = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
        markers(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
        markers(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)

        If mode = ConstantTable2.ConstantHashValue(2) Then
            ComputeSplineSlopes(markers, workspace, count, xValues, yValues, slopes, options, workSize, status)
        End If

    End Sub

    ''' <summary>
    ''' Walks the knots with segment as the right knot of the interval [segment -
    ''' ConstantHashValue(1), segment]. Each run of consecutive outputs starting at xOut(firstOut)
    ''' that lies before xValues(segment) goes to FitCubicSpline for that interval; the last
    ''' interval takes every remaining output. status ends as the count of outputs extended past the
    ''' end knots, or ConstantHashValue(628) when FitCubicSpline fails or an output cannot be
    ''' placed.
    ''' </summary>
    Public Sub FindSplineIntervals(ByRef count As Integer, ByRef xValues() As Double, ByRef yValues() As Double, ByRef slopes() As Double, ByRef options As Integer, ByRef outCount As Integer, ByRef xOut() As Double, ByRef yOut() As Double, ByRef slopeOut() As Double, ByRef status As Integer)

        'evaluates the spline at each requested abscissa, segment by segment

        Dim segmentStatus As Integer, firstOut As Integer, limit As Integer
        Dim scan As Integer, pointsInSegment As Integer, nextOut As Integer, segment As Integer
        Dim outside(ConstantTable2.ConstantHashValue(12) - 1) As Integer

        status = ConstantTable2.ConstantHashValue(0)
        firstOut = ConstantTable2.ConstantHashValue(1)

        segment = ConstantTable2.ConstantHashValue(2)

        Do

            If firstOut > outCount Then
                Exit Do
            End If

            ' Scans from firstOut to the first output at or beyond the right knot; every output
            ' before it belongs to this interval. The scan relies on xOut increasing, and outputs
            ' that go backwards are caught by the left-side count below.
            For nextOut = firstOut To outCount Step ConstantTable2.ConstantHashValue(1)
                If xOut(nextOut) >= xValues(segment) Then
                    Exit For
                End If
            Next

            ' On the last interval, or when no output reaches the right knot, the run extends to
            ' outCount, so every remaining output is evaluated on this interval.
            If nextOut > outCount OrElse segment = count Then
                nextOut = outCount + ConstantTable2.ConstantHashValue(1)
            End If

            pointsInSegment = nextOut - firstOut

            If pointsInSegment <> 0 Then

                FitCubicSpline(xValues(segment - ConstantTable2.ConstantHashValue(1)), xValues(segment), yValues(segment - ConstantTable2.ConstantHashValue(1)), yValues(segment), slopes(segment - ConstantTable2.ConstantHashValue(1)), slopes(segment), pointsInSegment, firstOut, xOut, yOut, slopeOut, outside, segmentStatus)

                If segmentStatus < ConstantTable2.ConstantHashValue(0) Then
                    status = ConstantTable2.ConstantHashValue(628)
                    Exit Sub
                End If

                ' Outputs beyond the right knot are accepted only on the last interval, where they
                ' are added to status; on an inner interval the walk ends with
                ' ConstantHashValue(628).
                If outside(ConstantTable2.ConstantHashValue(2)) <> 0 Then

                    If segment < count Then
                        status = ConstantTable2.ConstantHashValue(628)
                        Exit Sub
                    End If

                    status = status + outside(ConstantTable2.ConstantHashValue(2))

                End If

                If outside(ConstantTable2.ConstantHashValue(1)) <> 0 Then

                    ' Outputs left of the first interval are only counted. On a later interval
                    ' they mean xOut went backwards: the run is cut at the first such output, and
                    ' segment is moved back to the interval that brackets it.
                    If segment <= ConstantTable2.ConstantHashValue(2) Then

                        status = status + outside(ConstantTable2.ConstantHashValue(1))

                    Else

                        For scan = firstOut To nextOut - ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
                            If xOut(scan) < xValues(segment - ConstantTable2.ConstantHashValue(1)) Then
                                Exit For
                            End If
                        Next

                        If scan > nextOut - ConstantTable2.ConstantHashValue(1) Then
                            status = ConstantTable2.ConstantHashValue(628)
                            Exit Sub
                        End If

                        nextOut = scan

                        limit = segment - ConstantTable2.ConstantHashValue(1)

                        ' Finds the first knot greater than xOut(nextOut). segment is set one
                        ' below that knot, but not below ConstantHashValue(1), and the increment
                        ' at the loop's end makes the knot the right end of the next interval.
                        For scan = ConstantTable2.ConstantHashValue(1) To limit Step ConstantTable2.ConstantHashValue(1)
                            If xOut(nextOut) < xValues(scan) Then
                                Exit For
                            End If
                        Next

                        If scan - ConstantTable2.ConstantHashValue(1) > ConstantTable2.ConstantHashValue(1) Then
                            segment = scan - ConstantTable2.ConstantHashValue(1)
                        Else
                            segment = ConstantTable2.ConstantHashValue(1)
                        End If

                    End If

                End If

                ' firstOut moves past the outputs just evaluated, or to the first out-of-order
                ' output when the run was cut.
                firstOut = nextOut

            End If

            segment = segment + ConstantTable2.ConstantHashValue(1)

        Loop Until segment > count

    End Sub

    ''' <summary>
    ''' Scales PseudoRandom.NextFloat() by high - low and offsets it by low, so a draw of 0 gives
    ''' low and a draw of 1 would give high; reversed bounds simply run the map the other way.
    ''' </summary>
    Public Function RandomBetween(ByVal low As Double, ByVal high As Double) As Double

        Return low + PseudoRandom.NextFloat() * (high - low)

    End Function

    ''' <summary>
    ''' Sorts the points by x through SortIndex, merges points with exactly equal x, and evaluates a
    ''' spline through the merged points at outCount abscissas from the first to the last merged x.
    ''' status is ConstantHashValue(1) for fewer than ConstantHashValue(12) input points, and -1 for
    ''' too few distinct abscissas or a zero span. It is the slope routine's code when that fails,
    ''' and a negative evaluation status when evaluation fails; otherwise it stays
    ''' ConstantHashValue(0).
    ''' </summary>
    Public Sub BuildWeightedSpline(ByVal count As Integer, ByVal outCount As Integer, ByVal mode As Integer, ByVal xData() As Double, ByVal yData() As Double, ByRef xOut() As Double, ByRef yOut() As Double, ByRef status As Integer)

        'averages replicate abscissas, then evaluates a spline through the averaged points

        Dim splineStatus As Integer, options As Integer
        Dim firstX As Double, lastX As Double, previousX As Double
        Dim idx As Integer
        Dim groupSize As Double
        Dim groups As Integer
        Dim xGrouped() As Double, yGrouped() As Double, slopesOut() As Double, slopes() As Double

        status = ConstantTable2.ConstantHashValue(0)

        Dim workSize As Integer, outIdx As Integer
        Dim stepSize As Double, current As Double
        Dim sortedIdx As Integer
        Dim pointCount As Integer = count

        If pointCount < ConstantTable2.ConstantHashValue(12) Then
            status = ConstantTable2.ConstantHashValue(1)
            Exit Sub
        End If

        Dim order(pointCount + ConstantTable2.ConstantHashValue(1) - 1) As Integer

        xGrouped = New Double(pointCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        yGrouped = New Double(pointCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        GradientSorter.SortIndex(pointCount, xData, order)
        groups = ConstantTable2.ConstantHashValue(1)
        ' groupSize is the divisor for the current group's sums and grows by ConstantKeyValue(0)
        ' for each merged point.
        groupSize = ConstantTable2.ConstantKeyValue(5)

        For idx = ConstantTable2.ConstantHashValue(1) To pointCount Step ConstantTable2.ConstantHashValue(1)

            sortedIdx = order(idx)

            If idx > ConstantTable2.ConstantHashValue(1) Then

                ' Replicates merge only when exactly equal to the previous abscissa in SortIndex's
                ' order; values that differ by rounding stay separate groups.
                If xData(sortedIdx) = previousX Then

                    xGrouped(groups) = xGrouped(groups) + xData(sortedIdx)
                    yGrouped(groups) = yGrouped(groups) + yData(sortedIdx)
                    groupSize += ConstantTable2.ConstantKeyValue(0)

                    ' The final point closes its own group here, because the branch that normally
                    ' divides a finished group is not reached again after the last point.
                    If idx = pointCount AndAlso groupSize > ConstantTable2.ConstantKeyValue(0) Then
                        xGrouped(groups) = xGrouped(groups) / groupSize
                        yGrouped(groups) = yGrouped(groups) / groupSize
                        current = xGrouped(groups)
                    End If

                Else

                    ' A new abscissa closes the previous group by dividing its sums, then opens a
                    ' group from the raw point with the divisor reset. When the last point opens a
                    ' new group, that group keeps its raw values, since no later point closes it.
                    xGrouped(groups) = xGrouped(groups) / groupSize
                    yGrouped(groups) = yGrouped(groups) / groupSize
                    current = xGrouped(groups)
                    groupSize = ConstantTable2.ConstantKeyValue(0)
                    groups = groups + ConstantTable2.ConstantHashValue(1)
                    xGrouped(groups) = xData(sortedIdx)
                    yGrouped(groups) = yData(sortedIdx)

                End If

            Else

                groupSize = ConstantTable2.ConstantKeyValue(0)
                xGrouped(groups) = xData(sortedIdx)
                yGrouped(groups) = yData(sortedIdx)
                current = xGrouped(groups)

            End If

            previousX = xData(sortedIdx)

        Next

        ' The check counts merged groups, so many points on few distinct abscissas still end here
        ' with -1.
        If groups < ConstantTable2.ConstantHashValue(12) Then
            status = -1
            Exit Sub
        End If

        pointCount = groups

        xOut = New Double(outCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        yOut = New Double(outCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        slopesOut = New Double(outCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        slopes = New Double(pointCount + ConstantTable2.ConstantHashValue(1) - 1) {}
        lastX = xGrouped(groups)
        firstX = xGrouped(ConstantTable2.ConstantHashValue(1))

        If lastX = firstX Then
            status = -1
            Exit Sub
        End If

        ' Outputs are built by repeated addition starting from firstX - stepSize, over outCount -
        ' ConstantHashValue(1) gaps across the span.
        stepSize = (lastX - firstX) / (outCount - ConstantTable2.ConstantHashValue(1))
        current = firstX - stepSize

        For outIdx = ConstantTable2.ConstantHashValue(1) To outCount Step ConstantTable2.ConstantHashValue(1)
            current += stepSize
            xOut(outIdx) = current
        Next

        workSize = ConstantTable2.ConstantHashValue(2) * pointCount + ConstantTable2.ConstantHashValue(4)

        PrepareSplineWorkspace(pointCount, xGrouped, yGrouped, slopes, mode, workSize, options, splineStatus)
        ' splineStatus starts at the Integer default of 0 and changes only when
        ' ComputeSplineSlopes runs.
        If splineStatus <> ConstantTable2.ConstantHashValue(0) Then
            status = splineStatus
            Exit Sub
        End If
        ProcessSplineIntervals(options, pointCount, xGrouped, yGrouped, slopes, outCount, xOut, yOut, slopesOut, splineStatus)
        ' A positive count only tells of outputs past an end knot (the last one can pass lastX by
        ' rounding); they are evaluated all the same, so only a failure is passed on.
        If splineStatus < ConstantTable2.ConstantHashValue(0) Then status = splineStatus

    End Sub

    ''' <summary>
    ''' Derivatives for a monotone piecewise cubic Hermite interpolant through (xValues(i),
    ''' yValues(i)), i = 1..count, written to slopes(1..count). markers(1) and markers(2) choose the
    ''' end conditions; 0 (what PrepareSplineWorkspace sets) uses the shape-preserving three-point
    ''' formula at each end. Interior slopes are the Fritsch-Butland weighted harmonic mean of the
    ''' neighbouring secants, and zero where the data turn or are flat, so the curve does not
    ''' overshoot. workspace receives the interval widths and secants (1..count - 1). status is 0 on
    ''' success, -1 for fewer than two points and -3 when the abscissas are not increasing.
    ''' </summary>
    Public Sub ComputeSplineSlopes(ByRef markers() As Integer, ByRef workspace() As Double, ByRef count As Integer, ByRef xValues() As Double, ByRef yValues() As Double, ByRef slopes() As Double, ByRef options As Integer, ByRef workSize As Integer, ByRef status As Integer)
        Dim i As Integer
        status = 0
        ' With fewer than two points there is no interval; status -1 leaves slopes and workspace
        ' unchanged.
        If count < 2 Then
            status = -1
            Exit Sub
        End If
        ' Equal or decreasing abscissas stop with -3 before anything is written, because h would
        ' be zero or negative in the divisions below.
        For i = 2 To count
            If xValues(i) <= xValues(i - 1) Then
                status = -3
                Exit Sub
            End If
        Next i
        ' h and delta are sized count + 1 so they share xValues' 1-based indexes; entry count
        ' stays unused.
        Dim h(count) As Double, delta(count) As Double
        For i = 1 To count - 1
            h(i) = xValues(i + 1) - xValues(i)
            delta(i) = (yValues(i + 1) - yValues(i)) / h(i)
        Next i
        ' workspace is replaced, not preserved, when it has fewer than 2·count + 1 slots. Widths
        ' go to 1..count - 1 and secants to count + 1..2·count - 1.
        If workspace Is Nothing OrElse workspace.GetUpperBound(0) < 2 * count Then ReDim workspace(2 * count)
        For i = 1 To count - 1
            workspace(i) = h(i)
            workspace(count + i) = delta(i)
        Next i
        ' ReDim Preserve keeps any slopes already present when the array has to grow.
        If slopes Is Nothing OrElse slopes.GetUpperBound(0) < count Then ReDim Preserve slopes(count)
        ' With two points the only interval is a straight line, so both ends take its secant.
        If count = 2 Then
            slopes(1) = delta(1)
            slopes(2) = delta(1)
            Exit Sub
        End If
        ' Interior points.
        For i = 2 To count - 1
            If delta(i - 1) * delta(i) <= 0.0 Then
                slopes(i) = 0.0
            Else
                Dim hSum As Double = h(i - 1) + h(i)
                ' Example with x 0, 1, 3 and y 0, 1, 2: h is 1 and 2 and delta is 1 and 0.5. At
                ' point 2, hSum is 3, w1 = 4/9, w2 = 5/9 and the ratios are 1 and 0.5, so the
                ' slope is 0.5 / (4/9 + 5/18) = 9/13 ≈ 0.69, between the two secants.
                Dim w1 As Double = (hSum + h(i - 1)) / (3.0 * hSum)
                Dim w2 As Double = (hSum + h(i)) / (3.0 * hSum)
                Dim dMax As Double = Math.Max(Math.Abs(delta(i - 1)), Math.Abs(delta(i)))
                Dim dMin As Double = Math.Min(Math.Abs(delta(i - 1)), Math.Abs(delta(i)))
                Dim ratio1 As Double = delta(i - 1) / dMax
                Dim ratio2 As Double = delta(i) / dMax
                slopes(i) = dMin / (w1 * ratio1 + w2 * ratio2)
            End If
        Next i
        ' End points: three-point formula, kept shape-preserving.
        slopes(1) = EndSlope(h(1), h(2), delta(1), delta(2))
        slopes(count) = EndSlope(h(count - 1), h(count - 2), delta(count - 1), delta(count - 2))
        ' Markers are applied last, so a secant end condition replaces the shape-preserving end
        ' slope instead of feeding into it.
        If markers IsNot Nothing AndAlso markers.GetUpperBound(0) >= 2 Then
            ' A marker of 1 asks for the plain secant at that end instead.
            If markers(1) = 1 Then slopes(1) = delta(1)
            If markers(2) = 1 Then slopes(count) = delta(count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Three-point end derivative from the end interval (h1, d1) and its neighbour (h2, d2). A
    ''' result whose sign differs from d1 becomes 0. When d1 and d2 have opposite signs, its size is
    ''' capped at 3·d1. Example: h1 = h2 = 1, d1 = 1 and d2 = -5 give (3 + 5) / 2 = 4, which is
    ''' capped to 3.
    ''' </summary>
    Private Function EndSlope(ByVal h1 As Double, ByVal h2 As Double, ByVal d1 As Double, ByVal d2 As Double) As Double
        Dim slope As Double = ((2.0 * h1 + h2) * d1 - h1 * d2) / (h1 + h2)
        If Math.Sign(slope) <> Math.Sign(d1) Then Return 0.0
        If Math.Sign(d1) <> Math.Sign(d2) AndAlso Math.Abs(slope) > Math.Abs(3.0 * d1) Then Return 3.0 * d1
        Return slope
    End Function

    ''' <summary>
    ''' Least-squares polynomial through (xData(i), yData(i)), i = 1..count, of degree
    ''' settings.Option1 + 1 (at most count - 1 and at most 6), evaluated at settings.NumCalcs evenly
    ''' spaced abscissas from low to high into xOut and yOut (1-based). status is 0 when the curve
    ''' was computed and 1 when there are too few points, too few output points or the normal
    ''' equations are singular.
    ''' </summary>
    Public Sub GetCalcXY(ByVal count As Integer, ByVal settings As ChartModel.LineType, ByVal low As Double, ByVal high As Double, ByVal xData() As Double, ByVal yData() As Double, ByRef xOut() As Double, ByRef yOut() As Double, ByRef status As Integer)
        ' Degree is Option1 + 1, capped at count - 1 and at 6; Option1 = 2 with three points gives
        ' min(3, 2, 6) = 2.
        Dim degree As Integer = Math.Min(Math.Min(settings.Option1 + 1, count - 1), 6)
        Dim outCount As Integer = settings.NumCalcs
        status = 1
        ' status stays 1 on every early exit, and xOut and yOut are then left as passed.
        If degree < 1 Or outCount < 2 Then Exit Sub
        ' Centre and scale x to keep the normal equations well conditioned.
        Dim center As Double = 0.0, spread As Double = 0.0
        Dim i As Integer, j As Integer, k As Integer
        ' centre is the plain mean of x and spread the largest distance from it, so u = (x -
        ' centre) / spread lies in [-1, 1] for every data point.
        For i = 1 To count
            center += xData(i)
        Next i
        center /= count
        For i = 1 To count
            spread = Math.Max(spread, Math.Abs(xData(i) - center))
        Next i
        ' All x equal leaves no spread to scale by, so the routine exits with status 1.
        If spread = 0.0 Then Exit Sub
        Dim size As Integer = degree + 1
        ' Augmented normal matrix, 1-based: a(j, k) sums u^(j+k-2) and column size + 1 sums
        ' u^(j-1)·y. Example: x 1, 2, 3 and y 2, 4, 6 with degree 1 give centre 2, spread 1 and u
        ' -1, 0, 1. Then a = [[3, 0 | 12], [0, 2 | 4]], so the coefficients are 4 and 2, that is y
        ' = 4 + 2u.
        Dim a(size, size + 1) As Double
        For i = 1 To count
            Dim u As Double = (xData(i) - center) / spread
            ' powers holds u^0 through u^(2·degree), the highest power any normal-matrix entry
            ' needs.
            Dim powers(2 * degree) As Double
            powers(0) = 1.0
            For k = 1 To 2 * degree
                powers(k) = powers(k - 1) * u
            Next k
            For j = 0 To degree
                For k = 0 To degree
                    a(j + 1, k + 1) += powers(j + k)
                Next k
                a(j + 1, size + 1) += powers(j) * yData(i)
            Next j
        Next i
        ' Gaussian elimination with partial pivoting.
        For j = 1 To size
            Dim pivot As Integer = j
            For k = j + 1 To size
                If Math.Abs(a(k, j)) > Math.Abs(a(pivot, j)) Then pivot = k
            Next k
            ' A pivot below 1e-12 in magnitude counts as singular and the routine exits with
            ' status 1. Because u is scaled into [-1, 1], the coefficient columns, and so this
            ' test, do not depend on the units of x.
            If Math.Abs(a(pivot, j)) < 0.000000000001 Then Exit Sub
            ' Swapping in the row with the largest pivot limits the growth of rounding error
            ' during elimination.
            If pivot <> j Then
                For k = 1 To size + 1
                    Dim swap As Double = a(j, k) : a(j, k) = a(pivot, k) : a(pivot, k) = swap
                Next k
            End If
            ' Elimination starts at column j because the columns left of it are already zero in
            ' these rows.
            For k = j + 1 To size
                Dim factor As Double = a(k, j) / a(j, j)
                For i = j To size + 1
                    a(k, i) -= factor * a(j, i)
                Next i
            Next k
        Next j
        Dim coefficients(size) As Double
        ' Back substitution from the last unknown; coefficients(k) multiplies u^(k-1).
        For j = size To 1 Step -1
            Dim sum As Double = a(j, size + 1)
            For k = j + 1 To size
                sum -= a(j, k) * coefficients(k)
            Next k
            coefficients(j) = sum / a(j, j)
        Next j
        ' Arrays sized outCount + 1 so indexes 1..outCount can be filled; slot 0 is left unused.
        xOut = New Double(outCount) {}
        yOut = New Double(outCount) {}
        For i = 1 To outCount
            ' Each abscissa is computed from i rather than accumulated, so rounding does not build
            ' up along the axis. Bounds outside the data are simply extrapolated; the example with
            ' low 1, high 3 and outCount 3 gives x 1, 2, 3.
            Dim x As Double = low + (high - low) * (i - 1) / (outCount - 1)
            Dim u As Double = (x - center) / spread
            Dim value As Double = 0.0
            ' Horner evaluation in u. In the example, x = 2.5 gives u = 0.5 and 4 + 2·0.5 = 5.
            For k = size To 1 Step -1
                value = value * u + coefficients(k)
            Next k
            xOut(i) = x
            yOut(i) = value
        Next i
        status = 0
    End Sub

    ''' <summary>
    ''' Major tick increment for an axis spanning range: the range rounded to a nice number and
    ''' split into ten, rounded again to a nice number. decimals at 0 or above rounds the increment
    ''' to that many decimals (never to zero); a negative mode lets a rounded increment stay below
    ''' the nice value, otherwise it is raised to the next multiple of 10^-decimals.
    ''' </summary>
    Public Function MajorTickIncrement(ByVal range As Double, ByVal decimals As Integer, ByVal mode As Integer) As Double
        range = Math.Abs(range)
        ' Sign is dropped first, and a zero range returns 1 without calling NiceNumberCeiling.
        If range = 0.0 Then Return 1.0
        ' The same two-stage rounding as ComputeNiceRange, except the rounded range is split into
        ' 10 parts.
        Dim increment As Double = NiceNumberCeiling(NiceNumberCeiling(range, ConstantTable2.ConstantHashValue(0)) / 10.0, ConstantTable2.ConstantHashValue(1))
        If decimals >= 0 AndAlso decimals <= 15 Then
            Dim unit As Double = Math.Pow(10.0, -decimals)
            ' Math.Round rounds half to even. With increment 0.25 and decimals 1, the unit is 0.1
            ' and Math.Round(2.5) is 2, giving 0.2. A mode of 0 or above finds that below 0.25 and
            ' adds one unit, while a negative mode keeps 0.2.
            Dim rounded As Double = Math.Round(increment / unit) * unit
            If mode >= 0 AndAlso rounded < increment Then rounded += unit
            ' Keeps the increment from rounding to zero. With decimals 0, an increment of 0.25
            ' rounds to 0 and is raised to the unit 1 whatever the mode.
            If rounded < unit Then rounded = unit
            increment = rounded
        End If
        Return increment
    End Function

End Module
