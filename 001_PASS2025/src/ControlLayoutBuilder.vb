Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Builds the cell table for one panel layout. Every handled layout writes a fresh array and shares
''' one skeleton: a title and key block, two groups of range fields, a label block, titles, a grid,
''' footers and a button section. The layouts differ only in a small set of cells, and each
''' difference is noted at the point where it occurs.
''' </summary>
Module ControlLayoutBuilder
    ''' <summary>
    ''' In these comments a cell is named by the argument of its ConstantHashValue index, so "cell
    ''' 60" means cells(ConstantHashValue(60)). A text id such as 1478378 means GetString(1478378),
    ''' a bare number in an argument list means ConstantHashValue of that number, and "offset" means
    ''' a Case label. layoutId is only read here. sourceName, upperBound and cells are outputs, and
    ''' every handled branch overwrites all three. For an offset that matches no branch, none of
    ''' them is touched, so the caller gets back its own cells array at its old size and contents.
    ''' All builder calls run against the same state object in sequence. Moving a call across a
    ''' SavePage, SetMargins, RestorePage, LayoutColumns, SetSpacing, BeginGroup or EndGroup call
    ''' changes which of those state calls precede it.
    ''' </summary>
    Public Sub FillControlLayout(ByRef layoutId As Integer, ByRef sourceName As String, ByRef upperBound As Integer, ByRef cells() As String, ByRef state As PanelLayoutHelper.PanelState)
        ' The Case labels are offsets from ConstantHashValue(3166), not panel numbers. A panel
        ' number equal to that base plus 8 takes the Case 8 branch. Offsets 5, 6 and 7, negative
        ' offsets and offsets above 9 match no branch, and there is no Case Else.
        Select Case layoutId - ConstantHashValue(3166)
            ' Offset 0 is the only layout that builds button 60 after the button section's
            ' RestorePage instead of inside the saved stretch. It has no range field cell 2, and
            ' builds no title, footer or button from text 1478378. Cell 18 takes 3111 and 3112,
            ' cell 282 uses text 1425529, cell 15 ends with 3120, and the grid is 3167.
            Case 0
                ' keyValue holds three different keys in turn. Each consumer reads whatever was
                ' assembled most recently, so every assembly must stay ahead of the call that uses
                ' it and behind the previous consumer. libName is also reused: it holds one value
                ' for the first key and a different one for the five-part key.
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                ' Every branch assigns the same sourceName, so it does not distinguish the
                ' layouts; only the cell contents do.
                sourceName = GetString(1405070)
                ' The upper bound and the index of the FormatDefault cell further down are both
                ' ConstantHashValue(448), so that cell is the array's last slot. Every index
                ' written in this branch must be no greater than this bound, or the assignment
                ' throws IndexOutOfRangeException.
                upperBound = ConstantHashValue(448)
                ' ReDim without Preserve hands the caller a new array of upperBound + 1 slots, all
                ' Nothing. Nothing from the caller's earlier array survives. For a bound of 10 the
                ' slots are 0 through 10. This must come before the first cells(...) assignment,
                ' because the incoming array may be Nothing or shorter. Any slot this branch never
                ' assigns is still Nothing on return, so whatever reads the table has to accept
                ' Nothing entries.
                ReDim cells(upperBound)
                ' This is the first of two SetPageVisibility calls in the branch. The second comes
                ' right after the grid call with different arguments; both pass True.
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                ' The two-part key is built from libName and itemName, both fetched just before
                ' the join. itemName is read only by that join and never gets another value in
                ' this branch. libName gets a second value much later for the five-part key, so
                ' the value fetched here matters only until the two-part key string exists. Once
                ' the join has produced its new string, reassigning the variables does not change
                ' it.
                libName = GetString(1405792)
                itemName = GetString(1393080)
                ' The first lookup key is two parts joined by the separator text 1393076. The
                ' longer keys below use the same separator, so the parts are joined as part,
                ' separator, part. Swapping the parts gives a different key string.
                keyValue = libName & GetString(1393076) & itemName
                ' The key is consumed here, before libName is overwritten for the five-part key.
                ' The first libName value is used only in this key.
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                ' Cells 164 and 166 are the only FormatSpan cells. Both pass 165 as the second
                ' argument and 0 and 1 as the last two. They differ only in their text and their
                ' third argument: 161 for cell 164, 68 for cell 166. The two calls are identical
                ' in all seven branches, and nothing shares them, so an edit to either has to be
                ' copied into each branch by hand.
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(295)) = state.FormatPlain(GetString(1393179))
                ' Cell 18 receives an empty key argument, unlike cells 518 and 152, which receive
                ' an assembled keyValue. Its fourth and fifth arguments are the only part that
                ' varies between the layouts that build it: 3111/3112 here, 3115/3116 in offset 1,
                ' 3100/1080 in offset 4 and 3106/3101 in offset 8. Offsets 2, 3 and 9 build
                ' neither this cell nor cell 295.
                cells(ConstantHashValue(18)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1393162), ConstantHashValue(0), ConstantHashValue(3111), ConstantHashValue(3112), "", ConstantHashValue(306))
                ' Cells 287, 296 and 272 are fixed plain text cells with the same texts in every
                ' layout. Offsets 2, 3 and 9 skip cells 295 and 18, so there these three come
                ' right after the spans. Their order among themselves, and relative to the state
                ' calls, is the same in all layouts.
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                ' Text 1417746 also labels title 65, footer 41 and button 60. Changing the id here
                ' alone leaves this range field and those three cells on different texts.
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                ' Text 1417847 also labels title 180, footer 42 and button 115, so those four
                ' cells share one text id.
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                ' Cell 273 is the last plain text before the four-part key. After cell 1, none of
                ' the cells from cell 164 to here reads keyValue. The four-part assembly that
                ' follows can therefore overwrite keyValue without changing any cell already
                ' written.
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                ' varName, listType, listItem and stepName get their first values here. Each of
                ' these values is read only by the four-part join below, and the variables are
                ' reassigned later for the five-part key. The four fetches must stay ahead of the
                ' join. Moved after it, the join would read the variables while they still hold
                ' Nothing from the Dim.
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                ' The four parts are joined by three separators, giving part, sep, part, sep,
                ' part, sep, part. Only cell 518 on the next line consumes this key before
                ' keyValue is rebuilt.
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                ' Cells 518 and 152 share caption text 1414721, first argument 1, third argument 0
                ' and last argument 657. They differ in their fourth and fifth arguments
                ' (3079/3080 versus 3082/3083) and in the key they receive.
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                ' Cells 8 and 519 appear only in this first group of range fields. The group after
                ' the five-part key repeats the others under new indexes.
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                ' Cells 8, 13 and 14 share first argument 458, third text 1413136 and fourth
                ' argument 330. They differ in second text and last argument, which runs 1048,
                ' 3081, 1050. Cell 519 keeps the same third text and fourth argument but takes
                ' first argument 88 and last argument 1051. None of these arguments changes
                ' between layouts, and the group is built in the same order in all of them.
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                ' Cells 17 and 71 pair their first and fourth arguments, 644 with 645 and 648 with
                ' 649, and each has its own two texts. Cells 521 and 522 in the second group
                ' repeat those pairs and texts with new last arguments. Each copy is a separate
                ' call, so a change to one of these cells is not carried over to its counterpart.
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                ' These assignments replace the four-part key's parts. The four-part key has
                ' already been consumed by cell 518, so overwriting the variables here does not
                ' alter that cell.
                varName = GetString(1435076)
                ' The four variables keep their roles, so the five-part key lists the new values
                ' in the same order as the four-part key and then appends libName. With new parts
                ' a, b, c and d, libName e and separator s, the key reads a s b s c s d s e.
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                ' libName is reused as the fifth part. Its earlier value is needed only for the
                ' first lookup key, which was evaluated long before this line.
                libName = GetString(1427315)
                ' The five parts are joined by four separators. The parts come from different text
                ' ids than the four-part key, and cell 152 is the only consumer.
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                ' After this cell, nothing in the branch reads keyValue or any of the part
                ' variables. Every cell from cell 398 to the end is independent of the three keys,
                ' so a change to the key assembly can affect only cells 1, 518 and 152, each built
                ' right after its own key.
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                ' Cells 398 and 520 take exactly the same arguments as cells 13 and 14 in the
                ' first group. Cells 521 and 522 match cells 17 and 71 except for the last
                ' argument: 3084 and 3085 in place of 1049 and 1052. An edit to one cell of a pair
                ' leaves the other unchanged.
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                ' Cell 7 exists only in this second group, and it is the only range field with
                ' first argument 887.
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                ' From cell 297 to cell 9 the branch alternates text cells and range fields: plain
                ' 297, raw 282, range 15, raw 294, range 12, raw 300, ranges 6 and 107, raw 268,
                ' range 9. Layouts that build cell 2 insert it between raw 282 and range 15. Cell
                ' 297's text, 1425461, is the same in every layout.
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' Cell 282 is one of the per-layout texts: 1425529 here, 1502687 in offsets 1 to
                ' 3, and 1491780 in offsets 4, 8 and 9.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1425529))
                ' Cell 15's last argument differs in every layout: 3120 here, then 3113, 3118,
                ' 3169, 1082, 1078 and 1116 for offsets 1, 2, 3, 4, 8 and 9. Offsets 2 and 9 also
                ' change its third argument to text 1499352.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3120))
                ' Cell 294 uses text 1450137 in offsets 0 to 3 and text 1491942 in offsets 4, 8
                ' and 9.
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1450137))
                ' Cell 12 uses text 1450232 with last argument 1076 in offsets 0 to 3, and text
                ' 1498260 with 1079 in offsets 4, 8 and 9. Its fourth argument, 2761, is the same
                ' in all layouts.
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450232), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1076))
                ' Cell 300's text, 1450201, is the same in every layout. Cells 282 and 294 before
                ' it switch texts in offsets 4, 8 and 9. Cell 268 further down also keeps a single
                ' text, 1458024, everywhere, so of the four raw text cells only 282 and 294 ever
                ' vary.
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                ' Cells 6 and 107 share third argument text 1450168 here. Offset 3 changes both to
                ' text 1493821 and offset 9 changes both to text 1537192, always as a pair.
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3088))
                ' Like cell 15, cells 6 and 107 pass first argument 203 and fourth argument 1197.
                ' Cell 12 also starts with 203 but uses 2761 as its fourth, and cell 9 keeps 1197
                ' with first argument 1326. The last arguments of cells 6 and 107, 3088 and 1075,
                ' are the same in every layout, so only their third text ever varies.
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                ' Cell 9 is the only range field with first argument 1326. Its third argument is
                ' text 1450168 except in offsets 3 and 9, which use text 1493806.
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3089))
                ' This is the only SetSpacing call in the branch. It sits between the last range
                ' field and the label block, so every label cell below is built after it.
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                ' Cell 304 is the first cell built after SetSpacing, with text 1458083 in every
                ' layout. Cells 304, 3, 30 and 28 form the label block, and LayoutDefault finds
                ' all four already written in the array it receives.
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                ' Cell 3 is the only BuildLabelTextBasic cell, and its third argument is 207. Its
                ' second argument is ConstantHashValue(1). The same value is the first argument of
                ' cells 1, 18, 518 and 152, the first argument of LayoutDefault and the last
                ' argument of the grid call. The call is the same in every layout.
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                ' The label is built from ConstantHashValue(28), the same constant that indexes
                ' the separator written inside the group below, and it is built before that
                ' separator. Keep this argument and the separator's index equal whenever either
                ' changes.
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                ' BeginGroup and EndGroup bracket only the separator build. Any cell added between
                ' them is built inside that bracket as well.
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                ' EndGroup follows the separator at once, so LayoutDefault and every later builder
                ' call run outside the group bracket. A cell inserted between this call and
                ' LayoutDefault would be built after the group closes, which is not the same as
                ' inserting it before EndGroup.
                state.EndGroup()
                ' LayoutDefault receives the cells array itself. The five cells assigned right
                ' after the call are written later, so their values stand even if the helper wrote
                ' to any of the same slots.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                ' Cells 11, 98, 448, 27 and 136 come from argument-free calls in this order:
                ' BuildLabelA, BuildLabelC, FormatDefault, BuildLabelB, TextHeadingC. With no
                ' arguments, the calls are told apart only by the method used and by the state
                ' calls made before them. All five are the same in every layout and sit between
                ' LayoutDefault and the title SavePage.
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                ' Index ConstantHashValue(448) is the same constant used for upperBound. It is a
                ' valid slot only because VB array bounds are inclusive; an index one higher would
                ' throw.
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                ' ConstantHashValue(136) indexes this heading and is also the first argument of
                ' the button section's LayoutColumns call. The code links the two uses only
                ' through the shared constant, so changing the index here leaves that argument
                ' unchanged.
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                ' Each SavePage in this branch is followed by SetMargins and closed by a
                ' RestorePage before the next SavePage. Titles built between this SavePage and its
                ' RestorePage come after SetMargins(146, 206). The titles after it come after
                ' LayoutColumns(708, 309, 206).
                state.SavePage()
                ' SetMargins takes 146 and 206 here and again before the footers; the button
                ' section uses 89 and 309. The value 206 is also SetSpacing's second argument and
                ' appears in every LayoutColumns call, third for titles and footers and second for
                ' buttons.
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                ' Every title has a footer further down with the same text id and the same
                ' arguments except the fourth: 211 for titles, 219 for footers. The pairs are
                ' 65/41, 180/42, 299/750, 738/737, 749/746, 472/474, 72/657, 748/43, 264/301 and
                ' 654/745. Titles and footers split across their RestorePage at the same point, so
                ' adding or removing a title means making the matching footer change in the same
                ' position.
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every MakeTitle call passes 15 and 210 as its second and third arguments, 211 as
                ' its fourth and 0 for its last three. Within a layout, titles therefore differ
                ' only in text and slot. Adding a title means choosing a new slot and a text, plus
                ' a matching footer slot with the same text.
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Offset 0 has no title 299 between this title and title 180. Offsets 1, 2, 3, 8
                ' and 9 insert it here, inside the saved stretch.
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 749's text, 1456478, is also used by footer 746 and button 117, and title
                ' 738's text, 1456474, by footer 737 and button 116. These two titles are in the
                ' saved stretch, but buttons 116 and 117 come after the button section's
                ' RestorePage. The saved and column stretches therefore do not line up between
                ' titles and buttons.
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This RestorePage closes the title SavePage. Each branch makes three SavePage
                ' calls, for the titles, the footers and the buttons, and closes each with one
                ' RestorePage before opening the next, so the saved stretches never nest.
                state.RestorePage()
                ' The remaining titles are built after LayoutColumns. The footers use the same
                ' three arguments, while the button section passes its last two in the opposite
                ' order.
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                ' Titles 472 and 72 use texts 1456466 and 1456452, which reappear only in footers
                ' 474 and 657. No button in any layout uses either text. By contrast, titles 748,
                ' 264 and 654 each have a button with the same first text: 56, 59 and 54.
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 uses text 1456552 in offsets 0 to 3. Offsets 4, 8 and 9 use text
                ' 1498760 here, in footer 43 and in button 56 together.
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 264's text 1456547 and title 654's text 1456543 are reused by buttons 59
                ' and 54. Those buttons are built in the same order as these titles, after the
                ' button section's LayoutColumns.
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Cell 307 sits between the last title and cell 48, so it is built under the same
                ' LayoutColumns state as the titles after RestorePage.
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                ' Cell 48 is the only BuildFullButtonHeight cell, and it is the last cell built
                ' before the grid call.
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The first argument selects the grid: 3167 here, 3168 in offsets 1 to 3, 3170 in
                ' offset 4 and 3090 in offsets 8 and 9. The grid receives the cells array and
                ' ConstantHashValue(85). Cell 85 is also the first button built in the button
                ' section. That assignment comes later, so it is what the slot holds on return
                ' even if the grid writes there.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3167), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                ' This call reuses ConstantHashValue(85), the value just passed to the grid. It
                ' follows the grid call in every layout.
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                ' Cell 278 is built after the second SetPageVisibility call and before the footer
                ' SavePage, so it is the only cell between the grid and the footers. TextHeadingE
                ' takes no arguments and is the same in every layout.
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                ' The footer block repeats the title block's pattern: SavePage, SetMargins(146,
                ' 206), the first footers, RestorePage, then LayoutColumns(708, 309, 206) for the
                ' rest.
                state.SavePage()
                ' The footer SetMargins repeats the title arguments, 146 and 206. Footers pass 15,
                ' 210, 219 and three zeros, which differ from the title calls only in 219 against
                ' 211. A change to any shared value has to be made to both the titles and the
                ' footers.
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                ' Footer 41 pairs with title 65 and shares text 1417746 with it. The footers keep
                ' the titles' order within each stretch.
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Offset 0 has no footer 750 here. The layouts that build title 299 build footer
                ' 750 in this position.
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 746 closes the saved footer stretch just as title 749 closes the saved
                ' title stretch, so the pair's shared text 1456478 ends both stretches.
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This RestorePage ends the footer stretch under SetMargins(146, 206). Footers
                ' 474, 657, 43, 301 and 745 are then built after LayoutColumns, in the same order
                ' as titles 472, 72, 748, 264 and 654.
                state.RestorePage()
                ' The same LayoutColumns arguments as for the second title stretch, so each footer
                ' is built under the same column call as its title.
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                ' Footers 474 and 657 pair with titles 472 and 72. ConstantHashValue(657) is also
                ' the last argument of cells 518 and 152. Nothing in this branch links that
                ' argument to this slot except the shared constant.
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 43 follows title 748's text: text 1456552 in offsets 0 to 3 and text
                ' 1498760 in offsets 4, 8 and 9.
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 745, on title 654's text, is the last footer in every layout, and cell
                ' 121 follows it directly.
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Cell 121 is built after the footer RestorePage and LayoutColumns, and before the
                ' button section's SavePage.
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                ' The button section uses SetMargins(89, 309), unlike the titles and footers.
                ' Every button takes first argument 7 and last argument 223. The buttons differ in
                ' their two text ids and their fourth argument.
                state.SavePage()
                ' The button margins are 89 and 309. ConstantHashValue(309) is the second argument
                ' of the title and footer LayoutColumns calls and the third of the button
                ' LayoutColumns call, so the same value moves position between those calls.
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' Button 85 is written after the grid call that received ConstantHashValue(85), so
                ' this value is the one left in slot 85.
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                ' Buttons 85, 194, 55, 51, 563 and 658 each use their own text pair, shared with
                ' no title, footer or range field. Their fourth arguments are 3091, 1023, 558,
                ' 561, 703 and 3092. All six are built before button 115, in the same order and
                ' with the same arguments in every layout.
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                ' Button 115 reuses text 1417847 from range field 24, title 180 and footer 42.
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Offset 0 closes the saved stretch after seven buttons. Every other layout builds
                ' button 60 before this RestorePage, so in those layouts it falls under
                ' SetMargins(89, 309) rather than LayoutColumns.
                state.RestorePage()
                ' The arguments are 136, 206, 309: the last two are in the opposite order from the
                ' title and footer LayoutColumns calls.
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Only offset 0 builds button 60 after RestorePage. Its second text, 1393268, is
                ' the same id used for plain cell 287.
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                ' Button 116 shares its first text, 1456474, with title 738 and footer 737. Its
                ' fourth argument is 3094 in every layout.
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                ' Button 56 uses text 1456552 with 3114 in offsets 0 to 3, and text 1498760 with
                ' 3095 in offsets 4, 8 and 9, matching title 748 and footer 43.
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456552), GetString(1458933), ConstantHashValue(3114), ConstantHashValue(223))
                ' Buttons 59, 54 and 117 take fourth arguments 3096, 3097 and 3098 in every
                ' layout. Button 116 takes 3094 and button 58 takes 3099. Button 56, between them,
                ' takes 3114 in offsets 0 to 3 and 3095 in offsets 4, 8 and 9.
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 is the last cell written in every layout, with the same arguments
                ' everywhere.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 1 follows offset 0 except for these changes. Cell 18 takes 3115/3116 and cell
            ' 282 uses text 1502687. It adds range field cell 2, plus title 299, footer 750 and
            ' button 57, the last three all on text 1478378. Cell 15's last argument is 3113, the
            ' grid is 3168, and button 60 moves into the saved button stretch.
            Case 1
                ' Variables declared with Dim inside a Case block are scoped to that block. These
                ' are separate from the same-named variables of every other branch, so nothing
                ' assembled in one branch can carry into another. Each starts as Nothing, and this
                ' branch assigns every one before reading it.
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                ' Bound 448 is the same in every handled layout, so the caller receives an array
                ' of the same length whichever of the seven branches runs. The layouts differ in
                ' which slots they fill and with what. This layout fills slots 2, 299, 750 and 57,
                ' which offset 0 leaves Nothing.
                upperBound = ConstantHashValue(448)
                ' As in every branch, the array is replaced with upperBound + 1 empty slots, and
                ' this must precede all cell writes.
                ReDim cells(upperBound)
                ' This SetPageVisibility call, with 507 and 160, is the first state call of the
                ' branch and precedes every cell. It is identical in all seven branches.
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                ' LookupText is evaluated as an argument, so it runs after the first
                ' SetPageVisibility and before FormatCellWithValue. keyValue is passed only to
                ' LookupText. Cell 1 receives the looked-up text between 1 and 3078 before it and
                ' 116 after it.
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(295)) = state.FormatPlain(GetString(1393179))
                ' Only the fourth and fifth arguments (3115 and 3116) differ from offset 0's cell
                ' 18.
                cells(ConstantHashValue(18)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1393162), ConstantHashValue(0), ConstantHashValue(3115), ConstantHashValue(3116), "", ConstantHashValue(306))
                ' Cell 287's text, 1393268, is also button 60's second text. In this layout button
                ' 60 is built inside the saved button stretch, so the two uses of the text fall
                ' under different state calls than in offset 0.
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                ' Range fields 25 and 24 open the range cells with first arguments 3 and 4. Their
                ' first texts, 1417746 and 1417847, are also the texts of titles 65 and 180,
                ' footers 41 and 42 and buttons 60 and 115. Their other arguments are the same in
                ' every layout.
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                ' Cell 518 consumes the four-part key built from the parts just fetched. Its
                ' arguments match offset 0's exactly, so this layout's additions of cell 2, title
                ' 299 and button 57 do not reach the key cells.
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                ' Cell 297 keeps the same text as in offset 0. In this part of the layout the
                ' first change is cell 282's text, followed by the new cell 2.
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' Text 1502687 is shared by offsets 1, 2 and 3 for cell 282.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1502687))
                ' Offsets 0 and 4 never build cell 2, so it stays Nothing in those layouts. Every
                ' layout that does build it passes fourth argument 2759. Offsets 1 and 8 share its
                ' first argument and texts and differ only in the last argument: 1074 here, 1077
                ' in offset 8.
                cells(ConstantHashValue(2)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1503156), GetString(1503132), ConstantHashValue(2759), ConstantHashValue(1074))
                ' Cell 15 keeps third text 1450168 and takes last argument 3113. Among the range
                ' fields, this layout differs from offset 0 only by adding cell 2 and by this last
                ' argument.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3113))
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1450137))
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450232), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1076))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3089))
                ' SetSpacing follows cell 9 as in offset 0, so cell 2, which this layout adds, is
                ' built before it along with the other range fields.
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' The array passed to LayoutDefault already holds cell 2 here, while in offsets 0
                ' and 4 that slot is still Nothing at this point. All other slots written so far
                ' are the same as in offset 0.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                ' Cell 448 is assigned here as in every layout, so every handled branch writes the
                ' array's last slot.
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 299, footer 750 and button 57 all use text 1478378. Across the layouts the
                ' three are always present together or absent together.
                cells(ConstantHashValue(299)) = state.MakeTitle(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 738 follows title 299 in this layout, so the saved title stretch holds
                ' five titles, 65, 180, 299, 738 and 749. That is one more than in offsets 0 and
                ' 4.
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                ' The column call uses 708, 309 and 206 here and again for the footers below, the
                ' same arguments as in offset 0.
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Cells 307 and 48 keep offset 0's arguments. Cell 48 passes 12, texts 1456592 and
                ' 1456697, then 187, 0 and 141, identical in all layouts.
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Offsets 1, 2 and 3 share grid 3168.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3168), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                ' The grid call above received an array in which title 299 is already set. In
                ' offsets 0 and 4 that slot is still Nothing when the grid runs.
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 750 pairs with title 299 and sits in the same position in the footer
                ' stretch.
                cells(ConstantHashValue(750)) = state.MakeFooter(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 737 follows footer 750 here, so the five saved footers match the five
                ' saved titles in order.
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Cell 121 separates the footers from the button section in every layout, with
                ' text 1456812.
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                ' The button margins are the same as in offset 0, but here the saved stretch under
                ' them ends with button 60. It holds eight buttons: 85, 194, 55, 51, 563, 658, 115
                ' and 60.
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                ' Button 115 is the seventh button of the saved stretch. In this layout button 60
                ' follows it; in offset 0 the stretch ends here.
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Here button 60 is built before RestorePage, under the button margins, unlike
                ' offset 0.
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                ' This RestorePage closes the button stretch after button 60, so the column call
                ' below is the only state call between button 60 and button 57.
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Button 57 is the first button after LayoutColumns, the position button 60 holds
                ' in offset 0.
                cells(ConstantHashValue(57)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1478378), GetString(1501984), ConstantHashValue(3093), ConstantHashValue(223))
                ' Button 116 follows button 57 here instead of button 60. The six buttons from 116
                ' to 58 have the same arguments and order as in offset 0.
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456552), GetString(1458933), ConstantHashValue(3114), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 ends this layout too. In total this branch builds fifteen buttons:
                ' eight under the button margins and seven after LayoutColumns.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 2 matches offset 1 except for these changes. It builds neither cell 295 nor
            ' cell 18. Cell 2 uses first argument 1194, texts 1499139 and 1499385, and last
            ' argument 3117. Cell 15 uses third text 1499352 and last argument 3118.
            Case 2
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                upperBound = ConstantHashValue(448)
                ReDim cells(upperBound)
                ' From the ReDim through cells 1, 164 and 166, this branch is the same as offset
                ' 1. The first difference is that cell 287 follows the spans directly.
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' With cells 295 and 18 skipped, those two slots stay Nothing from the ReDim.
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                ' Cell 18's call passes a literal rather than any key variable, so dropping it
                ' here leaves the key variables untouched. Cells 518 and 152 are built with the
                ' same keys and arguments as in offset 1.
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' Cell 282 keeps text 1502687, as in offsets 1 and 3, so every plain and raw text
                ' cell in this layout matches offset 1's. The differences lie in the range fields
                ' and in the absent cells 295 and 18.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1502687))
                ' Cell 2 has the same first argument and texts as offset 9's cell 2, which differs
                ' only in its last argument (1083).
                cells(ConstantHashValue(2)) = state.BuildRangeButton(ConstantHashValue(1194), GetString(1499139), GetString(1499385), ConstantHashValue(2759), ConstantHashValue(3117))
                ' Cell 15 uses text 1499352 here and in offset 9; every other layout uses text
                ' 1450168.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1499352), ConstantHashValue(1197), ConstantHashValue(3118))
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1450137))
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450232), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1076))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                ' Cells 6 and 107 keep text 1450168 here. Among the range fields after cell 2,
                ' cell 15 is the only one whose third text changes in this layout.
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3089))
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' The array passed to LayoutDefault here holds a cell 2 built with first argument
                ' 1194, while slots 295 and 18 are unset. Offset 9 is the only other layout with
                ' that combination.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(299)) = state.MakeTitle(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' This is the same grid as offsets 1 and 3.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3168), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 750 uses text 1478378 as in offset 1. This branch builds its titles,
                ' footers and buttons with the same arguments as offset 1, so all of its
                ' differences lie before the label block.
                cells(ConstantHashValue(750)) = state.MakeFooter(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Button 60 is inside the saved button stretch here, as in offset 1, giving eight
                ' buttons under SetMargins(89, 309).
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                cells(ConstantHashValue(57)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1478378), GetString(1501984), ConstantHashValue(3093), ConstantHashValue(223))
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456552), GetString(1458933), ConstantHashValue(3114), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 ends the branch. This layout writes two cells fewer than offset 1,
                ' namely 295 and 18, and the same fifteen buttons.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 3 skips cells 295 and 18 like offset 2, and otherwise differs from offset 1
            ' in four places. Cell 2 uses first argument 967, texts 1505947 and 1493647, and last
            ' argument 3119. Cell 15's last argument is 3169. Cells 6 and 107 take third text
            ' 1493821, and cell 9 takes third text 1493806.
            Case 3
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                upperBound = ConstantHashValue(448)
                ReDim cells(upperBound)
                ' SetPageVisibility and the cells up to cell 282 are the same as in offset 2,
                ' including the skipped cells 295 and 18. This layout's own differences begin at
                ' cell 2.
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Cells 295 and 18 are not built in this layout, so their slots remain Nothing.
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                ' Cells 518 and 152 and both groups of range fields match offsets 0 to 2 exactly,
                ' so none of this layout's changes touch the key assembly.
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1502687))
                ' Offset 3 is the only layout whose cell 2 uses first argument 967.
                cells(ConstantHashValue(2)) = state.BuildRangeButton(ConstantHashValue(967), GetString(1505947), GetString(1493647), ConstantHashValue(2759), ConstantHashValue(3119))
                ' Cell 15 keeps third text 1450168, unlike offset 2, which also skips cells 295
                ' and 18 but changes that text. Only the last argument, 3169, marks this layout's
                ' cell 15.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3169))
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1450137))
                ' Cell 12 keeps text 1450232 and last argument 1076. Between cells 2 and 6, this
                ' layout therefore matches offset 1 except for cell 15's last argument.
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450232), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1076))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                ' Both cells 6 and 107 switch to text 1493821 in this layout. Cells 15 and 12 keep
                ' text 1450168.
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1493821), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1493821), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                ' Offset 9 shares this third text, 1493806, for cell 9.
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1493806), ConstantHashValue(1197), ConstantHashValue(3089))
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' The array passed to LayoutDefault here already holds cells 6, 107 and 9 with
                ' third texts 1493821 and 1493806. This is the only layout where cells 6 and 107
                ' carry 1493821.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(299)) = state.MakeTitle(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Grid 3168 is the same as in offsets 1 and 2, so this layout's text changes to
                ' cells 6, 107 and 9 do not come with a different grid.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3168), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(750)) = state.MakeFooter(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1456552), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Button 57 is built as in offsets 1 and 2. From the title SavePage onward, this
                ' branch repeats offset 1's calls with the same arguments.
                cells(ConstantHashValue(57)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1478378), GetString(1501984), ConstantHashValue(3093), ConstantHashValue(223))
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456552), GetString(1458933), ConstantHashValue(3114), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 4 builds cell 18 with 3100/1080. Like offset 0, it has no cell 2 and nothing
            ' on text 1478378. It introduces the text set that offsets 8 and 9 reuse: cell 282 on
            ' 1491780, cell 294 on 1491942, cell 12 on 1498260 with 1079, and text 1498760 for
            ' title 748, footer 43 and button 56. The grid is 3170 and cell 15's last argument is
            ' 1082.
            Case 4
                ' A layoutId equal to ConstantHashValue(3166) plus 4 gives a Select expression of
                ' 4 and runs this branch. Like offset 0, it writes no cell 2 and nothing on text
                ' 1478378, so slots 2, 299, 750 and 57 are still Nothing when it returns.
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                upperBound = ConstantHashValue(448)
                ReDim cells(upperBound)
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(295)) = state.FormatPlain(GetString(1393179))
                ' Cell 18 takes 3100 and 1080 here, fourth and fifth arguments that no other
                ' layout uses.
                cells(ConstantHashValue(18)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1393162), ConstantHashValue(0), ConstantHashValue(3100), ConstantHashValue(1080), "", ConstantHashValue(306))
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' Offsets 4, 8 and 9 share text 1491780 for cell 282.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1491780))
                ' Cell 15 changes only its last argument, to 1082. It keeps third text 1450168, as
                ' in offsets 0, 1, 3 and 8.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1082))
                ' Cell 294 takes text 1491942. Both raw text cells that vary, 282 and 294, now
                ' follow the set that offsets 8 and 9 reuse, while cells 300 and 268 keep their
                ' usual texts.
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1491942))
                ' The text changes to 1498260 and the last argument to 1079. The fourth argument,
                ' 2761, stays as in offsets 0 to 3.
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1498260), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1079))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                ' Cells 6, 107 and 9 keep text 1450168 here, as in offsets 0, 1, 2 and 8. Compared
                ' with offset 0, this layout changes only cells 15 and 12 among the range fields.
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3089))
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' The array given to LayoutDefault here has cell 2 unset, as in offset 0. It
                ' already holds cells 282, 294 and 12 built on the texts this layout shares with
                ' offsets 8 and 9.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The saved title stretch holds four titles here, 65, 180, 738 and 749, the same
                ' as offset 0, because title 299 is not built.
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Text 1498760 replaces text 1456552 here, in footer 43 and in button 56 together.
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Grid 3170 is used only by this layout.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3170), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' With no footer 750, the saved footer stretch holds four footers, 41, 42, 737 and
                ' 746, matching the four saved titles.
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 43 follows title 748 onto text 1498760.
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Button 60 is built inside the saved stretch here, as in offsets 1 to 3, 8 and 9.
                ' This holds even though the layout otherwise resembles offset 0 in building no
                ' cell 2 and no 1478378 cells. The saved stretch therefore holds eight buttons.
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                state.RestorePage()
                ' With no button 57, this stretch holds six buttons, one fewer than every other
                ' layout.
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Button 116 is the first button after the column call in this layout. That
                ' position holds button 60 in offset 0 and button 57 in offsets 1 to 3, 8 and 9.
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                ' Button 56 takes text 1498760 with 3095, in line with title 748 and footer 43 of
                ' this layout.
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1498760), GetString(1514533), ConstantHashValue(3095), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 ends the branch. Offset 4 builds fourteen buttons, as offset 0 does,
                ' but with eight in the saved stretch and six after LayoutColumns rather than
                ' seven and seven.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 8 is offset 4's text set plus cell 2 and everything on text 1478378. Its cell
            ' 2 matches offset 1's except for last argument 1077. Cell 18 takes 3106/3101, cell
            ' 15's last argument is 1078, and the grid is 3090.
            Case 8
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                upperBound = ConstantHashValue(448)
                ReDim cells(upperBound)
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Cell 295 is built here as in offsets 0, 1 and 4. Of the layouts with text
                ' 1491780 in cell 282, only offset 9 drops it.
                cells(ConstantHashValue(295)) = state.FormatPlain(GetString(1393179))
                ' Only the fourth and fifth arguments (3106 and 3101) distinguish this cell 18
                ' from the other layouts' versions.
                cells(ConstantHashValue(18)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1393162), ConstantHashValue(0), ConstantHashValue(3106), ConstantHashValue(3101), "", ConstantHashValue(306))
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' With cell 282 on 1491780, offsets 4 and 8 agree on every plain and raw text
                ' cell. They differ in cell 18's arguments, in cell 2 (which only this layout of
                ' the two builds), in cell 15's last argument, in the grid, and in the 1478378
                ' cells.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1491780))
                ' This cell 2 has the same first argument and texts as offset 1's and differs only
                ' in last argument 1077.
                cells(ConstantHashValue(2)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1503156), GetString(1503132), ConstantHashValue(2759), ConstantHashValue(1077))
                ' Cell 15 keeps text 1450168 and takes last argument 1078.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1078))
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1491942))
                ' Cell 12 uses 1498260 and 1079 as in offset 4, and cells 6, 107 and 9 below keep
                ' text 1450168. Apart from cell 2, this layout's range fields here differ from
                ' offset 4's only in cell 15's last argument.
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1498260), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1079))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1450168), ConstantHashValue(1197), ConstantHashValue(3089))
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' LayoutDefault here receives an array that holds cell 2, which offset 4 never
                ' writes even though it shares this layout's text set.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 299 joins the saved stretch here, giving five saved titles against four in
                ' offset 4. Its footer 750 and button 57 follow in the later sections.
                cells(ConstantHashValue(299)) = state.MakeTitle(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Offsets 8 and 9 share grid 3090.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3090), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 750 keeps the saved footer stretch matched to the five saved titles.
                cells(ConstantHashValue(750)) = state.MakeFooter(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Button 60 closes the saved stretch, as in offsets 1 to 4 and 9.
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Button 57 appears here because this layout also builds title 299 and footer 750.
                cells(ConstantHashValue(57)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1478378), GetString(1501984), ConstantHashValue(3093), ConstantHashValue(223))
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                ' Button 56 uses text 1498760, second text 1514533 and fourth argument 3095, the
                ' same as in offsets 4 and 9. Offsets 0 to 3 use 1456552, 1458933 and 3114.
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1498760), GetString(1514533), ConstantHashValue(3095), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 ends the branch. Like offsets 1 to 3, this layout builds fifteen
                ' buttons: eight saved and seven after LayoutColumns.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))

            ' Offset 9 is offset 8 without cells 295 and 18, with these further changes. Cell 2
            ' matches offset 2's except for last argument 1083. Cell 15 uses third text 1499352
            ' and last argument 1116. Cells 6 and 107 use text 1537192, and cell 9 uses text
            ' 1493806 as in offset 3.
            Case 9
                Dim keyValue, libName, itemName, varName, listType, listItem, stepName As String
                sourceName = GetString(1405070)
                upperBound = ConstantHashValue(448)
                ReDim cells(upperBound)
                state.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), True)
                libName = GetString(1405792)
                itemName = GetString(1393080)
                keyValue = libName & GetString(1393076) & itemName
                cells(ConstantHashValue(1)) = state.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3078), state.LookupText(keyValue, ""), ConstantHashValue(116))
                cells(ConstantHashValue(164)) = state.FormatSpan(GetString(1393024), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(166)) = state.FormatSpan(GetString(1393206), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Cells 295 and 18 are skipped here as in offsets 2 and 3, so those slots stay
                ' Nothing.
                cells(ConstantHashValue(287)) = state.FormatPlain(GetString(1393268))
                cells(ConstantHashValue(296)) = state.FormatPlain(GetString(1393220))
                cells(ConstantHashValue(272)) = state.FormatPlain(GetString(1400062))
                cells(ConstantHashValue(25)) = state.BuildRangeButton(ConstantHashValue(3), GetString(1417746), GetString(1417842), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = state.BuildRangeButton(ConstantHashValue(4), GetString(1417847), GetString(1417838), ConstantHashValue(43), ConstantHashValue(2227))
                cells(ConstantHashValue(273)) = state.FormatPlain(GetString(1417805))
                varName = GetString(1417913)
                listType = GetString(1417978)
                listItem = GetString(1423674)
                stepName = GetString(1423257)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName
                ' Cells 518 and 152 and both range groups are the same as in offset 8. This
                ' layout's changes to offset 8 are confined to cells 295 and 18 and to range
                ' fields from cell 2 onward.
                cells(ConstantHashValue(518)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3079), ConstantHashValue(3080), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(8)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1415150), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1048))
                cells(ConstantHashValue(13)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(14)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(17)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(1049))
                cells(ConstantHashValue(519)) = state.BuildRangeButton(ConstantHashValue(88), GetString(1436394), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1051))
                cells(ConstantHashValue(71)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(1052))
                varName = GetString(1435076)
                listType = GetString(1435176)
                listItem = GetString(1427221)
                stepName = GetString(1427204)
                libName = GetString(1427315)
                keyValue = varName & GetString(1393076) & listType & GetString(1393076) & listItem & GetString(1393076) & stepName & GetString(1393076) & libName
                cells(ConstantHashValue(152)) = state.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1414721), ConstantHashValue(0), ConstantHashValue(3082), ConstantHashValue(3083), keyValue, ConstantHashValue(657))
                cells(ConstantHashValue(398)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1413203), GetString(1413136), ConstantHashValue(330), ConstantHashValue(3081))
                cells(ConstantHashValue(520)) = state.BuildRangeButton(ConstantHashValue(458), GetString(1436237), GetString(1413136), ConstantHashValue(330), ConstantHashValue(1050))
                cells(ConstantHashValue(521)) = state.BuildRangeButton(ConstantHashValue(644), GetString(1436326), GetString(1436402), ConstantHashValue(645), ConstantHashValue(3084))
                cells(ConstantHashValue(522)) = state.BuildRangeButton(ConstantHashValue(648), GetString(1434759), GetString(1434980), ConstantHashValue(649), ConstantHashValue(3085))
                cells(ConstantHashValue(7)) = state.BuildRangeButton(ConstantHashValue(887), GetString(1427348), GetString(1427454), ConstantHashValue(330), ConstantHashValue(3086))
                cells(ConstantHashValue(297)) = state.FormatPlain(GetString(1425461))
                ' Cell 282 keeps offset 8's text 1491780, and cells 294, 300 and 268 keep offset
                ' 8's texts too. Apart from dropping cell 295, this layout changes no plain or raw
                ' text cell relative to offset 8. It changes five range fields: 2, 15, 6, 107 and
                ' 9.
                cells(ConstantHashValue(282)) = state.FormatRaw(GetString(1491780))
                ' This cell 2 has the same first argument and texts as offset 2's and differs only
                ' in last argument 1083.
                cells(ConstantHashValue(2)) = state.BuildRangeButton(ConstantHashValue(1194), GetString(1499139), GetString(1499385), ConstantHashValue(2759), ConstantHashValue(1083))
                ' Cell 15 takes third text 1499352 as in offset 2, with last argument 1116. This
                ' layout pairs offset 2's cell 2 and cell 15 text with offset 3's cell 9 text.
                cells(ConstantHashValue(15)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1425586), GetString(1499352), ConstantHashValue(1197), ConstantHashValue(1116))
                cells(ConstantHashValue(294)) = state.FormatRaw(GetString(1491942))
                ' Cell 12 follows the offset 4 set, text 1498260 with 1079, even though cells 2
                ' and 15 follow offset 2.
                cells(ConstantHashValue(12)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1498260), GetString(1450168), ConstantHashValue(2761), ConstantHashValue(1079))
                cells(ConstantHashValue(300)) = state.FormatRaw(GetString(1450201))
                ' Text 1537192 appears only in this layout, for cells 6 and 107 together.
                cells(ConstantHashValue(6)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450302), GetString(1537192), ConstantHashValue(1197), ConstantHashValue(3088))
                cells(ConstantHashValue(107)) = state.BuildRangeButton(ConstantHashValue(203), GetString(1450271), GetString(1537192), ConstantHashValue(1197), ConstantHashValue(1075))
                cells(ConstantHashValue(268)) = state.FormatRaw(GetString(1458024))
                ' Cell 9 takes text 1493806 as in offset 3, while cells 6 and 107 take 1537192
                ' rather than offset 3's 1493821. Cell 9's third text therefore differs from that
                ' of cells 6 and 107, as it also does in offset 3.
                cells(ConstantHashValue(9)) = state.BuildRangeButton(ConstantHashValue(1326), GetString(1457998), GetString(1493806), ConstantHashValue(1197), ConstantHashValue(3089))
                state.SetSpacing(ConstantHashValue(245), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = state.FormatPlain(GetString(1458083))
                cells(ConstantHashValue(3)) = state.BuildLabelTextBasic(GetString(1456372), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantHashValue(28))
                state.BeginGroup()
                cells(ConstantHashValue(28)) = state.BuildSeparator()
                state.EndGroup()
                ' LayoutDefault here sees slots 295 and 18 unset, as in offsets 2 and 3. This is
                ' the only LayoutDefault call in any layout that receives cells 6 and 107 built on
                ' text 1537192.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, state)
                cells(ConstantHashValue(11)) = state.BuildLabelA()
                cells(ConstantHashValue(98)) = state.BuildLabelC()
                cells(ConstantHashValue(448)) = state.FormatDefault()
                cells(ConstantHashValue(27)) = state.BuildLabelB()
                cells(ConstantHashValue(136)) = state.TextHeadingC()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(65)) = state.MakeTitle(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(180)) = state.MakeTitle(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(299)) = state.MakeTitle(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(738)) = state.MakeTitle(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(749)) = state.MakeTitle(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(472)) = state.MakeTitle(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(72)) = state.MakeTitle(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(748)) = state.MakeTitle(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(264)) = state.MakeTitle(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(654)) = state.MakeTitle(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = state.FormatPlain(GetString(1456523))
                cells(ConstantHashValue(48)) = state.BuildFullButtonHeight(ConstantHashValue(12), GetString(1456592), GetString(1456697), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' This is the same grid as offset 8.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(3090), cells, state, ConstantHashValue(85), ConstantHashValue(1))
                state.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                cells(ConstantHashValue(278)) = state.TextHeadingE()
                state.SavePage()
                state.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = state.MakeFooter(GetString(1417746), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(42)) = state.MakeFooter(GetString(1417847), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 750 is built here as in offsets 1 to 3 and 8, so the saved footer stretch
                ' holds five footers.
                cells(ConstantHashValue(750)) = state.MakeFooter(GetString(1478378), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(737)) = state.MakeFooter(GetString(1456474), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(746)) = state.MakeFooter(GetString(1456478), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(708), ConstantHashValue(309), ConstantHashValue(206))
                cells(ConstantHashValue(474)) = state.MakeFooter(GetString(1456466), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(657)) = state.MakeFooter(GetString(1456452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(43)) = state.MakeFooter(GetString(1498760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(301)) = state.MakeFooter(GetString(1456547), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(745)) = state.MakeFooter(GetString(1456543), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = state.FormatPlain(GetString(1456812))
                state.SavePage()
                state.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456839), GetString(1456930), ConstantHashValue(3091), ConstantHashValue(223))
                cells(ConstantHashValue(194)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1455135), GetString(1454212), ConstantHashValue(1023), ConstantHashValue(223))
                cells(ConstantHashValue(55)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454414), GetString(1454553), ConstantHashValue(558), ConstantHashValue(223))
                cells(ConstantHashValue(51)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1454556), GetString(1459913), ConstantHashValue(561), ConstantHashValue(223))
                cells(ConstantHashValue(563)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1460000), GetString(1459994), ConstantHashValue(703), ConstantHashValue(223))
                cells(ConstantHashValue(658)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1458653), GetString(1458646), ConstantHashValue(3092), ConstantHashValue(223))
                cells(ConstantHashValue(115)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417847), GetString(1458699), ConstantHashValue(225), ConstantHashValue(223))
                ' Button 60 ends the saved stretch, giving eight buttons under SetMargins(89,
                ' 309).
                cells(ConstantHashValue(60)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1417746), GetString(1393268), ConstantHashValue(224), ConstantHashValue(223))
                state.RestorePage()
                state.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                ' Button 57 uses text 1478378, second text 1501984 and fourth argument 3093, the
                ' same in every layout that builds it.
                cells(ConstantHashValue(57)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1478378), GetString(1501984), ConstantHashValue(3093), ConstantHashValue(223))
                cells(ConstantHashValue(116)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456474), GetString(1458845), ConstantHashValue(3094), ConstantHashValue(223))
                ' Button 56 takes the offset 4 set, 1498760, 1514533 and 3095, while cells 2 and
                ' 15 follow offset 2. The two kinds of change are independent in this code.
                cells(ConstantHashValue(56)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1498760), GetString(1514533), ConstantHashValue(3095), ConstantHashValue(223))
                cells(ConstantHashValue(59)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456547), GetString(1458908), ConstantHashValue(3096), ConstantHashValue(223))
                cells(ConstantHashValue(54)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456543), GetString(1459069), ConstantHashValue(3097), ConstantHashValue(223))
                cells(ConstantHashValue(117)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1456478), GetString(1459048), ConstantHashValue(3098), ConstantHashValue(223))
                ' Button 58 is the last write of the branch. Control then leaves the Select, which
                ' is also where an offset matching no Case arrives without any write.
                cells(ConstantHashValue(58)) = state.BuildButtonBasic(ConstantHashValue(7), GetString(1459171), GetString(1459174), ConstantHashValue(3099), ConstantHashValue(223))
        End Select
    End Sub
End Module
