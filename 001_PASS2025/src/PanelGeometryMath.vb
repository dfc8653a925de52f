''' <summary>
''' Turns a value-to-divisor ratio into a result through FDistributionQuantile and FDistributionCdf,
''' always passing both shape arguments doubled. Every routine chooses between one of two
''' single-tail forms and a fallback form by comparing a mode or sides code with
''' ConstantHashValue(1) and ConstantHashValue(2). In the Fill routines and ComputeSectionResult,
''' the fallback packs the inputs into a samples array for NumericalMethods.SearchRoot, with slots
''' indexed by the same constants that the matrix readers use for rows. UpdateNotesAlongX and
''' UpdateNotesAlongY call SolveCoefficients over and over while stepping one size parameter, and
''' they log each trial to the panel's notes box. ReadMatrixValues loads one matrix column and
''' derives two rounded counts from it.
''' </summary>
Module PanelGeometryMath
    Public Sub SolveCoefficients(ByRef value As Double, ByRef divisor As Double, ByRef shape1 As Double, ByRef shape2 As Double, ByRef alpha As Double, ByRef sides As Integer, ByRef result As Double)

        Dim upperQuantile As Double
        Dim quantile As Double
        Dim lowerTail As Double
        Dim tail As Double
        Dim ratio As Double
        ' The ratio is value divided by divisor only when divisor is above ConstantKeyValue(5);
        ' otherwise value alone serves as the ratio.
        If divisor > ConstantTable2.ConstantKeyValue(5) Then
            ratio = value / divisor
        Else
            ratio = value
        End If
        ' Two values of sides take a single tail each. Any other value splits alpha by
        ' ConstantKeyValue(8) across both tails and returns the difference of two CDF values.
        Select Case sides
            Case ConstantTable2.ConstantHashValue(1)
                quantile = ApproximationMath.FDistributionQuantile(alpha, shape1 + shape1, shape2 + shape2)
                ' The critical point is divided by ratio before the CDF is taken, so a larger
                ' ratio evaluates the CDF at a lower point; result is ConstantKeyValue(0) minus
                ' that CDF value.
                result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(quantile / ratio, shape1 + shape1, shape2 + shape2)
            Case ConstantTable2.ConstantHashValue(2)
                tail = ConstantTable2.ConstantKeyValue(0) - alpha
                quantile = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                result = ApproximationMath.FDistributionCdf(quantile / ratio, shape1 + shape1, shape2 + shape2)
            Case Else
                tail = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                ' lowerTail is the CDF at the quantile for ConstantKeyValue(0) - alpha /
                ' ConstantKeyValue(8), divided by ratio. The next steps subtract the CDF at the
                ' quantile for alpha / ConstantKeyValue(8), divided the same way.
                lowerTail = ApproximationMath.FDistributionCdf(ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2) / ratio, shape1 + shape1, shape2 + shape2)
                tail = alpha / ConstantTable2.ConstantKeyValue(8)
                upperQuantile = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                result = lowerTail - ApproximationMath.FDistributionCdf(upperQuantile / ratio, shape1 + shape1, shape2 + shape2)
        End Select
    End Sub

    ''' <summary>
    ''' Modes 1 and 2 solve for result in closed form from the alpha and beta quantiles. Any other
    ''' mode hands the inputs to NumericalMethods.SearchRoot and returns its root.
    ''' </summary>
    Public Sub FillPanelSamples(ByRef value As Double, ByRef result As Double, ByRef shape1 As Double, ByRef shape2 As Double, ByRef alpha As Double, ByRef mode As Integer, ByRef beta As Double, ByRef row As Integer, ByRef flag As Integer, ByRef panel As PASS_2025.PanelFrm)

        Dim quantileA As Double
        Dim ratio As Double
        Dim quantileB As Double
        Dim tail As Double
        ' samples is filled only in the search branch. Its slots are indexed by the same
        ' ConstantHashValue indices that ExtractMatrixValues reads from a matrix column.
        Dim samples(ConstantTable2.ConstantHashValue(24) - 1) As Double
        Select Case mode
            Case ConstantTable2.ConstantHashValue(1)
                quantileA = ApproximationMath.FDistributionQuantile(alpha, shape1 + shape1, shape2 + shape2)
                tail = ConstantTable2.ConstantKeyValue(0) - beta
                quantileB = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                ' The ratio is formed only when quantileB exceeds ConstantKeyValue(5). Otherwise
                ' result falls back to ConstantKeyValue(9), the same constant the matrix readers
                ' assign to both bounds.
                If quantileB > ConstantTable2.ConstantKeyValue(5) Then
                    ratio = quantileA / quantileB
                    ' Divides value by the quantile ratio; FillMirroredPanelSamples multiplies by
                    ' it instead.
                    result = value / ratio
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case ConstantTable2.ConstantHashValue(2)
                ' Mirrors the previous case: here alpha's tail is flipped and beta is used as
                ' given, the reverse of the first case.
                tail = ConstantTable2.ConstantKeyValue(0) - alpha
                quantileA = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                quantileB = ApproximationMath.FDistributionQuantile(beta, shape1 + shape1, shape2 + shape2)
                If quantileB > ConstantTable2.ConstantKeyValue(5) Then
                    ratio = quantileA / quantileB
                    result = value / ratio
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case Else
                ' The incoming result is stored before SearchRoot overwrites it, so the search
                ' sees the caller's starting value. mode and beta are packed too, with mode
                ' converted to Double.
                samples(ConstantTable2.ConstantHashValue(1)) = value
                samples(ConstantTable2.ConstantHashValue(2)) = result
                samples(ConstantTable2.ConstantHashValue(12)) = shape1
                samples(ConstantTable2.ConstantHashValue(7)) = shape2
                samples(ConstantTable2.ConstantHashValue(15)) = alpha
                samples(ConstantTable2.ConstantHashValue(8)) = mode
                samples(ConstantTable2.ConstantHashValue(6)) = beta
                ' flag chooses the third and fourth SearchRoot arguments. When flag is 0 they are
                ' the constant ConstantKeyValue(29) and value * ConstantKeyValue(98). For any
                ' other flag both scale with value, through ConstantKeyValue(181) and
                ' ConstantKeyValue(10).
                If flag = 0 Then
                    result = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(64), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(29), value * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), samples, row, panel)
                Else
                    result = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(64), ConstantTable2.ConstantHashValue(0), value * ConstantTable2.ConstantKeyValue(181), value * ConstantTable2.ConstantKeyValue(10), ConstantTable2.ConstantKeyValue(29), samples, row, panel)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same flow as FillPanelSamples, with three differences. value and result swap
    ''' places in the parameter list and in samples slots ConstantHashValue(1) and (2). The
    ''' closed-form cases multiply value by the quantile ratio instead of dividing. SearchRoot
    ''' receives ConstantHashValue(121) as its first argument instead of ConstantHashValue(64).
    ''' </summary>
    Public Sub FillMirroredPanelSamples(ByRef result As Double, ByRef value As Double, ByRef shape1 As Double, ByRef shape2 As Double, ByRef alpha As Double, ByRef mode As Integer, ByRef beta As Double, ByRef row As Integer, ByRef flag As Integer, ByRef panel As PASS_2025.PanelFrm)

        Dim quantileA As Double
        Dim ratio As Double
        Dim quantileB As Double
        Dim tail As Double
        Dim samples(ConstantTable2.ConstantHashValue(24) - 1) As Double
        Select Case mode
            Case ConstantTable2.ConstantHashValue(1)
                quantileA = ApproximationMath.FDistributionQuantile(alpha, shape1 + shape1, shape2 + shape2)
                tail = ConstantTable2.ConstantKeyValue(0) - beta
                quantileB = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                If quantileB > ConstantTable2.ConstantKeyValue(5) Then
                    ratio = quantileA / quantileB
                    ' result grows with the ratio here, while FillPanelSamples divides by it.
                    result = value * ratio
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case ConstantTable2.ConstantHashValue(2)
                tail = ConstantTable2.ConstantKeyValue(0) - alpha
                quantileA = ApproximationMath.FDistributionQuantile(tail, shape1 + shape1, shape2 + shape2)
                quantileB = ApproximationMath.FDistributionQuantile(beta, shape1 + shape1, shape2 + shape2)
                If quantileB > ConstantTable2.ConstantKeyValue(5) Then
                    ratio = quantileA / quantileB
                    result = value * ratio
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case Else
                ' Slot order is the reverse of FillPanelSamples: result goes first and value
                ' second.
                samples(ConstantTable2.ConstantHashValue(1)) = result
                samples(ConstantTable2.ConstantHashValue(2)) = value
                samples(ConstantTable2.ConstantHashValue(12)) = shape1
                samples(ConstantTable2.ConstantHashValue(7)) = shape2
                samples(ConstantTable2.ConstantHashValue(15)) = alpha
                samples(ConstantTable2.ConstantHashValue(8)) = mode
                samples(ConstantTable2.ConstantHashValue(6)) = beta
                If flag = 0 Then
                    result = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(121), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(29), value * ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), samples, row, panel)
                Else
                    result = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(121), ConstantTable2.ConstantHashValue(0), value * ConstantTable2.ConstantKeyValue(181), value * ConstantTable2.ConstantKeyValue(10), ConstantTable2.ConstantKeyValue(29), samples, row, panel)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Scans position upward toward GlobalState.SampleSizeCeiling, deriving count from fraction at
    ''' each step and scoring the pair with SolveCoefficients into power. Each trial is written to
    ''' panel.RichTextBox_Notes. Because position, count and power are ByRef, the caller receives
    ''' the last values tried, which may differ from the best position recorded.
    ''' </summary>
    Public Sub UpdateNotesAlongX(ByRef value As Double, ByRef divisor As Double, ByRef position As Double, ByRef count As Double, ByRef fraction As Double, ByRef mode As Integer, ByRef alpha As Double, ByRef sides As Integer, ByRef target As Double, ByRef power As Double, ByRef panel As PASS_2025.PanelFrm)

        Dim best As Double
        Dim stepSize As Double
        Dim start As Double = ConstantTable2.ConstantKeyValue(0)
        stepSize = ConstantTable2.ConstantKeyValue(19)
        Do
            ' The loop variable is the ByRef position itself, so the caller's variable is
            ' overwritten at every step.
            For position = start To GlobalState.SampleSizeCeiling Step stepSize
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3162514) & CStr(CSng(position)))
                WindowHelpers.HighlightSelectionRed()
                ' mode 0 copies fraction into count. ConstantHashValue(1) rounds position *
                ' fraction. ConstantHashValue(2) rounds position * (ConstantKeyValue(10) -
                ' fraction) / fraction. Any other mode keeps count from the previous step or from
                ' the caller.
                If mode = 0 Then count = fraction
                If mode = ConstantTable2.ConstantHashValue(1) Then
                    count = Math.Abs(NumericHelpers.RoundHalfAway(position * fraction))
                End If
                If mode = ConstantTable2.ConstantHashValue(2) Then
                    count = Math.Abs(NumericHelpers.RoundHalfAway(position * (ConstantTable2.ConstantKeyValue(10) - fraction) / fraction))
                End If
                ' count is raised to at least ConstantKeyValue(0) before SolveCoefficients
                ' receives it as shape2.
                If count < ConstantTable2.ConstantKeyValue(0) Then count = ConstantTable2.ConstantKeyValue(0)
                SolveCoefficients(value, divisor, position, count, alpha, sides, power)
                ' A power below ConstantKeyValue(5) is skipped without ending the pass. The first
                ' power at or above that floor but under target ends the pass, and each power
                ' reaching target records position in best.
                If power >= ConstantTable2.ConstantKeyValue(5) Then
                    If power < target Then Exit For
                    best = position
                End If
            Next
            ' start only moves forward, so each later pass resumes from the last position that met
            ' target. best keeps its value across passes.
            If best > start Then start = best
            ' Maps ConstantKeyValue(0) to (5), (20) to (0) and (10) to (20); any other step
            ' becomes (10). The Do loop repeats only while the new step exceeds
            ' ConstantKeyValue(5).
            Select Case stepSize
                Case ConstantTable2.ConstantKeyValue(0)
                    stepSize = ConstantTable2.ConstantKeyValue(5)
                Case ConstantTable2.ConstantKeyValue(20)
                    stepSize = ConstantTable2.ConstantKeyValue(0)
                Case ConstantTable2.ConstantKeyValue(10)
                    stepSize = ConstantTable2.ConstantKeyValue(20)
                Case Else
                    stepSize = ConstantTable2.ConstantKeyValue(10)
            End Select
        Loop While stepSize > ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' Uses the same pass-and-step scan as UpdateNotesAlongX, but steps the ByRef shape2 while
    ''' shape1 stays fixed, so no count is derived and the caller's shape2 ends at the last value
    ''' tried.
    ''' </summary>
    Public Sub UpdateNotesAlongY(ByRef value As Double, ByRef divisor As Double, ByRef shape1 As Double, ByRef shape2 As Double, ByRef alpha As Double, ByRef sides As Integer, ByRef target As Double, ByRef power As Double, ByRef panel As PASS_2025.PanelFrm)

        Dim best As Double
        Dim stepSize As Double
        Dim start As Double = ConstantTable2.ConstantKeyValue(0)
        stepSize = ConstantTable2.ConstantKeyValue(19)
        Do
            For shape2 = start To GlobalState.SampleSizeCeiling Step stepSize
                RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(3162581) & CStr(CSng(shape2)))
                WindowHelpers.HighlightSelectionRed()
                SolveCoefficients(value, divisor, shape1, shape2, alpha, sides, power)
                If power >= ConstantTable2.ConstantKeyValue(5) Then
                    If power < target Then Exit For
                    best = shape2
                End If
            Next
            If best > start Then start = best
            Select Case stepSize
                Case ConstantTable2.ConstantKeyValue(0)
                    stepSize = ConstantTable2.ConstantKeyValue(5)
                Case ConstantTable2.ConstantKeyValue(20)
                    stepSize = ConstantTable2.ConstantKeyValue(0)
                Case ConstantTable2.ConstantKeyValue(10)
                    stepSize = ConstantTable2.ConstantKeyValue(20)
                Case Else
                    stepSize = ConstantTable2.ConstantKeyValue(10)
            End Select
        Loop While stepSize > ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' Uses the same ratio guard as SolveCoefficients, but this time ratio multiplies the quantile
    ''' before the CDF is taken. Any mode other than the two closed forms hands the inputs to
    ''' SearchRoot with code ConstantHashValue(68) and returns its value as result.
    ''' </summary>
    Public Sub ComputeSectionResult(ByRef value As Double, ByRef divisor As Double, ByRef shape1 As Double, ByRef shape2 As Double, ByRef result As Double, ByRef mode As Integer, ByRef alpha As Double, ByRef row As Integer, ByRef panel As PASS_2025.PanelFrm)

        Dim ratio As Double
        Dim scaled As Double
        Dim samples(ConstantTable2.ConstantHashValue(24) - 1) As Double
        If divisor > ConstantTable2.ConstantKeyValue(5) Then
            ratio = value / divisor
        Else
            ratio = value
        End If
        Select Case mode
            Case ConstantTable2.ConstantHashValue(1)
                ' Scales the upper quantile for ConstantKeyValue(0) - alpha by ratio, then returns
                ' the CDF at that scaled point.
                scaled = ratio * ApproximationMath.FDistributionQuantile(ConstantTable2.ConstantKeyValue(0) - alpha, shape1 + shape1, shape2 + shape2)
                result = ApproximationMath.FDistributionCdf(scaled, shape1 + shape1, shape2 + shape2)
            Case ConstantTable2.ConstantHashValue(2)
                scaled = ratio * ApproximationMath.FDistributionQuantile(alpha, shape1 + shape1, shape2 + shape2)
                result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(scaled, shape1 + shape1, shape2 + shape2)
            Case Else
                samples(ConstantTable2.ConstantHashValue(1)) = value
                samples(ConstantTable2.ConstantHashValue(2)) = divisor
                samples(ConstantTable2.ConstantHashValue(12)) = shape1
                samples(ConstantTable2.ConstantHashValue(7)) = shape2
                ' Here slot ConstantHashValue(15) holds the incoming result and slot
                ' ConstantHashValue(6) holds alpha, whereas the Fill routines store alpha and beta
                ' in those slots.
                samples(ConstantTable2.ConstantHashValue(15)) = result
                samples(ConstantTable2.ConstantHashValue(8)) = mode
                samples(ConstantTable2.ConstantHashValue(6)) = alpha
                ' Both range arguments are constants here, unlike the Fill routines, which scale
                ' them by value.
                result = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(206), ConstantTable2.ConstantKeyValue(98), ConstantTable2.ConstantKeyValue(29), samples, row, panel)
        End Select
    End Sub

    ''' <summary>
    ''' Reads rows ConstantHashValue(1), (2), (12) and (7) of the column as they are, and derives
    ''' rounded15 and rounded8 from the entries in rows (15) and (8) according to mode. It finishes
    ''' like ExtractMatrixValues, setting negatedItem7 and both bounds.
    ''' </summary>
    Public Sub ReadMatrixValues(ByRef counter As Integer, ByRef offset As Integer, ByRef column As Integer, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef item1 As Double, ByRef item2 As Double, ByRef item12 As Double, ByRef item7 As Double, ByRef rounded15 As Double, ByRef rounded8 As Double, _
ByRef matrix(,) As Double, ByRef negatedItem7 As Double, ByRef mode As Integer, ByRef stride As Integer)

        counter = ConstantTable2.ConstantHashValue(0)
        offset = ConstantTable2.ConstantHashValue(0)
        item1 = matrix(ConstantTable2.ConstantHashValue(1), column)
        item2 = matrix(ConstantTable2.ConstantHashValue(2), column)
        item12 = matrix(ConstantTable2.ConstantHashValue(12), column)
        item7 = matrix(ConstantTable2.ConstantHashValue(7), column)
        ' mode 0 rounds the two entries independently. mode 1 makes rounded8 the rounded product
        ' of rounded15 and the row-(8) entry. Any mode other than 0, 1 or 2 leaves both outputs as
        ' the caller passed them.
        Select Case mode
            Case 0
                rounded15 = NumericHelpers.RoundHalfAway(matrix(ConstantTable2.ConstantHashValue(15), column))
                If rounded15 < ConstantTable2.ConstantKeyValue(0) Then rounded15 = ConstantTable2.ConstantKeyValue(0)
                rounded8 = NumericHelpers.RoundHalfAway(matrix(ConstantTable2.ConstantHashValue(8), column))
            Case 1
                rounded15 = NumericHelpers.RoundHalfAway(matrix(ConstantTable2.ConstantHashValue(15), column))
                If rounded15 < ConstantTable2.ConstantKeyValue(0) Then rounded15 = ConstantTable2.ConstantKeyValue(0)
                rounded8 = Math.Abs(NumericHelpers.RoundHalfAway(rounded15 * matrix(ConstantTable2.ConstantHashValue(8), column)))
            Case 2
                ' The inner RoundHalfAway rounds the row-(15) entry before it is scaled by the
                ' row-(8) entry over ConstantKeyValue(10); the outer one rounds that scaled share.
                rounded15 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(matrix(ConstantTable2.ConstantHashValue(15), column)) * matrix(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)))
                If rounded15 < ConstantTable2.ConstantKeyValue(0) Then rounded15 = ConstantTable2.ConstantKeyValue(0)
                ' Subtracts the rounded share from the unrounded row-(15) entry, so rounded8 holds
                ' the remainder, made non-negative by Math.Abs.
                rounded8 = Math.Abs(matrix(ConstantTable2.ConstantHashValue(15), column) - rounded15)
        End Select

        ' This floor applies after every mode, including one that left rounded8 unchanged.
        If rounded8 < ConstantTable2.ConstantKeyValue(0) Then rounded8 = ConstantTable2.ConstantKeyValue(0)

        negatedItem7 = ConstantTable2.ConstantKeyValue(0) - item7
        lowerBound = ConstantTable2.ConstantKeyValue(9)
        upperBound = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
