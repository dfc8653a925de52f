''' <summary>
''' Provides sizing and scaling helpers for power calculations. The module computes a step count and
''' builds a stepped Y-axis scale from panel values. It also parses a level entry as either a
''' percentage or an absolute number. Its longest routine searches upward for the smallest sample
''' size whose interval and confidence bounds both meet their targets, and then derives power from a
''' cumulative probability. That search reads the shared limits GlobalState.SampleSizeCeiling and
''' GlobalState.IterationTolerance, and it posts progress notes to the panel form.
''' </summary>
Module PassMath
    ''' <summary>
    ''' With Iters zero, SampleSize is used as is below a table threshold and a fixed table count is
    ''' used above it; otherwise SampleSize is scaled by ProbDift. For example, Iters 3, SampleSize
    ''' 200 and ProbDift 0.25 give CInt(50), which is 50.
    ''' </summary>
    Public Function ComputeStepCount(ByRef Iters As Integer, ByRef ProbDift As Double, ByRef SampleSize As Double) As Integer
        Dim f As Integer
        If Iters = 0 Then
            If SampleSize < ConstantTable2.ConstantKeyValue(57) Then
                f = CInt(SampleSize)
            Else
                f = ConstantTable2.ConstantHashValue(2449)
            End If
        Else
            f = CInt(SampleSize * ProbDift)
        End If
        ' CInt rounds a product such as 0.4 to 0, so this floor keeps at least one step.
        If f < 1 Then f = 1
        Return f
    End Function

    ''' <summary>
    ''' Fills YScale from index 1, starting at the first panel value and adding the step value until
    ''' the last panel value is reached. A stepIndex of zero selects the default step. If the last
    ''' value is below the first value plus one step, only the first point is kept.
    ''' </summary>
    Private Sub GRAPH5(ByRef firstIndex As Integer, ByRef lastIndex As Integer, ByRef stepIndex As Integer, ByRef Panels() As PassStructures.PanelObjType, ByRef pointCount As Integer, ByRef YScale() As Double)
        Dim upper As Integer
        Dim lastValue As Double
        Dim firstValue As Double = Int(NumericHelpers.GetNumberNormalized(Panels(firstIndex).ValueArray(0)) + ConstantTable2.ConstantKeyValue(60))
        lastValue = Int(NumericHelpers.GetNumberNormalized(Panels(lastIndex).ValueArray(0)) + ConstantTable2.ConstantKeyValue(60))
        Dim stepValue As Double
        If stepIndex = 0 Then
            stepValue = ConstantTable2.ConstantKeyValue(0)
        Else
            stepValue = Int(NumericHelpers.GetNumberNormalized(Panels(stepIndex).ValueArray(0)) + ConstantTable2.ConstantKeyValue(60))
            If stepValue < ConstantTable2.ConstantKeyValue(0) Then stepValue = ConstantTable2.ConstantKeyValue(0)
        End If
        upper = ConstantTable2.ConstantHashValue(149)
        ' The array grows in fixed chunks instead of one slot per point, to limit the number of
        ' ReDim Preserve copies.
        ReDim YScale(upper)
        pointCount = 0
        Do
            pointCount = pointCount + 1
            If pointCount = 1 Then
                YScale(pointCount) = firstValue
            Else
                If pointCount > upper Then
                    upper = upper + ConstantTable2.ConstantHashValue(149)
                    ReDim Preserve YScale(upper)
                End If
                YScale(pointCount) = Int(YScale(pointCount - 1) + stepValue + ConstantTable2.ConstantKeyValue(60))
                ' An overshoot is discarded, so the scale never exceeds lastValue. An exact hit,
                ' by contrast, is kept as the final point.
                If YScale(pointCount) > lastValue Then
                    pointCount = pointCount - 1
                    Exit Do
                End If
                If YScale(pointCount) = lastValue Then Exit Do
            End If
        Loop
        ' Trims the array so that its upper bound equals pointCount; slot 0 stays unused.
        ReDim Preserve YScale(pointCount)
    End Sub

    ''' <summary>
    ''' Returns its results through the ByRef arguments level and isPercent; the sign of the typed
    ''' number is dropped by Math.Abs in both branches.
    ''' </summary>
    Public Sub ParseLevelText(ByRef panelIndex As Integer, ByRef panels() As PassStructures.PanelObjType, ByRef level As Double, ByRef isPercent As Integer)
        Dim levelText As String = Trim(CStr(panels(panelIndex).ValueArray(0)))
        If InStr(levelText, StringTable.GetString(2946175)) > 0 Then
            isPercent = 1
            ' The marker must be stripped before parsing, so that the numeric parser sees only the
            ' number.
            TextFormatter.RemoveAll(levelText, StringTable.GetString(2946175))
            level = Math.Abs(NumericHelpers.GetNumberNormalized(levelText) / ConstantTable2.ConstantKeyValue(10))
            If level < ConstantTable2.ConstantKeyValue(5) Then level = ConstantTable2.ConstantKeyValue(5)
            If level > ConstantTable2.ConstantKeyValue(0) Then level = ConstantTable2.ConstantKeyValue(0)
        Else
            isPercent = 0
            level = Math.Abs(NumericHelpers.GetNumberNormalized(levelText))
            If level < ConstantTable2.ConstantKeyValue(0) Then level = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Runs only when p1 and p2 differ and both lie strictly between two table constants; otherwise
    ''' every ByRef output is left unchanged.
    ''' </summary>
    Private Sub BD2H(ByRef p1 As Double, ByRef p2 As Double, ByRef targetLow As Double, ByRef targetHigh As Double, ByRef maxIterations As Double, ByRef sampleSize As Double, ByRef lowerLimit As Double, ByRef power As Double, ByRef upperLimit As Double, ByRef panelForm As PASS_2025.PanelFrm)
        Dim widthValue As Double
        Dim lowerValue As Double
        Dim upperValue As Double
        Dim boundValue As Double
        Dim props As PowerTypes.PassProp1Type
        Dim statistic As Double
        Dim iteration As Integer
        props.AltHypo = PASS_2025.Enums._AltHypo.Less
        props.PopN = ConstantTable2.ConstantKeyValue(5)
        If p1 <> p2 And p1 > ConstantTable2.ConstantKeyValue(5) And p2 > ConstantTable2.ConstantKeyValue(5) And p2 < ConstantTable2.ConstantKeyValue(0) And p1 < ConstantTable2.ConstantKeyValue(0) Then
            Dim found As Integer
            Dim startSize As Double
            EquivalencePowerCalculator.ComputeStandardizedStatistic(statistic, p1, p2, targetLow, targetHigh, 1, ConstantTable2.ConstantKeyValue(5))
            ' The cap keeps the search window derived from the statistic within the global
            ' sample-size ceiling.
            If statistic > GlobalState.SampleSizeCeiling Then statistic = GlobalState.SampleSizeCeiling
            startSize = Int(ConstantTable2.ConstantKeyValue(83) * statistic) - ConstantTable2.ConstantKeyValue(0)
            If startSize < ConstantTable2.ConstantKeyValue(0) Then startSize = ConstantTable2.ConstantKeyValue(0)
            Dim endSize As Double = Int(ConstantTable2.ConstantKeyValue(50) * statistic) + ConstantTable2.ConstantKeyValue(0)
            iteration = 0
            ' Starts one increment below startSize, so the first pass of the loop tests startSize
            ' itself.
            sampleSize = startSize - ConstantTable2.ConstantKeyValue(0)
            found = 0
            Do
                iteration = iteration + 1
                sampleSize = sampleSize + ConstantTable2.ConstantKeyValue(0)
                ' A red progress note with the current size is written every fixed number of
                ' iterations.
                If iteration Mod ConstantTable2.ConstantHashValue(158) = 0 Then
                    RichTextFormatter.InsertTaggedText(panelForm.RichTextBox_Notes, StringTable.GetString(2946113) & CStr(sampleSize))
                    WindowHelpers.HighlightSelectionRed()
                End If
                PowerCalculator10.ComputeIntervalBound(targetLow, boundValue, sampleSize, p1, lowerLimit, upperValue, lowerValue, props)
                ' The confidence bounds are computed only after the interval bound is within
                ' tolerance of targetLow, and a size counts as found only if upperLimit then stays
                ' within a constant of targetHigh.
                If Not (boundValue - targetLow > GlobalState.IterationTolerance) Then
                    PowerCalculator10.ComputeConfidenceBounds(p1, p2, sampleSize, lowerLimit, upperValue, lowerValue, upperLimit, widthValue, props)
                    If Not (upperLimit - targetHigh > ConstantTable2.ConstantKeyValue(5)) Then
                        found = 1
                    End If
                End If
            Loop While iteration < maxIterations And found = 0
            ' When maxIterations runs out, all four outputs get the same table value and no power
            ' is computed.
            If found = 0 Then
                sampleSize = ConstantTable2.ConstantKeyValue(9)
                lowerLimit = ConstantTable2.ConstantKeyValue(9)
                upperLimit = ConstantTable2.ConstantKeyValue(9)
                power = ConstantTable2.ConstantKeyValue(9)
                Return
            End If
            ' Power is a table constant minus the cumulative probability at lowerLimit for the
            ' accepted sample size, using p1 and props.PopN.
            power = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(lowerLimit, sampleSize, p1, props.PopN)
        End If
    End Sub
End Module
