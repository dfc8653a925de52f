' Rebuilds chart style records for bars, bar widths and the box-plot, dot-plot and density-trace
' borders from delimited text, writing each parsed value into a ByRef structure. Every reader
' follows one pattern: preload the first slot of a small string array, split the source with a
' reader-specific separator from StringTable, and compare the returned field count against a
' threshold. Above the threshold, fields are read strictly by position, numbers through
' ShapeDataIo.ParseNumericOrDefault and nested records through LoadFill, ParseLineGroups,
' ParseLineAddEnds, ReadSymbolType, ParseSymbol or ReadBarWidthStyle. Otherwise the structure is
' reset to defaults, either inline or through ButtonImages or PlotDrawing helpers.
Partial Module ChartSerializer
	''' <summary>
	''' Fills a Bar0Type from one record. The bar width, both fills and both symbol parts are nested
	''' records, so this method hands their raw field text to the matching reader instead of parsing
	''' them here, and the enclosing text must keep each of those pieces intact as a single field.
	''' </summary>
	Public Sub ReadBar0Style(ByRef source As String, ByRef style As ChartModel.Bar0Type)
		' Used only in the default branch, to feed the same table string to each nested reader.
		Dim text As String
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		' The first slot is preloaded before splitting, so it holds the table string if
		' SplitFields leaves it untouched; the reads below advance the index before their first
		' read, so they begin one step past this slot.
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2607067)
		' The count returned by SplitFields decides the branch: only a count above the threshold
		' is treated as a full record, and a count at or below it takes the Else branch, so a
		' truncated record is discarded whole rather than partly read.
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2607057), fields) > ConstantTable2.ConstantHashValue(24) Then
			'get each item on array and assign to appropriate variable
			Dim index As Integer = ConstantTable2.ConstantHashValue(0)
			' The index is advanced before each read, so every assignment uses the slot after the
			' previous one; fields are positional, and inserting or removing one shifts every
			' field that follows.
			index = index + ConstantTable2.ConstantHashValue(1)
			' ParseNumericOrDefault converts the field text, and CInt then rounds any fractional
			' result to the nearest integer, halves going to even, and raises an overflow error if
			' the value lies outside the Integer range.
			style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Active = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Bar width is a nested record parsed by ReadBarWidthStyle with its own separator, so
			' this single field must carry the whole nested text.
			ReadBarWidthStyle(fields(index), style.BarWidth)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderColor = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderColor1 = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Two separate fills follow in sequence; Fill must be read before Fill1 because their
			' positions in the record are fixed.
			LoadFill(fields(index), style.Fill)
			index = index + ConstantTable2.ConstantHashValue(1)
			LoadFill(fields(index), style.Fill1)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Position = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Sym and Symbol come from consecutive fields and go to different readers, so swapping
			' the two reads would feed each reader the other's text.
			ReadSymbolType(fields(index), style.Sym)
			index = index + ConstantTable2.ConstantHashValue(1)
			ParseSymbol(fields(index), style.Symbol)
		Else
			'initialize to null default values
			style.Version = ConstantTable2.ConstantHashValue(0)
			' Plain numeric members are all reset to one shared constant in this branch.
			style.Active = ConstantTable2.ConstantHashValue(0)
			' Each nested reader is given the same table string instead of a split field, so
			' nested structures get whatever their own readers produce for that string rather than
			' being assigned member by member here.
			text = StringTable.GetString(2605107)
			ReadBarWidthStyle(text, style.BarWidth)
			style.BorderColor = ConstantTable2.ConstantHashValue(0)
			style.BorderColor1 = ConstantTable2.ConstantHashValue(0)
			text = StringTable.GetString(2605107)
			LoadFill(text, style.Fill)
			text = StringTable.GetString(2605107)
			LoadFill(text, style.Fill1)
			style.Position = ConstantTable2.ConstantHashValue(0)
			text = StringTable.GetString(2605107)
			ReadSymbolType(text, style.Sym)
			text = StringTable.GetString(2605107)
			ParseSymbol(text, style.Symbol)
		End If
	End Sub

	''' <summary>
	''' Fills a BarType from one record. Unlike ReadBar0Style it has a single nested fill and no
	''' width or symbol records, and for a short record it builds the defaults through ButtonImages
	''' instead of resetting each member inline.
	''' </summary>
	Public Sub ReadBarStyle(ByRef source As String, ByRef style As ChartModel.BarType)
		' A scratch fill structure used only by the default branch and handed to ApplyBarStyle.
		Dim fill As ChartModel.FillStructure
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2631517)
		' Same threshold test as ReadBar0Style, but with this reader's own separator and preload
		' string.
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2631511), fields) > ConstantTable2.ConstantHashValue(24) Then
			'get each item on array and assign to appropriate variable
			Dim index As Integer = ConstantTable2.ConstantHashValue(0)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Active = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderColor = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderColorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.BorderWidth = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Fill is the only nested record here; the border values before it and the
			' transparency and type after it are plain numbers.
			LoadFill(fields(index), style.Fill)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.FillType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Width is the last field read; any fields beyond it in the split result are ignored.
			style.Width = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		Else
			'initialize to default values
			ButtonImages.SetFillColor(fill, Color.Blue.ToArgb)
			ButtonImages.ApplyBarStyle(ConstantTable2.ConstantHashValue(0), Color.Blue.ToArgb, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1), fill, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(4), style)
		End If
	End Sub

	''' <summary>
	''' Fills a BarWidthType with five values read after the preloaded slot. ReadBar0Style calls it
	''' for its nested bar width, so the text it receives there is a single field of the outer
	''' record, split again here with this reader's own separator.
	''' </summary>
	Public Sub ReadBarWidthStyle(ByRef source As String, ByRef style As ChartModel.BarWidthType)
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2631671)
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2629633), fields) > ConstantTable2.ConstantHashValue(7) Then
			'get each item on array and assign to appropriate variable
			Dim index As Integer = ConstantTable2.ConstantHashValue(0)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Type = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Amount = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Amounthold = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' PercentEmpty is stored without CInt, so the parsed value is kept here without
			' integer rounding.
			style.PercentEmpty = ShapeDataIo.ParseNumericOrDefault(fields(index))
		Else
			'initialize to default values
			style.Version = ConstantTable2.ConstantHashValue(0)
			style.Type = ConstantTable2.ConstantHashValue(0)
			style.Amount = ConstantTable2.ConstantHashValue(0)
			style.Amounthold = ConstantTable2.ConstantHashValue(0)
			' PercentEmpty's default comes from ConstantKeyValue rather than ConstantHashValue,
			' unlike every other member reset in this branch.
			style.PercentEmpty = ConstantTable2.ConstantKeyValue(5)
		End If
	End Sub

	''' <summary>
	''' Fills a BorderBoxPlotType, the longest record in this module. A guard clause applies the
	''' box-plot defaults and exits on a short record, so every read below runs only for a full one.
	''' Each line part is stored as a pair of fields, line groups then add-ends, usually followed by
	''' its colour source.
	''' </summary>
	Public Sub ReadBorderBoxPlotStyle(ByRef source As String, ByRef style As ChartModel.BorderBoxPlotType)
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2629714)
		' The test is the inverse of the greater-than check used by ReadBar0Style, so a count
		' exactly at the threshold still gets defaults.
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2629814), fields) <= ConstantTable2.ConstantHashValue(68) Then
			'initialize to null default values
			PlotDrawing.ApplyBoxPlotDefaults(ConstantTable2.ConstantHashValue(1), style)
			Exit Sub
		End If
		'get each item on array and assign to appropriate variable
		Dim index As Integer = ConstantTable2.ConstantHashValue(0)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Active = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' Each line element takes two consecutive fields, its line groups and then its end
		' decorations, parsed by ParseLineGroups and ParseLineAddEnds; the same pair order repeats
		' for box frame, median and plot frame.
		ParseLineGroups(fields(index), style.Fence)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.FenceAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.FenceColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		LoadFill(fields(index), style.BoxFill)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.BoxFillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.BoxFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineGroups(fields(index), style.BoxFrame)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.BoxFrameAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.BoxFrameColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MarginBetween = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineGroups(fields(index), style.Median)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.MedianAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MedianColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' The two fence multipliers are assigned without CInt, so they are not rounded here,
		' unlike the integer members around them.
		style.MultInnerFence = ShapeDataIo.ParseNumericOrDefault(fields(index))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MultOuterFence = ShapeDataIo.ParseNumericOrDefault(fields(index))
		index = index + ConstantTable2.ConstantHashValue(1)
		' Outlier settings alternate between a plain value and its Sev counterpart, in fixed pairs
		' for colour, size and transparency, so both members of a pair must move together if the
		' layout changes.
		style.OutColor = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.OutColorSev = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.OutSize = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.OutSizeSev = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.OutTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.OutTransparencySev = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineGroups(fields(index), style.PlotFrame)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.PlotFrameAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		LoadFill(fields(index), style.PlotFill)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Position = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' The Show values sit together after the part settings they refer to; each is converted
		' with CInt like the other integer members.
		style.ShowFence = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowBoxFill = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowBoxFrame = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowMedian = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowOutliers = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowOutliersSev = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' BoxWidth is the last field, after VertHort; any new field must be read after it so that
		' every earlier position keeps its meaning.
		style.BoxWidth = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
	End Sub

	''' <summary>
	''' Fills a BorderDotPlotType using the same greater-than test and the same threshold constant
	''' as the box-plot reader, with ApplyDotPlotDefaults handling a short record.
	''' </summary>
	Public Sub ReadBorderDotPlotStyle(ByRef source As String, ByRef style As ChartModel.BorderDotPlotType)
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2629834)
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2629923), fields) > ConstantTable2.ConstantHashValue(68) Then
			'get each item on array and assign to appropriate variable
			Dim index As Integer = ConstantTable2.ConstantHashValue(0)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Active = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.DotColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' DotFill and Fill are two separate nested fills at different positions; the dot fill
			' comes first, between the dot colour source and the dot transparency.
			LoadFill(fields(index), style.DotFill)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.DotTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.DotSize = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.DotStyle = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			LoadFill(fields(index), style.Fill)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Frame uses the usual pair of fields, line groups first and end decorations second.
			ParseLineGroups(fields(index), style.Frame)
			index = index + ConstantTable2.ConstantHashValue(1)
			ParseLineAddEnds(fields(index), style.FrameAddEnds)
			index = index + ConstantTable2.ConstantHashValue(1)
			style.GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Position = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.ShowFill = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.ShowFrame = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.Space = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			style.VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
			index = index + ConstantTable2.ConstantHashValue(1)
			' Width is the final field; after it the structure is fully assigned and no check is
			' made for extra fields.
			style.Width = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		Else
			'initialize to null default values
			PlotDrawing.ApplyDotPlotDefaults(ConstantTable2.ConstantHashValue(1), style)
		End If
	End Sub

	''' <summary>
	''' Fills a BorderDTraceType with the guard-clause form used by the box-plot reader, but with
	''' its own threshold constant and ApplyDensityTraceDefaults for short records.
	''' </summary>
	Public Sub ReadBorderDTraceStyle(ByRef source As String, ByRef style As ChartModel.BorderDTraceType)
		'no lists so get a single item array that we can fill
		Dim fields(ConstantTable2.ConstantHashValue(1) - 1) As String
		fields(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2630223)
		' A count at or below this threshold takes the defaults, and Exit Sub then skips every
		' positional read.
		If DelimitedTextParser.SplitFields(source, StringTable.GetString(2630294), fields) <= ConstantTable2.ConstantHashValue(65) Then
			'initialize to null default values
			PlotDrawing.ApplyDensityTraceDefaults(ConstantTable2.ConstantHashValue(1), style)
			Exit Sub
		End If
		'get each item on array and assign to appropriate variable
		Dim index As Integer = ConstantTable2.ConstantHashValue(0)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Version = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Active = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' The trace's own frame and fill come before the plot frame and fill; both frames use the
		' groups-then-add-ends pair of fields.
		ParseLineGroups(fields(index), style.DTFrame)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.DTFrameAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		LoadFill(fields(index), style.DTFill)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.DTFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.DTraceType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Faces = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.FillColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.LineColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' NumCalcs and PcntData both pass through CInt, so any fractional value in these fields is
		' rounded here.
		style.NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.PcntData = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineGroups(fields(index), style.PlotFrame)
		index = index + ConstantTable2.ConstantHashValue(1)
		ParseLineAddEnds(fields(index), style.PlotFrameAddEnds)
		index = index + ConstantTable2.ConstantHashValue(1)
		LoadFill(fields(index), style.PlotFill)
		index = index + ConstantTable2.ConstantHashValue(1)
		style.PlotFillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.PolygonFillType = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.Position = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowFrameBaseOnly = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowDTFrame = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowDTFill = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowPlotFrame = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.ShowPlotFill = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		style.VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
		index = index + ConstantTable2.ConstantHashValue(1)
		' Width closes the record; its index is reached by stepping once per preceding field from
		' the starting index.
		style.Width = CInt(ShapeDataIo.ParseNumericOrDefault(fields(index)))
	End Sub
End Module
