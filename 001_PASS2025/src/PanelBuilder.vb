' Fills a panel description for one panel identifier: it sets a title, sets an entry count,
' resizes a string array and fills fixed slots of it with entries built by calls on the shared
' PanelState. A single Select Case on the identifier picks one of seven page builds. Each build
' interleaves entry-building calls with calls that change state (indents, spacing, margins, saved
' and backed-up page points, column setup), so each entry is built under whatever state is in
' force at its call. Slot indices, sizes and numeric arguments all come from
' ConstantTable2.ConstantHashValue, and most texts come from StringTable.GetText, so one slot
' number can hold different content in different builds. Two builds run their steps through a loop
' that XORs a step number with a table value on every pass, so their source order is not the order
' they run in. In most builds a PanelLayoutHelper method is handed the array partway through, and
' it sees only the slots filled before that call.
Imports PASS_2025.Enums

''' <summary>
''' Friend keeps BuildPanelItems visible only inside its own assembly. The module has no fields, so
''' a call's results reach the caller only through the ByRef parameters and through the calls made
''' on state; nothing is kept between calls.
''' </summary>
Friend Module PanelBuilder
    ''' <summary>
    ''' panelId only chooses a branch and is never assigned, even though it is passed ByRef. title,
    ''' itemCount and items are outputs that the chosen branch overwrites, and state is the object
    ''' every builder and layout call goes through. There is no Case Else below, so a panelId that
    ''' matches no case returns with all four arguments exactly as the caller passed them, and items
    ''' is not resized. A matching branch replaces items with ReDim without Preserve, which discards
    ''' whatever array the caller supplied.
    ''' </summary>
    Public Sub BuildPanelItems(ByRef panelId As Integer, ByRef title As String, ByRef itemCount As Integer, ByRef items As String(), ByRef state As PanelLayoutHelper.PanelState)
        ' Scratch texts for joined lists. A group fetches its parts from StringTable and
        ' concatenates them with the text of StringTable.GetText(3473317) between each pair, so n
        ' parts give n - 1 separators. The same variables are reused group after group within a
        ' branch, so a join must only read parts that were set for its own group. In the two loop
        ' branches the values also carry from one step to a later step, which ties the steps to an
        ' order.
        Dim joined, partA, partB, partC, partD, partE, partF, partG As String
        ' Row dimensions for the label tables. They are assigned and read only in the
        ' ConstantHashValue(845) branch: rowWidth is set once there, and rowHeight is changed
        ' before each group of rows.
        Dim rowHeight, rowWidth As Integer
        ' Step numbers for the two loop branches. stepA drives the ConstantHashValue(353) branch
        ' and stepB drives the ConstantHashValue(85) branch; neither is read anywhere else.
        Dim stepA, stepB As Integer

        ' Each Case expression is a runtime call into ConstantTable2, not a compile-time constant,
        ' and VB tests the cases from top to bottom. If two branches' table values were ever
        ' equal, only the earlier branch could run. Every branch starts by assigning title, and
        ' only the ConstantHashValue(845) branch uses a different title text.
        Select Case panelId
            ' First of two near-identical page builds. The ConstantHashValue(60) branch below
            ' repeats this sequence with a different page-setup call, some different texts and
            ' numbers, and three extra entries, so most edits here also need to be made there.
            Case ConstantTable2.ConstantHashValue(51)
                title = StringTable.GetText(3473186)
                ' itemCount is returned to the caller and is also used as a slot index further
                ' down (the BuildFullButtonSize call that fills slot ConstantHashValue(143)), so
                ' the array bound set next has to reach at least itemCount.
                itemCount = ConstantTable2.ConstantHashValue(143)
                ' ReDim takes an upper bound, not a length, so the new array has itemCount +
                ' ConstantHashValue(1) slots indexed from zero. A slot that no builder call writes
                ' stays Nothing, and anything the caller had in items is gone after this line.
                ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                ' The last argument is a Boolean computed from the table at runtime, not a literal
                ' True or False. The page setup runs before any entry is built, so every entry
                ' below is created after it.
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Five parts are fetched here and joined with four separators. The result is used
                ' only once, wrapped into the first cell two lines down, so all five fetches must
                ' finish before that cell is built.
                partA = StringTable.GetText(3473273)
                partB = StringTable.GetText(3473257)
                partC = StringTable.GetText(3473241)
                partD = StringTable.GetText(3473230)
                partE = StringTable.GetText(3473331)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                ' Slot ConstantHashValue(1) gets the joined text after it passes through
                ' state.WrapText with an empty second argument. WrapText is evaluated as an
                ' argument before FormatCellWithValue runs, so it works on the state left by the
                ' page setup above.
                items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(4874), state.WrapText(joined, ""), ConstantTable2.ConstantHashValue(218))
                items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                ' CType turns a table integer into a _ButtonType value. VB does not check that an
                ' integer converted this way names a defined enum member, so the table value alone
                ' decides the button kind passed to the builder.
                items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3473308), StringTable.GetText(3473303), ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                ' Range buttons take a _RangeType converted the same way, two texts and two
                ' numbers. The texts 3473371 and 3473367 used for this button and the next one
                ' come back later as the first two MakeTitle and MakeFooter captions and as the
                ' second texts of two buttons in the first button column. Changing one of these
                ' texts means changing those calls too.
                items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3473358), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                ' Second joined list. Only partA to partD are refreshed and joined here: four
                ' parts with three separators. partE still holds the first group's value but is
                ' left out of this join.
                partA = StringTable.GetText(3471472)
                partB = StringTable.GetText(3471449)
                partC = StringTable.GetText(3471435)
                partD = StringTable.GetText(3471550)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD
                ' The button's second text is the prefix from StringTable.GetText(3471516)
                ' followed directly by the joined list. No separator is added between them, so any
                ' spacing before the first part has to come from the prefix text itself.
                items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471520), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(454))
                ' The range buttons for slots ConstantHashValue(8), (13) and (14) share the range
                ' type, the second text and the first number. They differ only in their first text
                ' and last number. In the loop branches and the range branch, the same three slots
                ' get other last numbers.
                items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471503), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3167))
                items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471676), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3106))
                items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471664), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3095))
                items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3090))
                items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3471659), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3147))
                ' Range type ConstantHashValue(648) and first number (649) are used only for the
                ' buttons in slots (71) and (522). Both of those use the second text 3471738 in
                ' every branch that builds them.
                items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3471634), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3170))
                ' Third joined list, this time with five parts and four separators. partA to partE
                ' are all reassigned first, so none of the second group's values carry into it.
                partA = StringTable.GetText(3471741)
                partB = StringTable.GetText(3471713)
                partC = StringTable.GetText(3471696)
                partD = StringTable.GetText(3471755)
                partE = StringTable.GetText(3471866)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                ' Uses the same prefix text as the ConstantHashValue(518) button, but a size
                ' number of (530) where that button uses (454) in this branch. The
                ' ConstantHashValue(60) branch uses (530) for both.
                items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471849), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(530))
                ' The buttons in slots 398, 520, 521 and 522 repeat the arguments of the buttons
                ' in slots 13, 14, 17 and 71 above. The only exception is slot 521, whose last
                ' number is ConstantHashValue(3100) against (3090) for its twin.
                items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471676), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3106))
                items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471664), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3095))
                items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3100))
                items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3471634), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3170))
                items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                ' FormatRaw and FormatPlain both take a single text, and this branch uses each at
                ' fixed slots. Which builder a slot uses is part of the layout contract, so
                ' swapping one for the other changes the entry produced.
                items(ConstantTable2.ConstantHashValue(180)) = state.FormatRaw(StringTable.GetText(3471825))
                ' The range buttons in slots (2) and (12) share range type ConstantHashValue(137)
                ' and first number (3190), and each is followed by an indented button tied to it.
                items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(137), _RangeType), StringTable.GetText(3471921), StringTable.GetText(3471901), ConstantTable2.ConstantHashValue(3190), ConstantTable2.ConstantHashValue(4881))
                ' BeginIndent and EndIndent wrap one button, so only that button is built under
                ' the indent, while the range buttons before and after it are not. The pairs in
                ' this branch each close before the next unindented entry and have to stay
                ' balanced in the order shown.
                state.BeginIndent()
                ' The indented button's second text (3471921) is the first text of the range
                ' button just above it. That ties each indented button to the row it follows, and
                ' the next pair repeats the pattern with text 3471996.
                items(ConstantTable2.ConstantHashValue(654)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471872), StringTable.GetText(3471921), ConstantTable2.ConstantHashValue(339))
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(137), _RangeType), StringTable.GetText(3471996), StringTable.GetText(3471960), ConstantTable2.ConstantHashValue(3190), ConstantTable2.ConstantHashValue(4969))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(749)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471954), StringTable.GetText(3471996), ConstantTable2.ConstantHashValue(339))
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(274)) = state.FormatRaw(StringTable.GetText(3471950))
                ' From here the buttons switch from size number ConstantHashValue(339) to (85),
                ' and then to (149) for the buttons of _ButtonType (7) that follow.
                items(ConstantTable2.ConstantHashValue(15)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3472054), StringTable.GetText(3472033), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(4)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3472125), StringTable.GetText(3472106), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(42)) = state.FormatRaw(StringTable.GetText(3472082))
                items(ConstantTable2.ConstantHashValue(173)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3472189), StringTable.GetText(3472170), ConstantTable2.ConstantHashValue(149))
                state.BeginIndent()
                ' Inside the indent, a plain label repeats the second text of the button above it
                ' (3472170), so the label and the button change together when that text changes.
                items(ConstantTable2.ConstantHashValue(107)) = state.BuildLabelPlain(StringTable.GetText(3472170))
                ' The height argument is state.ColumnLeft + state.ColumnWidth -
                ' ConstantHashValue(12). The two properties are read after BeginIndent, so they
                ' hold whatever column values state has under the indent. Moving this call outside
                ' the pair could change the number passed.
                items(ConstantTable2.ConstantHashValue(9)) = state.BuildLabelWithHeight(StringTable.GetText(3472218), state.ColumnLeft + state.ColumnWidth - ConstantTable2.ConstantHashValue(12))
                state.EndIndent()
                ' Slot ConstantHashValue(143) is the same index as itemCount, so this write is
                ' what needs the ReDim bound to cover the count itself.
                items(ConstantTable2.ConstantHashValue(143)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3472222), StringTable.GetText(3472203), ConstantTable2.ConstantHashValue(149))
                state.BeginIndent()
                ' Same label pattern as the previous indented pair, using the second text 3472203
                ' of the button just above it.
                items(ConstantTable2.ConstantHashValue(112)) = state.BuildLabelPlain(StringTable.GetText(3472203))
                items(ConstantTable2.ConstantHashValue(10)) = state.BuildLabelWithHeight(StringTable.GetText(3471671), state.ColumnLeft + state.ColumnWidth - ConstantTable2.ConstantHashValue(12))
                state.EndIndent()
                ' SetSpacing comes before the block that ends with LayoutDefault, so that spacing
                ' is in force for every entry of the block.
                state.SetSpacing(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex receives ConstantHashValue(16), the same index the separator
                ' is stored at two lines down, so the label refers to the slot filled right after
                ' it. If one of the two indices changes, the other must change with it. Other
                ' branches pair them through ConstantHashValue(28) in the same way.
                items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
                state.EndIndent()
                ' LayoutDefault gets the array as filled so far, with first argument
                ' ConstantHashValue(1). Slots assigned after this call are still Nothing when it
                ' runs, so any entry it must see has to be built above this line. The
                ' ConstantHashValue(2422) branch passes (0) instead.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
                ' These five entries come after the layout call. The three label builders,
                ' FormatDefault and TextHeadingC take no arguments, so what they produce depends
                ' only on state at this point.
                items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(577)) = state.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                ' Six titles share the same numbers (ConstantHashValue(15), (210), (211) and three
                ' of (0)) and differ only in text. The footers further down use (219) where these
                ' titles use (211).
                items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(572)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3472279), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(3472372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(448)) = state.MakeTitle(StringTable.GetText(3472357), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                ' The tall button that closes the title block is built just before LayoutGridB, so
                ' it is one of the slots the grid layout receives.
                items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' In this call the two near-identical branches differ only in the first argument:
                ' (2713) here and (2973) in the ConstantHashValue(60) branch. The other arguments
                ' match.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2713), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(12))
                ' New spacing and a heading, then SetMargins before the footers, so the footers
                ' are built under these margins rather than under the ones in force for the
                ' titles.
                state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                state.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The footers repeat the captions of the titles in slots 65, 572 and 472 (texts
                ' 3473371, 3473367 and 3472258) but go into other slots. The footers with texts
                ' 3470383 and 3470372 have no matching title.
                items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(579)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(571)) = state.MakeFooter(StringTable.GetText(3470383), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(3470372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                ' SavePage is called before the margins are changed for the first button column.
                ' The RestorePage after the fifth button pairs with it, so the second column, set
                ' up by LayoutColumns, starts from the same saved state as the first.
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The five buttons of the first column are all _ButtonType ConstantHashValue(7)
                ' built with BuildFullButtonBasic. Two of them reuse the title texts 3473367 and
                ' 3473371 as their second text.
                items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470434), StringTable.GetText(3470418))
                items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470508), StringTable.GetText(3470490))
                items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470480), StringTable.GetText(3470478))
                state.RestorePage()
                ' LayoutColumns takes three table values. The buttons created after it are built
                ' under that column setup, while the first column's buttons were created before
                ' it.
                state.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470468), StringTable.GetText(3470576))
                ' The second column's buttons in slots 58, 59 and 563 take as their second text
                ' the first texts of the range buttons in slots 13, 14 and 17 (3471676, 3471664
                ' and 3471668), linking each button to one of those rows.
                items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470579), StringTable.GetText(3471676))
                items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470560), StringTable.GetText(3471664))
                items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470557), StringTable.GetText(3471668))
                items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470537), StringTable.GetText(3470535))

            ' Same sequence as the ConstantHashValue(51) branch, with these differences: page
            ' setup goes through SetPageLayout instead of SetPageVisibility, several texts and
            ' numbers are different, and the slots ConstantHashValue(329), (80) and (215) get
            ' buttons that the other branch never builds.
            Case ConstantTable2.ConstantHashValue(60)
                title = StringTable.GetText(3473186)
                itemCount = ConstantTable2.ConstantHashValue(143)
                ' Same sizing as the previous branch. itemCount is ConstantHashValue(143) and slot
                ' (143) is written further down, so the bound must cover the count itself.
                ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                ' SetPageLayout takes three table numbers and the Boolean, where the
                ' SetPageVisibility call of the other branch takes two numbers. This call's first
                ' number is (584) against (158) there, and the second number and the Boolean are
                ' the same.
                state.SetPageLayout(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(1) <> 0)
                partA = StringTable.GetText(3473273)
                partB = StringTable.GetText(3473257)
                partC = StringTable.GetText(3473241)
                partD = StringTable.GetText(3473230)
                partE = StringTable.GetText(3473331)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                ' Same wrapped cell as in the other branch, except that the second number is
                ' ConstantHashValue(4970) against (4874).
                items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(4970), state.WrapText(joined, ""), ConstantTable2.ConstantHashValue(218))
                items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3473308), StringTable.GetText(3473303), ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3473358), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                partA = StringTable.GetText(3471472)
                partB = StringTable.GetText(3471449)
                partC = StringTable.GetText(3471435)
                partD = StringTable.GetText(3471550)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD
                ' The size number is ConstantHashValue(530), the same as the third group's button.
                ' The ConstantHashValue(51) branch used (454) for this slot.
                items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471520), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(530))
                ' Only the first text differs from the other branch (3470624 against 3471503). The
                ' slots, range type and numbers are unchanged.
                items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3470624), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3167))
                items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471676), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3106))
                items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471664), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3095))
                items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3090))
                items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3471659), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3147))
                items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3471634), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3170))
                partA = StringTable.GetText(3471741)
                partB = StringTable.GetText(3471713)
                partC = StringTable.GetText(3471696)
                partD = StringTable.GetText(3471755)
                partE = StringTable.GetText(3471866)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3471849), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(530))
                items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471676), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3106))
                items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3471664), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3095))
                items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3100))
                items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3471634), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3170))
                items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                items(ConstantTable2.ConstantHashValue(180)) = state.FormatRaw(StringTable.GetText(3471825))
                ' From here to the second indented button, the texts and last numbers differ from
                ' the ConstantHashValue(51) branch. Each indented button still repeats the first
                ' text of the range button above it as its second text (3470657 and then 3470744).
                items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(137), _RangeType), StringTable.GetText(3470657), StringTable.GetText(3471901), ConstantTable2.ConstantHashValue(3190), ConstantTable2.ConstantHashValue(4971))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(654)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3470764), StringTable.GetText(3470657), ConstantTable2.ConstantHashValue(339))
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(137), _RangeType), StringTable.GetText(3470744), StringTable.GetText(3471960), ConstantTable2.ConstantHashValue(3190), ConstantTable2.ConstantHashValue(4747))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(749)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3470723), StringTable.GetText(3470744), ConstantTable2.ConstantHashValue(339))
                state.EndIndent()
                ' The raw text 3471950 goes into slot ConstantHashValue(43) here, while the
                ' ConstantHashValue(51) branch puts it into slot (274). Slot (274) is filled
                ' further down with another raw text (3470916).
                items(ConstantTable2.ConstantHashValue(43)) = state.FormatRaw(StringTable.GetText(3471950))
                ' This button's type is ConstantHashValue(213) rather than (1) as in the other
                ' branch, and its second text is different.
                items(ConstantTable2.ConstantHashValue(15)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetText(3472054), StringTable.GetText(3470836), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(4)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470789), StringTable.GetText(3470898), ConstantTable2.ConstantHashValue(149))
                ' Extra button in slot ConstantHashValue(329). That slot is never written in the
                ' ConstantHashValue(51) branch, so it stays Nothing there.
                items(ConstantTable2.ConstantHashValue(329)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470881), StringTable.GetText(3470878), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(42)) = state.FormatRaw(StringTable.GetText(3472082))
                items(ConstantTable2.ConstantHashValue(173)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3472189), StringTable.GetText(3472170), ConstantTable2.ConstantHashValue(149))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(107)) = state.BuildLabelPlain(StringTable.GetText(3472170))
                items(ConstantTable2.ConstantHashValue(9)) = state.BuildLabelWithHeight(StringTable.GetText(3472218), state.ColumnLeft + state.ColumnWidth - ConstantTable2.ConstantHashValue(12))
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(143)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3472222), StringTable.GetText(3472203), ConstantTable2.ConstantHashValue(149))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(112)) = state.BuildLabelPlain(StringTable.GetText(3472203))
                items(ConstantTable2.ConstantHashValue(10)) = state.BuildLabelWithHeight(StringTable.GetText(3471671), state.ColumnLeft + state.ColumnWidth - ConstantTable2.ConstantHashValue(12))
                state.EndIndent()
                ' The raw text in slot (274) and the two extra buttons in slots
                ' ConstantHashValue(80) and (215) have no counterpart in the other branch. They
                ' come before the SetSpacing call below, so that spacing does not apply to them.
                items(ConstantTable2.ConstantHashValue(274)) = state.FormatRaw(StringTable.GetText(3470916))
                items(ConstantTable2.ConstantHashValue(80)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3471029), StringTable.GetText(3471010), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(215)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470992), StringTable.GetText(3470989), ConstantTable2.ConstantHashValue(149))
                state.SetSpacing(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
                state.EndIndent()
                ' As in the other branch, LayoutDefault sees the slots filled up to here, which in
                ' this branch includes the extra entries in slots 329, 80 and 215.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
                items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(577)) = state.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(572)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3472279), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(3472372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(448)) = state.MakeTitle(StringTable.GetText(3472357), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Grid layout with first argument ConstantHashValue(2973), against (2713) in the
                ' other branch.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2973), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(12))
                state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                state.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(579)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(571)) = state.MakeFooter(StringTable.GetText(3470383), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(3470372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470434), StringTable.GetText(3470418))
                items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                ' The fourth and fifth buttons of the first column differ from the other branch.
                ' Slot 57 takes the texts that slot 56 had there (3470480 and 3470478), and slot
                ' 56 gets a new pair of texts.
                items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470480), StringTable.GetText(3470478))
                items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3471333), StringTable.GetText(3469469))
                state.RestorePage()
                state.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470468), StringTable.GetText(3470576))
                items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470579), StringTable.GetText(3471676))
                items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470560), StringTable.GetText(3471664))
                items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470557), StringTable.GetText(3471668))
                items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470537), StringTable.GetText(3470535))

            ' A label-table page. It never calls a PanelLayoutHelper method and builds no footers.
            ' Instead it builds several groups of rows with explicit heights and widths, and
            ' brackets them with SavePage, RestorePage, BackupPage and RestoreBackup, before
            ' adding a few controls and three titles at the end.
            Case ConstantTable2.ConstantHashValue(845)
                title = StringTable.GetText(3470186)
                ' itemCount is ConstantHashValue(810), and slot (810) is written in the second row
                ' group, so the bound again has to cover the count itself.
                itemCount = ConstantTable2.ConstantHashValue(810)
                ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                ' The Boolean is built from ConstantHashValue(0), where every other page-setup,
                ' BackupPage and RestoreBackup call in this method builds it from (1).
                state.SetPageLayout(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0) <> 0)
                items(ConstantTable2.ConstantHashValue(767)) = state.FormatPlain(StringTable.GetText(3470159))
                items(ConstantTable2.ConstantHashValue(1000)) = state.BuildLabelSizedBasic(StringTable.GetText(3470271))
                ' BuildFullButtonSimple takes a button type, two texts and five table numbers.
                ' This is its only call in the method, and it fills slot ConstantHashValue(1),
                ' which other branches use for the wrapped cell.
                items(ConstantTable2.ConstantHashValue(1)) = state.BuildFullButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3470217), StringTable.GetText(3470213), ConstantTable2.ConstantHashValue(3166), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(768)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                items(ConstantTable2.ConstantHashValue(12)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470293), StringTable.GetText(3470275))
                state.BeginIndent()
                ' The only BuildButtonSimple call, and the only entry built under this first
                ' indent. It passes two texts, two table numbers, an empty string and three more
                ' numbers.
                items(ConstantTable2.ConstantHashValue(147)) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3460120), StringTable.GetText(3460117), ConstantTable2.ConstantHashValue(1697), ConstantTable2.ConstantHashValue(1698), "", ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(763), ConstantTable2.ConstantHashValue(420))
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(141)) = state.FormatPlain(StringTable.GetText(3460108))
                ' FormatWithCount takes a text and a table number. The FormatWithWidth entry after
                ' it is indented under it, a pattern that repeats before the second cycle of row
                ' groups.
                items(ConstantTable2.ConstantHashValue(6)) = state.FormatWithCount(StringTable.GetText(3460222), ConstantTable2.ConstantHashValue(765))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(26)) = state.FormatWithWidth(StringTable.GetText(3460201), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(1545))
                state.EndIndent()
                ' SavePage comes before the first row group. Two RestorePage calls follow, one
                ' after this group and one after the next, with no SavePage between them, so the
                ' code relies on RestorePage working more than once against one saved point.
                state.SavePage()
                ' rowWidth, set here once, is the width behind every BuildLabelWithWidth call in
                ' this branch. In the first six groups, the header label of each group takes only
                ' rowHeight, and each row after it takes rowHeight, ConstantHashValue(0) and
                ' rowWidth.
                rowHeight = ConstantTable2.ConstantHashValue(19)
                rowWidth = ConstantTable2.ConstantHashValue(2824)
                ' Header label of the first group. The ten rows under it share one height and one
                ' width, so they are built with identical sizing.
                items(ConstantTable2.ConstantHashValue(8)) = state.BuildLabelWithHeight(StringTable.GetText(3460194), rowHeight)
                items(ConstantTable2.ConstantHashValue(24)) = state.BuildLabelWithWidth(StringTable.GetText(3460224), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(25)) = state.BuildLabelWithWidth(StringTable.GetText(3460331), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(4)) = state.BuildLabelWithWidth(StringTable.GetText(3460305), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(173)) = state.BuildLabelWithWidth(StringTable.GetText(3460291), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelWithWidth(StringTable.GetText(3460395), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(31)) = state.BuildLabelWithWidth(StringTable.GetText(3460383), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(22)) = state.BuildLabelWithWidth(StringTable.GetText(3460473), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(249)) = state.BuildLabelWithWidth(StringTable.GetText(3460454), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(1358)) = state.BuildLabelWithWidth(StringTable.GetText(3460681), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(93)) = state.BuildLabelWithWidth(StringTable.GetText(3460786), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                ' Back to the point saved before the first group. The second group is then built
                ' with a new rowHeight, while rowWidth stays as it was for the first group.
                state.RestorePage()
                ' Only rowHeight is reassigned, to ConstantHashValue(2059). The header and the ten
                ' rows below all use it.
                rowHeight = ConstantTable2.ConstantHashValue(2059)
                items(ConstantTable2.ConstantHashValue(23)) = state.BuildLabelWithHeight(StringTable.GetText(3460740), rowHeight)
                items(ConstantTable2.ConstantHashValue(198)) = state.BuildLabelWithWidth(StringTable.GetText(3460803), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(21)) = state.BuildLabelWithWidth(StringTable.GetText(3460991), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(96)) = state.BuildLabelWithWidth(StringTable.GetText(3460955), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(48)) = state.BuildLabelWithWidth(StringTable.GetText(3460929), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(810)) = state.BuildLabelWithWidth(StringTable.GetText(3461014), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(15)) = state.BuildLabelWithWidth(StringTable.GetText(3459130), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(221)) = state.BuildLabelWithWidth(StringTable.GetText(3459155), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(18)) = state.BuildLabelWithWidth(StringTable.GetText(3459141), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(199)) = state.BuildLabelWithWidth(StringTable.GetText(3459231), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(67)) = state.BuildLabelWithWidth(StringTable.GetText(3459307), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                ' BackupPage is followed at once by RestorePage, so the third group is built after
                ' a second return to the point saved before the first group. The RestoreBackup
                ' after that group pairs with this BackupPage, giving the order BackupPage,
                ' RestorePage, rows, RestoreBackup.
                state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                state.RestorePage()
                ' The third group has four rows under its header, all at height
                ' ConstantHashValue(1525).
                rowHeight = ConstantTable2.ConstantHashValue(1525)
                items(ConstantTable2.ConstantHashValue(68)) = state.BuildLabelWithHeight(StringTable.GetText(3459347), rowHeight)
                items(ConstantTable2.ConstantHashValue(356)) = state.BuildLabelWithWidth(StringTable.GetText(3459498), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(64)) = state.BuildLabelWithWidth(StringTable.GetText(3459582), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(121)) = state.BuildLabelWithWidth(StringTable.GetText(3459689), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(20)) = state.BuildLabelWithWidth(StringTable.GetText(3459788), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                ' RestoreBackup closes the BackupPage above. The plain text, the count entry and
                ' the indented width entry after it are built once that restore has run, not under
                ' the third group's state.
                state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(65)) = state.FormatPlain(StringTable.GetText(3459847))
                items(ConstantTable2.ConstantHashValue(45)) = state.FormatWithCount(StringTable.GetText(3460080), ConstantTable2.ConstantHashValue(338))
                state.BeginIndent()
                ' The width entry passes ConstantHashValue(1525) as its first number, the same
                ' table value the third group used for rowHeight.
                items(ConstantTable2.ConstantHashValue(1326)) = state.FormatWithWidth(StringTable.GetText(3460045), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(238))
                state.EndIndent()
                ' A second cycle with the same shape as the first: SavePage, a group at one
                ' height, RestorePage, a group at another height, BackupPage with RestorePage, a
                ' last group, and then RestoreBackup.
                state.SavePage()
                ' rowHeight goes back to ConstantHashValue(19), the first group's height, so the
                ' three rows of the fourth group match the first group's rows in height.
                rowHeight = ConstantTable2.ConstantHashValue(19)
                items(ConstantTable2.ConstantHashValue(76)) = state.BuildLabelWithHeight(StringTable.GetText(3458129), rowHeight)
                items(ConstantTable2.ConstantHashValue(338)) = state.BuildLabelWithWidth(StringTable.GetText(3458215), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(631)) = state.BuildLabelWithWidth(StringTable.GetText(3458274), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(16)) = state.BuildLabelWithWidth(StringTable.GetText(3458407), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                state.RestorePage()
                ' The fifth group uses ConstantHashValue(117) and has four rows under its header.
                rowHeight = ConstantTable2.ConstantHashValue(117)
                items(ConstantTable2.ConstantHashValue(113)) = state.BuildLabelWithHeight(StringTable.GetText(3458480), rowHeight)
                items(ConstantTable2.ConstantHashValue(19)) = state.BuildLabelWithWidth(StringTable.GetText(3458522), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(10)) = state.BuildLabelWithWidth(StringTable.GetText(3458790), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(9)) = state.BuildLabelWithWidth(StringTable.GetText(3458849), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                items(ConstantTable2.ConstantHashValue(112)) = state.BuildLabelWithWidth(StringTable.GetText(3458933), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth)
                state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                state.RestorePage()
                rowHeight = ConstantTable2.ConstantHashValue(560)
                ' The sixth group uses rowHeight ConstantHashValue(560) for its header and its two
                ' rows.
                items(ConstantTable2.ConstantHashValue(967)) = state.BuildLabelWithHeight(StringTable.GetText(3458882), rowHeight)
                ' These two rows are narrower, at rowWidth minus ConstantHashValue(15). This is
                ' the only place in the branch where the shared width is reduced.
                items(ConstantTable2.ConstantHashValue(252)) = state.BuildLabelWithWidth(StringTable.GetText(3459013), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth - ConstantTable2.ConstantHashValue(15))
                items(ConstantTable2.ConstantHashValue(674)) = state.BuildLabelWithWidth(StringTable.GetText(3457144), rowHeight, ConstantTable2.ConstantHashValue(0), rowWidth - ConstantTable2.ConstantHashValue(15))
                state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(644)) = state.FormatPlain(StringTable.GetText(3457154))
                ' A last SavePage opens the indented-label group. Unlike the earlier saves, no
                ' RestorePage or BackupPage follows it in this branch.
                state.SavePage()
                ' rowHeight becomes ConstantHashValue(953) and is used only by the three indented
                ' labels. The width labels between them pass ConstantHashValue(0) as height
                ' instead of rowHeight.
                rowHeight = ConstantTable2.ConstantHashValue(953)
                ' The group alternates: plain label, indented height label, width label, indented
                ' height label, width label, indented height label. Each BeginIndent closes right
                ' after its single label.
                items(ConstantTable2.ConstantHashValue(203)) = state.BuildLabelPlain(StringTable.GetText(3457228))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelWithHeight(StringTable.GetText(3457296), rowHeight)
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(204)) = state.BuildLabelWithWidth(StringTable.GetText(3457347), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), rowWidth)
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(164)) = state.BuildLabelWithHeight(StringTable.GetText(3457432), rowHeight)
                state.EndIndent()
                items(ConstantTable2.ConstantHashValue(821)) = state.BuildLabelWithWidth(StringTable.GetText(3457412), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), rowWidth)
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(166)) = state.BuildLabelWithHeight(StringTable.GetText(3457516), rowHeight)
                state.EndIndent()
                ' Each of the three SetSpacing calls in this branch is followed directly by a
                ' FormatPlain text, so each block that opens with such a text is built under its
                ' own spacing.
                state.SetSpacing(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(158))
                items(ConstantTable2.ConstantHashValue(420)) = state.FormatPlain(StringTable.GetText(3457548))
                ' BuildToolButton converts a table integer to _ToolButton with CType. As with the
                ' other enums, the conversion does not check that the value is a defined member.
                items(ConstantTable2.ConstantHashValue(817)) = state.BuildToolButton(CType(ConstantTable2.ConstantHashValue(6), _ToolButton), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3697))
                items(ConstantTable2.ConstantHashValue(107)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(119), _ButtonType), StringTable.GetText(3457639), StringTable.GetText(3457628))
                items(ConstantTable2.ConstantHashValue(7)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3457604), StringTable.GetText(3457727))
                state.SetSpacing(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(149))
                ' Same text (3472198) as the FormatPlain that opens the label and separator block
                ' in the other branches, but stored in slot ConstantHashValue(340) instead of
                ' (304).
                items(ConstantTable2.ConstantHashValue(340)) = state.FormatPlain(StringTable.GetText(3472198))
                ' BuildLabelTextBasic passes ConstantHashValue(2038) as its last number here and
                ' in the label two blocks down, where the other branches pass (207).
                items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelTextBasic(StringTable.GetText(3457739), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                items(ConstantTable2.ConstantHashValue(524)) = state.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(209)) = state.FormatPlain(StringTable.GetText(3457854))
                items(ConstantTable2.ConstantHashValue(87)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3457817), StringTable.GetText(3457809))
                items(ConstantTable2.ConstantHashValue(47)) = state.FormatPlain(StringTable.GetText(3457804))
                items(ConstantTable2.ConstantHashValue(41)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3457978), StringTable.GetText(3457971), ConstantTable2.ConstantHashValue(137))
                items(ConstantTable2.ConstantHashValue(120)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3457956), StringTable.GetText(3457937))
                items(ConstantTable2.ConstantHashValue(86)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3457926), StringTable.GetText(3458036))
                items(ConstantTable2.ConstantHashValue(212)) = state.TextHeadingC()
                ' These three titles pass ConstantHashValue(4) as their second number, where every
                ' other MakeTitle call in this method passes (15).
                items(ConstantTable2.ConstantHashValue(88)) = state.MakeTitle(StringTable.GetText(3464213), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = state.MakeTitle(StringTable.GetText(3464204), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(458)) = state.MakeTitle(StringTable.GetText(3464311), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(220)) = state.FormatPlain(StringTable.GetText(3464292))
                items(ConstantTable2.ConstantHashValue(102)) = state.BuildLabelTextBasic(StringTable.GetText(3464273), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                ' BuildPlainButton takes no arguments. The indented BuildLabelTextOffset after it
                ' is the last entry this branch builds, and no layout call follows.
                items(ConstantTable2.ConstantHashValue(5)) = state.BuildPlainButton()
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(97)) = state.BuildLabelTextOffset(StringTable.GetText(3464377), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                state.EndIndent()

            ' Builds its page through a step loop instead of straight-line code. The content is
            ' close to the range branch further down, split into numbered steps that share the
            ' scratch strings, items and state.
            Case ConstantTable2.ConstantHashValue(353)
                title = StringTable.GetText(3473186)
                ' stepA starts at a table value and is XORed with ConstantHashValue(271) before
                ' every Select. The Case numbers 183 to 205 are reached only through that XOR, and
                ' the literal each step assigns at its end is the pre-XOR form of the next step's
                ' number.
                stepA = ConstantTable2.ConstantHashValue(41)
                ' The Do has no condition. The only way out is the Return in the step that builds
                ' the last four buttons, so every chain of steps has to end there.
                Do
                    ' XOR with a fixed value is one-to-one, so each assigned number leads to
                    ' exactly one next case, and two steps that assigned the same literal would go
                    ' to the same next step. Source order says nothing about run order.
                    stepA = stepA Xor ConstantTable2.ConstantHashValue(271)
                    ' A step can only read a part, joined or items value that an earlier-run step
                    ' assigned, so changing an assigned literal reorders the page and can leave a
                    ' step reading stale or unset values.
                    Select Case stepA
                        Case 183
                            ' Five range buttons with the same slots, texts and last numbers (641,
                            ' 670, 671, 646 and 672) as the second group of the range branch
                            ' below.
                            items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3470624), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3471659), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            stepA = 16
                        Case 184
                            ' Builds the seven-part text with six separators. partA and partB come
                            ' from the sizing step and partC to partF are set here. The step that
                            ' wraps joined into slot ConstantHashValue(1) must run after this one
                            ' and before either later join overwrites joined.
                            partC = StringTable.GetText(3464441)
                            partD = StringTable.GetText(3464437)
                            partE = StringTable.GetText(3464431)
                            partF = StringTable.GetText(3464412)
                            joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE & StringTable.GetText(3473317) & partF & StringTable.GetText(3473317) & partG
                            stepA = 111
                        Case 185
                            ' Finishes the third group with slot (522), then adds a plain text, a
                            ' raw text and two range buttons of type ConstantHashValue(203) in
                            ' slots (2) and (12).
                            items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                            items(ConstantTable2.ConstantHashValue(298)) = state.FormatRaw(StringTable.GetText(3464497))
                            items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(3464573), StringTable.GetText(3464539), ConstantTable2.ConstantHashValue(2979), ConstantTable2.ConstantHashValue(159))
                            items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(3464543), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1527))
                            stepA = 108
                        Case 186
                            ' The sizing step. itemCount becomes ConstantHashValue(773) and items
                            ' is reallocated, so a step that wrote items before this one ran would
                            ' write into the caller's array, which this ReDim then discards. The
                            ' step also sets up the page and fetches the first two parts of the
                            ' seven-part join.
                            itemCount = ConstantTable2.ConstantHashValue(773)
                            ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            partA = StringTable.GetText(3464789)
                            partB = StringTable.GetText(3464769)
                            stepA = 23
                        Case 187
                            ' Opens the label and separator block and leaves the indent open. The
                            ' only EndIndent in this loop is at the start of the step that calls
                            ' LayoutDefault, so that step has to follow this one for the indent to
                            ' cover the separator alone. The label and the separator both use
                            ' index ConstantHashValue(28).
                            items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                            items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                            state.BeginIndent()
                            items(ConstantTable2.ConstantHashValue(28)) = state.BuildSeparator()
                            stepA = 101
                        Case 188
                            ' Plain texts and the two range buttons that open the page body, then
                            ' partA for the four-part join. The step that fills slot
                            ' ConstantHashValue(518) reads this partA, so it must run later, and
                            ' before the step that reassigns partA for the five-part list.
                            items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                            items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3464865), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                            partA = StringTable.GetText(3471472)
                            stepA = 110
                        Case 189
                            ' Starts the title block. SavePage comes before the margins are
                            ' switched for the first title, and later steps call RestorePage and
                            ' LayoutColumns to place the remaining titles in other columns, so
                            ' this step has to run before those.
                            items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                            items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                            state.SavePage()
                            state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stepA = 100
                        Case 190
                            ' Three titles, one of them in slot ConstantHashValue(773), which
                            ' equals itemCount, so the array from the sizing step must already
                            ' exist. RestorePage and LayoutColumns with (125), (137) and (206)
                            ' then set up the next column.
                            items(ConstantTable2.ConstantHashValue(773)) = state.MakeTitle(StringTable.GetText(3464871), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(109)) = state.MakeTitle(StringTable.GetText(3464854), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(274)) = state.MakeTitle(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                            stepA = 99
                        Case 191
                            ' Last range button of the second group, then partA, partC, partD and
                            ' partE for the list that the step filling slot ConstantHashValue(152)
                            ' joins without partB. This step's next number comes from the table
                            ' instead of a literal.
                            items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            partA = StringTable.GetText(3471741)
                            partC = StringTable.GetText(3471696)
                            partD = StringTable.GetText(3471755)
                            partE = StringTable.GetText(3471866)
                            stepA = ConstantTable2.ConstantHashValue(768)
                        Case 192
                            ' Wraps whatever joined holds when this step runs into slot
                            ' ConstantHashValue(1). It uses FormatCell with three arguments
                            ' instead of the four-argument FormatCellWithValue of the
                            ' straight-line branches, then adds the opening texts and the first
                            ' button.
                            items(ConstantTable2.ConstantHashValue(1)) = state.FormatCell(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4972), state.WrapText(joined, ""))
                            items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                            items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3464917), StringTable.GetText(3465016), ConstantTable2.ConstantHashValue(191))
                            items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                            items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                            stepA = 19
                        Case 193
                            ' Completes a four-part list, three separators, from the partA set by
                            ' an earlier step and partB to partD set here. The list follows the
                            ' prefix text in the button for slot ConstantHashValue(518).
                            partB = StringTable.GetText(3471449)
                            partC = StringTable.GetText(3471435)
                            partD = StringTable.GetText(3471550)
                            joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD
                            items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3465055), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                            stepA = 24
                        Case 194
                            ' Calls RestorePage twice, once before LayoutColumns and the two
                            ' footers and once right after them. Whatever step runs next is
                            ' therefore built after that restore, not under this column setup.
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(528)) = state.MakeFooter(StringTable.GetText(3464854), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(301)) = state.MakeFooter(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestorePage()
                            stepA = 102
                        Case 195
                            ' Spacer, label, raw text and a range button of type
                            ' ConstantHashValue(212), then SetSpacing with (728), which applies to
                            ' whatever is built after this step.
                            items(ConstantTable2.ConstantHashValue(147)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                            items(ConstantTable2.ConstantHashValue(297)) = state.BuildLabelPlain(StringTable.GetText(3465025))
                            items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(3465208))
                            items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetText(3465185), StringTable.GetText(3465153), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(4973))
                            state.SetSpacing(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                            stepA = 20
                        Case 196
                            ' Sets margins and builds the first three footers, then calls
                            ' BackupPage. This loop has two BackupPage calls (here and in the step
                            ' with the titles for slots 180 and 120) and two RestoreBackup calls
                            ' (in the step with footers 474 and 657, and in the step with titles
                            ' 472, 72 and 448).
                            state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(3465157), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            stepA = 109
                        Case 197
                            ' Last two buttons of the first column, then RestorePage and
                            ' LayoutColumns with (136), (137) and (309), after which the button in
                            ' slot ConstantHashValue(115) is built under the new column setup.
                            items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470557), StringTable.GetText(3471668))
                            items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463538), StringTable.GetText(3463525))
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                            stepA = 98
                        Case 198
                            ' Builds the tall button and hands the array to LayoutGridB with
                            ' (4974) and a last argument of (1). Only steps that ran before this
                            ' one have their slots in the array at that point. A second
                            ' SetPageVisibility, the closing heading and a SavePage follow.
                            items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4974), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                            state.SavePage()
                            stepA = 107
                        Case 199
                            ' Joins four parts with three separators, leaving partB out, for the
                            ' button in slot ConstantHashValue(152). The range buttons after it
                            ' repeat the texts of slots 13, 14 and 17, with slot 521's last number
                            ' being (651).
                            joined = partA & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                            items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3463594), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                            items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            stepA = 22
                        Case 200
                            ' Opens a button column with SavePage and margins (89) and (309). Two
                            ' of the three buttons take as their second text the captions of the
                            ' range buttons in slots 13 and 14.
                            state.SavePage()
                            state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470468), StringTable.GetText(3470576))
                            items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463565), StringTable.GetText(3464358))
                            items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463670), StringTable.GetText(3464346))
                            stepA = 106
                        Case 201
                            ' Begins with LayoutColumns and no RestorePage of its own, then builds
                            ' the last two footers, calls RestoreBackup and adds the plain text in
                            ' slot ConstantHashValue(121).
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(3470372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                            stepA = 103
                        Case 202
                            ' Closes the indent left open by the separator step, then hands the
                            ' array to LayoutDefault and adds three more entries. Slots written by
                            ' steps that run later are not yet in the array when LayoutDefault is
                            ' called.
                            state.EndIndent()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
                            items(ConstantTable2.ConstantHashValue(218)) = state.BuildLabelA()
                            items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                            items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
                            stepA = 18
                        Case 203
                            ' Two more titles, then BackupPage followed at once by RestorePage and
                            ' LayoutColumns with ConstantHashValue(1790). The range branch uses
                            ' the same call sequence before its second title column, with a
                            ' different first column number.
                            items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3465157), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(1790), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                            stepA = 17
                        Case 204
                            ' The last three titles, then RestoreBackup and the plain text that
                            ' closes the title block.
                            items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(3472372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(448)) = state.MakeTitle(StringTable.GetText(3472357), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                            stepA = 105
                        Case 205
                            ' Final step: four buttons are built, then Return leaves the sub. As
                            ' the only exit from the loop, this has to be the last step the chain
                            ' reaches.
                            items(ConstantTable2.ConstantHashValue(60)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                            items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463937), StringTable.GetText(3464063))
                            items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464032), StringTable.GetText(3464543))
                            items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464017), StringTable.GetText(3464933))
                            Return
                        Case Else
                            ' Any number outside 183 to 205 resets stepA to its start value. The
                            ' next XOR then lands on the same first step as on entry, so an
                            ' unmatched number runs the first step again rather than ending the
                            ' loop.
                            stepA = ConstantTable2.ConstantHashValue(41)
                    End Select
                Loop

            ' Straight-line page with a smaller count, ConstantHashValue(299). It wraps a single
            ' fetched text instead of a joined list, passes (0) to LayoutDefault, and uses
            ' LayoutPanel where the other branches use LayoutGridB.
            Case ConstantTable2.ConstantHashValue(2422)
                title = StringTable.GetText(3473186)
                itemCount = ConstantTable2.ConstantHashValue(299)
                ' Slot ConstantHashValue(299), which equals itemCount, is written a few lines
                ' below with a raw text, so the bound must cover the count itself.
                ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(83), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCellWithValue wraps one StringTable text directly. None of the scratch
                ' part variables are used anywhere in this branch.
                items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(3340), state.WrapText(StringTable.GetText(3464123), ""), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3464181), StringTable.GetText(3473303), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3473358), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                ' This branch builds no joined-list buttons. A single range button of type
                ' ConstantHashValue(88) takes slot (8), followed directly by the plain and raw
                ' texts that other branches put after their third group.
                items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3462169), StringTable.GetText(3462144), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1193))
                items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                items(ConstantTable2.ConstantHashValue(298)) = state.FormatRaw(StringTable.GetText(3464497))
                ' Range buttons of type (203), like the loop branches, but with their own texts
                ' and numbers.
                items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(3462256), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(1930), ConstantTable2.ConstantHashValue(4975))
                items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(3464543), StringTable.GetText(3462298), ConstantTable2.ConstantHashValue(3341), ConstantTable2.ConstantHashValue(4976))
                ' The spacer, label, raw text and range button here match the loop step that
                ' builds the same four slots, except for the label text and the range button's
                ' last number.
                items(ConstantTable2.ConstantHashValue(147)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                items(ConstantTable2.ConstantHashValue(297)) = state.BuildLabelPlain(StringTable.GetText(3462302))
                items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(3465208))
                items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetText(3465185), StringTable.GetText(3465153), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(4977))
                ' SetSpacing uses ConstantHashValue(98) here, while the other straight-line
                ' branches use (137) or (953) at this point.
                state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
                state.EndIndent()
                ' LayoutDefault gets ConstantHashValue(0) as its first argument here. Every other
                ' LayoutDefault call in this method passes (1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, state)
                items(ConstantTable2.ConstantHashValue(236)) = state.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(296)) = state.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3462349), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = state.MakeTitle(StringTable.GetText(3462495), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel takes the same first three arguments as LayoutGridB plus one table
                ' number, with no fifth argument. This is its only call in the method.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3338), items, state, ConstantTable2.ConstantHashValue(85))
                state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                ' The footers use margins ConstantHashValue(206) on both sides. There are four
                ' footers here against five in the ConstantHashValue(51) branch.
                state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(112)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(10)) = state.MakeFooter(StringTable.GetText(3462349), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(113)) = state.MakeFooter(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                ' The first button column follows SavePage with margins (173) and (309) and has
                ' four buttons. RestorePage and LayoutColumns then set up a second column of
                ' three.
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3462587), StringTable.GetText(3470418))
                items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3462559), StringTable.GetText(3462538))
                items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                state.RestorePage()
                state.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(420), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3462712), StringTable.GetText(3462708))
                items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464032), StringTable.GetText(3462691))
                items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464017), StringTable.GetText(3464933))

            ' One branch serves ConstantHashValue(3306) and the range from (1156) to (1156) plus
            ' (1). The nested Select Cases below test (3306), (1156) and (1229), so a panelId that
            ' reaches this branch through the range but equals none of those three gets none of
            ' the id-specific page setup or entries.
            Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156) To ConstantTable2.ConstantHashValue(1156) + ConstantTable2.ConstantHashValue(1)
                title = StringTable.GetText(3473186)
                itemCount = ConstantTable2.ConstantHashValue(773)
                ' Same itemCount as the two loop branches, ConstantHashValue(773). Slot 773 is
                ' written as a footer further down, so the bound must cover it.
                ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                ' The page setup depends on which id matched. (3306) and (1156) share one first
                ' number, and (1229) uses another.
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        state.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                    Case ConstantTable2.ConstantHashValue(1229)
                        state.SetPageVisibility(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                End Select
                ' Three parts joined in the order partF, partG, partB, with two separators. Only
                ' the concatenation order counts, not the variable names.
                partB = StringTable.GetText(3464789)
                partF = StringTable.GetText(3464412)
                partG = StringTable.GetText(3464437)
                joined = partF & StringTable.GetText(3473317) & partG & StringTable.GetText(3473317) & partB
                ' FormatCellRange is called only here. It takes one more table number than
                ' FormatCellWithValue, and its last number is (137).
                items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1084), ConstantTable2.ConstantHashValue(4939), state.WrapText(joined, ""), ConstantTable2.ConstantHashValue(137))
                items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3462724), StringTable.GetText(3465016), ConstantTable2.ConstantHashValue(85))
                ' Only id ConstantHashValue(3306) gets the extra button in slot (4). For the other
                ' ids that slot stays Nothing.
                If panelId = ConstantTable2.ConstantHashValue(3306) Then
                    items(ConstantTable2.ConstantHashValue(4)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3462832), StringTable.GetText(3462828), ConstantTable2.ConstantHashValue(85))
                End If
                items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3464865), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                ' The parts are reassigned for the four-part list, overwriting partB from the
                ' first join, which has already been used by the cell above.
                partA = StringTable.GetText(3471472)
                partB = StringTable.GetText(3471449)
                partC = StringTable.GetText(3471435)
                partD = StringTable.GetText(3471550)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD
                items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3465055), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3470624), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3471659), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Five-part list with four separators for the third group's button in slot (152).
                ' Every part is reassigned, so nothing from the four-part list carries over.
                partA = StringTable.GetText(3471741)
                partB = StringTable.GetText(3471713)
                partC = StringTable.GetText(3471696)
                partD = StringTable.GetText(3471755)
                partE = StringTable.GetText(3471866)
                joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3463166), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                ' The raw text and the two range buttons of type ConstantHashValue(1) here differ
                ' from every other branch, including the loop branches this page otherwise
                ' resembles.
                items(ConstantTable2.ConstantHashValue(298)) = state.FormatRaw(StringTable.GetText(3461125))
                items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(3461237), StringTable.GetText(3461203), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1958))
                items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(3461205), StringTable.GetText(3461303), ConstantTable2.ConstantHashValue(236), ConstantTable2.ConstantHashValue(4978))
                items(ConstantTable2.ConstantHashValue(191)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                items(ConstantTable2.ConstantHashValue(678)) = state.BuildLabelPlain(StringTable.GetText(3461289))
                ' The ids differ in the raw text and the range button built here. Id (1229) also
                ' gets an entry in slot ConstantHashValue(16), so only that id fills that slot in
                ' this branch.
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(3461257))
                        items(ConstantTable2.ConstantHashValue(329)) = state.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                        items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(3461372), StringTable.GetText(3461203), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(4250))
                    Case ConstantTable2.ConstantHashValue(1229)
                        items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(3461349))
                        items(ConstantTable2.ConstantHashValue(329)) = state.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                        items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(3461314), StringTable.GetText(3461203), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(4941))
                        items(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(3461407), StringTable.GetText(3461203), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(4942))
                End Select
                state.SetSpacing(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label and the separator share index ConstantHashValue(28), as in the loop
                ' branches, so the two indices have to change together.
                items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                state.BeginIndent()
                items(ConstantTable2.ConstantHashValue(28)) = state.BuildSeparator()
                state.EndIndent()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
                items(ConstantTable2.ConstantHashValue(218)) = state.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                ' SavePage comes before the first title column. BackupPage and RestorePage come
                ' before the second column, another RestorePage comes before the third, and
                ' RestoreBackup closes the backup once all three columns are built.
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3461734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                state.RestorePage()
                state.LayoutColumns(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(528)) = state.MakeTitle(StringTable.GetText(3461795), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The title in slot (274), and the footer in slot (301) later, take an id-specific
                ' text. (3306) and (1156) share one text and (1229) has its own.
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        items(ConstantTable2.ConstantHashValue(274)) = state.MakeTitle(StringTable.GetText(3461908), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case ConstantTable2.ConstantHashValue(1229)
                        items(ConstantTable2.ConstantHashValue(274)) = state.MakeTitle(StringTable.GetText(3461975), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End Select
                items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantTable2.ConstantHashValue(1092), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(3472372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(448)) = state.MakeTitle(StringTable.GetText(3472357), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only the first argument of LayoutGridB depends on the id. All three ids pass
                ' (85) and (1) for the rest.
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4187), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                    Case ConstantTable2.ConstantHashValue(1229)
                        PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4979), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                End Select
                ' A second SetPageVisibility comes after the grid layout and before the heading
                ' and footers, with numbers (218) and (85).
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                ' The footers are built under margins (309) and (206).
                state.SetMargins(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(3461734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(773)) = state.MakeFooter(StringTable.GetText(3461795), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        items(ConstantTable2.ConstantHashValue(301)) = state.MakeFooter(StringTable.GetText(3461908), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case ConstantTable2.ConstantHashValue(1229)
                        items(ConstantTable2.ConstantHashValue(301)) = state.MakeFooter(StringTable.GetText(3461975), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End Select
                ' Footer 474 uses text 3484973 here, where the other branches reuse the title
                ' caption 3472258 for this footer.
                items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(3484973), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(3470372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                ' SavePage before the first button column, with margins (89) and (309).
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' For id (3306) only, the left margin is changed again and slot (85) gets a
                ' button. The other ids leave slot 85 unset and keep the margins set just above.
                If panelId = ConstantTable2.ConstantHashValue(3306) Then
                    state.SetLeftMargin(ConstantTable2.ConstantHashValue(141))
                    items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3484934), StringTable.GetText(3470418))
                End If
                items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470468), StringTable.GetText(3470576))
                items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463565), StringTable.GetText(3464358))
                items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463670), StringTable.GetText(3464346))
                items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470557), StringTable.GetText(3471668))
                items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463538), StringTable.GetText(3463525))
                state.RestorePage()
                ' RestorePage returns to the point saved before the first column, and
                ' LayoutColumns with (42), (206) and (309) sets up the second column.
                state.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(60)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3485589), StringTable.GetText(3461734))
                items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3485685), StringTable.GetText(3485666))
                ' The last buttons depend on the id. (3306) and (1156) fill only slot 58, while
                ' (1229) fills 58 and 59 with texts of its own.
                Select Case panelId
                    Case ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(1156)
                        items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3483693), StringTable.GetText(3483674))
                    Case ConstantTable2.ConstantHashValue(1229)
                        items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3483678), StringTable.GetText(3483648))
                        items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3483653), StringTable.GetText(3483762))
                End Select

            ' Second step loop, built like the ConstantHashValue(353) branch. It has the same
            ' steps and builder calls, a different start value and XOR key, and Case numbers 172
            ' to 194. Some arguments differ: the page-setup number, the label text of slot 297,
            ' the texts of footer 43 and title 120, the builder and text used for slots 1 and 6,
            ' the arguments of slots 2 and 12, the grid-layout number, one LayoutColumns number
            ' and the texts of slot 57.
            Case ConstantTable2.ConstantHashValue(85)
                title = StringTable.GetText(3473186)
                ' stepB starts at ConstantHashValue(2) and is XORed with (633) on each pass. As in
                ' the other loop, each literal a step assigns is the pre-XOR form of the next Case
                ' number.
                stepB = ConstantTable2.ConstantHashValue(2)
                ' The loop has no condition. Only the Return in the final-buttons step ends it.
                Do
                    stepB = stepB Xor ConstantTable2.ConstantHashValue(633)
                    Select Case stepB
                        Case 172
                            ' Same as the step in the other loop that builds footers 528 and 301
                            ' between two RestorePage calls.
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(528)) = state.MakeFooter(StringTable.GetText(3464854), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(301)) = state.MakeFooter(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestorePage()
                            stepB = 6
                        Case 173
                            ' Three titles, one in slot ConstantHashValue(773), the slot equal to
                            ' itemCount, so the sizing step must have run before this one.
                            items(ConstantTable2.ConstantHashValue(773)) = state.MakeTitle(StringTable.GetText(3464871), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(109)) = state.MakeTitle(StringTable.GetText(3464854), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(274)) = state.MakeTitle(StringTable.GetText(3464933), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                            stepB = 5
                        Case 174
                            ' Four parts with three separators, without partB, using the partA,
                            ' partC, partD and partE set by the step that builds slot (71).
                            joined = partA & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE
                            items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3463594), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                            items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            stepB = 11
                        Case 175
                            ' Last range button of the second group plus the four parts for the
                            ' join without partB. That join must run after this step and before
                            ' partC, partD or partE are reassigned for the seven-part list.
                            items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            partA = StringTable.GetText(3471741)
                            partC = StringTable.GetText(3471696)
                            partD = StringTable.GetText(3471755)
                            partE = StringTable.GetText(3471866)
                            stepB = 25
                        Case 176
                            ' Same as the matching step of the other loop, except that
                            ' LayoutColumns passes (339) as its second number where that step
                            ' passes (137).
                            items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470557), StringTable.GetText(3471668))
                            items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463538), StringTable.GetText(3463525))
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470414), StringTable.GetText(3473367))
                            stepB = 117
                        Case 177
                            ' LayoutColumns, the last two footers, then RestoreBackup and the
                            ' plain text in slot (121).
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(3470372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(3470357))
                            stepB = 13
                        Case 178
                            ' The last three titles, then RestoreBackup and the plain text that
                            ' closes the title block.
                            items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(3472258), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(3472372), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(448)) = state.MakeTitle(StringTable.GetText(3472357), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(3472339))
                            stepB = 0
                        Case 179
                            ' The first three footers and BackupPage. Footer 43 uses text 3461734,
                            ' the caption the range branch gives its third title and footer.
                            state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(3461734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            stepB = 27
                        Case 180
                            ' Same as the matching step of the other loop except for the label
                            ' text, 3462302, which the ConstantHashValue(2422) branch also uses
                            ' for this slot.
                            items(ConstantTable2.ConstantHashValue(147)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                            items(ConstantTable2.ConstantHashValue(297)) = state.BuildLabelPlain(StringTable.GetText(3462302))
                            items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(3465208))
                            items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetText(3465185), StringTable.GetText(3465153), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(4973))
                            state.SetSpacing(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                            stepB = 9
                        Case 181
                            ' The sizing step, with page setup number (659) instead of (708). A
                            ' step that wrote items before this one ran would write into the
                            ' caller's array, which this ReDim then discards.
                            itemCount = ConstantTable2.ConstantHashValue(773)
                            ReDim items(itemCount + ConstantTable2.ConstantHashValue(1) - 1)
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            partA = StringTable.GetText(3464789)
                            partB = StringTable.GetText(3464769)
                            stepB = 15
                        Case 182
                            ' Closes the indent opened by the separator step, then calls
                            ' LayoutDefault with the slots filled so far and adds three entries.
                            state.EndIndent()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
                            items(ConstantTable2.ConstantHashValue(218)) = state.BuildLabelA()
                            items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                            items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
                            stepB = 12
                        Case 183
                            ' Tall button, then LayoutGridB with (4981). Only slots from steps
                            ' that ran earlier are in the array at that point.
                            items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(3472334), StringTable.GetText(3472324), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4981), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                            state.SavePage()
                            stepB = 4
                        Case 184
                            ' Seven parts with six separators, using the partA and partB set by
                            ' the sizing step. The wrapping step for slot (1) must run after this
                            ' step and before later joins overwrite joined.
                            partC = StringTable.GetText(3464441)
                            partD = StringTable.GetText(3464437)
                            partE = StringTable.GetText(3464431)
                            partF = StringTable.GetText(3464412)
                            joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD & StringTable.GetText(3473317) & partE & StringTable.GetText(3473317) & partF & StringTable.GetText(3473317) & partG
                            stepB = 119
                        Case 185
                            ' Opening texts and range buttons, then partA for the four-part join.
                            ' The next number here comes from the table rather than a literal.
                            items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(3473387))
                            items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(3473371), StringTable.GetText(3473362), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(3473367), StringTable.GetText(3464865), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(3473347))
                            partA = StringTable.GetText(3471472)
                            stepB = ConstantTable2.ConstantHashValue(4)
                        Case 186
                            ' Opens the first button column with SavePage and margins (89) and
                            ' (309).
                            state.SavePage()
                            state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470468), StringTable.GetText(3470576))
                            items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463565), StringTable.GetText(3464358))
                            items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3463670), StringTable.GetText(3464346))
                            stepB = 7
                        Case 187
                            ' SavePage and margins (206) before the first title, as in the
                            ' matching step of the other loop.
                            items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                            items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                            state.SavePage()
                            state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(3473371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stepB = 8
                        Case 188
                            ' Range buttons for slots (2) and (12). Slot (12) uses range type
                            ' ConstantHashValue(252) and different texts and numbers from the
                            ' other loop.
                            items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(3464397), StringTable.GetText(3471738), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(3471845))
                            items(ConstantTable2.ConstantHashValue(298)) = state.FormatRaw(StringTable.GetText(3464497))
                            items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(3461237), StringTable.GetText(3464539), ConstantTable2.ConstantHashValue(2979), ConstantTable2.ConstantHashValue(1966))
                            items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetText(3464543), StringTable.GetText(3482542), ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(1854))
                            stepB = 3
                        Case 189
                            ' Four-part list from the earlier partA and the partB, partC and partD
                            ' set here, used after the prefix text in slot (518).
                            partB = StringTable.GetText(3471449)
                            partC = StringTable.GetText(3471435)
                            partD = StringTable.GetText(3471550)
                            joined = partA & StringTable.GetText(3473317) & partB & StringTable.GetText(3473317) & partC & StringTable.GetText(3473317) & partD
                            items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3465055), StringTable.GetText(3471516) & joined, ConstantTable2.ConstantHashValue(264))
                            stepB = 118
                        Case 190
                            ' Opens the separator block and leaves the indent open. The only
                            ' EndIndent in this loop is in the LayoutDefault step, which has to
                            ' follow for the indent to cover only the separator.
                            items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(3472198))
                            items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(3472291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                            state.BeginIndent()
                            items(ConstantTable2.ConstantHashValue(28)) = state.BuildSeparator()
                            stepB = 1
                        Case 191
                            ' Titles for slots (180) and (120), then BackupPage, RestorePage and
                            ' LayoutColumns with (1790). Title 120 uses text 3461734 here.
                            items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(3473367), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(3461734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state.RestorePage()
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(1790), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                            stepB = 26
                        Case 192
                            ' Wraps the current joined text with FormatCellWithValue, using (4980)
                            ' and (191), rather than the FormatCell of the other loop. The button
                            ' in slot 6 gets the text 3489070.
                            items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4980), state.WrapText(joined, ""), ConstantTable2.ConstantHashValue(191))
                            items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(3473319))
                            items(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(3489070), StringTable.GetText(3465016), ConstantTable2.ConstantHashValue(191))
                            items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(3473407))
                            items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(3473397))
                            stepB = 14
                        Case 193
                            ' Five range buttons identical to the matching step of the other loop.
                            items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3470624), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464358), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(3464346), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(3471668), StringTable.GetText(3471671), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(3471659), StringTable.GetText(3471606), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            stepB = 24
                        Case 194
                            ' The final four buttons, with slot 57 texts of its own, then Return.
                            ' This is the only exit from the loop.
                            items(ConstantTable2.ConstantHashValue(60)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3470525), StringTable.GetText(3473371))
                            items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3485589), StringTable.GetText(3489099))
                            items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464032), StringTable.GetText(3464543))
                            items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(3464017), StringTable.GetText(3464933))
                            Return
                        Case Else
                            ' An unmatched number resets stepB to its start value, so the next XOR
                            ' runs the first step again rather than leaving the loop.
                            stepB = ConstantTable2.ConstantHashValue(2)
                    End Select
                Loop
        End Select
    End Sub
End Module
