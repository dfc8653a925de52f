' Converts chart-model structures to delimited text and reads some of them back. Each Format
' function joins a structure's fields with a separator from the string table, in a fixed order,
' and calls other serializers for nested parts, so a whole scatter plot becomes one string. Counts
' are written before the lists they describe, so a reader knows how many entries follow. The Parse
' subs split text with DelimitedTextParser.SplitFields and check the field count. If there are
' enough fields they assign them by position; if not, they reset the target to defaults. Writers
' and readers only agree if the field order matches in both.
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Reflection
Imports Extreme.Statistics
Imports System.Data.OleDb
Imports Nevron.Chart
Imports Nevron.Chart.WinForm
Imports System.Drawing.Imaging

Partial Module ChartSerializer

    ''' <summary>
    ''' Writes a leading header entry from the string table, then the eleven title lines in a fixed
    ''' order, then the comment count, then each comment.
    ''' </summary>
    Public Function FormatTitles(ByRef titles As ChartModel.TitlesStructure) As String
        Dim i, j As Integer
        Dim g As String
        Dim nl As String = StringTable.GetString(2607584)
        g = StringTable.GetString(2607591)

        g = g & nl & FormatTextLine(titles.DataPoint)
        g = g & nl & FormatTextLine(titles.TitleLeft1)
        g = g & nl & FormatTextLine(titles.TitleLeft2)
        g = g & nl & FormatTextLine(titles.TitleRight1)
        g = g & nl & FormatTextLine(titles.TitleRight2)
        g = g & nl & FormatTextLine(titles.TitleBottom1)
        g = g & nl & FormatTextLine(titles.TitleBottom2)
        g = g & nl & FormatTextLine(titles.TitleTop1)
        g = g & nl & FormatTextLine(titles.TitleTop2)
        g = g & nl & FormatTextLine(titles.TitleDepth1)
        g = g & nl & FormatTextLine(titles.TitleDepth2)
        g = g & nl & titles.NumComments.ToString

        ' With NumComments = 2, the field "2" is followed by Comments(1) and Comments(2). Element
        ' 0 is never written, and a count of zero or less writes no comments.
        i = titles.NumComments

        For j = 1 To i
            g = g & nl & FormatTextLine(titles.Comments(j))
        Next

        Return g
    End Function

    ''' <summary>
    ''' One expression joins 32 fields: the version and 31 meta settings, each through ToString.
    ''' There is no count or nesting, so the output always has the same number of fields.
    ''' </summary>
    Public Function FormatMeta(ByRef meta As ChartModel.MetaType) As String

        Dim nl As String = StringTable.GetString(2607562)
        Return meta.Version.ToString + nl + meta.AxisTop.ToString _
            + nl + meta.AxisBottom.ToString + nl + meta.AxisLeft.ToString + nl + meta.AxisRight.ToString _
            + nl + meta.ExtendXLeft.ToString + nl + meta.ExtendXRight.ToString + nl + meta.ExtendXLeftActive.ToString _
            + nl + meta.ExtendXRightActive.ToString + nl + meta.ExtendYTop.ToString + nl + meta.ExtendYBottom.ToString _
            + nl + meta.ExtendYTopActive.ToString + nl + meta.ExtendYBottomActive.ToString + nl + meta.Bottom.ToString _
            + nl + meta.LegendTop.ToString + nl + meta.LegendLeft.ToString + nl + meta.LegendLength.ToString _
            + nl + meta.Placement.ToString + nl + meta.RightEdge.ToString + nl + meta.ShowAxisLeft.ToString _
            + nl + meta.ShowAxisRight.ToString + nl + meta.ShowAxisTop.ToString + nl + meta.ShowAxisBottom.ToString _
            + nl + meta.ShowLegend.ToString + nl + meta.TitleTop1.ToString + nl + meta.TitleTop2.ToString _
            + nl + meta.TitleBottom1.ToString + nl + meta.TitleBottom2.ToString + nl + meta.TitleLeft1.ToString _
            + nl + meta.TitleLeft2.ToString + nl + meta.TitleRight1.ToString + nl + meta.TitleRight2.ToString
    End Function

    ''' <summary>
    ''' Writes the version, the scalar reference settings and the label, then NumRefs, then one
    ''' value/label pair per reference.
    ''' </summary>
    Public Function FormatReferenceLines(ByRef refs As ChartModel.RefStructure) As String
        Dim i, j As Integer
        Dim g As String
        Dim nl As String
        g = refs.Version.ToString

        nl = StringTable.GetString(2607557)
        g = g & nl & refs.Active.ToString
        g = g & nl & refs.Characters.ToString
        g = g & nl & refs.DecimalsIn.ToString
        g = g & nl & refs.ExtendMinorTicks.ToString
        g = g & nl & FormatTextLine(refs.Label)
        g = g & nl & refs.MaxHold
        g = g & nl & refs.MaxLineStr
        g = g & nl & refs.MaxRefPtStr
        g = g & nl & refs.Maximum.ToString
        g = g & nl & refs.MinHold
        g = g & nl & refs.MinLineStr
        g = g & nl & refs.MinRefPtStr
        g = g & nl & refs.Minimum.ToString
        g = g & nl & refs.MajorCountIn.ToString
        g = g & nl & refs.MajorList
        g = g & nl & refs.MajorUnitIn.ToString
        g = g & nl & refs.MajorUnitType.ToString
        g = g & nl & refs.MajorType.ToString
        g = g & nl & refs.MinorCountIn.ToString
        g = g & nl & refs.MinorList
        g = g & nl & refs.MinorType.ToString
        g = g & nl & refs.Position.ToString
        g = g & nl & refs.Rotation.ToString
        g = g & nl & refs.Type.ToString
        g = g & nl & refs.NumRefs.ToString

        j = refs.NumRefs

        ' The loop runs from index 0 through NumRefs inclusive. NumRefs = 3 writes four pairs
        ' (indices 0 to 3), unlike the title comments, which start at 1. Each value goes through
        ' CStr.
        For i = 0 To j
            g = g & nl & CStr(refs.RefValue(i))
            g = g & nl & refs.RefLab(i)
        Next

        Return g
    End Function

    ''' <summary>
    ''' Flattens a whole scatter plot by calling the sibling serializers in a fixed sequence. Any
    ''' reader must consume the nested blocks in exactly this order, because each block sits between
    ''' plain separators with no name attached.
    ''' </summary>
    Public Function FormatScatterPlot(ByRef plot As ChartModel.ScatterPlotType) As String
        Dim nl As String = StringTable.GetString(2607791)
        Dim j As Integer
        Dim f4 As Integer
        Dim g As String

        ' The five counts come right after the version, before the blocks they size. Only NumLines
        ' and NumOrder drive loops here.
        g = plot.Version.ToString
        g = g & nl & plot.NumItems.ToString
        g = g & nl & plot.NumLines.ToString
        g = g & nl & plot.NumOrder.ToString
        g = g & nl & plot.NumSyms.ToString
        g = g & nl & plot.NumSymRefs.ToString
        g = g & nl & SerializeAxisParms(plot.AxisTop)
        g = g & nl & SerializeAxisParms(plot.AxisBottom)
        g = g & nl & SerializeAxisParms(plot.AxisLeft)
        g = g & nl & SerializeAxisParms(plot.AxisRight)
        g = g & nl & SerializeBoxPlotBorder(plot.BorderBoxHort)
        g = g & nl & SerializeBoxPlotBorder(plot.BorderBoxVert)
        g = g & nl & SerializeDotPlotBorder(plot.BorderDotHort)
        g = g & nl & SerializeDotPlotBorder(plot.BorderDotVert)
        g = g & nl & SerializeDTraceBorder(plot.BorderDTraceHort)
        g = g & nl & SerializeDTraceBorder(plot.BorderDTraceVert)
        g = g & nl & SerializeHistoBorder(plot.BorderHistoHort)
        g = g & nl & SerializeHistoBorder(plot.BorderHistoVert)

        ' Each border-order array always contributes thirteen entries (indices 0 to 12), whatever
        ' the other counts hold.
        For j = 0 To 12
            g = g & nl & plot.BorderOrderHort(j).ToString
        Next

        For j = 0 To 12
            g = g & nl & plot.BorderOrderVert(j).ToString
        Next

        g = g & nl & SerializeLine(plot.CLInd)
        g = g & nl & SerializeLine(plot.CLMean)
        g = g & nl & SerializeLine(plot.ConnLine)
        g = g & nl & SerializeBar(plot.DataBarLeft)
        g = g & nl & SerializeBar(plot.DataBarRight)
        g = g & nl & SerializeBar(plot.DataBarTop)
        g = g & nl & SerializeBar(plot.DataBarBottom)
        g = g & nl & SerializeLine(plot.DataLineLeft)
        g = g & nl & SerializeLine(plot.DataLineRight)
        g = g & nl & SerializeLine(plot.DataLineTop)
        g = g & nl & SerializeLine(plot.DataLineBottom)
        g = g & nl & FormatTickmarks(plot.DataTickLeft)
        g = g & nl & FormatTickmarks(plot.DataTickRight)
        g = g & nl & FormatTickmarks(plot.DataTickTop)
        g = g & nl & FormatTickmarks(plot.DataTickBottom)

        f4 = plot.NumLines

        ' Only Line(1) through Line(NumLines) are written, so NumLines = 0 writes no line blocks.
        For j = 1 To f4
            g = g & nl & SerializeActiveLine(plot.Line(j))
        Next

        g = g & nl & SerializeLine1(plot.Line1Hort)
        g = g & nl & SerializeLine1(plot.Line1Vert)
        g = g & nl & SerializeLine1(plot.Line2Hort)
        g = g & nl & SerializeLine1(plot.Line2Vert)
        ' The titles and meta blocks come from FormatTitles and FormatMeta in this module,
        ' embedded whole at this point.
        g = g & nl & FormatTitles(plot.Labs)
        g = g & nl & SerializeLegend(plot.Legend)
        g = g & nl & SerializeLine(plot.Lowess)
        g = g & nl & SerializeLine(plot.MeanLineHort)
        g = g & nl & SerializeLine(plot.MeanLineVert)
        g = g & nl & SerializeLine(plot.MedSmooth)
        g = g & nl & FormatMeta(plot.Meta)

        j = plot.NumOrder

        ' The roles of j and f4 are swapped here. Order is written from index 0 through NumOrder,
        ' so NumOrder = 4 gives five entries.
        For f4 = 0 To j
            g = g & nl & plot.Order(f4).ToString
        Next

        g = g & nl & SerializePlotData(plot.PD)
        g = g & nl & SerializeLine(plot.Poly)
        g = g & nl & SerializeLine(plot.RegLine)
        g = g & nl & SerializeLine(plot.ResidLine)
        g = g & nl & SerializeLine(plot.Spline)
        g = g & nl & FormatSunflower(plot.Sun)
        ' Both symbol sets go through FormatSymbolGroups. Because the argument is ByRef, that
        ' function overwrites NumGroups on the plot's own Symbols and ExtraSymbols.
        g = g & nl & FormatSymbolGroups(plot.Symbols)
        g = g & nl & FormatSymbolGroups(plot.ExtraSymbols)
        g = g & nl & plot.Xfactor.ToString
        g = g & nl & plot.Yfactor.ToString
        g = g & nl & SerializeDataLimits(plot.Ex)

        Return g
    End Function

    ''' <summary>
    ''' Writes a fixed eight fields: version, active flag, the nested line and line-ends blocks, the
    ''' petal limit and the three bin counts.
    ''' </summary>
    Public Function FormatSunflower(ByRef sun As ChartModel.SunFlowerStructure) As String
        Dim nl As String = StringTable.GetString(2607879)
        Return sun.Version.ToString + nl + sun.Active.ToString + nl _
            + SerializeLineGroups(sun.Line) + nl + SerializeLineAddEnds(sun.LineAddEnds) + nl + sun.MaxPetals.ToString + nl _
            + sun.NumXBins.ToString + nl + sun.NumYBins.ToString + nl + sun.NumZBins.ToString
    End Function

    ''' <summary>
    ''' The border color is stored as an integer from ToArgb, which keeps its alpha channel. The
    ''' shape's type, character set, code page and alphabet are appended after the fill and
    ''' transparency fields rather than next to the other shape fields.
    ''' </summary>
    Public Function FormatSymbol(ByRef symbol As ChartModel.SymbolStructure) As String
        Dim nl As String = StringTable.GetString(2608018)
        Return symbol.Version.ToString + nl + symbol.BorderWidth.ToString + nl + symbol.FontSize.ToString _
            + nl + symbol.PcntSize.ToString + nl + symbol.Radius.ToString + nl + symbol.BorderColor.ToArgb.ToString _
            + nl + symbol.Shape.Value.ToString + nl + symbol.Shape.FontName + nl + symbol.Shape.Text + nl _
            + SerializeFill(symbol.Fill) + nl + symbol.BorderColorTransparency.ToString + nl + symbol.FillTransparency.ToString _
            + nl + symbol.Shape.ShapeType.ToString + nl + symbol.Shape.CharacterSet.ToString + nl + symbol.Shape.CodePage.ToString + nl + symbol.Shape.Alphabet.ToString
    End Function

    ''' <summary>
    ''' Recomputes NumGroups as Group.Count() - 1 before writing it, and the ByRef parameter passes
    ''' that value back to the caller. A Group array with 4 elements gives NumGroups = 3, then four
    ''' symbol blocks and four Value entries (indices 0 to 3).
    ''' </summary>
    Public Function FormatSymbolGroups(ByRef groups As ChartModel.SymbolGroupsStructure) As String
        Dim i As Integer
        Dim j As Integer
        Dim f2 As Integer
        Dim f3 As Integer
        Dim g As String
        Dim nl As String = StringTable.GetString(2606246)

        g = groups.Version.ToString
        groups.NumGroups = groups.Group.Count() - 1
        g = g & nl & groups.NumGroups.ToString
        g = g & nl & groups.NumRefs.ToString

        f2 = groups.NumGroups

        For f3 = 0 To f2
            g = g & nl & FormatSymbol(groups.Group(f3))
        Next

        For i = 0 To groups.NumGroups
            g = g & nl & groups.Value(i)
        Next

        ' References are written from 1 through NumRefs, with three fields each: active flag,
        ' LocationX and LocationY.
        For j = 1 To groups.NumRefs
            g = g & nl & groups.Ref(j).Active.ToString
            g = g & nl & groups.Ref(j).LocationX
            g = g & nl & groups.Ref(j).LocationY
        Next

        g = g & nl & groups.ShowSymbols.ToString

        Return g
    End Function

    ''' <summary>
    ''' Writes the version, the nested brush and pen, the font number, radius, text and type, and
    ''' the fill last.
    ''' </summary>
    Public Function FormatSymbolType(ByRef sym As ChartModel.SymType) As String
        Dim nl As String = StringTable.GetString(2606384)
        Return sym.Version.ToString + nl + SerializeBrush(sym.Brsh) + nl + SerializePen(sym.PN) + nl _
            + sym.Fontnum.ToString + nl + sym.Radius.ToString + nl + sym.Text + nl + sym.Type.ToString + nl _
            + SerializeFill(sym.Fill)
    End Function

    ''' <summary>
    ''' The leading field is a fixed entry from the string table, not a member of the structure.
    ''' </summary>
    Public Function FormatTextLine(ByRef textLine As ChartModel.TextLineStructure) As String

        Dim sc As String = StringTable.GetString(2606391)
        Dim nl As String = StringTable.GetString(2606377)
        ' LayType picks which element of each per-layout array is written, so only the settings
        ' for the current layout are saved and the other layouts' values are left out. If AutoFlip
        ' is Boolean, CInt turns True into -1 and False into 0 before ToString.
        Return sc + nl + textLine.Active.ToString + nl + textLine.Color.ToString + nl + SerializeFont(textLine.Font) _
              + nl + textLine.HortAlign(textLine.LayType).ToString + nl + textLine.LocationH(textLine.LayType) + nl + textLine.LocationV(textLine.LayType) + nl + textLine.MarginAbove(textLine.LayType).ToString _
              + nl + textLine.MarginBelow(textLine.LayType).ToString + nl + textLine.Rotation(textLine.LayType).ToString + nl + textLine.ShiftH(textLine.LayType).ToString _
              + nl + textLine.ShiftV(textLine.LayType).ToString + nl + textLine.Text + nl + CStr(textLine.Transparency) _
              + nl + textLine.VertAlign(textLine.LayType).ToString + nl + CInt(textLine.AutoFlip).ToString _
            + nl + textLine.LayoutType.ToString
    End Function

    ''' <summary>
    ''' Writes a fixed eight fields, with the nested tick fill in the middle.
    ''' </summary>
    Public Function FormatTickmarks(ByRef tick As ChartModel.TickmarkStructure) As String
        Dim nl As String = StringTable.GetString(2606368)
        Return tick.Version.ToString & nl & tick.Active.ToString & nl & tick.AxisFill.ToString & nl & SerializeFill(tick.TickFill) & nl & tick.Width.ToString & nl & tick.Length.ToString & nl & tick.Position.ToString & nl & tick.Transparency.ToString
    End Function

    ''' <summary>
    ''' Splits text into b, then reads positionally from b(0): version, active flag, the nested line
    ''' groups and line ends, then X1, X2, Y1 and Y2. The four coordinates are stored as raw strings
    ''' with no numeric conversion.
    ''' </summary>
    Public Sub ParseActiveLine(ByRef text As String, ByRef activeLine As ChartModel.ActiveLineStructure)
        Dim j As Integer
        Dim g As String
        Dim b(0) As String
        b(0) = StringTable.GetString(2606494)

        ' More than six fields are needed before anything is read from b.
        If DelimitedTextParser.SplitFields(text, StringTable.GetString(2606480), b) > 6 Then
            j = 0
            activeLine.Version = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
            j += 1
            activeLine.Active = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
            j += 1
            ParseLineGroups(b(j), activeLine.Line)
            j += 1
            ParseLineAddEnds(b(j), activeLine.LineAddEnds)
            j += 1
            activeLine.X1 = b(j)
            j += 1
            activeLine.X2 = b(j)
            j += 1
            activeLine.Y1 = b(j)
            j += 1
            activeLine.Y2 = b(j)
            Exit Sub
        End If

        ' With six or fewer fields, activeLine is reset: version and active are zeroed, the
        ' coordinates are emptied and the line groups are parsed from a string-table entry. For
        ' LineAddEnds only Active is cleared; its other members keep their values.
        activeLine.Version = 0
        activeLine.Active = 0
        g = StringTable.GetString(2606711)
        ParseLineGroups(g, activeLine.Line)
        activeLine.X1 = ""
        activeLine.X2 = ""
        activeLine.Y1 = ""
        activeLine.Y2 = ""
        activeLine.LineAddEnds.Active = 0

    End Sub

    ''' <summary>
    ''' Reads an axis from delimited text, passing each nested part (bar style, data ticks, grids,
    ''' label, line, reference lines, major and minor ticks) to its own parser. If there are 107 or
    ''' fewer fields, every member is set to a default instead.
    ''' </summary>
    Public Sub ParseAxisParams(ByRef text As String, ByRef axis As ChartModel.AxisParmsType)
        Dim b(0) As String
        Dim j As Integer
        Dim g As String
        b(0) = StringTable.GetString(2606960)

        If DelimitedTextParser.SplitFields(text, StringTable.GetString(2606962), b) <= 107 Then
            axis.Version = 0
            axis.Active = 0
            axis.Begin = 0
            axis.Color = 0
            axis.CrossesAxis = ""
            ' Each nested parser is given the same string-table entry in place of a field, so that
            ' entry decides what every nested structure receives in this branch.
            g = StringTable.GetString(2606953)
            ReadBar0Style(g, axis.DataBar)
            g = StringTable.GetString(2606953)
            LoadTickmarks(g, axis.DataTick)
            axis.DataTickLength = 0
            axis.EndPt = 0
            g = StringTable.GetString(2606953)
            LoadGridParms(g, axis.GridMajor)
            g = StringTable.GetString(2606953)
            LoadGridParms(g, axis.GridMinor)
            g = StringTable.GetString(2606953)
            ReadTextLine(g, axis.Label)
            axis.Level1 = 0
            axis.Level2 = 0
            g = StringTable.GetString(2606953)
            ParseLineGroups(g, axis.Line)
            ' The line ends are set directly rather than parsed: active is 1 and nothing is added
            ' at either end.
            With axis.LineAddEnds
                .Active = 1
                .AddToStart = 0
                .AddToEnd = 0
            End With
            ' These defaults come from ConstantTable2 rather than literals. Maximum, Minimum and
            ' ProbShape all get the same ConstantKeyValue(5).
            axis.LogBaseId = ConstantTable2.ConstantHashValue(24)
            axis.LogFormat = 0
            axis.LogScaleActive = 0
            axis.Maximum = ConstantTable2.ConstantKeyValue(5)
            axis.Minimum = ConstantTable2.ConstantKeyValue(5)
            axis.PositionLabel = 0
            axis.ProbScale = 0
            axis.ProbShape = ConstantTable2.ConstantKeyValue(5)
            g = StringTable.GetString(2606953)
            ParseReferenceLines(g, axis.Ref)
            axis.RotationLabel = 0
            axis.Scale = 1
            g = StringTable.GetString(2606953)
            ReadTickmark(g, axis.TickMajor)
            g = StringTable.GetString(2606953)
            ReadTickmark(g, axis.TickMinor)
            axis.WhichAxis = 0
            axis.Width = 0
            Exit Sub
        End If

        ' j is incremented before every read, so the first field used is b(1) and b(0) is never
        ' assigned. The order matches the default branch, so a new field has to be added in both
        ' branches and in the matching writer.
        j = 0

        j += 1
        axis.Version = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.Active = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.Begin = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.Color = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.CrossesAxis = b(j)
        j += 1
        ReadBar0Style(b(j), axis.DataBar)
        j += 1
        LoadTickmarks(b(j), axis.DataTick)
        j += 1
        axis.DataTickLength = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.EndPt = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        LoadGridParms(b(j), axis.GridMajor)
        j += 1
        LoadGridParms(b(j), axis.GridMinor)
        j += 1
        ReadTextLine(b(j), axis.Label)
        j += 1
        axis.Level1 = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.Level2 = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        ParseLineGroups(b(j), axis.Line)
        j += 1
        ParseLineAddEnds(b(j), axis.LineAddEnds)
        j += 1
        axis.LogBaseId = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.LogFormat = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.LogScaleActive = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        ' Maximum, Minimum and ProbShape skip the CInt applied to the other scalars, so the
        ' parser's result is assigned as it is.
        axis.Maximum = ShapeDataIo.ParseNumericOrDefault(b(j))
        j += 1
        axis.Minimum = ShapeDataIo.ParseNumericOrDefault(b(j))
        j += 1
        axis.PositionLabel = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.ProbScale = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.ProbShape = ShapeDataIo.ParseNumericOrDefault(b(j))
        j += 1
        ParseReferenceLines(b(j), axis.Ref)
        j += 1
        axis.RotationLabel = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        axis.Scale = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        ReadTickmark(b(j), axis.TickMajor)
        j += 1
        ReadTickmark(b(j), axis.TickMinor)
        j += 1
        axis.WhichAxis = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))
        j += 1
        ' The last read is b(31). Although the check demands more than 107 fields, only b(1)
        ' through b(31) are used.
        axis.Width = CInt(ShapeDataIo.ParseNumericOrDefault(b(j)))

    End Sub

End Module
