' Computes group-sequential stopping boundaries look by look from per-look spending amounts.
' ComputeBendingProfile solves an upper boundary from alpha spending and a lower boundary from
' beta spending, while ComputeReverseProfile takes the caller's upperBounds as given and solves
' only the lower boundary. Both call ComputeStageIncrements for the spending schedule and
' ComputeSqrtFactors for the scale factors, solve the first look in closed form with the normal
' quantile, then handle later looks by integrating over a grid carried forward from the previous
' look. FillInterpolatedGrid seeds each grid from the first look's range, RefineRootBracket is
' relied on to place the scaled bound, and UpdateCoefficients rebuilds the grid for the next look.
' Results return through the ByRef arrays, and a progress note for each look goes to the panel.
Partial Module BoundaryCalculator
    ''' <summary>
    ''' Fills upperBounds and adjustedBounds for looks 1 to lookCount, and may rewrite alphaSpent,
    ''' betaSpent, cumulativeAlpha and cumulativeBeta wherever boundaryLimit caps a bound. The upper
    ''' and lower grids are coupled: each boundary sets the top of its own grid and, reflected
    ''' through the drift, the bottom of the other grid.
    ''' </summary>
    Public Sub ComputeBendingProfile(ByRef lookCount As Integer, ByRef alphaSpendingType As Integer, ByRef alphaSpendingOptions() As Integer, ByRef betaSpendingType As Integer, ByRef betaSpendingOptions() As Integer, ByRef alphaSpendingParameter As Double, ByRef betaSpendingParameter As Double, ByRef lookTimes() As Double, ByRef informationTimes() As Double, ByRef sides As Double, ByRef pointCount As Integer, ByRef designType As Integer, ByRef alphaLevel As Double, ByRef alphaValues() As Double, ByRef alphaValueCount As Integer, ByRef betaLevel As Double, ByRef betaValues() As Double, ByRef boundaryLimit As Double, ByRef cumulativeAlpha() As Double, ByRef cumulativeBeta() As Double, ByRef alphaSpent() As Double, ByRef betaSpent() As Double, ByRef adjustedBounds() As Double, ByRef upperBounds() As Double, ByRef drift As Double, ByRef reservedValue As Double, ByRef integrationOrder As Integer, ByRef spendingLimit As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim label As String
        Dim notes As RichTextBox
        Dim look As Integer
        Dim lastLook As Integer
        ' Starting capacity for both integration grids. It grows with ReDim Preserve whenever a
        ' look's point count plus one exceeds it, and never shrinks.
        Dim upperGridMax As Integer = ConstantTable2.ConstantHashValue(149)
        Dim lowerGridMax As Integer = ConstantTable2.ConstantHashValue(149)
        Dim gridStep As Double = ConstantTable2.ConstantKeyValue(55)
        ' Per-look arrays are dimensioned to lookCount, so looks are indexed from 1 to lookCount.
        Dim stepScale(lookCount) As Double
        Dim infoScale(lookCount) As Double
        Dim upperGrid(upperGridMax) As Double
        Dim lowerGrid(lowerGridMax) As Double
        ' upperBottom and upperTop give the range of the upper grid at each look, and lowerBottom
        ' and lowerTop the range of the lower grid. Each top comes from that grid's own bound, and
        ' each bottom from the opposite bound shifted by drift.
        Dim upperBottom(lookCount) As Double
        Dim upperTop(lookCount) As Double
        Dim lowerBottom(lookCount) As Double
        Dim lowerTop(lookCount) As Double
        Dim upperDrift(lookCount) As Double
        Dim futilityBounds(lookCount) As Double
        Dim upperCounts(lookCount) As Integer
        Dim lowerCounts(lookCount) As Integer
        Dim infinity As Double = ConstantTable2.ConstantKeyValue(27)

        If boundaryLimit <= ConstantTable2.ConstantKeyValue(5) Then
            boundaryLimit = -infinity
        End If

        ' The code below reads alphaSpent, betaSpent, cumulativeAlpha and cumulativeBeta right
        ' away, so this call must come first.
        ComputeStageIncrements(designType, alphaLevel, alphaValues, alphaValueCount, betaLevel, betaValues, lookCount, alphaSpendingType, alphaSpendingOptions, betaSpendingType, betaSpendingOptions, pointCount, alphaSpendingParameter, betaSpendingParameter, sides, lookTimes, cumulativeAlpha, cumulativeBeta, alphaSpent, betaSpent, spendingLimit)
        ' stepScale and infoScale are freshly dimensioned and passed here. Every scaling of a
        ' bound onto a grid below uses them.
        ComputeSqrtFactors(lookCount, informationTimes, stepScale, infoScale)

        'Upper boundary at the first look
        If alphaSpent(1) < ConstantTable2.ConstantKeyValue(5) Or alphaSpent(1) > ConstantTable2.ConstantKeyValue(0) Then
            ' Out-of-range spending is clamped between ConstantKeyValue(5) and
            ' ConstantKeyValue(0), so exactly one branch below applies: one end, the other end, or
            ' strictly between.
            alphaSpent(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), alphaSpent(1))
            alphaSpent(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), alphaSpent(1))
        End If
        If alphaSpent(1) = ConstantTable2.ConstantKeyValue(5) Then
            upperBounds(1) = -infinity
            If upperBounds(1) > boundaryLimit Then
                upperBounds(1) = boundaryLimit
                ' Recomputes spending from the capped bound with the CDF, the inverse of the
                ' quantile used below, so that alphaSpent matches the bound actually reported.
                alphaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulativeAlpha(1) = alphaSpent(1)
                If lookCount > 1 Then
                    ' Re-deriving the next look's increment from the cumulative schedule absorbs
                    ' the change made by capping at that next look, so the cumulative total stays
                    ' on schedule.
                    alphaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeAlpha(ConstantTable2.ConstantHashValue(2)) - cumulativeAlpha(1)
                End If
            End If
        ElseIf alphaSpent(1) = ConstantTable2.ConstantKeyValue(0) Then
            upperBounds(1) = ConstantTable2.ConstantKeyValue(5)
        Else
            ' Each one-sided tail gets alphaSpent divided by sides, and the quantile of the
            ' remaining mass gives the first-look bound on the standardized scale.
            upperBounds(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - alphaSpent(1) / sides)
            If upperBounds(1) > boundaryLimit Then
                upperBounds(1) = boundaryLimit
                alphaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperBounds(1)))
                cumulativeAlpha(1) = alphaSpent(1)
                If lookCount > 1 Then
                    alphaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeAlpha(ConstantTable2.ConstantHashValue(2)) - cumulativeAlpha(1)
                End If
            End If
        End If
        ' An infinite bound is handled apart so that no arithmetic is done on infinity. The upper
        ' grid top becomes -infinity, and the reflected bottom of the lower grid becomes
        ' +infinity.
        If upperBounds(1) = -infinity Then
            upperTop(1) = -infinity
            upperDrift(1) = infinity
            lowerBottom(1) = infinity
        Else
            upperTop(1) = upperBounds(1) * stepScale(1)
            ' Reflects the efficacy bound through the drift, for example upperBounds(1)=2.0,
            ' drift=3, infoScale(1)=0.5 gives -(2.0-1.5) = -0.5. That value, times stepScale(1),
            ' becomes the bottom of the lower grid.
            upperDrift(1) = -(upperBounds(1) - drift * infoScale(1))
            lowerBottom(1) = upperDrift(1) * stepScale(1)
        End If

        'Lower boundary at the first look
        If betaSpent(1) < ConstantTable2.ConstantKeyValue(5) Or betaSpent(1) > ConstantTable2.ConstantKeyValue(0) Then
            ' Same clamping for beta spending, so the three futility branches below are exclusive.
            betaSpent(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), betaSpent(1))
            betaSpent(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), betaSpent(1))
        End If
        If betaSpent(1) = ConstantTable2.ConstantKeyValue(5) Then
            futilityBounds(1) = -infinity
            If futilityBounds(1) > boundaryLimit Then
                futilityBounds(1) = boundaryLimit
                betaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(futilityBounds(1)))
                cumulativeBeta(1) = betaSpent(1)
                If lookCount > 1 Then
                    betaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeBeta(ConstantTable2.ConstantHashValue(2)) - cumulativeBeta(1)
                End If
            End If
        ElseIf betaSpent(1) = ConstantTable2.ConstantKeyValue(0) Then
            futilityBounds(1) = ConstantTable2.ConstantKeyValue(5)
        Else
            ' The futility bound at the first look uses the same tail split by sides as the
            ' efficacy bound.
            futilityBounds(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - betaSpent(1) / sides)
            If futilityBounds(1) > boundaryLimit Then
                futilityBounds(1) = boundaryLimit
                betaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(futilityBounds(1)))
                cumulativeBeta(1) = betaSpent(1)
                If lookCount > 1 Then
                    betaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeBeta(ConstantTable2.ConstantHashValue(2)) - cumulativeBeta(1)
                End If
            End If
        End If
        If futilityBounds(1) = -infinity Then
            lowerTop(1) = -infinity
            adjustedBounds(1) = infinity
            upperBottom(1) = infinity
        Else
            lowerTop(1) = futilityBounds(1) * stepScale(1)
            ' Mirror of the upper case, for example futilityBounds(1)=0.5, drift=3,
            ' infoScale(1)=0.8 gives -0.5+2.4 = 1.9. That value, scaled by stepScale(1), is the
            ' bottom of the upper grid.
            adjustedBounds(1) = -futilityBounds(1) + drift * infoScale(1)
            upperBottom(1) = adjustedBounds(1) * stepScale(1)
        End If

        ' Point count is the grid span divided by the step width, truncated, plus
        ' ConstantKeyValue(0). For example, a span of 4.0 with gridStep*stepScale(1) = 0.5 gives
        ' Int(8.0) = 8 before the addition. An infinite span here would make the CInt conversion
        ' fail.
        upperCounts(1) = CInt(Int((upperTop(1) - upperBottom(1)) / (gridStep * stepScale(1))) + ConstantTable2.ConstantKeyValue(0))
        lowerCounts(1) = CInt(Int((lowerTop(1) - lowerBottom(1)) / (gridStep * stepScale(1))) + ConstantTable2.ConstantKeyValue(0))
        ' Each grid needs room for its count plus one, so it is enlarged while existing contents
        ' are kept.
        If upperGridMax < upperCounts(1) + 1 Then
            upperGridMax = upperCounts(1) + 1
            ReDim Preserve upperGrid(upperGridMax)
        End If
        If lowerGridMax < lowerCounts(1) + 1 Then
            lowerGridMax = lowerCounts(1) + 1
            ReDim Preserve lowerGrid(lowerGridMax)
        End If

        lastLook = lookCount
        look = ConstantTable2.ConstantHashValue(2)
        ' The loop starts at look ConstantHashValue(2) and runs through lookCount. Each pass reads
        ' the previous look's grid, counts and range at index look - 1.
        Do While look <= lastLook
            With panel
                notes = .RichTextBox_Notes
                ' Appends a progress line tagged with the current look number to the panel's notes
                ' box, then writes the box back to the panel.
                RichTextFormatter.InsertTaggedText(notes, label & StringTable.GetString(1410746) & look)
                .RichTextBox_Notes = notes
            End With
            If look = ConstantTable2.ConstantHashValue(2) Then
                ' The upper grid is seeded only on the first pass, from look 1's closed-form
                ' range. Later passes rely on UpdateCoefficients from the end of the previous
                ' pass.
                FillInterpolatedGrid(upperBottom(1), upperTop(1), stepScale(1), upperGrid, upperCounts)
            End If

            ' Both spending values for this look are clamped before either boundary is solved,
            ' since capping may already have rewritten them on the previous pass.
            If alphaSpent(look) < ConstantTable2.ConstantKeyValue(5) Or alphaSpent(look) > ConstantTable2.ConstantKeyValue(0) Then
                alphaSpent(look) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), alphaSpent(look))
                alphaSpent(look) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), alphaSpent(look))
            End If
            If betaSpent(look) < ConstantTable2.ConstantKeyValue(5) Or betaSpent(look) > ConstantTable2.ConstantKeyValue(0) Then
                betaSpent(look) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), betaSpent(look))
                betaSpent(look) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), betaSpent(look))
            End If

            'Upper boundary
            If alphaSpent(look) < spendingLimit Then
                ' Spending below spendingLimit counts as nothing to spend, so the bound is set to
                ' -infinity and no root search runs.
                upperBounds(look) = -infinity
                If upperBounds(look) > boundaryLimit Then
                    upperBounds(look) = boundaryLimit
                    ' A capped bound's spending is the integral of the previous look's grid beyond
                    ' the scaled cap, times sides. The cumulative value and the next look's
                    ' increment are then realigned, as at look 1.
                    alphaSpent(look) = sides * EvaluateKernelIntegral(upperBounds(look) * infoScale(look), upperGrid, upperCounts(look - 1), upperBottom(look - 1), upperTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeAlpha(look) = alphaSpent(look) + cumulativeAlpha(look - 1)
                    If lookCount > look Then
                        alphaSpent(look + 1) = cumulativeAlpha(look + 1) - cumulativeAlpha(look)
                    End If
                End If
                If upperBounds(look) = -infinity Then
                    upperTop(look) = -infinity
                    upperDrift(look) = infinity
                    lowerBottom(look) = infinity
                Else
                    upperTop(look) = upperBounds(look) * infoScale(look)
                    upperDrift(look) = -(upperBounds(look) - drift * infoScale(look))
                    lowerBottom(look) = upperDrift(look) * infoScale(look)
                End If
            ElseIf alphaSpent(look) = ConstantTable2.ConstantKeyValue(0) Then
                ' With alphaSpent at the ConstantKeyValue(0) end, the bound is fixed at
                ' ConstantKeyValue(5) and scaled by stepScale, not infoScale as in the other
                ' branches.
                upperBounds(look) = ConstantTable2.ConstantKeyValue(5)
                upperTop(look) = upperBounds(look) * stepScale(look)
                upperDrift(look) = -(upperBounds(look) - drift * infoScale(look))
                lowerBottom(look) = upperDrift(look) * stepScale(look)
            Else
                ' The one-sided target alphaSpent/sides is passed with the previous grid.
                ' Afterwards upperTop(look) is read as the scaled bound, so this call is relied on
                ' to set it, and dividing by infoScale returns it to the standardized scale.
                RefineRootBracket(upperGrid, upperCounts, look, gridStep, alphaSpent(look) / sides, stepScale(look), upperBottom, upperTop, integrationOrder)
                upperBounds(look) = upperTop(look) / infoScale(look)
                If upperBounds(look) > boundaryLimit Then
                    upperBounds(look) = boundaryLimit
                    alphaSpent(look) = sides * EvaluateKernelIntegral(upperBounds(look) * infoScale(look), upperGrid, upperCounts(look - 1), upperBottom(look - 1), upperTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeAlpha(look) = alphaSpent(look) + cumulativeAlpha(look - 1)
                    If lookCount > look Then
                        alphaSpent(look + 1) = cumulativeAlpha(look + 1) - cumulativeAlpha(look)
                    End If
                End If
                ' Recomputed after the possible cap so that the grid top and the reflected
                ' lower-grid bottom always match the final reported bound.
                upperTop(look) = upperBounds(look) * infoScale(look)
                upperDrift(look) = -(upperBounds(look) - drift * infoScale(look))
                lowerBottom(look) = upperDrift(look) * infoScale(look)
            End If

            If look = ConstantTable2.ConstantHashValue(2) Then
                ' The lower grid is seeded on the first pass from look 1's range. It is done here,
                ' after the upper boundary, but it reads only index 1, so the order does not
                ' change its input.
                FillInterpolatedGrid(lowerBottom(1), lowerTop(1), stepScale(1), lowerGrid, lowerCounts)
            End If

            'Lower boundary
            If betaSpent(look) < spendingLimit Then
                ' Futility mirrors the efficacy logic: nothing to spend gives -infinity, and no
                ' root search runs.
                futilityBounds(look) = -infinity
                If futilityBounds(look) > boundaryLimit Then
                    futilityBounds(look) = boundaryLimit
                    ' The futility bound, when capped, is re-integrated over the lower grid, and
                    ' the beta schedule is realigned the same way as alpha.
                    betaSpent(look) = sides * EvaluateKernelIntegral(futilityBounds(look) * infoScale(look), lowerGrid, lowerCounts(look - 1), lowerBottom(look - 1), lowerTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeBeta(look) = betaSpent(look) + cumulativeBeta(look - 1)
                    If lookCount > look Then
                        betaSpent(look + 1) = cumulativeBeta(look + 1) - cumulativeBeta(look)
                    End If
                End If
                If futilityBounds(look) = -infinity Then
                    lowerTop(look) = -infinity
                    adjustedBounds(look) = infinity
                    upperBottom(look) = infinity
                Else
                    lowerTop(look) = futilityBounds(look) * infoScale(look)
                    adjustedBounds(look) = -futilityBounds(look) + drift * infoScale(look)
                    upperBottom(look) = adjustedBounds(look) * infoScale(look)
                End If
            ElseIf betaSpent(look) = ConstantTable2.ConstantKeyValue(0) Then
                futilityBounds(look) = ConstantTable2.ConstantKeyValue(5)
                lowerTop(look) = futilityBounds(look) * stepScale(look)
                adjustedBounds(look) = -futilityBounds(look) + drift * infoScale(look)
                upperBottom(look) = adjustedBounds(look) * stepScale(look)
            Else
                ' Solves for the futility bound over the previous lower grid. lowerTop(look) is
                ' read back as the scaled bound.
                RefineRootBracket(lowerGrid, lowerCounts, look, gridStep, betaSpent(look) / sides, stepScale(look), lowerBottom, lowerTop, integrationOrder)
                futilityBounds(look) = lowerTop(look) / infoScale(look)
                If futilityBounds(look) > boundaryLimit Then
                    futilityBounds(look) = boundaryLimit
                    betaSpent(look) = sides * EvaluateKernelIntegral(futilityBounds(look) * infoScale(look), lowerGrid, lowerCounts(look - 1), lowerBottom(look - 1), lowerTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeBeta(look) = betaSpent(look) + cumulativeBeta(look - 1)
                    If lookCount > look Then
                        betaSpent(look + 1) = cumulativeBeta(look + 1) - cumulativeBeta(look)
                    End If
                End If
                lowerTop(look) = futilityBounds(look) * infoScale(look)
                adjustedBounds(look) = -futilityBounds(look) + drift * infoScale(look)
                ' Sets the bottom of this look's upper grid from the futility bound, which is why
                ' the upper point count can only be computed after both boundaries.
                upperBottom(look) = adjustedBounds(look) * infoScale(look)
            End If

            ' Counts are computed only once both boundaries are known, because upperBottom(look)
            ' comes from the futility bound and lowerBottom(look) from the efficacy bound.
            upperCounts(look) = CInt(Int((upperTop(look) - upperBottom(look)) / (gridStep * stepScale(look))) + ConstantTable2.ConstantKeyValue(0))
            lowerCounts(look) = CInt(Int((lowerTop(look) - lowerBottom(look)) / (gridStep * stepScale(look))) + ConstantTable2.ConstantKeyValue(0))
            If upperGridMax < upperCounts(look) + 1 Then
                upperGridMax = upperCounts(look) + 1
                ReDim Preserve upperGrid(upperGridMax)
            End If
            If lowerGridMax < lowerCounts(look) + 1 Then
                lowerGridMax = lowerCounts(look) + 1
                ReDim Preserve lowerGrid(lowerGridMax)
            End If
            ' Grids are rebuilt only for a following look. On the last look nothing would read
            ' them.
            If look <> lookCount Then
                UpdateCoefficients(upperBottom, upperTop, look, stepScale(look), gridStep, upperGrid, upperCounts)
            End If
            If look <> lookCount Then
                UpdateCoefficients(lowerBottom, lowerTop, look, stepScale(look), gridStep, lowerGrid, lowerCounts)
            End If
            look = look + 1
        Loop
    End Sub

    ''' <summary>
    ''' Solves only the lower boundary from beta spending. upperBounds is read as input at every
    ''' look to set the grid bottom, and is not solved or capped here. Alpha arrays go to
    ''' ComputeStageIncrements but are not otherwise read. The futility bounds are kept in a local
    ''' array, so only adjustedBounds and the beta arrays carry results back.
    ''' </summary>
    Public Sub ComputeReverseProfile(ByRef lookCount As Integer, ByRef alphaSpendingType As Integer, ByRef alphaSpendingOptions() As Integer, ByRef betaSpendingType As Integer, ByRef betaSpendingOptions() As Integer, ByRef alphaSpendingParameter As Double, ByRef betaSpendingParameter As Double, ByRef lookTimes() As Double, ByRef informationTimes() As Double, ByRef sides As Double, ByRef pointCount As Integer, ByRef designType As Integer, ByRef alphaLevel As Double, ByRef alphaValues() As Double, ByRef alphaValueCount As Integer, ByRef betaLevel As Double, ByRef betaValues() As Double, ByRef boundaryLimit As Double, ByRef cumulativeAlpha() As Double, ByRef cumulativeBeta() As Double, ByRef alphaSpent() As Double, ByRef betaSpent() As Double, ByRef adjustedBounds() As Double, ByRef upperBounds() As Double, ByRef drift As Double, ByRef reservedValue As Double, ByRef integrationOrder As Integer, ByRef spendingLimit As Double, ByRef panel As PASS_2025.PanelFrm)
        Dim label As String
        Dim notes As RichTextBox
        Dim look As Integer
        Dim lastLook As Integer
        Dim gridStep As Double
        ' A single grid is used, with the same growth rule as the two grids in
        ' ComputeBendingProfile.
        Dim gridMax As Integer = ConstantTable2.ConstantHashValue(149)
        gridStep = ConstantTable2.ConstantKeyValue(55)
        Dim stepScale(lookCount) As Double
        Dim infoScale(lookCount) As Double
        Dim grid(gridMax) As Double
        ' gridBottom comes from the caller's upper bound reflected through drift, and gridTop from
        ' the local lower bound. shiftedTop holds the scaled reflection of the lower bound, but
        ' only the grid ends are passed on to the helpers.
        Dim shiftedTop(lookCount) As Double
        Dim gridBottom(lookCount) As Double
        Dim gridTop(lookCount) As Double
        Dim shiftedUpper(lookCount) As Double
        Dim lowerBounds(lookCount) As Double
        Dim gridCounts(lookCount) As Integer
        Dim infinity As Double = ConstantTable2.ConstantKeyValue(27)

        If boundaryLimit <= ConstantTable2.ConstantKeyValue(5) Then
            boundaryLimit = -infinity
        End If

        ComputeStageIncrements(designType, alphaLevel, alphaValues, alphaValueCount, betaLevel, betaValues, lookCount, alphaSpendingType, alphaSpendingOptions, betaSpendingType, betaSpendingOptions, pointCount, alphaSpendingParameter, betaSpendingParameter, sides, lookTimes, cumulativeAlpha, cumulativeBeta, alphaSpent, betaSpent, spendingLimit)
        ComputeSqrtFactors(lookCount, informationTimes, stepScale, infoScale)

        ' An input upper bound of -infinity makes the grid bottom +infinity, so no arithmetic is
        ' done on infinity.
        If upperBounds(1) = -infinity Then
            shiftedUpper(1) = infinity
            gridBottom(1) = infinity
        Else
            shiftedUpper(1) = -(upperBounds(1) - drift * infoScale(1))
            gridBottom(1) = shiftedUpper(1) * stepScale(1)
        End If

        ' Clamped so the three branches below are exclusive, as in ComputeBendingProfile.
        If betaSpent(1) < ConstantTable2.ConstantKeyValue(5) Or betaSpent(1) > ConstantTable2.ConstantKeyValue(0) Then
            betaSpent(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), betaSpent(1))
            betaSpent(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), betaSpent(1))
        End If
        If betaSpent(1) = ConstantTable2.ConstantKeyValue(5) Then
            lowerBounds(1) = -infinity
            If lowerBounds(1) > boundaryLimit Then
                lowerBounds(1) = boundaryLimit
                betaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(lowerBounds(1)))
                cumulativeBeta(1) = betaSpent(1)
                If lookCount > 1 Then
                    betaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeBeta(ConstantTable2.ConstantHashValue(2)) - cumulativeBeta(1)
                End If
            End If
        ElseIf betaSpent(1) = ConstantTable2.ConstantKeyValue(0) Then
            lowerBounds(1) = ConstantTable2.ConstantKeyValue(5)
        Else
            ' First-look lower bound from the normal quantile of the remaining mass after
            ' splitting betaSpent over sides.
            lowerBounds(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - betaSpent(1) / sides)
            If lowerBounds(1) > boundaryLimit Then
                lowerBounds(1) = boundaryLimit
                betaSpent(1) = sides * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(lowerBounds(1)))
                cumulativeBeta(1) = betaSpent(1)
                If lookCount > 1 Then
                    betaSpent(ConstantTable2.ConstantHashValue(2)) = cumulativeBeta(ConstantTable2.ConstantHashValue(2)) - cumulativeBeta(1)
                End If
            End If
        End If
        If lowerBounds(1) = -infinity Then
            gridTop(1) = -infinity
            adjustedBounds(1) = infinity
            shiftedTop(1) = infinity
        Else
            gridTop(1) = lowerBounds(1) * stepScale(1)
            ' adjustedBounds(1) is the lower bound reflected through drift, and it is the caller's
            ' only view of the futility bound. For example, a bound of 0.5 with drift 3 and
            ' infoScale 0.8 gives 1.9.
            adjustedBounds(1) = -lowerBounds(1) + drift * infoScale(1)
            shiftedTop(1) = adjustedBounds(1) * stepScale(1)
        End If

        ' The same point-count rule as in ComputeBendingProfile, applied to the single grid.
        gridCounts(1) = CInt(Int((gridTop(1) - gridBottom(1)) / (gridStep * stepScale(1))) + ConstantTable2.ConstantKeyValue(0))
        If gridMax < gridCounts(1) + 1 Then
            gridMax = gridCounts(1) + 1
            ReDim Preserve grid(gridMax)
        End If

        lastLook = lookCount
        look = ConstantTable2.ConstantHashValue(2)
        Do While look <= lastLook
            With panel
                notes = .RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(notes, label & StringTable.GetString(1416543) & look)
                .RichTextBox_Notes = notes
            End With
            ' The grid bottom for this look is set from the caller's upper bound before the lower
            ' bound is solved, and it is used in this look's point count.
            If upperBounds(look) = -infinity Then
                shiftedUpper(look) = infinity
                gridBottom(look) = infinity
            Else
                shiftedUpper(look) = -(upperBounds(look) - drift * infoScale(look))
                gridBottom(look) = shiftedUpper(look) * infoScale(look)
            End If
            If look = ConstantTable2.ConstantHashValue(2) Then
                ' Seeds the grid from look 1's range on the first pass only. Later passes use the
                ' grid rebuilt by UpdateCoefficients.
                FillInterpolatedGrid(gridBottom(1), gridTop(1), stepScale(1), grid, gridCounts)
            End If

            ' Spending below spendingLimit means no root search, and the bound is -infinity.
            If betaSpent(look) < spendingLimit Then
                lowerBounds(look) = -infinity
                If lowerBounds(look) > boundaryLimit Then
                    lowerBounds(look) = boundaryLimit
                    ' A capped bound's spending is recomputed by integrating the previous grid.
                    ' The cumulative beta and the next look's increment are then realigned so the
                    ' schedule total is kept.
                    betaSpent(look) = sides * EvaluateKernelIntegral(lowerBounds(look) * infoScale(look), grid, gridCounts(look - 1), gridBottom(look - 1), gridTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeBeta(look) = betaSpent(look) + cumulativeBeta(look - 1)
                    If lookCount > look Then
                        betaSpent(look + 1) = cumulativeBeta(look + 1) - cumulativeBeta(look)
                    End If
                End If
                If lowerBounds(look) = -infinity Then
                    gridTop(look) = -infinity
                    adjustedBounds(look) = infinity
                    shiftedTop(look) = infinity
                Else
                    gridTop(look) = lowerBounds(look) * infoScale(look)
                    adjustedBounds(look) = -lowerBounds(look) + drift * infoScale(look)
                    shiftedTop(look) = adjustedBounds(look) * infoScale(look)
                End If
            ElseIf betaSpent(look) = ConstantTable2.ConstantKeyValue(0) Then
                lowerBounds(look) = ConstantTable2.ConstantKeyValue(5)
                gridTop(look) = lowerBounds(look) * stepScale(look)
                adjustedBounds(look) = -lowerBounds(look) + drift * infoScale(look)
                shiftedTop(look) = adjustedBounds(look) * stepScale(look)
            Else
                ' RefineRootBracket is relied on to set gridTop(look) for the one-sided target
                ' betaSpent/sides. That value, divided by infoScale, gives the lower bound.
                RefineRootBracket(grid, gridCounts, look, gridStep, betaSpent(look) / sides, stepScale(look), gridBottom, gridTop, integrationOrder)
                lowerBounds(look) = gridTop(look) / infoScale(look)
                If lowerBounds(look) > boundaryLimit Then
                    lowerBounds(look) = boundaryLimit
                    betaSpent(look) = sides * EvaluateKernelIntegral(lowerBounds(look) * infoScale(look), grid, gridCounts(look - 1), gridBottom(look - 1), gridTop(look - 1), gridStep, stepScale(look), integrationOrder)
                    cumulativeBeta(look) = betaSpent(look) + cumulativeBeta(look - 1)
                    If lookCount > look Then
                        betaSpent(look + 1) = cumulativeBeta(look + 1) - cumulativeBeta(look)
                    End If
                End If
                ' Recomputed after the possible cap so that gridTop and adjustedBounds reflect the
                ' final bound.
                gridTop(look) = lowerBounds(look) * infoScale(look)
                adjustedBounds(look) = -lowerBounds(look) + drift * infoScale(look)
                shiftedTop(look) = adjustedBounds(look) * infoScale(look)
            End If

            ' The point count uses this look's gridBottom from the caller's upper bound and its
            ' gridTop from the solved lower bound.
            gridCounts(look) = CInt(Int((gridTop(look) - gridBottom(look)) / (gridStep * stepScale(look))) + ConstantTable2.ConstantKeyValue(0))
            If gridMax < gridCounts(look) + 1 Then
                gridMax = gridCounts(look) + 1
                ReDim Preserve grid(gridMax)
            End If
            ' The grid is rebuilt only when another look follows.
            If look <> lookCount Then
                UpdateCoefficients(gridBottom, gridTop, look, stepScale(look), gridStep, grid, gridCounts)
            End If
            look = look + 1
        Loop
    End Sub

End Module
