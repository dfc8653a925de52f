''' <summary>
''' Evaluates quantities built on standard normal functions for one or two pairs of location and
''' slope inputs. ComputeProbabilityBounds and ComputeScaledIntegral each use a closed form through
''' StandardNormalCdf or StandardNormalQuantile for particular limit values and a numerical routine
''' otherwise. ComputeVolatilityEstimate and ComputeRootMeasure check their inputs, returning
''' ConstantKeyValue(9) on rejection, and take square roots of variances from ComputeSensitivities
''' and ComputePartialDerivatives. Those in turn call ComputeScaledIntegral, ComputeNormalTerms and
''' ComputeCorrelatedTerm. Many methods run their steps through integer codes that are XORed with
''' table values and redispatched through Select Case, so step order follows those codes rather than
''' line order; the module keeps no fields of its own, and all state lives in locals and ByRef
''' arguments.
''' </summary>
Module ModelFormulas

    ''' <summary>
    ''' Returns StandardNormalCdf of location / Math.Sqrt(ConstantKeyValue(0) + slope * slope) when
    ''' both limit tests pass. Otherwise it fills a MomentStats with location, slope, tolerance,
    ''' iteration limit, method code and mapped bounds, and hands it to
    ''' NumericalMethods.IntegrateNormalCdfOverNormal; the ByRef arguments themselves are never
    ''' reassigned.
    ''' </summary>
    Public Function ComputeProbabilityBounds(ByRef location As Double, ByRef slope As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double) As Double
        Dim stats As PassStructures.MomentStats
        Dim result As Double
        ' Each side turns a comparison into 1 or 0 and compares that with ConstantHashValue(0);
        ' the closed form is taken only when both sides match, and every other case reaches the
        ' bound mapping.
        If (If(Not (lowerLimit <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(Not (upperLimit >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            ' Slope enters only through slope * slope, so slope and -slope give the same result on
            ' this branch.
            Dim scaled As Double = location / Math.Sqrt(ConstantTable2.ConstantKeyValue(0) + slope * slope)
            result = ApproximationMath.StandardNormalCdf(scaled)
        Else
            Dim stepCode As Integer
            Dim branchCode As Integer
            Dim dispatchCode As Integer
            ' Tolerance is set before the dispatch loop starts; the other MomentStats fields are
            ' filled by the cases under L6.
            stats.Tolerance = ConstantTable2.ConstantKeyValue(103)
            GoTo L5
L0:
            ' Each case under L6 stores a raw next code and comes back here, where XOR with
            ' ConstantHashValue(678) turns it into the code L6 selects on when control next
            ' arrives there.
            stepCode = stepCode Xor ConstantTable2.ConstantHashValue(678)
            GoTo L4
L1:
            branchCode = branchCode Xor ConstantTable2.ConstantHashValue(681)
            GoTo L3
L2:
            dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(271)
            ' After XOR, dispatchCode picks the next label, and the nested Select on branchCode
            ' chooses among L5, L6 and L7; an unmatched branchCode resets dispatchCode to -5 and
            ' dispatches again.
            Select Case dispatchCode
                Case -173
                    Select Case branchCode
                        Case -172
                            GoTo L5
                        Case -171
                            GoTo L6
                        Case -170
                            GoTo L7
                    End Select
                    dispatchCode = -5
                    GoTo L2
                Case -172
                    GoTo L4
                Case -171
                    GoTo L1
            End Select
L3:
            ' L3 and L4 take their codes from TrialBoundsThree.GetCaseValue and
            ' ShapeFrm2.ComputeSelectorCode, so the path through this loop depends on what those
            ' return for the arguments 87 and 117.
            dispatchCode = TrialBoundsThree.GetCaseValue(87)
            GoTo L2
L4:
            branchCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
            dispatchCode = -6
            GoTo L2
L5:
            ' The loop starts here, with the first step code taken from ConstantHashValue(31).
            stepCode = ConstantTable2.ConstantHashValue(31)
            branchCode = -32
            GoTo L1
L6:
            ' Each case does one step of filling stats and sets the next code. Case 189 leaves for
            ' the upper-bound mapping at L9, and an unknown code re-enters the dispatch through L1
            ' with branchCode -30.
            Select Case stepCode
                Case 183
                    stats.A = location
                    stepCode = 15
                    GoTo L0
                Case 184
                    ' A lowerLimit above ConstantKeyValue(5) leaves for L8, which maps it and
                    ' falls through into L9. Otherwise LowerBound keeps the ConstantKeyValue(663)
                    ' from case 187, the same value UpperBound gets below for an upperLimit at or
                    ' below ConstantKeyValue(5).
                    If Not (lowerLimit <= ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo L8
                    End If
                    stepCode = 14
                    GoTo L0
                Case 185
                    stats.IterationLimit = ConstantTable2.ConstantHashValue(18)
                    stepCode = 2
                    GoTo L0
                Case 186
                    stats.B = slope
                    stepCode = 9
                    GoTo L0
                Case 187
                    stats.LowerBound = ConstantTable2.ConstantKeyValue(663)
                    stepCode = 8
                    GoTo L0
                Case 188
                    stats.MethodCode = ConstantTable2.ConstantHashValue(2)
                    stepCode = ConstantTable2.ConstantHashValue(48)
                    GoTo L0
                Case 189
                    GoTo L9
                Case Else
                    branchCode = -30
                    GoTo L1
            End Select
L7:
            GoTo L0
L8:
            ' A lowerLimit at or above ConstantKeyValue(0) gets the fixed ConstantKeyValue(137).
            ' Otherwise it is mapped through StandardNormalQuantile.
            If lowerLimit >= ConstantTable2.ConstantKeyValue(0) Then
                stats.LowerBound = ConstantTable2.ConstantKeyValue(137)
            Else
                stats.LowerBound = ApproximationMath.StandardNormalQuantile(lowerLimit)
            End If
L9:
            ' UpperBound uses the same three-way mapping as LowerBound: ConstantKeyValue(663) at
            ' the bottom end, ConstantKeyValue(137) at the top end and StandardNormalQuantile in
            ' between.
            If upperLimit <= ConstantTable2.ConstantKeyValue(5) Then
                stats.UpperBound = ConstantTable2.ConstantKeyValue(663)
            ElseIf upperLimit >= ConstantTable2.ConstantKeyValue(0) Then
                stats.UpperBound = ConstantTable2.ConstantKeyValue(137)
            Else
                stats.UpperBound = ApproximationMath.StandardNormalQuantile(upperLimit)
            End If
            ' The mapped bounds can come out reversed; swapping guarantees IntegrateNormalCdfOverNormal
            ' receives LowerBound <= UpperBound.
            If stats.UpperBound < stats.LowerBound Then
                NumericHelpers.SwapDoublePair(stats.LowerBound, stats.UpperBound)
            End If
            ' Equal bounds give an empty range, so ConstantKeyValue(5) is returned without running
            ' the integral.
            If stats.LowerBound = stats.UpperBound Then
                result = ConstantTable2.ConstantKeyValue(5)
            Else
                result = NumericalMethods.IntegrateNormalCdfOverNormal(stats)
            End If
        End If
        ' Both branches meet here; no path inside the Else returns early.
        Return result
    End Function

    ''' <summary>
    ''' Returns weight unchanged unless span is above ConstantKeyValue(5) and the derived area is
    ''' below span. In that case value moves linearly with weight, by twice (span - area) per unit
    ''' of weight.
    ''' </summary>
    Public Function ComputeBoundedValue(ByRef weight As Double, ByRef lower As Double, ByRef upper As Double) As Double
        Dim area As Double
        Dim value As Double
        Dim stepCode As Integer
        Dim branchCode As Integer
        Dim dispatchCode As Integer
        Dim span As Double = upper - lower
        GoTo L3
L0:
        branchCode = branchCode Xor ConstantTable2.ConstantHashValue(50)
        GoTo L2
L1:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(636)
        Select Case dispatchCode
            Case -179
                GoTo L3
            Case -178
                Select Case branchCode
                    Case 171
                        GoTo L4
                    Case 172
                        GoTo L5
                    Case 173
                        GoTo L6
                End Select
                dispatchCode = -3
                GoTo L1
            Case -177
                GoTo L0
        End Select
L2:
        dispatchCode = SampleSizeCalculator2.SelectConstant(70)
        GoTo L1
L3:
        branchCode = ConstantTable2.ConstantHashValue(6)
        dispatchCode = -1
        GoTo L1
L4:
        ' A span at or below ConstantKeyValue(5) goes straight to L10, so area is never computed
        ' for it.
        If Not (span > ConstantTable2.ConstantKeyValue(5)) Then
            GoTo L10
        End If
        branchCode = 0
        GoTo L0
L5:
        ' area is span times the sum of the endpoints divided by ConstantKeyValue(8); case -173
        ' then compares it with span itself.
        area = span * (lower + upper) / ConstantTable2.ConstantKeyValue(8)
        branchCode = 1
        GoTo L0
L6:
        GoTo L8
L7:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(49)
        ' This table holds the area check, the rescaling formula and the exit. An area not below
        ' span returns weight unchanged through L9.
        Select Case stepCode
            Case -173
                If Not (area < span) Then
                    GoTo L9
                End If
                stepCode = -1
                GoTo L7
            Case -172
                ' With weight + weight equal to ConstantKeyValue(0), the bracket is zero and value
                ' equals area; each further 0.5 added to weight adds (span - area) to value.
                value = area + (weight + weight - ConstantTable2.ConstantKeyValue(0)) * (span - area)
                stepCode = -2
                GoTo L7
            Case -171
                GoTo L11
        End Select
L8:
        stepCode = SampleSizeCalculator2.SelectConstant(84)
        GoTo L7
L9:
        value = weight
        GoTo L11
L10:
        value = weight
L11:
        Return value
    End Function

    ''' <summary>
    ''' Forms a ratio of two expressions, each linear in the two pair averages and their product,
    ''' with coefficients from ConstantTable2. It returns ConstantKeyValue(5) instead when the
    ''' denominator equals ConstantKeyValue(5). ComputeSensitivities passes the two locations as the
    ''' first pair and the two weights as the second.
    ''' </summary>
    Public Function ComputeCorrelatedTerm(ByRef firstA As Double, ByRef firstB As Double, ByRef secondA As Double, ByRef secondB As Double) As Double
        Dim denominator As Double
        Dim product As Double
        Dim meanFirst As Double
        Dim numerator As Double
        Dim ratio As Double
        Dim stepCode As Integer
        Dim branchCode As Integer
        Dim dispatchCode As Integer
        ' Both averages divide a pair sum by ConstantKeyValue(8); meanSecond is computed before
        ' the dispatch loop and meanFirst inside it.
        Dim meanSecond As Double = (secondA + secondB) / ConstantTable2.ConstantKeyValue(8)
        GoTo L6
L0:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(52)
        GoTo L4
L1:
        branchCode = branchCode Xor ConstantTable2.ConstantHashValue(53)
        GoTo L3
L2:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(52)
        Select Case dispatchCode
            Case -176
                GoTo L4
            Case -175
                Select Case branchCode
                    Case -173
                        GoTo L5
                    Case -172
                        GoTo L6
                    Case -171
                        GoTo L7
                End Select
                dispatchCode = -3
                GoTo L2
            Case -174
                GoTo L1
        End Select
L3:
        dispatchCode = TrialBoundsThree.GetCaseValue(87)
        GoTo L2
L4:
        branchCode = TrialBoundsThree.GetCaseValue(97)
        dispatchCode = -1
        GoTo L2
L5:
        ' product needs meanFirst, and ratio needs numerator and denominator, so case 181 must run
        ' before 182, and cases 184 and 186 before 183. The denominator test in case 185 must also
        ' come before the division in case 183.
        Select Case stepCode
            Case 181
                meanFirst = (firstA + firstB) / ConstantTable2.ConstantKeyValue(8)
                stepCode = 27
                GoTo L0
            Case 182
                product = meanSecond * meanFirst
                stepCode = ConstantTable2.ConstantHashValue(41)
                GoTo L0
            Case 183
                ratio = numerator / denominator
                stepCode = 22
                GoTo L0
            Case 184
                ' numerator and denominator share one form: a leading constant, minus a meanFirst
                ' term, plus a meanSecond term, minus a product term, with separate coefficients
                ' ConstantKeyValue(10461) through (10467).
                numerator = ConstantTable2.ConstantKeyValue(10461) - ConstantTable2.ConstantKeyValue(10462) * meanFirst + ConstantTable2.ConstantKeyValue(10463) * meanSecond - ConstantTable2.ConstantKeyValue(10464) * product
                stepCode = 23
                GoTo L0
            Case 185
                If denominator = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L8
                End If
                stepCode = 26
                GoTo L0
            Case 186
                denominator = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(10465) * meanFirst + ConstantTable2.ConstantKeyValue(10466) * meanSecond - ConstantTable2.ConstantKeyValue(10467) * product
                stepCode = 20
                GoTo L0
            Case 187
                GoTo L9
            Case Else
                branchCode = -6
                GoTo L1
        End Select
L6:
        stepCode = ConstantTable2.ConstantHashValue(87)
        branchCode = -5
        GoTo L1
L7:
        GoTo L0
L8:
        ' L8 is reached only from the denominator test; it skips the division and returns
        ' ConstantKeyValue(5).
        ratio = ConstantTable2.ConstantKeyValue(5)
L9:
        Return ratio
    End Function

    ''' <summary>
    ''' With lowerLimit at ConstantKeyValue(5) and upperLimit at ConstantKeyValue(0), this uses the
    ''' same shape as the closed form in ComputeProbabilityBounds, with StandardNormalQuantile in
    ''' place of the CDF. Other limits go to NumericalMethods.ComputeIntegral, with panel passed
    ''' through.
    ''' </summary>
    Public Function ComputeScaledIntegral(ByRef location As Double, ByRef slope As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef panel As PASS_2025.PanelFrm) As Double
        Dim methodCode As Integer
        Dim result As Double
        ' parameters is sized from ConstantHashValue(15). location, slope, lowerLimit and
        ' upperLimit go in at indices ConstantHashValue(1), (2), (12) and (7), which must stay
        ' inside that size.
        Dim parameters(ConstantTable2.ConstantHashValue(15) - 1) As Double
        If lowerLimit = ConstantTable2.ConstantKeyValue(5) And upperLimit = ConstantTable2.ConstantKeyValue(0) Then
            result = ApproximationMath.StandardNormalQuantile(location) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) + slope * slope)
        Else
            Dim startIndex As Integer
            Dim lowerEdge As Double
            Dim upperEdge As Double
            Dim precision As Double
            Dim pointCount As Integer
            Dim stepCode As Integer
            Dim branchCode As Integer
            Dim dispatchCode As Integer
            parameters(ConstantTable2.ConstantHashValue(1)) = location
            GoTo L5
L0:
            stepCode = stepCode Xor ConstantTable2.ConstantHashValue(633)
            GoTo L4
L1:
            branchCode = branchCode Xor ConstantTable2.ConstantHashValue(271)
            GoTo L3
L2:
            dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(191)
            Select Case dispatchCode
                Case -177
                    Select Case branchCode
                        Case -177
                            GoTo L5
                        Case -176
                            GoTo L6
                        Case -175
                            GoTo L7
                    End Select
                    dispatchCode = -28
                    GoTo L2
                Case -176
                    GoTo L4
                Case -175
                    GoTo L1
            End Select
L3:
            dispatchCode = Support.ValueSource.SeedKey(88)
            GoTo L2
L4:
            branchCode = Support.ValueSource.SeedKey(80)
            dispatchCode = -27
            GoTo L2
L5:
            stepCode = TrialBoundsThree.GetCaseValue(103)
            branchCode = -2
            GoTo L1
L6:
            ' Case -167 runs the integral and leaves for L8, so the cases that store methodCode
            ' and the parameters entries must all come before it; any entry not yet written is
            ' still zero when ComputeIntegral receives the array.
            Select Case stepCode
                Case -171
                    parameters(ConstantTable2.ConstantHashValue(7)) = upperLimit
                    stepCode = -32
                    GoTo L0
                Case -170
                    parameters(ConstantTable2.ConstantHashValue(2)) = slope
                    stepCode = Support.ValueSource.SeedKey(85)
                    GoTo L0
                Case -169
                    methodCode = ConstantTable2.ConstantHashValue(1)
                    stepCode = -18
                    GoTo L0
                Case -168
                    parameters(ConstantTable2.ConstantHashValue(12)) = lowerLimit
                    stepCode = -30
                    GoTo L0
                Case -167
                    ' The integral edges are ConstantKeyValue(5) and ConstantKeyValue(10), with
                    ' precision ConstantKeyValue(29) and pointCount ConstantHashValue(149);
                    ' lowerLimit and upperLimit travel inside parameters rather than as these
                    ' edges.
                    startIndex = ConstantTable2.ConstantHashValue(0)
                    lowerEdge = ConstantTable2.ConstantKeyValue(5)
                    upperEdge = ConstantTable2.ConstantKeyValue(10)
                    precision = ConstantTable2.ConstantKeyValue(29)
                    pointCount = ConstantTable2.ConstantHashValue(149)
                    result = NumericalMethods.ComputeIntegral(methodCode, startIndex, lowerEdge, upperEdge, precision, parameters, pointCount, panel)
                    GoTo L8
                Case Else
                    branchCode = -32
                    GoTo L1
            End Select
L7:
            GoTo L0
        End If
L8:
        Return result
    End Function

    ''' <summary>
    ''' Returns ConstantKeyValue(9) for rejected inputs and a closed-form square root when mode is
    ''' 0. When mode equals ConstantHashValue(1), it returns the square root of the variance from
    ''' ComputePartialDerivatives; slope, the limits and panel matter only on that last path.
    ''' </summary>
    Public Function ComputeVolatilityEstimate(ByRef mode As Integer, ByRef location As Double, ByRef scale As Double, ByRef slope As Double, ByRef lowerLimit As Double, _
            ByRef upperLimit As Double, ByRef selector As Integer, ByRef panel As PASS_2025.PanelFrm) As Double
        Dim result As Double
        Dim density As Double
        Dim variance As Double
        Dim derivative As Double
        ' The rejection test uses the same 1-or-0 comparison against ConstantHashValue(0) as
        ' ComputeProbabilityBounds, once for scale and once for each side of location's range;
        ' because the tests are joined by Or, one failure is enough.
        If (If(Not (scale <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (location <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (location >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            result = ConstantTable2.ConstantKeyValue(9)
        Else
            Dim integral As Double
            Dim curvature As Double
            Dim modeValue As Integer = mode
            ' Any mode other than 0 or ConstantHashValue(1) jumps straight to L1 and returns
            ' result at its Double default of zero.
            If modeValue <> 0 Then
                If modeValue = ConstantTable2.ConstantHashValue(1) Then
                    GoTo L0
                End If
                GoTo L1
            End If
            ' ratio divides by ConstantKeyValue(8) - location and curvature by ConstantKeyValue(0)
            ' + location. ComputeSensitivities' mode 0 branch repeats these three lines for each
            ' location, without the square root.
            Dim ratio As Double = location / (ConstantTable2.ConstantKeyValue(8) - location)
            curvature = ConstantTable2.ConstantKeyValue(8) * location * location / (ConstantTable2.ConstantKeyValue(0) + location)
            result = Math.Sqrt(ratio / scale + curvature - location * location * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / scale))
            GoTo L1
L0:
            ' ComputePartialDerivatives gets the same limits and picks its own closed or truncated
            ' form from them; it also writes density and derivative, but only variance is used
            ' here.
            integral = ComputeScaledIntegral(location, slope, lowerLimit, upperLimit, panel)
            ComputePartialDerivatives(integral, slope, scale, lowerLimit, upperLimit, density, derivative, variance)
            result = Math.Sqrt(variance)
        End If
L1:
        Return result
    End Function

    ''' <summary>
    ''' Writes into result the variance of a difference: firstVariance + secondVariance minus twice
    ''' covariance. Mode 0 builds both variances from closed-form expressions, and covariance from
    ''' ComputeCorrelatedTerm scaled by the root of their product. Any other mode takes variances,
    ''' densities and derivatives from ComputeScaledIntegral and ComputePartialDerivatives and
    ''' builds covariance from four terms.
    ''' </summary>
    Public Sub ComputeSensitivities(ByRef mode As Integer, ByRef firstLocation As Double, ByRef firstSlope As Double, ByRef secondLocation As Double, ByRef secondSlope As Double, ByRef scale As Double, _
            ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef firstWeight As Double, ByRef secondWeight As Double, ByRef result As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim secondIntegral As Double
        Dim secondVariance As Double
        Dim secondDerivative As Double
        Dim secondDensity As Double
        Dim covariance As Double
        Dim firstDensity As Double
        Dim firstDerivative As Double
        Dim firstVariance As Double
        Dim firstWeightSquared As Double
        Dim secondWeightSquared As Double
        Dim firstIntegral As Double
        Dim curvature As Double
        Dim stepCode As Integer
        Dim dispatchCode As Integer
        ' Only mode 0 takes the closed-form branch; unlike ComputeVolatilityEstimate, every
        ' nonzero mode takes the integral branch.
        If mode = 0 Then
            Dim firstRatio As Double = firstLocation / (ConstantTable2.ConstantKeyValue(8) - firstLocation)
            curvature = ConstantTable2.ConstantKeyValue(8) * firstLocation * firstLocation / (ConstantTable2.ConstantKeyValue(0) + firstLocation)
            firstVariance = firstRatio / scale + curvature - firstLocation * firstLocation * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / scale)
            GoTo L3
L0:
            stepCode = stepCode Xor ConstantTable2.ConstantHashValue(53)
            GoTo L2
L1:
            dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(53)
            ' stepCode picks L4, L5 or L6 once dispatchCode decodes to 184. L4 must run before L5
            ' because covariance needs secondVariance, and L6 ends the branch by falling through
            ' to End If and L9.
            Select Case dispatchCode
                Case 184
                    Select Case stepCode
                        Case 180
                            GoTo L4
                        Case 181
                            GoTo L5
                        Case 182
                            GoTo L6
                    End Select
                    dispatchCode = 23
                    GoTo L1
                Case 185
                    GoTo L3
                Case 186
                    GoTo L0
            End Select
L2:
            dispatchCode = ConstantTable2.ConstantHashValue(120)
            GoTo L1
L3:
            stepCode = ConstantTable2.ConstantHashValue(66)
            dispatchCode = 20
            GoTo L1
L4:
            Dim secondRatio As Double = secondLocation / (ConstantTable2.ConstantKeyValue(8) - secondLocation)
            curvature = ConstantTable2.ConstantKeyValue(8) * secondLocation * secondLocation / (ConstantTable2.ConstantKeyValue(0) + secondLocation)
            secondVariance = secondRatio / scale + curvature - secondLocation * secondLocation * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / scale)
            stepCode = 27
            GoTo L0
L5:
            ' Math.Abs keeps Math.Sqrt from receiving a negative product when one closed-form
            ' variance comes out negative, so the sign of covariance comes from
            ' ComputeCorrelatedTerm alone.
            covariance = ComputeCorrelatedTerm(firstLocation, secondLocation, firstWeight, secondWeight) * Math.Sqrt(Math.Abs(firstVariance * secondVariance))
            stepCode = 24
            GoTo L0
L6:
        Else
            ' firstIntegral is computed before the step table because the first
            ' ComputePartialDerivatives call and the covariance terms need it.
            firstIntegral = ComputeScaledIntegral(firstLocation, firstSlope, lowerLimit, upperLimit, panel)
            GoTo L8
L7:
            stepCode = stepCode Xor ConstantTable2.ConstantHashValue(633)
            ' Case 180 assigns covariance and cases 178, 183 and 185 add to it, so 180 must come
            ' first. Each squared weight, integral and ComputePartialDerivatives call must also
            ' precede the terms that use it; case 185 is the last step and leaves for L9.
            Select Case stepCode
                Case 177
                    firstWeightSquared = firstWeight * firstWeight
                    stepCode = 2
                    GoTo L7
                Case 178
                    covariance += firstDensity * secondDerivative * (firstWeightSquared * firstIntegral * secondSlope / ConstantTable2.ConstantKeyValue(8))
                    stepCode = 14
                    GoTo L7
                Case 179
                    ComputePartialDerivatives(secondIntegral, secondSlope, scale, lowerLimit, upperLimit, secondDensity, secondDerivative, secondVariance)
                    stepCode = 3
                    GoTo L7
                Case 180
                    ' This term multiplies both densities. Cases 178 and 185 each pair one density
                    ' with the other derivative, and case 183 multiplies both derivatives, giving
                    ' four products in all.
                    covariance = firstDensity * secondDensity * (firstWeight + secondWeight * firstSlope * secondSlope / scale + firstWeightSquared * firstIntegral * secondIntegral / ConstantTable2.ConstantKeyValue(8))
                    stepCode = 0
                    GoTo L7
                Case 181
                    secondWeightSquared = secondWeight * secondWeight
                    stepCode = 1
                    GoTo L7
                Case 182
                    ComputePartialDerivatives(firstIntegral, firstSlope, scale, lowerLimit, upperLimit, firstDensity, firstDerivative, firstVariance)
                    stepCode = 4
                    GoTo L7
                Case 183
                    covariance += firstDerivative * secondDerivative * (firstSlope * secondSlope * (secondWeightSquared + scale * firstWeightSquared) / (scale + scale))
                    stepCode = 5
                    GoTo L7
                Case 184
                    secondIntegral = ComputeScaledIntegral(secondLocation, secondSlope, lowerLimit, upperLimit, panel)
                    stepCode = 6
                    GoTo L7
                Case 185
                    covariance += secondDensity * firstDerivative * (firstWeightSquared * secondIntegral * firstSlope / ConstantTable2.ConstantKeyValue(8))
                    GoTo L9
            End Select
L8:
            stepCode = ConstantTable2.ConstantHashValue(67)
            GoTo L7
        End If
L9:
        ' Both branches meet here; for example, firstVariance 4, secondVariance 3 and covariance 1
        ' give result 5.
        result = firstVariance + secondVariance - covariance - covariance
    End Sub

    ''' <summary>
    ''' Checks scale, both locations and both weights, returning ConstantKeyValue(9) on any failure.
    ''' Otherwise it returns the square root of the variance that ComputeSensitivities writes into
    ''' the local variance, passing mode and panel on unchanged.
    ''' </summary>
    Public Function ComputeRootMeasure(ByRef mode As Integer, ByRef firstLocation As Double, ByRef secondLocation As Double, ByRef scale As Double, ByRef firstSlope As Double, ByRef secondSlope As Double, _
            ByRef firstWeight As Double, ByRef secondWeight As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef selector As Integer, ByRef panel As PASS_2025.PanelFrm) As Double
        Dim result As Double
        Dim variance As Double
        If (If(Not (scale <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (firstLocation <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (firstLocation >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (secondLocation <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (secondLocation >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            result = ConstantTable2.ConstantKeyValue(9)
        Else
            ' Weights are checked against ConstantKeyValue(49) from below and ConstantKeyValue(0)
            ' from above, a different range from the locations'; these checks run only after the
            ' scale and location checks pass.
            If (If(Not (firstWeight <= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (firstWeight >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (secondWeight <= ConstantTable2.ConstantKeyValue(49)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or (If(Not (secondWeight >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                result = ConstantTable2.ConstantKeyValue(9)
            Else
                ComputeSensitivities(mode, firstLocation, firstSlope, secondLocation, secondSlope, scale, lowerLimit, upperLimit, firstWeight, secondWeight, variance, panel)
                ' Math.Sqrt returns NaN if ComputeSensitivities writes a negative variance.
                result = Math.Sqrt(variance)
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Writes probability and density for one limit: limit is mapped through
    ''' StandardNormalQuantile, shifted by location * slope / variance and scaled by
    ''' Math.Sqrt(variance). ComputePartialDerivatives calls this once per limit, passing its
    ''' integral as location and spread as variance.
    ''' </summary>
    Public Sub ComputeNormalTerms(ByRef location As Double, ByRef slope As Double, ByRef variance As Double, ByRef limit As Double, ByRef probability As Double, ByRef density As Double)
        ' The two endpoint limits return fixed probability and density, so StandardNormalQuantile is
        ' never called with them.
        If limit = ConstantTable2.ConstantKeyValue(5) Then
            probability = ConstantTable2.ConstantKeyValue(5)
            density = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        If limit = ConstantTable2.ConstantKeyValue(0) Then
            probability = ConstantTable2.ConstantKeyValue(0)
            density = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        Dim stepCode As Integer
        Dim branchCode As Integer
        Dim dispatchCode As Integer
        ' standardized is computed once before the step loop, and both outputs read it.
        Dim standardized As Double = (ApproximationMath.StandardNormalQuantile(limit) + location * slope / variance) * Math.Sqrt(variance)
        GoTo L6
L0:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(271)
        GoTo L4
L1:
        branchCode = branchCode Xor ConstantTable2.ConstantHashValue(191)
        GoTo L3
L2:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(61)
        Select Case dispatchCode
            Case 170
                Select Case branchCode
                    Case -178
                        GoTo L5
                    Case -177
                        GoTo L6
                    Case -176
                        GoTo L7
                End Select
                dispatchCode = 26
                GoTo L2
            Case 171
                GoTo L4
            Case 172
                GoTo L1
        End Select
L3:
        dispatchCode = ConstantTable2.ConstantHashValue(458)
        GoTo L2
L4:
        branchCode = Support.ValueSource.SeedKey(90)
        dispatchCode = 29
        GoTo L2
L5:
        Select Case stepCode
            Case -184
                ' density carries no normalizing factor here; ComputePartialDerivatives divides
                ' the density difference by scaledSpread itself.
                density = Math.Exp(-standardized * standardized / ConstantTable2.ConstantKeyValue(8))
                stepCode = -27
                GoTo L0
            Case -183
                probability = ApproximationMath.StandardNormalCdf(standardized)
                stepCode = -25
                GoTo L0
            Case -182
                ' Case -182 is the only exit after the endpoint returns, so both outputs must be
                ' written before its code comes up.
                Return
            Case Else
                branchCode = -5
                GoTo L1
        End Select
L6:
        stepCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        branchCode = -28
        GoTo L1
L7:
        GoTo L0
    End Sub

    ''' <summary>
    ''' Writes density, derivative and variance for one integral value and slope. kernel is
    ''' Math.Exp(-integral squared over twice spread), where spread is ConstantKeyValue(0) + slope
    ''' squared. The untruncated forms apply when lowerLimit is ConstantKeyValue(5) and upperLimit
    ''' is ConstantKeyValue(0); otherwise the forms are weighted by probability and density
    ''' differences between the limits from ComputeNormalTerms.
    ''' </summary>
    Public Sub ComputePartialDerivatives(ByRef integral As Double, ByRef slope As Double, ByRef scale As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, _
            ByRef density As Double, ByRef derivative As Double, ByRef variance As Double)
        Dim integralSquared As Double
        Dim slopeSquared As Double
        Dim upperDensity As Double
        Dim lowerDensity As Double
        Dim densityDifference As Double
        Dim spread As Double
        Dim kernel As Double
        Dim probabilityDifference As Double
        Dim lowerProbability As Double
        Dim upperProbability As Double
        Dim scaledSpread As Double
        Dim innerCode As Integer
        Dim stepCode As Integer
        Dim dispatchCode As Integer
        Dim caseFlag As Integer
        ' normalizer never changes; every square root below is taken of normalizer times a power
        ' of spread.
        Dim normalizer As Double = ConstantTable2.ConstantKeyValue(269)
        GoTo L3
L0:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(271)
        GoTo L2
L1:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(633)
        Select Case dispatchCode
            Case -177
                GoTo L3
            Case -176
                ' The step targets need L5 before L4 and both before L7, since spread needs
                ' slopeSquared and kernel needs spread and integralSquared; L8 then sets caseFlag
                ' through L9 or L10.
                Select Case stepCode
                    Case -183
                        GoTo L4
                    Case -182
                        GoTo L5
                    Case -181
                        GoTo L6
                    Case -180
                        GoTo L7
                    Case -179
                        GoTo L8
                    Case -178
                        GoTo L9
                End Select
                dispatchCode = -8
                GoTo L1
            Case -175
                GoTo L0
        End Select
L2:
        dispatchCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        GoTo L1
L3:
        stepCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        dispatchCode = -26
        GoTo L1
L4:
        spread = ConstantTable2.ConstantKeyValue(0) + slopeSquared
        stepCode = -29
        GoTo L0
L5:
        slopeSquared = slope * slope
        stepCode = -28
        GoTo L0
L6:
        integralSquared = integral * integral
        stepCode = -26
        GoTo L0
L7:
        kernel = Math.Exp(-integralSquared / (spread + spread))
        stepCode = SampleSizeCalculator2.SelectConstant(71)
        GoTo L0
L8:
        ' This is the same limit test ComputeScaledIntegral uses for its closed form, so both
        ' methods take matching branches for the same limits.
        If Not (lowerLimit = ConstantTable2.ConstantKeyValue(5) And upperLimit = ConstantTable2.ConstantKeyValue(0)) Then
            GoTo L10
        End If
        stepCode = -31
        GoTo L0
L9:
        caseFlag = 0
        GoTo L11
L10:
        caseFlag = 1
L11:
        If caseFlag = 0 Then
            ' The untruncated derivative equals this density times -integral * slope / spread,
            ' because Math.Sqrt(normalizer * spread cubed) is spread times Math.Sqrt(normalizer *
            ' spread).
            density = kernel / Math.Sqrt(normalizer * spread)
            derivative = -kernel * integral * slope / Math.Sqrt(normalizer * spread * spread * spread)
        Else
            ComputeNormalTerms(integral, slope, spread, lowerLimit, lowerProbability, lowerDensity)
            GoTo L13
L12:
            innerCode = innerCode Xor ConstantTable2.ConstantHashValue(681)
            ' Both ComputeNormalTerms results must be in before the differences, and the
            ' differences and scaledSpread before density; the table exits to L14 only after that.
            ' Here density is the untruncated density times upperProbability minus
            ' lowerProbability.
            Select Case innerCode
                Case -177
                    density = kernel / Math.Sqrt(scaledSpread) * probabilityDifference
                    innerCode = SampleSizeCalculator2.SelectConstant(71)
                    GoTo L12
                Case -176
                    densityDifference = lowerDensity - upperDensity
                    innerCode = -28
                    GoTo L12
                Case -175
                    ComputeNormalTerms(integral, slope, spread, upperLimit, upperProbability, upperDensity)
                    innerCode = -27
                    GoTo L12
                Case -174
                    scaledSpread = normalizer * spread
                    innerCode = -7
                    GoTo L12
                Case -173
                    probabilityDifference = upperProbability - lowerProbability
                    innerCode = -26
                    GoTo L12
                Case -172
                    GoTo L14
            End Select
L13:
            innerCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            GoTo L12
L14:
            ' derivative adds the density difference over scaledSpread to the untruncated
            ' derivative scaled by probabilityDifference; when the two limit densities are equal,
            ' only the second part remains.
            derivative = kernel * (densityDifference / scaledSpread - integral * slope / Math.Sqrt(scaledSpread * spread * spread) * probabilityDifference)
        End If
        ' variance sums density squared times one factor and derivative squared times slopeSquared
        ' * (ConstantKeyValue(0) + scale) / (2 * scale). For slope 0 the second part is zero,
        ' leaving density squared times (ConstantKeyValue(0) + integralSquared /
        ' ConstantKeyValue(8)).
        variance = density * density * (ConstantTable2.ConstantKeyValue(0) + slopeSquared / scale + integralSquared / ConstantTable2.ConstantKeyValue(8))
        variance = variance + derivative * derivative * (slopeSquared * (ConstantTable2.ConstantKeyValue(0) + scale) / (scale + scale))
    End Sub

End Module
