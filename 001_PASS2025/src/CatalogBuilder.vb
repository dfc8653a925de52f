Imports PASS_2025.Enums

''' <summary>
''' Builds the control strings for each procedure page of the input form. Every numeric argument
''' goes through ConstantTable2.ConstantHashValue and every text through StringTable.GetString, so
''' the literals in this module are table keys, not sizes, positions or counts themselves.
''' </summary>
Module CatalogBuilder

	''' <summary>
	''' Fills Story with one formatted string per control of the page chosen by PageIndex and sets
	''' OutputText and Count_Strings. Story must be ByRef because ReDim below assigns a new array;
	''' with ByVal the caller would keep its old one. Reply is ByRef, so its layout changes reach
	''' the caller even if PanelState is a value type. Within one case each Story index should be
	''' written only once, because a second assignment to the same index replaces the first
	''' control's string.
	''' </summary>
	Public Sub BuildCatalog(ByRef PageIndex As Integer, ByRef OutputText As String, ByRef Count_Strings As Integer, ByRef Story As String(), ByRef Reply As PanelLayoutHelper.PanelState)
		' The Select Case works on this copy, not on PageIndex itself. For example, PageIndex
		' equal to ConstantHashValue(1178) + 4 gives the offset 4 and runs case 4, and
		' ConstantHashValue(1178) + 9 runs case 9. PageIndex is declared ByRef, but nothing in the
		' method assigns it, so the caller gets back the value it passed in whichever case runs.
		Dim selector As Integer = PageIndex
		' Pages are numbered from the table base ConstantHashValue(1178), and only offsets 0 to 5
		' and 9 are handled. Any other PageIndex falls through End Select with no error and leaves
		' OutputText, Count_Strings, Story and Reply as the caller passed them.
		Select Case selector - ConstantTable2.ConstantHashValue(1178)
			' Case 0 builds the general fields and option buttons, then two runs of six-control
			' rows from BuildTransitionRow under two heading blocks, then titles, footers and
			' action buttons.
			Case 0
				' OutputText takes the same StringTable key in every case, so only Story,
				' Count_Strings and the Reply calls differ from page to page.
				OutputText = StringTable.GetString(3194625)
				' The Count_Strings key is ConstantHashValue(264) in cases 0 to 2,
				' ConstantHashValue(158) in case 3 and ConstantHashValue(708) in cases 4, 5 and 9.
				' Every Story index used in a case must fit the array sized from it.
				Count_Strings = ConstantTable2.ConstantHashValue(264)
				' ReDim without Preserve discards whatever array the caller passed in, so every
				' slot this case does not write stays Nothing. The upper bound is Count_Strings +
				' ConstantHashValue(1) - 1, and any index above it makes the assignment throw
				' IndexOutOfRangeException.
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				' The Boolean argument is the test ConstantHashValue(1) <> 0. It is True only when
				' that table entry is nonzero, like the same test passed to BackupPage and
				' RestoreBackup further down.
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' In cases 0 to 3 the page cell is stored at ConstantHashValue(1). In cases 4, 5
				' and 9 it moves to ConstantHashValue(1880) and index ConstantHashValue(1) holds a
				' column title instead, so the same index means a different control on each page.
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4506), Reply.S_Name(StringTable.GetString(3192492), ""), ConstantTable2.ConstantHashValue(85))
				' Cases 1, 2, 3 and 4 pass ConstantHashValue(155) as the second argument of both
				' text boxes, where case 0 passes ConstantHashValue(165). The text keys 3192560
				' and 3192518 and the last two arguments are the same on every page that has text
				' boxes. Cases 5 and 9 build no text boxes at all.
				Story(ConstantTable2.ConstantHashValue(149)) = Reply.BuildTextBox(StringTable.GetString(3192560), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' The two text boxes differ only in their text key and third argument:
				' ConstantHashValue(68) here against ConstantHashValue(161) above. Cases 0 to 2
				' store them at ConstantHashValue(149) and ConstantHashValue(76). Case 3 moves
				' them to ConstantHashValue(164) and ConstantHashValue(166), and case 4 to
				' ConstantHashValue(963) and ConstantHashValue(708).
				Story(ConstantTable2.ConstantHashValue(76)) = Reply.BuildTextBox(StringTable.GetString(3192518), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' FormatPlain takes only one text, so its Story index is the only page-specific
				' part of this line. Case 4 builds the same text 3192741 at ConstantHashValue(7)
				' instead of ConstantHashValue(268). Case 3 leaves this text out.
				Story(ConstantTable2.ConstantHashValue(268)) = Reply.FormatPlain(StringTable.GetString(3192741))
				' CType turns the table value into a _ButtonType member. Visual Basic does not
				' range-check an integer-to-enum conversion, so any value passes through
				' unchanged. Against case 1, this page passes ConstantHashValue(319) and
				' ConstantHashValue(320) where case 1 passes ConstantHashValue(269) and
				' ConstantHashValue(270). The empty string fills the caption position that other
				' typed buttons use for a named caption.
				Story(ConstantTable2.ConstantHashValue(2)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3192730), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(319), ConstantTable2.ConstantHashValue(320), "", ConstantTable2.ConstantHashValue(191))
				' The plain texts at ConstantHashValue(23) and ConstantHashValue(21) are read
				' again as the second strings of two action buttons near the end of this case.
				' Each line calls StringTable.GetString on its own, so changing a key here does
				' not change those buttons.
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.FormatPlain(StringTable.GetString(3192824))
				' The same text 3180988 is written at ConstantHashValue(272) in cases 0 to 2, at
				' ConstantHashValue(35) in case 3, and at ConstantHashValue(523) in cases 4, 5 and
				' 9. Code that reads this label back from Story therefore needs the per-page
				' index.
				Story(ConstantTable2.ConstantHashValue(272)) = Reply.FormatPlain(StringTable.GetString(3180988))
				' This range button is built with identical arguments on every handled page: range
				' type ConstantHashValue(3), texts 3180972 and 3181106, and positions
				' ConstantHashValue(174) and ConstantHashValue(175). Only its Story index moves:
				' ConstantHashValue(15) in cases 0 to 2, ConstantHashValue(25) in case 3, and
				' ConstantHashValue(9) in cases 4, 5 and 9.
				Story(ConstantTable2.ConstantHashValue(15)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' The last argument is ConstantHashValue(176) in cases 0 to 3,
				' ConstantHashValue(3998) in case 4, and ConstantHashValue(2173) in cases 5 and 9.
				' The other arguments stay the same. Its first text, 3181111, is also the key of a
				' title, a footer and an action button on each page.
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				' Case 4 uses text 3231702 here, as case 2 does, but stores it at
				' ConstantHashValue(107). Cases 5 and 9 put a different plain text, 3288426, at
				' that same index.
				Story(ConstantTable2.ConstantHashValue(273)) = Reply.FormatPlain(StringTable.GetString(3181091))
				' The last argument is ConstantHashValue(2447) here and ConstantHashValue(5647) in
				' case 1. Everything else on this range button matches between the two pages.
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(11), _RangeType), StringTable.GetString(3181087), StringTable.GetString(3181056), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2447))
				' Text 3181181 goes to ConstantHashValue(282) in cases 0 to 2,
				' ConstantHashValue(190) in case 3, and ConstantHashValue(116) in cases 4, 5 and
				' 9.
				Story(ConstantTable2.ConstantHashValue(282)) = Reply.FormatPlain(StringTable.GetString(3181181))
				' The tool-button kind is ConstantHashValue(12) here. Cases 1 and 3 pass
				' ConstantHashValue(8), and case 3 stores the button at ConstantHashValue(191).
				' Case 2 uses ConstantHashValue(25) for a typed button instead of a tool button.
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
				' Case 1 stores a different range button at this same index: range type
				' ConstantHashValue(12) with texts 3197639 and 3197721. So the control at
				' ConstantHashValue(12) is not the same across pages even though the index is.
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(3181161), StringTable.GetString(3181126), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(321))
				' The last argument is ConstantHashValue(5646) here and ConstantHashValue(2314) in
				' case 1. Case 2 keeps the range type and ConstantHashValue(280) but changes the
				' first text to 3258086 and the last argument to ConstantHashValue(368).
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3181326), StringTable.GetString(3181411), ConstantTable2.ConstantHashValue(280), ConstantTable2.ConstantHashValue(5646))
				' Only cases 0 and 1 build this plain text and the typed button at
				' ConstantHashValue(147) after it. Case 3 reuses index ConstantHashValue(147) for
				' a title.
				Story(ConstantTable2.ConstantHashValue(287)) = Reply.FormatPlain(StringTable.GetString(3181400))
				' Here the two table strings are joined first and S_Name sees the combined text.
				' This is a different order from nyf below, where each part goes through S_Name on
				' its own and the results are joined afterwards.
				Dim kxf As String = StringTable.GetString(3181387)
				Dim oxf As String = StringTable.GetString(3181440)
				' Every S_Name call in this module passes an empty string as the second argument,
				' so only the first text varies from call to call.
				Dim zxf As String = Reply.S_Name(kxf & oxf, "")
				' ConstantHashValue(191) is passed twice, as the seventh and ninth arguments, with
				' ConstantHashValue(0) between them. Cases 4, 5 and 9 pass ConstantHashValue(0)
				' for both of those positions in their BuildTypedButtonSimple calls. The Story
				' index ConstantHashValue(147) and the column value iyf read on the next lines
				' share a table key, but one is a slot and the other a position.
				Story(ConstantTable2.ConstantHashValue(147)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3181508), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(288), ConstantTable2.ConstantHashValue(289), zxf, ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(191))
				' These are the column positions shared by the heading labels and by every row
				' built below. With a = ConstantHashValue(147) and s = ConstantHashValue(17): edf
				' = dxf + 2a, hdf = edf + s - ConstantHashValue(88), and kdf, udf and ydf each add
				' one more s. Headings and rows read the same variables, so changing one offset
				' moves a column's heading and its row controls together.
				Dim iyf As Integer = ConstantTable2.ConstantHashValue(147)
				' dxf is read directly only by the two block headings at the left edge. Every
				' inner column is computed from it, so changing dxf moves all the columns by the
				' same amount.
				Dim dxf As Integer = ConstantTable2.ConstantHashValue(0)
				Dim edf As Integer = dxf + iyf + ConstantTable2.ConstantHashValue(147)
				' The ConstantHashValue(88) term makes the step from edf to hdf smaller by exactly
				' ConstantHashValue(88) than the steps between later columns. For example, with s
				' = ConstantHashValue(17) and t = ConstantHashValue(88): hdf - edf is s - t, while
				' kdf - hdf is s.
				Dim hdf As Integer = edf + ConstantTable2.ConstantHashValue(17) - ConstantTable2.ConstantHashValue(88)
				' kdf - hdf, udf - kdf and ydf - udf all equal ConstantHashValue(17). Changing
				' that single key therefore respaces every column from hdf on, but leaves the
				' edf-to-hdf gap tied to the ConstantHashValue(88) correction.
				Dim kdf As Integer = hdf + ConstantTable2.ConstantHashValue(17)
				Dim udf As Integer = kdf + ConstantTable2.ConstantHashValue(17)
				Dim ydf As Integer = udf + ConstantTable2.ConstantHashValue(17)
				' The block heading sits at dxf outside the group. The headings inside the group
				' use edf, hdf, kdf, udf and ydf, the same values the rows receive as col1 to
				' col5.
				Story(ConstantTable2.ConstantHashValue(290)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179554), dxf)
				' Each BeginGroup in this module is closed by an EndGroup in the same block before
				' the next group opens. The row builders open and close their own groups.
				Reply.BeginGroup()
				' BuildLabelSizedSimple takes a text and a single position. A heading lines up
				' with its column only because the same local variable is passed here and to the
				' row builder, where edf arrives as col1.
				Story(ConstantTable2.ConstantHashValue(291)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179556), edf)
				Story(ConstantTable2.ConstantHashValue(292)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179550), hdf)
				Story(ConstantTable2.ConstantHashValue(293)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179534), kdf)
				' Two headings share udf because each row puts two controls, its last and value
				' buttons, at col4.
				Story(ConstantTable2.ConstantHashValue(278)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179633), udf)
				Story(ConstantTable2.ConstantHashValue(294)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179621), udf)
				' ydf is read by this heading and by the state button that BuildTransitionRow
				' places at col5. No other control in this case uses it.
				Story(ConstantTable2.ConstantHashValue(274)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179592), ydf)
				' This EndGroup closes the heading group before the second block heading is built
				' at dxf, so that heading stays outside any group, as the first one did.
				Reply.EndGroup()
				' The second heading block repeats the same positions, so the second run of rows
				' lines up under it as well.
				Story(ConstantTable2.ConstantHashValue(295)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179707), dxf)
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(296)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179828), edf)
				Story(ConstantTable2.ConstantHashValue(297)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179820), hdf)
				Story(ConstantTable2.ConstantHashValue(298)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180029), kdf)
				' Both udf headings in this block read the same key, 3180020. The first block
				' gives its two udf headings separate keys, 3179633 and 3179621.
				Story(ConstantTable2.ConstantHashValue(299)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180020), udf)
				Story(ConstantTable2.ConstantHashValue(300)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180020), udf)
				' Stored at ConstantHashValue(180). The first block stored its ydf heading at
				' ConstantHashValue(274). Each block's headings therefore keep their own Story
				' slots.
				Story(ConstantTable2.ConstantHashValue(180)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180006), ydf)
				Reply.EndGroup()
				' Do ... Loop While tests after the body, so at least one row is always built even
				' when the start value is already past the end value. Each row number owns fixed
				' Story slots, so the two runs must cover different row numbers or the later run
				' overwrites the earlier run's controls.
				Dim byf As Integer = ConstantTable2.ConstantHashValue(1)
				' With the end value ConstantHashValue(15), this loop builds rows
				' ConstantHashValue(1) through ConstantHashValue(15). Each row's first slot is
				' ConstantHashValue(236) + (row - ConstantHashValue(1)) * ConstantHashValue(7).
				' For the first row, that is ConstantHashValue(236) itself.
				Do
					' Story and Reply are passed ByRef, so the row builder writes into this same
					' array and works on the same Reply. The five column values are passed ByVal,
					' so nothing the builder does can move the heading positions. Each call fills
					' seven slots: label, first, second, third, last, value and state.
					BuildTransitionRow(byf, Story, edf, hdf, kdf, udf, ydf, Reply)
					' The step is ConstantHashValue(1). Each step of ConstantHashValue(1) in row
					' moves the builder's firstSlot by ConstantHashValue(1) *
					' ConstantHashValue(7), and its per-row label, value and state slots by
					' ConstantHashValue(1).
					byf = byf + ConstantTable2.ConstantHashValue(1)
				Loop While byf <= ConstantTable2.ConstantHashValue(15)
				' Unlike zxf above, each part goes through S_Name before the results are joined.
				' The joined text becomes the caption of the label placed between the two row
				' runs.
				Dim biyg As String = Reply.S_Name(StringTable.GetString(3179978), "")
				Dim fyf As String = Reply.S_Name(StringTable.GetString(3180067), "")
				Dim nyf As String = biyg & fyf
				' The joined caption nyf is the fourth argument. The label is placed at
				' ConstantHashValue(0), the same table key dxf holds, with ConstantHashValue(302)
				' as its third argument, and is stored at ConstantHashValue(301) between the two
				' row runs.
				Story(ConstantTable2.ConstantHashValue(301)) = Reply.BuildLabelTextSimple(StringTable.GetString(3180157), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(302), nyf)
				' The second run starts at row ConstantHashValue(8). BuildTransitionRow switches
				' to its alternate operator text for rows above ConstantHashValue(7), and that
				' test depends only on the row number, not on which run made the call.
				Dim gvs As Integer = ConstantTable2.ConstantHashValue(8)
				Do
					BuildTransitionRow(gvs, Story, edf, hdf, kdf, udf, ydf, Reply)
					' Worked example: for gvs = ConstantHashValue(8), the builder's first slot is
					' ConstantHashValue(236) + (ConstantHashValue(8) - ConstantHashValue(1)) *
					' ConstantHashValue(7), its label slot is ConstantHashValue(8) +
					' ConstantHashValue(160), and its state slot is ConstantHashValue(8) +
					' ConstantHashValue(265). Each pass repeats this with the next row number
					' until gvs passes ConstantHashValue(67).
					gvs = gvs + ConstantTable2.ConstantHashValue(1)
				Loop While gvs <= ConstantTable2.ConstantHashValue(67)
				' SetSpacing returns nothing and the builders that follow take no spacing
				' argument, so the setting can reach them only through Reply. Its position among
				' the build calls is therefore part of the layout.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(304)) = Reply.FormatPlain(StringTable.GetString(3180131))
				' Cases 0 to 3 all build this label with text 3180096 and last argument
				' ConstantHashValue(207). Cases 4, 5 and 9 instead build a label from text 3263065
				' at ConstantHashValue(681) with ConstantHashValue(2038).
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180096), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				' This second basic label is built only in cases 0 and 1. Case 2 leaves it out,
				' and case 3 stores TextHeadingC at ConstantHashValue(105).
				Story(ConstantTable2.ConstantHashValue(105)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180212), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(305))
				' BuildLabelForIndex is given ConstantHashValue(16), the same index under which
				' the blank button below is stored. Keep the two keys equal.
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				' This group holds just the blank button, so the BuildLabelForIndex label above
				' stays outside it. Cases 1, 2 and 3 repeat these three lines unchanged. Cases 4,
				' 5 and 9 put a BuildButtonSimple at ConstantHashValue(271) in the group instead.
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.BuildBlankButton()
				Reply.EndGroup()
				' BuildLabelA and BuildLabelC take no arguments, so only their Story indices
				' change between pages. Cases 0 to 2 use ConstantHashValue(106) and
				' ConstantHashValue(98). Case 3 uses ConstantHashValue(208) and
				' ConstantHashValue(209). Cases 4, 5 and 9 use ConstantHashValue(191) for
				' BuildLabelA.
				Story(ConstantTable2.ConstantHashValue(106)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				' FormatDefault is stored at index ConstantHashValue(264), the key that also sets
				' Count_Strings in this case. Change both together.
				Story(ConstantTable2.ConstantHashValue(264)) = Reply.FormatDefault()
				' BuildLabelB is stored at ConstantHashValue(27) in cases 0 to 3 and at
				' ConstantHashValue(678) in cases 4, 5 and 9. TextHeadingC, on the next line,
				' moves to ConstantHashValue(105) in case 3 and ConstantHashValue(309) in the
				' later cases.
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildLabelB()
				Story(ConstantTable2.ConstantHashValue(136)) = Reply.TextHeadingC()
				' In cases 0 to 3, the second SetMargins argument is ConstantHashValue(206) at
				' every call before the action buttons. The call just before the action buttons
				' changes it to ConstantHashValue(309).
				Reply.SetMargins(ConstantTable2.ConstantHashValue(47), ConstantTable2.ConstantHashValue(206))
				' From here the page calls run in a fixed order: SavePage, the first title block,
				' BackupPage, RestorePage, LayoutColumns, the second title block, and
				' RestoreBackup. The second block is the only part of this section built after
				' LayoutColumns. Moving a title across these calls changes which Reply state it is
				' built under.
				Reply.SavePage()
				' In cases 0 to 3, every MakeTitle call passes ConstantHashValue(210) and
				' ConstantHashValue(211) as its third and fourth arguments and
				' ConstantHashValue(0) for the last three. Only the text, the second argument and
				' the Story index vary.
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' This title and the one at ConstantHashValue(9) pass ConstantHashValue(0) and
				' ConstantHashValue(1) as the second argument, where the other titles pass
				' ConstantHashValue(15). Case 1 does the same at these two indices. Case 2 passes
				' ConstantHashValue(15) to all its titles.
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.MakeTitle(StringTable.GetString(3180196), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(109)) = Reply.MakeTitle(StringTable.GetString(3180178), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.MakeTitle(StringTable.GetString(3180182), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' BackupPage and the RestoreBackup that closes the second title block take the
				' same Boolean test, ConstantHashValue(1) <> 0, so both see the same flag.
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				' Cases 0 and 1 pass the same three values, ConstantHashValue(306),
				' ConstantHashValue(472) and ConstantHashValue(206). So the second title block in
				' each is built under identical column settings.
				Reply.LayoutColumns(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
				' This second block has five titles here and six in case 1. Case 1 moves its
				' 3180182 title into this block, while case 0 builds that title before BackupPage.
				Story(ConstantTable2.ConstantHashValue(120)) = Reply.MakeTitle(StringTable.GetString(3180171), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(22)) = Reply.MakeTitle(StringTable.GetString(3180163), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.MakeTitle(StringTable.GetString(3180408), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(213)) = Reply.MakeTitle(StringTable.GetString(3180398), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(111)) = Reply.MakeTitle(StringTable.GetString(3180371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				Story(ConstantTable2.ConstantHashValue(307)) = Reply.FormatPlain(StringTable.GetString(3204622))
				' Cases 0 to 2 use BuildFullButtonHeight with both texts 3204729 and 3204735.
				' Cases 3, 4, 5 and 9 build the button at this position with
				' BuildSpacedButtonSimple, text 3204735 and an empty second text.
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204729), StringTable.GetString(3204735), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel receives Story as filled so far. The footers and action buttons
				' below are written only after this call returns.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4496), Story, Reply, ConstantTable2.ConstantHashValue(85))
				' This SetSpacing passes ConstantHashValue(206) for both arguments. The matching
				' call after LayoutPanel passes ConstantHashValue(173) and ConstantHashValue(85)
				' in case 1, ConstantHashValue(141) and ConstantHashValue(85) in case 2, and
				' ConstantHashValue(218) and ConstantHashValue(85) in case 3.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
				' TextHeadingE is stored at ConstantHashValue(64) in cases 0 to 3 and at
				' ConstantHashValue(166) in cases 4, 5 and 9. Those later cases reuse
				' ConstantHashValue(64) for a title.
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.TextHeadingE()
				' Each footer reuses the StringTable key of a column title above, with
				' ConstantHashValue(219) where MakeTitle passes ConstantHashValue(211). A title
				' key changed without its footer key leaves the two texts different.
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Only five of the eleven titles in this case get a footer. The title keys
				' 3180196, 3180171, 3180163, 3180408, 3180398 and 3180371 have none.
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(10)) = Reply.MakeFooter(StringTable.GetString(3180178), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.MakeFooter(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.MakeFooter(StringTable.GetString(3180182), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Cases 0 to 3 store this text, key 3204715, at ConstantHashValue(121). Cases 4, 5
				' and 9 use key 3265228 at ConstantHashValue(1000) at this point, and reuse
				' ConstantHashValue(121) for a title.
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.FormatPlain(StringTable.GetString(3204715))
				' The margin is set just before the action buttons, so it applies only to the
				' builds that follow it.
				Reply.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
				' Each action button's first string is one of the title or footer keys above. Its
				' second string reuses section text from the top of the page (for example 3192824
				' and 3192706 at the next two buttons).
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3204798), ConstantTable2.ConstantHashValue(324), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(56)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3192706), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				' Every action button in this module is a BuildButtonBasic with
				' CType(ConstantHashValue(7), _ButtonType) as the kind and ConstantHashValue(223)
				' as the last argument. Only the two texts, the fourth argument and the Story
				' index change.
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180193), StringTable.GetString(3204778), ConstantTable2.ConstantHashValue(3359), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(57)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180178), StringTable.GetString(3204768), ConstantTable2.ConstantHashValue(325), ConstantTable2.ConstantHashValue(223))
				' The last action button is stored at ConstantHashValue(85). The same table key is
				' passed to LayoutPanel and as the page cell's last argument in this case, but
				' here it serves only as a Story index. Cases 1 and 2 also end with a button at
				' ConstantHashValue(85) with fourth argument ConstantHashValue(379).
				Story(ConstantTable2.ConstantHashValue(85)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180182), StringTable.GetString(3204771), ConstantTable2.ConstantHashValue(379), ConstantTable2.ConstantHashValue(223))
				' Return leaves the Sub at once. A Visual Basic Select Case never runs into the
				' next Case block, so this only skips the statements after End Select, and there
				' are none.
				Return
			' Case 1 has the same layout as case 0, but its rows come from BuildConditionRow (five
			' controls per row, no state column) and there is no ydf heading. It also has more
			' titles, footers and action buttons.
			Case 1
				OutputText = StringTable.GetString(3194625)
				Count_Strings = ConstantTable2.ConstantHashValue(264)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				' Case 1 alone calls InitializePage. It takes one more argument,
				' ConstantHashValue(161), than the SetPageVisibility call used by every other
				' case.
				Reply.InitializePage(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(1) <> 0)
				' Against case 0, the cell gets value ConstantHashValue(4499), text key 3204861
				' and last argument ConstantHashValue(116). The first argument,
				' ConstantHashValue(12), matches cases 0 and 2. Cases 3, 4, 5 and 9 pass
				' ConstantHashValue(1).
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4499), Reply.S_Name(StringTable.GetString(3204861), ""), ConstantTable2.ConstantHashValue(116))
				Story(ConstantTable2.ConstantHashValue(149)) = Reply.BuildTextBox(StringTable.GetString(3192560), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				Story(ConstantTable2.ConstantHashValue(76)) = Reply.BuildTextBox(StringTable.GetString(3192518), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				Story(ConstantTable2.ConstantHashValue(268)) = Reply.FormatPlain(StringTable.GetString(3192741))
				' This typed button matches case 2's except for the last argument:
				' ConstantHashValue(191) here, ConstantHashValue(271) there. Against case 0, only
				' the two position keys differ.
				Story(ConstantTable2.ConstantHashValue(2)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3192730), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(269), ConstantTable2.ConstantHashValue(270), "", ConstantTable2.ConstantHashValue(191))
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.FormatPlain(StringTable.GetString(3192824))
				Story(ConstantTable2.ConstantHashValue(272)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(15)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				Story(ConstantTable2.ConstantHashValue(273)) = Reply.FormatPlain(StringTable.GetString(3181091))
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(11), _RangeType), StringTable.GetString(3181087), StringTable.GetString(3181056), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(5647))
				' hf_1 becomes the caption of the extra typed button that only this page adds
				' between the range buttons.
				Dim hf_1 As String = StringTable.GetString(3197080)
				' This is a typed button with a named caption: hf_1 is read straight from
				' StringTable, without S_Name. It has third argument ConstantHashValue(0),
				' positions ConstantHashValue(4492) and ConstantHashValue(5648), and width
				' ConstantHashValue(353).
				Story(ConstantTable2.ConstantHashValue(214)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197552), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4492), ConstantTable2.ConstantHashValue(5648), hf_1, ConstantTable2.ConstantHashValue(353))
				' ConstantHashValue(279) is used as a Story index only on this page. Cases 4, 5
				' and 9 pass the same key as a range type, which is unrelated to this slot.
				Story(ConstantTable2.ConstantHashValue(279)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(59), _RangeType), StringTable.GetString(3197534), StringTable.GetString(3197598), ConstantTable2.ConstantHashValue(280), ConstantTable2.ConstantHashValue(5649))
				Story(ConstantTable2.ConstantHashValue(282)) = Reply.FormatPlain(StringTable.GetString(3181181))
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
				' Case 3 builds this range button with the same range type, texts and first
				' position at ConstantHashValue(17). The only other change there is the last
				' argument, ConstantHashValue(1343) instead of ConstantHashValue(284).
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(3197639), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(284))
				' Case 3 builds this range button at ConstantHashValue(2) with last argument
				' ConstantHashValue(2695). The range type, texts 3196047 and 3196707, and
				' ConstantHashValue(194) stay the same.
				Story(ConstantTable2.ConstantHashValue(7)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3196047), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(285))
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3181326), StringTable.GetString(3181411), ConstantTable2.ConstantHashValue(280), ConstantTable2.ConstantHashValue(2314))
				Story(ConstantTable2.ConstantHashValue(287)) = Reply.FormatPlain(StringTable.GetString(3181400))
				Dim Dz As String = StringTable.GetString(3181387)
				Dim PPz As String = StringTable.GetString(3181440)
				' This uses the same join-then-name order and the same keys, 3181387 and 3181440,
				' as zxf in case 0. So the caption of the button at ConstantHashValue(147) is
				' built the same way on both pages.
				Dim Qfz As String = Reply.S_Name(Dz & PPz, "")
				Story(ConstantTable2.ConstantHashValue(147)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3181508), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(288), ConstantTable2.ConstantHashValue(289), Qfz, ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(191))
				' These are the same column offsets as case 0 under other names: Icsk = Ics + 2 *
				' ConstantHashValue(147), then Icsks, Icsksp, Bjz and Bjzs follow the same formula
				' as hdf, kdf, udf and ydf.
				Dim Izh As Integer = ConstantTable2.ConstantHashValue(147)
				Dim Ics As Integer = ConstantTable2.ConstantHashValue(0)
				Dim Icsk As Integer = Ics + Izh + ConstantTable2.ConstantHashValue(147)
				Dim Icsks As Integer = Icsk + ConstantTable2.ConstantHashValue(17) - ConstantTable2.ConstantHashValue(88)
				Dim Icsksp As Integer = Icsks + ConstantTable2.ConstantHashValue(17)
				Dim Bjz As Integer = Icsksp + ConstantTable2.ConstantHashValue(17)
				Dim Bjzs As Integer = Bjz + ConstantTable2.ConstantHashValue(17)
				' The block heading uses Ics, the value of ConstantHashValue(0), just as case 0
				' uses dxf. It is stored at ConstantHashValue(290) in both cases.
				Story(ConstantTable2.ConstantHashValue(290)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179554), Ics)
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(291)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179556), Icsk)
				Story(ConstantTable2.ConstantHashValue(292)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179550), Icsks)
				Story(ConstantTable2.ConstantHashValue(293)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179534), Icsksp)
				Story(ConstantTable2.ConstantHashValue(278)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179633), Bjz)
				' Both headings use Bjz to match the last and value buttons that BuildConditionRow
				' places at col4.
				Story(ConstantTable2.ConstantHashValue(294)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179621), Bjz)
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(295)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179707), Ics)
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(296)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179828), Icsk)
				Story(ConstantTable2.ConstantHashValue(297)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3179820), Icsks)
				Story(ConstantTable2.ConstantHashValue(298)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180029), Icsksp)
				Story(ConstantTable2.ConstantHashValue(299)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180020), Bjz)
				Story(ConstantTable2.ConstantHashValue(300)) = Reply.BuildLabelSizedSimple(StringTable.GetString(3180020), Bjz)
				Reply.EndGroup()
				' Both loops below are post-tested like those in case 0, so each run builds at
				' least one row. They must not repeat row numbers, because row numbers fix the
				' Story slots.
				Dim grp As Integer = ConstantTable2.ConstantHashValue(1)
				Do
					' BuildConditionRow writes six Story entries per row: label, first, second,
					' third, last and value. It has no state slot, so the ConstantHashValue(265)
					' range that case 0's rows fill stays unwritten here.
					BuildConditionRow(grp, Story, Icsk, Icsks, Icsksp, Bjz, Bjzs, Reply)
					grp = grp + ConstantTable2.ConstantHashValue(1)
				Loop While grp <= ConstantTable2.ConstantHashValue(15)
				Dim get11 As String = Reply.S_Name(StringTable.GetString(3179978), "")
				Dim vd_11 As String = Reply.S_Name(StringTable.GetString(3180067), "")
				Dim Mf As String = get11 & vd_11
				' Mf is joined from two separate S_Name results, in the same way as nyf in case 0.
				Story(ConstantTable2.ConstantHashValue(301)) = Reply.BuildLabelTextSimple(StringTable.GetString(3180157), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(302), Mf)
				Dim k_1 As Integer = ConstantTable2.ConstantHashValue(8)
				Do
					' Worked example: for k_1 = ConstantHashValue(8), the row's label goes to
					' ConstantHashValue(8) + ConstantHashValue(160) and its value button to
					' ConstantHashValue(8) + ConstantHashValue(137). Its button block starts at
					' ConstantHashValue(236) + (ConstantHashValue(8) - ConstantHashValue(1)) *
					' ConstantHashValue(7).
					BuildConditionRow(k_1, Story, Icsk, Icsks, Icsksp, Bjz, Bjzs, Reply)
					k_1 = k_1 + ConstantTable2.ConstantHashValue(1)
				Loop While k_1 <= ConstantTable2.ConstantHashValue(67)
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(304)) = Reply.FormatPlain(StringTable.GetString(3180131))
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180096), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				Story(ConstantTable2.ConstantHashValue(105)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180212), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(305))
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.BuildBlankButton()
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(106)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				Story(ConstantTable2.ConstantHashValue(264)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildLabelB()
				Story(ConstantTable2.ConstantHashValue(136)) = Reply.TextHeadingC()
				' The first margin key is ConstantHashValue(89) here, against
				' ConstantHashValue(47) in case 0. Because SavePage follows, the whole first title
				' block is built under this margin.
				Reply.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
				Reply.SavePage()
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text key 3221710 replaces case 0's 3180196 at this index. The second argument,
				' ConstantHashValue(1), is the same as in case 0.
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.MakeTitle(StringTable.GetString(3221710), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Case 1 puts its 3213819 title at ConstantHashValue(108), an index case 0's first
				' block does not write. The 3213819 key comes back later in a footer and in the
				' last action button.
				Story(ConstantTable2.ConstantHashValue(108)) = Reply.MakeTitle(StringTable.GetString(3213819), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(109)) = Reply.MakeTitle(StringTable.GetString(3215919), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				Reply.LayoutColumns(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(120)) = Reply.MakeTitle(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Case 1 builds the 3180182 title at ConstantHashValue(19) after LayoutColumns.
				' Case 0 builds it at the same index before BackupPage. Here it is therefore made
				' under the state that LayoutColumns leaves behind.
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.MakeTitle(StringTable.GetString(3180182), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(22)) = Reply.MakeTitle(StringTable.GetString(3241448), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.MakeTitle(StringTable.GetString(3180408), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(213)) = Reply.MakeTitle(StringTable.GetString(3180398), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(111)) = Reply.MakeTitle(StringTable.GetString(3180371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				Story(ConstantTable2.ConstantHashValue(307)) = Reply.FormatPlain(StringTable.GetString(3204622))
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204729), StringTable.GetString(3204735), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel gets ConstantHashValue(4470) here, where case 0 passes
				' ConstantHashValue(4496). The last argument is ConstantHashValue(85) in cases 0
				' to 3 and ConstantHashValue(218) in cases 4, 5 and 9.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4470), Story, Reply, ConstantTable2.ConstantHashValue(85))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(85))
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.TextHeadingE()
				' Case 1 resets the margins before the footers. Case 0 leaves the margins from the
				' earlier section in place until just before its action buttons.
				Reply.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.MakeFooter(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The three footers from here reuse title keys of this case: 3215919, 3241460 and
				' 3213819 come from the titles at ConstantHashValue(109), ConstantHashValue(120)
				' and ConstantHashValue(108). The footer index ConstantHashValue(10) held the
				' 3180178 footer in case 0.
				Story(ConstantTable2.ConstantHashValue(10)) = Reply.MakeFooter(StringTable.GetString(3215919), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(114)) = Reply.MakeFooter(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(119)) = Reply.MakeFooter(StringTable.GetString(3213819), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.MakeFooter(StringTable.GetString(3180182), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.FormatPlain(StringTable.GetString(3204715))
				Reply.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
				' Cases 1, 4 and 5 share the second text 3241818 for the first action button. The
				' fourth argument is ConstantHashValue(310) here and ConstantHashValue(2908) in
				' cases 4 and 5.
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3241818), ConstantTable2.ConstantHashValue(310), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(56)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3192706), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180193), StringTable.GetString(3204778), ConstantTable2.ConstantHashValue(3359), ConstantTable2.ConstantHashValue(223))
				' This button is identical in cases 1 and 2: texts 3215919 and 3241918, fourth
				' argument ConstantHashValue(313), and index ConstantHashValue(57).
				Story(ConstantTable2.ConstantHashValue(57)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3215919), StringTable.GetString(3241918), ConstantTable2.ConstantHashValue(313), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3241460), StringTable.GetString(3240011), ConstantTable2.ConstantHashValue(314), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(85)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180182), StringTable.GetString(3204771), ConstantTable2.ConstantHashValue(379), ConstantTable2.ConstantHashValue(223))
				' Written after the button at ConstantHashValue(85), even though its index,
				' ConstantHashValue(55), comes from a different key. Story position depends only
				' on the index, never on the order of the assignments.
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3213819), StringTable.GetString(3240001), ConstantTable2.ConstantHashValue(312), ConstantTable2.ConstantHashValue(223))
				Return
			' Case 2 has no numbered rows. Instead it adds raw-text entries, an indexed range
			' button, a second block of range buttons and a longer list of action buttons.
			Case 2
				OutputText = StringTable.GetString(3194625)
				Count_Strings = ConstantTable2.ConstantHashValue(264)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				' The first SetPageVisibility argument is the only one that varies. It is
				' ConstantHashValue(728) in case 0, ConstantHashValue(350) here,
				' ConstantHashValue(306) in case 3, ConstantHashValue(316) in case 4, and
				' ConstantHashValue(353) in cases 5 and 9. The second argument is
				' ConstantHashValue(160) in every case.
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' The page cell uses table entry ConstantHashValue(4481) and width key
				' ConstantHashValue(353). Each case passes its own pair, which ties the cell to
				' that page.
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4481), Reply.S_Name(StringTable.GetString(3231585), ""), ConstantTable2.ConstantHashValue(353))
				Story(ConstantTable2.ConstantHashValue(149)) = Reply.BuildTextBox(StringTable.GetString(3192560), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				Story(ConstantTable2.ConstantHashValue(76)) = Reply.BuildTextBox(StringTable.GetString(3192518), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				Story(ConstantTable2.ConstantHashValue(268)) = Reply.FormatPlain(StringTable.GetString(3192741))
				' The last argument is ConstantHashValue(271) here, where cases 0 and 1 pass
				' ConstantHashValue(191). The position keys ConstantHashValue(269) and
				' ConstantHashValue(270) match case 1.
				Story(ConstantTable2.ConstantHashValue(2)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3192730), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(269), ConstantTable2.ConstantHashValue(270), "", ConstantTable2.ConstantHashValue(271))
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.FormatPlain(StringTable.GetString(3192824))
				Story(ConstantTable2.ConstantHashValue(272)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(15)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				' This plain text uses key 3231702, while cases 0 and 1 use 3181091 at the same
				' index. The next entry is raw text stored at ConstantHashValue(356), an index
				' that cases 0 and 1 do not write.
				Story(ConstantTable2.ConstantHashValue(273)) = Reply.FormatPlain(StringTable.GetString(3231702))
				Story(ConstantTable2.ConstantHashValue(356)) = Reply.FormatRaw(StringTable.GetString(3229766))
				' Case 3 builds a range button with the same range type, ConstantHashValue(177),
				' and the same second text, 3252951, at ConstantHashValue(14). Its first text and
				' positions there are 3245933, ConstantHashValue(178) and ConstantHashValue(1396).
				Story(ConstantTable2.ConstantHashValue(104)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3229861), StringTable.GetString(3252951), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(357))
				' The indexed form takes an extra StringTable text and a trailing
				' ConstantHashValue(0) on top of the plain range button arguments. The same call
				' appears in cases 3 and 4 with other positions.
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), _RangeType), StringTable.GetString(3253006), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(358), StringTable.GetString(3259404), ConstantTable2.ConstantHashValue(0))
				' The same key, 3259369, goes through FormatRaw here and in case 4 (at
				' ConstantHashValue(19)), but through FormatPlain in cases 5 and 9. So the same
				' text is formatted differently on those pages.
				Story(ConstantTable2.ConstantHashValue(198)) = Reply.FormatRaw(StringTable.GetString(3259369))
				' Five range buttons in this case pass ConstantHashValue(192) as their fourth
				' argument: this one, the next one, and those at ConstantHashValue(12),
				' ConstantHashValue(102) and ConstantHashValue(7). The second text 3257508 comes
				' back in case 4's range text button at ConstantHashValue(198).
				Story(ConstantTable2.ConstantHashValue(24)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(3259366), StringTable.GetString(3257508), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(359))
				Story(ConstantTable2.ConstantHashValue(26)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), _RangeType), StringTable.GetString(3257699), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(361))
				Story(ConstantTable2.ConstantHashValue(282)) = Reply.FormatPlain(StringTable.GetString(3181181))
				' ConstantHashValue(25) holds the tool button in cases 0 and 1 but a typed button
				' here. Its caption, 3257982, is read directly from StringTable. Its last
				' argument, ConstantHashValue(158), is the key that sizes Story in case 3.
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3257903), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4480), ConstantTable2.ConstantHashValue(5650), StringTable.GetString(3257982), ConstantTable2.ConstantHashValue(158))
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3257938), StringTable.GetString(3258041), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(5651))
				' This is range type ConstantHashValue(1). Its second text, 3196707, is shared
				' with the button at ConstantHashValue(7) on this page and with range and grouped
				' buttons in several other cases.
				Story(ConstantTable2.ConstantHashValue(102)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(3258029), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(5652))
				Story(ConstantTable2.ConstantHashValue(7)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3258105), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1849))
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3258086), StringTable.GetString(3181411), ConstantTable2.ConstantHashValue(280), ConstantTable2.ConstantHashValue(368))
				' This is the first spacing call in case 2. With no rows above it, it comes
				' straight after the range buttons.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(304)) = Reply.FormatPlain(StringTable.GetString(3180131))
				' Case 2 builds no second BuildLabelTextBasic at ConstantHashValue(105). The
				' label-for-index, blank button and fixed labels that follow keep the indices
				' cases 0 and 1 use.
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180096), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.BuildBlankButton()
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(106)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				Story(ConstantTable2.ConstantHashValue(264)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildLabelB()
				Story(ConstantTable2.ConstantHashValue(136)) = Reply.TextHeadingC()
				' The margin key is ConstantHashValue(141) here, against ConstantHashValue(47) in
				' case 0 and ConstantHashValue(89) in case 1, and the titles that follow are built
				' under it.
				Reply.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				Reply.SavePage()
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' All five titles in this first block pass ConstantHashValue(15) as the second
				' argument, including the one at ConstantHashValue(4), where cases 0 and 1 pass
				' ConstantHashValue(0).
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Key 3258124 also titles case 4's first block, at ConstantHashValue(20). Title
				' 3258192 on the next line appears only on this page.
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.MakeTitle(StringTable.GetString(3258124), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(108)) = Reply.MakeTitle(StringTable.GetString(3258192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				' LayoutColumns takes ConstantHashValue(316) and ConstantHashValue(141) here,
				' where cases 0 and 1 pass ConstantHashValue(306) and ConstantHashValue(472). This
				' changes only the second title block.
				Reply.LayoutColumns(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				' The four titles after LayoutColumns (3258297, 3258275, 3258279 and 3258253) each
				' get a footer further down and an action button. That is how the footer and
				' button keys line up with this block.
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.MakeTitle(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(111)) = Reply.MakeTitle(StringTable.GetString(3258275), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(109)) = Reply.MakeTitle(StringTable.GetString(3258279), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The 3258253 title at ConstantHashValue(19) has a footer at
				' ConstantHashValue(118) and supplies the first text of the last action button, at
				' ConstantHashValue(85).
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.MakeTitle(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				Story(ConstantTable2.ConstantHashValue(307)) = Reply.FormatPlain(StringTable.GetString(3204622))
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204729), StringTable.GetString(3204735), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' The panel table key for this page is ConstantHashValue(4482).
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4482), Story, Reply, ConstantTable2.ConstantHashValue(85))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(85))
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.TextHeadingE()
				' Like case 1, this case resets margins after LayoutPanel and before the footers,
				' but it keeps ConstantHashValue(141) as the first margin from the earlier section
				' rather than switching to ConstantHashValue(206).
				Reply.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Key 3258364 is not the text of any title in this case, while the 3180193 title
				' at ConstantHashValue(4) gets no footer. Case 3 uses 3258364 for a title at
				' ConstantHashValue(340).
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.MakeFooter(StringTable.GetString(3258364), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(114)) = Reply.MakeFooter(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(119)) = Reply.MakeFooter(StringTable.GetString(3258275), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(10)) = Reply.MakeFooter(StringTable.GetString(3258279), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.MakeFooter(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.FormatPlain(StringTable.GetString(3204715))
				Reply.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3256539), ConstantTable2.ConstantHashValue(310), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(370), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(56)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3256742), ConstantTable2.ConstantHashValue(371), ConstantTable2.ConstantHashValue(223))
				' The second text, 3259437, is also the second text of the indexed range button at
				' ConstantHashValue(6). Case 3 builds this same pair at ConstantHashValue(54) with
				' ConstantHashValue(850).
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3257110), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(372), ConstantTable2.ConstantHashValue(223))
				' Cases 2, 3 and 4 share the texts 3247269 and 3247503. Case 3 and case 4 pass
				' ConstantHashValue(1401), where this page passes ConstantHashValue(373).
				Story(ConstantTable2.ConstantHashValue(60)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3247269), StringTable.GetString(3247503), ConstantTable2.ConstantHashValue(373), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258297), StringTable.GetString(3247652), ConstantTable2.ConstantHashValue(374), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(116)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258275), StringTable.GetString(3247756), ConstantTable2.ConstantHashValue(375), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3248033), StringTable.GetString(3248019), ConstantTable2.ConstantHashValue(376), ConstantTable2.ConstantHashValue(223))
				' Texts 3246123 and 3245294 appear only in this case. With eleven action buttons,
				' this page has the longest button list of cases 0 to 2.
				Story(ConstantTable2.ConstantHashValue(51)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3246123), StringTable.GetString(3245294), ConstantTable2.ConstantHashValue(377), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(57)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3215919), StringTable.GetString(3241918), ConstantTable2.ConstantHashValue(313), ConstantTable2.ConstantHashValue(223))
				' This button closes the list at ConstantHashValue(85) with
				' ConstantHashValue(379), as in cases 0 and 1. Its texts, 3258253 and 3245316,
				' come from this page's own title and from text shared with cases 3, 4, 5 and 9.
				Story(ConstantTable2.ConstantHashValue(85)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258253), StringTable.GetString(3245316), ConstantTable2.ConstantHashValue(379), ConstantTable2.ConstantHashValue(223))
				Return
			' Case 3 has the smallest table (Count_Strings from ConstantHashValue(158)), so many
			' controls sit at other indices than in cases 0 to 2. For example, the text boxes are
			' stored at ConstantHashValue(164) and ConstantHashValue(166).
			Case 3
				OutputText = StringTable.GetString(3194625)
				' Index ConstantHashValue(158) receives FormatDefault further down, so it must
				' stay inside the array sized from this key.
				Count_Strings = ConstantTable2.ConstantHashValue(158)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				' The first argument, ConstantHashValue(306), is the same key that cases 0 and 1
				' pass first to LayoutColumns. Here it is used only as the visibility argument.
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' The cell's first argument is ConstantHashValue(1) instead of
				' ConstantHashValue(12). Its value is ConstantHashValue(3963), its text key
				' 3245685, and its last argument ConstantHashValue(353), the same last argument as
				' in case 2.
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3963), Reply.S_Name(StringTable.GetString(3245685), ""), ConstantTable2.ConstantHashValue(353))
				Story(ConstantTable2.ConstantHashValue(164)) = Reply.BuildTextBox(StringTable.GetString(3192560), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				Story(ConstantTable2.ConstantHashValue(166)) = Reply.BuildTextBox(StringTable.GetString(3192518), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' Case 3 keeps the 3192706 plain text at ConstantHashValue(23) but builds neither
				' the 3192824 text nor the 3192741 label and typed button that cases 0 to 2 place
				' before the range buttons.
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(35)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(24)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				Story(ConstantTable2.ConstantHashValue(36)) = Reply.FormatPlain(StringTable.GetString(3245855))
				' The same raw text, 3229766, appears at ConstantHashValue(356) in case 2, at
				' ConstantHashValue(37) here, and at ConstantHashValue(113) in case 4.
				Story(ConstantTable2.ConstantHashValue(37)) = Reply.FormatRaw(StringTable.GetString(3229766))
				Story(ConstantTable2.ConstantHashValue(14)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3245933), StringTable.GetString(3252951), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(1396))
				' This indexed range button shares its option texts and trailing argument with
				' case 2, but its position keys (ConstantHashValue(829), ConstantHashValue(1340))
				' are the ones case 4 also uses.
				Story(ConstantTable2.ConstantHashValue(236)) = Reply.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), _RangeType), StringTable.GetString(3246007), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1340), StringTable.GetString(3259404), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(39)) = Reply.FormatRaw(StringTable.GetString(3244080))
				' This is a second range button of type ConstantHashValue(177), stored at
				' ConstantHashValue(7) with texts 3244179 and 3244258. In cases 1 and 2, that
				' index holds a range button of type ConstantHashValue(19).
				Story(ConstantTable2.ConstantHashValue(7)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3244179), StringTable.GetString(3244258), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1330))
				Story(ConstantTable2.ConstantHashValue(190)) = Reply.FormatPlain(StringTable.GetString(3181181))
				Story(ConstantTable2.ConstantHashValue(191)) = Reply.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
				Story(ConstantTable2.ConstantHashValue(17)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(3197639), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(1343))
				' This typed button shares its first text, 3197639, with the range button stored
				' just above it at ConstantHashValue(17). Its third argument is
				' ConstantHashValue(1), its caption is empty, and its last argument is
				' ConstantHashValue(420).
				Story(ConstantTable2.ConstantHashValue(135)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197639), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
				Story(ConstantTable2.ConstantHashValue(2)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3196047), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2695))
				' Range type ConstantHashValue(114) with texts 3258086 and 3181102, stored at
				' ConstantHashValue(8). Cases 0 to 2 hold the ConstantHashValue(4) range button at
				' that index.
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), _RangeType), StringTable.GetString(3258086), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3788))
				' The spacing keys here are ConstantHashValue(141) and ConstantHashValue(206),
				' where cases 0 to 2 pass ConstantHashValue(303) and ConstantHashValue(206). The
				' plain text after it moves to ConstantHashValue(28).
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(28)) = Reply.FormatPlain(StringTable.GetString(3180131))
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.BuildLabelTextBasic(StringTable.GetString(3180096), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.BuildBlankButton()
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(208)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(209)) = Reply.BuildLabelC()
				' FormatDefault goes to ConstantHashValue(158), the key that sets Count_Strings in
				' this case.
				Story(ConstantTable2.ConstantHashValue(158)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildLabelB()
				Story(ConstantTable2.ConstantHashValue(105)) = Reply.TextHeadingC()
				' In this case the titles are built without a SavePage or BackupPage around them.
				' The page calls wrap the footers and action buttons instead.
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(120)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' ConstantHashValue(147) is free on this page because case 3 builds no typed
				' button there. Key 3244504 later heads the footer at ConstantHashValue(118) and
				' the action button at ConstantHashValue(85).
				Story(ConstantTable2.ConstantHashValue(147)) = Reply.MakeTitle(StringTable.GetString(3244504), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.MakeTitle(StringTable.GetString(3244484), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' ConstantHashValue(98) can take a title here because case 3 moved BuildLabelC to
				' ConstantHashValue(209). In cases 0 to 2, this index holds BuildLabelC.
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.MakeTitle(StringTable.GetString(3244550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(340)) = Reply.MakeTitle(StringTable.GetString(3258364), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(220)) = Reply.MakeTitle(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(213)) = Reply.MakeTitle(StringTable.GetString(3244896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(215)) = Reply.FormatPlain(StringTable.GetString(3204622))
				' The spaced button takes 3204735 as its first text and an empty second text.
				' ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0) and
				' ConstantHashValue(141) follow. Cases 4, 5 and 9 repeat this exact call at
				' ConstantHashValue(236).
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204735), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' The panel layout runs before the footers, as in every case, and its table key
				' here is ConstantHashValue(3964).
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3964), Story, Reply, ConstantTable2.ConstantHashValue(85))
				' Spacing after LayoutPanel uses ConstantHashValue(218) and ConstantHashValue(85).
				' ConstantHashValue(218) is also the last LayoutPanel argument in cases 4, 5 and
				' 9, but here it reaches only SetSpacing.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.TextHeadingE()
				' SavePage is called here and again after the footers. RestorePage below comes
				' only after both calls.
				Reply.SavePage()
				Reply.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The footer goes to ConstantHashValue(21), which holds the 3192824 plain text in
				' cases 0 to 2. This page builds no such text.
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.MakeFooter(StringTable.GetString(3244504), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(108)) = Reply.MakeFooter(StringTable.GetString(3244484), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Keys 3251536 and 3251628, used by this footer and the next one, are not titles
				' in this case. Meanwhile the 3180193 title built before LayoutPanel... is not,
				' and the title keys 3244550, 3258364, 3258297 and 3244896 get no footer.
				Story(ConstantTable2.ConstantHashValue(45)) = Reply.MakeFooter(StringTable.GetString(3251536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(114)) = Reply.MakeFooter(StringTable.GetString(3251628), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.FormatPlain(StringTable.GetString(3204715))
				Reply.SavePage()
				Reply.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
				' The 3180972 and 3192824 action button is stored at ConstantHashValue(117) here,
				' where cases 0 to 2 store it at ConstantHashValue(115). On this page,
				' ConstantHashValue(115) holds a button built after LayoutColumns.
				Story(ConstantTable2.ConstantHashValue(117)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(11)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3256742), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(85)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3244504), StringTable.GetString(3241918), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(57)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3244484), StringTable.GetString(3240011), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(56)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180193), StringTable.GetString(3204778), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
				' Texts 3250357 and 3271917, and 3271897 and 3271989 on the next button, appear
				' only in case 3. They are the last buttons built before RestorePage splits the
				' list.
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3250357), StringTable.GetString(3271917), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3271897), StringTable.GetString(3271989), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
				' RestorePage and LayoutColumns split the action buttons. Those written from
				' ConstantHashValue(115) on are built after the column layout, and the earlier
				' ones before it.
				Reply.RestorePage()
				' There is no RestoreBackup after this block in case 3, and the case returns with
				' the column layout set here.
				Reply.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
				' Second text 3259404 is also the extra text of the indexed range button at
				' ConstantHashValue(236). Case 5 builds the same text pair at
				' ConstantHashValue(218) with ConstantHashValue(2510).
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3272150), StringTable.GetString(3259404), ConstantTable2.ConstantHashValue(1402), ConstantTable2.ConstantHashValue(223))
				' The pair 3257110 and 3259437 with ConstantHashValue(850) also appears in case 4
				' at ConstantHashValue(115). Case 2 builds it at ConstantHashValue(59) with
				' ConstantHashValue(372).
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3257110), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3247269), StringTable.GetString(3247503), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
				' The pair 3258297 and 3247652 with ConstantHashValue(880) matches case 4's button
				' at ConstantHashValue(54). Case 2 uses ConstantHashValue(374), and cases 5 and 9
				' use ConstantHashValue(2912).
				Story(ConstantTable2.ConstantHashValue(51)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258297), StringTable.GetString(3247652), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(233)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3244896), StringTable.GetString(3245316), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
				Return
			' Case 4 uses the largest table (Count_Strings from ConstantHashValue(708)). Its text
			' boxes come before the page cell, and its title and button blocks set their own row
			' heights.
			Case 4
				OutputText = StringTable.GetString(3194625)
				Count_Strings = ConstantTable2.ConstantHashValue(708)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' h8 is computed before the text boxes but first used by the page cell after them.
				Dim h8 As String = Reply.S_Name(StringTable.GetString(3271029), "")
				' The first text box goes to ConstantHashValue(963), and the second to
				' ConstantHashValue(708) on the next line. Both stay inside the array only because
				' ConstantHashValue(708) also sets Count_Strings here.
				Story(ConstantTable2.ConstantHashValue(963)) = Reply.BuildTextBox(StringTable.GetString(3192560), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' Index ConstantHashValue(708) is the key that sizes the array. In this case it
				' holds a text box, and FormatDefault goes to ConstantHashValue(687) instead.
				Story(ConstantTable2.ConstantHashValue(708)) = Reply.BuildTextBox(StringTable.GetString(3192518), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' The page cell is stored at ConstantHashValue(1880), so ConstantHashValue(1) is
				' free for the second title block.
				Story(ConstantTable2.ConstantHashValue(1880)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4489), h8, ConstantTable2.ConstantHashValue(265))
				' Text 3192741 goes to ConstantHashValue(7) here. In cases 0 to 2 it sits at
				' ConstantHashValue(268).
				Story(ConstantTable2.ConstantHashValue(7)) = Reply.FormatPlain(StringTable.GetString(3192741))
				' The third argument is ConstantHashValue(1), where cases 0 to 2 pass
				' ConstantHashValue(2). The positions are ConstantHashValue(3997) and
				' ConstantHashValue(3551), and the last argument is ConstantHashValue(338), the
				' same size key the row builders pass to most of their buttons.
				Story(ConstantTable2.ConstantHashValue(15)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3192730), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3997), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				Story(ConstantTable2.ConstantHashValue(523)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(238)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3998))
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.FormatPlain(StringTable.GetString(3231702))
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.FormatRaw(StringTable.GetString(3229766))
				' First text 3245933 matches case 3's range button at ConstantHashValue(14).
				' Second text 3271452 is the one cases 5 and 9 give their two
				' ConstantHashValue(113) range buttons.
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3245933), StringTable.GetString(3271452), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(5653))
				' This is the same indexed range button as case 3's, with the same position keys,
				' but stored at ConstantHashValue(8) instead of ConstantHashValue(236). Case 4
				' uses ConstantHashValue(236) for its spaced button.
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), _RangeType), StringTable.GetString(3246007), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1340), StringTable.GetString(3259404), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.FormatRaw(StringTable.GetString(3259369))
				' BuildRangeButtonText takes an empty text and three ConstantHashValue(0)
				' arguments after the positions. Cases 4, 5 and 9 use it for the range buttons
				' that the earlier cases build with BuildRangeButton.
				Story(ConstantTable2.ConstantHashValue(198)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(887), _RangeType), StringTable.GetString(3271534), StringTable.GetString(3257508), ConstantTable2.ConstantHashValue(2897), ConstantTable2.ConstantHashValue(2898), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(116)) = Reply.FormatPlain(StringTable.GetString(3181181))
				Story(ConstantTable2.ConstantHashValue(335)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3197639), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(5654), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Case 5 builds this range text button with the same keys except the fifth
				' argument: ConstantHashValue(1905) there, ConstantHashValue(5655) here. Case 9
				' leaves it out.
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3196047), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(5655), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Cases 4, 5 and 9 build this range text button at ConstantHashValue(6) with
				' identical arguments. The plain text, typed button and range text button on the
				' next three lines are also identical in all three cases.
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(3258086), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2903), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(339)) = Reply.FormatPlain(StringTable.GetString(3269683))
				Story(ConstantTable2.ConstantHashValue(45)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3269714), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2904), ConstantTable2.ConstantHashValue(2905), StringTable.GetString(3269773), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(212)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(279), _RangeType), StringTable.GetString(3269867), StringTable.GetString(3263085), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(2906), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' SetSpacing with ConstantHashValue(85) and ConstantHashValue(1309) is shared by
				' cases 4, 5 and 9. The labels and group that follow are built under it on all
				' three pages.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
				Story(ConstantTable2.ConstantHashValue(245)) = Reply.FormatPlain(StringTable.GetString(3180131))
				' From here to the heading calls, case 4 uses the same controls and keys as cases
				' 5 and 9.
				Story(ConstantTable2.ConstantHashValue(681)) = Reply.BuildLabelTextBasic(StringTable.GetString(3263065), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
				' The caption comes from S_Name applied to 3264632, called inline.
				' ConstantHashValue(30) held BuildLabelForIndex in cases 0 to 3, so on this page
				' the index holds a captioned label instead.
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelTextSimple(StringTable.GetString(3266507), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), Reply.S_Name(StringTable.GetString(3264632), ""))
				Reply.BeginGroup()
				' The name and formula positions are empty strings. Where the row builders pass a
				' size, a column and a gap, this call passes ConstantHashValue(206),
				' ConstantHashValue(659) and ConstantHashValue(1) as fixed table values.
				Story(ConstantTable2.ConstantHashValue(271)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), "", StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(191)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				' This is the FormatDefault slot for case 4, ConstantHashValue(687). It does not
				' match the Count_Strings key.
				Story(ConstantTable2.ConstantHashValue(687)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(678)) = Reply.BuildLabelB()
				' z_M and w_M start from the same key. The first title block passes z_M and the
				' second passes w_M as the last MakeTitle argument, and the footers pass
				' ConstantHashValue(0) there instead. s_M is the indent that all of them pass.
				Dim z_M As Integer = ConstantTable2.ConstantHashValue(221)
				Dim w_M As Integer = ConstantTable2.ConstantHashValue(221)
				Dim s_M As Integer = ConstantTable2.ConstantHashValue(206)
				' TextHeadingC is stored at ConstantHashValue(309). The same key is the second
				' margin argument before the action buttons in cases 0 to 3, but here it serves
				' only as a Story index.
				Story(ConstantTable2.ConstantHashValue(309)) = Reply.TextHeadingC()
				Reply.SavePage()
				' Cases 4, 5 and 9 fill MakeTitle's fifth and seventh arguments, which cases 0 to
				' 3 leave at ConstantHashValue(0).
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), z_M)
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), z_M)
				' Title 3258297 takes ConstantHashValue(64), where cases 0 to 3 store
				' TextHeadingE. That is why case 4 moves TextHeadingE to ConstantHashValue(166)
				' after LayoutPanel.
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.MakeTitle(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), z_M)
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), z_M)
				' Title 3258124 at ConstantHashValue(20) also titles case 2's first block at
				' ConstantHashValue(9). Here it gets no matching footer.
				Story(ConstantTable2.ConstantHashValue(20)) = Reply.MakeTitle(StringTable.GetString(3258124), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), z_M)
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				' The row height is set only around the second title block and goes back to
				' ConstantHashValue(0) right after it. That reset comes before the panel layout
				' and the footers are built.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(265))
				' Title 3264795 is the only title in this case with no footer and no action button
				' carrying its key.
				Story(ConstantTable2.ConstantHashValue(26)) = Reply.MakeTitle(StringTable.GetString(3264795), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), w_M)
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.MakeTitle(StringTable.GetString(3215919), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), w_M)
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.MakeTitle(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), w_M)
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.MakeTitle(StringTable.GetString(3244896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), w_M)
				' Key 3264906 titles ConstantHashValue(12) here. It heads the footer at
				' ConstantHashValue(249) and the action button at ConstantHashValue(527), and
				' cases 5 and 9 follow the same title, footer and button pattern.
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.MakeTitle(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), s_M, ConstantTable2.ConstantHashValue(0), w_M)
				' This reset is not preceded by a RestoreBackup. The next RestoreBackup comes only
				' after the second button block.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(1009)) = Reply.FormatPlain(StringTable.GetString(3204622))
				' Case 4 builds no numbered rows, so ConstantHashValue(236), the first row's first
				' slot in the row builders, is free to hold this spaced button. Its arguments
				' match case 3's button at ConstantHashValue(48).
				Story(ConstantTable2.ConstantHashValue(236)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204735), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel gets ConstantHashValue(218) as its last argument here, as in cases 5
				' and 9.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5387), Story, Reply, ConstantTable2.ConstantHashValue(218))
				' Spacing for the footer section uses ConstantHashValue(146) and
				' ConstantHashValue(149). Cases 5 and 9 pass ConstantHashValue(149) and
				' ConstantHashValue(309) at this point.
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
				Story(ConstantTable2.ConstantHashValue(166)) = Reply.TextHeadingE()
				' Footers in case 4 pass s_M and then ConstantHashValue(0) twice, so they leave
				' out the width that the titles passed as z_M or w_M. Cases 5 and 9 pass their
				' titleWidth there instead.
				Story(ConstantTable2.ConstantHashValue(24)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(644)) = Reply.MakeFooter(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(204)) = Reply.MakeFooter(StringTable.GetString(3215919), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Footer 3241460 takes ConstantHashValue(65), where cases 0 to 3 store the first
				' title. Three of the ten title keys in this case (3180193, 3258124 and 3264795)
				' have no footer.
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeFooter(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(203)) = Reply.MakeFooter(StringTable.GetString(3244896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(249)) = Reply.MakeFooter(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), s_M, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 3265228 at ConstantHashValue(1000) appears in cases 4, 5 and 9 in the
				' position where cases 0 to 3 place 3204715 at ConstantHashValue(121). Case 4
				' builds its buttons without any SetMargins call.
				Story(ConstantTable2.ConstantHashValue(1000)) = Reply.FormatPlain(StringTable.GetString(3265228))
				' The button section repeats the title pattern: SavePage, first buttons,
				' BackupPage, RestorePage, a row height and left margin for the second block,
				' second buttons, RestoreBackup, and then the row height reset.
				Reply.SavePage()
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3241818), ConstantTable2.ConstantHashValue(2908), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(117)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3256742), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				' This button carries the 3257110 and 3259437 pair with ConstantHashValue(850) at
				' ConstantHashValue(115). Case 3 stores the same button at ConstantHashValue(54).
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3257110), StringTable.GetString(3259437), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
				' Stored at ConstantHashValue(218), the same table key this case passes last to
				' LayoutPanel. The two uses are separate: one is a Story slot, the other an
				' argument.
				Story(ConstantTable2.ConstantHashValue(218)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3247269), StringTable.GetString(3247503), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				' The second button block uses row height ConstantHashValue(353), while the second
				' title block used ConstantHashValue(265). Each block sets its own height after
				' RestorePage.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(353))
				' The left margin is set only for the second button block, after RestorePage.
				Reply.SetLeftMargin(ConstantTable2.ConstantHashValue(89))
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258297), StringTable.GetString(3247652), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
				' Both texts of this button read the same key, 3241918, with fourth argument
				' ConstantHashValue(5619).
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3241918), StringTable.GetString(3241918), ConstantTable2.ConstantHashValue(5619), ConstantTable2.ConstantHashValue(223))
				' Cases 4 and 5 share this button: texts 3241460 and 3240011,
				' ConstantHashValue(814), stored at ConstantHashValue(51).
				Story(ConstantTable2.ConstantHashValue(51)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3241460), StringTable.GetString(3240011), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
				' The buttons at ConstantHashValue(60) and ConstantHashValue(527) are identical in
				' cases 4, 5 and 9, so on those pages they always close the second block.
				Story(ConstantTable2.ConstantHashValue(60)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258253), StringTable.GetString(3245316), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(527)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3264906), StringTable.GetString(3288312), ConstantTable2.ConstantHashValue(2914), ConstantTable2.ConstantHashValue(223))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				' Every case that sets a row height ends with SetRowHeight(ConstantHashValue(0))
				' before returning.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Return
			' Case 5 shares most of its keys with case 9: the page cell, the first two tool-button
			' groups, the range buttons and many action buttons. The differences lie in the later
			' tool groups, the title keys and the widths.
			Case 5
				OutputText = StringTable.GetString(3194625)
				Count_Strings = ConstantTable2.ConstantHashValue(708)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				' Cases 5 and 9 pass the same visibility keys, the same page cell and the same
				' first range buttons, which is why their openings match line for line.
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				Dim titleText As String = Reply.S_Name(StringTable.GetString(3283778), "")
				' The page cell takes first argument ConstantHashValue(1), value
				' ConstantHashValue(2893) and last argument ConstantHashValue(728). Its caption,
				' titleText, is read once from S_Name just above.
				Story(ConstantTable2.ConstantHashValue(1880)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2893), titleText, ConstantTable2.ConstantHashValue(728))
				Story(ConstantTable2.ConstantHashValue(523)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(238)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2173))
				' toolLeft is the single source for the horizontal position of every tool button
				' on this page. The later groups sit at toolLeft - ConstantHashValue(3).
				Dim toolLeft As Integer = ConstantTable2.ConstantHashValue(1232)
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.FormatPlain(StringTable.GetString(3288426))
				' On this page, ConstantHashValue(113) holds a FormatPlain of 3290609, while case
				' 4 puts a FormatRaw of 3229766 at that index.
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.FormatPlain(StringTable.GetString(3290609))
				' Two tool buttons with identical arguments are stored under different indices,
				' ConstantHashValue(173) and ConstantHashValue(810).
				Story(ConstantTable2.ConstantHashValue(173)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft, ConstantTable2.ConstantHashValue(1936))
				Story(ConstantTable2.ConstantHashValue(810)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft, ConstantTable2.ConstantHashValue(1936))
				' This button is built with BuildButtonWithHeight and texts 3290624 and 3289184.
				' Its arguments are ConstantHashValue(454), ConstantHashValue(1613) and
				' ConstantHashValue(149). Only the ConstantHashValue(1613) position differs in
				' case 9.
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3290624), StringTable.GetString(3289184), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(1613), ConstantTable2.ConstantHashValue(149))
				Dim firstCaption As String = Reply.S_Name(StringTable.GetString(3289161), "")
				' The typed button gets its caption from firstCaption, the S_Name result computed
				' on the line above. Its positions are ConstantHashValue(2894) and
				' ConstantHashValue(2895) and its width key is ConstantHashValue(316).
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3289486), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2894), ConstantTable2.ConstantHashValue(2895), firstCaption, ConstantTable2.ConstantHashValue(316))
				' The simple buttons here pass ConstantHashValue(160) where the row builders pass
				' a size, and ConstantHashValue(0) for both the column and the gap. So they do not
				' rely on a computed column the way row buttons do.
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3283419), StringTable.GetString(3283488), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1976), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(213)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3283479), StringTable.GetString(3283548), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1886), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The two range buttons of type ConstantHashValue(113) share second text 3271452
				' and position ConstantHashValue(2179). They differ in first text and last
				' argument (ConstantHashValue(1888) against ConstantHashValue(1881)) and are
				' stored at ConstantHashValue(147) and ConstantHashValue(119).
				Story(ConstantTable2.ConstantHashValue(147)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetString(3283721), StringTable.GetString(3271452), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(1888))
				Story(ConstantTable2.ConstantHashValue(119)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetString(3280917), StringTable.GetString(3271452), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(1881))
				' The spaced buttons of type ConstantHashValue(0) at ConstantHashValue(111),
				' ConstantHashValue(103) and ConstantHashValue(114) all use second text 3282381
				' and zeros after their position key. Each tool-button group ends with one of
				' them.
				Story(ConstantTable2.ConstantHashValue(111)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3280973), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1882), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Dim secondCaption As String = Reply.S_Name(StringTable.GetString(3281134), "")
				' This typed button reuses first text 3289486 from the one at
				' ConstantHashValue(21) but has its own positions, ConstantHashValue(2896) and
				' ConstantHashValue(1970). Its caption comes from secondCaption and its width key
				' is ConstantHashValue(353).
				Story(ConstantTable2.ConstantHashValue(258)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3289486), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2896), ConstantTable2.ConstantHashValue(1970), secondCaption, ConstantTable2.ConstantHashValue(353))
				Story(ConstantTable2.ConstantHashValue(170)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3281579), StringTable.GetString(3283548), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1974), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(103)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3282338), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1972), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.FormatPlain(StringTable.GetString(3259369))
				' This is BuildRangeButton, not BuildRangeButtonText, at ConstantHashValue(198).
				' Its second text is 3282547, where case 4 uses 3257508 with BuildRangeButtonText
				' at the same index.
				Story(ConstantTable2.ConstantHashValue(198)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), _RangeType), StringTable.GetString(3271534), StringTable.GetString(3282547), ConstantTable2.ConstantHashValue(2897), ConstantTable2.ConstantHashValue(2898))
				Story(ConstantTable2.ConstantHashValue(116)) = Reply.FormatPlain(StringTable.GetString(3181181))
				' Raw text 3282527 takes ConstantHashValue(16), the index of the blank button in
				' cases 0 to 3.
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.FormatRaw(StringTable.GetString(3282527))
				' This group is offset by ConstantHashValue(3) from toolLeft and uses position key
				' ConstantHashValue(2198) instead of ConstantHashValue(1936).
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft - ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(2198))
				Reply.S_Name(StringTable.GetString(3281613), "")
				' This typed button's caption, 3307567, is read straight from StringTable. It has
				' first text 3281693 and positions ConstantHashValue(2661) and
				' ConstantHashValue(1902). Case 9 changes the first text and both positions.
				Story(ConstantTable2.ConstantHashValue(108)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3281693), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2661), ConstantTable2.ConstantHashValue(1902), StringTable.GetString(3307567), ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Texts 3305899 and 3305963, with ConstantHashValue(175) and
				' ConstantHashValue(1275). Case 9 builds the button at this index with 3293488 and
				' 3293542, ConstantHashValue(2656) and ConstantHashValue(1386).
				Story(ConstantTable2.ConstantHashValue(109)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3305899), StringTable.GetString(3305963), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1275), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(114)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3306108), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1904), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Raw text 3295805 at ConstantHashValue(634). Case 9 writes 3321956 at this index.
				Story(ConstantTable2.ConstantHashValue(634)) = Reply.FormatRaw(StringTable.GetString(3295805))
				Story(ConstantTable2.ConstantHashValue(118)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3196047), StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(1905), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(3258086), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2903), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(339)) = Reply.FormatPlain(StringTable.GetString(3269683))
				Story(ConstantTable2.ConstantHashValue(45)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3269714), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2904), ConstantTable2.ConstantHashValue(2905), StringTable.GetString(3269773), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(212)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(279), _RangeType), StringTable.GetString(3269867), StringTable.GetString(3263085), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(2906), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
				Story(ConstantTable2.ConstantHashValue(245)) = Reply.FormatPlain(StringTable.GetString(3180131))
				Story(ConstantTable2.ConstantHashValue(681)) = Reply.BuildLabelTextBasic(StringTable.GetString(3263065), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelTextSimple(StringTable.GetString(3266507), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), Reply.S_Name(StringTable.GetString(3264632), ""))
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(271)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), "", StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(191)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				' On this page, FormatDefault goes to ConstantHashValue(708), the key that sets
				' Count_Strings. Case 4 instead places a text box there and puts FormatDefault at
				' ConstantHashValue(687).
				Story(ConstantTable2.ConstantHashValue(708)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(678)) = Reply.BuildLabelB()
				' The first title block is built with titleWidth and the second with secondWidth.
				' Both use the same indent.
				Dim titleWidth As Integer = ConstantTable2.ConstantHashValue(146)
				Dim secondWidth As Integer = ConstantTable2.ConstantHashValue(203)
				Dim indent As Integer = ConstantTable2.ConstantHashValue(206)
				Story(ConstantTable2.ConstantHashValue(309)) = Reply.TextHeadingC()
				Reply.SavePage()
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				' Title 3288438 at ConstantHashValue(64) also supplies the first text of the
				' action button at ConstantHashValue(58) further down. That button and its second
				' text, 3283923, are shared with case 9.
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.MakeTitle(StringTable.GetString(3288438), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(26)) = Reply.MakeTitle(StringTable.GetString(3283851), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.MakeTitle(StringTable.GetString(3283959), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				' In case 5, title 3258297 is in the first block, at ConstantHashValue(4). Case 9
				' builds the same title at that index after RestorePage, in its second block.
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				' The second title block gets row height key ConstantHashValue(708), the same key
				' that sizes Story in this case.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(708))
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.MakeTitle(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				' Titles 3294854 and 3296178, at ConstantHashValue(8) and ConstantHashValue(25),
				' appear only in case 5. Neither has a footer.
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.MakeTitle(StringTable.GetString(3294854), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.MakeTitle(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.MakeTitle(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.MakeTitle(StringTable.GetString(3296178), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				' The row height is set back to ConstantHashValue(0) right after RestoreBackup,
				' before the spacer text, the spaced button and LayoutPanel are built.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(1009)) = Reply.FormatPlain(StringTable.GetString(3204622))
				Story(ConstantTable2.ConstantHashValue(236)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204735), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' The panel table key for this page is ConstantHashValue(5656), and the last
				' argument is ConstantHashValue(218), as in cases 4 and 9.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5656), Story, Reply, ConstantTable2.ConstantHashValue(218))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
				Story(ConstantTable2.ConstantHashValue(166)) = Reply.TextHeadingE()
				Reply.SavePage()
				' titleWidth is set again before the footers. In this case the value is the same
				' key as before, but in case 9 it differs from the width its titles used.
				titleWidth = ConstantTable2.ConstantHashValue(146)
				Story(ConstantTable2.ConstantHashValue(24)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				' Footers in this case pass indent and titleWidth. So every footer takes the
				' first-block width ConstantHashValue(146), even for keys such as 3241460 whose
				' titles used secondWidth.
				Story(ConstantTable2.ConstantHashValue(65)) = Reply.MakeFooter(StringTable.GetString(3241460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(203)) = Reply.MakeFooter(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(249)) = Reply.MakeFooter(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				' The row height was already ConstantHashValue(0) after the title section. This
				' call sets the same value again before the button section.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(1000)) = Reply.FormatPlain(StringTable.GetString(3265228))
				Reply.SavePage()
				' The left margin is set before the first button block and again after
				' RestorePage, rather than carried across the page calls.
				Reply.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
				' The first action button is stored at ConstantHashValue(262) in cases 5 and 9.
				' Case 4 and cases 0 to 2 store it at ConstantHashValue(58).
				Story(ConstantTable2.ConstantHashValue(262)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3241818), ConstantTable2.ConstantHashValue(2908), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(117)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3256742), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				' Texts 3282865 and 3282859, with ConstantHashValue(2511) at
				' ConstantHashValue(115), are the same in cases 5 and 9.
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282865), StringTable.GetString(3282859), ConstantTable2.ConstantHashValue(2511), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3288438), StringTable.GetString(3283923), ConstantTable2.ConstantHashValue(2909), ConstantTable2.ConstantHashValue(223))
				' In case 5, the 3281936 and 3282367 button ends the first block at
				' ConstantHashValue(50). Case 9 moves it to the start of its second block.
				Story(ConstantTable2.ConstantHashValue(50)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3281936), StringTable.GetString(3282367), ConstantTable2.ConstantHashValue(2509), ConstantTable2.ConstantHashValue(223))
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(1290))
				' The second button block gets row height key ConstantHashValue(1290) and is reset
				' to ConstantHashValue(0) after RestoreBackup.
				Reply.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
				' Texts 3294258 and 3294776 with ConstantHashValue(2663) appear only in case 5.
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3294258), StringTable.GetString(3294776), ConstantTable2.ConstantHashValue(2663), ConstantTable2.ConstantHashValue(223))
				' This button uses the same text pair as case 3's post-layout button at
				' ConstantHashValue(115), but here it sits at ConstantHashValue(218) with
				' ConstantHashValue(2510).
				Story(ConstantTable2.ConstantHashValue(218)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3272150), StringTable.GetString(3259404), ConstantTable2.ConstantHashValue(2510), ConstantTable2.ConstantHashValue(223))
				' Cases 5 and 9 pass ConstantHashValue(2912) for the 3258297 and 3247652 button.
				' Case 4 passes ConstantHashValue(880).
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258297), StringTable.GetString(3247652), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(51)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3241460), StringTable.GetString(3240011), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(60)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258253), StringTable.GetString(3245316), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(527)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3264906), StringTable.GetString(3288312), ConstantTable2.ConstantHashValue(2914), ConstantTable2.ConstantHashValue(223))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Return
			' Case 9 is built like case 5 but adds a third tool-button group (raw text at
			' ConstantHashValue(53), a tool button at ConstantHashValue(214), and buttons at
			' ConstantHashValue(146), ConstantHashValue(248) and ConstantHashValue(251)). It has
			' other title keys and widths and a different height key for the button at
			' ConstantHashValue(23).
			Case 9
				OutputText = StringTable.GetString(3194625)
				Count_Strings = ConstantTable2.ConstantHashValue(708)
				ReDim Story(Count_Strings + ConstantTable2.ConstantHashValue(1) - 1)
				Reply.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				Dim titleText As String = Reply.S_Name(StringTable.GetString(3283778), "")
				' The page cell and its caption source are the same as in case 5, so both pages
				' show the cell built from key 3283778.
				Story(ConstantTable2.ConstantHashValue(1880)) = Reply.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2893), titleText, ConstantTable2.ConstantHashValue(728))
				Story(ConstantTable2.ConstantHashValue(523)) = Reply.FormatPlain(StringTable.GetString(3180988))
				Story(ConstantTable2.ConstantHashValue(238)) = Reply.FormatPlain(StringTable.GetString(3192706))
				Story(ConstantTable2.ConstantHashValue(9)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3180972), StringTable.GetString(3181106), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				Story(ConstantTable2.ConstantHashValue(112)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3181111), StringTable.GetString(3181102), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2173))
				Dim toolLeft As Integer = ConstantTable2.ConstantHashValue(1232)
				Story(ConstantTable2.ConstantHashValue(107)) = Reply.FormatPlain(StringTable.GetString(3288426))
				Story(ConstantTable2.ConstantHashValue(113)) = Reply.FormatPlain(StringTable.GetString(3290609))
				Story(ConstantTable2.ConstantHashValue(173)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft, ConstantTable2.ConstantHashValue(1936))
				Story(ConstantTable2.ConstantHashValue(810)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft, ConstantTable2.ConstantHashValue(1936))
				Story(ConstantTable2.ConstantHashValue(23)) = Reply.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3290624), StringTable.GetString(3289184), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(1901), ConstantTable2.ConstantHashValue(149))
				Dim firstCaption As String = Reply.S_Name(StringTable.GetString(3289161), "")
				Story(ConstantTable2.ConstantHashValue(21)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3289486), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2894), ConstantTable2.ConstantHashValue(2895), firstCaption, ConstantTable2.ConstantHashValue(316))
				Story(ConstantTable2.ConstantHashValue(110)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3283419), StringTable.GetString(3283488), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1976), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(213)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3283479), StringTable.GetString(3283548), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1886), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(147)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetString(3283721), StringTable.GetString(3271452), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(1888))
				Story(ConstantTable2.ConstantHashValue(119)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetString(3280917), StringTable.GetString(3271452), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(1881))
				Story(ConstantTable2.ConstantHashValue(111)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3280973), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1882), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Dim secondCaption As String = Reply.S_Name(StringTable.GetString(3281134), "")
				Story(ConstantTable2.ConstantHashValue(258)) = Reply.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3289486), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2896), ConstantTable2.ConstantHashValue(1970), secondCaption, ConstantTable2.ConstantHashValue(353))
				Story(ConstantTable2.ConstantHashValue(170)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3281579), StringTable.GetString(3283548), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(1974), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(103)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3282338), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1972), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(19)) = Reply.FormatPlain(StringTable.GetString(3259369))
				Story(ConstantTable2.ConstantHashValue(198)) = Reply.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), _RangeType), StringTable.GetString(3271534), StringTable.GetString(3282547), ConstantTable2.ConstantHashValue(2897), ConstantTable2.ConstantHashValue(2898))
				Story(ConstantTable2.ConstantHashValue(116)) = Reply.FormatPlain(StringTable.GetString(3181181))
				' The raw text at ConstantHashValue(16) uses key 3294177 here, while case 5 uses
				' 3282527.
				Story(ConstantTable2.ConstantHashValue(16)) = Reply.FormatRaw(StringTable.GetString(3294177))
				Story(ConstantTable2.ConstantHashValue(27)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft - ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(2198))
				Reply.S_Name(StringTable.GetString(3281613), "")
				' Case 9's typed button at ConstantHashValue(108) takes first text 3293272 and
				' positions ConstantHashValue(2654) and ConstantHashValue(2655). Its caption,
				' 3307567, and width, ConstantHashValue(316), match case 5.
				Story(ConstantTable2.ConstantHashValue(108)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3293272), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2654), ConstantTable2.ConstantHashValue(2655), StringTable.GetString(3307567), ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The fourth argument is ConstantHashValue(2656), where every other
				' BuildButtonSimple in the tool groups of cases 5 and 9 passes
				' ConstantHashValue(175).
				Story(ConstantTable2.ConstantHashValue(109)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3293488), StringTable.GetString(3293542), ConstantTable2.ConstantHashValue(2656), ConstantTable2.ConstantHashValue(1386), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(114)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3293691), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1388), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Raw text 3299888 at ConstantHashValue(53) opens the third tool-button group,
				' which exists only on this page.
				Story(ConstantTable2.ConstantHashValue(53)) = Reply.FormatRaw(StringTable.GetString(3299888))
				' The third tool button repeats the ConstantHashValue(3) offset from toolLeft used
				' by the second group.
				Story(ConstantTable2.ConstantHashValue(214)) = Reply.BuildToolButton(CType(ConstantTable2.ConstantHashValue(1), _ToolButton), toolLeft - ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(2198))
				' thirdCaption is computed right before the typed button that uses it as a
				' caption. That button's width key, ConstantHashValue(353), matches the second
				' group's typed button.
				Dim thirdCaption As String = Reply.S_Name(StringTable.GetString(3300288), "")
				Story(ConstantTable2.ConstantHashValue(146)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3298333), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2899), ConstantTable2.ConstantHashValue(1390), thirdCaption, ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The third group's simple and spaced buttons use ConstantHashValue(2900) with
				' ConstantHashValue(1392), and ConstantHashValue(1394). They are stored at
				' ConstantHashValue(248) and ConstantHashValue(251), indices no other case writes.
				Story(ConstantTable2.ConstantHashValue(248)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3298400), StringTable.GetString(3298758), ConstantTable2.ConstantHashValue(2900), ConstantTable2.ConstantHashValue(1392), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(251)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3321919), StringTable.GetString(3282381), ConstantTable2.ConstantHashValue(1394), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(634)) = Reply.FormatRaw(StringTable.GetString(3321956))
				' Case 9 builds no range text button at ConstantHashValue(118), unlike cases 4 and
				' 5. After the raw text, it goes straight to the shared button at
				' ConstantHashValue(6).
				Story(ConstantTable2.ConstantHashValue(6)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(3258086), StringTable.GetString(3197721), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2903), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(339)) = Reply.FormatPlain(StringTable.GetString(3269683))
				Story(ConstantTable2.ConstantHashValue(45)) = Reply.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3269714), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2904), ConstantTable2.ConstantHashValue(2905), StringTable.GetString(3269773), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(212)) = Reply.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(279), _RangeType), StringTable.GetString(3269867), StringTable.GetString(3263085), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(2906), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
				Story(ConstantTable2.ConstantHashValue(245)) = Reply.FormatPlain(StringTable.GetString(3180131))
				Story(ConstantTable2.ConstantHashValue(681)) = Reply.BuildLabelTextBasic(StringTable.GetString(3263065), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
				Story(ConstantTable2.ConstantHashValue(30)) = Reply.BuildLabelTextSimple(StringTable.GetString(3266507), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), Reply.S_Name(StringTable.GetString(3264632), ""))
				Reply.BeginGroup()
				Story(ConstantTable2.ConstantHashValue(271)) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), "", StringTable.GetString(3196707), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
				Reply.EndGroup()
				Story(ConstantTable2.ConstantHashValue(191)) = Reply.BuildLabelA()
				Story(ConstantTable2.ConstantHashValue(98)) = Reply.BuildLabelC()
				Story(ConstantTable2.ConstantHashValue(708)) = Reply.FormatDefault()
				Story(ConstantTable2.ConstantHashValue(678)) = Reply.BuildLabelB()
				' This case uses narrower width keys than case 5: ConstantHashValue(89) for the
				' first title block and ConstantHashValue(199) for the second.
				Dim titleWidth As Integer = ConstantTable2.ConstantHashValue(89)
				Dim secondWidth As Integer = ConstantTable2.ConstantHashValue(199)
				Dim indent As Integer = ConstantTable2.ConstantHashValue(206)
				Story(ConstantTable2.ConstantHashValue(309)) = Reply.TextHeadingC()
				Reply.SavePage()
				Story(ConstantTable2.ConstantHashValue(3)) = Reply.MakeTitle(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(48)) = Reply.MakeTitle(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(64)) = Reply.MakeTitle(StringTable.GetString(3288438), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(26)) = Reply.MakeTitle(StringTable.GetString(3283851), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				' Title 3300961 at ConstantHashValue(8) supplies the first text of the action
				' button at ConstantHashValue(218), whose second text, 3300958, is unique to this
				' page.
				Story(ConstantTable2.ConstantHashValue(8)) = Reply.MakeTitle(StringTable.GetString(3300961), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(18)) = Reply.MakeTitle(StringTable.GetString(3299095), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(708))
				Story(ConstantTable2.ConstantHashValue(121)) = Reply.MakeTitle(StringTable.GetString(3300461), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				' In case 9, title 3258297 is built after RestorePage with secondWidth and row
				' height ConstantHashValue(708). Case 5 builds it in the first block.
				Story(ConstantTable2.ConstantHashValue(4)) = Reply.MakeTitle(StringTable.GetString(3258297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				' Title 3180193 at ConstantHashValue(25) takes the index where case 5 placed
				' 3296178. It has no footer on this page.
				Story(ConstantTable2.ConstantHashValue(25)) = Reply.MakeTitle(StringTable.GetString(3180193), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Story(ConstantTable2.ConstantHashValue(1)) = Reply.MakeTitle(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Story(ConstantTable2.ConstantHashValue(12)) = Reply.MakeTitle(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), indent, ConstantTable2.ConstantHashValue(0), secondWidth)
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(1009)) = Reply.FormatPlain(StringTable.GetString(3204622))
				Story(ConstantTable2.ConstantHashValue(236)) = Reply.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3204735), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' The panel table key here is ConstantHashValue(5330). All other arguments match
				' cases 4 and 5.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5330), Story, Reply, ConstantTable2.ConstantHashValue(218))
				Reply.SetSpacing(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
				Story(ConstantTable2.ConstantHashValue(166)) = Reply.TextHeadingE()
				Reply.SavePage()
				' The footers use ConstantHashValue(146), not the ConstantHashValue(89) width of
				' this case's first title block.
				titleWidth = ConstantTable2.ConstantHashValue(146)
				' Only four footers are built in case 9, for keys 3180972, 3181111, 3258253 and
				' 3264906. The other seven title keys of this case have none.
				Story(ConstantTable2.ConstantHashValue(24)) = Reply.MakeFooter(StringTable.GetString(3180972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(41)) = Reply.MakeFooter(StringTable.GetString(3181111), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(203)) = Reply.MakeFooter(StringTable.GetString(3258253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Story(ConstantTable2.ConstantHashValue(249)) = Reply.MakeFooter(StringTable.GetString(3264906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), indent, ConstantTable2.ConstantHashValue(0), titleWidth)
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
				Story(ConstantTable2.ConstantHashValue(1000)) = Reply.FormatPlain(StringTable.GetString(3265228))
				Reply.SavePage()
				' The first button block's left margin uses key ConstantHashValue(199). The second
				' block, after RestorePage, uses ConstantHashValue(89).
				Reply.SetLeftMargin(ConstantTable2.ConstantHashValue(199))
				' The first button's second text, 3256539, matches case 2's first action button.
				' Cases 4 and 5 use 3241818 here.
				Story(ConstantTable2.ConstantHashValue(262)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204792), StringTable.GetString(3256539), ConstantTable2.ConstantHashValue(2908), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(59)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3180972), StringTable.GetString(3192824), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(117)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3181111), StringTable.GetString(3256742), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(115)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282865), StringTable.GetString(3282859), ConstantTable2.ConstantHashValue(2511), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(58)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3288438), StringTable.GetString(3283923), ConstantTable2.ConstantHashValue(2909), ConstantTable2.ConstantHashValue(223))
				' Texts 3300521 and 3283923 with ConstantHashValue(2910), at
				' ConstantHashValue(11). Its second text is shared with the button at
				' ConstantHashValue(58) just above.
				Story(ConstantTable2.ConstantHashValue(11)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3300521), StringTable.GetString(3283923), ConstantTable2.ConstantHashValue(2910), ConstantTable2.ConstantHashValue(223))
				Reply.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				Reply.RestorePage()
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(1290))
				Reply.SetLeftMargin(ConstantTable2.ConstantHashValue(89))
				' In case 9, the 3281936 button opens the second block and is therefore built with
				' row height ConstantHashValue(1290) and left margin key ConstantHashValue(89).
				Story(ConstantTable2.ConstantHashValue(50)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3281936), StringTable.GetString(3282367), ConstantTable2.ConstantHashValue(2509), ConstantTable2.ConstantHashValue(223))
				' Texts 3300606 and 3300767 with ConstantHashValue(2660) appear only in case 9, at
				' the ConstantHashValue(55) slot that case 5 gives to 3294258.
				Story(ConstantTable2.ConstantHashValue(55)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3300606), StringTable.GetString(3300767), ConstantTable2.ConstantHashValue(2660), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(218)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3300961), StringTable.GetString(3300958), ConstantTable2.ConstantHashValue(2911), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(54)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258297), StringTable.GetString(3247652), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(60)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3258253), StringTable.GetString(3245316), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
				Story(ConstantTable2.ConstantHashValue(527)) = Reply.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3264906), StringTable.GetString(3288312), ConstantTable2.ConstantHashValue(2914), ConstantTable2.ConstantHashValue(223))
				Reply.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				' The case ends with the row height back at ConstantHashValue(0), like cases 4 and
				' 5.
				Reply.SetRowHeight(ConstantTable2.ConstantHashValue(0))
		End Select
	End Sub

	''' <summary>
	''' Builds one numbered condition row: a label outside the group and five buttons inside one
	''' BeginGroup/EndGroup pair. Row r owns a block of Story indices that starts at
	''' ConstantHashValue(236) + (r - ConstantHashValue(1)) * ConstantHashValue(7), plus one label
	''' index and one value index offset directly from r. col1 to col4 give the button positions.
	''' </summary>
	Private Sub BuildConditionRow(row As Integer, ByRef Story As String(), col1 As Integer, col2 As Integer, col3 As Integer, col4 As Integer, col5 As Integer, ByRef Reply As PanelLayoutHelper.PanelState)
		' Row ConstantHashValue(1) starts at ConstantHashValue(236), the next row at
		' ConstantHashValue(236) + ConstantHashValue(7), and each further row adds another
		' ConstantHashValue(7). The offsets added to firstSlot below (ConstantHashValue(1),
		' ConstantHashValue(2), ConstantHashValue(12)) must stay below that stride, or a row's
		' later buttons land in the next row's block.
		Dim firstSlot As Integer = ConstantTable2.ConstantHashValue(236) + (row - ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(7)
		' labelSlot and valueSlot advance by one per row, so two rows never share them. Across all
		' rows built, their ranges must stay clear of the block ranges and of the fixed indices
		' the calling case writes.
		Dim labelSlot As Integer = row + ConstantTable2.ConstantHashValue(160)
		' Worked example: for row ConstantHashValue(8), labelSlot is ConstantHashValue(8) +
		' ConstantHashValue(160) and valueSlot is ConstantHashValue(8) + ConstantHashValue(137).
		' Moving to the next row number moves both by ConstantHashValue(1).
		Dim valueSlot As Integer = row + ConstantTable2.ConstantHashValue(137)
		' Only the first button takes size key ConstantHashValue(203). The second, third, last and
		' value buttons all read ConstantHashValue(338) through the three size variables, so the
		' first button's size can change alone.
		Dim sizeFirst As Integer = ConstantTable2.ConstantHashValue(203)
		Dim sizeSecond As Integer = ConstantTable2.ConstantHashValue(338)
		Dim sizeThird As Integer = ConstantTable2.ConstantHashValue(338)
		Dim sizeFourth As Integer = ConstantTable2.ConstantHashValue(338)
		' The same gap and the size keys above are passed to every button, so all rows come out
		' with equal spacing.
		Dim gap As Integer = ConstantTable2.ConstantHashValue(12)
		' For row ConstantHashValue(1), firstSlot is ConstantHashValue(236), so secondSlot is
		' ConstantHashValue(236) + ConstantHashValue(1) and thirdSlot is ConstantHashValue(236) +
		' ConstantHashValue(2).
		Dim secondSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(1)
		Dim thirdSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(2)
		Dim lastSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(12)
		' rowText is placed between two StringTable texts to make each button's name, so every
		' name carries the row number.
		Dim rowText As String = row.ToString()
		' String.Concat joins the elements in index order, so the text order follows the index
		' keys, not the order of the assignments below. Elements never assigned are Nothing, and
		' String.Concat treats them as empty.
		Dim parts As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
		parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(3312217)
		' The slot numbers go in as text from Integer.ToString. So the formula records the Story
		' positions this call actually writes, here secondSlot right after the opening key
		' 3312217.
		parts(ConstantTable2.ConstantHashValue(1)) = secondSlot.ToString()
		parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3310788)
		parts(ConstantTable2.ConstantHashValue(12)) = thirdSlot.ToString()
		' Separator key 3310788 is written at ConstantHashValue(2), ConstantHashValue(7) and
		' ConstantHashValue(8). The same key starts the row label, so one key change alters both
		' the formula and the label.
		parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3310788)
		parts(ConstantTable2.ConstantHashValue(15)) = lastSlot.ToString()
		parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3310788)
		parts(ConstantTable2.ConstantHashValue(6)) = valueSlot.ToString()
		' The closing text 3310790 at ConstantHashValue(24) ends the formula as long as no element
		' has a higher index. Any unassigned element between the ones written adds nothing.
		parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3310790)
		' The formula embeds this row's second, third, last and value Story indices as text, so it
		' follows any change to the slot arithmetic above. Only the first button carries it.
		Dim formula As String = String.Concat(parts)
		Dim operatorText As String
		' Rows numbered above ConstantHashValue(7) start with a different operator text. The test
		' uses only the row number, regardless of which loop made the call.
		If row > ConstantTable2.ConstantHashValue(7) Then
			' For rows above ConstantHashValue(7), the first button shows 3310907.
			operatorText = StringTable.GetString(3310907)
		Else
			' Key 3310905 is also the text of the last and value buttons. So for rows up to
			' ConstantHashValue(7), the first button shows the same text as those two.
			operatorText = StringTable.GetString(3310905)
		End If
		' The label is built before BeginGroup, so it stays outside the group that holds the row's
		' buttons.
		Story(labelSlot) = Reply.BuildLabelPlain(StringTable.GetString(3310788) & row.ToString())
		Reply.BeginGroup()
		' Every button name is key 3310909, then the row number, then a suffix key. The five
		' suffix keys (3310996, 3311098, 3311038, 3310901 and 3310969) all differ, so no two
		' buttons in one row share a name, and the row number separates names across rows.
		Story(firstSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3310909) & rowText & StringTable.GetString(3310996), operatorText, ConstantTable2.ConstantHashValue(424), ConstantTable2.ConstantHashValue(425), formula, sizeFirst, col1, gap)
		' The second button's position keys, ConstantHashValue(426) and ConstantHashValue(5657),
		' are the same ones BuildTransitionRow passes for its second button.
		Story(secondSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3310909) & rowText & StringTable.GetString(3311098), StringTable.GetString(3311068), ConstantTable2.ConstantHashValue(426), ConstantTable2.ConstantHashValue(5657), "", sizeSecond, col2, gap)
		Story(thirdSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3310909) & rowText & StringTable.GetString(3311038), StringTable.GetString(3311004), ConstantTable2.ConstantHashValue(428), ConstantTable2.ConstantHashValue(429), "", sizeThird, col3, gap)
		' The last and value buttons share col4 and sizeFourth and differ only in their name
		' suffix and one position key (ConstantHashValue(431) against ConstantHashValue(432)).
		' This is why the callers place two headings at the col4 position.
		Story(lastSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3310909) & rowText & StringTable.GetString(3310901), StringTable.GetString(3310905), ConstantTable2.ConstantHashValue(430), ConstantTable2.ConstantHashValue(431), "", sizeFourth, col4, gap)
		Story(valueSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3310909) & rowText & StringTable.GetString(3310969), StringTable.GetString(3310905), ConstantTable2.ConstantHashValue(430), ConstantTable2.ConstantHashValue(432), "", sizeFourth, col4, gap)
		' EndGroup closes the group opened before the first button, so each call leaves Reply's
		' grouping as it found it and the caller's loops can call it repeatedly.
		Reply.EndGroup()
	End Sub

	''' <summary>
	''' Builds one numbered transition row. It uses the same slot scheme as BuildConditionRow and
	''' adds a state button at row + ConstantHashValue(265), placed at col5 with sizeFifth. Each row
	''' therefore also owns one index in that third per-row range.
	''' </summary>
	Private Sub BuildTransitionRow(row As Integer, ByRef Story As String(), col1 As Integer, col2 As Integer, col3 As Integer, col4 As Integer, col5 As Integer, ByRef Reply As PanelLayoutHelper.PanelState)
		Dim firstSlot As Integer = ConstantTable2.ConstantHashValue(236) + (row - ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(7)
		' stateSlot rises by one per row like labelSlot and valueSlot. Its range must stay clear
		' of the block ranges and of the other two per-row ranges.
		Dim stateSlot As Integer = row + ConstantTable2.ConstantHashValue(265)
		' Worked example: for row ConstantHashValue(8), stateSlot is ConstantHashValue(8) +
		' ConstantHashValue(265), labelSlot ConstantHashValue(8) + ConstantHashValue(160), and
		' valueSlot ConstantHashValue(8) + ConstantHashValue(137). These are three separate
		' per-row ranges.
		Dim labelSlot As Integer = row + ConstantTable2.ConstantHashValue(160)
		Dim valueSlot As Integer = row + ConstantTable2.ConstantHashValue(137)
		Dim sizeFirst As Integer = ConstantTable2.ConstantHashValue(203)
		Dim sizeSecond As Integer = ConstantTable2.ConstantHashValue(338)
		Dim sizeThird As Integer = ConstantTable2.ConstantHashValue(338)
		Dim sizeFourth As Integer = ConstantTable2.ConstantHashValue(338)
		' The state button's size reads ConstantHashValue(338), the same key as the second, third,
		' last and value buttons. Only the first button's size key, ConstantHashValue(203),
		' differs.
		Dim sizeFifth As Integer = ConstantTable2.ConstantHashValue(338)
		Dim gap As Integer = ConstantTable2.ConstantHashValue(12)
		Dim secondSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(1)
		Dim thirdSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(2)
		Dim lastSlot As Integer = firstSlot + ConstantTable2.ConstantHashValue(12)
		Dim rowText As String = row.ToString()
		' The elements are joined in index order, as in BuildConditionRow. Here the formula
		' carries the state and value indices as well as the second, third and last ones.
		Dim parts As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
		parts(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(3311147)
		parts(ConstantTable2.ConstantHashValue(1)) = secondSlot.ToString()
		' Separator key 3311136 is written at ConstantHashValue(2), ConstantHashValue(7),
		' ConstantHashValue(8) and ConstantHashValue(24), and it also starts the row label. The
		' formula then lists second, third, last, state and value slots in index order.
		parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3311136)
		parts(ConstantTable2.ConstantHashValue(12)) = thirdSlot.ToString()
		parts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3311136)
		parts(ConstantTable2.ConstantHashValue(15)) = lastSlot.ToString()
		parts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3311136)
		parts(ConstantTable2.ConstantHashValue(6)) = stateSlot.ToString()
		parts(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3311136)
		parts(ConstantTable2.ConstantHashValue(25)) = valueSlot.ToString()
		' The closing key 3311138 sits at ConstantHashValue(4). Where it falls in the joined text
		' depends on that index relative to the others, not on its being assigned last.
		parts(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(3311138)
		Dim formula As String = String.Concat(parts)
		Dim operatorText As String
		' The operator text switches for rows above ConstantHashValue(7), as in BuildConditionRow,
		' but it draws on this builder's own StringTable keys.
		If row > ConstantTable2.ConstantHashValue(7) Then
			operatorText = StringTable.GetString(3311121)
		Else
			' Key 3311164 is also the text of the last and value buttons in this row. So rows up
			' to ConstantHashValue(7) show the same text on the first, last and value buttons.
			operatorText = StringTable.GetString(3311164)
		End If
		' The label joins 3311136 with the row number and is built before BeginGroup, outside the
		' row's group.
		Story(labelSlot) = Reply.BuildLabelPlain(StringTable.GetString(3311136) & row.ToString())
		Reply.BeginGroup()
		' Only the first button gets the formula. The other five pass an empty string in that
		' position.
		Story(firstSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3316118), operatorText, ConstantTable2.ConstantHashValue(424), ConstantTable2.ConstantHashValue(425), formula, sizeFirst, col1, gap)
		' Every button name here starts with key 3311123 and the row number. The six suffix keys
		' (3316118, 3317443, 3317591, 3317633, 3317672 and 3317518) all differ, keeping names
		' unique within a row.
		Story(secondSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3317443), StringTable.GetString(3317541), ConstantTable2.ConstantHashValue(426), ConstantTable2.ConstantHashValue(5657), "", sizeSecond, col2, gap)
		Story(thirdSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3317591), StringTable.GetString(3317685), ConstantTable2.ConstantHashValue(428), ConstantTable2.ConstantHashValue(429), "", sizeThird, col3, gap)
		Story(lastSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3317633), StringTable.GetString(3311164), ConstantTable2.ConstantHashValue(430), ConstantTable2.ConstantHashValue(431), "", sizeFourth, col4, gap)
		' The last and value buttons share position ConstantHashValue(430), size, col4 and the
		' text 3311164. Only their suffix key and the ConstantHashValue(431) or
		' ConstantHashValue(432) argument tell them apart.
		Story(valueSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3317672), StringTable.GetString(3311164), ConstantTable2.ConstantHashValue(430), ConstantTable2.ConstantHashValue(432), "", sizeFourth, col4, gap)
		' The state button is the only control placed at col5, so it is the control that the
		' callers' ydf headings line up with.
		Story(stateSlot) = Reply.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3311123) & rowText & StringTable.GetString(3317518), StringTable.GetString(3317587), ConstantTable2.ConstantHashValue(433), ConstantTable2.ConstantHashValue(434), "", sizeFifth, col5, gap)
		' EndGroup pairs with the BeginGroup above, so the state button is the last control inside
		' the row's group.
		Reply.EndGroup()
	End Sub

End Module
