' Searches for the drift at which the upper and lower sequential boundaries meet at the final
' look, then tabulates exit probabilities under that drift and under zero drift. RunSolverPass
' takes a starting drift from the bounds of ComputeSeriesLimits. It brackets the drift with fixed
' strides, then narrows it with shrinking strides, and recomputes all bounds at every trial drift
' through BalanceSegments or ComputeAlphaSpendingBounds, chosen by boundaryMode. BalanceSegments
' builds bounds one look at a time, turning each spending increment into a critical value over a
' grid carried forward from the previous look, and solves the lower side as an upper crossing of a
' reflected process on a second grid. Arrays are used from index 1 to lookCount, and results reach
' the caller only through ByRef arguments.
Partial Module BoundaryCalculator
    ''' <summary>
    ''' When boundaryOption is negative the drift search is skipped, and the caller's bounds and
    ''' drift are tabulated as given. Whatever path runs, the upper and lower probabilities and
    ''' their totals returned to the caller are the zero-drift exit probabilities, not the spending
    ''' targets used during the search.
    ''' </summary>
    Public Sub RunSolverPass(ByRef resultMode As Integer, ByRef lookCount As Integer, ByRef upperSpendingType As Integer, ByRef spendingOptions() As Integer, ByRef boundaryOption As Integer, ByRef spendingParameter As Double, ByRef userSpending() As Double, ByRef testSides As Integer, ByRef lowerParameter As Double, ByRef lowerSpending() As Double, ByRef informationSource As Integer, ByRef truncationBound As Double, ByRef maxIterations As Integer, ByRef upperParameter As Double, ByRef totalUpperProbability As Double, ByRef beta As Double, ByRef totalLowerProbability As Double, ByRef lowerSpendingType As Integer, ByRef alpha As Double, ByRef auxiliaryValue As Double, ByRef drift As Double, ByRef boundaryMode As Integer, ByRef informationTimes() As Double, ByRef adjustedTimes() As Double, ByRef lowerBounds() As Double, ByRef upperBounds() As Double, ByRef upperProbabilities() As Double, ByRef lowerProbabilities() As Double, ByRef upperExitProbabilities() As Double, ByRef lowerExitProbabilities() As Double, ByRef minimumSpending As Double, ByRef tolerance As Double, ByRef panel As PanelFrm)
        Dim expectedValue, varianceValue, maximumValue As Double
        Dim index As Integer
        Dim power As Double
        Dim cumulativeUpper(), cumulativeLower() As Double
        Dim previousDrift As Double
        Dim upperIncrements(), lowerIncrements(), initialLowerBounds(), initialUpperBounds() As Double
        Dim iteration As Integer
        Dim nullLowerProbabilities(), nullCrossingProbabilities() As Double
        Dim stage As Integer
        Dim crossingProbabilities(lookCount) As Double
        Dim difference, stepSize, initialStep As Double
        Dim nullUpperProbabilities() As Double
        ' These reallocations discard whatever the caller passed in these arrays; index 0 exists
        ' but every loop runs from 1 to lookCount.
        ReDim upperExitProbabilities(lookCount)
        ReDim lowerExitProbabilities(lookCount)
        ReDim upperProbabilities(lookCount)
        ReDim lowerProbabilities(lookCount)
        ReDim cumulativeUpper(lookCount)
        ReDim cumulativeLower(lookCount)
        ReDim upperIncrements(lookCount)
        ReDim lowerIncrements(lookCount)
        ReDim initialLowerBounds(lookCount)
        ReDim initialUpperBounds(lookCount)
        ' power is 1 - beta, for example 0.8 when beta is 0.2, and it feeds both the starting
        ' drift and RegulaFalsiSearch.
        power = 1.0# - beta
        If boundaryOption >= 0 Then
            ' With informationSource 0 the spending times are taken to be the information times,
            ' so adjustedTimes is overwritten before ComputeSeriesLimits reads it; any other
            ' source keeps the caller's adjustedTimes.
            If informationSource = 0 Then
                For index = 1 To lookCount
                    adjustedTimes(index) = informationTimes(index)
                Next index
            End If
            ' The bounds it produces in initialLowerBounds and initialUpperBounds only seed the
            ' starting drift and the mode-1 search; the bounds finally returned are recomputed by
            ' the trial evaluations below.
            ComputeSeriesLimits(lookCount, upperParameter, informationTimes, adjustedTimes, alpha, boundaryOption, spendingParameter, userSpending, truncationBound, upperIncrements, lowerIncrements, initialLowerBounds, initialUpperBounds, maxIterations, minimumSpending, panel)
            ' The starting guess solves drift * sqrt(t_K) = final initial upper bound + the
            ' quantile term of power; for example a bound of 1.96, a quantile term of 0.84 and t_K
            ' of 1 give a drift of 2.80.
            drift = (initialUpperBounds(lookCount) + ApproximationMath.StandardNormalQuantileCappedTolerance(power)) / Math.Sqrt(informationTimes(lookCount))
            If boundaryMode = 1 Then
                ' In mode 1 the series-limit bounds and the starting drift go through
                ' RegulaFalsiSearch, and upperBounds is then seeded from the series limits before
                ' ComputeAlphaSpendingBounds is called.
                RegulaFalsiSearch(lookCount, informationTimes, initialLowerBounds, initialUpperBounds, power, drift, maxIterations, tolerance, panel)
                For stage = 1 To lookCount
                    upperBounds(stage) = initialUpperBounds(stage)
                Next stage
            End If
            ' initialStep is the fixed stride of the bracketing phase; divided by
            ' ConstantKeyValue(8) it also becomes the first stride of the refinement phase.
            initialStep = ConstantTable2.ConstantKeyValue(45)
            If boundaryMode = 0 Then
                ' This first evaluation at the starting drift gives the sign of the final-look
                ' gap, which decides the direction of the bracket search.
                BalanceSegments(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
            Else
                ComputeAlphaSpendingBounds(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
            End If
            ' A positive gap means the final upper and lower bounds have not met, so drift is
            ' raised; otherwise it is lowered. Each loop stops when the gap changes sign or when
            ' iteration passes maxIterations, which leaves drift just past the crossing.
            difference = upperBounds(lookCount) - lowerBounds(lookCount)
            If difference > 0.0# Then
                Do
                    drift = drift + initialStep
                    iteration = iteration + 1
                    ' Each trial drift is written to the notes panel with its iteration number, so
                    ' a maintainer can follow the search as it runs.
                    RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1415298) + CStr(iteration) + StringTable.GetString(1415610) + CStr(CSng(drift)))
                    If boundaryMode = 0 Then
                        BalanceSegments(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                    Else
                        ComputeAlphaSpendingBounds(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                    End If
                    difference = upperBounds(lookCount) - lowerBounds(lookCount)
                    ' Only a strictly negative gap ends this loop; a gap of exactly zero keeps
                    ' stepping upward.
                    If difference < 0.0# Then Exit Do
                Loop While iteration <= maxIterations
            Else
                ' The gap started at zero or below, so drift moves down until the bounds separate
                ' again.
                Do
                    drift = drift - initialStep
                    iteration = iteration + 1
                    RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1415298) + CStr(iteration) + StringTable.GetString(1415610) + CStr(CSng(drift)))
                    If boundaryMode = 0 Then
                        BalanceSegments(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                    Else
                        ComputeAlphaSpendingBounds(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                    End If
                    difference = upperBounds(lookCount) - lowerBounds(lookCount)
                Loop Until difference > 0.0# OrElse iteration > maxIterations
            End If
            ' In refinement every evaluation moves drift toward the sign of the gap, and the
            ' stride is divided by ConstantKeyValue(8) after each move, so the steps taken from
            ' the bracket end keep narrowing.
            stepSize = initialStep / ConstantTable2.ConstantKeyValue(8)
            ' iteration restarts here, so refinement gets its own maxIterations budget separate
            ' from the bracket phase.
            iteration = 0
            Do
                iteration = iteration + 1
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(1415298) + CStr(iteration) + StringTable.GetString(1415610) + CStr(CSng(drift)))
                If boundaryMode = 0 Then
                    BalanceSegments(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                Else
                    ComputeAlphaSpendingBounds(lookCount, upperSpendingType, spendingOptions, upperParameter, beta, informationTimes, adjustedTimes, alpha, lowerSpendingType, boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, truncationBound, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, lowerBounds, upperBounds, drift, tolerance, maxIterations, minimumSpending, panel)
                End If
                difference = upperBounds(lookCount) - lowerBounds(lookCount)
                ' Convergence is declared when the final bounds meet within tolerance, or when
                ' drift moved no more than tolerance / ConstantKeyValue(20) since the previous
                ' step. previousDrift starts at zero, so on the first pass the second test
                ' compares drift against zero.
                If Math.Abs(difference) <= tolerance OrElse Math.Abs(drift - previousDrift) <= tolerance / ConstantTable2.ConstantKeyValue(20) Then Exit Do
                ' The same rule as bracketing applies here: a positive gap raises drift and a
                ' negative one lowers it. previousDrift is recorded before the move so that the
                ' step-size test on the next pass measures that move.
                If difference > 0.0# Then
                    previousDrift = drift
                    drift = drift + stepSize
                Else
                    previousDrift = drift
                    drift = drift - stepSize
                End If
                stepSize = stepSize / ConstantTable2.ConstantKeyValue(8)
            Loop While iteration <= maxIterations
        End If
        ' Mode 2 restarts from the final upper bound using StandardNormalQuantile and refines before
        ' tabulating. Mode 3 tabulates at the drift found above. Mode 4 and any other value skip
        ' the drift-based tabulation.
        Select Case resultMode
            Case 2
                ' The drift is rebuilt here from the searched upper bound with the uncapped
                ' quantile, and RegulaFalsiSearch receives the searched lower and upper bounds
                ' rather than the series limits.
                drift = (upperBounds(lookCount) + ApproximationMath.StandardNormalQuantile(power)) / Math.Sqrt(informationTimes(lookCount))
                RegulaFalsiSearch(lookCount, informationTimes, lowerBounds, upperBounds, power, drift, maxIterations, tolerance, panel)
                ' AssembleBoundaryRows fills crossingProbabilities and the caller's
                ' upperExitProbabilities and lowerExitProbabilities at the chosen drift.
                AssembleBoundaryRows(lookCount, informationTimes, lowerBounds, upperBounds, drift, crossingProbabilities, upperExitProbabilities, lowerExitProbabilities, maximumValue, expectedValue, varianceValue, panel)
            Case 3
                AssembleBoundaryRows(lookCount, informationTimes, lowerBounds, upperBounds, drift, crossingProbabilities, upperExitProbabilities, lowerExitProbabilities, maximumValue, expectedValue, varianceValue, panel)
            Case 4
        End Select
        ' Separate arrays keep the drift-based exit probabilities intact while the same bounds are
        ' evaluated again at drift 0.
        ReDim nullUpperProbabilities(lookCount)
        ReDim nullLowerProbabilities(lookCount)
        ReDim nullCrossingProbabilities(lookCount)
        ' At drift 0 the returned exit probabilities are those under no effect; maximumValue,
        ' expectedValue and varianceValue are overwritten by this call.
        AssembleBoundaryRows(lookCount, informationTimes, lowerBounds, upperBounds, 0.0#, nullCrossingProbabilities, nullUpperProbabilities, nullLowerProbabilities, maximumValue, expectedValue, varianceValue, panel)
        ' This reallocation clears the spending increments left by the search; lowerProbabilities
        ' is not reallocated, but every index from 1 to lookCount is overwritten in the loop
        ' below.
        ReDim upperProbabilities(lookCount)
        totalUpperProbability = 0.0#
        totalLowerProbability = 0.0#
        ' Totals are running sums of the per-look zero-drift exits; for example 0.01, 0.015 and
        ' 0.025 sum to 0.05.
        For index = 1 To lookCount
            upperProbabilities(index) = nullUpperProbabilities(index)
            lowerProbabilities(index) = nullLowerProbabilities(index)
            totalUpperProbability = totalUpperProbability + upperProbabilities(index)
            totalLowerProbability = totalLowerProbability + lowerProbabilities(index)
        Next index
    End Sub

    ''' <summary>
    ''' Computes both bounds for one fixed drift without changing drift itself. Each spending
    ''' increment is divided by alpha and turned into a critical value, from the quantile at look 1
    ''' and through RefineRootBracket at later looks. The lower side is solved as a critical value
    ''' lowerCritical of the reflected process and converted back with lowerBounds = drift *
    ''' timeRoots - lowerCritical.
    ''' </summary>
    Public Sub BalanceSegments(ByRef lookCount As Integer, ByRef upperSpendingType As Integer, ByRef spendingOptions() As Integer, ByRef upperParameter As Double, ByRef beta As Double, ByRef informationTimes() As Double, ByRef adjustedTimes() As Double, ByRef alpha As Double, ByRef lowerSpendingType As Integer, ByRef boundaryOption As Integer, ByRef spendingParameter As Double, ByRef userSpending() As Double, ByRef testSides As Integer, ByRef lowerParameter As Double, ByRef lowerSpending() As Double, ByRef truncationBound As Double, ByRef cumulativeUpper() As Double, ByRef cumulativeLower() As Double, ByRef upperProbabilities() As Double, ByRef lowerProbabilities() As Double, ByRef lowerBounds() As Double, ByRef upperBounds() As Double, ByRef drift As Double, ByRef tolerance As Double, ByRef maxIterations As Integer, ByRef minimumSpending As Double, ByRef panel As PanelFrm)
        Dim prefix As String
        Dim limitValue, gridWidth As Double
        Dim mirrorGridSize As Integer
        Dim incrementRoots(), timeRoots(), upperGrid(), mirrorGrid(), lowerScaled(), upperScaled(), upperMirrorScaled(), lowerCriticalScaled(), upperMirror(), lowerCritical() As Double
        Dim upperGridCounts(), mirrorGridCounts() As Integer
        Dim look As Integer
        ' Both grids start at the same size from the constant table, and they are only ever grown,
        ' never shrunk, as later looks need more points.
        Dim upperGridSize As Integer = ConstantTable2.ConstantHashValue(149)
        mirrorGridSize = ConstantTable2.ConstantHashValue(149)
        ' gridWidth is the point spacing in units of incrementRoots; every look's point count is
        ' its span divided by gridWidth * incrementRoots.
        gridWidth = ConstantTable2.ConstantKeyValue(55)
        ReDim incrementRoots(lookCount)
        ReDim timeRoots(lookCount)
        ReDim upperGrid(upperGridSize)
        ReDim mirrorGrid(mirrorGridSize)
        ReDim lowerScaled(lookCount)
        ReDim upperScaled(lookCount)
        ReDim upperMirrorScaled(lookCount)
        ReDim lowerCriticalScaled(lookCount)
        ReDim upperMirror(lookCount)
        ReDim lowerCritical(lookCount)
        ReDim upperGridCounts(lookCount)
        ReDim mirrorGridCounts(lookCount)
        ' limitValue acts as an infinite bound: -limitValue marks a look with no upper stop, and
        ' its matching scaled and lower values are set to +limitValue.
        limitValue = ConstantTable2.ConstantKeyValue(27)
        ' A non-positive truncationBound is replaced by -limitValue. Because the argument is
        ' ByRef, the replacement persists for the caller and for every later call in the drift
        ' search.
        If truncationBound <= 0.0# Then
            truncationBound = -limitValue
        End If
        ' This fills cumulativeUpper and cumulativeLower with cumulative spending, and
        ' upperProbabilities and lowerProbabilities with per-look increments; truncation below
        ' edits these increments.
        ComputeWindowedValues(boundaryOption, spendingParameter, userSpending, testSides, lowerParameter, lowerSpending, lookCount, upperSpendingType, spendingOptions, lowerSpendingType, upperParameter, beta, alpha, informationTimes, cumulativeUpper, cumulativeLower, upperProbabilities, lowerProbabilities, minimumSpending)
        ComputeSqrtFactors(lookCount, adjustedTimes, incrementRoots, timeRoots)
        Dim upperState As Integer
        ' Spending outside [0, 1] is clamped rather than rejected; for example -1e-12 from
        ' rounding becomes 0 and is then handled as no spending.
        If upperProbabilities(1) < 0.0# Or upperProbabilities(1) > 1.0# Then
            upperState = 0
        Else
            upperState = 1
        End If
        If upperState = 0 Then
            upperProbabilities(1) = NumericHelpers.MinDouble(1.0#, upperProbabilities(1))
            upperProbabilities(1) = NumericHelpers.MaxDouble(0.0#, upperProbabilities(1))
        End If
        ' Zero spending gives no upper stop at look 1. A finite bound appears only if
        ' truncationBound lies below -limitValue, and then the probability actually spent is
        ' recomputed from that bound.
        If upperProbabilities(1) = 0.0# Then
            upperBounds(1) = -limitValue
            If upperBounds(1) > truncationBound Then
                upperBounds(1) = truncationBound
                upperProbabilities(1) = alpha * (1.0# - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulativeUpper(1) = upperProbabilities(1)
                If lookCount > 1 Then
                    upperProbabilities(2) = cumulativeUpper(2) - cumulativeUpper(1)
                End If
            End If
        ElseIf upperProbabilities(1) = 1.0# Then
            ' Spending all of the probability at look 1 places the bound at 0.
            upperBounds(1) = 0.0#
        Else
            ' The increment is a fraction of alpha, so the bound is the quantile of 1 - p/alpha;
            ' for example p = 0.01 with alpha = 0.05 uses the quantile of 0.8.
            upperBounds(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(1.0# - upperProbabilities(1) / alpha)
            ' A bound above truncationBound is capped, and the amount actually spent is recomputed
            ' from the cap. The next increment then becomes its cumulative target minus this
            ' realised amount, so the shortfall carries forward: targets of 0.01 and 0.025 with
            ' 0.008 realised give 0.017 at look 2.
            If upperBounds(1) > truncationBound Then
                upperBounds(1) = truncationBound
                upperProbabilities(1) = alpha * (1.0# - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulativeUpper(1) = upperProbabilities(1)
                If lookCount > 1 Then
                    upperProbabilities(2) = cumulativeUpper(2) - cumulativeUpper(1)
                End If
            End If
        End If
        ' A sentinel bound spreads to sentinel scaled and mirror values. Otherwise upperMirror =
        ' drift * timeRoots(1) - bound; for example a bound of 2, a drift of 3 and a timeRoots of
        ' 1 give 1.
        If upperBounds(1) = -limitValue Then
            upperScaled(1) = -limitValue
            upperMirror(1) = limitValue
            upperMirrorScaled(1) = limitValue
        Else
            upperScaled(1) = upperBounds(1) * incrementRoots(1)
            upperMirror(1) = -(upperBounds(1) - drift * timeRoots(1))
            upperMirrorScaled(1) = upperMirror(1) * incrementRoots(1)
        End If
        Dim lowerState As Integer
        If lowerProbabilities(1) < 0.0# Or lowerProbabilities(1) > 1.0# Then
            lowerState = 0
        Else
            lowerState = 1
        End If
        If lowerState = 0 Then
            lowerProbabilities(1) = NumericHelpers.MinDouble(1.0#, lowerProbabilities(1))
            lowerProbabilities(1) = NumericHelpers.MaxDouble(0.0#, lowerProbabilities(1))
        End If
        ' The lower side repeats the upper logic on critical values, with the same alpha divisor
        ' and the same truncation carry-forward applied to cumulativeLower.
        If lowerProbabilities(1) = 0.0# Then
            lowerCritical(1) = -limitValue
            If lowerCritical(1) > truncationBound Then
                lowerCritical(1) = truncationBound
                lowerProbabilities(1) = alpha * (1.0# - ApproximationMath.StandardNormalCdf(lowerCritical(1)))
                cumulativeLower(1) = lowerProbabilities(1)
                If lookCount > 1 Then
                    lowerProbabilities(2) = cumulativeLower(2) - cumulativeLower(1)
                End If
            End If
        ElseIf lowerProbabilities(1) = 1.0# Then
            lowerCritical(1) = 0.0#
        Else
            lowerCritical(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(1.0# - lowerProbabilities(1) / alpha)
            If lowerCritical(1) > truncationBound Then
                lowerCritical(1) = truncationBound
                lowerProbabilities(1) = alpha * (1.0# - ApproximationMath.StandardNormalCdf(lowerCritical(1)))
                cumulativeLower(1) = lowerProbabilities(1)
                If lookCount > 1 Then
                    lowerProbabilities(2) = cumulativeLower(2) - cumulativeLower(1)
                End If
            End If
        End If
        ' lowerBounds = drift * timeRoots(1) - lowerCritical; for example a critical value of 1.5,
        ' a drift of 3 and a timeRoots of 1 give a lower bound of 1.5. A sentinel critical value
        ' gives a lower bound of +limitValue, meaning no lower stop.
        If lowerCritical(1) = -limitValue Then
            lowerCriticalScaled(1) = -limitValue
            lowerBounds(1) = limitValue
            lowerScaled(1) = limitValue
        Else
            lowerCriticalScaled(1) = lowerCritical(1) * incrementRoots(1)
            lowerBounds(1) = -lowerCritical(1) + drift * timeRoots(1)
            lowerScaled(1) = lowerBounds(1) * incrementRoots(1)
        End If
        ' Point count is Int(span / (gridWidth * incrementRoots)) + 1; for example a span of 3.0
        ' with a step of 0.5 gives 7 points. Each grid array is then kept at least one element
        ' longer than its count.
        upperGridCounts(1) = CInt(Int((upperScaled(1) - lowerScaled(1)) / (gridWidth * incrementRoots(1))) + 1.0#)
        mirrorGridCounts(1) = CInt(Int((lowerCriticalScaled(1) - upperMirrorScaled(1)) / (gridWidth * incrementRoots(1))) + 1.0#)
        If upperGridSize < upperGridCounts(1) + 1 Then
            upperGridSize = upperGridCounts(1) + 1
            ReDim Preserve upperGrid(upperGridSize)
        End If
        If mirrorGridSize < mirrorGridCounts(1) + 1 Then
            mirrorGridSize = mirrorGridCounts(1) + 1
            ReDim Preserve mirrorGrid(mirrorGridSize)
        End If
        ' Each look integrates over the grids left by the look before it. The upper side is solved
        ' first because the mirror grid count for this look starts at upperMirrorScaled(look).
        For look = 2 To lookCount
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, prefix + StringTable.GetString(1415036) + CStr(look))
            ' The upper grid is filled from look 1's span only when look 2 begins; later looks use
            ' it after UpdateCoefficients has advanced it.
            If look = 2 Then
                FillInterpolatedGrid(lowerScaled(1), upperScaled(1), incrementRoots(1), upperGrid, upperGridCounts)
            End If
            Dim stepUpperState As Integer
            If upperProbabilities(look) < 0.0# Or upperProbabilities(look) > 1.0# Then
                stepUpperState = 0
            Else
                stepUpperState = 1
            End If
            If stepUpperState = 0 Then
                upperProbabilities(look) = NumericHelpers.MinDouble(1.0#, upperProbabilities(look))
                upperProbabilities(look) = NumericHelpers.MaxDouble(0.0#, upperProbabilities(look))
            End If
            Dim stepLowerState As Integer
            If lowerProbabilities(look) < 0.0# Or lowerProbabilities(look) > 1.0# Then
                stepLowerState = 0
            Else
                stepLowerState = 1
            End If
            If stepLowerState = 0 Then
                lowerProbabilities(look) = NumericHelpers.MinDouble(1.0#, lowerProbabilities(look))
                lowerProbabilities(look) = NumericHelpers.MaxDouble(0.0#, lowerProbabilities(look))
            End If
            ' Any increment below minimumSpending, not only zero, gets no upper stop and no root
            ' search. If truncation applies, EvaluateKernelIntegral over the previous look's grid
            ' and span gives the amount realised.
            If upperProbabilities(look) < minimumSpending Then
                upperBounds(look) = -limitValue
                If upperBounds(look) > truncationBound Then
                    upperBounds(look) = truncationBound
                    upperProbabilities(look) = alpha * EvaluateKernelIntegral(upperBounds(look) * timeRoots(look), upperGrid, upperGridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridWidth, incrementRoots(look), maxIterations)
                    cumulativeUpper(look) = upperProbabilities(look) + cumulativeUpper(look - 1)
                    If lookCount > look Then
                        upperProbabilities(look + 1) = cumulativeUpper(look + 1) - cumulativeUpper(look)
                    End If
                End If
                If upperBounds(look) = -limitValue Then
                    upperScaled(look) = -limitValue
                    upperMirror(look) = limitValue
                    upperMirrorScaled(look) = limitValue
                Else
                    upperScaled(look) = upperBounds(look) * timeRoots(look)
                    upperMirror(look) = -(upperBounds(look) - drift * timeRoots(look))
                    upperMirrorScaled(look) = upperMirror(look) * timeRoots(look)
                End If
            ElseIf upperProbabilities(look) = 1.0# Then
                ' Spending all of the remaining probability places the bound at 0.
                upperBounds(look) = 0.0#
                upperScaled(look) = upperBounds(look) * incrementRoots(look)
                upperMirror(look) = -(upperBounds(look) - drift * timeRoots(look))
                upperMirrorScaled(look) = upperMirror(look) * incrementRoots(look)
            Else
                ' The search looks for the scaled bound whose crossing probability over upperGrid
                ' equals p/alpha. The result is read back from upperScaled(look) and divided by
                ' timeRoots to return it to the bound scale.
                RefineRootBracket(upperGrid, upperGridCounts, look, gridWidth, upperProbabilities(look) / alpha, incrementRoots(look), lowerScaled, upperScaled, maxIterations)
                upperBounds(look) = upperScaled(look) / timeRoots(look)
                ' Capping and carry-forward work as at look 1, except that the realised
                ' probability comes from the kernel integral instead of the normal tail.
                If upperBounds(look) > truncationBound Then
                    upperBounds(look) = truncationBound
                    upperProbabilities(look) = alpha * EvaluateKernelIntegral(upperBounds(look) * timeRoots(look), upperGrid, upperGridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridWidth, incrementRoots(look), maxIterations)
                    cumulativeUpper(look) = upperProbabilities(look) + cumulativeUpper(look - 1)
                    If lookCount > look Then
                        upperProbabilities(look + 1) = cumulativeUpper(look + 1) - cumulativeUpper(look)
                    End If
                End If
                ' These values are recomputed after any cap so that the scaled and mirror values
                ' match the final bound.
                upperScaled(look) = upperBounds(look) * timeRoots(look)
                upperMirror(look) = -(upperBounds(look) - drift * timeRoots(look))
                upperMirrorScaled(look) = upperMirror(look) * timeRoots(look)
            End If
            If look = 2 Then
                ' The mirror grid is filled from look 1 only here, after the upper side of look 2,
                ' and spans upperMirrorScaled(1) to lowerCriticalScaled(1).
                FillInterpolatedGrid(upperMirrorScaled(1), lowerCriticalScaled(1), incrementRoots(1), mirrorGrid, mirrorGridCounts)
            End If
            ' Increments below minimumSpending get no lower stop, which is shown by lowerBounds of
            ' +limitValue, unless truncation forces a finite critical value.
            If lowerProbabilities(look) < minimumSpending Then
                lowerCritical(look) = -limitValue
                If lowerCritical(look) > truncationBound Then
                    lowerCritical(look) = truncationBound
                    lowerProbabilities(look) = alpha * EvaluateKernelIntegral(lowerCritical(look) * timeRoots(look), mirrorGrid, mirrorGridCounts(look - 1), upperMirrorScaled(look - 1), lowerCriticalScaled(look - 1), gridWidth, incrementRoots(look), maxIterations)
                    cumulativeLower(look) = lowerProbabilities(look) + cumulativeLower(look - 1)
                    If lookCount > look Then
                        lowerProbabilities(look + 1) = cumulativeLower(look + 1) - cumulativeLower(look)
                    End If
                End If
                If lowerCritical(look) = -limitValue Then
                    lowerCriticalScaled(look) = -limitValue
                    lowerBounds(look) = limitValue
                    lowerScaled(look) = limitValue
                Else
                    lowerCriticalScaled(look) = lowerCritical(look) * timeRoots(look)
                    lowerBounds(look) = -lowerCritical(look) + drift * timeRoots(look)
                    lowerScaled(look) = lowerBounds(look) * timeRoots(look)
                End If
            ElseIf lowerProbabilities(look) = 1.0# Then
                lowerCritical(look) = 0.0#
                lowerCriticalScaled(look) = lowerCritical(look) * incrementRoots(look)
                lowerBounds(look) = -lowerCritical(look) + drift * timeRoots(look)
                lowerScaled(look) = lowerBounds(look) * incrementRoots(look)
            Else
                ' The lower side uses the same root search, with the mirror grid and the
                ' mirror-side arrays in place of the upper ones; the critical value is read back
                ' from lowerCriticalScaled(look).
                RefineRootBracket(mirrorGrid, mirrorGridCounts, look, gridWidth, lowerProbabilities(look) / alpha, incrementRoots(look), upperMirrorScaled, lowerCriticalScaled, maxIterations)
                lowerCritical(look) = lowerCriticalScaled(look) / timeRoots(look)
                If lowerCritical(look) > truncationBound Then
                    lowerCritical(look) = truncationBound
                    lowerProbabilities(look) = alpha * EvaluateKernelIntegral(lowerCritical(look) * timeRoots(look), mirrorGrid, mirrorGridCounts(look - 1), upperMirrorScaled(look - 1), lowerCriticalScaled(look - 1), gridWidth, incrementRoots(look), maxIterations)
                    cumulativeLower(look) = lowerProbabilities(look) + cumulativeLower(look - 1)
                    If lookCount > look Then
                        lowerProbabilities(look + 1) = cumulativeLower(look + 1) - cumulativeLower(look)
                    End If
                End If
                lowerCriticalScaled(look) = lowerCritical(look) * timeRoots(look)
                lowerBounds(look) = -lowerCritical(look) + drift * timeRoots(look)
                lowerScaled(look) = lowerBounds(look) * timeRoots(look)
            End If
            ' Counts for this look size the grids and are used by UpdateCoefficients and by the
            ' next look's integrals.
            upperGridCounts(look) = CInt(Int((upperScaled(look) - lowerScaled(look)) / (gridWidth * incrementRoots(look))) + 1.0#)
            mirrorGridCounts(look) = CInt(Int((lowerCriticalScaled(look) - upperMirrorScaled(look)) / (gridWidth * incrementRoots(look))) + 1.0#)
            If upperGridSize < upperGridCounts(look) + 1 Then
                upperGridSize = upperGridCounts(look) + 1
                ReDim Preserve upperGrid(upperGridSize)
            End If
            If mirrorGridSize < mirrorGridCounts(look) + 1 Then
                mirrorGridSize = mirrorGridCounts(look) + 1
                ReDim Preserve mirrorGrid(mirrorGridSize)
            End If
            ' No later integral needs the grids after the last look, so the coefficient updates
            ' run only before it.
            If look <> lookCount Then UpdateCoefficients(lowerScaled, upperScaled, look, incrementRoots(look), gridWidth, upperGrid, upperGridCounts)
            If look <> lookCount Then UpdateCoefficients(upperMirrorScaled, lowerCriticalScaled, look, incrementRoots(look), gridWidth, mirrorGrid, mirrorGridCounts)
        Next look
    End Sub
End Module
