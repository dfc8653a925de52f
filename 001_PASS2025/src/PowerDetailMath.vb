' Searches for a common per-group sample size for a one-way comparison of group means and
' evaluates each trial size by numerical integration. F1PowerDof chooses trial sizes inside a
' bracket, writes them into WDOD.Ni and WDOD.NBase, calls ComputeActualPower and logs every trial.
' ComputeActualPower derives mean and effect vectors, builds weighted node grids over a normal
' variable and a chi-square variable with YBase, bisects for a critical value with
' SolveCriticalValue, then evaluates ComputeProbability at that value using the means. All state
' travels in the ByRef WDOD record, so Ni must be filled before ComputeActualPower reads it.
Option Strict Off
Option Explicit On
Module PowerDetailMath

    ''' <summary>
    ''' Bracketed search over the per-group size: LowerN starts at a table constant and UpperN at
    ''' GlobalState.MaxSampleSize, and each pass evaluates one trial size and writes it to the bin
    ''' log shown on MP.
    ''' </summary>
    Private Sub F1PowerDof(ByRef WDOD As SampleSizeCalc.OneWayDetailType, ByRef MP As PASS_2025.PanelFrm)
        Dim Lcr As StatModels.BinInfo
        Dim Ld As Double
        Dim k As Integer
        Dim logMode As Integer
        FormNavigator.ClampToRange(Lcr.LimitValue)
        Lcr.BinCount = ConstantTable2.ConstantHashValue(2)
        Lcr.LowerN = ConstantTable2.ConstantKeyValue(0)
        Lcr.UpperN = GlobalState.MaxSampleSize
        Lcr.Iteration = ConstantTable2.ConstantHashValue(0)

        Do
            Lcr.Iteration = Lcr.Iteration + ConstantTable2.ConstantHashValue(1)
            ' Ld is the current bracket width; once it is no larger than the table constant, the
            ' bracket collapses onto UpperN, which also satisfies the loop's exit test.
            Ld = Lcr.UpperN - Lcr.LowerN
            If Ld <= ConstantTable2.ConstantKeyValue(0) Then
                Lcr.LowerN = Lcr.UpperN
                Ld = ConstantTable2.ConstantKeyValue(5)
            End If

            Dim nTry As Double
            ' Wider brackets are sampled at a fixed fraction of the width above LowerN, with a
            ' separate fraction for each width tier, and only the narrowest tier takes the
            ' midpoint; Fix truncates toward zero, so the trial is a whole number.
            If Ld > ConstantTable2.ConstantKeyValue(42) Then
                nTry = Fix(Lcr.LowerN + Ld * ConstantTable2.ConstantKeyValue(43))
            ElseIf Ld > ConstantTable2.ConstantKeyValue(44) Then
                nTry = Fix(Lcr.LowerN + Ld * ConstantTable2.ConstantKeyValue(45))
            ElseIf Ld > ConstantTable2.ConstantKeyValue(46) Then
                nTry = Fix(Lcr.LowerN + Ld * ConstantTable2.ConstantKeyValue(47))
            Else
                nTry = Fix((Lcr.LowerN + Lcr.UpperN) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' Ni is rebuilt on every pass because G can differ between calls; every group gets the
            ' same trial size, and the slot at ConstantHashValue(0) accumulates their total.
            ReDim WDOD.Ni(WDOD.G + ConstantTable2.ConstantHashValue(1) - 1)
            WDOD.Ni(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            For k = ConstantTable2.ConstantHashValue(1) To WDOD.G Step ConstantTable2.ConstantHashValue(1)
                WDOD.Ni(k) = nTry
                WDOD.Ni(ConstantTable2.ConstantHashValue(0)) = WDOD.Ni(ConstantTable2.ConstantHashValue(0)) + WDOD.Ni(k)
            Next k
            ' ComputeActualPower reads the group size from Ni rather than from NBase, so Ni must
            ' be filled before the call below.
            WDOD.NBase = nTry

            logMode = ConstantTable2.ConstantHashValue(0)
            Lcr.CurrentN = nTry
            ComputeActualPower(WDOD)
            ' The computed ActualPower and the requested Power are copied into Lcr so the log
            ' entry records both side by side with CurrentN.
            Lcr.Weight = WDOD.ActualPower
            Lcr.Power = WDOD.Power
            LogWriter.WriteBinLog(logMode, Lcr, MP)
        Loop Until (Lcr.LowerN = Lcr.UpperN) Or Lcr.Converged

    End Sub

    ''' <summary>
    ''' Fills YBaseI with a fixed weight pattern for a rule with Ni intervals: a table constant at
    ''' both ends and, between them, pairs of two other constants repeated GHalf times. Because
    ''' YBaseI is ByRef, the ReDim hands the caller a new array, so the one-element array callers
    ''' pass in is discarded.
    ''' </summary>
    Private Sub YBase(ByRef Ni As Integer, ByRef YBaseI() As Double)
        ' CInt rounds to the nearest integer, sending halves to the even neighbour, so the pair
        ' count depends on that rounding as well as on Ni.
        Dim GHalf As Integer = CInt(Ni / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        Dim ninc As Integer = Ni + ConstantTable2.ConstantHashValue(1)
        ReDim YBaseI(ninc + ConstantTable2.ConstantHashValue(1) - 1)
        Dim n As Integer = ConstantTable2.ConstantHashValue(1)
        YBaseI(n) = ConstantTable2.ConstantKeyValue(0)
        Dim i As Integer
        For i = ConstantTable2.ConstantHashValue(1) To GHalf Step ConstantTable2.ConstantHashValue(1)
            n = n + ConstantTable2.ConstantHashValue(1)
            YBaseI(n) = ConstantTable2.ConstantKeyValue(50)
            n = n + ConstantTable2.ConstantHashValue(1)
            YBaseI(n) = ConstantTable2.ConstantKeyValue(8)
        Next i
        n = n + ConstantTable2.ConstantHashValue(1)
        YBaseI(n) = ConstantTable2.ConstantKeyValue(50)
        ' If the index has reached the allocated end, the array grows by one slot so the closing
        ' end weight still fits; Preserve keeps the weights already written.
        If n >= ninc Then
            ReDim Preserve YBaseI(ninc + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1)
        End If
        n = n + ConstantTable2.ConstantHashValue(1)
        YBaseI(n) = ConstantTable2.ConstantKeyValue(0)
    End Sub

    ''' <summary>
    ''' Computes WDOD.ActualPower for the group size held in Ni and also rewrites WDOD's range
    ''' fields, and in one branch its Ei entries, as side effects.
    ''' </summary>
    Private Sub ComputeActualPower(ByRef WDOD As SampleSizeCalc.OneWayDetailType)
        Dim alpha As Double = WDOD.Alpha
        Dim groups As Integer = WDOD.G
        Dim nPerGroup As Double = WDOD.Ni(ConstantTable2.ConstantHashValue(1))
        Dim variance As Double = WDOD.Sigma * WDOD.Sigma
        Dim numNormal As Integer = WDOD.NumIntNormal
        Dim numNormalPts As Integer = numNormal + ConstantTable2.ConstantHashValue(1)
        Dim numChi2 As Integer = WDOD.NumIntChi2
        Dim numChi2Pts As Integer = numChi2 + ConstantTable2.ConstantHashValue(1)
        Dim means(groups + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim g As Integer

        ' With MuInType 0 the means are generated: every group starts at a table constant, then
        ' the first group is set to minus and the last group to plus |Range1Max| divided by the
        ' same divisor. Otherwise Mu is copied and its spread is stored, e.g. Mu = 2, 5, 3 gives
        ' Range1 = Range1Max = 3.
        If WDOD.MuInType = 0 Then
            For g = ConstantTable2.ConstantHashValue(1) To WDOD.G Step ConstantTable2.ConstantHashValue(1)
                means(g) = ConstantTable2.ConstantKeyValue(5)
            Next g
            means(ConstantTable2.ConstantHashValue(1)) = -Math.Abs(WDOD.Range1Max) / ConstantTable2.ConstantKeyValue(8)
            means(groups) = Math.Abs(WDOD.Range1Max) / ConstantTable2.ConstantKeyValue(8)
            WDOD.Range1 = WDOD.Range1Max
        Else
            Dim minMu As Double = WDOD.Mu(ConstantTable2.ConstantHashValue(1))
            Dim maxMu As Double = WDOD.Mu(ConstantTable2.ConstantHashValue(1))
            For g = ConstantTable2.ConstantHashValue(1) To WDOD.G Step ConstantTable2.ConstantHashValue(1)
                means(g) = WDOD.Mu(g)
                If maxMu < means(g) Then maxMu = means(g)
                If minMu > means(g) Then minMu = means(g)
            Next g
            WDOD.Range1 = maxMu - minMu
            WDOD.Range1Max = maxMu - minMu
        End If

        Dim effects(groups + ConstantTable2.ConstantHashValue(1) - 1) As Double
        ' With EInType 0, groups up to half get the negative offset and the rest the positive one,
        ' and Ei is overwritten with a constant; otherwise Ei supplies the effects and their max
        ' minus min becomes Range0 and Range0Max.
        If WDOD.EInType = 0 Then
            Dim half As Integer = CInt(groups / ConstantTable2.ConstantKeyValue(8))
            For g = ConstantTable2.ConstantHashValue(1) To WDOD.G Step ConstantTable2.ConstantHashValue(1)
                If g <= half Then
                    effects(g) = -Math.Abs(WDOD.Range0Max) / ConstantTable2.ConstantKeyValue(8)
                Else
                    effects(g) = Math.Abs(WDOD.Range0Max) / ConstantTable2.ConstantKeyValue(8)
                End If
                WDOD.Ei(g) = ConstantTable2.ConstantKeyValue(5)
            Next g
            WDOD.Range0 = WDOD.Range0Max
        Else
            Dim minE As Double = WDOD.Ei(ConstantTable2.ConstantHashValue(1))
            Dim maxE As Double = WDOD.Ei(ConstantTable2.ConstantHashValue(1))
            For g = ConstantTable2.ConstantHashValue(1) To WDOD.G Step ConstantTable2.ConstantHashValue(1)
                effects(g) = WDOD.Ei(g)
                If maxE < effects(g) Then maxE = effects(g)
                If minE > effects(g) Then minE = effects(g)
            Next g
            WDOD.Range0 = maxE - minE
            WDOD.Range0Max = maxE - minE
        End If

        Dim sigma As Double = Math.Sqrt(variance)
        Dim tailProb As Double = ConstantTable2.ConstantKeyValue(25)
        Dim normalWeights() As Double = New Double(ConstantTable2.ConstantHashValue(1) - 1) {}
        YBase(numNormal, normalWeights)
        ' The normal grid runs symmetrically from the tail quantile zLow to -zLow in numNormal
        ' steps, e.g. zLow = -4 with numNormal = 8 gives zStep = 2 * 4 / 8 = 1.
        Dim zLow As Double = ApproximationMath.StandardNormalQuantile(tailProb)
        Dim zStep As Double = (-zLow - zLow) / numNormal
        Dim zScale As Double = zStep / ConstantTable2.ConstantKeyValue(51)
        Dim zNodes(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim zWeights(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim q As Integer
        For q = ConstantTable2.ConstantHashValue(1) To numNormalPts Step ConstantTable2.ConstantHashValue(1)
            zNodes(q) = zLow + zStep * (q - ConstantTable2.ConstantHashValue(1))
            ' Each normal weight combines the YBase pattern, the scaled step and the kernel value
            ' at the node, so the later sums over z are weighted quadrature sums.
            zWeights(q) = normalWeights(q) * zScale * ApproximationMath.ScaledGaussianKernel(zNodes(q), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(0))
        Next q
        Dim dfError As Double = groups * (nPerGroup - ConstantTable2.ConstantKeyValue(0))

        Dim chiLow As Double = tailProb
        Dim upperTail As Double = ConstantTable2.ConstantKeyValue(206)
        ' The chi-square grid starts at the same tail constant and ends at the inverse CDF for
        ' dfError degrees of freedom, with its own YBase pattern and a gamma density in each
        ' weight.
        Dim chiStep As Double = (ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - upperTail, dfError) - chiLow) / numChi2
        Dim chiScale As Double = chiStep / ConstantTable2.ConstantKeyValue(51)
        Dim chiBaseWeights() As Double = New Double(ConstantTable2.ConstantHashValue(1) - 1) {}
        YBase(numChi2, chiBaseWeights)
        Dim chiNodes(numChi2Pts + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim chiWeights(numChi2Pts + ConstantTable2.ConstantHashValue(1) - 1) As Double
        For q = ConstantTable2.ConstantHashValue(1) To numChi2Pts Step ConstantTable2.ConstantHashValue(1)
            chiNodes(q) = chiLow + chiStep * (q - ConstantTable2.ConstantHashValue(1))
            chiWeights(q) = chiBaseWeights(q) * chiScale * ApproximationMath.GammaDensity(chiNodes(q), dfError)
        Next q

        ' Effects are divided by sigma before the critical value is found, and means are divided
        ' by sigma before the final probability, so both integrals work in standardized units.
        Dim effectsStd(groups + ConstantTable2.ConstantHashValue(1) - 1) As Double
        For g = ConstantTable2.ConstantHashValue(1) To groups Step ConstantTable2.ConstantHashValue(1)
            effectsStd(g) = effects(g) / sigma
        Next g
        Dim critical As Double = SolveCriticalValue(alpha, WDOD.AlphaLimit, groups, nPerGroup, dfError, effectsStd, numNormalPts, numChi2Pts, zNodes, chiNodes, zWeights, chiWeights)
        Dim meansStd(groups + ConstantTable2.ConstantHashValue(1) - 1) As Double
        For g = ConstantTable2.ConstantHashValue(1) To groups Step ConstantTable2.ConstantHashValue(1)
            meansStd(g) = means(g) / sigma
        Next g
        Dim beta As Double = ComputeProbability(critical, groups, nPerGroup, dfError, meansStd, numNormalPts, numChi2Pts, zNodes, chiNodes, zWeights, chiWeights)
        WDOD.ActualPower = ConstantTable2.ConstantKeyValue(0) - beta
    End Sub

    ''' <summary>
    ''' Bisection on the critical value between two table constants, seeking the value where
    ''' ComputeProbability equals target; it relies on the probability rising as the critical value
    ''' grows, since a larger value moves high down.
    ''' </summary>
    Private Function SolveCriticalValue(ByVal alpha As Double, ByVal tolerance As Double, ByVal groups As Integer, ByVal nPerGroup As Double, ByVal dfError As Double, ByVal effects() As Double, ByVal numNormalPts As Integer, ByVal numChiPts As Integer, ByVal zNodes() As Double, ByVal chiNodes() As Double, ByVal zWeights() As Double, ByVal chiWeights() As Double) As Double
        Dim target As Double = ConstantTable2.ConstantKeyValue(0) - alpha
        Dim low As Double
        Dim high As Double
        Dim diff As Double
        Dim mid As Double
        Dim iter As Integer
        low = ConstantTable2.ConstantKeyValue(5)
        high = ConstantTable2.ConstantKeyValue(80)
        diff = ConstantTable2.ConstantKeyValue(0)
        For iter = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(107) Step ConstantTable2.ConstantHashValue(1)
            ' The test uses diff from the previous pass, and overwriting the loop counter ends the
            ' loop only after this pass's bisection step has still run. The function returns the
            ' last midpoint tried, not low or high.
            If diff < tolerance Then iter = ConstantTable2.ConstantHashValue(147)
            mid = (low + high) / ConstantTable2.ConstantKeyValue(8)
            Dim prob As Double = ComputeProbability(mid, groups, nPerGroup, dfError, effects, numNormalPts, numChiPts, zNodes, chiNodes, zWeights, chiWeights)
            If prob > target Then
                high = mid
            Else
                low = mid
            End If
            diff = Math.Abs(prob - target)
        Next iter
        Return mid
    End Function

    ''' <summary>
    ''' Double quadrature shared by both callers: for each chi node, the interval width is scaled by
    ''' sqrt(chi / dfError), and for each group a product of normal interval probabilities over all
    ''' groups is integrated over the z grid. The sums over groups are then weighted by chiWeights.
    ''' </summary>
    Private Function ComputeProbability(ByVal critical As Double, ByVal groups As Integer, ByVal nPerGroup As Double, ByVal dfError As Double, ByVal effects() As Double, ByVal numNormalPts As Integer, ByVal numChiPts As Integer, ByVal zNodes() As Double, ByVal chiNodes() As Double, ByVal zWeights() As Double, ByVal chiWeights() As Double) As Double
        Dim upperCdf() As Double
        Dim lowerCdf() As Double
        Dim product() As Double
        Dim diff As Double
        Dim sqrtN As Double = Math.Sqrt(nPerGroup)
        Dim inner(numChiPts + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim c As Integer
        Dim g As Integer
        Dim other As Integer
        Dim z As Integer
        For c = ConstantTable2.ConstantHashValue(1) To numChiPts Step ConstantTable2.ConstantHashValue(1)
            inner(c) = ConstantTable2.ConstantKeyValue(5)
        Next c
        For c = ConstantTable2.ConstantHashValue(1) To numChiPts Step ConstantTable2.ConstantHashValue(1)
            Dim chi As Double = chiNodes(c)
            ' e.g. critical = 3 with chi equal to dfError gives width = 3 * sqrt(1) = 3.
            Dim width As Double = critical * Math.Sqrt(chi / dfError)
            For g = ConstantTable2.ConstantHashValue(1) To groups Step ConstantTable2.ConstantHashValue(1)
                Dim effG As Double = effects(g)
                ' These arrays are reallocated for every group, so values left by the previous
                ' group never carry over into product.
                ReDim upperCdf(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim lowerCdf(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1)
                ReDim product(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1)
                For z = ConstantTable2.ConstantHashValue(1) To numNormalPts Step ConstantTable2.ConstantHashValue(1)
                    upperCdf(z) = ApproximationMath.StandardNormalCdf(zNodes(z))
                    lowerCdf(z) = ApproximationMath.StandardNormalCdf(zNodes(z) - width)
                    diff = upperCdf(z) - lowerCdf(z)
                    If diff <> ConstantTable2.ConstantKeyValue(5) Then
                        ' The loop over other includes g itself with zero shift, so one factor
                        ' equals exactly this difference and offsets the division made here.
                        product(z) = ConstantTable2.ConstantKeyValue(0) / diff
                    End If
                Next z
                For other = ConstantTable2.ConstantHashValue(1) To groups Step ConstantTable2.ConstantHashValue(1)
                    Dim effO As Double = effects(other)
                    ' The shift is the standardized gap between two groups scaled by
                    ' sqrt(nPerGroup), e.g. effects 0.5 and -0.5 with nPerGroup = 16 give (0.5 +
                    ' 0.5) * 4 = 4.
                    Dim shift As Double = (effG - effO) * sqrtN
                    Dim upperShift(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1) As Double
                    Dim lowerShift(numNormalPts + ConstantTable2.ConstantHashValue(1) - 1) As Double
                    For z = ConstantTable2.ConstantHashValue(1) To numNormalPts Step ConstantTable2.ConstantHashValue(1)
                        upperShift(z) = ApproximationMath.StandardNormalCdf(zNodes(z) + shift)
                        lowerShift(z) = ApproximationMath.StandardNormalCdf(zNodes(z) + shift - width)
                        product(z) = product(z) * (upperShift(z) - lowerShift(z))
                    Next z
                Next other
                Dim sum As Double = ConstantTable2.ConstantKeyValue(5)
                For z = ConstantTable2.ConstantHashValue(1) To numNormalPts Step ConstantTable2.ConstantHashValue(1)
                    sum += zWeights(z) * product(z)
                Next z
                ' Contributions of all groups at one chi node are added into inner(c), which was
                ' zeroed before this loop.
                inner(c) = inner(c) + sum
            Next g
        Next c
        Dim total As Double = ConstantTable2.ConstantKeyValue(5)
        For c = ConstantTable2.ConstantHashValue(1) To numChiPts Step ConstantTable2.ConstantHashValue(1)
            total += chiWeights(c) * inner(c)
        Next c
        Return total
    End Function

    ''' <summary>
    ''' The codes are not consecutive: the values 3, 4 and 14 are not defined.
    ''' </summary>
    Private Enum StepCode As Integer
        StepOne = 1
        StepTwo = 2
        StepFive = 5
        StepSix = 6
        DeltaOne = 7
        StepEight = 8
        StepNine = 9
        DeltaZero = 10
        StepEleven = 11
        StepTwelve = 12
        StepThirteen = 13
        StepFifteen = 15
        RangeOne = 16
    End Enum

    Private Enum Sign2 As Integer
        Positive = 0
        Negative = 1
    End Enum

    Private Enum SourceKind As Integer
        Direct = 0
        Mixed = 1
        Kernel = 2
        Custom = 3
    End Enum

    Private Enum TargetKind As Integer
        Delta = 0
        Median = 1
        Knot = 2
        Cubic = 3
    End Enum

End Module
