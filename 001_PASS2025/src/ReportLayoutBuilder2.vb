Imports PASS_2025.Enums

''' <summary>
''' Builds the string array of panel items for one of ten layouts, chosen by layoutId. Each layout
''' is straight-line code: every slot of items gets the string a builder on panel returns. The calls
''' on panel that return nothing can only matter through the state they leave for later builders, so
''' statement order matters as much as the argument values. Slot keys don't mean the same thing in
''' every Case.
''' </summary>
Friend Module ReportLayoutBuilder2
    ''' <summary>
    ''' groupName, upperBound and items are outputs: a matching Case overwrites all three, and a
    ''' layoutId that matches no Case leaves them as passed in. panel is shared builder state that
    ''' every call below reads or changes. Nothing rolls back on failure, so an exception partway
    ''' leaves the outputs already written and the panel calls already made in place.
    ''' </summary>
    Public Sub BuildLayout(ByRef layoutId As Integer, ByRef groupName As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' Case 0 is the only Case that reads pageHeight. It passes the value to
        ' SetPageVisibilityOffset as the second argument and to the slot-ConstantHashValue(8)
        ' button as the seventh. In every other Case it keeps the Integer default of zero and is
        ' never passed anywhere, so a change to it affects only Case 0.
        Dim pageHeight As Integer
        ' part1 to part6 and joined are scratch values reused across the joins. Each join below
        ' reads only parts assigned just before it, so a leftover from an earlier join in the same
        ' Case is never picked up.
        Dim part1, part2, part3, part4, part5, part6, joined, captionText As String
        ' Case 0 is the only Case that uses these. It fetches all eight in a row and joins them in
        ' numeric order into the key text. Cases 1 to 9 never assign or read them, so they stay
        ' Nothing there.
        Dim keyPart1, keyPart2, keyPart3, keyPart4, keyPart5, keyPart6, keyPart7, keyPart8 As String
        ' Declared without New and set field by field. Tint5 and Tint6 on panelStyle, and Tint3
        ' and Tint4 on gridStyle, are the only fields this method sets. Every other field reaches
        ' the layout helpers unchanged from its initial value. These are ordinary locals, so
        ' nothing carries over from one call to the next.
        Dim panelStyle, gridStyle As PanelLayoutHelper.StyleMetrics
        ' Only Case 0 sets and reads these seven, between LayoutPanelC and the end of its
        ' three-column button block. Each holds one ConstantHashValue result, so changing one
        ' assignment changes every call that reads that local in the same step. The other Cases
        ' pass the same kinds of argument inline.
        Dim topMargin, columnWidth, leftMargin, secondSpan, firstSpan, firstColumn, secondColumn As Integer
        ' The Case labels are offsets 0 to 9 from the ConstantHashValue(1150) base. There is no
        ' Case Else, so any other offset does nothing: the outputs keep their incoming values and
        ' panel isn't touched. Unless integer overflow checks are switched off, a layoutId near
        ' the Integer limits can make this subtraction throw OverflowException instead of falling
        ' through.
        Select Case layoutId - ConstantTable2.ConstantHashValue(1150)
            ' Case 0 has the longest layout. It runs: caption, option fields, a two-column title
            ' block, LayoutPanelC, a footer block, and a three-column button block whose positions
            ' come from the locals set further down.
            Case 0
                ' Cases 0 to 5 share this group text; Cases 6 to 9 use GetText(936093).
                groupName = StringTable.GetText(745778)
                ' upperBound is the top index for ReDim and also the key of the FormatDefault slot
                ' further down. Change both together, or that slot falls out of range or the top
                ' of the array is left empty.
                upperBound = ConstantTable2.ConstantHashValue(158)
                ' ReDim without Preserve discards whatever items held before and makes upperBound
                ' + 1 slots, 0 through upperBound; an upperBound of 10 gives 11 slots. Slots this
                ' Case never writes stay Nothing for the caller. A write with a key past
                ' upperBound throws IndexOutOfRangeException, and every slot written after that
                ' point is lost.
                ReDim items(upperBound)
                ' Kept in a local because the same value goes to the page setup here and to the
                ' slot-ConstantHashValue(8) button later. Both stay in step only if this one value
                ' is used.
                pageHeight = ConstantTable2.ConstantHashValue(278)
                ' This is the first call on panel in this Case, ahead of every builder. Every Case
                ' opens this way, with SetPageVisibility or SetPageVisibilityOffset before any
                ' item.
                panel.SetPageVisibilityOffset(ConstantTable2.ConstantHashValue(507), pageHeight, ConstantTable2.ConstantHashValue(0), True)
                ' Case 0 assigns only part1 to part3. part4 to part6 hold Nothing for the whole of
                ' this Case. Cases 3 and 9 build the same three-part caption shape from their own
                ' text ids, and Case 0 is the only one that fetches part2 before part1.
                part2 = StringTable.GetText(737481)
                ' part1 is fetched second but is still the first text of the caption. Nothing
                ' between these fetches and the join touches the parts, so moving the three lines
                ' among themselves changes nothing.
                part1 = StringTable.GetText(737540)
                ' part3 is the last of the three parts. Adding a fourth would mean another GetText
                ' call and another separator in the join below. The caption goes straight into
                ' FormatCellWithValue, so there is no later place to append to it.
                part3 = StringTable.GetText(814597)
                ' Only the Concat order counts, not the order the parts were fetched in, so part1
                ' still comes first. The same separator text, GetText(814696), goes between each
                ' pair, so three parts give two separators: part1 S part2 S part3. String.Concat
                ' treats a Nothing part as empty, so a missing text shortens the caption instead
                ' of throwing.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3)
                ' Slot ConstantHashValue(1) holds the caption cell in every Case. ResolveCaption
                ' is applied to the joined text before the cell is formatted, and an empty second
                ' argument is passed each time.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2452), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(306))
                ' The two subtitles differ only in text and in the third argument,
                ' ConstantHashValue(161) versus 68. Cases 2, 3 and 6 to 9 repeat this pairing in
                ' slots 164 and 166 rather than 147 and 110.
                items(ConstantTable2.ConstantHashValue(147)) = panel.FormatSubtitle(StringTable.GetText(814703), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Both subtitles here pass ConstantHashValue(451) as the second argument and 0 and
                ' 1 as the last two. Later Cases keep the 161/68 pairing but change the second
                ' argument: 667 in Case 2, 155 in Cases 3 and 9, and 2536 in Cases 6 to 8. Case 1
                ' builds a single subtitle with 451 and 8.
                items(ConstantTable2.ConstantHashValue(110)) = panel.FormatSubtitle(StringTable.GetText(811166), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The same heading text, GetText(811143), comes just before the typed button built
                ' from 738857 in Cases 0, 2 and 3, at slots 137, 295 and 282. Case 9 also writes
                ' it to slot 282 but follows it with its slot-105 button. Cases 4 and 5 use key
                ' ConstantHashValue(137) for TextHeadingC.
                items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetText(811143))
                ' CType from Integer to an enum doesn't check that the value is a defined member.
                ' A ConstantHashValue with no matching _ButtonType member still converts and
                ' reaches the builder as it is. The same holds for every _RangeType and
                ' _ToolButton conversion in this method.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(738857), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(910), ConstantTable2.ConstantHashValue(1892), "", ConstantTable2.ConstantHashValue(137))
                ' Cases 2, 3 and 9 reuse GetText(738833) and 738839 for this pair of headings, at
                ' slots 23 and 272 instead of 328 and 138. Case 2 alone puts a third heading,
                ' 825771, between them. In Case 4, slot 328 holds a different heading, 905198.
                items(ConstantTable2.ConstantHashValue(328)) = panel.FormatPlain(StringTable.GetText(738833))
                ' The two headings come one after the other with nothing between them, and the
                ' type-3/type-4 range pair follows right after. Cases 2, 3 and 9 keep the same
                ' order. Slot ConstantHashValue(138) holds this heading only in Case 0; Cases 4
                ' and 5 put their FormatPlain(825426) heading at 138.
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(738839))
                ' This pair of range fields, with types 3 and 4, recurs in Cases 2, 3 and 9. Case
                ' 2 changes the first field's second text and Case 9 changes the second's. They
                ' are copies, so editing one doesn't change the others.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(738916), StringTable.GetText(739047), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' This field's label, 739036, and the first field's label, 738916, are both
                ' fetched again later in this Case: for the titles at slots 34 and 35, the footers
                ' at 45 and 340, and the first texts of the buttons at 51 and 55. Each is a
                ' separate GetText call, so editing a label here leaves those copies as they are.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(739036), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' All ten Cases use GetText(737501) as a plain heading: slot 329 here, slot 14 in
                ' Cases 4 and 5, and slot 273 in the other seven. What follows it differs from
                ' Case to Case. Here it heads the fields at slots 4, 7 and 16.
                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(737501))
                ' ConstantHashValue(330) as fourth argument recurs on most range fields in the
                ' option runs of Cases 2, 3 and 6 to 9. Those fields pass second text 829810 or,
                ' in Cases 8 and 9, a replacement text. _RangeType 120 is used again only in Cases
                ' 4 and 5, at slot 6, with other texts and numbers.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetText(831427), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(2453))
                ' Case 0 mixes FormatRaw headings (slots 82, 338 and 631) with FormatPlain ones
                ' (137, 328, 138, 329, 303 and 335). The builder is fixed line by line, not per
                ' Case. A heading copied from another Case should keep the builder it used there.
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatRaw(StringTable.GetText(829793))
                ' The fields at slots 7 and 16 pass ConstantHashValue(474) as fourth argument, as
                ' does the BuildButtonWithHeight at slot 108 further down. All three also pass
                ' 767724 as second text. Only their types, labels and last values differ.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(687), _RangeType), StringTable.GetText(829786), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2454))
                ' Here slot 16 holds a range field. Cases 1, 3, 4, 5 and 9 write their separator
                ' to slot 16 and pass that key to BuildLabelForIndex. Keys are chosen per Case: a
                ' field copied into one of those Cases at slot 16 would overwrite the separator or
                ' be overwritten by it.
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(505), _RangeType), StringTable.GetText(829989), StringTable.GetText(826641), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2455))
                ' GetText(826643) is reused as a heading in Case 2 at slot 282 and in Case 3 at
                ' slot 304. Here it is at slot 303, directly before the FormatRaw heading at 338,
                ' with no item between the two.
                items(ConstantTable2.ConstantHashValue(303)) = panel.FormatPlain(StringTable.GetText(826643))
                ' This FormatRaw heading comes right before the tool button at slot 674. No other
                ' item in Case 0 sits under a _ToolButton type, and the key ConstantHashValue(674)
                ' is written nowhere else in the method.
                items(ConstantTable2.ConstantHashValue(338)) = panel.FormatRaw(StringTable.GetText(826639))
                ' Takes a _ToolButton rather than a _ButtonType.
                items(ConstantTable2.ConstantHashValue(674)) = panel.BuildToolButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ToolButton), ConstantTable2.ConstantHashValue(494))
                ' The eight key parts are fetched in the order they are joined, keyPart1 to
                ' keyPart8. Each is its own GetText lookup, so the key text changes whenever any
                ' one of the eight ids changes. None of the parts is used anywhere else in the
                ' method.
                keyPart1 = StringTable.GetText(745945)
                ' keyPart2 goes straight after keyPart1 in the Concat below, with no separator
                ' text in between.
                keyPart2 = StringTable.GetText(746046)
                ' keyPart3 is the third of eight parts. No part is reused, so removing one line
                ' means removing its name from the Concat as well.
                keyPart3 = StringTable.GetText(746096)
                ' keyPart4 to keyPart8 come from different text ids from the first three, but the
                ' join below treats all eight parts the same way.
                keyPart4 = StringTable.GetText(738511)
                ' keyPart5 is the fifth part of the key text.
                keyPart5 = StringTable.GetText(738566)
                ' keyPart6 is the sixth part of the key text.
                keyPart6 = StringTable.GetText(788476)
                ' keyPart7 is the seventh part of the key text.
                keyPart7 = StringTable.GetText(814577)
                ' keyPart8 is the last part. The Concat below lists exactly these eight names, so
                ' adding a ninth part means declaring another local as well.
                keyPart8 = StringTable.GetText(814550)
                ' The eight key parts are joined with no separator, unlike the captions. The
                ' result goes through ResolveCaption and is then handed to the
                ' slot-ConstantHashValue(8) button.
                joined = panel.ResolveCaption(String.Concat(keyPart1, keyPart2, keyPart3, keyPart4, keyPart5, keyPart6, keyPart7, keyPart8), "")
                ' joined was consumed by the caption cell above before this reassignment, so here
                ' it holds only the resolved key text.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(814634), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2456), ConstantTable2.ConstantHashValue(2457), joined, pageHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' From here to slot 213 the fields are grouped by _RangeType. Four of type 149
                ' (slots 107, 9, 248, 251) and two of type 309 (112, 10) share fourth argument
                ' ConstantHashValue(192). Two of type 92 (2, 12) share 332, and the type-499 field
                ' at 113 uses 185. The values 2458 to 2477 each appear once in these lines, in
                ' line order, except 2460, which both the slot-19 and the slot-214 buttons pass.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(814616), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2458))
                ' From here down, each range field is followed by a BuildTypedButtonHeight that
                ' reuses the field's label text: 737678, then 766088, 805219, 831229 and 756535.
                ' Change a label in the field and in its partner button together.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(737678), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2459))
                ' Every BuildTypedButtonHeight in this Case ends with ConstantHashValue(137).
                items(ConstantTable2.ConstantHashValue(19)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(737678), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2460), ConstantTable2.ConstantHashValue(2461), "", ConstantTable2.ConstantHashValue(137))
                ' The slot-248 field has no partner button. The same is true of the fields at
                ' slots 107 and 112, and all three pass 767724 as second text. The fields that do
                ' have partners pass other second texts: 737829, 805300, 831389 or 809300.
                items(ConstantTable2.ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(737817), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2462))
                ' This field is partnered with the slot-214 button just below. It is built like
                ' the slot-9 field: same type, same second text 737829 and same fourth argument
                ' 192. Their buttons share 0 and 2460 as well. The two pairs differ only in their
                ' labels and in the values 2459/2463 and 2461/2464.
                items(ConstantTable2.ConstantHashValue(251)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(766088), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2463))
                ' This button reuses 766088, the label of the field above, and passes "" as its
                ' sixth argument, as every button in this run does. ConstantHashValue(2460) is the
                ' one fourth argument here that another button also uses.
                items(ConstantTable2.ConstantHashValue(214)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(766088), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2460), ConstantTable2.ConstantHashValue(2464), "", ConstantTable2.ConstantHashValue(137))
                ' The first type-309 field. In Case 1, slot ConstantHashValue(112) holds a title,
                ' and in Cases 6 to 8 a typed button. The key alone doesn't tell a reader of items
                ' which kind of item is in the slot.
                items(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), _RangeType), StringTable.GetText(766327), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2465))
                ' The second type-309 field, partnered with the slot-21 button. Its second text,
                ' 805300, is also the second text of Case 3's slot-80 field.
                items(ConstantTable2.ConstantHashValue(10)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), _RangeType), StringTable.GetText(805219), StringTable.GetText(805300), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2466))
                ' This partner button is the only one in the run whose fourth argument is
                ' ConstantHashValue(2467). Its label repeats 805219 from the field above.
                items(ConstantTable2.ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(805219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2467), ConstantTable2.ConstantHashValue(2468), "", ConstantTable2.ConstantHashValue(137))
                ' The two type-92 fields pass ConstantHashValue(332) as fourth argument. This one
                ' has no partner. Its second text, 809300, is also the second text of the type-499
                ' field at slot 113.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(805288), StringTable.GetText(809300), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2469))
                ' The second type-92 field, partnered with the slot-22 button. Its second text,
                ' 831389, is used nowhere else in the method.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(831229), StringTable.GetText(831389), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2470))
                ' Partner of the slot-12 field. ConstantHashValue(2471) and 2472 appear only on
                ' this line.
                items(ConstantTable2.ConstantHashValue(22)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(831229), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2471), ConstantTable2.ConstantHashValue(2472), "", ConstantTable2.ConstantHashValue(137))
                ' This is the only field in the method with _RangeType 499, and
                ' ConstantHashValue(185) appears nowhere else. It shares 809300 with the slot-2
                ' field, and the slot-20 button is its partner.
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), _RangeType), StringTable.GetText(756535), StringTable.GetText(809300), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(2473))
                ' The last partner button of the run. Like all the others it passes "" as the
                ' sixth argument and ConstantHashValue(137) as the last one.
                items(ConstantTable2.ConstantHashValue(20)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(756535), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2474), ConstantTable2.ConstantHashValue(2475), "", ConstantTable2.ConstantHashValue(137))
                ' BuildButtonWithHeight is called only on this line in the whole method. It takes
                ' a _ButtonType and two texts, then 474 and 2476, and ends with the same
                ' ConstantHashValue(137) as the partner buttons above. 474 also links it to the
                ' slot-7 and slot-16 fields.
                items(ConstantTable2.ConstantHashValue(108)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(756508), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2476), ConstantTable2.ConstantHashValue(137))
                ' This FormatRaw heading comes right before the last field of the run, at slot
                ' 213. Its key, ConstantHashValue(631), is written nowhere else in the method.
                items(ConstantTable2.ConstantHashValue(631)) = panel.FormatRaw(StringTable.GetText(781648))
                ' This is the only field with _RangeType 816 or fourth argument
                ' ConstantHashValue(927). It is the last item before SetPadding. An option field
                ' added after it but before SetPadding stays on the same side of the padding
                ' change as the rest of the run.
                items(ConstantTable2.ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(816), _RangeType), StringTable.GetText(778255), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(927), ConstantTable2.ConstantHashValue(2477))
                ' SetPadding returns nothing, so it can only affect the builders after it. Moving
                ' an item across this line changes whether this call applies to it.
                panel.SetPadding(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                ' This heading and the label after it open the closing block in every Case, with
                ' the same text ids and arguments each time.
                items(ConstantTable2.ConstantHashValue(335)) = panel.FormatPlain(StringTable.GetText(772528))
                ' All ten Cases write this label to slot ConstantHashValue(3), and no other line
                ' writes that slot. Slots 1, 27, 30, 48, 64 and 98 are likewise filled with the
                ' same kind of item in every Case.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex gets the key of the slot the separator is written to just
                ' below, ConstantHashValue(109) here. The two must use the same key. Each Case
                ' pairs them this way with its own key: 16 or 28 in the other Cases.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' Every BeginGroup in this method has exactly one builder call before its
                ' EndGroup. Keep the pair balanced when adding items near it.
                panel.BeginGroup()
                ' Only in Case 0 does slot ConstantHashValue(109) hold the separator. In Cases 2,
                ' 3 and 6 to 9 the same key holds a MakeTitle. Cases 1, 3, 4, 5 and 9 put the
                ' separator at 16, and Cases 2, 6, 7 and 8 put it at 28.
                items(ConstantTable2.ConstantHashValue(109)) = panel.BuildSeparator()
                ' EndGroup closes the group straight after the separator. LabelA and the rest of
                ' the closing slots are built outside it.
                panel.EndGroup()
                ' LabelA, LabelC, FormatDefault, LabelB and TextHeadingC follow the separator
                ' group in this order in every Case. Only the LabelA, FormatDefault and
                ' TextHeadingC keys change between Cases; LabelC uses 98 and LabelB uses 27
                ' throughout.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                ' LabelC is the only one of the five closing items with no call between it and
                ' LabelA in every Case. Its key, 98, is the same throughout.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Same ConstantHashValue argument that gave upperBound, so this fills the last
                ' slot of the array. If upperBound changes, this key has to change with it or the
                ' write goes out of range.
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                ' LabelB comes after FormatDefault in every Case. Its slot, 27, doesn't move.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' Only Case 0 writes TextHeadingC to slot 336. Cases 1, 2 and 6 to 8 use 136,
                ' Cases 4 and 5 use 137, and Cases 3 and 9 use 307.
                items(ConstantTable2.ConstantHashValue(336)) = panel.TextHeadingC()
                ' Title block call sequence: SavePage, SetMargins, the first-column titles, then
                ' BackupPage(True), RestorePage and LayoutColumns before the second column.
                ' RestoreBackup(True) closes the block after the last title.
                panel.SavePage()
                ' The footer block below calls SetMargins with the same two values,
                ' ConstantHashValue(149) and topMargin, which holds 206. Change both calls
                ' together to keep them equal. The LayoutColumns call for this block's second
                ' column passes the same 206 as its third argument. Every LayoutColumns call in
                ' the method repeats, as its third argument, the second argument of the SetMargins
                ' that opened its block.
                panel.SetMargins(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                ' MakeTitle and MakeFooter differ only in the fourth argument: titles pass
                ' ConstantHashValue(211) and footers pass 219. The second argument is
                ' ConstantHashValue(15) for most titles; a few pass 1, 2, 8 or 12 instead.
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeTitle(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The first column holds titles at slots 34, 35, 36, 40 and 37. The keys are not
                ' in line order. Where a title appears depends on where its line falls among the
                ' page calls.
                items(ConstantTable2.ConstantHashValue(35)) = panel.MakeTitle(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the only Case 0 title whose second argument is ConstantHashValue(1)
                ' rather than 15. Its text, 826697, is used by no footer or button in this Case.
                items(ConstantTable2.ConstantHashValue(36)) = panel.MakeTitle(StringTable.GetText(826697), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 826691 is fetched again for the footer at slot 209. This title and that
                ' footer are the only two Case 0 items built from it.
                items(ConstantTable2.ConstantHashValue(40)) = panel.MakeTitle(StringTable.GetText(826691), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 826807 is also the text of the footer at slot 44 and the first text of the
                ' slot-54 button, which is the first button of the button block's second column.
                ' This is the last title before BackupPage(True).
                items(ConstantTable2.ConstantHashValue(37)) = panel.MakeTitle(StringTable.GetText(826807), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' BackupPage(True) and RestorePage sit back to back with nothing between them. The
                ' pair has to stay ahead of LayoutColumns and the second-column titles.
                panel.BackupPage(True)
                ' Case 0 calls SavePage three times and RestorePage three times, but they don't
                ' pair up in line order. The footer block's SavePage has no RestorePage of its
                ' own, and the button block has two. BackupPage(True) is used only in Case 0,
                ' twice, and RestoreBackup(True) only once.
                panel.RestorePage()
                ' The first argument is the same ConstantHashValue(507) given to
                ' SetPageVisibilityOffset at the top, and later held in firstColumn.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' This is the first title of the second column. Its text, 827100, and the next
                ' one, 827083, both come back as footer texts. 827241, at slot 309, does not.
                items(ConstantTable2.ConstantHashValue(39)) = panel.MakeTitle(StringTable.GetText(827100), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(190) holds this title only in Case 0. Its text, 827083,
                ' is also fetched for the footer at slot 47.
                items(ConstantTable2.ConstantHashValue(190)) = panel.MakeTitle(StringTable.GetText(827083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 827241 is used only here in the method, so this title has no footer and no
                ' button.
                items(ConstantTable2.ConstantHashValue(309)) = panel.MakeTitle(StringTable.GetText(827241), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 0 uses text 827067 three times: this title, the footer at slot 524, and the
                ' first text of the slot-238 button.
                items(ConstantTable2.ConstantHashValue(38)) = panel.MakeTitle(StringTable.GetText(827067), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the last title before RestoreBackup(True). Its text, 826907, comes back
                ' only as the first text of the slot-233 button, the last button of the second
                ' column. No footer uses it.
                items(ConstantTable2.ConstantHashValue(523)) = panel.MakeTitle(StringTable.GetText(826907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Closes the BackupPage(True) opened before the second column. A title moved below
                ' this line is built after the restore.
                panel.RestoreBackup(True)
                ' The slot for this closing heading differs between Cases: 81 here, 307 in Cases
                ' 1, 2 and 6 to 8, 138 in Cases 4 and 5, and 295 in Cases 3 and 9.
                items(ConstantTable2.ConstantHashValue(81)) = panel.FormatPlain(StringTable.GetText(825426))
                ' This button and the FormatPlain(825426) line just before it end the title block
                ' in every Case. Cases 1, 4 and 5 build it with BuildSpacedButtonSimple, which
                ' takes 825649 as its first text and "" as its second.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only Tint6 and Tint5 are set before the call.
                panelStyle.Tint6 = ConstantTable2.ConstantHashValue(204)
                ' panelStyle is read only by the LayoutPanelC call below. No other Case touches
                ' it. Both fields are plain writes made before that single read, so their order
                ' doesn't matter.
                panelStyle.Tint5 = ConstantTable2.ConstantHashValue(18)
                ' LayoutPanelC sees only the items written above. Any slot assigned after this
                ' call is not in the array while it runs. Its last argument is the same
                ' ConstantHashValue(158) that gave upperBound.
                PanelLayoutHelper.LayoutPanelC(ConstantTable2.ConstantHashValue(2478), panelStyle, items, panel, ConstantTable2.ConstantHashValue(158))
                ' SetMarginsOffset is called only here in the whole method. It runs straight after
                ' LayoutPanelC and before any of the shared locals are set. Its third argument,
                ' ConstantHashValue(0), is the value the opening SetPageVisibilityOffset passes in
                ' the same position.
                panel.SetMarginsOffset(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
                ' These locals hold the values the later blocks share. leftMargin and columnWidth
                ' go to the button block's SetMargins. firstColumn and firstSpan go to one
                ' LayoutColumns call, secondColumn and secondSpan to the other. columnWidth goes
                ' to all three calls, so that width is set in one place.
                topMargin = ConstantTable2.ConstantHashValue(206)
                ' columnWidth takes the one value that the button block's SetMargins and both of
                ' its LayoutColumns calls use in the same argument position. That keeps every
                ' LayoutColumns third argument equal to the second argument of SetMargins, as
                ' elsewhere in the method.
                columnWidth = ConstantTable2.ConstantHashValue(339)
                ' leftMargin is read only by the button block's SetMargins. The title and footer
                ' blocks pass ConstantHashValue(149) in that place.
                leftMargin = ConstantTable2.ConstantHashValue(90)
                ' secondSpan is used only by the third column's LayoutColumns. The second column
                ' uses firstSpan.
                secondSpan = ConstantTable2.ConstantHashValue(89)
                ' Only the value in firstColumn is shared with the title block's LayoutColumns,
                ' which passes 146 and 206 after it. firstSpan and columnWidth hold other
                ' constants, so the button block's second column gets different second and third
                ' arguments from the title block's.
                firstSpan = ConstantTable2.ConstantHashValue(118)
                ' The same ConstantHashValue(507) argument as the page setup and the title block's
                ' LayoutColumns.
                firstColumn = ConstantTable2.ConstantHashValue(507)
                ' secondColumn is used only for the third column. It is the one column argument in
                ' Case 0 that differs from ConstantHashValue(507).
                secondColumn = ConstantTable2.ConstantHashValue(691)
                ' The footer block opens with SavePage and SetMargins, as the title block does.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' TextHeadingE at slot 64 is written before this SavePage, so it comes ahead of
                ' the margin call below. No RestorePage or BackupPage follows in the footer block;
                ' the next page call is the button block's own SavePage.
                panel.SavePage()
                ' This repeats the title block's margins: ConstantHashValue(149) and topMargin,
                ' which holds 206.
                panel.SetMargins(ConstantTable2.ConstantHashValue(149), topMargin)
                ' Footer texts reuse many title text ids, but each is fetched again here. Changing
                ' the text id of a title doesn't change its footer, and the two lists don't line
                ' up one to one.
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer at slot 340 reuses 739036, the label of the type-4 range field and of
                ' the slot-35 title. It is fetched again here.
                items(ConstantTable2.ConstantHashValue(340)) = panel.MakeFooter(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 825908 is not one of this Case's title texts. It is shared with the first text
                ' of the slot-261 button in the button block.
                items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetText(825908), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 826691 matches the title at slot 40. The footer list leaves out 826697, so this
                ' footer follows the 825908 footer rather than one for the slot-36 title.
                items(ConstantTable2.ConstantHashValue(209)) = panel.MakeFooter(StringTable.GetText(826691), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This footer and the one after it carry the texts of the first two second-column
                ' titles, 827100 and 827083.
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeFooter(StringTable.GetText(827100), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer at slot 47 matches the title at slot 190.
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetText(827083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 827067 is the third use of this text in Case 0, after the slot-38 title and
                ' before the slot-238 button.
                items(ConstantTable2.ConstantHashValue(524)) = panel.MakeFooter(StringTable.GetText(827067), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 827234 appears only here in Case 0. Three title texts, 826697, 827241 and
                ' 826907, have no footer, so there are nine footers against ten titles.
                items(ConstantTable2.ConstantHashValue(46)) = panel.MakeFooter(StringTable.GetText(827234), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This last footer carries 826807, which the slot-37 title and the slot-54 button
                ' also use.
                items(ConstantTable2.ConstantHashValue(44)) = panel.MakeFooter(StringTable.GetText(826807), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 0's heading before the button block is GetText(827218) at slot 339. Every
                ' other Case uses GetText(824099) at slot 121 in this place.
                items(ConstantTable2.ConstantHashValue(339)) = panel.FormatPlain(StringTable.GetText(827218))
                ' Button block call sequence: SavePage, then SetMargins for the first column. The
                ' second column opens with BackupPage(True), RestorePage and LayoutColumns; the
                ' third opens with RestorePage and LayoutColumns only.
                panel.SavePage()
                ' leftMargin and columnWidth are set above from ConstantHashValue(90) and 339.
                ' They replace the 149/206 pair the title and footer blocks use.
                panel.SetMargins(leftMargin, columnWidth)
                ' Every BuildButtonBasic in this Case ends with ConstantHashValue(342). Cases 1, 4
                ' and 5 pass ConstantHashValue(223) in that place.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825625), StringTable.GetText(825616), ConstantTable2.ConstantHashValue(2479), ConstantTable2.ConstantHashValue(342))
                ' The first text, 738916, is the label of the slot-25 range field and of the first
                ' title and footer, so this button repeats that label. The fourth arguments in
                ' this column, 2479, 224, 225, 343, 345, 511 and 512, each appear only once in
                ' Case 0.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(738916), StringTable.GetText(825771), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
                ' This button's first text, 739036, is the type-4 field's label. Its second text
                ' is 825761, where the slot-51 button passes 825771.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(739036), StringTable.GetText(825761), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
                ' The text pair 825916 and 825919 also builds a button in Case 1 (slot 58, with
                ' the same ConstantHashValue(343)) and in Cases 4 and 5 (slot 58, with 2527). Here
                ' it is at slot 115.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825916), StringTable.GetText(825919), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
                ' The first text, 825908, is the text of the slot-220 footer. This is the only
                ' button in the first column whose first text matches a footer that no title
                ' shares.
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825908), StringTable.GetText(826021), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(342))
                ' Texts 826014 and 824748 appear only on this line in the method.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826014), StringTable.GetText(824748), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
                ' This is the last of the seven first-column buttons. Texts 826989 and 826983
                ' appear only on this line.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826989), StringTable.GetText(826983), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
                ' BackupPage(True) is used only in Case 0. Here, as in the title block, it comes
                ' straight before RestorePage with nothing between them.
                panel.BackupPage(True)
                ' This RestorePage and the one before the third column are the two RestorePage
                ' calls of the button block. The third column has no BackupPage before its own.
                panel.RestorePage()
                ' A button belongs to a column by where its line falls among these calls, not by
                ' its slot key. Moving a line past a RestorePage moves the button to another
                ' column.
                panel.LayoutColumns(firstColumn, firstSpan, columnWidth)
                ' 826807, the first text here, also labels the title at slot 37 and the footer at
                ' slot 44. The second column's fourth arguments, 933, 2480, 935, 934, 937, 936 and
                ' 2481, are each used once. The third column goes on with 939 and 938.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826807), StringTable.GetText(826954), ConstantTable2.ConstantHashValue(933), ConstantTable2.ConstantHashValue(342))
                ' 827067 matches the slot-38 title and the slot-524 footer. This button is the
                ' third item in Case 0 built from that text.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(827067), StringTable.GetText(827009), ConstantTable2.ConstantHashValue(2480), ConstantTable2.ConstantHashValue(342))
                ' Texts 826777 and 826782 are used only here.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826777), StringTable.GetText(826782), ConstantTable2.ConstantHashValue(935), ConstantTable2.ConstantHashValue(342))
                ' Slot ConstantHashValue(116) holds a button in Case 0. Cases 1, 4, 5 and the
                ' others pass ConstantHashValue(116) as a number, never as this slot key.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826767), StringTable.GetText(826756), ConstantTable2.ConstantHashValue(934), ConstantTable2.ConstantHashValue(342))
                ' Case 0 writes a button to slot ConstantHashValue(117). Cases 1, 4 and 5 put
                ' LabelA there, and Case 9 a range field.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826874), StringTable.GetText(826839), ConstantTable2.ConstantHashValue(937), ConstantTable2.ConstantHashValue(342))
                ' Texts 826826 and 826929 are used only here.
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826826), StringTable.GetText(826929), ConstantTable2.ConstantHashValue(936), ConstantTable2.ConstantHashValue(342))
                ' 826907 here matches the title at slot 523. This button is the last one before
                ' the RestorePage that starts the third column.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(826907), StringTable.GetText(826882), ConstantTable2.ConstantHashValue(2481), ConstantTable2.ConstantHashValue(342))
                ' The third column has no BackupPage and uses secondColumn and secondSpan.
                ' columnWidth stays the same as for the other two columns.
                panel.RestorePage()
                ' The first argument comes from secondColumn rather than firstColumn. This is the
                ' only LayoutColumns in Case 0 that doesn't pass ConstantHashValue(507) first.
                panel.LayoutColumns(secondColumn, secondSpan, columnWidth)
                ' No title, footer or field in Case 0 uses any of the third column's texts.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(811240), StringTable.GetText(811232), ConstantTable2.ConstantHashValue(939), ConstantTable2.ConstantHashValue(342))
                ' Slot ConstantHashValue(56) is written by a button in most Cases. Here it is the
                ' second button of the third column, with fourth argument 938.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(811224), StringTable.GetText(811211), ConstantTable2.ConstantHashValue(938), ConstantTable2.ConstantHashValue(342))
                ' Slot ConstantHashValue(527) and texts 811454 and 811443 are used only on this
                ' line.
                items(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(811454), StringTable.GetText(811443), ConstantTable2.ConstantHashValue(2482), ConstantTable2.ConstantHashValue(342))
                ' Here slot ConstantHashValue(218) holds a button. The same key gives upperBound
                ' in Cases 4 and 5, LabelA in Cases 2 and 6 to 8, and the BuildButtonSimple slot
                ' in Cases 3 and 9.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(811427), StringTable.GetText(805117), ConstantTable2.ConstantHashValue(2483), ConstantTable2.ConstantHashValue(342))
                ' Texts 805073 and 805243 are used only here.
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(805073), StringTable.GetText(805243), ConstantTable2.ConstantHashValue(2484), ConstantTable2.ConstantHashValue(342))
                ' This is the last statement of Case 0. panel goes back to the caller in whatever
                ' state this call leaves it, and items holds everything written above.
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(824786), StringTable.GetText(824779), ConstantTable2.ConstantHashValue(2485), ConstantTable2.ConstantHashValue(342))
            ' Case 1 has one title block without column calls, then LayoutPanel, a footer block
            ' and a single button column.
            Case 1
                ' groupName is set before ReDim in every Case, so if a later line throws, the
                ' caller still gets this text.
                groupName = StringTable.GetText(745778)
                ' In Case 1, slot ConstantHashValue(274) belongs to FormatDefault. In Cases 2 and
                ' 6 to 8 a MakeTitle fills that slot, and upperBound there comes from 773.
                upperBound = ConstantTable2.ConstantHashValue(274)
                ' Each ReDim gives a fresh Nothing-filled array, so slots Case 0 wrote in an
                ' earlier call are gone here.
                ReDim items(upperBound)
                ' The second argument, ConstantHashValue(160), is shared by every opening page
                ' setup except Case 0's.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), True)
                ' The caption here is a single text rather than a join, so it is resolved once
                ' into captionText.
                captionText = panel.ResolveCaption(StringTable.GetText(824881), "")
                ' FormatCellWithValue's first argument is ConstantHashValue(2) here and in Cases 4
                ' and 5, 1 in Cases 0 and 9, and 0 in Cases 6 to 8.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2486), captionText, ConstantTable2.ConstantHashValue(158))
                ' Case 1 has only one subtitle. It goes to slot 147 like Case 0's first, but its
                ' third argument is ConstantHashValue(8) where Case 0 passes 161.
                items(ConstantTable2.ConstantHashValue(147)) = panel.FormatSubtitle(StringTable.GetText(825314), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Each option field in this Case comes after a FormatPlain heading of its own.
                ' 823348, 737501, 823501 and 823769 head the fields at slots 12, 15, 7 and 2.
                ' Cases 2, 3 and 9 put 738839 at slot 272.
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(823348))
                ' _RangeType 31 paired with fourth argument ConstantHashValue(2153) recurs in
                ' Cases 4 to 8. The second text, 823468, is reused by the slot-12 field of Cases 4
                ' and 5 and the slot-24 field of Cases 6 to 8.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(823304), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2487))
                ' 737501 is at slot 273 here, as in Cases 2, 3 and 6 to 9.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' 831427 is the label Case 0 gives its slot-4 field. Here it labels a _RangeType
                ' 41 field at slot 15 with a different second text and fourth argument.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetText(831427), StringTable.GetText(823521), ConstantTable2.ConstantHashValue(2156), ConstantTable2.ConstantHashValue(2488))
                ' Heading 823501 at slot 268 appears only in Case 1.
                items(ConstantTable2.ConstantHashValue(268)) = panel.FormatPlain(StringTable.GetText(823501))
                ' 823679 labels this field and is fetched again for the title at slot 9 and the
                ' footer at slot 107.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(46), _RangeType), StringTable.GetText(823679), StringTable.GetText(823639), ConstantTable2.ConstantHashValue(1959), ConstantTable2.ConstantHashValue(2489))
                ' 823769 is also the text of the slot-748 heading in Cases 6 to 8.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(823769))
                ' 823836, this field's second text, is reused as a second text in Cases 3, 4 and
                ' 5. ConstantHashValue(1956) and 2490 appear only here.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(44), _RangeType), StringTable.GetText(823763), StringTable.GetText(823836), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2490))
                ' Same padding arguments as Cases 4 and 5 use at this point.
                panel.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Here the closing heading goes to slot 304, as in Cases 2 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The label is identical to every other Case's, down to the 1 and 207.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Case 1 pairs the label with separator key 16.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' The three calls are on one line, but they run in the same order as the
                ' three-line form in Case 0.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator() : panel.EndGroup()
                ' LabelA goes to slot 117 in Cases 1, 4 and 5. Case 0 writes a button to 117, and
                ' Case 9 a range field.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                ' LabelC at slot 98, as in every Case.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Same ConstantHashValue argument as upperBound, so this is the last slot.
                items(ConstantTable2.ConstantHashValue(274)) = panel.FormatDefault()
                ' LabelB at slot 27, as in every Case.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC is written to slot 136, as in Cases 2 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' Margins are set without a SavePage. Nothing in this title block restores a page.
                panel.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
                ' The first two titles in Case 1, 825916 and 825908, pass ConstantHashValue(1) as
                ' second argument. The next three pass 15 and the last one 8. Neither of the first
                ' two has a footer.
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(825916), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 825908 is also the slot-220 footer text in Case 0. Here it titles slot 112 and
                ' has no footer.
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeTitle(StringTable.GetText(825908), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer block below repeats the texts of this title and the next two, 823920,
                ' 823874 and 823679.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(823920), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title is at slot 120. Its footer goes to slot 102 in Cases 1, 4 and 5, but
                ' to 43 in Cases 2, 3 and 6 to 9.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(823874), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title shares 823679 with the slot-7 range field above and the slot-107
                ' footer below.
                items(ConstantTable2.ConstantHashValue(9)) = panel.MakeTitle(StringTable.GetText(823679), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' No other title in the method passes ConstantHashValue(8) as its second argument.
                ' Its text, 824060, has no footer.
                items(ConstantTable2.ConstantHashValue(10)) = panel.MakeTitle(StringTable.GetText(824060), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This heading is at slot 307, the same as in Cases 2 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(825426))
                ' BuildSpacedButtonSimple ends with 187, 0 and 141, the same last three values
                ' BuildFullButtonHeight passes for this button in the other Cases.
                ' ConstantHashValue(216) comes before them. Cases 1, 4 and 5 are the only ones
                ' that build the closing button this way.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825649), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel takes no style argument, unlike LayoutPanelC. It sees only the items
                ' written above it.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2491), items, panel, ConstantTable2.ConstantHashValue(116))
                ' SetPadding and then SetMargins run again after LayoutPanel, ahead of the footer
                ' titles. Cases 4 and 5 repeat the same two-call sequence with their own margin
                ' argument.
                panel.SetPadding(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ' Here TextHeadingE is written between SetPadding and SetMargins. Case 0 writes it
                ' before its footer SavePage, and Cases 2 and 6 to 8 right after their second page
                ' setup. Every Case writes slot 64 with TextHeadingE.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' These are the same two values as the title block's SetMargins,
                ' ConstantHashValue(472) and 206. There is no SavePage in either place.
                panel.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
                ' The three footers reuse the text ids of the titles at slots 65, 120 and 9 but go
                ' to slots 41, 102 and 107. The titles at 66, 112 and 10 have no footer.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(823920), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 102 holds this footer in Cases 1, 4 and 5 only.
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(823874), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 107 gets a footer in Cases 1, 4 and 5. Case 0 puts a range field there, and
                ' Cases 3 and 9 a typed button.
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(823679), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the shared 824099 heading at slot 121, which every Case except Case 0
                ' uses before its buttons.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' A single button column: SavePage and SetMargins, with no RestorePage or
                ' LayoutColumns after them in this Case.
                panel.SavePage()
                ' Case 1 passes ConstantHashValue(173) and 116 here. Cases 4 and 5 open their
                ' single button column with 137 and 309.
                panel.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(116))
                ' First text 824147 is also the first text of the slot-85 button in Cases 4 and 5,
                ' though their second texts and fourth arguments differ from these.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(824147), StringTable.GetText(824216), ConstantTable2.ConstantHashValue(2492), ConstantTable2.ConstantHashValue(223))
                ' Same texts and fourth argument as Case 0's slot-115 button. Only the slot, 58,
                ' and the final 223 differ.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825916), StringTable.GetText(825919), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(223))
                ' ConstantHashValue(2493) as fourth argument is also passed by the slot-56 button
                ' of Cases 4 and 5, although their texts differ from these.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(846894), StringTable.GetText(850213), ConstantTable2.ConstantHashValue(2493), ConstantTable2.ConstantHashValue(223))
                ' Texts 850187 and 850677 appear only in Case 1.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(850187), StringTable.GetText(850677), ConstantTable2.ConstantHashValue(2494), ConstantTable2.ConstantHashValue(223))
                ' This is the last item of Case 1. Its column has five buttons; the single columns
                ' of Cases 4 and 5 have seven.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(839553), StringTable.GetText(839646), ConstantTable2.ConstantHashValue(2495), ConstantTable2.ConstantHashValue(223))
            ' Case 2 is the layout Cases 6, 7 and 8 repeat. It runs: caption, two subtitles,
            ' options, two runs of range fields each headed by BuildFullButtonSize, LayoutDefault,
            ' a title block, LayoutGridB, a footer block and a two-column button block.
            Case 2
                ' Cases 0 to 5 use this group text.
                groupName = StringTable.GetText(745778)
                ' Cases 2, 6, 7 and 8 share this upperBound, so their arrays have the same size
                ' and a key that fits in one of them also fits in the others.
                upperBound = ConstantTable2.ConstantHashValue(773)
                ' ReDim discards the array that came in, as in every Case.
                ReDim items(upperBound)
                ' Only Case 2 passes ConstantHashValue(1105) as the first argument. The 160 and
                ' True after it match the other opening calls.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(160), True)
                ' All six parts are fetched, but only part4 and part6 go into this caption. part1,
                ' part2, part3 and part5 are assigned again before the next join that reads them.
                part1 = StringTable.GetText(837661) : part2 = StringTable.GetText(837722) : part3 = StringTable.GetText(837798) : part4 = StringTable.GetText(837923) : part5 = StringTable.GetText(838075) : part6 = StringTable.GetText(838058)
                ' Two parts and one separator: part4 S part6.
                joined = String.Concat(part4, StringTable.GetText(814696), part6)
                ' Cases 2 and 3 build the caption with FormatCellRange, which takes one more
                ' numeric argument than FormatCellWithValue.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1910), ConstantTable2.ConstantHashValue(2496), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(137))
                ' The first subtitle text, 838327, appears only in Case 2.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(838327), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The second subtitle, 838410, also appears only in Case 2. Both subtitles pass
                ' ConstantHashValue(667).
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(838410), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Here the 811143 heading is at slot 295. Cases 3 and 9 use 282.
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetText(811143))
                ' The trailing ConstantHashValue(191) differs from the 137 that Case 0's copy of
                ' this button passes.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(738857), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2497), ConstantTable2.ConstantHashValue(1835), "", ConstantTable2.ConstantHashValue(191))
                ' BuildTypedButtonLabel is called only here in the method. Its arguments match
                ' BuildTypedButtonHeight's except that the trailing number is missing, so the
                ' second text, 837176, comes last. Its first text, 836723, is also the label of
                ' Case 9's slot-105 button.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(836723), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2498), ConstantTable2.ConstantHashValue(2499), StringTable.GetText(837176))
                ' Here 738833 is at slot 23, as in Cases 3 and 9.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(738833))
                ' Case 2 alone puts this third heading, 825771, between 738833 and 738839. 825771
                ' is also the second text of Case 0's slot-51 button.
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(825771))
                ' Slot 272 holds 738839 in Cases 2, 3 and 9. In Case 1 it holds the 823348
                ' heading.
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(738839))
                ' The first range field keeps type 3, 174 and 175 but takes 843687 as its second
                ' text.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(738916), StringTable.GetText(843687), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The type-4 field is unchanged from Case 0 apart from where its line sits in the
                ' Case.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(739036), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' This is the 737501 heading at slot 273.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' Four parts and three separators: part1 S part2 S part3 S part4.
                part1 = StringTable.GetText(841735) : part2 = StringTable.GetText(842068) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(842226)
                ' Four parts joined with three separators, as the comment above lays out. The
                ' result is put after 864206 in the next line.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' GetText(864206) is put in front of the whole join, not between the parts. The
                ' combined text is the second text of the heading button for the range fields
                ' below.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Cases 6 and 7 repeat this run of range fields with the same arguments, and Case
                ' 8 changes only some of its texts. Cases 3 and 9 change some texts and put the
                ' ConstantHashValue(644)-type field in slot 7 instead of 17. All of these are
                ' copies, so an edit here reaches none of the others.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' The three _RangeType 458 fields share second text 829810 and fourth argument
                ' ConstantHashValue(330). They differ only in label and in the last values 641,
                ' 670 and 671.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' The slot-520 field below repeats this one's label and numbers.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Slot 17 holds the _RangeType 644 field here and in Cases 6 to 8. Fourth argument
                ' ConstantHashValue(645) only ever appears with type 644.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' This field is _RangeType 88 but keeps 829810 and 330 from the type-458 fields,
                ' so only its type, label and last value set it apart.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Every _RangeType 648 field in the method passes 862715 as second text and
                ' ConstantHashValue(649) as fourth argument. Only the last value changes: 650 here
                ' and 652 in the slot-522 copy.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' part2 is left out of this join: part1 S part3 S part4 S part5, four parts and
                ' three separators. Cases 3 and 9 put part2 back in, giving five parts and four
                ' separators.
                part1 = StringTable.GetText(861443) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' part2 keeps its value from the earlier join but is not used here. The next line
                ' puts the joined text after 864206.
                joined = String.Concat(part1, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' This is the second heading button. Its text, 861955, is shared with Cases 6 to
                ' 8; Cases 3 and 9 use 889348. Both heading buttons in each Case end with
                ' ConstantHashValue(264).
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(861955), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Slots 398 and 520 repeat the slot-13 and slot-14 fields with identical
                ' arguments; only the target slot differs. Slots 521 and 522 repeat slots 17 and
                ' 71 but end with ConstantHashValue(651) and 652 instead of 646 and 650.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' This repeats the slot-14 field with every argument the same, at slot 520.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' The copy of the slot-17 field ends with 651 instead of 646.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' The copy of the slot-71 field ends with 652 instead of 650.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' GetText(826643) at slot 282 heads the two field groups that follow. Each group
                ' also opens with a FormatRaw heading of its own.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(826643))
                ' FormatRaw here and FormatPlain elsewhere build the section headings. Both take
                ' only the text.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetText(860282))
                ' _RangeType 203 appears elsewhere only in Case 8, where both fields after the
                ' ConstantHashValue(748) heading use it.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(860250), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(1930), ConstantTable2.ConstantHashValue(2500))
                ' Same type as the slot-2 field but with a second text, 860484, and a fourth
                ' argument, 1197, that appear only here.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(860297), StringTable.GetText(860484), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(2501))
                ' FormatRaw heading 860572 at slot 299. Slot 299 is not written in any other Case.
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetText(860572))
                ' The two _RangeType 212 fields share fourth argument ConstantHashValue(2502) and
                ' second text 767724. They are the last items before the closing block's
                ' SetPadding.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetText(860546), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(2503))
                ' This is the second type-212 field, ending with 2504.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetText(860702), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(2504))
                ' Cases 6 to 8 switch back to these same padding arguments after their extra
                ' section.
                panel.SetPadding(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                ' The closing heading is at slot 304.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(772528))
                ' This is the standard label at slot 3.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Case 2 pairs the label with separator key 28.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' One builder call inside the group, as the method requires.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault runs after the separator group is closed and before the LabelA to
                ' TextHeadingC slots are written. Those five slots aren't in items while it runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' Slot ConstantHashValue(218) holds LabelA in Cases 2 and 6 to 8. In Cases 4 and 5
                ' the same key is the upperBound argument and holds FormatDefault.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildLabelA()
                ' LabelC keeps its usual slot, 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault doesn't take the top slot in this Case. The title written at
                ' ConstantHashValue(773), the upperBound argument, fills it instead.
                items(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 136.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' This SavePage opens the title block. Like the footer block's SavePage further
                ' down, it has no RestorePage of its own, and the page setup after LayoutGridB
                ' comes between the two.
                panel.SavePage()
                ' ConstantHashValue(137) and 206. The footer block repeats these exact margins
                ' after the second page setup.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The titles at 65 and 180 reuse the two range-field labels, 738916 and 739036, as
                ' Case 0's first titles do.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 180 holds a title in Cases 2, 3, 6 to 8 and 9.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 854866 is also the second text of the slot-57 button in the second button
                ' column.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(854866), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Here the slot-109 title carries 852520. In Case 0 the separator uses slot 109.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(852520), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(274) gets a title here. It is the upperBound slot of Case
                ' 1.
                items(ConstantTable2.ConstantHashValue(274)) = panel.MakeTitle(StringTable.GetText(877447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' ConstantHashValue(773) is the upperBound argument, so this title lands in the
                ' last slot.
                items(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.GetText(877558), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877548 stays the same title text in Cases 2, 3 and 6 to 8 at this slot.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The titles at slots 72 and 448 have no footer with the same text. The last
                ' footer, 883948, has a text that no title uses.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(877524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key ConstantHashValue(448) is Case 3's upperBound argument. Here it is just one
                ' title among nine.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(883728), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 307.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(825426))
                ' The closing button is built exactly as in Case 0.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB gets ConstantHashValue(85) and 1, and the page setup right after it
                ' passes the same ConstantHashValue(85). Slots assigned after this call aren't in
                ' items while it runs.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2505), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' A second page setup partway through the Case. Everything after it is built under
                ' this call, not the one at the top.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), True)
                ' Slot 64 is written right after the second page setup.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' This SavePage opens the footer block. No RestorePage comes between it and the
                ' button block's SavePage.
                panel.SavePage()
                ' Same margins as the title block: 137 and 206.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footer slots pair with title slots: 41 with 65, 42 with 180, 43 with 120, 528
                ' with 109, 301 with 274, 750 with 773 and 474 with 472, matched here by text id.
                ' Cases 6 to 8 use the same footer slots.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 739036 appears here for the fourth time in Case 2, after the type-4 field, the
                ' slot-180 title and before the slot-115 button.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 854866 matches the slot-120 title.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(854866), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(528) holds this footer in Cases 2 and 6 to 8 only.
                items(ConstantTable2.ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(852520), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877447 matches the slot-274 title.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(877447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877558 is the text of the title in the top slot and the second text of the
                ' slot-59 button.
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetText(877558), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877548 matches the slot-472 title.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 883948 is the only footer text here that no title uses. The same footer at slot
                ' 657 recurs in Cases 3 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(883948), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading at slot 121.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Two-column button block: SavePage and SetMargins, six buttons, then RestorePage
                ' and LayoutColumns for the second column. Unlike Case 0, there is no BackupPage.
                panel.SavePage()
                ' The LayoutColumns for the second column passes the same ConstantHashValue(116)
                ' as its third argument, matching the second argument here.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(116))
                ' BuildFullButtonBasic takes only a type and two texts. Any placement of these
                ' buttons can only come from the panel calls before them.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884156), StringTable.GetText(884131))
                ' 825916 as second text matches Case 0's slot-115 button and Case 1's slot-66
                ' title text.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' The second text, 862394, is the label of the slot-13 range field.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' The second text, 862526, is the label of the slot-14 field.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' The text pairs 873911/874003 and 873988/874190, at slots 563 and 658, recur
                ' unchanged in Cases 3, 6 to 8 and 9.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' This is the last button of the first column.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                panel.RestorePage()
                ' First argument ConstantHashValue(136) here and in Case 3. Cases 6 to 8 pass 398.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(116))
                ' The second-column buttons take as second text the title texts of slots 773, 180,
                ' 65, 120, 109 and 274, in that order. Each text is fetched on its own, so
                ' changing a title's text id leaves its button as it is.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874246), StringTable.GetText(877558))
                ' 739036 again, the slot-180 title text.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874342), StringTable.GetText(739036))
                ' 738916, the slot-65 title text.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874304), StringTable.GetText(738916))
                ' 854866, the slot-120 title text.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874415), StringTable.GetText(854866))
                ' 852520, the slot-109 title text.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874381), StringTable.GetText(852520))
                ' This is the last item of Case 2. Each column has six buttons.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874485), StringTable.GetText(877447))
            ' Case 3 follows Case 2's order and adds a few things: a row of three buttons after
            ' the subtitles, a grouped button after each of four range fields, five sized labels,
            ' and LayoutGridC with gridStyle. Case 9 repeats most of this layout.
            Case 3
                ' The shared group text for Cases 0 to 5.
                groupName = StringTable.GetText(745778)
                ' upperBound comes from ConstantHashValue(448), so the title written to slot 448
                ' later fills the top slot, as the title at 773 does in Case 2.
                upperBound = ConstantTable2.ConstantHashValue(448)
                ' Same ReDim pattern as the other Cases.
                ReDim items(upperBound)
                ' -1 is the only literal number passed to panel in this method. Case 0 passes
                ' ConstantHashValue(0) in the same position.
                panel.SetPageVisibilityOffset(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(160), -1, True)
                ' A three-part caption like Case 0's and Case 9's, with its own text ids.
                part1 = StringTable.GetText(909991) : part2 = StringTable.GetText(910052) : part3 = StringTable.GetText(910130)
                ' Three parts and two separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3)
                ' FormatCellRange here passes ConstantHashValue(1) first and 659 last, where Case
                ' 2 passes 0 and 137. Only Cases 2 and 3 use FormatCellRange.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2506), ConstantTable2.ConstantHashValue(2507), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(659))
                ' Cases 3 and 9 both pass ConstantHashValue(155) as the subtitles' second
                ' argument. The second subtitle's text, 913436, is also the same in both.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(913454), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' This second subtitle is identical in Case 9.
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(913436), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot ConstantHashValue(1850) and text 913504 recur in Case 9. No other Case
                ' writes slot 1850.
                items(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.GetText(913504))
                ' Typed button at slot 107 with a sixth text, 913596, and trailing 191. Case 9
                ' repeats it at the same slot.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(913490), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.GetText(913596), ConstantTable2.ConstantHashValue(191))
                ' FormatRaw heading 916496 at slot 296, also in Case 9. It introduces the row of
                ' three buttons.
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.GetText(916496))
                ' These three buttons share the trailing ConstantHashValue(1290). Case 9 repeats
                ' them with only the first button's second text changed.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(916548), StringTable.GetText(916639), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' This button's fourth argument is ConstantHashValue(218). The next button passes
                ' 338, the value BuildButtonSimple passes in its sixth place.
                items(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(916720), StringTable.GetText(916799), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' The last of the row, with _ButtonType 7 where the middle button uses 1.
                items(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(916744), StringTable.GetText(916855), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' The 811143 heading at slot 282.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(811143))
                ' Unlike the same button in Cases 0 and 2, the third argument here is
                ' ConstantHashValue(1) rather than 0.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(738857), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(2511), "", ConstantTable2.ConstantHashValue(338))
                ' 738833 at slot 23.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(738833))
                ' 738839 at slot 272.
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(738839))
                ' Here the type-3 field keeps Case 0's second text, 739047.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(738916), StringTable.GetText(739047), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The type-4 field is unchanged from Case 0.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(739036), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' 737501 at slot 273.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' part2 here comes from GetText(910824), not the 842068 used in Cases 2 and 6 to
                ' 8. Case 9 uses the same four parts as this Case.
                part1 = StringTable.GetText(873007)
                ' part3 is the same 842133 that Cases 2 and 6 to 8 use.
                part2 = StringTable.GetText(910824) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(911019)
                ' Four parts and three separators, the same shape as Case 2's first join.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' This heading button is identical to Case 2's.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' This field and the next two are identical to Case 2's.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' The ConstantHashValue(644)-type field goes to slot 7 in this Case, where Case 2
                ' uses slot 17. Its second text is 872701 rather than 767724.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(872701), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' The type-88 field keeps 829810 here. Case 8 changes it to 1010098, and Case 9 to
                ' 1025713.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' This type-648 field is unchanged.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' part1 is the same 861443 as in Cases 2 and 6 to 8.
                part1 = StringTable.GetText(861443)
                ' Here part2 is fetched from 889230 and takes part in the join, so this caption
                ' has one part more than Case 2's.
                part2 = StringTable.GetText(889230) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' Five parts and four separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' Heading text 889348, shared with Case 9.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(889348), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Same as Case 2's slot-398 field.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Same as Case 2's slot-520 field.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' 872701 replaces 767724 as the second text here too, matching the change made to
                ' the slot-7 field above.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(872701), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' This type-648 copy is unchanged.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' GetText(826643) at slot 304 heads the tool button and the grouped-button
                ' section. Case 2 puts the same text at slot 282.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(826643))
                ' BuildToolButtonBasic is called only here in the method. It takes just the
                ' _ToolButton, where Case 0's BuildToolButtonSimple also takes a number.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                ' 814634 is the text Case 0 passes to its BuildTypedButtonSimple key button. Here
                ' it goes to a BuildTypedButtonHeight at slot 9 with a sixth text, 889541.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(814634), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2512), ConstantTable2.ConstantHashValue(1798), StringTable.GetText(889541), ConstantTable2.ConstantHashValue(338))
                ' _RangeType 92 with fourth argument ConstantHashValue(803) and last value 1109.
                ' Neither number appears anywhere else in the method.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(889810), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1109))
                ' Each grouped button repeats the label of the range field just above it as its
                ' second text: 889810, 890041, 890006, 914024. If a field's label changes, change
                ' its grouped button too.
                panel.BeginGroup()
                ' The first text, 913113, appears only here.
                items(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(913113), StringTable.GetText(889810), ConstantTable2.ConstantHashValue(338))
                ' This closes the first group before the next field.
                panel.EndGroup()
                ' _RangeType 356 and fourth argument ConstantHashValue(1126) each appear only on
                ' this line.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), _RangeType), StringTable.GetText(890041), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(2513))
                ' Second group, for the slot-17 field's button.
                panel.BeginGroup()
                ' The grouped button writes slot ConstantHashValue(749), which no other line
                ' writes.
                items(ConstantTable2.ConstantHashValue(749)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(896494), StringTable.GetText(890041), ConstantTable2.ConstantHashValue(338))
                ' Closes the second group.
                panel.EndGroup()
                ' The two _RangeType 252 fields share fourth argument ConstantHashValue(253). Case
                ' 9 passes 253 to a type-416 field instead.
                items(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetText(890006), StringTable.GetText(890059), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2514))
                ' Third group.
                panel.BeginGroup()
                ' The slot-547 button repeats 890006, the slot-329 field's label.
                items(ConstantTable2.ConstantHashValue(547)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(889253), StringTable.GetText(890006), ConstantTable2.ConstantHashValue(338))
                ' Closes the third group.
                panel.EndGroup()
                ' The second type-252 field. Its second text, 805300, is also the second text of
                ' Case 0's slot-10 field.
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetText(914024), StringTable.GetText(805300), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2515))
                ' Fourth and last group.
                panel.BeginGroup()
                ' The slot-562 button repeats 914024.
                items(ConstantTable2.ConstantHashValue(562)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(914420), StringTable.GetText(914024), ConstantTable2.ConstantHashValue(338))
                ' Closes the fourth group.
                panel.EndGroup()
                ' The last option field: _RangeType 92 with fourth argument
                ' ConstantHashValue(194), the same 194 Case 9 passes to its slot-2 field.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(904395), StringTable.GetText(823836), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2095))
                ' Slot ConstantHashValue(147) holds a spacer here but a subtitle in Cases 0 and 1.
                ' The same key holds different kinds of item in different Cases.
                items(ConstantTable2.ConstantHashValue(147)) = panel.BuildLabelSpacer(ConstantTable2.ConstantHashValue(15))
                ' BuildLabelSizedBasic appears only in Case 3, four times, each time with a single
                ' text and no numbers.
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelSizedBasic(StringTable.GetText(911351))
                ' Second sized label, at slot 52.
                items(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelSizedBasic(StringTable.GetText(909345))
                ' Third sized label, at slot 678.
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelSizedBasic(StringTable.GetText(909430))
                ' Fourth sized label, at slot 633.
                items(ConstantTable2.ConstantHashValue(633)) = panel.BuildLabelSizedBasic(StringTable.GetText(909503))
                ' BuildLabelPlain is called only here in the method. It ends the run of labels
                ' right before the page setup in the middle of this Case.
                items(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelPlain(StringTable.GetText(909543))
                ' A page setup stands where the other Cases call SetPadding before the closing
                ' block. The second argument, ConstantHashValue(206), is the one those SetPadding
                ' calls use.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206), True)
                ' This heading goes to slot ConstantHashValue(294) here and in Case 9. The other
                ' Cases use 335, 304 or 135.
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard label at slot 3.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' This extra label passes ConstantHashValue(0) where the label above passes 1.
                ' Only this Case writes slot ConstantHashValue(18) this way.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.GetText(911241), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(207))
                ' Separator key 16, as in Cases 1, 4, 5 and 9.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' Opens the group around the separator.
                panel.BeginGroup()
                ' The separator goes to slot 16.
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                ' Closes the group.
                panel.EndGroup()
                ' Both labels, at slots 3 and 18, are in items when LayoutDefault runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' Only Case 3 writes LabelA to slot 636.
                items(ConstantTable2.ConstantHashValue(636)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault uses key ConstantHashValue(471) here, the same as Cases 2, 6 and
                ' 7, not the upperBound key 448.
                items(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 307, as in Case 9.
                items(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                ' No SavePage or SetMargins comes before these titles, unlike Case 2. Nothing
                ' resets margins between the closing block and this point.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The slot-180 title keeps 739036.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The titles at 120 and 109 take texts 913677 and 913890. The footers at 43 and
                ' 301 use different texts, 909869 and 909830, so this Case doesn't mirror its
                ' titles in its footers the way Case 2 does.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(913677), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 913890 appears only on this title.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(913890), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877548, shared with Cases 2 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877524, with no footer, as in Case 2.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(877524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 448 equals upperBound's argument.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(883728), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 295.
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetText(825426))
                ' The closing button as built in Case 0 and Case 2.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' gridStyle gets only Tint3 and Tint4, with the same arguments Case 9 uses.
                gridStyle.Tint3 = ConstantTable2.ConstantHashValue(258)
                gridStyle.Tint4 = ConstantTable2.ConstantHashValue(170)
                ' LayoutGridC takes gridStyle plus the same trailing ConstantHashValue(85) and 1
                ' as LayoutGridB. Slots written after it aren't in items while it runs.
                PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(1791), gridStyle, items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' SetPadding(14, 206) comes right after LayoutGridC. Case 9 passes 338 and 206 at
                ' the same point.
                panel.SetPadding(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                ' Slot 64 is written straight after SetPadding.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' The footers follow with no SavePage or SetMargins either.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 739036 matches the slot-180 title.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The slot-43 footer takes 909869, not the slot-120 title's 913677.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(909869), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The slot-301 footer takes 909830, not the slot-109 title's 913890.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(909830), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 877548 matches the slot-472 title.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 883948 at slot 657, the same as Cases 2 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(883948), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading at slot 121.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Two-column button block as in Case 2, with this Case's own margin and column
                ' arguments.
                panel.SavePage()
                ' ConstantHashValue(199) and 309. The LayoutColumns below repeats 309 as its third
                ' argument.
                panel.SetMargins(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(309))
                ' The first-column texts repeat those of Case 2's buttons but in other slots: the
                ' 884201/862394 and 884255/862526 pairs are at 58 and 59 here, against 55 and 51
                ' in Case 2. Case 9's first column is the same as this one.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874304), StringTable.GetText(738916))
                ' 873198 as first text, with 739036 second, here and in Case 9.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873198), StringTable.GetText(739036))
                ' Unchanged from Case 2 at slot 194.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' Slot 58 here; slot 55 in Case 2.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' Slot 59 here; slot 51 in Case 2.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' Same pair as Case 2's slot-563 button.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' Same pair as Case 2's slot-658 button.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                ' RestorePage with no BackupPage before it, as in Case 2.
                panel.RestorePage()
                ' The second column is at ConstantHashValue(136), as in Case 2, with 108 as the
                ' second argument.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
                ' 909687 and 904901, used here and below as second texts, are reused by Cases 6 to
                ' 8 as title texts.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(909584), StringTable.GetText(909687))
                ' Texts 909782 and 909886 appear only in Case 3.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(909782), StringTable.GetText(909886))
                ' 852520 as second text matches Case 2's slot-109 title text. Case 3's own
                ' slot-109 title uses 913890.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(904614), StringTable.GetText(852520))
                ' Texts 904753 and 904739 appear only here.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(904753), StringTable.GetText(904739))
                ' This is the last item of Case 3. The same text pair, 904955 and 904901, also
                ' ends Case 9, there at slot 51 instead of 56.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(904955), StringTable.GetText(904901))
            ' Cases 4 and 5 are near copies. They differ in the opening page setup's first
            ' argument, the caption cell's numeric arguments, several texts and range keys, one
            ' title text, one button and the LayoutPanel argument. Case 4 also has a heading and
            ' typed button in slots ConstantHashValue(328) and 24 that Case 5 lacks. An edit to
            ' one usually belongs in the other too.
            Case 4
                ' The shared group text for Cases 0 to 5.
                groupName = StringTable.GetText(745778)
                ' upperBound comes from 218 in both Case 4 and Case 5, and FormatDefault fills
                ' that top slot in both.
                upperBound = ConstantTable2.ConstantHashValue(218)
                ' Same ReDim pattern.
                ReDim items(upperBound)
                ' ConstantHashValue(316) is used only by Case 4's page setup. Case 5 passes 507
                ' here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), True)
                ' Cases 4 and 5 resolve the same caption text, 905137.
                captionText = panel.ResolveCaption(StringTable.GetText(905137), "")
                ' The trailing ConstantHashValue(306) is the same final argument Case 0's caption
                ' cell passes. Case 5 passes 353.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2516), captionText, ConstantTable2.ConstantHashValue(306))
                ' Case 4 alone writes this 905198 heading to slot 328. Case 0 uses 328 for its
                ' 738833 heading.
                items(ConstantTable2.ConstantHashValue(328)) = panel.FormatPlain(StringTable.GetText(905198))
                ' The trailing ConstantHashValue(353) here is the value Case 5 passes as its
                ' caption cell's last argument.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(933051), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2282), ConstantTable2.ConstantHashValue(2517), "", ConstantTable2.ConstantHashValue(353))
                ' Heading 932700 at slot 173 comes before the two type-31 fields in both Cases 4
                ' and 5.
                items(ConstantTable2.ConstantHashValue(173)) = panel.FormatPlain(StringTable.GetText(932700))
                ' The first type-31 field is the same in Cases 4 and 5.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(930920), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2518))
                ' 843687 is the second text Case 2 gives its first type-3 field. Case 5 keeps it
                ' but ends with 2530 instead of 2519.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(931026), StringTable.GetText(843687), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2519))
                ' In Cases 4 and 5, slot 14 holds the 737501 heading. In Cases 2, 3 and 6 to 9
                ' slot 14 holds a type-458 field.
                items(ConstantTable2.ConstantHashValue(14)) = panel.FormatPlain(StringTable.GetText(737501))
                ' _RangeType 66 appears only in Cases 4 and 5, with fourth argument
                ' ConstantHashValue(274). Case 5 changes the second text to 948839.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(66), _RangeType), StringTable.GetText(931382), StringTable.GetText(931351), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2520))
                ' The type-120 field from Case 0 comes back here at slot 6 with its own texts.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetText(931570), StringTable.GetText(826641), ConstantTable2.ConstantHashValue(2292), ConstantTable2.ConstantHashValue(2521))
                ' Heading 931734 at slot 17 groups the two _RangeType 118 fields, which share
                ' fourth argument ConstantHashValue(2296).
                items(ConstantTable2.ConstantHashValue(17)) = panel.FormatPlain(StringTable.GetText(931734))
                ' Case 5 changes this field's label to 948952 and its last value to 2531. The
                ' second text, 823836, stays.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetText(930385), StringTable.GetText(823836), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(2522))
                ' The second type-118 field. Case 5 changes only its last value.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetText(930553), StringTable.GetText(930513), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(2523))
                ' Same SetPadding as Cases 1 and 5 at this point.
                panel.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' In Cases 4 and 5 the closing heading goes to slot 135.
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 16.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' The separator group on one line.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault gets ConstantHashValue(2) here and in Case 5, and 1 in every other
                ' Case that calls it.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                ' LabelA at slot 117.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Same ConstantHashValue argument as upperBound, so this is the last slot.
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 137, as in Case 5.
                items(ConstantTable2.ConstantHashValue(137)) = panel.TextHeadingC()
                ' No SavePage comes before these margins, as in Case 1. The footer block after
                ' LayoutPanel sets the same 115 and 206 again.
                panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(206))
                ' Three titles. The footers below reuse all three texts in the same order, at
                ' slots 41, 102 and 107.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(920915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 921129 title at slot 120.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(921129), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 5 replaces this text with 947633.
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(921183), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 138.
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Built the same way as Case 1's closing button.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825649), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Same LayoutPanel, SetPadding, SetMargins sequence as Case 1, with this Case's
                ' own first argument to LayoutPanel.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2524), items, panel, ConstantTable2.ConstantHashValue(116))
                ' Same second SetPadding as Case 1.
                panel.SetPadding(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ' TextHeadingE sits between SetPadding and SetMargins.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Same margins as the title block.
                panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(206))
                ' Matches the slot-65 title.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(920915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-120 title.
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(921129), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-66 title.
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(921183), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' One button column, as in Case 1.
                panel.SavePage()
                ' ConstantHashValue(137) and 309 for this column, where Case 1 passes 173 and 116.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ' First text 824147 is also used by Case 1's slot-85 button.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(824147), StringTable.GetText(919611), ConstantTable2.ConstantHashValue(2525), ConstantTable2.ConstantHashValue(223))
                ' The first text, 823920, is also the text of Case 1's slot-65 title and slot-41
                ' footer.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(823920), StringTable.GetText(919698), ConstantTable2.ConstantHashValue(2493), ConstantTable2.ConstantHashValue(223))
                ' Texts 919865 and 924140 appear only in Cases 4 and 5.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(919865), StringTable.GetText(924140), ConstantTable2.ConstantHashValue(2526), ConstantTable2.ConstantHashValue(223))
                ' The 825916/825919 pair, with fourth argument 2527.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825916), StringTable.GetText(825919), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                ' Slot 115 holds a button in Cases 4 and 5.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(924664), StringTable.GetText(922691), ConstantTable2.ConstantHashValue(2528), ConstantTable2.ConstantHashValue(223))
                ' Case 5 replaces this button's texts and fourth argument with 937104, 937293 and
                ' 2534. The other six buttons of the column are the same in both Cases.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(923117), StringTable.GetText(923150), ConstantTable2.ConstantHashValue(2280), ConstantTable2.ConstantHashValue(223))
                ' This is the last item of Case 4.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(923248), StringTable.GetText(948494), ConstantTable2.ConstantHashValue(2281), ConstantTable2.ConstantHashValue(223))
            ' Copy of Case 4 without the ConstantHashValue(328) heading and the slot-24 button.
            ' See Case 4 for the other differences.
            Case 5
                ' Case 5 keeps the group text of Cases 0 to 4.
                groupName = StringTable.GetText(745778)
                ' Same upperBound as Case 4.
                upperBound = ConstantTable2.ConstantHashValue(218)
                ' Same ReDim pattern.
                ReDim items(upperBound)
                ' Case 5 passes ConstantHashValue(507) here, the value Case 0 gives
                ' SetPageVisibilityOffset. Case 4 passes 316.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), True)
                ' Same caption text as Case 4.
                captionText = panel.ResolveCaption(StringTable.GetText(905137), "")
                ' ConstantHashValue(2529) and 353 differ from Case 4's 2516 and 306. The first
                ' argument, 2, is the same.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2529), captionText, ConstantTable2.ConstantHashValue(353))
                ' The 932700 heading, as in Case 4.
                items(ConstantTable2.ConstantHashValue(173)) = panel.FormatPlain(StringTable.GetText(932700))
                ' Identical to Case 4's slot-12 field.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(930920), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2518))
                ' Ends with 2530, where Case 4's copy ends with 2519.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(931026), StringTable.GetText(843687), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2530))
                ' The 737501 heading at slot 14.
                items(ConstantTable2.ConstantHashValue(14)) = panel.FormatPlain(StringTable.GetText(737501))
                ' The second text 948839 replaces Case 4's 931351.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(66), _RangeType), StringTable.GetText(931382), StringTable.GetText(948839), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2520))
                ' Identical to Case 4's slot-6 field.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetText(931570), StringTable.GetText(826641), ConstantTable2.ConstantHashValue(2292), ConstantTable2.ConstantHashValue(2521))
                ' The 931734 heading.
                items(ConstantTable2.ConstantHashValue(17)) = panel.FormatPlain(StringTable.GetText(931734))
                ' Label 948952 and last value 2531; Case 4 has 930385 and 2522.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetText(948952), StringTable.GetText(823836), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(2531))
                ' Ends with 2532, against Case 4's 2523.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetText(930553), StringTable.GetText(930513), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(2532))
                ' Same SetPadding as Case 4.
                panel.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Closing heading at slot 135.
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 16.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' The separator group.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault with ConstantHashValue(2), as in Case 4.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                ' LabelA at slot 117.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Same ConstantHashValue argument as upperBound, so this is the last slot.
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 137.
                items(ConstantTable2.ConstantHashValue(137)) = panel.TextHeadingC()
                ' Same margins as Case 4's title block, with no SavePage.
                panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(206))
                ' 920915, as in Case 4.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(920915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 921129, as in Case 4.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(921129), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The third title text, 947633, replaces Case 4's 921183, and the slot-107 footer
                ' changes with it.
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(947633), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 138.
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Same closing button as Cases 1 and 4.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825649), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' ConstantHashValue(2533) is Case 5's own first argument; Cases 1 and 4 pass 2491
                ' and 2524. All three pass 116 last.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2533), items, panel, ConstantTable2.ConstantHashValue(116))
                ' Same second SetPadding as Cases 1 and 4.
                panel.SetPadding(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ' Slot 64 between SetPadding and SetMargins.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Same margins again.
                panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(206))
                ' Matches the slot-65 title.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(920915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-120 title.
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(921129), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Carries 947633, the changed third title.
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(947633), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' One button column, as in Cases 1 and 4.
                panel.SavePage()
                ' Same margins as Case 4's button column.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ' Identical to Case 4's slot-85 button.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(824147), StringTable.GetText(919611), ConstantTable2.ConstantHashValue(2525), ConstantTable2.ConstantHashValue(223))
                ' Identical to Case 4's slot-56 button.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(823920), StringTable.GetText(919698), ConstantTable2.ConstantHashValue(2493), ConstantTable2.ConstantHashValue(223))
                ' Identical to Case 4's slot-54 button.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(919865), StringTable.GetText(924140), ConstantTable2.ConstantHashValue(2526), ConstantTable2.ConstantHashValue(223))
                ' Identical to Case 4's slot-58 button.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(825916), StringTable.GetText(825919), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                ' Identical to Case 4's slot-115 button.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(924664), StringTable.GetText(922691), ConstantTable2.ConstantHashValue(2528), ConstantTable2.ConstantHashValue(223))
                ' This is the one button that differs from Case 4.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(937104), StringTable.GetText(937293), ConstantTable2.ConstantHashValue(2534), ConstantTable2.ConstantHashValue(223))
                ' This is the last item of Case 5.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(923248), StringTable.GetText(948494), ConstantTable2.ConstantHashValue(2281), ConstantTable2.ConstantHashValue(223))
            ' Cases 6, 7 and 8 share the group text, the caption parts and most items. Case 7
            ' changes a few keys, the subtitle texts and some range texts from Case 6. Case 8
            ' changes more texts, has its own field list after the ConstantHashValue(748) heading,
            ' and one fewer button in the second column.
            Case 6
                ' Cases 6 to 9 switch to group text 936093.
                groupName = StringTable.GetText(936093)
                ' Same upperBound as Case 2.
                upperBound = ConstantTable2.ConstantHashValue(773)
                ReDim items(upperBound)
                ' Only Case 6 passes ConstantHashValue(265) in this opening call. Cases 7 and 8
                ' pass 169.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), True)
                ' Only part4 and part6 are fetched and joined: part4 S part6.
                part4 = StringTable.GetText(936329) : part6 = StringTable.GetText(940528)
                ' Two parts and one separator.
                joined = String.Concat(part4, StringTable.GetText(814696), part6)
                ' The caption cell's numbers, 0, 2535 and 137, are identical in Cases 6, 7 and 8.
                ' Only the caption text can differ, through part6.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2535), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(137))
                ' Case 6's subtitle texts, 940795 and 940848, are replaced by 994630 and 994736 in
                ' Cases 7 and 8.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(940795), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Both subtitles pass ConstantHashValue(2536).
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(940848), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Heading 940808 at slot 287, shared by Cases 6 to 8, introduces the two typed
                ' buttons.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(940808))
                ' The third argument is ConstantHashValue(2) here; Cases 7 and 8 pass 15, and
                ' their last argument is 265 instead of 507.
                items(ConstantTable2.ConstantHashValue(112)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(940974), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2537), ConstantTable2.ConstantHashValue(2538), "", ConstantTable2.ConstantHashValue(507))
                ' Slot-6 button with sixth text 960948. Its trailing ConstantHashValue(507)
                ' matches the slot-112 button above; Cases 7 and 8 pass 265 for both.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(960526), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2539), ConstantTable2.ConstantHashValue(2540), StringTable.GetText(960948), ConstantTable2.ConstantHashValue(507))
                ' Here slot 24 holds a _RangeType 31 field, where Cases 0, 2, 3 and 9 put their
                ' type-4 field. Cases 7 and 8 keep this field, Case 8 with last value 2564 instead
                ' of 2541.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(930920), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2541))
                ' The 737501 heading at slot 273.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' The same four parts as Case 2.
                part1 = StringTable.GetText(841735) : part2 = StringTable.GetText(842068) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(842226)
                ' Three separators, as in Case 2.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' Same heading button as Case 2.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' The run from here to slot 71 matches Case 2's.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' The same four parts as Case 2's second join.
                part1 = StringTable.GetText(861443) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' Heading 861955, as in Case 2.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(861955), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Unchanged copy of the slot-13 field.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged copy of the slot-14 field.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Heading 823769 at slot 748 starts a section that only Cases 6 to 8 have. Case 1
                ' uses the same text at slot 282.
                items(ConstantTable2.ConstantHashValue(748)) = panel.FormatPlain(StringTable.GetText(823769))
                ' Slot-4 typed button with sixth text 966507 and trailing ConstantHashValue(98).
                ' Case 7 keeps it with fifth value 2558; Case 8 drops it.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(966437), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2542), ConstantTable2.ConstantHashValue(2543), StringTable.GetText(966507), ConstantTable2.ConstantHashValue(98))
                ' Two type-31 fields and one type-92 field follow. The last two share fourth
                ' argument ConstantHashValue(2545).
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(966474), StringTable.GetText(965286), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2544))
                ' 965485 and 964174 appear only in Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(965485), StringTable.GetText(964174), ConstantTable2.ConstantHashValue(2545), ConstantTable2.ConstantHashValue(2546))
                ' Slot 20 holds a range field here. In Case 0 it holds a partner button.
                items(ConstantTable2.ConstantHashValue(20)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(964603), StringTable.GetText(962812), ConstantTable2.ConstantHashValue(2545), ConstantTable2.ConstantHashValue(2547))
                ' Heading 962842 at slot 298. Case 7 changes it to 997817, and Case 9 uses 962842
                ' at slot 304.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatPlain(StringTable.GetText(962842))
                ' Typed button at slot 9 with sixth text 963306 and trailing 339. Case 8 keeps
                ' 963306 but changes the label.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(963082), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2548), ConstantTable2.ConstantHashValue(2549), StringTable.GetText(963306), ConstantTable2.ConstantHashValue(339))
                ' _RangeType 416 at slot 7 with fourth argument 2550. Case 8 changes the type to
                ' 47 and keeps 2550.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(416), _RangeType), StringTable.GetText(963374), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(2550), ConstantTable2.ConstantHashValue(2551))
                ' The two type-92 fields have separate fourth arguments, 2420 and 2553. Case 9
                ' passes 2420 to its own type-92 fields as well.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(963520), StringTable.GetText(953511), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2552))
                ' 739027 as second text here. Case 8 passes it to its slot-12 field instead.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(953755), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(2553), ConstantTable2.ConstantHashValue(2554))
                ' This SetPadding covers just the heading and button below it. The next SetPadding
                ' switches to the arguments Case 2 uses for its closing block.
                panel.SetPadding(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(137))
                ' Heading 951284 at slot 113, the same in Cases 6 to 9.
                items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(951284))
                ' Texts 957489 and 957466 are the same in Cases 6 to 9.
                items(ConstantTable2.ConstantHashValue(19)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(957489), StringTable.GetText(957466))
                ' This SetPadding follows the extra section directly.
                panel.SetPadding(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                ' The closing heading at slot 304.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 28, as in Case 2.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' The separator group.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault with ConstantHashValue(1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' LabelA at slot 218.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' The top slot goes to the title at ConstantHashValue(773), as in Case 2, not to
                ' FormatDefault.
                items(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 136.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' Opens the title block as in Case 2.
                panel.SavePage()
                ' Same margins as Case 2.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The title texts differ from Case 2's except at slots 472 and 72, which keep
                ' 877548 and 877524.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(957505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 958120 reappears in the slot-42 footer and the slot-115 button.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 909687 reappears in the slot-43 footer and the slot-57 button.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 904901 reappears in the slot-528 footer and the slot-56 button.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 958223 reappears in the slot-301 footer and the slot-59 button.
                items(ConstantTable2.ConstantHashValue(274)) = panel.MakeTitle(StringTable.GetText(958223), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 773 gets title 968146.
                items(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.GetText(968146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(877524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 968282 replaces Case 2's 883728 at slot 448.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(968282), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 307.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Same closing button as Case 2.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB with this Case's own first argument. The page setup after it uses
                ' the same ConstantHashValue(85).
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2555), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' Same second page setup as Case 2.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), True)
                ' Slot 64 right after the page setup.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Opens the footer block.
                panel.SavePage()
                ' Same margins as the title block.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The first footer text, 968427, differs from the first title text, 957505. The
                ' remaining footers reuse title text ids.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(968427), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-180 title.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-120 title.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-109 title.
                items(ConstantTable2.ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-274 title.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(958223), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the top-slot title.
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetText(968146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-472 title.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 883948 at slot 657 is the same as Case 2's, although the title at 448
                ' changed to 968282.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(883948), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Opens the two-column button block.
                panel.SavePage()
                ' ConstantHashValue(199) and 116. Case 2 passed 141 and 116, and the LayoutColumns
                ' below repeats 116.
                panel.SetMargins(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' This button's second text is the only difference from Case 2's first column:
                ' 825625, the first text of Case 0's slot-85 button, instead of 884131.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884156), StringTable.GetText(825625))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' Unchanged from Case 2.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                ' Cases 6, 7 and 8 all pass these three LayoutColumns arguments for the second
                ' column.
                panel.RestorePage()
                ' The second column starts at ConstantHashValue(398).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' The second texts here are this Case's title texts, except 994350 on the slot-54
                ' button, which only the slot-54 buttons of Cases 6 to 8 use.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(967670), StringTable.GetText(958223))
                ' Second text 958120, the slot-180 title.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(973897), StringTable.GetText(958120))
                ' Second text 957505, the slot-65 title.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(971758), StringTable.GetText(957505))
                ' Texts 994360 and 994350 repeat in Cases 7 and 8.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994360), StringTable.GetText(994350))
                ' Second text 909687, the slot-120 title.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994423), StringTable.GetText(909687))
                ' Second text 904901, the slot-109 title.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994489), StringTable.GetText(904901))
                ' This is the last item of Case 6. The second column has seven buttons and the
                ' first has six.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994613), StringTable.GetText(968146))
            ' Same structure as Case 6. The differences are the opening page setup's first
            ' argument, the subtitle texts, the slot-112 button's numeric arguments, a few range
            ' keys and texts, and one heading text.
            Case 7
                ' Same group text as Case 6.
                groupName = StringTable.GetText(936093)
                ' Same upperBound as Cases 2, 6 and 8.
                upperBound = ConstantTable2.ConstantHashValue(773)
                ' Same ReDim pattern.
                ReDim items(upperBound)
                ' ConstantHashValue(169), the same as Case 8.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(160), True)
                ' The same two parts as Case 6.
                part4 = StringTable.GetText(936329) : part6 = StringTable.GetText(940528)
                ' One separator.
                joined = String.Concat(part4, StringTable.GetText(814696), part6)
                ' Identical to Case 6's caption cell.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2535), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(137))
                ' Subtitle 994630, shared with Case 8.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(994630), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Subtitle 994736, shared with Case 8.
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(994736), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The 940808 heading.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(940808))
                ' Third argument ConstantHashValue(15), values 2556 and 2557, and trailing 265,
                ' against Case 6's 2, 2537, 2538 and 507. Case 8 builds this button with the same
                ' numbers as here.
                items(ConstantTable2.ConstantHashValue(112)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(940974), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(2556), ConstantTable2.ConstantHashValue(2557), "", ConstantTable2.ConstantHashValue(265))
                ' Trailing 265 here; Case 6 ends this button with 507.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(960526), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2539), ConstantTable2.ConstantHashValue(2540), StringTable.GetText(960948), ConstantTable2.ConstantHashValue(265))
                ' Identical to Case 6's slot-24 field.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(930920), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2541))
                ' The 737501 heading.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' Same parts as Cases 2 and 6.
                part1 = StringTable.GetText(841735) : part2 = StringTable.GetText(842068) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(842226)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' Same heading button.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' This run matches Cases 2 and 6.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Same parts as Case 6.
                part1 = StringTable.GetText(861443) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' Heading 861955.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(861955), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' The 823769 heading at slot 748.
                items(ConstantTable2.ConstantHashValue(748)) = panel.FormatPlain(StringTable.GetText(823769))
                ' Fifth value 2558 replaces Case 6's 2543.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(966437), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2542), ConstantTable2.ConstantHashValue(2558), StringTable.GetText(966507), ConstantTable2.ConstantHashValue(98))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(966474), StringTable.GetText(965286), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2544))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(965485), StringTable.GetText(964174), ConstantTable2.ConstantHashValue(2545), ConstantTable2.ConstantHashValue(2546))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(20)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(964603), StringTable.GetText(962812), ConstantTable2.ConstantHashValue(2545), ConstantTable2.ConstantHashValue(2547))
                ' Heading text 997817 replaces Case 6's 962842.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatPlain(StringTable.GetText(997817))
                ' Fifth value 2559, against Case 6's 2549.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(963082), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2548), ConstantTable2.ConstantHashValue(2559), StringTable.GetText(963306), ConstantTable2.ConstantHashValue(339))
                ' Last value 2560, against 2551.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(416), _RangeType), StringTable.GetText(963374), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(2550), ConstantTable2.ConstantHashValue(2560))
                ' Label 998189 and last value 2561 replace Case 6's 963520 and 2552.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(998189), StringTable.GetText(953511), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2561))
                ' Label 998308 and last value 2562 replace 953755 and 2554.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(998308), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(2553), ConstantTable2.ConstantHashValue(2562))
                ' Same two-call padding section as Case 6.
                panel.SetPadding(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(137))
                ' The 951284 heading.
                items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(951284))
                ' Same button as Case 6.
                items(ConstantTable2.ConstantHashValue(19)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(957489), StringTable.GetText(957466))
                ' Back to Case 2's closing padding.
                panel.SetPadding(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                ' Closing heading at slot 304.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 28.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' The separator group.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault with ConstantHashValue(1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' LabelA at slot 218.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault at slot 471. The slot-773 title below fills the top slot.
                items(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 136.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' Opens the title block.
                panel.SavePage()
                ' Same margins as Cases 2 and 6.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(957505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(274)) = panel.MakeTitle(StringTable.GetText(958223), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.GetText(968146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(877524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(968282), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Same closing button.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' ConstantHashValue(2563) is Case 7's LayoutGridB value. Cases 2, 6 and 8 pass
                ' 2505, 2555 and 2572.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2563), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' Same second page setup.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), True)
                ' Slot 64.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Opens the footer block.
                panel.SavePage()
                ' Same margins.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' 968427, as in Case 6.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(968427), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(958223), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetText(968146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(883948), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Opens the button block.
                panel.SavePage()
                ' Same margins as Case 6.
                panel.SetMargins(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884156), StringTable.GetText(825625))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                ' Starts the second column.
                panel.RestorePage()
                ' Same column arguments as Case 6.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(967670), StringTable.GetText(958223))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(973897), StringTable.GetText(958120))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(971758), StringTable.GetText(957505))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994360), StringTable.GetText(994350))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994423), StringTable.GetText(909687))
                ' Identical to Case 6.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994489), StringTable.GetText(904901))
                ' This is the last item of Case 7. Its button block matches Case 6 line for line.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994613), StringTable.GetText(968146))
            ' Follows Case 7 up to the ConstantHashValue(748) heading, apart from a few texts and
            ' keys. After that heading it has two range fields with type ConstantHashValue(203),
            ' no typed button in slot 4, and its own later fields.
            Case 8
                ' Same group text as Cases 6 and 7.
                groupName = StringTable.GetText(936093)
                ' Same upperBound, but FormatDefault takes the top slot here.
                upperBound = ConstantTable2.ConstantHashValue(773)
                ' Same ReDim pattern.
                ReDim items(upperBound)
                ' ConstantHashValue(169), as in Case 7.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(160), True)
                ' Here part6 comes from 990092, so only the caption's second part differs from
                ' Cases 6 and 7.
                part4 = StringTable.GetText(936329) : part6 = StringTable.GetText(990092)
                ' One separator.
                joined = String.Concat(part4, StringTable.GetText(814696), part6)
                ' Same caption cell numbers as Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2535), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(137))
                ' Same subtitle as Case 7.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(994630), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Same subtitle as Case 7.
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(994736), ConstantTable2.ConstantHashValue(2536), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The 940808 heading.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(940808))
                ' Same numbers as Case 7's slot-112 button.
                items(ConstantTable2.ConstantHashValue(112)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(940974), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(2556), ConstantTable2.ConstantHashValue(2557), "", ConstantTable2.ConstantHashValue(265))
                ' Same as Case 7's slot-6 button.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(960526), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2539), ConstantTable2.ConstantHashValue(2540), StringTable.GetText(960948), ConstantTable2.ConstantHashValue(265))
                ' Last value 2564, where Cases 6 and 7 pass 2541.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(930920), StringTable.GetText(823468), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2564))
                ' The 737501 heading.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' Same parts as Cases 2, 6 and 7.
                part1 = StringTable.GetText(841735) : part2 = StringTable.GetText(842068) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(842226)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' Same heading button.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Unchanged from Case 7.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Unchanged from Case 7.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Unchanged from Case 7.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(829810), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged from Case 7.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' The second text here is 1010098; Cases 2, 6 and 7 pass 829810.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(1010098), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Unchanged type-648 field.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Same parts as Cases 6 and 7.
                part1 = StringTable.GetText(861443) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' Heading 861955.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(861955), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Like slots 398 and 520 elsewhere, except the second text is 1007633.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(1007633), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Same 1007633 second text as the slot-398 copy above.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(1007633), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(767724), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' Unchanged copy.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' The 823769 heading at slot 748.
                items(ConstantTable2.ConstantHashValue(748)) = panel.FormatPlain(StringTable.GetText(823769))
                ' After the 748 heading, Case 8 builds two _RangeType 203 fields and no slot-4
                ' button. The first keeps label 966474 and fourth argument 2153 from Cases 6 and 7
                ' but changes its second text to 962812.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(966474), StringTable.GetText(962812), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2565))
                ' Slot 15 keeps fourth argument 2545 but takes new texts, 1008517 and 1014903.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetText(1008517), StringTable.GetText(1014903), ConstantTable2.ConstantHashValue(2545), ConstantTable2.ConstantHashValue(2566))
                ' Heading text 1014921 at slot 298.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatPlain(StringTable.GetText(1014921))
                ' Label 1015056 and values 2567 and 2568 are new. The sixth text, 963306, and the
                ' trailing 339 match Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1015056), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2567), ConstantTable2.ConstantHashValue(2568), StringTable.GetText(963306), ConstantTable2.ConstantHashValue(339))
                ' _RangeType 47 replaces 416; fourth argument 2550 stays.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(47), _RangeType), StringTable.GetText(1015331), StringTable.GetText(965286), ConstantTable2.ConstantHashValue(2550), ConstantTable2.ConstantHashValue(2569))
                ' Label 1012499 with second text 739027, which Cases 6 and 7 give to their slot-2
                ' field.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1012499), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2570))
                ' The second text here, 965286, is the one Cases 6 and 7 give their slot-25 field.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1002804), StringTable.GetText(965286), ConstantTable2.ConstantHashValue(2553), ConstantTable2.ConstantHashValue(2571))
                ' Same padding section as Cases 6 and 7.
                panel.SetPadding(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(137))
                ' The 951284 heading.
                items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(951284))
                ' Same button as Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(19)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(957489), StringTable.GetText(957466))
                ' Back to the closing padding.
                panel.SetPadding(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                ' Closing heading at slot 304.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 28.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' The separator group.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault with ConstantHashValue(1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' LabelA at slot 218.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Unlike Cases 6 and 7, no title is written to ConstantHashValue(773) in this
                ' Case. This FormatDefault fills the top slot instead.
                items(ConstantTable2.ConstantHashValue(773)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 136.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' Opens the title block.
                panel.SavePage()
                ' Same margins as Cases 6 and 7.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Same as Case 7.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(957505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same as Case 7.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same as Case 7.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same as Case 7.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title text 1003353 at slot 274 replaces 958223. The slot-301 footer and the
                ' slot-59 button's second text use 1003353 too.
                items(ConstantTable2.ConstantHashValue(274)) = panel.MakeTitle(StringTable.GetText(1003353), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(877524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(968282), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Same closing button.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' ConstantHashValue(2572) is Case 8's LayoutGridB value.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(2572), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' Same second page setup.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), True)
                ' Slot 64.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Opens the footer block.
                panel.SavePage()
                ' Same margins.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Same first footer as Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(968427), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(958120), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(909687), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904901), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 1003353, matching the changed slot-274 title.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(1003353), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetText(968146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(877548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(883948), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Opens the button block.
                panel.SavePage()
                ' Same margins as Cases 6 and 7.
                panel.SetMargins(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' Same as Cases 6 and 7.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884156), StringTable.GetText(825625))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                ' Starts the second column.
                panel.RestorePage()
                ' Same column arguments as Cases 6 and 7.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(116))
                ' The second column has six buttons here against seven in Cases 6 and 7; slot
                ' ConstantHashValue(58) isn't written in this block.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1000041), StringTable.GetText(1003353))
                ' The first button of this column, at slot 59, takes 1000041 and 1003353 in place
                ' of Case 6's 967670 and 958223. The remaining buttons follow from here.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(973897), StringTable.GetText(958120))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(971758), StringTable.GetText(957505))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994360), StringTable.GetText(994350))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994423), StringTable.GetText(909687))
                ' This is the last item of Case 8.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(994489), StringTable.GetText(904901))
            ' Case 9 follows Case 3's layout with its own texts and fields. Its button block has
            ' one column only, so all twelve buttons follow the same SetMargins call.
            Case 9
                ' Same group text as Cases 6 to 8.
                groupName = StringTable.GetText(936093)
                ' upperBound comes from ConstantHashValue(454), and FormatDefault is written to
                ' key 454. Slot 448 still gets a title, as in Case 3.
                upperBound = ConstantTable2.ConstantHashValue(454)
                ' Same ReDim pattern.
                ReDim items(upperBound)
                ' ConstantHashValue(953) is used only by Case 9's page setup, and this is the only
                ' page setup in the Case.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), True)
                ' Three-part caption with new text ids, in the same order and with the same
                ' separator as Case 3.
                part1 = StringTable.GetText(1007329) : part2 = StringTable.GetText(1007312) : part3 = StringTable.GetText(1007380)
                ' Two separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3)
                ' FormatCellWithValue rather than Case 3's FormatCellRange, with first argument 1
                ' and final 137.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2418), panel.ResolveCaption(joined, ""), ConstantTable2.ConstantHashValue(137))
                ' Only the first subtitle's text changes from Case 3: 1005833 instead of 913454.
                items(ConstantTable2.ConstantHashValue(164)) = panel.FormatSubtitle(StringTable.GetText(1005833), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Same second subtitle as Case 3.
                items(ConstantTable2.ConstantHashValue(166)) = panel.FormatSubtitle(StringTable.GetText(913436), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot 1850 heading, shared with Case 3.
                items(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.GetText(913504))
                ' The third argument is ConstantHashValue(1) here, where Case 3 passes 0.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(913490), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.GetText(913596), ConstantTable2.ConstantHashValue(191))
                ' Same FormatRaw heading as Case 3.
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.GetText(916496))
                ' The slot-218 button of the three-button row.
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(916548), StringTable.GetText(1004828), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' Unchanged from Case 3.
                items(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(916720), StringTable.GetText(916799), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' Unchanged from Case 3.
                items(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(916744), StringTable.GetText(916855), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1290))
                ' The 811143 heading at slot 282.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(811143))
                ' Slot ConstantHashValue(105) holds this typed button; Case 3 puts its typed
                ' button in slot 6 instead.
                items(ConstantTable2.ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(836723), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2573), ConstantTable2.ConstantHashValue(2574), "", ConstantTable2.ConstantHashValue(265))
                ' 738833 at slot 23.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(738833))
                ' 738839 at slot 272.
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(738839))
                ' Unchanged type-3 field.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(738916), StringTable.GetText(739047), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The type-4 field with second text 1004339.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(739036), StringTable.GetText(1004339), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' The 737501 heading.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(737501))
                ' Same four parts as Case 3.
                part1 = StringTable.GetText(873007) : part2 = StringTable.GetText(910824) : part3 = StringTable.GetText(842133) : part4 = StringTable.GetText(911019)
                ' Three separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4)
                ' Same heading button.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(864216), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' These range fields share the second text 1027975, where Case 3 passes 829810.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862219), StringTable.GetText(1027975), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Second text 1027975.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(1027975), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Second text 1027975.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(1027975), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Slot 7 with 872701, as in Case 3.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(872701), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Second text 1025713 here, where the type-458 fields above use 1027975 and Case 3
                ' uses 829810.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(862578), StringTable.GetText(1025713), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Unchanged type-648 field.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Five parts, as in Case 3.
                part1 = StringTable.GetText(861443) : part2 = StringTable.GetText(889230) : part3 = StringTable.GetText(861506) : part4 = StringTable.GetText(861886) : part5 = StringTable.GetText(861940)
                ' Four separators.
                joined = String.Concat(part1, StringTable.GetText(814696), part2, StringTable.GetText(814696), part3, StringTable.GetText(814696), part4, StringTable.GetText(814696), part5)
                ' Heading 889348, as in Case 3.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(889348), String.Concat(StringTable.GetText(864206), joined), ConstantTable2.ConstantHashValue(264))
                ' Second text 1027975.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862394), StringTable.GetText(1027975), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Second text 1027975.
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(862526), StringTable.GetText(1027975), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(862506), StringTable.GetText(872701), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' Unchanged.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(862543), StringTable.GetText(862715), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Heading 962842 at slot 304, the text Case 6 puts at slot 298.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(962842))
                ' Typed button at slot 9 with label 963082, as in Cases 6 and 7, but with values
                ' 2425 and 2426, sixth text 1031825 and trailing 191.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(963082), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2425), ConstantTable2.ConstantHashValue(2426), StringTable.GetText(1031825), ConstantTable2.ConstantHashValue(191))
                ' The two type-92 fields share fourth argument 2420, as the slot-12 field of Cases
                ' 6 and 7 does.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1031889), StringTable.GetText(953511), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2427))
                ' 1030193 and 1029781 appear only here.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1030193), StringTable.GetText(1029781), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2428))
                ' Two _RangeType 416 fields at slots 117 and 329, with fourth arguments 253 and
                ' 2422.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(416), _RangeType), StringTable.GetText(1028149), StringTable.GetText(1016110), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2429))
                ' Slot 329 holds a range field here and in Case 3.
                items(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(416), _RangeType), StringTable.GetText(1016298), StringTable.GetText(737829), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(2430))
                ' Same label and second text as the slot-2 field of Cases 6 and 7, 953755 and
                ' 739027, but with fourth argument 194 and last value 2431.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(953755), StringTable.GetText(739027), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2431))
                ' This heading and button pair is the one Cases 6 to 8 build between two
                ' SetPadding calls.
                panel.SetPadding(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(137))
                ' The 951284 heading.
                items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(951284))
                ' The same button as Cases 6 to 8.
                items(ConstantTable2.ConstantHashValue(19)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(957489), StringTable.GetText(957466))
                ' Same padding arguments as the SetPadding after LayoutGridC below.
                panel.SetPadding(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                ' Closing heading at slot 294.
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.GetText(772528))
                ' The standard slot-3 label.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(827272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Separator key 16.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' The separator group.
                panel.BeginGroup() : items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator() : panel.EndGroup()
                ' LayoutDefault with ConstantHashValue(1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' Only Case 9 writes LabelA to slot 208.
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                ' LabelC at slot 98.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Same ConstantHashValue argument as upperBound, so this is the last slot.
                items(ConstantTable2.ConstantHashValue(454)) = panel.FormatDefault()
                ' LabelB at slot 27.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 307.
                items(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                ' As in Case 3, no SavePage or SetMargins comes before the titles.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 739036 at slot 180.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 120 and 109 use 1043296 and 1041699, and the footers at 43 and 301 reuse
                ' them.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(1043296), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 1041699 comes back in the slot-301 footer.
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetText(1041699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' These two titles pass ConstantHashValue(12) and 2 as the second argument instead
                ' of 15.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetText(874003), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' 1041917 comes back in the slot-657 footer.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetText(1041917), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 448 is Case 3's upperBound argument. Here upperBound comes from 454, and
                ' FormatDefault is written to that key.
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetText(883728), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 825426 heading at slot 295.
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetText(825426))
                ' Same closing button.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(825421), StringTable.GetText(825649), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Same Tint3 as Case 3.
                gridStyle.Tint3 = ConstantTable2.ConstantHashValue(258)
                ' Same Tint4 as Case 3.
                gridStyle.Tint4 = ConstantTable2.ConstantHashValue(170)
                ' Same gridStyle values as Case 3, with this Case's own first argument.
                PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(1856), gridStyle, items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' Same values as the earlier SetPadding.
                panel.SetPadding(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                ' Slot 64 right after SetPadding.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Six footers, each reusing a title text. Only the slot-448 title, 883728, has no
                ' footer.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(738916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-180 title.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetText(739036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-120 title.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(1043296), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-109 title.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(1041699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 874003 reuses the slot-472 title text, which is also the second text of
                ' the slot-563 button below.
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetText(874003), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Matches the slot-72 title.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetText(1041917), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The shared 824099 heading.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(824099))
                ' Opens the single button column.
                panel.SavePage()
                ' The only SetMargins in this block. There is no RestorePage or LayoutColumns
                ' after it, so no second column follows.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' These seven buttons match Case 3's first column slot for slot and text for text.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(874304), StringTable.GetText(738916))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873198), StringTable.GetText(739036))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884105), StringTable.GetText(825916))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884201), StringTable.GetText(862394))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(884255), StringTable.GetText(862526))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873911), StringTable.GetText(874003))
                ' Same as Case 3.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(873988), StringTable.GetText(874190))
                ' In the other Cases slot ConstantHashValue(85) is the first button of the block.
                ' Here it is written partway down the single column, and LayoutGridC passed the
                ' same key earlier.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1040596), StringTable.GetText(1040910))
                ' Texts 1040903 and 1040997 appear only in Case 9.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1040903), StringTable.GetText(1040997))
                ' Texts 1047732 and 1047889 appear only here.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1047732), StringTable.GetText(1047889))
                ' Texts 1047957 and 1048184 appear only here.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1047957), StringTable.GetText(1048184))
                ' This is the last write in the method. The Select Case ends after it and nothing
                ' else runs in BuildLayout, so panel and the outputs go back to the caller as this
                ' Case left them.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(904955), StringTable.GetText(904901))
        End Select
    End Sub
End Module
