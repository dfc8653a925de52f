' Helpers for chart button images and plot drawing: a start/end span along one axis, drawing a
' plot's extra symbols at axis-mapped positions, filling bar, line-end and gradient structures,
' measuring a symbol, and rendering a symbol onto a new bitmap. The ARGB gradient setters convert
' integers to Color and hand off to the Color-based setters, and each of those rebuilds the
' gradient's Position and Color arrays. DrawSymbol serves both on-plot drawing with the caller's
' Graphics and standalone images with a Graphics created and disposed here. Most counts, indices
' and thresholds come from ConstantTable2 lookups rather than literals.
Imports GALVITRO

Partial Module ButtonImages

    ''' <summary>
    ''' Computes a span along one axis relative to origin. Directions 0 and 1 run in opposite
    ''' senses, and a nonzero flipped swaps those two; direction 2 gives the same symmetric span
    ''' either way. Example with origin 100, length 20 and offset 5: unflipped direction 0 gives 105
    ''' and 125, flipped gives 95 and 75, and direction 2 gives 75 and 125. Any other direction
    ''' leaves startPos and endPos as the caller passed them.
    ''' </summary>
    Public Sub GetOffsetPoints(ByVal flipped As Integer, ByVal direction As Integer, _
                    ByVal offset As Integer, ByVal length As Integer, _
                    ByVal origin As Integer, ByRef startPos As Integer, _
                    ByRef endPos As Integer)
        Dim caseValue As Integer
        If flipped <> 0 Then
            Select Case direction
                Case 0
                    startPos = origin - offset
                    endPos = origin - length - offset
                Case 1
                    startPos = origin + offset
                    endPos = origin + length + offset
                Case 2
                    startPos = origin - length - offset
                    endPos = origin + length + offset
            End Select
        Else
            caseValue = direction
            Select Case caseValue
                Case 0
                    startPos = origin + offset
                    endPos = origin + length + offset
                Case 1
                    startPos = origin - offset
                    endPos = origin - length - offset
                Case 2
                    startPos = origin - length - offset
                    endPos = origin + length + offset
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Maps each drawable extra symbol from data to pixels. X goes through the top axis and y
    ''' through the left axis; each is transformed by the axis scale and log base, then by the axis
    ''' intercept and slope, then rounded to Integer by CInt.
    ''' </summary>
    Public Sub DrawExtraSymbols(ByRef plot As ChartModel.ScatterPlotType, ByRef g As Graphics)
        Dim count As Integer
        Dim index As Integer
        count = plot.ExtraSymbols.NumRefs
        ' Indexing starts and steps at the ConstantHashValue(1) entry and runs up to NumRefs
        ' inclusive.
        index = ConstantTable2.ConstantHashValue(1)
        Do While index <= count
            With plot.ExtraSymbols.Ref(index)
                ' The product is nonzero only when both Active and Valid are nonzero, so either
                ' flag at zero skips the symbol.
                If .Active * .Valid <> 0 Then
                    Dim xValue As Double = PlotDrawingHelpers.TransformAxisValue(CDbl(.LocationX), plot.AxisTop.Scale, plot.AxisTop.LogBaseId)
                    Dim yValue As Double = PlotDrawingHelpers.TransformAxisValue(CDbl(.LocationY), plot.AxisLeft.Scale, plot.AxisLeft.LogBaseId)
                    ' The symbol style is read from Group at the same index as the reference, so
                    ' the two collections must stay aligned.
                    Call DrawSymbol(plot.ExtraSymbols.Group(index), CInt(PlotLayoutMath.LinearValue(xValue, xValue, plot.AxisTop.Intercept, plot.AxisTop.Slope)), CInt(PlotLayoutMath.LinearValue(yValue, yValue, plot.AxisLeft.Intercept, plot.AxisLeft.Slope)), g)
                End If
            End With
            index += ConstantTable2.ConstantHashValue(1)
        Loop
    End Sub

    ''' <summary>
    ''' Overwrites each listed bar setting from the arguments, and Fill goes through
    ''' WindowHelpers.DeepCopy instead of direct assignment. Fields of bar not named here keep their
    ''' previous values.
    ''' </summary>
    Public Sub ApplyBarStyle(ByVal active As Integer, ByVal borderColor As Integer, ByVal borderColorTransparency As Integer, ByVal borderType As Integer, ByVal borderWidth As Integer, ByVal fill As ChartModel.FillStructure, ByVal fillTransparency As Integer, ByVal fillType As Integer, ByVal width As Integer, ByRef bar As ChartModel.BarType)
        bar.Active = active
        With bar
            .BorderColorTransparency = borderColorTransparency
            .BorderWidth = borderWidth
            .BorderColor = borderColor
            .BorderType = borderType
            .Fill = WindowHelpers.DeepCopy(fill)
            .FillTransparency = fillTransparency
            .FillType = fillType
            .Width = width
        End With
    End Sub

    ''' <summary>
    ''' The ARGB setters unpack each packed 32-bit value with Color.FromArgb, alpha in the top byte,
    ''' and delegate to the Color-based setter with the same number of colors.
    ''' </summary>
    Public Sub SetSixColorGradientArgb(ByRef gradient As ChartModel.GradientStructure, ByRef argb1 As Integer, ByRef argb2 As Integer, ByRef argb3 As Integer, ByRef argb4 As Integer, ByRef argb5 As Integer, ByRef argb6 As Integer)
        SetSixColorGradient(gradient, Color.FromArgb(argb1), Color.FromArgb(argb2), Color.FromArgb(argb3), Color.FromArgb(argb4), Color.FromArgb(argb5), Color.FromArgb(argb6))
    End Sub

    Public Sub SetThreeColorGradientArgb(ByRef gradient As ChartModel.GradientStructure, ByRef argb1 As Integer, ByRef argb2 As Integer, ByRef argb3 As Integer)
        SetThreeColorGradient(gradient, Color.FromArgb(argb1), Color.FromArgb(argb2), Color.FromArgb(argb3))
    End Sub

    Public Sub SetTwoColorGradientArgb(ByRef gradient As ChartModel.GradientStructure, ByRef argb1 As Integer, ByRef argb2 As Integer)
        SetTwoColorGradient(gradient, Color.FromArgb(argb1), Color.FromArgb(argb2))
    End Sub

    ''' <summary>
    ''' Replaces the gradient with fresh stops. Version and N are set, and both arrays are
    ''' reallocated with upper bound N plus the ConstantHashValue(1) entry minus one. Any stops held
    ''' before are discarded.
    ''' </summary>
    Public Sub SetSixColorGradient(ByRef gradient As ChartModel.GradientStructure, ByRef color1 As Color, ByRef color2 As Color, ByRef color3 As Color, ByRef color4 As Color, ByRef color5 As Color, ByRef color6 As Color)
        With gradient
            .Version = ConstantTable2.ConstantHashValue(0)
            .N = ConstantTable2.ConstantHashValue(8)
            ' Position and Color get the same length because every stop below writes to both at
            ' one index.
            .Position = New Single(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Color = New Color(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            ' Stops are written at table-derived indices rather than in array order, and each
            ' position and its color share an index.
            .Position(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantFloatValue(15)
            .Color(ConstantTable2.ConstantHashValue(1)) = color1
            .Position(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(79)
            .Color(ConstantTable2.ConstantHashValue(2)) = color2
            .Position(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantFloatValue(80)
            .Color(ConstantTable2.ConstantHashValue(12)) = color3
            .Position(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantFloatValue(81)
            .Color(ConstantTable2.ConstantHashValue(7)) = color4
            .Position(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantFloatValue(38)
            .Color(ConstantTable2.ConstantHashValue(15)) = color5
            .Position(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantFloatValue(0)
            .Color(ConstantTable2.ConstantHashValue(8)) = color6
        End With
    End Sub

    ''' <summary>
    ''' Same pattern with three stops. As in the six-color setter, the first color sits at the
    ''' ConstantFloatValue(15) position and the last at the ConstantFloatValue(0) position.
    ''' </summary>
    Public Sub SetThreeColorGradient(ByRef gradient As ChartModel.GradientStructure, ByRef color1 As Color, ByRef color2 As Color, ByRef color3 As Color)
        With gradient
            .Version = ConstantTable2.ConstantHashValue(0)
            .N = ConstantTable2.ConstantHashValue(12)
            .Position = New Single(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Color = New Color(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Position(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantFloatValue(15)
            .Color(ConstantTable2.ConstantHashValue(1)) = color1
            .Position(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(2)
            .Color(ConstantTable2.ConstantHashValue(2)) = color2
            .Position(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantFloatValue(0)
            .Color(ConstantTable2.ConstantHashValue(12)) = color3
        End With
    End Sub

    ''' <summary>
    ''' Two stops: color1 at the ConstantFloatValue(15) position and color2 at the
    ''' ConstantFloatValue(0) position.
    ''' </summary>
    Public Sub SetTwoColorGradient(ByRef gradient As ChartModel.GradientStructure, ByRef color1 As Color, ByRef color2 As Color)
        With gradient
            .Version = ConstantTable2.ConstantHashValue(0)
            .N = ConstantTable2.ConstantHashValue(2)
            .Position = New Single(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Color = New Color(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Position(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantFloatValue(15)
            .Color(ConstantTable2.ConstantHashValue(1)) = color1
            .Position(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(0)
            .Color(ConstantTable2.ConstantHashValue(2)) = color2
        End With
    End Sub

    ''' <summary>
    ''' Same two-stop layout as SetTwoColorGradient, with Color.White fixed as the second color, so
    ''' only the first stop follows the caller.
    ''' </summary>
    Public Sub SetOneColorGradient(ByRef gradient As ChartModel.GradientStructure, ByRef color1 As Color)
        With gradient
            .Version = ConstantTable2.ConstantHashValue(0)
            .N = ConstantTable2.ConstantHashValue(2)
            .Position = New Single(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Color = New Color(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Position(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantFloatValue(15)
            .Color(ConstantTable2.ConstantHashValue(1)) = color1
            .Position(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(0)
            .Color(ConstantTable2.ConstantHashValue(2)) = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Uses the pattern of the group selected by lines.Grp, so Grp must be a valid index into
    ''' Group.
    ''' </summary>
    Public Sub ApplyDropDownPattern(ByRef lines As ChartModel.LineGroupsStructure, ByRef button As DropDownButton)
        PaintDropDownButton(lines.Group(lines.Grp).Style.Pattern.PatternChoice, button)
    End Sub

    ''' <summary>
    ''' Resets Version from the table and copies the three settings from the arguments.
    ''' </summary>
    Public Sub SetLineAddEnds(ByVal active As Integer, ByVal addToStart As Integer, ByVal addToEnd As Integer, ByRef addEnds As ChartModel.LineAddEndsType)
        With addEnds
            .Version = ConstantTable2.ConstantHashValue(0)
            .Active = active
            .AddToStart = addToStart
            .AddToEnd = addToEnd
        End With
    End Sub

    ''' <summary>
    ''' Returns a width for layout. The text shape chosen by the ConstantHashValue(3444) entry, with
    ''' non-empty text, yields the measured width of that text. The text shape with empty text
    ''' yields the ConstantFloatValue(15) entry. Any other shape yields Radius times the
    ''' ConstantFloatValue(3) entry.
    ''' </summary>
    Public Function GetSymbolSize(ByVal symbol As ChartModel.SymbolStructure, ByVal g As Graphics) As Single
        Dim size As Single
        Dim textLine As ChartModel.TextLineStructure
        Dim textHeight As Single
        Dim textWidth As Single
        If symbol.Shape.Value = ConstantTable2.ConstantHashValue(3444) Then
            If symbol.Shape.Text.Length > ConstantTable2.ConstantHashValue(0) Then
                ' Font size grows with Radius and shrinks with GlobalState.ScaleFactor.
                ' ScaleFactor must be nonzero, because dividing by zero gives a non-finite value
                ' that CDec cannot convert.
                Dim fontSize As Decimal = CDec(ConstantTable2.ConstantFloatValue(6) * symbol.Radius / GlobalState.ScaleFactor)
                ' A zero size, for example from a zero Radius, is replaced by a table default so
                ' the text is measured with a usable font.
                If fontSize = 0 Then
                    fontSize = ConstantTable2.ConstantHashValue(25)
                End If
                Dim symbolSize As Single
                ' Above this threshold, the font size is also scaled by PcntSize and a table
                ' factor.
                If symbol.PcntSize > ConstantTable2.ConstantFloatValue(15) Then
                    symbolSize = CSng(symbol.Radius * symbol.PcntSize * ConstantTable2.ConstantKeyValue(282))
                    fontSize = CDec(CSng(fontSize) * symbol.PcntSize * ConstantTable2.ConstantKeyValue(45))
                Else
                    symbolSize = symbol.Radius * ConstantTable2.ConstantFloatValue(3)
                End If
                If symbolSize <= ConstantTable2.ConstantFloatValue(15) Then
                    symbolSize = ConstantTable2.ConstantFloatValue(0)
                End If
                textLine.Font.FontName = symbol.Shape.FontName
                textLine.Text = symbol.Shape.Text
                ' CInt rounds the Decimal size to a whole number, using banker's rounding at exact
                ' halves.
                textLine.Font.Size = CInt(fontSize)
                PlotLayoutMath.MeasureTextLine(textLine, textWidth, textHeight, g)
                ' Only the width feeds the result; the height that MeasureTextLine reports does
                ' not affect it.
                size = textWidth
                Return size
            End If
            size = ConstantTable2.ConstantFloatValue(15)
        Else
            size = symbol.Radius * ConstantTable2.ConstantFloatValue(3)
        End If
        Return size
    End Function

    ''' <summary>
    ''' Draws the symbol on a new bitmap whose size comes from width and height through
    ''' MeasureHelper, at x and y converted the same way. Using disposes the Graphics before the
    ''' bitmap is handed out, so drawing is finished when image is set. The bitmap is not disposed
    ''' here, so the caller owns it, and any Image already in image is replaced without being
    ''' disposed.
    ''' </summary>
    Public Sub RenderSymbolImage(ByRef symbol As ChartModel.SymbolStructure, ByRef x As Single, ByRef y As Single, ByVal height As Integer, ByVal width As Integer, ByRef image As Image)
        Dim bmp As New Bitmap(MeasureHelper.ScaleWidth(width, ConstantTable2.ConstantHashValue(0)), MeasureHelper.ScaleHeight(height, ConstantTable2.ConstantHashValue(0)))
        Using g As Graphics = Graphics.FromImage(bmp)
            DrawSymbol(symbol, CSng(MeasureHelper.ScaleX(x, ConstantTable2.ConstantHashValue(0))), CSng(MeasureHelper.ScaleY(y, ConstantTable2.ConstantHashValue(0))), g)
        End Using
        image = bmp
    End Sub

End Module
