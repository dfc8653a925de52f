' Computes group-sequential stopping bounds look by look from a spending schedule, plus a few
' small statistics helpers. ComputeAlphaSpendingBounds and ComputeSeriesLimits first turn the
' schedule into per-look increments (ComputeWindowedValues or ComputeSeriesDifferences) and
' square-root information factors (ComputeSqrtFactors). They then set look 1 in closed form from
' the normal quantile. Each later look is solved against a shared GridValues and GridCounts buffer
' that FillInterpolatedGrid seeds and UpdateCoefficients advances. Because each look reads the
' grid and scaled limits left by the look before, looks must be processed in order.
' GuardDegenerate, ResetStatistics, AccumulateWeightedSums and ComputeControlLimits are
' independent helpers for sums of powers and t-based control limits.
Partial Module BoundaryCalculator

    ''' <summary>
    ''' Fills TimeValues, CumAlpha, TimeIncrements, AlphaIncrements and ShiftedBounds for looks 1 to
    ''' NLooks, all of which must be sized to at least NLooks + 1. MaxBound is rewritten in place
    ''' when it is at or below ConstantKeyValue(5). When a bound is capped, the spending it did not
    ''' use is moved onto the next look.
    ''' </summary>
    Public Sub ComputeAlphaSpendingBounds(ByRef NLooks As Integer, ByRef NSkipped As Integer, ByRef SkipLooks() As Integer, ByRef FinalTime As Double, ByRef Gamma As Double, ByRef InfoTimes() As Double, ByRef Information() As Double, ByRef Alpha As Double, ByRef NFixed As Integer, ByRef SidesOption As Integer, ByRef PowerValue As Double, ByRef WeightValues() As Double, ByRef SpendType As Integer, ByRef SpendParam As Double, ByRef SpendTimes() As Double, ByRef MaxBound As Double, ByRef TimeValues() As Double, ByRef CumAlpha() As Double, ByRef TimeIncrements() As Double, ByRef AlphaIncrements() As Double, ByRef ShiftedBounds() As Double, ByRef PriorBounds() As Double, ByRef Drift As Double, ByRef Tolerance As Double, ByRef IntegrationCount As Integer, ByRef MinIncrement As Double, ByRef Notes As PASS_2025.PanelFrm)

        Dim Z As String
        Dim LargeValue, StepSize As Double
        Dim GridValues(), ShiftedScaled(), LowerScaled(), UpperScaled(), NewLower(), UpperBound() As Double
        Dim GridCounts() As Integer
        Dim Look, GridMax, InRange As Integer
        Dim SqrtInfo(), SqrtIncrement() As Double

        ' GridMax starts from a table constant and only grows, through ReDim Preserve, whenever a
        ' look needs more grid points than are currently allocated.
        GridMax = ConstantTable2.ConstantHashValue(149)
        StepSize = ConstantTable2.ConstantKeyValue(55)
        SqrtInfo = New Double(NLooks) {}
        SqrtIncrement = New Double(NLooks) {}
        GridValues = New Double(GridMax) {}
        ShiftedScaled = New Double(NLooks) {}
        LowerScaled = New Double(NLooks) {}
        UpperScaled = New Double(NLooks) {}
        NewLower = New Double(NLooks) {}
        UpperBound = New Double(NLooks) {}
        GridCounts = New Integer(NLooks) {}
        LargeValue = ConstantTable2.ConstantKeyValue(27)

        ' A non-positive MaxBound means no cap, and it is replaced by -LargeValue, which is the
        ' same sentinel used below for an absent bound.
        If MaxBound <= ConstantTable2.ConstantKeyValue(5) Then
            MaxBound = -LargeValue
        End If

        ' Both calls must run before any bound is solved, because every branch below reads
        ' AlphaIncrements, CumAlpha and the two square-root factor arrays.
        ComputeWindowedValues(SidesOption, PowerValue, WeightValues, SpendType, SpendParam, SpendTimes, NLooks, NSkipped, SkipLooks, NFixed, FinalTime, Gamma, Alpha, InfoTimes, TimeValues, CumAlpha, TimeIncrements, AlphaIncrements, MinIncrement)
        ComputeSqrtFactors(NLooks, Information, SqrtInfo, SqrtIncrement)

        ' A prior bound equal to -LargeValue means there is no lower limit, so the reflected limit
        ' is pushed to +LargeValue.
        If PriorBounds(1) = -LargeValue Then
            NewLower(1) = LargeValue
            LowerScaled(1) = LargeValue
        Else
            ' Reflects the prior bound and shifts it by the drift. For example, PriorBounds 2,
            ' Drift 1 and SqrtIncrement 0.5 give -(2 - 0.5) = -1.5 before scaling by SqrtInfo(1).
            NewLower(1) = -(PriorBounds(1) - Drift * SqrtIncrement(1))
            LowerScaled(1) = NewLower(1) * SqrtInfo(1)
        End If

        ' Out-of-range increments are pulled back between ConstantKeyValue(5) and
        ' ConstantKeyValue(0): the value is first limited above, then below.
        If AlphaIncrements(1) < ConstantTable2.ConstantKeyValue(5) Or AlphaIncrements(1) > ConstantTable2.ConstantKeyValue(0) Then
            InRange = 0
        Else
            InRange = 1
        End If
        If InRange = 0 Then
            AlphaIncrements(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), AlphaIncrements(1))
            AlphaIncrements(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), AlphaIncrements(1))
        End If

        ' An increment equal to ConstantKeyValue(5) spends nothing at this look, so the bound
        ' starts at the -LargeValue sentinel.
        If AlphaIncrements(1) = ConstantTable2.ConstantKeyValue(5) Then
            UpperBound(1) = -LargeValue
            If UpperBound(1) > MaxBound Then
                UpperBound(1) = MaxBound
                ' When the bound is capped, the increment is recomputed as Alpha times the upper
                ' normal tail beyond the capped bound. CumAlpha(1) is then reset to that actually
                ' spent amount.
                AlphaIncrements(1) = Alpha * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(UpperBound(1)))
                CumAlpha(1) = AlphaIncrements(1)
                If NLooks > 1 Then
                    ' Look 2's increment is re-derived from its cumulative target, so any spending
                    ' left unused at look 1 carries forward instead of being lost.
                    AlphaIncrements(ConstantTable2.ConstantHashValue(2)) = CumAlpha(ConstantTable2.ConstantHashValue(2)) - CumAlpha(1)
                End If
            End If
        ElseIf AlphaIncrements(1) = ConstantTable2.ConstantKeyValue(0) Then
            ' An increment equal to ConstantKeyValue(0) takes the bound straight from a constant
            ' rather than from the quantile.
            UpperBound(1) = ConstantTable2.ConstantKeyValue(5)
        Else
            ' Look 1 has no earlier looks, so its bound is the normal quantile at
            ' ConstantKeyValue(0) minus the spent fraction of Alpha.
            UpperBound(1) = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - AlphaIncrements(1) / Alpha)
            If UpperBound(1) > MaxBound Then
                UpperBound(1) = MaxBound
                AlphaIncrements(1) = Alpha * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(UpperBound(1)))
                CumAlpha(1) = AlphaIncrements(1)
                If NLooks > 1 Then
                    AlphaIncrements(ConstantTable2.ConstantHashValue(2)) = CumAlpha(ConstantTable2.ConstantHashValue(2)) - CumAlpha(1)
                End If
            End If
        End If

        ' A sentinel bound gives sentinel scaled and shifted values, so that later grid arithmetic
        ' does not multiply LargeValue by the factors.
        If UpperBound(1) = -LargeValue Then
            UpperScaled(1) = -LargeValue
            ShiftedBounds(1) = LargeValue
            ShiftedScaled(1) = LargeValue
        Else
            UpperScaled(1) = UpperBound(1) * SqrtInfo(1)
            ' Shifts the mirrored bound by the drift. For example, UpperBound 2.5, Drift 1 and
            ' SqrtIncrement 0.5 give ShiftedBounds -2.0.
            ShiftedBounds(1) = -UpperBound(1) + Drift * SqrtIncrement(1)
            ShiftedScaled(1) = ShiftedBounds(1) * SqrtInfo(1)
        End If

        ' Counts grid steps across the scaled interval. For example, a width of 3 over StepSize
        ' times SqrtInfo of 0.5 gives Int(6) = 6, plus ConstantKeyValue(0).
        GridCounts(1) = CInt(Int((UpperScaled(1) - LowerScaled(1)) / (StepSize * SqrtInfo(1))) + ConstantTable2.ConstantKeyValue(0))
        ' Keeps GridValues at least one slot longer than the largest count seen so far. Preserve
        ' keeps earlier entries intact.
        If GridMax < GridCounts(1) + 1 Then
            GridMax = GridCounts(1) + 1
            ReDim Preserve GridValues(GridMax)
        End If

        ' Each pass reads GridCounts, LowerScaled and UpperScaled of Look - 1, so looks must go in
        ' increasing order. A progress note is written for each look.
        For Look = ConstantTable2.ConstantHashValue(2) To NLooks
            RichTextFormatter.InsertTaggedText(Notes.RichTextBox_Notes, Z & StringTable.GetString(1440878) & CStr(Look))

            ' Same reflection as at look 1, but here the lower limit is scaled by SqrtIncrement
            ' rather than SqrtInfo.
            If PriorBounds(Look) = -LargeValue Then
                NewLower(Look) = LargeValue
                LowerScaled(Look) = LargeValue
            Else
                NewLower(Look) = -(PriorBounds(Look) - Drift * SqrtIncrement(Look))
                LowerScaled(Look) = NewLower(Look) * SqrtIncrement(Look)
            End If

            ' The grid is seeded once from look 1's scaled limits. Every later look relies on
            ' UpdateCoefficients having advanced it.
            If Look = ConstantTable2.ConstantHashValue(2) Then
                FillInterpolatedGrid(LowerScaled(1), UpperScaled(1), SqrtInfo(1), GridValues, GridCounts)
            End If

            ' Increments below MinIncrement are treated as spending nothing, so the bound is the
            ' sentinel unless MaxBound caps it.
            If AlphaIncrements(Look) < MinIncrement Then
                UpperBound(Look) = -LargeValue
                If UpperBound(Look) > MaxBound Then
                    UpperBound(Look) = MaxBound
                    ' After a cap, the kernel integral over the previous look's grid at the scaled
                    ' capped bound, times Alpha, becomes the increment actually spent.
                    AlphaIncrements(Look) = Alpha * EvaluateKernelIntegral(UpperBound(Look) * SqrtIncrement(Look), GridValues, GridCounts(Look - 1), LowerScaled(Look - 1), UpperScaled(Look - 1), StepSize, SqrtInfo(Look), IntegrationCount)
                    CumAlpha(Look) = AlphaIncrements(Look) + CumAlpha(Look - 1)
                    If NLooks > Look Then
                        ' Gives the next look the remainder up to its cumulative target, so
                        ' spending lost to the cap moves forward. This is skipped at the final
                        ' look.
                        AlphaIncrements(Look + 1) = CumAlpha(Look + 1) - CumAlpha(Look)
                    End If
                End If
                If UpperBound(Look) = -LargeValue Then
                    UpperScaled(Look) = -LargeValue
                    ShiftedBounds(Look) = LargeValue
                    ShiftedScaled(Look) = LargeValue
                Else
                    UpperScaled(Look) = UpperBound(Look) * SqrtIncrement(Look)
                    ShiftedBounds(Look) = -UpperBound(Look) + Drift * SqrtIncrement(Look)
                    ShiftedScaled(Look) = ShiftedBounds(Look) * SqrtIncrement(Look)
                End If
            ElseIf AlphaIncrements(Look) = ConstantTable2.ConstantKeyValue(0) Then
                UpperBound(Look) = ConstantTable2.ConstantKeyValue(5)
                UpperScaled(Look) = UpperBound(Look) * SqrtInfo(Look)
                ShiftedBounds(Look) = -UpperBound(Look) + Drift * SqrtIncrement(Look)
                ShiftedScaled(Look) = ShiftedBounds(Look) * SqrtInfo(Look)
            Else
                ' Finds the scaled bound whose integral over the previous grid matches
                ' AlphaIncrements(Look) / Alpha, and leaves it in UpperScaled(Look).
                RefineRootBracket(GridValues, GridCounts, Look, StepSize, AlphaIncrements(Look) / Alpha, SqrtInfo(Look), LowerScaled, UpperScaled, IntegrationCount)
                ' Converts the scaled result back to the bound's own scale before the MaxBound cap
                ' is checked.
                UpperBound(Look) = UpperScaled(Look) / SqrtIncrement(Look)
                If UpperBound(Look) > MaxBound Then
                    UpperBound(Look) = MaxBound
                    AlphaIncrements(Look) = Alpha * EvaluateKernelIntegral(UpperBound(Look) * SqrtIncrement(Look), GridValues, GridCounts(Look - 1), LowerScaled(Look - 1), UpperScaled(Look - 1), StepSize, SqrtInfo(Look), IntegrationCount)
                    CumAlpha(Look) = AlphaIncrements(Look) + CumAlpha(Look - 1)
                    If NLooks > Look Then
                        AlphaIncrements(Look + 1) = CumAlpha(Look + 1) - CumAlpha(Look)
                    End If
                End If
                UpperScaled(Look) = UpperBound(Look) * SqrtIncrement(Look)
                ShiftedBounds(Look) = -UpperBound(Look) + Drift * SqrtIncrement(Look)
                ShiftedScaled(Look) = ShiftedBounds(Look) * SqrtIncrement(Look)
            End If

            ' Same grid-size rule as look 1. The new count is needed by the next look's integral
            ' and by UpdateCoefficients.
            GridCounts(Look) = CInt(Int((UpperScaled(Look) - LowerScaled(Look)) / (StepSize * SqrtInfo(Look))) + ConstantTable2.ConstantKeyValue(0))
            If GridMax < GridCounts(Look) + 1 Then
                GridMax = GridCounts(Look) + 1
                ReDim Preserve GridValues(GridMax)
            End If

            ' The final look has no successor, so the grid is not advanced after it.
            If Look <> NLooks Then
                UpdateCoefficients(LowerScaled, UpperScaled, Look, SqrtInfo(Look), StepSize, GridValues, GridCounts)
            End If
        Next Look

    End Sub

    ''' <summary>
    ''' Produces cumulative and incremental spending per look from ComputeSpentFraction. It then
    ''' applies skipped looks and the NFixed override, keeping every increment between
    ''' ConstantKeyValue(5) and ConstantKeyValue(0), or at ConstantKeyValue(5) when it falls below
    ''' MinIncrement.
    ''' </summary>
    Public Sub ComputeWindowedValues(ByRef SidesOption As Integer, ByRef PowerValue As Double, ByRef WeightValues() As Double, ByRef SpendType As Integer, ByRef SpendParam As Double, ByRef SpendTimes() As Double, ByRef NLooks As Integer, ByRef NSkipped As Integer, ByRef SkipLooks() As Integer, ByRef NFixed As Integer, ByRef FinalTime As Double, ByRef Gamma As Double, ByRef Alpha As Double, ByRef InfoTimes() As Double, ByRef TimeValues() As Double, ByRef CumAlpha() As Double, ByRef TimeIncrements() As Double, ByRef AlphaIncrements() As Double, ByRef MinIncrement As Double)

        Dim i, j, Skipped, InRange As Integer

        ' All looks before the last take ConstantKeyValue(5) as their time value, and only the
        ' last takes FinalTime. The increments are the differences between consecutive time
        ' values, clamped the same way as the alpha increments.
        For i = 1 To NLooks
            If i < NLooks Then
                TimeValues(i) = ConstantTable2.ConstantKeyValue(5)
            Else
                TimeValues(i) = FinalTime
            End If
            If i = 1 Then
                TimeIncrements(i) = TimeValues(1)
            Else
                TimeIncrements(i) = TimeValues(i) - TimeValues(i - 1)
            End If
            If TimeIncrements(i) < ConstantTable2.ConstantKeyValue(5) Or TimeIncrements(i) > ConstantTable2.ConstantKeyValue(0) Then
                InRange = 0
            Else
                InRange = 1
            End If
            If InRange = 0 Then
                TimeIncrements(i) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), TimeIncrements(i))
                TimeIncrements(i) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), TimeIncrements(i))
            End If
            If TimeIncrements(i) < MinIncrement Then
                TimeIncrements(i) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next i

        ' Skipped is only reset when NSkipped is positive. Otherwise it keeps its default and the
        ' spent fraction is always computed and scaled by Alpha.
        For i = 1 To NLooks
            If NSkipped > ConstantTable2.ConstantHashValue(0) Then
                Skipped = ConstantTable2.ConstantHashValue(0)
                For j = 1 To NSkipped
                    If i = SkipLooks(j) Then
                        Skipped = 1
                        Exit For
                    End If
                Next j
                ' A skipped look repeats the previous cumulative value, so its increment becomes
                ' zero before clamping. A skipped look 1 starts from ConstantKeyValue(5) instead.
                If Skipped = 1 Then
                    If i > 1 Then
                        CumAlpha(i) = CumAlpha(i - 1)
                    Else
                        CumAlpha(i) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Else
                    CumAlpha(i) = ComputeSpentFraction(SpendType, Alpha, Gamma, InfoTimes(i), SpendParam, SpendTimes(i))
                End If
            Else
                CumAlpha(i) = ComputeSpentFraction(SpendType, Alpha, Gamma, InfoTimes(i), SpendParam, SpendTimes(i))
            End If
            ' A copied value is already scaled by Alpha, so only computed fractions, and a skipped
            ' look 1, are multiplied here.
            If Skipped <> 1 Or i = 1 Then
                CumAlpha(i) = Alpha * CumAlpha(i)
            End If
            If i = 1 Then
                AlphaIncrements(i) = CumAlpha(1)
            Else
                AlphaIncrements(i) = CumAlpha(i) - CumAlpha(i - 1)
            End If
            If AlphaIncrements(i) < ConstantTable2.ConstantKeyValue(5) Or AlphaIncrements(i) > ConstantTable2.ConstantKeyValue(0) Then
                InRange = 0
            Else
                InRange = 1
            End If
            If InRange = 0 Then
                AlphaIncrements(i) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), AlphaIncrements(i))
                AlphaIncrements(i) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), AlphaIncrements(i))
            End If
            ' Tiny increments are zeroed to ConstantKeyValue(5). This lets
            ' ComputeAlphaSpendingBounds route them to its no-spending branch.
            If AlphaIncrements(i) < MinIncrement Then
                AlphaIncrements(i) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next i

        ' Overrides the first NFixed cumulative values with ConstantKeyValue(5) times Alpha, then
        ' recomputes every increment. For example, with NFixed 2 and NLooks 4, look 3's increment
        ' is measured from the overridden CumAlpha(2).
        If NFixed > ConstantTable2.ConstantHashValue(0) Then
            For i = 1 To NLooks
                If i <= NFixed Then
                    CumAlpha(i) = ConstantTable2.ConstantKeyValue(5)
                    CumAlpha(i) = Alpha * CumAlpha(i)
                End If
                If i = 1 Then
                    AlphaIncrements(i) = CumAlpha(1)
                Else
                    AlphaIncrements(i) = CumAlpha(i) - CumAlpha(i - 1)
                End If
                If AlphaIncrements(i) < ConstantTable2.ConstantKeyValue(5) Or AlphaIncrements(i) > ConstantTable2.ConstantKeyValue(0) Then
                    InRange = 0
                Else
                    InRange = 1
                End If
                If InRange = 0 Then
                    AlphaIncrements(i) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), AlphaIncrements(i))
                    AlphaIncrements(i) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), AlphaIncrements(i))
                End If
                If AlphaIncrements(i) < MinIncrement Then
                    AlphaIncrements(i) = ConstantTable2.ConstantKeyValue(5)
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' The drift-free counterpart of ComputeAlphaSpendingBounds: it solves the upper Bounds look by look
    ''' from the increments of ComputeSeriesDifferences, each divided by Beta (RunSolverPass passes the
    ''' number of sides there), capped by LowerLimit, and the opposite bound mirrors Bounds unless Beta
    ''' equals ConstantKeyValue(0).
    ''' </summary>
    Public Sub ComputeSeriesLimits(ByRef NLooks As Integer, ByRef FinalTime As Double, ByRef SpendTimes() As Double, ByRef Information() As Double, ByRef Beta As Double, ByRef SpendType As Integer, ByRef SpendParam As Double, ByRef InfoTimes() As Double, ByRef LowerLimit As Double, ByRef CumBeta() As Double, ByRef BetaIncrements() As Double, ByRef OppositeBounds() As Double, ByRef Bounds() As Double, ByRef IntegrationCount As Integer, ByRef MinIncrement As Double, ByRef Notes As PASS_2025.PanelFrm)

        Dim Z As String
        Dim Look, GridMax, InRange As Integer
        Dim LargeValue, StepSize As Double
        Dim SqrtInfo(), SqrtIncrement(), GridValues(), LowerScaled(), UpperScaled() As Double
        Dim GridCounts() As Integer

        GridMax = ConstantTable2.ConstantHashValue(149)
        StepSize = ConstantTable2.ConstantKeyValue(55)
        SqrtInfo = New Double(NLooks) {}
        SqrtIncrement = New Double(NLooks) {}
        GridValues = New Double(GridMax) {}
        LowerScaled = New Double(NLooks) {}
        UpperScaled = New Double(NLooks) {}
        GridCounts = New Integer(NLooks) {}
        LargeValue = ConstantTable2.ConstantKeyValue(27)

        ' As in ComputeAlphaSpendingBounds, a non-positive LowerLimit is turned into the
        ' -LargeValue sentinel, meaning no cap.
        If LowerLimit <= ConstantTable2.ConstantKeyValue(5) Then
            LowerLimit = -LargeValue
        End If

        ' CumBeta is passed as the cumulative array, so it receives the per-look time values
        ' rather than a spending function of Beta.
        ComputeSeriesDifferences(SpendType, SpendParam, NLooks, FinalTime, Beta, SpendTimes, CumBeta, BetaIncrements, MinIncrement)
        ComputeSqrtFactors(NLooks, Information, SqrtInfo, SqrtIncrement)

        If BetaIncrements(1) < ConstantTable2.ConstantKeyValue(5) Or BetaIncrements(1) > ConstantTable2.ConstantKeyValue(0) Then
            InRange = 0
        Else
            InRange = 1
        End If
        If InRange = 0 Then
            BetaIncrements(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), BetaIncrements(1))
            BetaIncrements(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), BetaIncrements(1))
        End If

        ' A zero increment starts from the sentinel. LowerLimit then caps it, and the spent amount
        ' is recomputed from the normal tail, with the remainder moved to look 2.
        If BetaIncrements(1) = ConstantTable2.ConstantKeyValue(5) Then
            Bounds(1) = -LargeValue
            If Bounds(1) > LowerLimit Then
                Bounds(1) = LowerLimit
                BetaIncrements(1) = Beta * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Bounds(1)))
                CumBeta(1) = BetaIncrements(1)
                If NLooks > 1 Then
                    BetaIncrements(ConstantTable2.ConstantHashValue(2)) = CumBeta(ConstantTable2.ConstantHashValue(2)) - CumBeta(1)
                End If
            End If
            UpperScaled(1) = Bounds(1) * SqrtInfo(1)
        ElseIf BetaIncrements(1) = ConstantTable2.ConstantKeyValue(0) Then
            Bounds(1) = ConstantTable2.ConstantKeyValue(5)
            UpperScaled(1) = Bounds(1) * SqrtInfo(1)
        Else
            ' Uses StandardNormalQuantile here, whereas the alpha routine uses the
            ' capped-tolerance variant for look 1.
            Bounds(1) = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - BetaIncrements(1) / Beta)
            If Bounds(1) > LowerLimit Then
                Bounds(1) = LowerLimit
                BetaIncrements(1) = Beta * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Bounds(1)))
                CumBeta(1) = BetaIncrements(1)
                If NLooks > 1 Then
                    BetaIncrements(ConstantTable2.ConstantHashValue(2)) = CumBeta(ConstantTable2.ConstantHashValue(2)) - CumBeta(1)
                End If
            End If
            UpperScaled(1) = Bounds(1) * SqrtInfo(1)
        End If

        ' When Beta equals ConstantKeyValue(0), the opposite side is given the +LargeValue
        ' sentinel instead of mirroring the bound.
        If Beta = ConstantTable2.ConstantKeyValue(0) Then
            OppositeBounds(1) = LargeValue
            LowerScaled(1) = OppositeBounds(1) * SqrtInfo(1)
        Else
            ' The symmetric case reuses the already scaled upper value, so both limits share the
            ' same scaling.
            OppositeBounds(1) = -Bounds(1)
            LowerScaled(1) = -UpperScaled(1)
        End If

        GridCounts(1) = CInt(Int((UpperScaled(1) - LowerScaled(1)) / (StepSize * SqrtInfo(1))) + ConstantTable2.ConstantKeyValue(0))
        If GridMax < GridCounts(1) + 1 Then
            GridMax = GridCounts(1) + 1
            ReDim Preserve GridValues(GridMax)
        End If

        For Look = ConstantTable2.ConstantHashValue(2) To NLooks
            RichTextFormatter.InsertTaggedText(Notes.RichTextBox_Notes, Z & StringTable.GetString(1439917) & CStr(Look))

            ' Seeds the shared grid once from look 1's limits before any later look integrates
            ' over it.
            If Look = ConstantTable2.ConstantHashValue(2) Then
                FillInterpolatedGrid(LowerScaled(1), UpperScaled(1), SqrtInfo(1), GridValues, GridCounts)
            End If

            If BetaIncrements(Look) < ConstantTable2.ConstantKeyValue(5) Or BetaIncrements(Look) > ConstantTable2.ConstantKeyValue(0) Then
                InRange = 0
            Else
                InRange = 1
            End If
            If InRange = 0 Then
                BetaIncrements(Look) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), BetaIncrements(Look))
                BetaIncrements(Look) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), BetaIncrements(Look))
            End If

            ' Below MinIncrement the bound starts at the sentinel. A cap by LowerLimit recomputes
            ' the spent amount from the kernel integral over the previous look's grid.
            If BetaIncrements(Look) < MinIncrement Then
                Bounds(Look) = -LargeValue
                If Bounds(Look) > LowerLimit Then
                    Bounds(Look) = LowerLimit
                    BetaIncrements(Look) = Beta * EvaluateKernelIntegral(Bounds(Look) * SqrtIncrement(Look), GridValues, GridCounts(Look - 1), LowerScaled(Look - 1), UpperScaled(Look - 1), StepSize, SqrtInfo(Look), IntegrationCount)
                    CumBeta(Look) = BetaIncrements(Look) + CumBeta(Look - 1)
                    If NLooks > Look Then
                        BetaIncrements(Look + 1) = CumBeta(Look + 1) - CumBeta(Look)
                    End If
                End If
                UpperScaled(Look) = Bounds(Look) * SqrtIncrement(Look)
            ElseIf BetaIncrements(Look) = ConstantTable2.ConstantKeyValue(0) Then
                Bounds(Look) = ConstantTable2.ConstantKeyValue(5)
                UpperScaled(Look) = Bounds(Look) * SqrtInfo(Look)
            Else
                ' Solves for the scaled bound matching the fraction BetaIncrements(Look) / Beta,
                ' then divides by SqrtIncrement to recover the bound.
                RefineRootBracket(GridValues, GridCounts, Look, StepSize, BetaIncrements(Look) / Beta, SqrtInfo(Look), LowerScaled, UpperScaled, IntegrationCount)
                Bounds(Look) = UpperScaled(Look) / SqrtIncrement(Look)
                If Bounds(Look) > LowerLimit Then
                    Bounds(Look) = LowerLimit
                    BetaIncrements(Look) = Beta * EvaluateKernelIntegral(Bounds(Look) * SqrtIncrement(Look), GridValues, GridCounts(Look - 1), LowerScaled(Look - 1), UpperScaled(Look - 1), StepSize, SqrtInfo(Look), IntegrationCount)
                    CumBeta(Look) = BetaIncrements(Look) + CumBeta(Look - 1)
                    If NLooks > Look Then
                        BetaIncrements(Look + 1) = CumBeta(Look + 1) - CumBeta(Look)
                    End If
                End If
                UpperScaled(Look) = Bounds(Look) * SqrtIncrement(Look)
            End If

            ' The one-sided case scales the sentinel by SqrtIncrement, while look 1 scaled it by
            ' SqrtInfo.
            If Beta = ConstantTable2.ConstantKeyValue(0) Then
                LowerScaled(Look) = LargeValue * SqrtIncrement(Look)
                OppositeBounds(Look) = LargeValue
            Else
                LowerScaled(Look) = -UpperScaled(Look)
                OppositeBounds(Look) = -Bounds(Look)
            End If

            ' Grid width follows the same floor-plus-ConstantKeyValue(0) rule, and GridValues
            ' grows if needed before the next look reads it.
            GridCounts(Look) = CInt(Int((UpperScaled(Look) - LowerScaled(Look)) / (StepSize * SqrtInfo(Look))) + ConstantTable2.ConstantKeyValue(0))
            If GridMax < GridCounts(Look) + 1 Then
                GridMax = GridCounts(Look) + 1
                ReDim Preserve GridValues(GridMax)
            End If

            ' The grid is advanced only when another look follows.
            If Look <> NLooks Then
                UpdateCoefficients(LowerScaled, UpperScaled, Look, SqrtInfo(Look), StepSize, GridValues, GridCounts)
            End If
        Next Look

    End Sub

    ''' <summary>
    ''' Fills CumValues with ConstantKeyValue(5) for every look but the last, which gets FinalTime.
    ''' Increments receives consecutive differences, clamped into range and zeroed below
    ''' MinIncrement.
    ''' </summary>
    Public Sub ComputeSeriesDifferences(ByRef SpendType As Integer, ByRef SpendParam As Double, ByRef NLooks As Integer, ByRef FinalTime As Double, ByRef Beta As Double, ByRef SpendTimes() As Double, ByRef CumValues() As Double, ByRef Increments() As Double, ByRef MinIncrement As Double)

        Dim i, InRange As Integer

        For i = 1 To NLooks
            If i < NLooks Then
                CumValues(i) = ConstantTable2.ConstantKeyValue(5)
            Else
                CumValues(i) = FinalTime
            End If
            If i = 1 Then
                Increments(i) = CumValues(1)
            Else
                Increments(i) = CumValues(i) - CumValues(i - 1)
            End If
            If Increments(i) < ConstantTable2.ConstantKeyValue(5) Or Increments(i) > ConstantTable2.ConstantKeyValue(0) Then
                InRange = 0
            Else
                InRange = 1
            End If
            If InRange = 0 Then
                Increments(i) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), Increments(i))
                Increments(i) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), Increments(i))
            End If
            If Increments(i) < MinIncrement Then
                Increments(i) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Returns ConstantKeyValue(9) when Value equals Limit or -Limit, and returns Value unchanged
    ''' otherwise. A Limit of zero reduces this to a single check against zero.
    ''' </summary>
    Public Function GuardDegenerate(ByRef Value As Double, ByRef Limit As Double) As Double
        Dim Result As Double
        Dim InRange As Integer

        If Value = Limit Or Value = -Limit Then
            InRange = 0
        Else
            InRange = 1
        End If
        If InRange = 0 Then
            Result = ConstantTable2.ConstantKeyValue(9)
        Else
            Result = Value
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Replaces Stats with the default value of MeanType2.
    ''' </summary>
    Public Sub ResetStatistics(ByRef Stats As MeanType2)
        Dim Blank As MeanType2
        Stats = Blank
    End Sub

    ''' <summary>
    ''' Replaces the caller's Sums and Means with new arrays of MaxPower + 1 entries, then sums
    ''' powers of each Values(i) raised to -Exponent, reading Values from index 1.
    ''' </summary>
    Public Sub AccumulateWeightedSums(ByRef Count As Double, ByRef Values() As Double, ByRef Exponent As Double, ByRef MaxPower As Integer, ByRef Sums() As Double, ByRef Means() As Double, ByRef Notes As PASS_2025.PanelFrm)

        Dim i, j, LastIndex As Integer
        Dim Base, Term As Double

        Sums = New Double(MaxPower) {}
        Means = New Double(MaxPower) {}

        ' A Count below ConstantKeyValue(0) returns with both arrays freshly zeroed.
        If Count < ConstantTable2.ConstantKeyValue(0) Then
            Exit Sub
        End If

        ' CInt rounds to the nearest even integer, so for example a Count of 2.5 sums two values
        ' and 3.5 sums four.
        LastIndex = CInt(Count)
        For i = 1 To LastIndex
            ' Every ConstantHashValue(2449) values, the selection is highlighted and a progress
            ' note with the index is written.
            If i Mod ConstantTable2.ConstantHashValue(2449) = 0 Then
                WindowHelpers.HighlightSelectionRed()
            End If
            If i Mod ConstantTable2.ConstantHashValue(2449) = 0 Then
                RichTextFormatter.InsertTaggedText(Notes.RichTextBox_Notes, StringTable.GetString(1440497) & CStr(i))
            End If
            ' Term starts at Base and is multiplied before each add, so the first index filled
            ' receives Base squared. Each later index receives one power higher, and indexes below
            ' ConstantHashValue(2) stay zero.
            Base = MixedModelCalc.SafePower(Values(i), -Exponent)
            Term = Base
            For j = ConstantTable2.ConstantHashValue(2) To MaxPower
                Term = Term * Base
                Sums(j) = Sums(j) + Term
            Next j
        Next i

        WindowHelpers.HighlightSelectionRed()
        ' Each mean divides its sum by Count itself.
        For j = ConstantTable2.ConstantHashValue(2) To MaxPower
            Means(j) = Sums(j) / Count
        Next j

    End Sub

    ''' <summary>
    ''' Sets LCL and UCL to Mean ± TAlpha × SE. It also fills StdDev, SE and TAlpha from
    ''' Stats.SumSquares and Stats.N.
    ''' </summary>
    Public Sub ComputeControlLimits(ByRef Stats As MeanType2)

        Dim DegreesFree, Variance As Double

        ' Both limits default to the mean, so an early exit leaves a zero-width interval, and
        ' StdDev, SE and TAlpha keep whatever values they had.
        Stats.LCL = Stats.Mean
        Stats.UCL = Stats.Mean

        ' Too few observations, or a non-positive sum of squares, leaves no variance to estimate,
        ' so the routine exits here.
        If Stats.N < ConstantTable2.ConstantKeyValue(8) Then
            Exit Sub
        End If
        If Stats.SumSquares <= ConstantTable2.ConstantKeyValue(5) Then
            Exit Sub
        End If

        ' The variance divides the sum of squares by N minus ConstantKeyValue(0), which is also
        ' used as the degrees of freedom below.
        Variance = Stats.SumSquares / (Stats.N - ConstantTable2.ConstantKeyValue(0))
        Stats.StdDev = Math.Sqrt(Variance)
        Stats.SE = Math.Sqrt(Variance / Stats.N)
        DegreesFree = Stats.N - ConstantTable2.ConstantKeyValue(0)
        ' The degrees of freedom are capped so StudentTQuantile never receives more than
        ' ConstantKeyValue(106).
        If DegreesFree > ConstantTable2.ConstantKeyValue(106) Then
            DegreesFree = ConstantTable2.ConstantKeyValue(106)
        End If

        ' Taking the absolute value keeps LCL at or below UCL whatever sign StudentTQuantile
        ' returns. For example, Variance 4 with N 16 gives StdDev 2 and SE 0.5, and a TAlpha of 2
        ' puts the limits at Mean ± 1.
        Stats.TAlpha = Math.Abs(ApproximationMath.StudentTQuantile(Stats.Alpha / ConstantTable2.ConstantKeyValue(8), DegreesFree))
        Stats.LCL = Stats.Mean - Stats.TAlpha * Stats.SE
        Stats.UCL = Stats.Mean + Stats.TAlpha * Stats.SE

    End Sub

End Module
