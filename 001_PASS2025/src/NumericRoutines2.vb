''' <summary>
''' Computes per-look stopping bounds and crossing probabilities for a normal test statistic seen at
''' lookCount looks, with every array used from index 1. AdvanceSolution drives the work.
''' ComputeDistribution turns the cumulative schedule from ComputeStepValues into bounds, solving
''' each later bound with SolveBisection against the density of the running sum, which is carried on
''' a grid. SolveRootAndLog and ComputeLayerResults then find or use a drift and return per-look
''' upper and lower crossing probabilities. The carried density is seeded by FillGaussianGrid and
''' moved from look to look by FillIntervalValues through IntegrateGaussianSegment, and every
''' integral over it is a trapezoid sum from AccumulateSums.
''' </summary>
Module NumericRoutines2
    ''' <summary>
    ''' Runs in this order: bounds when spendingType is at least 1, then the drift-dependent
    ''' probabilities selected by boundaryType, then a drift-0 pass. With boundaryType 2 the drift
    ''' is solved for power 1 - beta, and with 3 the incoming drift is used. Any other boundaryType
    ''' goes straight to the drift-0 pass, which leaves upperProbs and lowerProbs as freshly sized
    ''' zero arrays.
    ''' </summary>
    Public Sub AdvanceSolution(ByRef boundaryType As Integer, ByRef lookCount As Integer, ByRef spendingType As Integer, ByRef infoMode As Integer, ByRef maxBoundary As Double, ByRef maxIterations As Integer, ByRef alpha As Double, ByRef totalProbability As Double, ByRef beta As Double, ByRef sides As Double, ByRef extra As Double, ByRef drift As Double, ByRef infoTimes As Double(), ByRef information As Double(), ByRef lowerBounds As Double(), ByRef upperBounds As Double(), ByRef increments As Double(), ByRef upperProbs As Double(), ByRef lowerProbs As Double(), ByRef minIncrement As Double, ByRef tolerance As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim crossSum As Double
        Dim unusedSum As Double
        Dim look As Integer
        Dim targetPower As Double
        Dim cumulative() As Double
        Dim nullLower() As Double
        Dim nullExit() As Double
        Dim exitProbs(lookCount) As Double
        Dim copyFlag As Integer

        ' These arrays are re-created here, so any caller data in them is dropped. Each has
        ' lookCount + 1 slots, and index 0 is never used.
        ReDim upperProbs(lookCount)
        ReDim lowerProbs(lookCount)
        ReDim increments(lookCount)
        ReDim cumulative(lookCount)
        targetPower = 1 - beta
        If spendingType >= 1 Then
            If infoMode = 0 Then
                copyFlag = 0
            Else
                copyFlag = 1
            End If
            ' With infoMode 0 the bounds use infoTimes as their information scale. Otherwise the
            ' caller's information array is kept, and it must hold lookCount increasing values.
            If copyFlag = 0 Then
                For look = 1 To lookCount
                    information(look) = infoTimes(look)
                Next look
            End If
            ' maxIterations is passed in the optionValue position. This call fills lowerBounds and
            ' upperBounds, which every later step reads, so with spendingType below 1 the caller
            ' must supply them.
            ComputeDistribution(lookCount, alpha, infoTimes, information, sides, spendingType, maxBoundary, cumulative, increments, lowerBounds, upperBounds, maxIterations, minIncrement, panel)
        End If

        Select Case boundaryType
            Case 2
                ' Starting guess from the final bound and the normal quantile of the target power.
                ' For example, bound 1.96, beta 0.2 (quantile of 0.8 about 0.84) and
                ' infoTimes(lookCount) = 1 give drift about 2.80. From here on infoTimes, not
                ' information, is the information scale.
                drift = (upperBounds(lookCount) + ApproximationMath.StandardNormalQuantile(targetPower)) / Math.Sqrt(infoTimes(lookCount))
                ' Refines drift in place until the summed crossing probability matches
                ' targetPower. The next call then fills upperProbs and lowerProbs at that drift.
                SolveRootAndLog(lookCount, infoTimes, lowerBounds, upperBounds, targetPower, drift, maxIterations, tolerance, panel)
                ComputeLayerResults(lookCount, infoTimes, lowerBounds, upperBounds, drift, exitProbs, upperProbs, lowerProbs, unusedSum, crossSum, panel)
            Case 3
                ComputeLayerResults(lookCount, infoTimes, lowerBounds, upperBounds, drift, exitProbs, upperProbs, lowerProbs, unusedSum, crossSum, panel)
            Case 4
        End Select

        ' The drift-0 pass writes to its own arrays, so the drift results already in upperProbs
        ' and lowerProbs stay intact.
        Dim nullUpper(lookCount) As Double
        ReDim nullLower(lookCount)
        ReDim nullExit(lookCount)
        ComputeLayerResults(lookCount, infoTimes, lowerBounds, upperBounds, 0, nullExit, nullUpper, nullLower, unusedSum, crossSum, panel)
        ' increments is cleared and refilled with each look's chance of crossing either bound at
        ' drift 0, so on return it no longer holds the spending increments. totalProbability is
        ' their sum, the overall chance of crossing at drift 0.
        ReDim increments(lookCount)
        totalProbability = 0
        For look = 1 To lookCount
            increments(look) = nullUpper(look) + nullLower(look)
            totalProbability = totalProbability + increments(look)
        Next look
    End Sub

    ''' <summary>
    ''' Fills cumulative(look) with the cumulative amount spent at infoTimes(look) and
    ''' increments(look) with that look's share. Each form is computed per side as alpha / sides and
    ''' then multiplied by sides, so at infoTimes 1 all five types give alpha. For example, type 3
    ''' with alpha 0.05 and infoTimes 0.5 gives 0.025.
    ''' </summary>
    Public Sub ComputeStepValues(ByRef spendingType As Integer, ByRef lookCount As Integer, ByRef alpha As Double, ByRef sides As Double, ByRef infoTimes As Double(), ByRef cumulative As Double(), ByRef increments As Double(), ByRef minIncrement As Double)
        Dim look As Integer
        Dim eValue As Double = Math.Exp(1)
        Dim zValue As Double
        Dim quantile As Double
        Dim inRange As Integer

        For look = 1 To lookCount
            ' A spendingType outside 1 to 5 matches no case, leaving cumulative(look) at its
            ' incoming value before it is multiplied by sides.
            Select Case spendingType
                Case 1
                    quantile = 1 - alpha / sides / 2
                    ' The quantile of 1 - alpha / sides / 2 is divided by sqrt(infoTimes), so
                    ' early looks spend very little and the value reaches alpha / sides at
                    ' infoTimes 1. With alpha 0.05 and sides 2 the quantile is about 2.24.
                    zValue = ApproximationMath.StandardNormalQuantile(quantile) / Math.Sqrt(infoTimes(look))
                    cumulative(look) = 2 * (1 - ApproximationMath.StandardNormalCdf(zValue))
                Case 2
                    ' eValue is e, so the log term runs from 0 at infoTimes 0 to 1 at infoTimes 1.
                    cumulative(look) = alpha / sides * Math.Log(1 + (eValue - 1) * infoTimes(look))
                Case 3
                    cumulative(look) = alpha / sides * infoTimes(look)
                Case 4
                    cumulative(look) = alpha / sides * infoTimes(look) ^ ConstantTable2.ConstantKeyValue(33)
                Case 5
                    cumulative(look) = alpha / sides * infoTimes(look) ^ 2
            End Select
            cumulative(look) = sides * cumulative(look)
            ' Increments are differences of cumulative values, so infoTimes that fall from one
            ' look to the next give a negative increment, which the clamp below turns into 0.
            If look = 1 Then
                increments(look) = cumulative(1)
            Else
                increments(look) = cumulative(look) - cumulative(look - 1)
            End If
            If increments(look) < 0 Or increments(look) > 1 Then
                inRange = 0
            Else
                inRange = 1
            End If
            If inRange = 0 Then
                increments(look) = NumericHelpers.MinDouble(1, increments(look))
                increments(look) = NumericHelpers.MaxDouble(0, increments(look))
            End If
            ' An amount below minIncrement counts as no spending at that look, and
            ' ComputeDistribution then places that look's bound from boundaryLimit.
            If increments(look) < minIncrement Then
                increments(look) = 0
            End If
        Next look
    End Sub

    ''' <summary>
    ''' Searches for the drift at which the summed upper and lower crossing probabilities equal
    ''' target. Drift moves by stepSize, down when the total is too high and up when it is too low.
    ''' Once totals on both sides have been seen, drift is set by linear interpolation between the
    ''' latest low and high points. The loop stops within tolerance, on a small drift change, or
    ''' after maxIterations + 1 evaluations; on that last path drift holds a guess that has not been
    ''' evaluated.
    ''' </summary>
    Public Sub SolveRootAndLog(ByRef lookCount As Integer, ByRef information As Double(), ByRef lowerBounds As Double(), ByRef upperBounds As Double(), ByRef target As Double, ByRef drift As Double, ByRef maxIterations As Integer, ByRef tolerance As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim lowTotal As Double
        Dim lowDrift As Double
        Dim highTotal As Double
        Dim highDrift As Double
        Dim look As Integer
        Dim unusedValue As Double
        Dim iteration As Integer
        Dim total As Double
        Dim previousDrift As Double
        Dim hasHigh As Integer
        Dim hasLow As Integer
        Dim stepSize As Double
        Dim upperProbs() As Double
        Dim lowerProbs() As Double
        Dim spread As Double
        Dim notesText As String
        Dim exitProbs(lookCount) As Double

        ReDim upperProbs(lookCount)
        ReDim lowerProbs(lookCount)
        hasLow = 0
        hasHigh = 0
        previousDrift = 0
        iteration = 0
        total = 0
        stepSize = ConstantTable2.ConstantKeyValue(267)
        ' The notes text is captured once, so each progress message replaces the previous one
        ' instead of piling up. The total shown in it is the one from the previous pass.
        notesText = RichTextFormatter.GetTaggedText(panel.RichTextBox_Notes)

        Do
            iteration = iteration + 1
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, notesText & StringTable.GetString(3277186) & CStr(iteration) & StringTable.GetString(3277455) & CStr(CSng(total)) & StringTable.GetString(3277525) & CStr(CSng(drift)))
            ComputeLayerResults(lookCount, information, lowerBounds, upperBounds, drift, exitProbs, upperProbs, lowerProbs, unusedValue, total, panel)
            ' total is reset because ComputeLayerResults adds into it. The sum here covers every
            ' look, look 1 included.
            total = 0
            For look = 1 To lookCount
                total = total + upperProbs(look) + lowerProbs(look)
            Next look
            ' Until both sides have been seen previousDrift is still 0, so the second test then
            ' stops only when drift itself is within tolerance / ConstantKeyValue(20) of 0.
            If Math.Abs(total - target) <= tolerance OrElse Math.Abs(drift - previousDrift) <= tolerance / ConstantTable2.ConstantKeyValue(20) Then
                Exit Do
            End If
            ' Crossing probability rises with drift, so a total above target records this point as
            ' the high end and moves drift down.
            If total > target + tolerance Then
                highDrift = drift
                highTotal = total
                drift = drift - stepSize
                hasHigh = 1
            Else
                lowDrift = drift
                lowTotal = total
                drift = drift + stepSize
                hasLow = 1
            End If
            If hasLow + hasHigh = 2 Then
                ' previousDrift takes the stepped drift, not the one just evaluated.
                previousDrift = drift
                spread = highTotal - lowTotal
                If spread > 0 Then
                    ' For example, low drift 2.0 giving 0.70, high drift 3.0 giving 0.90 and
                    ' target 0.80 give drift 2.5. A spread of zero or less falls back to the
                    ' midpoint.
                    drift = lowDrift + (highDrift - lowDrift) * (target - lowTotal) / spread
                Else
                    drift = (highDrift + lowDrift) / 2
                End If
            End If
        Loop While iteration <= maxIterations
    End Sub

    ''' <summary>
    ''' For the step from look - 1 to look, integrates the carried density over the grid of look - 1
    ''' against the normal chance, with standard deviation scale, that the next increment lands
    ''' between the bounds of look, above its upper bound, or below its lower bound. The bounds must
    ''' be in the same shifted, scaled units as the grid.
    ''' </summary>
    Public Sub FillBasisIntegrals(ByRef density As Double(), ByRef gridCounts As Integer(), ByRef lowerBounds As Double(), ByRef upperBounds As Double(), ByRef look As Integer, ByRef gridFactor As Double, ByRef scale As Double, ByRef middleProb As Double, ByRef upperProb As Double, ByRef lowerProb As Double)
        Dim lowerSum As Double
        Dim upperSum As Double
        Dim middleSum As Double
        Dim point As Integer
        Dim stepSize As Double
        Dim lowerValues() As Double
        Dim middleValues() As Double
        Dim position As Double
        Dim upperValues(gridCounts(look - 1) + 1) As Double

        ReDim lowerValues(gridCounts(look - 1) + 1)
        ReDim middleValues(gridCounts(look - 1) + 1)
        ' The spacing rebuilds the grid of look - 1 exactly as density was laid out on it, so
        ' point indexes line up.
        stepSize = (upperBounds(look - 1) - lowerBounds(look - 1)) / gridCounts(look - 1)
        For point = 1 To gridCounts(look - 1) + 1
            position = lowerBounds(look - 1) + stepSize * (point - 1)
            ' At each point the three factors add up to density(point), so middleProb + upperProb
            ' + lowerProb equals the mass still inside at look - 1.
            middleValues(point) = (ApproximationMath.StandardNormalCdf((upperBounds(look) - position) / scale) - ApproximationMath.StandardNormalCdf((lowerBounds(look) - position) / scale)) * density(point)
            upperValues(point) = (1 - ApproximationMath.StandardNormalCdf((upperBounds(look) - position) / scale)) * density(point)
            lowerValues(point) = ApproximationMath.StandardNormalCdf((lowerBounds(look) - position) / scale) * density(point)
        Next point
        AccumulateSums(middleValues, gridCounts(look - 1), stepSize, middleSum)
        AccumulateSums(upperValues, gridCounts(look - 1), stepSize, upperSum)
        AccumulateSums(lowerValues, gridCounts(look - 1), stepSize, lowerSum)
        middleProb = middleSum
        upperProb = upperSum
        lowerProb = lowerSum
    End Sub

    ''' <summary>
    ''' Convolves the carried density with a normal of standard deviation scale, evaluated at
    ''' position, by the trapezoid rule over gridCount + 1 points spaced stepSize from start. The
    ''' result is the density of the running sum at position after one more increment, counting only
    ''' paths that stayed inside the earlier bounds.
    ''' </summary>
    Public Function IntegrateGaussianSegment(ByRef density As Double(), ByRef gridCount As Integer, ByRef start As Double, ByRef upperLimit As Double, ByRef stepSize As Double, ByRef position As Double, ByRef scale As Double) As Double
        Dim total As Double
        Dim point As Integer
        Dim gridPoint As Double
        Dim values(gridCount + 1) As Double

        For point = 1 To gridCount + 1
            gridPoint = start + stepSize * (point - 1)
            values(point) = density(point) * (GaussianDensity((position - gridPoint) / scale) / scale)
        Next point
        AccumulateSums(values, gridCount, stepSize, total)
        Return total
    End Function

    ''' <summary>
    ''' Seeds density for the first look at gridCounts(1) + 1 equally spaced points from lower to
    ''' upper. Each point gets GaussianDensity(x / scale) / scale, which rescales the standard form
    ''' to standard deviation scale. With scale 0 the method returns without writing, so values
    ''' keeps what it held.
    ''' </summary>
    Public Sub FillGaussianGrid(ByRef lower As Double, ByRef upper As Double, ByRef scale As Double, ByRef values As Double(), ByRef gridCounts As Integer())
        Dim point As Integer
        Dim stepSize As Double = (upper - lower) / gridCounts(1)
        Dim z As Double

        If scale = 0 Then
            Exit Sub
        End If
        For point = 1 To gridCounts(1) + 1
            z = (lower + stepSize * (point - 1)) / scale
            values(point) = GaussianDensity(z) / scale
        Next point
    End Sub

    Public Function GaussianDensity(ByRef z As Double) As Double
        ' Returns Exp(c1·z·z) / Sqrt(c2), with c1 and c2 read from ConstantTable2 entries 268 and
        ' 269. Every caller divides the result by its own scale.
        Dim density As Double = Math.Exp(ConstantTable2.ConstantKeyValue(268) * z * z) / Math.Sqrt(ConstantTable2.ConstantKeyValue(269))
        Return density
    End Function

    ''' <summary>
    ''' Given standardized bounds and a drift, returns for each look the cumulative chance of having
    ''' stopped (exitProbs) and the chance of first crossing the upper or the lower bound there.
    ''' Look 1 uses the normal CDF directly. Later looks carry the drift-free density of the running
    ''' sum on a grid, integrate it with FillBasisIntegrals and advance it with FillIntervalValues.
    ''' </summary>
    Public Sub ComputeLayerResults(ByRef lookCount As Integer, ByRef information As Double(), ByRef lowerBounds As Double(), ByRef upperBounds As Double(), ByRef drift As Double, ByRef exitProbs As Double(), ByRef upperProbs As Double(), ByRef lowerProbs As Double(), ByRef unusedValue As Double, ByRef totalProb As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim notesText As String
        Dim look As Integer
        Dim shiftedLower() As Double
        Dim shiftedUpper() As Double
        Dim stdIncrements() As Double
        Dim rootInfo() As Double
        Dim density() As Double
        Dim gridCounts() As Integer
        Dim gridFactor As Double = ConstantTable2.ConstantKeyValue(55)

        ReDim shiftedLower(lookCount)
        ReDim shiftedUpper(lookCount)
        ReDim stdIncrements(lookCount)
        ReDim rootInfo(lookCount)
        ReDim density(1)
        ReDim gridCounts(lookCount)
        ComputeRootDiagonals(lookCount, information, stdIncrements, rootInfo)
        For look = 1 To lookCount
            ' Bounds move to the running-sum scale, bound times sqrt(information), minus the drift
            ' mean drift·information, so the grid handles zero-mean increments. For bound 2,
            ' information 0.25 and drift 1 this gives 2·0.5 - 0.25 = 0.75.
            shiftedUpper(look) = upperBounds(look) * rootInfo(look) - drift * information(look)
            shiftedLower(look) = lowerBounds(look) * rootInfo(look) - drift * information(look)
            ' Each look gets one interval per gridFactor standard deviations of its own increment,
            ' plus one. Int truncates, so a width of 4.7 such units gives 5 intervals and 6
            ' points.
            gridCounts(look) = CInt(Int((shiftedUpper(look) - shiftedLower(look)) / (gridFactor * stdIncrements(look))) + 1)
            ' One buffer is reused for every look, so it grows to the largest grid and keeps its
            ' contents with Preserve.
            If gridCounts(look) + 1 > UBound(density) Then
                ReDim Preserve density(gridCounts(look) + 1)
            End If
        Next look

        ' Operator order gives drift·information(1) / sqrt(information(1)) =
        ' drift·sqrt(information(1)), the mean of the first statistic. exitProbs(1) is the mass
        ' outside both bounds.
        exitProbs(1) = 1 - (ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * information(1) / stdIncrements(1)) - ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * information(1) / stdIncrements(1)))
        upperProbs(1) = 1 - ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * information(1) / stdIncrements(1))
        lowerProbs(1) = ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * information(1) / stdIncrements(1))
        notesText = RichTextFormatter.GetTaggedText(panel.RichTextBox_Notes)

        For look = 2 To lookCount
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, notesText & StringTable.GetString(3283846) & CStr(look))
            ' The look-1 density is seeded only on the first pass; after that FillIntervalValues
            ' has already moved it to the previous look's grid.
            If look = 2 Then
                FillGaussianGrid(shiftedLower(1), shiftedUpper(1), stdIncrements(1), density, gridCounts)
            End If
            FillBasisIntegrals(density, gridCounts, shiftedLower, shiftedUpper, look, gridFactor, stdIncrements(look), exitProbs(look), upperProbs(look), lowerProbs(look))
            ' FillBasisIntegrals stored the chance of staying inside through this look, so this
            ' turns it into the chance of having stopped at or before it.
            exitProbs(look) = 1 - exitProbs(look)
            ' The last look's density is never read, so it is not propagated.
            If look <> lookCount Then
                FillIntervalValues(shiftedLower, shiftedUpper, look, stdIncrements(look), gridFactor, density, gridCounts)
            End If
            ' Only looks 2 onward are added, on top of whatever totalProb held on entry.
            totalProb = totalProb + (upperProbs(look) + lowerProbs(look))
        Next look
    End Sub

    ''' <summary>
    ''' Turns the spending schedule into bounds. Look 1 comes from a normal quantile. Each later
    ''' look comes from SolveBisection, which finds the upper bound whose crossing chance, given the
    ''' carried density of paths still inside, equals that look's increment per side. A bound above
    ''' maxBoundary is capped, the amount actually spent is recomputed, and the next increment is
    ''' re-derived from cumulative, so the unspent part carries forward.
    ''' </summary>
    Public Sub ComputeDistribution(ByRef lookCount As Integer, ByRef alpha As Double, ByRef infoTimes As Double(), ByRef information As Double(), ByRef sides As Double, ByRef spendingType As Integer, ByRef maxBoundary As Double, ByRef cumulative As Double(), ByRef increments As Double(), ByRef lowerBounds As Double(), ByRef upperBounds As Double(), ByRef optionValue As Integer, ByRef minIncrement As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim look As Integer
        Dim notesText As String
        Dim boundaryLimit, gridFactor As Double
        Dim capacity As Integer = ConstantTable2.ConstantHashValue(149)
        gridFactor = ConstantTable2.ConstantKeyValue(55)
        Dim stdIncrements(lookCount) As Double
        Dim rootInfo(lookCount) As Double
        Dim density(capacity) As Double
        Dim lowerScaled(lookCount) As Double
        Dim upperScaled(lookCount) As Double
        Dim gridCounts(lookCount) As Integer
        Dim inRange As Integer

        boundaryLimit = ConstantTable2.ConstantKeyValue(27)
        ' A maxBoundary of zero or less is replaced by -boundaryLimit, the same value used as the
        ' bound for a look that spends nothing.
        If maxBoundary <= 0 Then
            maxBoundary = -boundaryLimit
        End If
        ComputeStepValues(spendingType, lookCount, alpha, sides, infoTimes, cumulative, increments, minIncrement)
        ComputeRootDiagonals(lookCount, information, stdIncrements, rootInfo)

        If increments(1) < 0 Or increments(1) > 1 Then
            inRange = 0
        Else
            inRange = 1
        End If
        If inRange = 0 Then
            increments(1) = NumericHelpers.MinDouble(1, increments(1))
            increments(1) = NumericHelpers.MaxDouble(0, increments(1))
        End If

        ' Nothing is spent at look 1, so the bound is -boundaryLimit, and the spend is recomputed
        ' only if that bound exceeds maxBoundary.
        If increments(1) = 0 Then
            upperBounds(1) = -boundaryLimit
            If upperBounds(1) > maxBoundary Then
                upperBounds(1) = maxBoundary
                increments(1) = sides * (1 - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulative(1) = increments(1)
                If lookCount > 1 Then
                    increments(2) = cumulative(2) - cumulative(1)
                End If
            End If
            upperScaled(1) = upperBounds(1) * stdIncrements(1)
        ElseIf increments(1) = 1 Then
            upperBounds(1) = 0
            upperScaled(1) = upperBounds(1) * stdIncrements(1)
        Else
            ' Per-side split: with increments(1) = 0.05 and sides = 2 this is
            ' StandardNormalQuantile(0.975).
            upperBounds(1) = ApproximationMath.StandardNormalQuantile(1 - increments(1) / sides)
            ' For example, increments(1) 0.001 with sides 2 gives a quantile of about 3.29. With
            ' maxBoundary 3 the bound is capped, the spend becomes 2·(1 - normal CDF of 3), about
            ' 0.0027, and increments(2) is re-derived from that.
            If upperBounds(1) > maxBoundary Then
                upperBounds(1) = maxBoundary
                increments(1) = sides * (1 - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulative(1) = increments(1)
                If lookCount > 1 Then
                    increments(2) = cumulative(2) - cumulative(1)
                End If
            End If
            upperScaled(1) = upperBounds(1) * stdIncrements(1)
        End If

        ' One-sided designs put the lower bound at boundaryLimit. Two-sided designs mirror the
        ' upper bound on both scales.
        If sides = 1 Then
            lowerBounds(1) = boundaryLimit
            lowerScaled(1) = lowerBounds(1) * stdIncrements(1)
        Else
            lowerBounds(1) = -upperBounds(1)
            lowerScaled(1) = -upperScaled(1)
        End If
        ' The same grid rule as ComputeLayerResults, but with no drift shift, so this grid carries
        ' the running sum at drift 0.
        gridCounts(1) = CInt(Int((upperScaled(1) - lowerScaled(1)) / (gridFactor * stdIncrements(1))) + 1)
        ' capacity starts at ConstantHashValue(149) and only grows, keeping the earlier density
        ' values.
        If capacity < gridCounts(1) + 1 Then
            capacity = gridCounts(1) + 1
            ReDim Preserve density(capacity)
        End If

        notesText = RichTextFormatter.GetTaggedText(panel.RichTextBox_Notes)
        For look = 2 To lookCount
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, notesText & StringTable.GetString(3305543) & CStr(look))
            If look = 2 Then
                FillGaussianGrid(lowerScaled(1), upperScaled(1), stdIncrements(1), density, gridCounts)
            End If
            If increments(look) < 0 Or increments(look) > 1 Then
                inRange = 0
            Else
                inRange = 1
            End If
            If inRange = 0 Then
                increments(look) = NumericHelpers.MinDouble(1, increments(look))
                increments(look) = NumericHelpers.MaxDouble(0, increments(look))
            End If

            ' Below minIncrement this look spends nothing. A cap at maxBoundary recomputes the
            ' spend as sides times the upper-tail chance of the capped bound under the carried
            ' density.
            If increments(look) < minIncrement Then
                upperBounds(look) = -boundaryLimit
                If upperBounds(look) > maxBoundary Then
                    upperBounds(look) = maxBoundary
                    ' The capped bound is moved to the running-sum scale with rootInfo before
                    ' integrating, because the grid is in that scale.
                    increments(look) = sides * IntegrateSegment(upperBounds(look) * rootInfo(look), density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridFactor, stdIncrements(look), optionValue)
                    cumulative(look) = increments(look) + cumulative(look - 1)
                    If lookCount > look Then
                        increments(look + 1) = cumulative(look + 1) - cumulative(look)
                    End If
                End If
                upperScaled(look) = upperBounds(look) * rootInfo(look)
            ElseIf increments(look) = 1 Then
                upperBounds(look) = 0
                ' This bound of 0 is scaled with stdIncrements rather than rootInfo, and both give
                ' 0.
                upperScaled(look) = upperBounds(look) * stdIncrements(look)
            Else
                ' The target is the per-side increment. The solved bound comes back on the
                ' running-sum scale in upperScaled(look), and dividing by rootInfo standardizes
                ' it; for example, 1.4 with information 0.5 gives about 1.98.
                SolveBisection(density, gridCounts, look, gridFactor, increments(look) / sides, stdIncrements(look), lowerScaled, upperScaled, optionValue)
                upperBounds(look) = upperScaled(look) / rootInfo(look)
                If upperBounds(look) > maxBoundary Then
                    upperBounds(look) = maxBoundary
                    increments(look) = sides * IntegrateSegment(upperBounds(look) * rootInfo(look), density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridFactor, stdIncrements(look), optionValue)
                    cumulative(look) = increments(look) + cumulative(look - 1)
                    If lookCount > look Then
                        increments(look + 1) = cumulative(look + 1) - cumulative(look)
                    End If
                End If
                upperScaled(look) = upperBounds(look) * rootInfo(look)
            End If

            If sides = 1 Then
                lowerScaled(look) = boundaryLimit * rootInfo(look)
                lowerBounds(look) = boundaryLimit
            Else
                lowerScaled(look) = -upperScaled(look)
                lowerBounds(look) = -upperBounds(look)
            End If
            gridCounts(look) = CInt(Int((upperScaled(look) - lowerScaled(look)) / (gridFactor * stdIncrements(look))) + 1)
            If capacity < gridCounts(look) + 1 Then
                capacity = gridCounts(look) + 1
                ReDim Preserve density(capacity)
            End If
            ' The density is moved to this look's grid for the next bound. This is skipped at the
            ' last look.
            If look <> lookCount Then
                FillIntervalValues(lowerScaled, upperScaled, look, stdIncrements(look), gridFactor, density, gridCounts)
            End If
        Next look
    End Sub

    ''' <summary>
    ''' Moves the carried density from the grid of look - 1 to the grid of look, giving each new
    ''' point the convolution from IntegrateGaussianSegment. Results go to a separate buffer first
    ''' because every new point reads the whole old grid from density. Writing in place would
    ''' corrupt the points still to be computed.
    ''' </summary>
    Public Sub FillIntervalValues(ByRef lowerScaled As Double(), ByRef upperScaled As Double(), ByRef look As Integer, ByRef scale As Double, ByRef gridFactor As Double, ByRef density As Double(), ByRef gridCounts As Integer())
        Dim point As Integer
        Dim previousStep As Double
        Dim currentStep As Double
        Dim position As Double
        Dim values(gridCounts(look) + 1) As Object

        currentStep = (upperScaled(look) - lowerScaled(look)) / gridCounts(look)
        previousStep = (upperScaled(look - 1) - lowerScaled(look - 1)) / gridCounts(look - 1)
        For point = 1 To gridCounts(look) + 1
            position = lowerScaled(look) + currentStep * (point - 1)
            values(point) = IntegrateGaussianSegment(density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), previousStep, position, scale)
        Next point
        For point = 1 To gridCounts(look) + 1
            density(point) = CDbl(values(point))
        Next point
    End Sub

    ''' <summary>
    ''' Returns the chance of staying inside through the previous look and then exceeding position.
    ''' It multiplies the carried density on gridCount + 1 points from lower to upper by the
    ''' upper-tail normal chance and sums by the trapezoid rule. The result falls as position rises,
    ''' which SolveBisection's search directions rely on.
    ''' </summary>
    Public Function IntegrateSegment(ByRef position As Double, ByRef density As Double(), ByRef gridCount As Integer, ByRef lower As Double, ByRef upper As Double, ByRef gridFactor As Double, ByRef scale As Double, ByRef optionValue As Integer) As Double
        Dim total As Double
        Dim point As Integer
        Dim stepSize As Double
        Dim gridPoint As Double
        Dim values(gridCount + 1) As Double

        stepSize = (upper - lower) / gridCount
        For point = 1 To gridCount + 1
            gridPoint = lower + stepSize * (point - 1)
            values(point) = density(point) * (1 - ApproximationMath.StandardNormalCdf((position - gridPoint) / scale))
        Next point
        AccumulateSums(values, gridCount, stepSize, total)
        Return total
    End Function

    ''' <summary>
    ''' rootInfo gets sqrt of each information value. stdIncrements gets sqrt of the rise since the
    ''' previous look, the standard deviation of that look's increment. For example, information
    ''' 0.25, 0.5, 1 gives stdIncrements 0.5, 0.5, 0.71 and rootInfo 0.5, 0.71, 1. information must
    ''' increase, because Math.Sqrt returns NaN for a negative difference.
    ''' </summary>
    Public Sub ComputeRootDiagonals(ByRef lookCount As Integer, ByRef information As Double(), ByRef stdIncrements As Double(), ByRef rootInfo As Double())
        Dim look As Integer

        stdIncrements(1) = Math.Sqrt(information(1))
        rootInfo(1) = stdIncrements(1)
        For look = 1 To lookCount
            If look = 1 Then
                stdIncrements(look) = Math.Sqrt(information(look))
            Else
                stdIncrements(look) = Math.Sqrt(information(look) - information(look - 1))
            End If
            rootInfo(look) = Math.Sqrt(information(look))
        Next look
    End Sub

    ''' <summary>
    ''' Finds the scaled bound at look whose IntegrateSegment value is within tolerance of target,
    ''' by a stepping search starting at the previous look's upper bound. It moves up while the
    ''' value is too high and down while it is too low, re-checking each time it reaches or passes
    ''' the target. If ConstantHashValue(32) steps in one direction fail, it returns without writing
    ''' upperScaled(look).
    ''' </summary>
    Public Sub SolveBisection(ByRef density As Double(), ByRef gridCounts As Integer(), ByRef look As Integer, ByRef gridFactor As Double, ByRef target As Double, ByRef scale As Double, ByRef lowerScaled As Double(), ByRef upperScaled As Double(), ByRef optionValue As Integer)
        Dim position As Double
        Dim stepSize As Double
        Dim attempt As Integer
        Dim value As Double
        Dim tolerance As Double = ConstantTable2.ConstantKeyValue(206)

        ' The step is divided by this same value before the first move, so the first moves have
        ' size 1, and every later change of direction divides it again.
        stepSize = ConstantTable2.ConstantKeyValue(20)
        position = upperScaled(look - 1)
        value = IntegrateSegment(position, density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridFactor, scale, optionValue)
CheckValue:
        If Math.Abs(value - target) <= tolerance Then
            upperScaled(look) = position
            Exit Sub
        End If
        If value > target + tolerance Then
            stepSize = stepSize / ConstantTable2.ConstantKeyValue(20)
            attempt = 1
            Do
                position = position + stepSize
                value = IntegrateSegment(position, density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridFactor, scale, optionValue)
                If value <= target + tolerance Then
                    GoTo CheckValue
                End If
                attempt = attempt + 1
            Loop While attempt <= ConstantTable2.ConstantHashValue(32)
            Exit Sub
        End If
        If value < target - tolerance Then
            stepSize = stepSize / ConstantTable2.ConstantKeyValue(20)
            attempt = 1
            Do
                position = position - stepSize
                value = IntegrateSegment(position, density, gridCounts(look - 1), lowerScaled(look - 1), upperScaled(look - 1), gridFactor, scale, optionValue)
                If value >= target - tolerance Then
                    GoTo CheckValue
                End If
                attempt = attempt + 1
            Loop While attempt <= ConstantTable2.ConstantHashValue(32)
        End If
    End Sub

    ''' <summary>
    ''' Trapezoid rule over count intervals of width stepSize: end points count once and inner
    ''' points twice, all times stepSize / 2. For example, values 1, 2, 3 with count 2 and stepSize
    ''' 1 give 4. values needs count + 1 entries from index 1; with count 1 only the two end points
    ''' are used.
    ''' </summary>
    Public Sub AccumulateSums(ByRef values As Double(), ByRef count As Integer, ByRef stepSize As Double, ByRef result As Double)
        Dim index As Integer
        Dim total As Double = values(1) + values(count + 1)

        For index = 2 To count
            total = total + values(index) + values(index)
        Next index
        result = stepSize / 2 * total
    End Sub
End Module
