' Rebuilds chart settings records from delimited text: reference lines, a scatter plot, its
' sunflower settings, symbols and symbol groups. Each parser splits its source string into fields.
' When the field count is at or below a threshold, it writes defaults instead of reading.
' Otherwise it walks the fields in a fixed order with a running index that advances before each
' read, so the index always names the last field consumed. Nested records arrive as single fields
' that their own readers split again; ParseScatterPlot hands fields to ParseSunFlower and
' ParseSymbolGroups, which calls ParseSymbol per group. Each variable-length list passes its
' stored count through CheckedItemCount before any array is sized.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Module ChartSerializer

    ''' <summary>
    ''' Fills a reference-line record either entirely from defaults or entirely from the split
    ''' fields; the two branches never mix.
    ''' </summary>
    Public Sub ParseReferenceLines(ByRef source As String, ByRef target As ChartModel.RefStructure)
        ' parts starts out as this one-element array, and every field read below comes from parts
        ' as it stands after the SplitFields call.
        Dim fields() As String = {StringTable.GetString(2661838)}
        Dim parts() As String = fields
        Dim index As Integer
        ' SplitFields cuts source at the separator string and returns how many fields it found. At
        ' or below this threshold the record counts as absent, so every member gets a default and
        ' the method returns without reading parts.
        If DelimitedTextParser.SplitFields(source, StringTable.GetString(2661989), parts) <= ConstantTable2.ConstantHashValue(121) Then
            target.Version = ConstantTable2.ConstantHashValue(0)
            target.Active = ConstantTable2.ConstantHashValue(0)
            target.Characters = ConstantTable2.ConstantHashValue(24)
            target.DecimalsIn = ConstantTable2.ConstantHashValue(0)
            target.ExtendMinorTicks = ConstantTable2.ConstantHashValue(1)
            ' The default label is itself encoded text, decoded by the same ReadTextLine that
            ' handles a stored label field.
            Dim labelText As String = StringTable.GetString(2662085)
            ReadTextLine(labelText, target.Label)
            target.MaxHold = ""
            target.MaxLineStr = ""
            target.MaxRefPtStr = ""
            target.Maximum = ConstantTable2.ConstantKeyValue(0)
            target.MinHold = ""
            target.MinLineStr = ""
            target.MinRefPtStr = ""
            target.Minimum = ConstantTable2.ConstantKeyValue(5)
            target.MajorCountIn = ConstantTable2.ConstantHashValue(2)
            target.MajorUnitIn = ConstantTable2.ConstantKeyValue(5)
            target.MajorUnitType = ConstantTable2.ConstantHashValue(1)
            target.MajorList = ""
            target.MajorType = ConstantTable2.ConstantHashValue(0)
            target.MinorCountIn = ConstantTable2.ConstantHashValue(2)
            target.MinorList = ""
            target.MinorType = ConstantTable2.ConstantHashValue(0)
            target.Position = ConstantTable2.ConstantHashValue(0)
            target.Rotation = ConstantTable2.ConstantSingleValue(15)
            target.Type = ConstantTable2.ConstantHashValue(0)
            target.NumRefs = ConstantTable2.ConstantHashValue(4)
            ' ReDim takes an upper bound, so each array gets NumRefs + 1 slots. The loop fills
            ' from the constant start index through NumRefs, and each default reference value
            ' equals its own slot number.
            ReDim target.RefValue(target.NumRefs)
            ReDim target.RefLab(target.NumRefs)
            For refIndex As Integer = ConstantTable2.ConstantHashValue(1) To target.NumRefs
                target.RefValue(refIndex) = refIndex
                target.RefLab(refIndex) = ""
            Next
            Exit Sub
        End If

        ' From here index is advanced before every read, so after any read it points at the field
        ' just consumed. Fields must arrive in exactly this order, and moving one line shifts
        ' every later field.
        index = ConstantTable2.ConstantHashValue(0)
        index += ConstantTable2.ConstantHashValue(1)
        ' Integer members pass through ParseNumericOrDefault and then CInt, which rounds any
        ' fractional result to the nearest integer.
        target.Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.Characters = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.DecimalsIn = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.ExtendMinorTicks = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' The label field holds nested encoded text, which ReadTextLine decodes instead of storing
        ' it directly.
        ReadTextLine(parts(index), target.Label)
        index += ConstantTable2.ConstantHashValue(1)
        ' Hold, line and reference-point members are kept as raw field text with no parsing.
        target.MaxHold = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MaxLineStr = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MaxRefPtStr = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        ' Maximum and Minimum take the ParseNumericOrDefault result with no CInt applied.
        target.Maximum = ShapeDataIo.ParseNumericOrDefault(parts(index))
        index += ConstantTable2.ConstantHashValue(1)
        target.MinHold = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MinLineStr = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MinRefPtStr = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.Minimum = ShapeDataIo.ParseNumericOrDefault(parts(index))
        index += ConstantTable2.ConstantHashValue(1)
        ' In the stored order, MajorList sits between MajorCountIn and MajorUnitIn, which differs
        ' from the order the defaults above are assigned in.
        target.MajorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.MajorList = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MajorUnitIn = ShapeDataIo.ParseNumericOrDefault(parts(index))
        index += ConstantTable2.ConstantHashValue(1)
        target.MajorUnitType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.MajorType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.MinorCountIn = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.MinorList = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.MinorType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.Position = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' Read through ParseNumericOrDefault like the other numeric fields, then narrowed to Single.
        target.Rotation = CSng(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.Type = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' The stored count is checked with 2 fields per item because each loop pass below reads a
        ' value and a label. The check runs before ReDim, so a count that would read past the last
        ' field throws instead of allocating.
        target.NumRefs = CheckedItemCount(CInt(ShapeDataIo.ParseNumericOrDefault(parts(index))), ConstantTable2.ConstantHashValue(1), 2, parts, index)
        ReDim target.RefValue(target.NumRefs)
        ReDim target.RefLab(target.NumRefs)
        ' Each pass consumes two fields, value then label, so the stored list interleaves them.
        For refIndex As Integer = ConstantTable2.ConstantHashValue(1) To target.NumRefs
            index += ConstantTable2.ConstantHashValue(1)
            ' As with Rotation, the value is read through ParseNumericOrDefault.
            target.RefValue(refIndex) = ShapeDataIo.ParseNumericOrDefault(parts(index))
            index += ConstantTable2.ConstantHashValue(1)
            target.RefLab(refIndex) = parts(index)
        Next
    End Sub

    ''' <summary>
    ''' Reads a whole scatter plot record; too few fields hands the entire structure to
    ''' ResetScatterPlotDefaults. Most fields are nested records passed to dedicated readers, so
    ''' this method mainly fixes their order and the positions of the variable-length lists.
    ''' </summary>
    Public Sub ParseScatterPlot(ByRef source As String, ByRef target As ChartModel.ScatterPlotType)
        Dim fields() As String = {StringTable.GetString(2662162)}
        Dim parts() As String = fields
        If DelimitedTextParser.SplitFields(source, StringTable.GetString(2662164), parts) <= ConstantTable2.ConstantHashValue(4) Then
            ButtonImages.ResetScatterPlotDefaults(target)
            Exit Sub
        End If
        Dim itemIndex As Integer
        Dim index As Integer = ConstantTable2.ConstantHashValue(0)

        index += ConstantTable2.ConstantHashValue(1)
        target.Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' NumItems, NumSyms and NumSymRefs are only stored. NumLines and NumOrder are held until
        ' their lists are reached further down, where they are checked and used to size arrays.
        target.NumItems = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.NumLines = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.NumOrder = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.NumSyms = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.NumSymRefs = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' Each axis occupies one field that contains its own encoded record, decoded by
        ' ParseAxisParams.
        ParseAxisParams(parts(index), target.AxisTop)
        index += ConstantTable2.ConstantHashValue(1)
        ParseAxisParams(parts(index), target.AxisBottom)
        index += ConstantTable2.ConstantHashValue(1)
        ParseAxisParams(parts(index), target.AxisLeft)
        index += ConstantTable2.ConstantHashValue(1)
        ParseAxisParams(parts(index), target.AxisRight)
        index += ConstantTable2.ConstantHashValue(1)
        ' Border styles come in pairs, each pair read by its own reader, always with the
        ' horizontal entry before the vertical one.
        ReadBorderBoxPlotStyle(parts(index), target.BorderBoxHort)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBorderBoxPlotStyle(parts(index), target.BorderBoxVert)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBorderDotPlotStyle(parts(index), target.BorderDotHort)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBorderDotPlotStyle(parts(index), target.BorderDotVert)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBorderDTraceStyle(parts(index), target.BorderDTraceHort)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBorderDTraceStyle(parts(index), target.BorderDTraceVert)
        index += ConstantTable2.ConstantHashValue(1)
        LoadHistogramBorder(parts(index), target.BorderHistoHort)
        index += ConstantTable2.ConstantHashValue(1)
        LoadHistogramBorder(parts(index), target.BorderHistoVert)

        ' Both order arrays are re-created before filling, which drops earlier contents; they are
        ' plain integers read from consecutive fields, horizontal list first.
        ReDim target.BorderOrderHort(ConstantTable2.ConstantHashValue(7) - 1)
        For itemIndex = ConstantTable2.ConstantHashValue(0) To ConstantTable2.ConstantHashValue(12)
            index += ConstantTable2.ConstantHashValue(1)
            target.BorderOrderHort(itemIndex) = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        Next itemIndex
        ReDim target.BorderOrderVert(ConstantTable2.ConstantHashValue(7) - 1)
        For itemIndex = ConstantTable2.ConstantHashValue(0) To ConstantTable2.ConstantHashValue(12)
            index += ConstantTable2.ConstantHashValue(1)
            target.BorderOrderVert(itemIndex) = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        Next itemIndex
        ' The order loops leave index on the last order value, so this advance steps onto the
        ' CLInd field.
        index += ConstantTable2.ConstantHashValue(1)

        ParseLine(parts(index), target.CLInd)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.CLMean)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.ConnLine)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBarStyle(parts(index), target.DataBarLeft)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBarStyle(parts(index), target.DataBarRight)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBarStyle(parts(index), target.DataBarTop)
        index += ConstantTable2.ConstantHashValue(1)
        ReadBarStyle(parts(index), target.DataBarBottom)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.DataLineLeft)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.DataLineRight)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.DataLineTop)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.DataLineBottom)
        index += ConstantTable2.ConstantHashValue(1)
        ReadTickmark(parts(index), target.DataTickLeft)
        index += ConstantTable2.ConstantHashValue(1)
        ReadTickmark(parts(index), target.DataTickRight)
        index += ConstantTable2.ConstantHashValue(1)
        ReadTickmark(parts(index), target.DataTickTop)
        index += ConstantTable2.ConstantHashValue(1)
        ReadTickmark(parts(index), target.DataTickBottom)

        ' NumLines was read near the start but is only checked now, against the fields left after
        ' DataTickBottom, at one field per line.
        target.NumLines = CheckedItemCount(target.NumLines, ConstantTable2.ConstantHashValue(1), 1, parts, index)
        ReDim target.Line(target.NumLines)
        For itemIndex = ConstantTable2.ConstantHashValue(1) To target.NumLines
            index += ConstantTable2.ConstantHashValue(1)
            ' Each line is a nested field for ParseActiveLine, filling slots from the start index
            ' through NumLines.
            ParseActiveLine(parts(index), target.Line(itemIndex))
        Next itemIndex

        index += ConstantTable2.ConstantHashValue(1)
        ParseLine1(parts(index), target.Line1Hort)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine1(parts(index), target.Line1Vert)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine1(parts(index), target.Line2Hort)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine1(parts(index), target.Line2Vert)
        index += ConstantTable2.ConstantHashValue(1)
        ParseTitleSettings(parts(index), target.Labs)
        index += ConstantTable2.ConstantHashValue(1)
        ReadLegend(parts(index), target.Legend)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.Lowess)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.MeanLineHort)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.MeanLineVert)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.MedSmooth)
        index += ConstantTable2.ConstantHashValue(1)
        ParseMetaSettings(parts(index), target.Meta)

        ' CheckedItemCount gets the same start value as the loop below, so the number of items it
        ' checks matches the number of values the loop reads.
        target.NumOrder = CheckedItemCount(target.NumOrder, ConstantTable2.ConstantHashValue(0), 1, parts, index)
        ReDim target.Order(target.NumOrder)
        For itemIndex = ConstantTable2.ConstantHashValue(0) To target.NumOrder
            index += ConstantTable2.ConstantHashValue(1)
            target.Order(itemIndex) = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        Next itemIndex

        index += ConstantTable2.ConstantHashValue(1)
        ParsePlotSettings(parts(index), target.PD)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.Poly)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.RegLine)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.ResidLine)
        index += ConstantTable2.ConstantHashValue(1)
        ParseLine(parts(index), target.Spline)
        index += ConstantTable2.ConstantHashValue(1)
        ' Sunflower settings and both symbol group sets are nested fields that their own parsers
        ' split again.
        ParseSunFlower(parts(index), target.Sun)
        index += ConstantTable2.ConstantHashValue(1)
        ParseSymbolGroups(parts(index), target.Symbols)
        index += ConstantTable2.ConstantHashValue(1)
        ParseSymbolGroups(parts(index), target.ExtraSymbols)
        index += ConstantTable2.ConstantHashValue(1)
        ' The X and Y factors keep the ParseNumericOrDefault result without CInt.
        target.Xfactor = ShapeDataIo.ParseNumericOrDefault(parts(index))
        index += ConstantTable2.ConstantHashValue(1)
        target.Yfactor = ShapeDataIo.ParseNumericOrDefault(parts(index))
        index += ConstantTable2.ConstantHashValue(1)
        ' LoadDataLimits consumes the last field this record reads.
        LoadDataLimits(parts(index), target.Ex)
    End Sub

    ''' <summary>
    ''' Unlike the other parsers, the reading branch comes first: above the threshold it reads
    ''' fields in order, otherwise it writes defaults.
    ''' </summary>
    Public Sub ParseSunFlower(ByRef source As String, ByRef target As ChartModel.SunFlowerStructure)
        Dim fields() As String = {StringTable.GetString(2660462)}
        Dim parts() As String = fields
        If DelimitedTextParser.SplitFields(source, StringTable.GetString(2660428), parts) > ConstantTable2.ConstantHashValue(8) Then
            Dim index As Integer = ConstantTable2.ConstantHashValue(0)
            index += ConstantTable2.ConstantHashValue(1)
            target.Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            ' Line and LineAddEnds are nested fields, decoded by ParseLineGroups and
            ' ParseLineAddEnds.
            ParseLineGroups(parts(index), target.Line)
            index += ConstantTable2.ConstantHashValue(1)
            ParseLineAddEnds(parts(index), target.LineAddEnds)
            index += ConstantTable2.ConstantHashValue(1)
            target.MaxPetals = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.NumXBins = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.NumYBins = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.NumZBins = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        Else
            target.Version = ConstantTable2.ConstantHashValue(0)
            target.Active = ConstantTable2.ConstantHashValue(0)
            target.MaxPetals = ConstantTable2.ConstantHashValue(147)
            target.NumXBins = ConstantTable2.ConstantHashValue(4)
            target.NumYBins = ConstantTable2.ConstantHashValue(4)
            target.NumZBins = ConstantTable2.ConstantHashValue(98)
            ' Default settings for the line come from SetLineDefaults, with a navy colour and
            ' fixed numeric settings.
            ButtonImages.SetLineDefaults(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), Color.Navy, target.Line)
            ' Only Active is reset on LineAddEnds; its other members keep whatever the caller's
            ' structure already held.
            target.LineAddEnds.Active = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Reads one symbol record. Field counts above a series of higher thresholds unlock later field
    ''' sets, so a shorter record still loads, with the missing members set as described below.
    ''' </summary>
    Public Sub ParseSymbol(ByRef source As String, ByRef target As ChartModel.SymbolStructure)
        Dim fields() As String = {StringTable.GetString(2660795)}
        Dim parts() As String = fields
        ' fieldCount is kept in a variable because it is tested again at each optional field set
        ' below.
        Dim fieldCount As Integer = DelimitedTextParser.SplitFields(source, StringTable.GetString(2661112), parts)
        If fieldCount <= ConstantTable2.ConstantHashValue(25) Then
            ButtonImages.ResetSymbolDefaults(target)
            Exit Sub
        End If
        Dim index As Integer = ConstantTable2.ConstantHashValue(0)

        index += ConstantTable2.ConstantHashValue(1)
        target.Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.BorderWidth = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.FontSize = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.PcntSize = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.Radius = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' The border colour is stored as one packed ARGB integer and rebuilt with Color.FromArgb.
        target.BorderColor = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(parts(index))))
        index += ConstantTable2.ConstantHashValue(1)
        target.Shape.Value = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' FontName and Text are taken verbatim from their fields.
        target.Shape.FontName = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        target.Shape.Text = parts(index)
        index += ConstantTable2.ConstantHashValue(1)
        ' Fill is a nested field parsed by LoadFill, and it ends the fields read whenever the
        ' symbol is read at all.
        LoadFill(parts(index), target.Fill)

        ' Each inner test runs only when the test around it passed, so a later set is read only if
        ' every earlier set was present. This keeps index aligned with the stored layout.
        If fieldCount > ConstantTable2.ConstantHashValue(4) Then
            index += ConstantTable2.ConstantHashValue(1)
            target.BorderColorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))

            If fieldCount > ConstantTable2.ConstantHashValue(31) Then
                index += ConstantTable2.ConstantHashValue(1)
                target.Shape.ShapeType = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))

                If fieldCount > ConstantTable2.ConstantHashValue(48) Then
                    index += ConstantTable2.ConstantHashValue(1)
                    target.Shape.CharacterSet = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                    index += ConstantTable2.ConstantHashValue(1)
                    target.Shape.CodePage = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                    index += ConstantTable2.ConstantHashValue(1)
                    target.Shape.Alphabet = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                Else
                    ' The missing character set, code page and alphabet are zeroed together.
                    target.Shape.CharacterSet = ConstantTable2.ConstantHashValue(0)
                    target.Shape.CodePage = ConstantTable2.ConstantHashValue(0)
                    target.Shape.Alphabet = ConstantTable2.ConstantHashValue(0)
                End If
            Else
                ' Only ShapeType is reset here; CharacterSet, CodePage and Alphabet keep their
                ' prior values.
                target.Shape.ShapeType = ConstantTable2.ConstantHashValue(0)
            End If
        Else
            ' With no transparency fields, both transparencies are reset, while ShapeType and the
            ' character settings keep their prior values.
            target.BorderColorTransparency = ConstantTable2.ConstantHashValue(0)
            target.FillTransparency = ConstantTable2.ConstantHashValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Reads a set of symbol groups, each with a value string, followed by reference locations and
    ''' a show flag. Each group's symbol field is handed to ParseSymbol, which resets that group to
    ''' defaults if the field is too short.
    ''' </summary>
    Public Sub ParseSymbolGroups(ByRef source As String, ByRef target As ChartModel.SymbolGroupsStructure)
        Dim defaultSymbol As String
        Dim fields() As String = {StringTable.GetString(2661283)}
        Dim parts() As String = fields
        Dim itemIndex As Integer
        If DelimitedTextParser.SplitFields(source, StringTable.GetString(2661266), parts) <= ConstantTable2.ConstantHashValue(12) Then
            target.Version = ConstantTable2.ConstantHashValue(0)
            target.NumGroups = ConstantTable2.ConstantHashValue(1)
            target.NumRefs = ConstantTable2.ConstantHashValue(1)
            target.ShowSymbols = ConstantTable2.ConstantHashValue(1)
            ' The default groups and values share the bound NumGroups and are filled from slot 0,
            ' while the default refs are filled from the start index through NumRefs.
            ReDim target.Group(target.NumGroups)
            ReDim target.Value(target.NumGroups)
            ReDim target.Ref(target.NumRefs)

            For itemIndex = ConstantTable2.ConstantHashValue(0) To target.NumGroups
                ' Every default group is decoded from the same stored symbol text, so all default
                ' slots receive identical settings.
                defaultSymbol = StringTable.GetString(2661254)
                ParseSymbol(defaultSymbol, target.Group(itemIndex))
            Next itemIndex

            For itemIndex = ConstantTable2.ConstantHashValue(0) To target.NumGroups
                target.Value(itemIndex) = ""
            Next itemIndex

            For itemIndex = ConstantTable2.ConstantHashValue(1) To target.NumRefs
                target.Ref(itemIndex).Active = ConstantTable2.ConstantHashValue(0)
                target.Ref(itemIndex).LocationX = ""
                target.Ref(itemIndex).LocationY = ""
            Next itemIndex

            Exit Sub
        End If

        Dim index As Integer = ConstantTable2.ConstantHashValue(0)
        index += ConstantTable2.ConstantHashValue(1)
        target.Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        target.NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        index += ConstantTable2.ConstantHashValue(1)
        ' NumRefs is read here but is checked only after the group fields are consumed, since its
        ' items follow them.
        target.NumRefs = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
        ' Two fields are counted per group because the symbol and the value are read in two
        ' separate passes. The stored layout is therefore a block of all symbols followed by a
        ' block of all values.
        target.NumGroups = CheckedItemCount(target.NumGroups, ConstantTable2.ConstantHashValue(0), 2, parts, index)
        ReDim target.Group(target.NumGroups)
        ReDim target.Value(target.NumGroups)

        For itemIndex = ConstantTable2.ConstantHashValue(0) To target.NumGroups
            index += ConstantTable2.ConstantHashValue(1)
            ParseSymbol(parts(index), target.Group(itemIndex))
        Next itemIndex

        For itemIndex = ConstantTable2.ConstantHashValue(0) To target.NumGroups
            index += ConstantTable2.ConstantHashValue(1)
            target.Value(itemIndex) = parts(index)
        Next itemIndex

        ' Each reference consumes three fields: Active, LocationX and LocationY, in that order.
        target.NumRefs = CheckedItemCount(target.NumRefs, ConstantTable2.ConstantHashValue(1), 3, parts, index)
        ReDim target.Ref(target.NumRefs)
        For itemIndex = ConstantTable2.ConstantHashValue(1) To target.NumRefs
            index += ConstantTable2.ConstantHashValue(1)
            target.Ref(itemIndex).Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            index += ConstantTable2.ConstantHashValue(1)
            target.Ref(itemIndex).LocationX = parts(index)
            index += ConstantTable2.ConstantHashValue(1)
            target.Ref(itemIndex).LocationY = parts(index)
        Next itemIndex

        index += ConstantTable2.ConstantHashValue(1)
        ' ShowSymbols is the final field, stored after every reference.
        target.ShowSymbols = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
    End Sub

    ''' <summary>
    ''' Checks a stored item count against the fields still unread and returns it unchanged when
    ''' they fit. itemCount is the number of slots from firstItem through count. It is computed in
    ''' Long, and a negative value counts as zero. For example, count 3, firstItem 1, fieldsPerItem
    ''' 2, UBound(parts) 20 and index 15 give 3 * 2 = 6 &gt; 20 - 15 = 5, so it throws; with index
    ''' 14 the six fields fit and 3 is returned.
    ''' </summary>
    Private Function CheckedItemCount(ByVal count As Integer, ByVal firstItem As Integer, ByVal fieldsPerItem As Integer, ByVal parts() As String, ByVal index As Integer) As Integer
        Dim itemCount As Long = CLng(count) - firstItem + 1
        ' UBound(parts) - index is the number of fields after the last one consumed, since callers
        ' keep index on the field just read. Max comes from the System.Math import, and counts
        ' below -1 are rejected outright.
        If count < -1 OrElse Max(itemCount, 0L) * fieldsPerItem > CLng(UBound(parts)) - index Then
            Throw New IndexOutOfRangeException()
        End If
        Return count
    End Function

End Module
