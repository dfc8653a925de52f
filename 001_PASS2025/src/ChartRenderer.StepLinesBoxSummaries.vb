' Helpers for the chart renderer that split a polyline at break markers and draw each run
' antialiased, draw styled line groups, and compute box-plot quartiles, fences and adjacent values
' for each group. Small formatting helpers cover numbers, fill colours, symbol sizes, legend
' sections and string-table text. DrawStepLine gathers each run into a scratch array and hands it
' to DrawAntialiasedLines, which leaves the Graphics in antialias mode for any later drawing.
' ComputeBoxPlotSummaries writes into FiveSummary entries that must already hold Percentile,
' InnerFence and OuterFence. FormatValueText formats through this module's own FormatNumber.
Imports System.Drawing.Drawing2D

Partial Module ChartRenderer

    ''' <summary>
    ''' LineOrient 0 tests X against BreakValue and 1 tests Y; any other value draws nothing. A run
    ''' ends wherever two consecutive points both sit on BreakValue. Example with Points=4 and X
    ''' values 10,20,B,B,30: at j=3 the points 10,20,B are drawn, then B,30 are drawn after the
    ''' loop.
    ''' </summary>
    Friend Sub DrawStepLine(LineOrient As Integer,
                            BreakValue As Integer,
                            Points As Integer,
                            LineArray() As Point,
                            pn As Pen,
                            ByRef gr As Graphics)

        ' Scratch buffer for the current run, sized for the worst case of every point in one run;
        ' i stays 0, so np1 always equals k.
        Dim arrayi(Points) As Point
        Dim i, j, k, np1 As Integer
        i = 0
        k = 0
        Select Case LineOrient
            Case 0
                np1 = 0
                arrayi(i).X = LineArray(i).X
                arrayi(i).Y = LineArray(i).Y
                For j = 1 To Points
                    k += 1
                    arrayi(k).X = LineArray(j).X
                    arrayi(k).Y = LineArray(j).Y
                    np1 = k - i
                    If (arrayi(k - 1).X = BreakValue) And (arrayi(k).X = BreakValue) Then  'linebreak
                        'Draw the found line (set of points)
                        np1 = np1 - 1
                        ' DrawLines needs at least two points, and np1 > 0 guarantees that, since
                        ' the array keeps indices 0..np1.
                        If np1 > 0 Then
                            ' Truncating drops the second break point just added, so
                            ' DrawAntialiasedLines, which draws the whole array, sees only the
                            ' finished run.
                            ReDim Preserve arrayi(np1)
                            DrawAntialiasedLines(np1, arrayi, pn, gr)
                        End If

                        'Reinitialize for next start
                        i = 0
                        k = 0
                        ReDim arrayi(Points)
                        ' The second break point becomes the start of the next run, so the
                        ' following segment begins on the break line.
                        arrayi(i).X = LineArray(j).X
                        arrayi(i).Y = LineArray(j).Y
                        np1 = 0
                    End If
                Next j

                ' Draws the last run, which no break closed; a lone trailing point leaves np1 at 0
                ' and is skipped.
                If np1 > 0 Then
                    ReDim Preserve arrayi(np1)
                    DrawAntialiasedLines(np1, arrayi, pn, gr)
                End If

            Case 1
                np1 = 0
                arrayi(i).X = LineArray(i).X
                arrayi(i).Y = LineArray(i).Y
                For j = 1 To Points
                    k += 1
                    arrayi(k).X = LineArray(j).X
                    arrayi(k).Y = LineArray(j).Y
                    np1 = k - i
                    If (arrayi(k - 1).Y = BreakValue) And (arrayi(k).Y = BreakValue) Then  'linebreak
                        'Draw the found line (set of points)
                        np1 = np1 - 1
                        If np1 > 0 Then
                            ReDim Preserve arrayi(np1)
                            DrawAntialiasedLines(np1, arrayi, pn, gr)
                        End If

                        'Reinitialize for next start
                        i = 0
                        k = 0
                        ReDim arrayi(Points)
                        arrayi(i).X = LineArray(j).X
                        arrayi(i).Y = LineArray(j).Y
                        np1 = 0
                    End If
                Next j

                If np1 > 0 Then
                    ReDim Preserve arrayi(np1)
                    DrawAntialiasedLines(np1, arrayi, pn, gr)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' nn is not read; every element of LineArray is drawn, so callers must size the array to the
    ''' run. The smoothing mode stays set on gr after the call.
    ''' </summary>
    Friend Sub DrawAntialiasedLines(nn As Integer, LineArray() As Point, pn As Pen, ByRef gr As Graphics)
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.DrawLines(pn, LineArray)
    End Sub

    ''' <summary>
    ''' Looks up the line style for LineIndex in the group, then passes the five values unchanged to
    ''' DrawLineSegment.
    ''' </summary>
    Friend Sub DrawLineGroup(LineIndex As Integer,
                             Value1 As Integer,
                             Value2 As Integer,
                             Value3 As Integer,
                             Value4 As Integer,
                             Value5 As Integer,
                             ByRef LineGroup As LineGroupsStructure,
                             ByRef gr As Graphics)

        Dim LineItem As LineStructure
        Dim Arg1, Arg2, Arg3, Arg4, Arg5 As Integer
        Arg1 = Value1
        Arg2 = Value2
        Arg3 = Value3
        Arg4 = Value4
        Arg5 = Value5
        LineItem = GetDefaultLineGroupByIndex(LineIndex, LineGroup)

        DrawLineSegment(Arg1, Arg2, Arg3, Arg4, Arg5, LineItem, gr)

    End Sub

    ''' <summary>
    ''' For each group from GroupStart to NumGroupsActive, this collects the group's members into
    ''' DeterList (1-based) and fills in that group's quartiles, severe fences and adjacent values.
    ''' The adjacent scans treat DeterList as ordering ArrayDist ascending.
    ''' </summary>
    Public Sub ComputeBoxPlotSummaries(BoxPlot As BorderBoxPlotType,
                                       ArrayDist() As Double,
                                       ArrayOrderColIndices() As Integer,
                                       ArrayBands() As Integer,
                                       ByRef FiveSummary() As FiveNumberSummaryType)

        Dim GroupCount, IntCalc, TotalBands, i, J, MedianIndex, QuartileIndex, UpperJPoint, LowerJPoint As Integer
        Dim DeterList() As Integer
        Dim InterQRange, UpperInnerF, LowerInnerF As Double

        TotalBands = BoxPlot.PointCount
        If TotalBands < 1 Then
            Exit Sub
        End If

        'Find number of Group Intervals in GroupIndex
        ReDim DeterList(TotalBands)
        Dim p1 = BoxPlot.GroupStart
        Dim p2 = BoxPlot.NumGroupsActive

        For GroupCount = p1 To p2
            IntCalc = 0
            Select Case BoxPlot.GroupType
                ' GroupType 0 keeps only the entries whose band equals the current group, in their
                ' existing order; GroupType 1 puts every band into each group.
                Case 0
                    For i = 1 To TotalBands
                        If ArrayBands(i) = GroupCount Then
                            IntCalc = IntCalc + 1
                            DeterList(IntCalc) = ArrayOrderColIndices(i)
                        End If
                    Next i

                Case 1
                    IntCalc = TotalBands
                    For i = 1 To TotalBands
                        DeterList(i) = ArrayOrderColIndices(i)
                    Next i

            End Select
            With FiveSummary(GroupCount)
                .Q75 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(142), IntCalc, ArrayDist, DeterList)
                .Q50 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(11), IntCalc, ArrayDist, DeterList)
                .Q25 = Interpolation2.InterpolateTable(.Percentile, ConstantTable2.ConstantKeyValue(267), IntCalc, ArrayDist, DeterList)

                ' The fences sit at Q75 + k·IQR and Q25 − k·IQR. The inner ones are kept only
                ' locally, to find the adjacent values.
                InterQRange = .Q75 - .Q25
                UpperInnerF = .Q75 + .InnerFence * InterQRange   'inner upper fence
                .UpperSevere = .Q75 + .OuterFence * InterQRange  'outer upper fence (high severe outlier)
                LowerInnerF = .Q25 - .InnerFence * InterQRange   'inner lower fence
                .LowerSevere = .Q25 - .OuterFence * InterQRange  'outer lower fence (low severe outlier)

                ' These indices are approximate median and quartile positions, used only as
                ' starting points for the scans. Example: IntCalc=10 gives MedianIndex 5, and
                ' QuartileIndex CInt(2.5)=2 because of banker's rounding, provided both exceed the
                ' constant floor.
                MedianIndex = CInt(NumericHelpers.MaxDouble(IntCalc / 2, ConstantTable2.ConstantKeyValue(0)))
                QuartileIndex = CInt(NumericHelpers.MaxDouble(MedianIndex / 2, ConstantTable2.ConstantKeyValue(0)))

                'The upper adjacent first starts at the largest band interval
                UpperJPoint = NumericHelpers.MaxIntValue(MedianIndex + QuartileIndex - 2, 1)
                ' If no crossing is found, the upper adjacent defaults to the last (largest)
                ' member.
                .UpperAdjacent = ArrayDist(DeterList(IntCalc))
                For J = UpperJPoint To IntCalc - 1
                    If J Mod ConstantTable2.ConstantHashValue(29) = 0 Then
                        WindowHelpers.HighlightSelectionRed()
                    End If

                    ' This finds the first J at or above UpperJPoint where the inner upper fence
                    ' lies between consecutive values, and takes the value just inside the fence.
                    ' With the example above, the scan runs from J=5 to 9.
                    If ArrayDist(DeterList(J)) <= UpperInnerF AndAlso
                       UpperInnerF < ArrayDist(DeterList(J + 1)) Then

                        .UpperAdjacent = ArrayDist(DeterList(J))
                        Exit For

                    End If
                Next J

                ' The whisker end is never allowed inside the box.
                If .UpperAdjacent < .Q75 Then
                    .UpperAdjacent = .Q75
                End If

                'The lower adjacent first starts at the smallest band interval
                LowerJPoint = NumericHelpers.MinOfTwoInts(NumericHelpers.MaxIntValue(MedianIndex - QuartileIndex + 2, 1), IntCalc)
                ' If no crossing is found, the lower adjacent defaults to the first (smallest)
                ' member. The scan walks downward, for example from J=min(max(5−2+2,1),10)=5 to 2.
                .LowerAdjacent = ArrayDist(DeterList(1))

                For J = LowerJPoint To 2 Step -1
                    If ArrayDist(DeterList(J)) >= LowerInnerF AndAlso
                       LowerInnerF > ArrayDist(DeterList(J - 1)) Then

                        .LowerAdjacent = ArrayDist(DeterList(J))
                        Exit For

                    End If
                Next J

                If .LowerAdjacent > .Q25 Then
                    .LowerAdjacent = .Q25
                End If

            End With   'Next groupings
        Next GroupCount

    End Sub

    ''' <summary>
    ''' The result starts as the plain CStr text and is replaced only when VarDataType is 0 and the
    ''' value is numeric. Type 1 and other types keep the plain text, and so does any formatting
    ''' exception.
    ''' </summary>
    Public Function FormatValueText(NumValue As Object, FormatInf As NumberFormatStructure) As String

        Dim FormatS As String
        FormatS = CStr(NumValue)
        Try
            Select Case FormatInf.VarDataType
                Case 0
                    If IsNumeric(NumValue) Then FormatS = FormatNumber(CDbl(NumValue), FormatInf.OutNumberFormatString)
                Case 1
            End Select

        Catch nes As Exception
            'Return default string
            FormatS = CStr(NumValue)
        End Try
        Return FormatS
    End Function

    ''' <summary>
    ''' SectionFlag is owned by the caller: while it is 0 and items exist, a new section is opened
    ''' and the flag is set, so later calls add to that same section until the caller resets the
    ''' flag. Example: NumSections 2 becomes 3, and SectionCount(3) goes from 0 to 1.
    ''' </summary>
    Public Sub AddLegendSection(ByRef SectionFlag As Integer, ItemCount As Integer, ByRef Legend As LegendType)

        If SectionFlag = 0 And ItemCount > 0 Then
            SectionFlag = 1
            Legend.NumSections = Legend.NumSections + 1
            ReDim Preserve Legend.SectionCount(Legend.NumSections)
        End If
        ' Runs on every call, so even with ItemCount 0 the last existing section is incremented.
        Legend.SectionCount(Legend.NumSections) = Legend.SectionCount(Legend.NumSections) + 1
    End Sub

    ''' <summary>
    ''' A solid fill returns its colour and a gradient returns a middle stop; any other brush type
    ''' returns black.
    ''' </summary>
    Public Function GetFillArgb(ByRef Fill As FillStructure) As Integer

        Dim ColorIndex As Integer
        Select Case Fill.BrushType
            Case 1
                GetFillArgb = Fill.SolidColor.ToArgb
            Case 2
                Select Case Fill.Gradient.PointCount
                    ' For 1–8 points the index is the point count halved and rounded up. Above 8
                    ' it is CInt(n/2), so 9 gives 4 (banker's rounding) and 10 gives 5; a count of
                    ' 0 gives index 0.
                    Case 1, 2
                        ColorIndex = 1
                    Case 3, 4
                        ColorIndex = 2
                    Case 5, 6
                        ColorIndex = 3
                    Case 7, 8
                        ColorIndex = 4
                    Case Else
                        ColorIndex = CInt(Fill.Gradient.PointCount / 2)
                End Select
                GetFillArgb = Fill.Gradient.Color(ColorIndex).ToArgb
            Case Else
                GetFillArgb = Color.Black.ToArgb
        End Select
    End Function

    ''' <summary>
    ''' Copies only alignment, rotation, shift and margin settings; the target's text and font are
    ''' left as they were.
    ''' </summary>
    Public Sub CopyTextLineFormat(Source As TextLineStructure, ByRef Target As TextLineStructure)
        Target.HortAlign = Source.HortAlign
        Target.Rotation = Source.Rotation
        Target.VertAlign = Source.VertAlign
        Target.ShiftH = Source.ShiftH
        Target.ShiftV = Source.ShiftV
        Target.MarginAbove = Source.MarginAbove
        Target.MarginBelow = Source.MarginBelow
    End Sub

    ''' <summary>
    ''' A shape matching the constant-table value is sized by measuring its text. With empty text it
    ''' gets a fixed size, and any other shape is sized from its radius times a constant.
    ''' </summary>
    Public Function GetSymbolSize(Symbol As SymbolStructure, gr As Graphics) As Single

        Dim SymSize As Single
        Dim TextLine As TextLineStructure
        Dim TextHeight, TextWidth As Single

        If Symbol.Shape.Value = ConstantTable2.ConstantHashValue(3444) Then
            If Symbol.Shape.Text.Length > 0 Then
                ' Font size scales with Radius relative to GlobalState.BaseSymbolRadius, and a
                ' zero result falls back to a constant size. When PcntSize is above the threshold,
                ' the font is scaled by it as well.
                Dim FontSize As Decimal = CDec(ConstantTable2.ConstantSingleValue(6) * Symbol.Radius / GlobalState.BaseSymbolRadius)
                If FontSize = 0 Then
                    FontSize = CDec(ConstantTable2.ConstantHashValue(25))
                End If
                Dim Diameter As Single
                If Symbol.PcntSize > ConstantTable2.ConstantSingleValue(15) Then
                    Diameter = CSng(Symbol.Radius * Symbol.PcntSize * ConstantTable2.ConstantKeyValue(282))
                    FontSize = CDec(CSng(FontSize) * Symbol.PcntSize * ConstantTable2.ConstantKeyValue(45))
                Else
                    Diameter = Symbol.Radius * ConstantTable2.ConstantSingleValue(3)
                End If
                If Diameter <= ConstantTable2.ConstantSingleValue(15) Then
                    Diameter = ConstantTable2.ConstantSingleValue(0)
                End If
                TextLine.AllocateArrays()
                TextLine.Font.FontName = Symbol.Shape.FontName
                TextLine.Font.Size = CInt(FontSize)
                TextLine.Text = Symbol.Shape.Text
                MeasureTextLine(TextLine, TextWidth, TextHeight, gr)
                ' Only the measured width is used as the symbol size; the height is ignored.
                SymSize = TextWidth
            Else
                SymSize = ConstantTable2.ConstantSingleValue(15)
            End If
        Else
            SymSize = Symbol.Radius * ConstantTable2.ConstantSingleValue(3)
        End If
        Return SymSize
    End Function

    Public Function FormatNumber(NumValue As Double, FormatString As String) As String

        Dim FormatS As String = ""
        Try
            ' A value equal to the constant-table entry yields an empty string instead of
            ' formatted text; if Format throws, the plain CStr text is returned.
            If NumValue <> ConstantTable2.ConstantKeyValue(9) Then
                FormatS = Format(NumValue, FormatString)
            End If
        Catch nes As Exception
            FormatS = CStr(NumValue)
        End Try
        Return FormatS
    End Function

    Public Function BoolToString(ByVal p As Boolean) As String
        Dim Result As String
        If p Then
            Result = StringTable.GetString(1520232)
        Else
            Result = StringTable.GetString(1520209)
        End If
        Return Result
    End Function

    Public Sub AppendWrapped(ByVal p As Boolean, ByRef Text As String)
        If p Then
            Text = Text & StringTable.GetString(1520413) & Text & StringTable.GetString(1520400)
        End If
    End Sub

    ''' <summary>
    ''' StrDup repeats only the first character of the second entry, Count times, after the leading
    ''' entry. A Count of 0 returns just the leading entry, and a negative Count makes StrDup throw.
    ''' </summary>
    Public Function BuildIndent(ByVal Count As Integer) As String
        Return StringTable.GetString(1520556) & StrDup(Count, StringTable.GetString(1520558))
    End Function

    Public Sub AppendSeparator(ByVal p As Boolean, ByRef Text As String)
        ' Exit Sub makes the two entries mutually exclusive, so exactly one separator is appended
        ' per call.
        If p Then
            Text = Text & StringTable.GetString(1520520)
            Exit Sub
        End If
        Text = Text & StringTable.GetString(1520628)
    End Sub

    ''' <summary>
    ''' The optional prefix is appended first, then one of two suffixes chosen by p, so a call
    ''' appends one or two entries.
    ''' </summary>
    Public Sub AppendConditionalSuffix(ByVal p As Boolean, ByVal AddPrefix As Boolean, ByRef Text As String)
        If AddPrefix Then
            Text = Text & StringTable.GetString(1520630)
        End If
        If p Then
            Text = Text & StringTable.GetString(1520592)
        Else
            Text = Text & StringTable.GetString(1520597)
        End If
    End Sub

    Public Sub SetSymbolText(ByRef ShapeText As String, ByRef FontName As String, ByRef Symbol As SymbolStructure)
        Try
            With Symbol
                ' The setting is looked up from the shape text and font name. If the lookup or the
                ' parse throws, the catch parses a fixed string-table entry instead, so the symbol
                ' is still given a shape.
                .ParseSymbol(MeasureHelper.ReadSetting(0, ShapeText, FontName, StringTable.GetString(1520591), ConstantTable2.ConstantHashValue(451)))
            End With
        Catch ex As Exception
            Symbol.ParseSymbol(StringTable.GetString(1510460))
        End Try
    End Sub

End Module
