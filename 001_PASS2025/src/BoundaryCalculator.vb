' Prepares and draws parts of a chart: it hands cloned spline inputs and plot data to the graph
' calculation, and draws each point's symbol and value label for one of five series. It also turns
' position codes into text alignment codes and builds fill formats. For an axis and its paired
' opposite axis, it sets display bounds and records each other's scale settings, so callers must
' pass both members of a pair together. It also sets up/down line flags by plot subtype, and
' parses text into a strictly increasing sequence scaled so the last value is 1.
Option Explicit On
Imports System.Math

Partial Module BoundaryCalculator
    ''' <summary>
    ''' Fills a GSPlotInType from Clone results of the parameters and data, and loads the plot's
    ''' fields from inString and GSParms before CalculateGraph runs, so the calculation receives a
    ''' plot that already carries those fields; a new BackgroundWorker is created for each call and
    ''' passed along.
    ''' </summary>
    Public Sub PrepareGraphSettings(ByRef parms As ChartModel.SpInParmsType, ByRef plotData As ChartModel.PlotArrayType(), ByRef inString As String)
        Dim plot As GSPlotType
        Dim plotIn As GSPlotInType
        Dim worker As System.ComponentModel.BackgroundWorker
        plotIn.SplineParameters = parms.Clone
        plotIn.XYData = plotData.Clone
        plotIn.InString = inString
        plot.PlotSubType = parms.PlotSubType
        plot.LoadFields(inString, parms.GSParms)
        worker = New System.ComponentModel.BackgroundWorker
        Call CalculateGraph(plotIn, plot, worker)
    End Sub

    ''' <summary>
    ''' lineIndex 1 to 5 selects the Z, Eff1, Eff2, Fut1 or Fut2 settings; any other value leaves
    ''' lineId at 0 and showSymbol at 0. Each point of the selected layer's first group is drawn
    ''' only when its X lies within axis 3's range and its Y within axis 0's range.
    ''' </summary>
    Private Sub DrawSeriesSymbols(ByVal lineIndex As Integer, ByRef plot As GSPlotType, ByRef layerData As ChartRenderer.LayerSet, ByRef gr As Graphics)
        Dim xPos As Single
        Dim yPos As Single
        Dim lineId As Integer
        ' Stays 0, so no symbol is drawn, unless the chosen series' ShowSym flag is nonzero;
        ' labels are drawn independently of this.
        Dim showSymbol As Integer = 0
        Dim symbol As ChartModel.SymbolStructure
        Dim zSymbol As ChartModel.SymbolStructure
        Dim effSymbol As ChartModel.SymbolStructure
        Dim futSymbol As ChartModel.SymbolStructure
        Dim textLine As ChartModel.TextLineStructure
        Dim textPosition As Integer
        Dim textDecimals As Integer
        Dim formatString As String
        Dim groupIndex As Integer
        Dim pointIndex As Integer
        Dim inRange As Boolean
        Dim yValue As Double
        Dim zCode As Double

        Select Case lineIndex
            Case 1
                lineId = plot.LineZ.ID
                If plot.ShowSym(1) <> 0 Then showSymbol = 1
                symbol = plot.SymZ.Clone
                ' A separate copy of SymZ is kept because symbol is overwritten point by point for
                ' the Z line.
                zSymbol = plot.SymZ.Clone
                textLine = plot.TextZ.Clone
                textPosition = plot.TextPositionZ
                textDecimals = plot.TextDecimalsZ
                ' With ShowCrossedSyms 0, all three Z codes draw with SymZ; with 1, codes 1 and 2
                ' get the distinct effective and future symbols.
                Select Case plot.ShowCrossedSyms
                    Case 0
                        effSymbol = plot.SymZ.Clone
                        futSymbol = plot.SymZ.Clone
                    Case 1
                        effSymbol = plot.SymZeff.Clone
                        futSymbol = plot.SymZfut.Clone
                End Select
            Case 2
                lineId = plot.LineEff1.ID
                If plot.ShowSym(2) <> 0 Then showSymbol = 1
                symbol = plot.SymEff1.Clone
                textLine = plot.TextEff1.Clone
                textPosition = plot.TextPositionEff1
                textDecimals = plot.TextDecimalsEff1
            Case 3
                lineId = plot.LineEff2.ID
                If plot.ShowSym(3) <> 0 Then showSymbol = 1
                symbol = plot.SymEff2.Clone
                textLine = plot.TextEff2.Clone
                textPosition = plot.TextPositionEff2
                textDecimals = plot.TextDecimalsEff2
            Case 4
                lineId = plot.LineFut1.ID
                If plot.ShowSym(4) <> 0 Then showSymbol = 1
                symbol = plot.SymFut1.Clone
                textLine = plot.TextFut1.Clone
                textPosition = plot.TextPositionFut1
                textDecimals = plot.TextDecimalsFut1
            Case 5
                lineId = plot.LineFut2.ID
                If plot.ShowSym(5) <> 0 Then showSymbol = 1
                symbol = plot.SymFut2.Clone
                textLine = plot.TextFut2.Clone
                textPosition = plot.TextPositionFut2
                textDecimals = plot.TextDecimalsFut2
        End Select

        ' Only group 1 of the layer is ever drawn.
        For groupIndex = 1 To 1
            With layerData.Layers(lineId).Groups(groupIndex)
                For pointIndex = 1 To .PointCount
                    inRange = True
                    yValue = .YValues(pointIndex)
                    ' The per-point symbol choice is keyed on lineId, not lineIndex. Code 0 gives
                    ' SymZ, 1 the effective symbol, 2 the future symbol; any other code keeps
                    ' whatever symbol was used for the previous point.
                    If lineId = 1 Then
                        If .ZValues IsNot Nothing Then
                            zCode = .ZValues(pointIndex)
                            If zCode = 0 Then
                                symbol = zSymbol.Clone
                            ElseIf zCode = 1 Then
                                symbol = effSymbol.Clone
                            ElseIf zCode = 2 Then
                                symbol = futSymbol.Clone
                            End If
                        Else
                            ' Without Z values, every point of the Z line uses SymZ.
                            symbol = zSymbol.Clone
                        End If
                    End If
                    ' X is range-checked against axis 3 but converted to a position with axis 2's
                    ' intercept and slope below.
                    If Not PlotDrawingHelpers.IsBetween(.XValues(pointIndex), plot.Axis(3).Ref.Minimum, plot.Axis(3).Ref.Maximum) Then inRange = False
                    If Not PlotDrawingHelpers.IsBetween(yValue, plot.Axis(0).Ref.Minimum, plot.Axis(0).Ref.Maximum) Then inRange = False
                    If inRange Then
                        xPos = (PlotLayoutMath.LinearValue(.XValues(pointIndex), .XValues(pointIndex), plot.Axis(2).Intercept, plot.Axis(2).Slope))
                        yPos = (PlotLayoutMath.LinearValue(yValue, yValue, plot.Axis(0).Intercept, plot.Axis(0).Slope))
                        If showSymbol = 1 Then
                            Call ButtonImages.DrawSymbol(symbol, xPos, yPos, gr)
                        End If
                        If textLine.Active = 1 Then
                            ' The label text is rebuilt for every point from its own Y value,
                            ' using textDecimals + 1 as the first argument to the format builder.
                            formatString = (TextFormatter.BuildNumberFormat(textDecimals + 1, 0))
                            textLine.Text = (TextFormatter.FormatWithPattern(yValue, formatString))
                            Call ChartRenderer.DrawTextAligned(xPos, yPos, textLine, textPosition, gr)
                        End If
                    End If
                Next pointIndex
            End With
        Next groupIndex

    End Sub

    ''' <summary>
    ''' Position 1 gives 2, position 2 gives 3, and position 0 depends on orientation: orientation 1
    ''' gives 2, anything else gives 3. For example, position 0 with orientation 0 returns 3. Any
    ''' other position returns 0.
    ''' </summary>
    Public Function GetTextAlignment(ByVal position As Integer, ByVal orientation As Integer) As Integer

        Dim alignment As Integer = 0

        Select Case position
            Case 0
                If orientation = 1 Then alignment = 2 Else alignment = 3
            Case 1
                alignment = 2
            Case 2
                alignment = 3
        End Select

        Return (alignment)

    End Function


    ''' <summary>
    ''' Wraps a Clone of the fill with the given transparency; the transparency type and fill type
    ''' are always 0.
    ''' </summary>
    Public Function CreateFillFormat(ByRef fill As ChartModel.FillStructure, ByVal transparency As Integer) As ChartRenderer.FillFormatStructure
        Dim fillFormat As ChartRenderer.FillFormatStructure
        fillFormat.Fill = fill.Clone
        fillFormat.Transparency = transparency
        fillFormat.TransparencyType = 0
        fillFormat.FillType = 0
        Return fillFormat
    End Function


    ''' <summary>
    ''' Each axis records the other's Scale and LogBaseId in its Opposite fields. The two
    ''' assignments write different fields, so their order does not matter.
    ''' </summary>
    Public Sub SwapOppositeAxisScale(ByRef axis As ChartModel.AxisParmsType, ByRef oppositeAxis As ChartModel.AxisParmsType)
        axis.ScaleOpposite = oppositeAxis.Scale
        oppositeAxis.ScaleOpposite = axis.Scale
        axis.LogBaseIdOpposite = oppositeAxis.LogBaseId
        oppositeAxis.LogBaseIdOpposite = axis.LogBaseId
    End Sub

    ''' <summary>
    ''' Sets DataMinNice and DataMaxNice on the axis and copies the same bounds to the opposite
    ''' axis, so the pair always ends with matching bounds. A Scale other than 0, 1 or 2 leaves both
    ''' axes unchanged.
    ''' </summary>
    Public Sub ApplyAxisRange(ByRef axis As ChartModel.AxisParmsType, ByRef oppositeAxis As ChartModel.AxisParmsType, ByVal dataMin As Double, ByVal dataMax As Double)
        Dim margin As Double
        Dim padding As Double
        Select Case axis.Scale
            ' Scale 0 uses the data extremes unchanged.
            Case 0
                axis.Ref.DataMaxNice = dataMax
                axis.Ref.DataMinNice = dataMin
                oppositeAxis.Ref.DataMaxNice = dataMax
                oppositeAxis.Ref.DataMinNice = dataMin
            Case 1
                If axis.DisplayIndexes Then
                    ' With index display, each end is padded by margin·range/(1−2·margin), so the
                    ' original data fills the middle of the padded span. For example, a margin of
                    ' 0.1 on data 0 to 10 gives padding 1.25 and bounds −1.25 to 11.25; 1.25 is
                    ' 10% of the 12.5 total width on each side.
                    margin = ConstantTable2.ConstantKeyValue(94)
                    padding = 2 * margin * (dataMax - dataMin) / (2 * (1 - 2 * margin))
                    axis.Ref.DataMaxNice = dataMax + padding
                    axis.Ref.DataMinNice = dataMin - padding
                    oppositeAxis.Ref.DataMaxNice = dataMax + padding
                    oppositeAxis.Ref.DataMinNice = dataMin - padding
                Else
                    ' Otherwise the bounds come from ComputeTickBounds, and the opposite axis
                    ' copies whatever it left in axis.Ref.
                    MathHelpers.ComputeTickBounds(dataMin, dataMax, axis.Ref.DataMinNice, axis.Ref.DataMaxNice, axis.Scale, axis.LogBaseId)
                    oppositeAxis.Ref.DataMaxNice = axis.Ref.DataMaxNice
                    oppositeAxis.Ref.DataMinNice = axis.Ref.DataMinNice
                End If
            Case 2
                ' For Scale 2, the bounds come from ComputeTickBounds as well. MaxLine and MinLine
                ' are converted through LogBaseSafe with LogBaseId + 2 only when they are above
                ' zero; values at or below zero stay as they are and are not copied to the
                ' opposite axis.
                MathHelpers.ComputeTickBounds(dataMin, dataMax, axis.Ref.DataMinNice, axis.Ref.DataMaxNice, axis.Scale, axis.LogBaseId)
                oppositeAxis.Ref.DataMaxNice = axis.Ref.DataMaxNice
                oppositeAxis.Ref.DataMinNice = axis.Ref.DataMinNice
                If axis.Ref.MaxLine > 0 Then
                    ' The MissingValue marker is replaced by the data extreme before conversion,
                    ' so a missing line falls on the data bound.
                    If axis.Ref.MaxLine = GlobalState.MissingValue Then
                        axis.Ref.MaxLine = NumericHelpers.LogBaseSafe(dataMax, axis.LogBaseId + 2)
                    Else
                        axis.Ref.MaxLine = NumericHelpers.LogBaseSafe(axis.Ref.MaxLine, axis.LogBaseId + 2)
                    End If
                    oppositeAxis.Ref.MaxLine = axis.Ref.MaxLine
                End If
                If axis.Ref.MinLine > 0 Then
                    If axis.Ref.MinLine = GlobalState.MissingValue Then
                        axis.Ref.MinLine = NumericHelpers.LogBaseSafe(dataMin, axis.LogBaseId + 2)
                    Else
                        axis.Ref.MinLine = NumericHelpers.LogBaseSafe(axis.Ref.MinLine, axis.LogBaseId + 2)
                    End If
                    oppositeAxis.Ref.MinLine = axis.Ref.MinLine
                End If
                ' LogFormat 1 resets both horizontal alignment entries to 0 on both axes.
                If axis.LogFormat = 1 Then
                    axis.Ref.Label.HortAlign(0) = 0
                    oppositeAxis.Ref.Label.HortAlign(0) = 0
                    axis.Ref.Label.HortAlign(1) = 0
                    oppositeAxis.Ref.Label.HortAlign(1) = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes LineUpDown entries 2 to 5 of parms.GSParms according to plotSubType. Directions 1 and
    ''' 2 set opposite values. Subtypes 2, 5 and 8 ignore direction, and any other subtype or
    ''' direction leaves the flags untouched.
    ''' </summary>
    Private Sub SetLineUpDown(ByRef plotSubType As Integer, ByRef direction As Integer, ByRef parms As ChartModel.SpInParmsType)
        With parms.GSParms
            Select Case plotSubType
                Case 1
                    Select Case direction
                        Case 1
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                Case 3
                    Select Case direction
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                    End Select
                Case 4
                    Select Case direction
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(4) = 0
                    End Select
                Case 5
                    .LineUpDown(2) = 1
                    .LineUpDown(4) = 0
                    .LineUpDown(3) = 0
                    .LineUpDown(5) = 1
                Case 6
                    Select Case direction
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                            .LineUpDown(4) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                            .LineUpDown(4) = 0
                            .LineUpDown(5) = 1
                    End Select
                Case 7
                    Select Case direction
                        Case 1
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(4) = 0
                    End Select
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                Case 9
                    Select Case direction
                        Case 1
                            .LineUpDown(4) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(4) = 0
                            .LineUpDown(5) = 1
                    End Select
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Status 1 means fewer than count numbers were parsed, 2 means a zero value, and 3 means the
    ''' values do not strictly increase. On any failure, values is left partly filled and unscaled.
    ''' For example, parsed entries 2, −4, 8 with count 3 become 2, 4, 8 and then 0.25, 0.5, 1.
    ''' </summary>
    Public Sub NormalizeValues(ByVal count As Integer, ByVal text As String, ByRef values() As Double, ByRef status As Integer)

        Dim parsed() As Double
        Dim parsedCount As Integer
        Dim index As Integer
        Dim divisor As Double

        status = 0
        ReDim parsed(1)
        ' values runs from 0 to count; entry 0 holds 0 as the base for the first increase check.
        ReDim values(count)
        parsedCount = 0
        If DelimitedTextParser.ParseNumbers(parsedCount, text, parsed) < count Then
            status = 1
            Exit Sub
        End If
        values(0) = 0
        For index = 1 To count
            ' Signs are dropped before checking, so −1 after 2 fails as 1 ≤ 2 with status 3.
            values(index) = Abs(parsed(index))
            If values(index) = 0 Then
                status = 2
                Exit Sub
            End If
            If values(index) <= values(index - 1) Then
                status = 3
                Exit Sub
            End If
        Next index

        ' The divisor is read before the loop because the loop overwrites values(count) in place.
        divisor = values(count)
        For index = 1 To count
            values(index) /= divisor
        Next index
        values(count) = 1

    End Sub

End Module
