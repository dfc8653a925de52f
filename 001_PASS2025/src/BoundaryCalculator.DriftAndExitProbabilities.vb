' Computes, for each stage of a process with drift observed at increasing times, the probability
' of ending above the upper bound, below the lower bound, or between them, and searches for the
' drift whose summed upper probabilities reach a target. AssembleSystem and AssembleBoundaryRows
' turn the standardized bounds into drift-removed limits and take stage 1 straight from
' StandardNormalCdf. Later stages carry a density grid forward: FillInterpolatedGrid seeds it,
' BuildBasisTerms integrates it against the next stage's limits, and UpdateCoefficients convolves
' it with GaussianKernel to move it to the next grid. The shared density array is overwritten per
' stage, so stages must run in increasing order. All integrals use IntegrateTrapezoid on grids
' indexed from 1.
Partial Module BoundaryCalculator

    ''' <summary>
    ''' Each pass rebuilds all stage probabilities at the current drift and sums upperProb into
    ''' power. Until it has seen both a power above the band and one not above it, drift moves by
    ''' the fixed ConstantKeyValue(267) step. After that, drift is set by linear interpolation
    ''' between the last pair on each side. The final drift comes back through the ByRef argument.
    ''' Because iteration is raised before the Loop While test, the search runs at most
    ''' maxIterations + 1 passes; maxIterations = 0 still gives one pass.
    ''' </summary>
    Public Sub RegulaFalsiSearch(ByRef stageCount As Integer, ByRef times() As Double, ByRef lowerBounds() As Double, ByRef upperBounds() As Double, ByRef targetPower As Double, ByRef drift As Double, ByRef maxIterations As Integer, ByRef tolerance As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim lowPower As Double
        Dim lowDrift As Double
        Dim highPower As Double
        Dim highDrift As Double
        Dim stage As Integer
        Dim spare As Double
        Dim iteration As Integer
        Dim power As Double
        Dim previousDrift As Double
        Dim highFound As Integer
        Dim lowFound As Integer
        Dim stepSize As Double
        Dim upperProb() As Double
        Dim lowerProb() As Double
        Dim lastStage As Integer
        Dim powerRange As Double
        ' All per-stage arrays here are read from index 1, so they are sized stageCount and slot 0
        ' stays unused.
        Dim stopProb(stageCount) As Double

        ' previousDrift is only compared once both sides are bracketed, so this starting value
        ' never decides an exit by itself.
        previousDrift = ConstantTable2.ConstantKeyValue(5)
        highFound = 0
        power = ConstantTable2.ConstantKeyValue(5)
        stepSize = ConstantTable2.ConstantKeyValue(267)
        lowFound = 0
        ReDim upperProb(stageCount)
        ReDim lowerProb(stageCount)
        iteration = 0

        Do
            iteration += 1

            AssembleSystem(stageCount, times, lowerBounds, upperBounds, drift, stopProb, upperProb, lowerProb, spare, power, panel)
            ' power was passed in as AssembleSystem's running total, so it is reset here and
            ' rebuilt from the upper-exit probabilities alone.
            power = ConstantTable2.ConstantKeyValue(5)
            lastStage = stageCount
            For stage = 1 To lastStage
                power += upperProb(stage)
            Next stage

            ' The second test applies only after bracketing, and stops when interpolation moves
            ' drift by no more than tolerance / ConstantKeyValue(20).
            If Math.Abs(power - targetPower) <= tolerance OrElse (lowFound + highFound = 2 AndAlso Math.Abs(drift - previousDrift) <= tolerance / ConstantTable2.ConstantKeyValue(20)) Then
                Exit Do
            End If

            ' Power above the band lowers drift and anything else raises it. The search therefore
            ' assumes that power rises with drift.
            If power > targetPower + tolerance Then
                highDrift = drift
                highPower = power
                highFound = 1
                drift = drift - stepSize
            Else
                lowDrift = drift
                lowPower = power
                drift = drift + stepSize
                lowFound = 1
            End If

            If lowFound + highFound = 2 Then
                ' This records the stepped drift before interpolation replaces it, so the next
                ' pass measures how far interpolation moved it.
                previousDrift = drift
                powerRange = highPower - lowPower
                If powerRange > ConstantTable2.ConstantKeyValue(5) Then
                    ' For example, lowDrift 2 with power 0.7, highDrift 3 with power 0.9, and
                    ' target 0.8 give 2 + 1 * 0.1 / 0.2 = 2.5.
                    drift = lowDrift + (highDrift - lowDrift) * (targetPower - lowPower) / powerRange
                Else
                    ' When the bracket's powers are not above ConstantKeyValue(5) apart,
                    ' interpolation would divide by a non-positive range. The code instead divides
                    ' the sum of the two drifts by ConstantKeyValue(8).
                    drift = (highDrift + lowDrift) / ConstantTable2.ConstantKeyValue(8)
                End If
            End If
        Loop While iteration <= maxIterations
    End Sub

    ''' <summary>
    ''' Fills stopProb, upperProb and lowerProb for stages 1 to stageCount at the given drift. It
    ''' adds the stage 2 onward upper and lower probabilities into totalProb, so the caller must set
    ''' totalProb first.
    ''' </summary>
    Public Sub AssembleSystem(ByRef stageCount As Integer, ByRef times() As Double, ByRef lowerBounds() As Double, ByRef upperBounds() As Double, ByRef drift As Double, ByRef stopProb() As Double, ByRef upperProb() As Double, ByRef lowerProb() As Double, ByRef spare As Double, ByRef totalProb As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim stage As Integer
        Dim lowerShift() As Double
        Dim upperShift() As Double
        Dim sqrtIncrements() As Double
        Dim sqrtTimes() As Double
        Dim density() As Double
        Dim gridCounts() As Integer
        Dim lastStage As Integer
        Dim finalStage As Integer
        Dim gridFactor As Double = ConstantTable2.ConstantKeyValue(55)

        ReDim sqrtIncrements(stageCount)
        ReDim gridCounts(stageCount)
        ReDim lowerShift(stageCount)
        ReDim density(1)
        ReDim upperShift(stageCount)
        ReDim sqrtTimes(stageCount)
        lastStage = stageCount
        ComputeSqrtFactors(stageCount, times, sqrtIncrements, sqrtTimes)

        For stage = 1 To lastStage
            ' Multiplying by sqrtTimes and subtracting drift * time moves the bound to the
            ' drift-removed scale. For example, bound 2, time 0.25 and drift 3 give 2 * 0.5 - 0.75
            ' = 0.25.
            upperShift(stage) = upperBounds(stage) * sqrtTimes(stage) - drift * times(stage)
            lowerShift(stage) = lowerBounds(stage) * sqrtTimes(stage) - drift * times(stage)
            ' The interval count is the limit width over gridFactor * sqrtIncrements, truncated by
            ' Int, plus ConstantKeyValue(0). For example, a width of 1.0 with a product of 0.2
            ' truncates to 5 before the addition.
            gridCounts(stage) = CInt(Int((upperShift(stage) - lowerShift(stage)) / (gridFactor * sqrtIncrements(stage))) + ConstantTable2.ConstantKeyValue(0))
            ' density must hold the largest grid of any stage, because FillInterpolatedGrid and
            ' UpdateCoefficients both write gridCounts(stage) + 1 points into it.
            If gridCounts(stage) + 1 > UBound(density) Then
                ReDim Preserve density(gridCounts(stage) + 1)
            End If
        Next stage

        ' Stage 1 has no earlier stage to integrate over, so its probabilities come straight from
        ' StandardNormalCdf. Since sqrtIncrements(1) is the square root of times(1), the shift is
        ' drift times that root: times(1) = 0.25 and drift = 3 give 1.5.
        stopProb(1) = ConstantTable2.ConstantKeyValue(0) - (ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * times(1) / sqrtIncrements(1)) - ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * times(1) / sqrtIncrements(1)))
        upperProb(1) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * times(1) / sqrtIncrements(1))
        lowerProb(1) = ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * times(1) / sqrtIncrements(1))
        finalStage = stageCount

        For stage = 2 To finalStage
            If stage = 2 Then
                ' The grid is seeded once, from stage 1's limits. Each later stage's density comes
                ' from UpdateCoefficients at the end of the previous pass.
                FillInterpolatedGrid(lowerShift(1), upperShift(1), sqrtIncrements(1), density, gridCounts)
            End If
            ' BuildBasisTerms writes straight into this stage's three slots. stopProb(stage) first
            ' receives the probability of staying between the limits and is then replaced by
            ' ConstantKeyValue(0) minus it.
            BuildBasisTerms(density, gridCounts, lowerShift, upperShift, stage, gridFactor, sqrtIncrements(stage), stopProb(stage), upperProb(stage), lowerProb(stage))
            stopProb(stage) = ConstantTable2.ConstantKeyValue(0) - stopProb(stage)
            ' The last stage skips the update because no later stage reads density.
            If stage <> stageCount Then
                UpdateCoefficients(lowerShift, upperShift, stage, sqrtIncrements(stage), gridFactor, density, gridCounts)
            End If
            ' Stage 1's exit probabilities are not added here, only those of stages 2 and on.
            totalProb = totalProb + (upperProb(stage) + lowerProb(stage))
        Next stage
    End Sub

    ''' <summary>
    ''' Performs the same computations as AssembleSystem. Before each stage from 2 on, it also
    ''' appends a tagged line carrying that stage number to the panel's notes box.
    ''' </summary>
    Public Sub AssembleBoundaryRows(ByRef stageCount As Integer, ByRef times() As Double, ByRef lowerBounds() As Double, ByRef upperBounds() As Double, ByRef drift As Double, ByRef stopProb() As Double, ByRef upperProb() As Double, ByRef lowerProb() As Double, ByRef spare As Double, ByRef totalProb As Double, ByRef spare2 As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim notePrefix As String
        Dim stage As Integer
        Dim lowerShift() As Double
        Dim upperShift() As Double
        Dim sqrtIncrements() As Double
        Dim sqrtTimes() As Double
        Dim density() As Double
        Dim gridCounts() As Integer
        Dim lastStage As Integer
        Dim finalStage As Integer
        Dim gridFactor As Double = ConstantTable2.ConstantKeyValue(55)

        ReDim sqrtIncrements(stageCount)
        ReDim lowerShift(stageCount)
        ReDim sqrtTimes(stageCount)
        ReDim gridCounts(stageCount)
        ReDim upperShift(stageCount)
        ReDim density(1)
        lastStage = stageCount
        ComputeSqrtFactors(stageCount, times, sqrtIncrements, sqrtTimes)

        For stage = 1 To lastStage
            upperShift(stage) = upperBounds(stage) * sqrtTimes(stage) - drift * times(stage)
            lowerShift(stage) = lowerBounds(stage) * sqrtTimes(stage) - drift * times(stage)
            gridCounts(stage) = CInt(Int((upperShift(stage) - lowerShift(stage)) / (gridFactor * sqrtIncrements(stage))) + ConstantTable2.ConstantKeyValue(0))
            If gridCounts(stage) + 1 > UBound(density) Then
                ReDim Preserve density(gridCounts(stage) + 1)
            End If
        Next stage

        stopProb(1) = ConstantTable2.ConstantKeyValue(0) - (ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * times(1) / sqrtIncrements(1)) - ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * times(1) / sqrtIncrements(1)))
        upperProb(1) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperBounds(1) - drift * times(1) / sqrtIncrements(1))
        finalStage = stageCount
        lowerProb(1) = ApproximationMath.StandardNormalCdf(lowerBounds(1) - drift * times(1) / sqrtIncrements(1))

        For stage = 2 To finalStage
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, notePrefix & StringTable.GetString(1422131) & CStr(stage))
            If stage = 2 Then
                FillInterpolatedGrid(lowerShift(1), upperShift(1), sqrtIncrements(1), density, gridCounts)
            End If
            BuildBasisTerms(density, gridCounts, lowerShift, upperShift, stage, gridFactor, sqrtIncrements(stage), stopProb(stage), upperProb(stage), lowerProb(stage))
            stopProb(stage) = ConstantTable2.ConstantKeyValue(0) - stopProb(stage)
            If stage <> stageCount Then
                UpdateCoefficients(lowerShift, upperShift, stage, sqrtIncrements(stage), gridFactor, density, gridCounts)
            End If
            totalProb = totalProb + (upperProb(stage) + lowerProb(stage))
        Next stage
    End Sub

    ''' <summary>
    ''' Fills sqrtIncrements with the root of each time step and sqrtTimes with the root of each
    ''' time. Times 0.25 and 1.0 give increments 0.5 and about 0.866, and sqrt-times 0.5 and 1.
    ''' Times must not decrease, or Math.Sqrt returns NaN for that step.
    ''' </summary>
    Public Sub ComputeSqrtFactors(ByRef stageCount As Integer, ByRef times() As Double, ByRef sqrtIncrements() As Double, ByRef sqrtTimes() As Double)
        Dim lastStage As Integer
        Dim stage As Integer

        sqrtIncrements(1) = Math.Sqrt(times(1))
        sqrtTimes(1) = sqrtIncrements(1)
        lastStage = stageCount
        For stage = 1 To lastStage
            If stage = 1 Then
                sqrtIncrements(stage) = Math.Sqrt(times(stage))
            Else
                sqrtIncrements(stage) = Math.Sqrt(times(stage) - times(stage - 1))
            End If
            sqrtTimes(stage) = Math.Sqrt(times(stage))
        Next stage
    End Sub

    ''' <summary>
    ''' Samples GaussianKernel(x / stdDev) / stdDev at gridCounts(1) + 1 evenly spaced points from
    ''' lowerLimit to upperLimit. For example, limits -1 and 1 with 4 intervals give points -1,
    ''' -0.5, 0, 0.5 and 1. When stdDev equals ConstantKeyValue(5), it returns before writing and
    ''' density keeps its old values.
    ''' </summary>
    Public Sub FillInterpolatedGrid(ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef stdDev As Double, ByRef density() As Double, ByRef gridCounts() As Integer)
        Dim point As Integer
        Dim lastPoint As Integer
        Dim stepSize As Double = (upperLimit - lowerLimit) / gridCounts(1)

        If stdDev = ConstantTable2.ConstantKeyValue(5) Then Exit Sub
        lastPoint = gridCounts(1) + 1
        For point = 1 To lastPoint
            density(point) = GaussianKernel((lowerLimit + stepSize * (point - 1)) / stdDev) / stdDev
        Next point
    End Sub

    ''' <summary>
    ''' Treats density as sampled on the previous stage's grid. For each grid point it weights that
    ''' density by the StandardNormalCdf terms for moving, with spread stdDev, below, inside or
    ''' above the current stage's limits. Each weighted row is integrated separately.
    ''' </summary>
    Public Sub BuildBasisTerms(ByRef density() As Double, ByRef gridCounts() As Integer, ByRef lowerShift() As Double, ByRef upperShift() As Double, ByRef stage As Integer, ByRef gridFactor As Double, ByRef stdDev As Double, ByRef stopProb As Double, ByRef upperProb As Double, ByRef lowerProb As Double)
        Dim lowerIntegral As Double
        Dim upperIntegral As Double
        Dim middleIntegral As Double
        Dim point As Integer
        Dim stepSize As Double
        Dim lowerTerms() As Double
        Dim middleTerms() As Double
        Dim lastPoint As Integer
        Dim position As Double
        Dim upperTerms(gridCounts(stage - 1) + 1) As Double

        ReDim lowerTerms(gridCounts(stage - 1) + 1)
        ' This step must match the one used when density was filled. Otherwise the sampled values
        ' would be paired with the wrong positions.
        stepSize = (upperShift(stage - 1) - lowerShift(stage - 1)) / gridCounts(stage - 1)
        lastPoint = gridCounts(stage - 1) + 1
        ReDim middleTerms(gridCounts(stage - 1) + 1)

        For point = 1 To lastPoint
            position = lowerShift(stage - 1) + stepSize * (point - 1)
            lowerTerms(point) = ApproximationMath.StandardNormalCdf((lowerShift(stage) - position) / stdDev) * density(point)
            middleTerms(point) = (ApproximationMath.StandardNormalCdf((upperShift(stage) - position) / stdDev) - ApproximationMath.StandardNormalCdf((lowerShift(stage) - position) / stdDev)) * density(point)
            upperTerms(point) = (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((upperShift(stage) - position) / stdDev)) * density(point)
        Next point

        IntegrateTrapezoid(middleTerms, gridCounts(stage - 1), stepSize, middleIntegral)
        IntegrateTrapezoid(lowerTerms, gridCounts(stage - 1), stepSize, lowerIntegral)
        lowerProb = lowerIntegral
        IntegrateTrapezoid(upperTerms, gridCounts(stage - 1), stepSize, upperIntegral)
        upperProb = upperIntegral
        stopProb = middleIntegral
    End Sub

    ''' <summary>
    ''' Builds the density on this stage's grid by integrating the previous stage's density against
    ''' the kernel centred at each new point. Results go into newDensity first, because every new
    ''' point reads the whole old density; writing in place would mix the two stages.
    ''' </summary>
    Public Sub UpdateCoefficients(ByRef lowerShift() As Double, ByRef upperShift() As Double, ByRef stage As Integer, ByRef stdDev As Double, ByRef gridFactor As Double, ByRef density() As Double, ByRef gridCounts() As Integer)
        Dim point As Integer
        Dim previousStep As Double
        Dim currentStep As Double
        Dim lastPoint As Integer
        Dim position As Double
        Dim copyCount As Integer
        Dim newDensity(gridCounts(stage) + 1) As Double

        currentStep = (upperShift(stage) - lowerShift(stage)) / gridCounts(stage)
        previousStep = (upperShift(stage - 1) - lowerShift(stage - 1)) / gridCounts(stage - 1)
        lastPoint = gridCounts(stage) + 1

        For point = 1 To lastPoint
            position = lowerShift(stage) + currentStep * (point - 1)
            newDensity(point) = IntegrateGaussianKernel(density, gridCounts(stage - 1), lowerShift(stage - 1), upperShift(stage - 1), previousStep, position, stdDev)
        Next point

        copyCount = gridCounts(stage) + 1
        For point = 1 To copyCount
            density(point) = newDensity(point)
        Next point
    End Sub

    ''' <summary>
    ''' Sums the endpoint values once and the interior values twice, then scales by stepSize /
    ''' ConstantKeyValue(8). For example, values 1, 2, 3 with intervalCount 2 give a total of 1 + 3
    ''' + 2 + 2 = 8. With intervalCount 1 the loop is skipped and only the endpoints count.
    ''' </summary>
    Public Sub IntegrateTrapezoid(ByRef values() As Double, ByRef intervalCount As Integer, ByRef stepSize As Double, ByRef result As Double)
        Dim index As Integer
        Dim lastIndex As Integer
        Dim total As Double = values(1) + values(intervalCount + 1)

        lastIndex = intervalCount
        For index = 2 To lastIndex
            total = total + values(index) + values(index)
        Next index
        result = stepSize / ConstantTable2.ConstantKeyValue(8) * total
    End Sub

    ''' <summary>
    ''' The value enters only as its square, so GaussianKernel(-x) equals GaussianKernel(x). The
    ''' order of center and position in callers therefore does not matter.
    ''' </summary>
    Public Function GaussianKernel(ByRef value As Double) As Double
        Dim result As Double = Math.Exp(ConstantTable2.ConstantKeyValue(268) * value * value) / Math.Sqrt(ConstantTable2.ConstantKeyValue(269))
        Return result
    End Function

    ''' <summary>
    ''' Grid positions come from start and the given stepSize. The caller must pass the step that
    ''' matches the grid density was sampled on.
    ''' </summary>
    Public Function IntegrateGaussianKernel(ByRef density() As Double, ByRef intervalCount As Integer, ByRef start As Double, ByRef finish As Double, ByRef stepSize As Double, ByRef center As Double, ByRef stdDev As Double) As Double
        Dim integral As Double
        Dim point As Integer
        Dim lastPoint As Integer
        Dim position As Double
        Dim values(intervalCount + 1) As Double

        lastPoint = intervalCount + 1
        For point = 1 To lastPoint
            position = start + stepSize * (point - 1)
            values(point) = density(point) * (GaussianKernel((center - position) / stdDev) / stdDev)
        Next point
        IntegrateTrapezoid(values, intervalCount, stepSize, integral)
        Return integral
    End Function

    ''' <summary>
    ''' Integrates density times ConstantKeyValue(0) minus StandardNormalCdf((center - position) /
    ''' stdDev) over a grid whose step is derived from start, finish and intervalCount.
    ''' </summary>
    Public Function EvaluateKernelIntegral(ByRef center As Double, ByRef density() As Double, ByRef intervalCount As Integer, ByRef start As Double, ByRef finish As Double, ByRef drift As Double, ByRef stdDev As Double, ByRef mode As Integer) As Double
        Dim integral As Double
        Dim point As Integer
        Dim stepSize As Double
        Dim lastPoint As Integer
        Dim position As Double
        Dim values(intervalCount + 1) As Double

        stepSize = (finish - start) / intervalCount
        lastPoint = intervalCount + 1
        For point = 1 To lastPoint
            position = start + stepSize * (point - 1)
            values(point) = density(point) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((center - position) / stdDev))
        Next point
        IntegrateTrapezoid(values, intervalCount, stepSize, integral)
        Return integral
    End Function

    ''' <summary>
    ''' Moves a candidate upper limit until EvaluateKernelIntegral lands within tolerance of target,
    ''' and only then stores it in upperShift(stage). The walk starts at the previous stage's upper
    ''' limit, going up while the value is too high and down while it is too low. Every return to
    ''' CheckValue divides the step by ConstantKeyValue(20) again, so each overshoot is retraced
    ''' with finer steps.
    ''' </summary>
    Public Sub RefineRootBracket(ByRef density() As Double, ByRef gridCounts() As Integer, ByRef stage As Integer, ByRef drift As Double, ByRef target As Double, ByRef stdDev As Double, ByRef lowerShift() As Double, ByRef upperShift() As Double, ByRef mode As Integer)
        Dim position As Double
        Dim stepSize As Double
        Dim attempt As Integer
        Dim value As Double
        Dim tolerance As Double = ConstantTable2.ConstantKeyValue(206)

        stepSize = ConstantTable2.ConstantKeyValue(20)
        position = upperShift(stage - 1)
        value = EvaluateKernelIntegral(position, density, gridCounts(stage - 1), lowerShift(stage - 1), upperShift(stage - 1), drift, stdDev, mode)

CheckValue:
        If Math.Abs(value - target) <= tolerance Then
            upperShift(stage) = position
            Exit Sub
        End If

        If value > target + tolerance Then
            stepSize /= ConstantTable2.ConstantKeyValue(20)
            For attempt = 1 To ConstantTable2.ConstantHashValue(32)
                position += stepSize
                value = EvaluateKernelIntegral(position, density, gridCounts(stage - 1), lowerShift(stage - 1), upperShift(stage - 1), drift, stdDev, mode)
                If value <= target + tolerance Then GoTo CheckValue
            Next attempt
            ' If no step in the upward walk reaches the target band, the routine returns without
            ' writing upperShift(stage).
            Exit Sub
        End If

        ' The downward walk mirrors the upward one, with the same step limit and the same outcome
        ' when it runs out.
        If value < target - tolerance Then
            stepSize /= ConstantTable2.ConstantKeyValue(20)
            For attempt = 1 To ConstantTable2.ConstantHashValue(32)
                position -= stepSize
                value = EvaluateKernelIntegral(position, density, gridCounts(stage - 1), lowerShift(stage - 1), upperShift(stage - 1), drift, stdDev, mode)
                If value >= target - tolerance Then GoTo CheckValue
            Next attempt
        End If
    End Sub

End Module
