' Reads delimited text records back into chart-model structures: histogram borders, brushes, data
' limits, tickmarks, fonts, gradients and grid parameters. Each Load method splits its text with
' DelimitedTextParser.SplitFields, using a separator from StringTable. If too few fields come back
' it applies defaults; otherwise it walks the fields with one running index, converting most of
' them through ShapeDataIo.ParseNumericOrDefault. Nested parts go to LoadFill, ParseLineGroups,
' ParseLineAddEnds and ReadTickmark. Every method runs through Do loops whose state is XORed with
' a fixed key each pass and matched by Select Case, so the next-state assignments decide the field
' order, not the case order.
Option Strict Off
Option Explicit On

Partial Module ChartSerializer
	''' <summary>
	''' Fills a histogram border from one record. If the field count is at or below the
	''' ConstantHashValue(65) threshold, the whole structure comes from
	''' PlotDrawing.ApplyHistogramDefaults and nothing is parsed. Otherwise each state reads one or
	''' two fields into border and moves index forward, and the state that reads Width ends the
	''' method with Return.
	''' </summary>
	Public Sub LoadHistogramBorder(ByRef text As String, ByRef border As ChartModel.BorderHistoType)
		' The fields array is sized from ConstantHashValue(1) and seeded with a StringTable entry
		' before SplitFields receives it. Only the count that SplitFields returns decides whether
		' parsing goes ahead.
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2624291)
		Dim fields As String() = items
		If DelimitedTextParser.SplitFields(text, StringTable.GetString(2622504), fields) <= ConstantTable2.ConstantHashValue(65) Then
			PlotDrawing.ApplyHistogramDefaults(ConstantTable2.ConstantHashValue(1), border)
			Return
		End If
		Dim index As Integer = ConstantTable2.ConstantHashValue(0)
		' The starting value is chosen so that XORing it with the loop key gives the entry case.
		' Any new state value must likewise XOR with ConstantHashValue(191) to the case it is
		' meant to reach.
		Dim state As Integer = ConstantTable2.ConstantHashValue(88)
		Dim marginState As Integer
		Dim faceState As Integer
		Do
			' The state is XORed once per pass before dispatch, so every "state = n" inside a case
			' means the case labelled n Xor key runs next.
			state = state Xor ConstantTable2.ConstantHashValue(191)
			Select Case state
				Case 173
					index = index + ConstantTable2.ConstantHashValue(1)
					border.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 4
				Case 174
					' PlotFrame and its add-ends record are two consecutive fields handed whole to
					' the line helpers, which do their own parsing of each sub-record.
					ParseLineGroups(fields(index), border.PlotFrame)
					index = index + ConstantTable2.ConstantHashValue(1)
					ParseLineAddEnds(fields(index), border.PlotFrameAddEnds)
					state = 0
				Case 175
					' MarginInside is read here, and a nested loop with its own key then reads
					' MarginOutside and advances index before control returns to the outer
					' machine.
					border.MarginInside = ShapeDataIo.ParseNumericOrDefault(fields(index))
					marginState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
					Do
						marginState = marginState Xor ConstantTable2.ConstantHashValue(208)
						Select Case marginState
							Case -170
								index = index + ConstantTable2.ConstantHashValue(1)
								marginState = -21
							Case -169
								' The nested loop sets the outer state before it leaves, so the
								' outer machine resumes at the state chosen here once the inner
								' Exit Do runs.
								state = 5
								marginState = -22
							Case -168
								border.MarginOutside = ShapeDataIo.ParseNumericOrDefault(fields(index))
								marginState = SampleSizeCalculator2.SelectConstant(73)
							Case -167
								Exit Do
							Case Else
								' An unmatched inner value reloads the inner seed, which sends the
								' next pass back to the inner entry case.
								marginState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
						End Select
					Loop
				Case 176
					' Active is read first, then the nested loop advances index, reads Faces and
					' sets the outer state to 14 before exiting.
					border.Active = ShapeDataIo.ParseNumericOrDefault(fields(index))
					faceState = ConstantTable2.ConstantHashValue(18)
					Do
						faceState = faceState Xor ConstantTable2.ConstantHashValue(633)
						Select Case faceState
							Case 184
								state = 14
								faceState = 12
							Case 185
								index = index + ConstantTable2.ConstantHashValue(1)
								faceState = 13
							Case 186
								border.Faces = ShapeDataIo.ParseNumericOrDefault(fields(index))
								faceState = ConstantTable2.ConstantHashValue(67)
							Case 187
								Exit Do
							Case Else
								faceState = ConstantTable2.ConstantHashValue(18)
						End Select
					Loop
				Case 177
					index = index + ConstantTable2.ConstantHashValue(1)
					' NumBars receives the raw field text without going through
					' ParseNumericOrDefault. Under Option Strict Off, any conversion depends on
					' the declared type of NumBars.
					border.NumBars = fields(index)
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 26
				Case 178
					index = index + ConstantTable2.ConstantHashValue(1)
					border.HistoType = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 27
				Case 179
					' LoadFill parses the current field as a whole fill sub-record. The
					' transparency value sits in the field straight after it.
					LoadFill(fields(index), border.HistoFill)
					index = index + ConstantTable2.ConstantHashValue(1)
					border.HistoFillTransparency = ShapeDataIo.ParseNumericOrDefault(fields(index))
					state = 6
				Case 180
					index = index + ConstantTable2.ConstantHashValue(1)
					LoadFill(fields(index), border.PlotFill)
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 1
				Case 181
					border.PlotFillTransparency = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					border.Position = ShapeDataIo.ParseNumericOrDefault(fields(index))
					state = 15
				Case 182
					index = index + ConstantTable2.ConstantHashValue(1)
					ParseLineAddEnds(fields(index), border.HistoFrameAddEnds)
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 7
				Case 183
					border.ShowPlotFill = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					border.VertHort = ShapeDataIo.ParseNumericOrDefault(fields(index))
					state = 9
				Case 184
					border.ShowHistoFrame = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					border.ShowHistoFill = ShapeDataIo.ParseNumericOrDefault(fields(index))
					state = 8
				Case 185
					border.LineColorSource = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					ParseLineGroups(fields(index), border.HistoFrame)
					state = 2
				Case 186
					index = index + ConstantTable2.ConstantHashValue(1)
					border.FillColorSource = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 13
				Case 187
					index = index + ConstantTable2.ConstantHashValue(1)
					border.ShowFrameBaseOnly = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 12
				Case 188
					index = index + ConstantTable2.ConstantHashValue(1)
					border.ShowPlotFrame = ShapeDataIo.ParseNumericOrDefault(fields(index))
					index = index + ConstantTable2.ConstantHashValue(1)
					state = 3
				Case 189
					index = index + ConstantTable2.ConstantHashValue(1)
					border.Width = ShapeDataIo.ParseNumericOrDefault(fields(index))
					' Reading Width is the final step, and returning here is the only way the
					' outer loop ends on the parse path.
					Return
				Case Else
					' Reloading the seed means that on the next pass the XOR again yields the
					' entry case.
					state = ConstantTable2.ConstantHashValue(88)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills a brush from one record, or resets it to defaults when SplitFields returns no more
	''' than ConstantHashValue(7) fields. The first loop either exits to field parsing or applies
	''' defaults and returns, and the second loop reads the fields.
	''' </summary>
	Public Sub LoadBrush(ByRef text As String, ByRef brush As ChartModel.BrushType)
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2627158)
		Dim fields As String() = items
		Dim index As Integer
		Dim fieldState As Integer
		Dim defaultState As Integer
		Dim state As Integer = Support.ValueSource.SeedKey(90)
		Do
			state = state Xor ConstantTable2.ConstantHashValue(218)
			Select Case state
				Case -176
					' Exit Do is taken only when enough fields were split. Otherwise the machine
					' moves on to the default states.
					If DelimitedTextParser.SplitFields(text, StringTable.GetString(2641089), fields) > ConstantTable2.ConstantHashValue(7) Then
						Exit Do
					End If
					state = -5
				Case -175
					' On the default path Version is cleared before the nested loop sets Pattern,
					' ColorX, Color and Brush.
					brush.Version = ConstantTable2.ConstantHashValue(0)
					state = -8
				Case -174
					defaultState = SampleSizeCalculator2.SelectConstant(84)
					Do
						defaultState = defaultState Xor ConstantTable2.ConstantHashValue(50)
						Select Case defaultState
							Case -175
								brush.Pattern = ConstantTable2.ConstantHashValue(0)
								defaultState = -7
							Case -174
								' ColorX holds a Color and Color holds its ARGB integer. Both are
								' set to black, so the two members agree after defaults.
								brush.ColorX = Color.FromArgb(Color.Black.ToArgb())
								defaultState = -3
							Case -173
								brush.Color = Color.Black.ToArgb()
								defaultState = -2
							Case -172
								brush.Brush = ConstantTable2.ConstantHashValue(0)
								defaultState = Support.ValueSource.SeedKey(80)
							Case -171
								' The default path returns from inside the nested loop, so it
								' never reaches the field-parsing loop below.
								Return
							Case Else
								defaultState = SampleSizeCalculator2.SelectConstant(84)
						End Select
					Loop
				Case Else
					state = Support.ValueSource.SeedKey(90)
			End Select
		Loop
		' Parsing begins at the seeded index. Each read state is followed by a state that advances
		' index, so every member consumes its own field.
		index = ConstantTable2.ConstantHashValue(0)
		fieldState = SampleSizeCalculator2.SelectConstant(84)
		Do
			fieldState = fieldState Xor ConstantTable2.ConstantHashValue(678)
			Select Case fieldState
				Case -180
					brush.Brush = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = SampleSizeCalculator2.SelectConstant(81)
				Case -179
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -26
				Case -178
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -7
				Case -177
					' The parsed value passes through CInt before Color.FromArgb. A value outside
					' the Int32 range makes CInt throw OverflowException, which leaves the method
					' with brush partly filled.
					brush.ColorX = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(fields(index))))
					fieldState = -28
				Case -176
					brush.Pattern = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -29
				Case -175
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -27
				Case -174
					brush.Color = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -31
				Case -173
					brush.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -5
				Case -172
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -6
				Case -171
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -25
				Case -170
					' This Return ends parsing, after which every field-reading state has run once
					' through its assignment chain.
					Return
				Case Else
					fieldState = SampleSizeCalculator2.SelectConstant(84)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills data limits, meaning axis minimums and maximums, integer-only flags and group counts.
	''' It parses them when SplitFields returns more than ConstantHashValue(24) fields, and
	''' otherwise assigns the defaults below.
	''' </summary>
	Public Sub LoadDataLimits(ByRef text As String, ByRef limits As ChartModel.DataLimitsType)
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2641196)
		Dim fields As String() = items
		Dim index As Integer
		Dim fieldState As Integer
		Dim defaultState As Integer
		Dim state As Integer = ConstantTable2.ConstantHashValue(458)
		Do
			state = state Xor ConstantTable2.ConstantHashValue(49)
			Select Case state
				Case 176
					If DelimitedTextParser.SplitFields(text, StringTable.GetString(2641198), fields) > ConstantTable2.ConstantHashValue(24) Then
						Exit Do
					End If
					state = 26
				Case 177
					' Version is cleared only on the default path. The parse path overwrites it
					' from the record.
					limits.Version = ConstantTable2.ConstantHashValue(0)
					state = 25
				Case 178
					defaultState = ConstantTable2.ConstantHashValue(8)
					Do
						defaultState = defaultState Xor ConstantTable2.ConstantHashValue(191)
						Select Case defaultState
							Case 171
								' The minimums come from ConstantKeyValue(5) and the maximums from
								' ConstantKeyValue(10), so the two axes get the same default
								' range.
								limits.YMin = ConstantTable2.ConstantKeyValue(5)
								defaultState = 26
							Case 172
								limits.XIntsOnly = ConstantTable2.ConstantHashValue(0)
								defaultState = 31
							Case 173
								limits.NumPointsPerGroup = ConstantTable2.ConstantHashValue(65)
								defaultState = 5
							Case 174
								limits.YMax = ConstantTable2.ConstantKeyValue(10)
								defaultState = 4
							Case 175
								limits.XMax = ConstantTable2.ConstantKeyValue(10)
								defaultState = 24
							Case 176
								limits.YIntsOnly = ConstantTable2.ConstantHashValue(0)
								defaultState = 7
							Case 177
								limits.XMin = ConstantTable2.ConstantKeyValue(5)
								defaultState = ConstantTable2.ConstantHashValue(458)
							Case 178
								limits.NumGroups = ConstantTable2.ConstantHashValue(12)
								defaultState = 25
							Case 179
								' The defaults are complete here, and returning skips the parse
								' loop.
								Return
							Case Else
								defaultState = ConstantTable2.ConstantHashValue(8)
						End Select
					Loop
				Case Else
					state = ConstantTable2.ConstantHashValue(458)
			End Select
		Loop
		' Field parsing starts at the seeded index. Read states and index-advancing states
		' alternate, and the next-state values link them into one chain.
		index = ConstantTable2.ConstantHashValue(0)
		fieldState = ConstantTable2.ConstantHashValue(31)
		Do
			fieldState = fieldState Xor ConstantTable2.ConstantHashValue(633)
			Select Case fieldState
				Case 180
					' XMax is taken from whichever field index points at when this state is
					' reached, so reordering states changes which field fills which member.
					limits.XMax = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 1
				Case 181
					limits.XIntsOnly = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 117
				Case 182
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = ConstantTable2.ConstantHashValue(2)
				Case 183
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 9
				Case 184
					limits.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 119
				Case 185
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 3
				Case 186
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 8
				Case 187
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 15
				Case 188
					limits.YMin = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 115
				Case 189
					limits.YIntsOnly = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 113
				Case 190
					limits.NumPointsPerGroup = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 13
				Case 191
					limits.XMin = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 14
				Case 192
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 118
				Case 193
					' NumGroups is one of the counted members that the default path sets from
					' ConstantHashValue(12).
					limits.NumGroups = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 0
				Case 194
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 11
				Case 195
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 10
				Case 196
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 114
				Case 197
					limits.YMax = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 116
				Case 198
					' Reaching this state ends parsing after the last limit has been read.
					Return
				Case Else
					fieldState = ConstantTable2.ConstantHashValue(31)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills a tickmark block: Version, Active and a nested Tick record. It parses them when
	''' SplitFields returns more than ConstantHashValue(2) fields, and otherwise fills them with
	''' defaults that include a default tick text.
	''' </summary>
	Public Sub LoadTickmarks(ByRef text As String, ByRef tickmarks As ChartModel.DataTickmarkStructure)
		Dim tickText As String = Nothing
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2641269)
		Dim fields As String() = items
		Dim index As Integer
		Dim fieldState As Integer
		Dim stepState As Integer = ConstantTable2.ConstantHashValue(0)
		' Dispatch runs two levels. The outer value picks between resetting stepState, running one
		' step, or only advancing stepState, and the step itself is chosen by the inner Select
		' Case.
		Dim dispatch As Integer = -8
		Do
			dispatch = dispatch Xor ConstantTable2.ConstantHashValue(191)
			Select Case dispatch
				Case -182
					' Resetting stepState here restarts the step sequence from its first entry.
					stepState = ConstantTable2.ConstantHashValue(0)
					dispatch = -8
				Case -181
					Select Case stepState
						Case 172
							tickmarks.Active = ConstantTable2.ConstantHashValue(0)
							stepState = 2
						Case 173
							' tickText is Nothing until this step assigns it, and the step that
							' passes it to ReadTickmark depends on running after this one.
							tickText = StringTable.GetString(2641271)
							stepState = ConstantTable2.ConstantHashValue(9)
						Case 174
							tickmarks.Version = ConstantTable2.ConstantHashValue(0)
							stepState = 3
						Case 175
							If DelimitedTextParser.SplitFields(text, StringTable.GetString(2641257), fields) > ConstantTable2.ConstantHashValue(2) Then
								' Enough fields means leaving both levels at once and going on to
								' field parsing.
								Exit Do
							End If
							stepState = 1
						Case 176
							ReadTickmark(tickText, tickmarks.Tick)
							stepState = 30
						Case 177
							Return
						Case Else
							' An unknown step reroutes the outer dispatch and continues at once,
							' skipping the stepState update below.
							dispatch = -2
							Continue Do
					End Select
					' After each step, stepState is XORed with ConstantHashValue(271) and the
					' outer dispatch is reset, so the next pass runs the step that the new value
					' selects.
					stepState = stepState Xor ConstantTable2.ConstantHashValue(271)
					dispatch = Support.ValueSource.SeedKey(80)
				Case -180
					stepState = stepState Xor ConstantTable2.ConstantHashValue(271)
					dispatch = Support.ValueSource.SeedKey(80)
				Case Else
					dispatch = Support.ValueSource.SeedKey(80)
			End Select
		Loop
		index = ConstantTable2.ConstantHashValue(0)
		fieldState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
		Do
			fieldState = fieldState Xor ConstantTable2.ConstantHashValue(633)
			Select Case fieldState
				Case -176
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
				Case -175
					tickmarks.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -30
				Case -174
					tickmarks.Active = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -28
				Case -173
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -29
				Case -172
					' The Tick sub-record is one field passed whole to ReadTickmark. This is the
					' same call the default path makes with tickText.
					ReadTickmark(fields(index), tickmarks.Tick)
					fieldState = -31
				Case -171
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -27
				Case -170
					' Parsing ends here once Version, Active and Tick have been read.
					Return
				Case Else
					fieldState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills a font. When SplitFields returns more than ConstantHashValue(1) fields it reads name,
	''' size, style flags, angle and screen and printer font numbers; otherwise it assigns a default
	''' name and size and clears the other members.
	''' </summary>
	Public Sub LoadFont(ByRef text As String, ByRef font As ChartModel.FontType)
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2641402)
		Dim fields As String() = items
		Dim index As Integer
		Dim fieldState As Integer
		Dim defaultState As Integer
		Dim state As Integer = Support.ValueSource.SeedKey(80)
		Do
			state = state Xor ConstantTable2.ConstantHashValue(49)
			Select Case state
				Case -172
					' Only the field count is checked here. Individual fields are not validated
					' before they are read.
					If DelimitedTextParser.SplitFields(text, StringTable.GetString(2641396), fields) > ConstantTable2.ConstantHashValue(1) Then
						Exit Do
					End If
					state = -2
				Case -171
					font.Version = ConstantTable2.ConstantHashValue(0)
					state = -3
				Case -170
					defaultState = ConstantTable2.ConstantHashValue(6)
					Do
						defaultState = defaultState Xor ConstantTable2.ConstantHashValue(191)
						Select Case defaultState
							Case 175
								font.PrinterFontNumber = ConstantTable2.ConstantHashValue(0)
								defaultState = 6
							Case 176
								font.Size = ConstantTable2.ConstantHashValue(4)
								defaultState = ConstantTable2.ConstantHashValue(15)
							Case 177
								font.Underline = ConstantTable2.ConstantHashValue(0)
								defaultState = 3
							Case 178
								font.Italics = ConstantTable2.ConstantHashValue(0)
								defaultState = 4
							Case 179
								font.Angle = ConstantTable2.ConstantHashValue(0)
								defaultState = 0
							Case 180
								font.Bold = ConstantTable2.ConstantHashValue(0)
								defaultState = 1
							Case 181
								' The default font name comes from StringTable, while the parse
								' path takes the name straight from its field.
								font.FontName = StringTable.GetString(2641353)
								defaultState = 2
							Case 182
								font.ScreenFontNumber = ConstantTable2.ConstantHashValue(0)
								defaultState = 27
							Case 183
								Return
							Case Else
								defaultState = ConstantTable2.ConstantHashValue(6)
						End Select
					Loop
				Case Else
					state = Support.ValueSource.SeedKey(80)
			End Select
		Loop
		index = ConstantTable2.ConstantHashValue(0)
		fieldState = ConstantTable2.ConstantHashValue(3)
		Do
			fieldState = fieldState Xor ConstantTable2.ConstantHashValue(62)
			Select Case fieldState
				Case 173
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 4
				Case 174
					font.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 2
				Case 175
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 14
				Case 176
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 1
				Case 177
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 9
				Case 178
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 12
				Case 179
					font.Angle = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 3
				Case 180
					font.PrinterFontNumber = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 10
				Case 181
					font.Italics = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 0
				Case 182
					font.ScreenFontNumber = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = ConstantTable2.ConstantHashValue(24)
				Case 183
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 15
				Case 184
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 7
				Case 185
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 28
				Case 186
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = 6
				Case 187
					font.Bold = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 5
				Case 188
					font.Underline = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 13
				Case 189
					' FontName is copied as text with no numeric parse, so whatever the field
					' holds becomes the font name.
					font.FontName = fields(index)
					fieldState = 31
				Case 190
					font.Size = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = 29
				Case 191
					' Returning here ends parsing once every font member has been read.
					Return
				Case Else
					fieldState = ConstantTable2.ConstantHashValue(3)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills a gradient: a header with Version and the stop count N, then N stops, each with a
	''' position and a color. With too few fields, an N below the ConstantHashValue(1) threshold, or
	''' too few fields left for N stops, it falls back to a one-color white gradient through
	''' ButtonImages.SetOneColorGradient.
	''' </summary>
	Public Sub LoadGradient(ByRef text As String, ByRef gradient As ChartModel.GradientStructure)
		' colorIndex walks the stops, and lastIndex holds the last stop to fill, copied from N.
		Dim lastIndex As Integer = 0
		Dim colorIndex As Integer = 0
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2637933)
		Dim fields As String() = items
		If DelimitedTextParser.SplitFields(text, StringTable.GetString(2637913), fields) <= ConstantTable2.ConstantHashValue(1) Then
			ButtonImages.SetOneColorGradient(gradient, Color.White)
			Return
		End If
		Dim index As Integer = ConstantTable2.ConstantHashValue(0)
		Dim entryState As Integer
		Dim arrayState As Integer
		Dim headerState As Integer = SampleSizeCalculator2.SelectConstant(71)
		Do
			headerState = headerState Xor ConstantTable2.ConstantHashValue(633)
			Select Case headerState
				Case -176
					gradient.N = ShapeDataIo.ParseNumericOrDefault(fields(index))
					headerState = -27
				Case -175
					ButtonImages.SetOneColorGradient(gradient, Color.White)
					headerState = -31
				Case -174
					' An N at or above the threshold leaves the header loop for array setup.
					' Otherwise the header states carry on through the white fallback and a
					' Return.
					If gradient.N >= ConstantTable2.ConstantHashValue(1) Then
						Exit Do
					End If
					headerState = -26
				Case -173
					gradient.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					headerState = -29
				Case -172
					index = index + ConstantTable2.ConstantHashValue(1)
					headerState = -25
				Case -171
					index = index + ConstantTable2.ConstantHashValue(1)
					headerState = -28
				Case -170
					Return
				Case Else
					headerState = SampleSizeCalculator2.SelectConstant(71)
			End Select
		Loop
		' Each stop needs two fields, so N may not exceed half of the fields left after index. For
		' example, with 10 fields and index 2, (10 - 1 - 2) \ 2 = 3, so N up to 3 is read and N =
		' 4 gives the white fallback.
		If gradient.N > (fields.Length - 1 - index) \ 2 Then
			ButtonImages.SetOneColorGradient(gradient, Color.White)
			Return
		End If
		' Position and Color are allocated with the same upper bound, so each colorIndex from the
		' start value up to N addresses both arrays.
		gradient.Position = New Single(gradient.N + ConstantTable2.ConstantHashValue(1) - 1) {}
		arrayState = ConstantTable2.ConstantHashValue(0)
		Do
			arrayState = arrayState Xor ConstantTable2.ConstantHashValue(271)
			Select Case arrayState
				Case 175
					gradient.Color = New Color(gradient.N + ConstantTable2.ConstantHashValue(1) - 1) {}
					arrayState = ConstantTable2.ConstantHashValue(107)
				Case 176
					colorIndex = ConstantTable2.ConstantHashValue(1)
					arrayState = 29
				Case 177
					lastIndex = gradient.N
					arrayState = 31
				Case 178
					' Each pass moves index onto the next stop. The inner machine reads the
					' position, advances index and reads the color into the same colorIndex slot.
					Do While colorIndex <= lastIndex
						index = index + ConstantTable2.ConstantHashValue(1)
						entryState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
						Do
							entryState = entryState Xor ConstantTable2.ConstantHashValue(636)
							Select Case entryState
								Case -169
									Exit Do
								Case -172
									index = index + ConstantTable2.ConstantHashValue(1)
									entryState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
								Case -171
									' The color field goes through CInt before Color.FromArgb, so
									' a value outside the Int32 range throws OverflowException and
									' leaves the gradient partly filled.
									gradient.Color(colorIndex) = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(fields(index))))
									entryState = -25
								Case -170
									gradient.Position(colorIndex) = ShapeDataIo.ParseNumericOrDefault(fields(index))
									entryState = -28
								Case Else
									entryState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
							End Select
						Loop
						colorIndex = colorIndex + ConstantTable2.ConstantHashValue(1)
					Loop
					' The method returns once all N stops have been read. No further header or
					' trailer fields are consumed.
					Return
				Case Else
					arrayState = ConstantTable2.ConstantHashValue(0)
			End Select
		Loop
	End Sub

	''' <summary>
	''' Fills grid parameters. When SplitFields returns more than ConstantHashValue(1) fields it
	''' parses them; otherwise it assigns defaults that include a line parsed from a StringTable
	''' string and an add-ends record with AddToStart and AddToEnd cleared.
	''' </summary>
	Public Sub LoadGridParms(ByRef text As String, ByRef grid As ChartModel.GridParmsType)
		' lineText is Nothing until the default path loads it, and it is read only by the
		' default-path ParseLineGroups call.
		Dim lineText As String = Nothing
		Dim items(ConstantTable2.ConstantHashValue(1) - 1) As String
		items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2637898)
		Dim fields As String() = items
		Dim index As Integer
		Dim fieldState As Integer
		Dim defaultState As Integer
		Dim state As Integer = Support.ValueSource.SeedKey(88)
		Do
			state = state Xor ConstantTable2.ConstantHashValue(271)
			Select Case state
				Case -173
					grid.Version = ConstantTable2.ConstantHashValue(0)
					state = -6
				Case -172
					If DelimitedTextParser.SplitFields(text, StringTable.GetString(2637900), fields) > ConstantTable2.ConstantHashValue(1) Then
						Exit Do
					End If
					state = -4
				Case -171
					defaultState = Support.ValueSource.SeedKey(88)
					Do
						defaultState = defaultState Xor ConstantTable2.ConstantHashValue(191)
						Select Case defaultState
							Case -181
								grid.Width = ConstantTable2.ConstantHashValue(1)
								defaultState = -27
							Case -180
								' This call reads lineText, so it depends on the state that
								' assigns lineText having run first.
								ParseLineGroups(lineText, grid.Line)
								defaultState = -7
							Case -179
								' The add-ends defaults are set member by member here, while the
								' parse path hands the matching field to ParseLineAddEnds.
								With grid.LineAddEnds
									.Active = ConstantTable2.ConstantHashValue(1)
									.AddToStart = ConstantTable2.ConstantHashValue(0)
									.AddToEnd = ConstantTable2.ConstantHashValue(0)
								End With
								defaultState = -28
							Case -178
								grid.Active = ConstantTable2.ConstantHashValue(1)
								defaultState = -1
							Case -177
								lineText = StringTable.GetString(2637891)
								defaultState = SampleSizeCalculator2.SelectConstant(84)
							Case -176
								grid.Pattern = ConstantTable2.ConstantHashValue(0)
								defaultState = -6
							Case -175
								Return
							Case Else
								defaultState = Support.ValueSource.SeedKey(88)
						End Select
					Loop
				Case Else
					state = Support.ValueSource.SeedKey(88)
			End Select
		Loop
		index = ConstantTable2.ConstantHashValue(0)
		fieldState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
		Do
			fieldState = fieldState Xor ConstantTable2.ConstantHashValue(62)
			Select Case fieldState
				Case -173
					grid.Color = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -25
				Case -172
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -17
				Case -171
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -46
				Case -170
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = TrialBoundsThree.GetCaseValue(103)
				Case -169
					' The add-ends field is passed as a whole sub-record. Its inner format is
					' handled entirely by ParseLineAddEnds.
					ParseLineAddEnds(fields(index), grid.LineAddEnds)
					fieldState = -28
				Case -168
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -23
				Case -167
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -24
				Case -166
					grid.Width = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -45
				Case -165
					' The line field goes to ParseLineGroups, the same helper the default path
					' uses with lineText.
					ParseLineGroups(fields(index), grid.Line)
					fieldState = -18
				Case -164
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -27
				Case -163
					grid.Version = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -22
				Case -162
					index = index + ConstantTable2.ConstantHashValue(1)
					fieldState = -19
				Case -161
					grid.Active = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -21
				Case -160
					grid.Pattern = ShapeDataIo.ParseNumericOrDefault(fields(index))
					fieldState = -20
				Case -159
					' Parsing ends here after Version, Active, Pattern, Color, Width, Line and
					' LineAddEnds have each taken their field.
					Return
				Case Else
					fieldState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
			End Select
		Loop
	End Sub
End Module
