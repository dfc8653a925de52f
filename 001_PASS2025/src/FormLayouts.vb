''' <summary>
''' Builds one form page by running a fixed script of calls on a shared panel and storing each
''' returned cell in a caller-owned array, at a slot chosen by key. BuildLayout picks the script
''' from the page code and sizes the array from lastCell. It then interleaves cell builders with
''' calls that change panel state: visibility, margins, columns, indent, and the
''' SavePage/RestorePage and BackupPage/RestoreBackup pairs. Each cell is therefore built under
''' whatever state the calls before it left. PanelLayoutHelper's layout routines get the array
''' part-way through and see only the slots filled so far.
''' </summary>
Module FormLayouts
    ''' <summary>
    ''' BuildLayout fills four ByRef outputs for one page: pageTitle, lastCell, a freshly sized
    ''' cells array, and whatever the calls leave in panel. Every index, size, flag and numeric
    ''' argument in this method is read through ConstantTable2.ConstantHashValue, and every text
    ''' through StringTable.GetString. The literal numbers written here are therefore lookup keys, not
    ''' the values used, and two different keys can still resolve to the same slot. panel is passed
    ''' ByRef, so the calls made on it reach the caller even if PanelState is a value type. pageCode
    ''' is only read, never assigned.
    ''' </summary>
    Public Sub BuildLayout(ByRef pageCode As Integer, ByRef pageTitle As String, ByRef lastCell As Integer, ByRef cells As String(), ByRef panel As PanelLayoutHelper.PanelState)
        ' The page is chosen by the offset of pageCode from ConstantHashValue(1185). Offsets 0 to
        ' 6 and 9 have blocks. Offsets 7 and 8, and any other value, match no Case, and then
        ' nothing at all happens: pageTitle, lastCell and cells keep whatever the caller passed
        ' in, and no method is called on panel. A caller that reads cells after an unmatched code
        ' gets its own array back, possibly Nothing, not one sized here. With Visual Basic's
        ' default integer overflow checking, a pageCode far enough below the base throws
        ' OverflowException on the subtraction instead of reaching the Select.
        Select Case pageCode - ConstantTable2.ConstantHashValue(1185)
            ' A pageCode equal to ConstantHashValue(1185) runs this block. The same base plus 9
            ' runs the last block, and plus 7 or 8 runs none. Offset 0 builds every cell that
            ' offsets 1 and 2 build, plus the plain cell at slot 295 and the typed button at slot
            ' 18, which those two pages lack. Its cells at slots 2, 15, 6, 107 and 9 are the ones
            ' the later pages vary.
            Case 0
                ' Visual Basic scopes a variable declared inside a Case block to that block. Each
                ' page therefore declares its own copies, and they start as Nothing every time the
                ' block runs. part1 to part5 are filled for one caption and then refilled for the
                ' next, while part6 is read only for the first caption.
                Dim part1, part2, part3, part4, part5, part6, caption As String
                ' Every page, offset 9 included, reads its title from the same key 1139280, so
                ' pageTitle alone cannot tell the pages apart. A caller that needs to know which
                ' page was built has to keep its own pageCode.
                pageTitle = StringTable.GetString(1139280)
                ' lastCell is an output in its own right and is also read back by the next
                ' statement to size cells. This one key therefore decides both what the caller is
                ' told and how many slots the array has. Offsets 0 to 6 read key 448 here, and
                ' offset 9 reads key 299.
                lastCell = ConstantTable2.ConstantHashValue(448)
                ' cells gets lastCell + ConstantHashValue(1) slots, indexed from 0. For example,
                ' if lastCell came out as 40 and ConstantHashValue(1) as 1, the upper bound is 40
                ' + 1 - 1 = 40, giving 41 slots, 0 to 40. ReDim without Preserve replaces the
                ' caller's array with a new one whose slots all start as Nothing. Index lastCell
                ' exists only when ConstantHashValue(1) is positive. Every slot key written below
                ' must resolve under the new length, or the write throws IndexOutOfRangeException
                ' part-way through the page.
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                ' This first SetPageVisibility call runs before any cell is built, so every
                ' builder below works on the panel as this call leaves it. The flag is True
                ' exactly when ConstantHashValue(1) is nonzero. That same entry adds the extra
                ' slot to cells and feeds the BackupPage and RestoreBackup flags on offsets 3 to
                ' 6. Offsets 0 to 2 pass first entry 507 here, and offset 9 passes 614.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' part5 and part6 hold the two halves of the first caption. part5 is overwritten
                ' later to become the last text part of the second caption. part6 is read only
                ' once, when the first caption is joined.
                part5 = StringTable.GetString(1130775)
                part6 = StringTable.GetString(1156845)
                ' The & operator treats a Nothing operand as an empty string, so the result is a
                ' String even if one lookup returns Nothing. Key 1173270 is the separator placed
                ' between every pair of parts in this method's captions, including each separator
                ' slot in fourParts and fiveParts.
                caption = part5 & StringTable.GetString(1173270) & part6
                ' This is the only FormatCellWithValue cell in the page. Its caption goes through
                ' panel.ComposeText with an empty second argument, and ComposeText is evaluated before
                ' FormatCellWithValue runs. ComposeText therefore sees the panel as SetPageVisibility
                ' left it.
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                ' The two BuildLabelPositioned cells pass the same second, fourth and fifth entries. They differ
                ' only in text key and in the third entry, 161 here and 68 on the next line. All
                ' of offsets 0 to 6 build the pair identically.
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Offsets 0, 3 and 4 follow this label with the plain cell at slot 295 and the
                ' typed button at slot 18. Offsets 1, 2, 5 and 6 skip both and go straight to the
                ' next plain cell. The label pair itself is the same on all seven pages of offsets
                ' 0 to 6.
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The plain cell at slot 295 with key 1169905 is built on offsets 0, 3 and 4 only.
                ' Each time it comes directly before the typed button at slot 18, so the two
                ' appear and disappear together. Offset 9 reuses slot 295 for a FormatRaw cell
                ' with a different key.
                cells(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1169905))
                ' This typed button passes an empty sixth argument where the typed buttons at
                ' slots 518 and 152 pass a caption. It ends with 306 where they end with 657. Its
                ' text key 1206324 is shared with offset 9's typed button at slot 233. Offset 0
                ' passes 3106 and 3101 as the fourth and fifth entries. Offsets 1, 2, 5 and 6
                ' build nothing at slot 18.
                cells(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1206324), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3106), ConstantTable2.ConstantHashValue(3101), "", ConstantTable2.ConstantHashValue(306))
                ' The plain cell at slot 287 with key 1173400 is built on offsets 0 to 2 only.
                ' Offset 9 keeps slot 287 for key 1234752 and moves 1173400 to slot 21. Key
                ' 1173400 is also the second text of the button at slot 60, so any change to the
                ' string behind it reaches both cells.
                cells(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1173400))
                ' Key 1207256 sits at slot 296 on every page from 0 to 6. Offset 9 moves it to
                ' slot 23 and gives slot 296 to FormatDefault. Code that reads slot 296 therefore
                ' gets a different kind of cell on that page.
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                ' This plain cell, slot 272 with key 1205299, is built with the same slot and key
                ' on all eight pages.
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                ' The range buttons at slots ConstantHashValue(25) and ConstantHashValue(24) reuse
                ' text keys 1173962 and 1173054. Those keys also label the first two title, footer
                ' and button columns. The same two calls appear unchanged on all of offsets 0 to
                ' 6.
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Offset 9 builds both of these range buttons too, with the same types, text keys
                ' and fourth entries, but in other slots and with other last entries. The 1173962
                ' button goes to slot 7 with unit key 1254568 and last entry 3124. The 1173054
                ' button goes to slot 12 with last entry 176 instead of 2227.
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                ' Slot 273 with key 1193151 is the same plain cell on all eight pages, and on
                ' offsets 0 to 6 it is the last cell built before the fourParts caption is
                ' assembled.
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                ' part1 to part4 now take the four text parts of the fourParts caption, while
                ' part5 and part6 still hold the halves of the first caption. Reassigning caption
                ' below cannot alter the cell already built from it. Visual Basic strings are
                ' immutable, and the call that used the earlier caption has already returned.
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                ' fourParts has ConstantHashValue(6) slots, since its upper bound is that value
                ' minus 1. All seven slot keys written below must resolve inside that range or the
                ' write throws IndexOutOfRangeException. The array holds four text parts with the
                ' separator key 1173270 placed between each pair, which is three separators.
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                ' Each separator slot calls StringTable.GetString again instead of keeping the
                ' text in a local. All three calls pass key 1173270, so every separator slot gets
                ' what the lookup returns for that one key.
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                ' String.Concat joins the array slots in ascending index order. The order of the
                ' text in the caption therefore follows the values the seven slot keys resolve to,
                ' not the order of the statements above. Concat treats a slot that nothing wrote
                ' as an empty string, so an unused slot adds no text. To move a part within the
                ' caption, change its slot key; moving its line changes nothing.
                caption = String.Concat(fourParts)
                ' This is where the fourParts caption is used, as the sixth argument. The typed
                ' button at slot 152 takes the fiveParts caption in the same position, with the
                ' same text key 1139330, third entry 0 and last entry 657. The two differ only in
                ' slot and in their fourth and fifth entries: 3079/3080 here and 3082/3083 there.
                ' Both are built on offsets 0 to 2 only.
                cells(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3079), ConstantTable2.ConstantHashValue(3080), caption, ConstantTable2.ConstantHashValue(657))
                ' Six range buttons follow, at slots 8, 13, 14, 17, 519 and 71. Their fourth entry
                ' and unit text go with the range type. Types 458 and 88 take 330 and unit key
                ' 1139578, type 644 takes 645 and 1139639, and type 648 takes 649 and 1144794.
                ' Slot 8 is the only one of the six that offsets 3 to 6 also build.
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1173364), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1048))
                cells(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                ' Text key 1139543 with type 644 is built twice on offsets 0 to 2: here at slot 17
                ' with last entry 1049, and again at slot 521 with 3084.
                cells(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1049))
                ' This is the only type 88 range button on offsets 0 to 6. Offset 9 builds a type
                ' 88 button at slot 2 with its own texts, fourth entry 274 and last entry 3125.
                cells(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1173491), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1051))
                ' Key 1144831 with type 648 is also built twice: here at slot 71 with last entry
                ' 1052, and at slot 522 with 3085.
                cells(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(1052))
                ' part5 is overwritten here with the fifth text part of the second caption, which
                ' ends its use as the first half of the first caption. part1 to part4 take new
                ' keys too. Nothing from the fourParts caption carries into the fiveParts one
                ' except the shared separator key.
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                ' fiveParts is sized from key 25 where fourParts used key 6. It repeats fourParts'
                ' seven writes with the same slot keys, then adds a fourth separator at key 6 and
                ' part5 at key 24. All nine keys must resolve below ConstantHashValue(25), or the
                ' write throws IndexOutOfRangeException before caption is rebuilt.
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                ' Key 6 is used here as a slot index and earlier as the length of fourParts. The
                ' two arrays are separate objects, so this shared key ties nothing between them
                ' beyond reading the same ConstantHashValue entry.
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                ' Suppose the nine slot keys resolved to ascending positions in statement order.
                ' The caption would then read part1, separator, part2, separator, part3,
                ' separator, part4, separator, part5: five parts and four separators, one more of
                ' each than the fourParts caption.
                caption = String.Concat(fiveParts)
                ' This button is built right after the fiveParts caption is assigned, so caption
                ' holds that concatenation here. Moving this call above the assignment would hand
                ' it the fourParts caption instead, and nothing would fail to show it.
                cells(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3082), ConstantTable2.ConstantHashValue(3083), caption, ConstantTable2.ConstantHashValue(657))
                ' A second run of four range buttons repeats earlier ones in new slots. Slot 398
                ' repeats slot 13 and slot 520 repeats slot 14, with identical arguments. Slots
                ' 521 and 522 repeat 17 and 71 with new last entries. The buttons at slots 8 and
                ' 519 have no counterpart in this run, and the run is identical on offsets 0 to 2.
                cells(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                cells(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3084))
                cells(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3085))
                ' Slot 297 holds plain key 1193851 on every page from 0 to 6. Offset 9 builds key
                ' 1193851 as a plain cell at slot 282 and uses slot 297 for a raw cell.
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                ' Slot 282 holds a FormatRaw cell on offsets 0 to 6 but a FormatPlain cell on
                ' offset 9. The builder behind a slot, and not just its text, can therefore change
                ' between the two page families.
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1193982))
                ' This cell differs by page. Offsets 0 and 4 use range type entry 203 with text
                ' keys 1192017/1192253. Offsets 1 and 5 use 1194 with 1205100/1205231. Offsets 2
                ' and 6 use 967 with 1196857/1204036. Offset 3 builds no cell in this slot. The
                ' last entry also varies: 1077 on 0 and 4, 1083 on 1, 3087 on 2, 3117 on 5 and
                ' 3119 on 6. When editing a block, take this line from its matching page, not from
                ' the block just above it.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192017), StringTable.GetString(1192253), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1077))
                ' On offset 0 this cell uses unit key 1173158 and last entry 1078. Offset 1
                ' switches to unit key 1208936 with 1116. Offset 2 keeps 1173158 but also uses
                ' 1116. Offsets 3 to 6 keep 1173158 and change only the last entry.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1078))
                ' On offset 0 the four FormatRaw cells, at slots 282, 294, 300 and 268, each come
                ' directly before one or two range buttons of type 203 or 1326. All calls run in
                ' statement order on one shared panel. When reordering, keep each raw cell ahead
                ' of the buttons it precedes.
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1192619))
                ' Slot 12 is the only type 203 cell on this page with fourth entry 2761. Slots 15,
                ' 6 and 107, and the type 1326 cell at slot 9, pass 1197, and slot 2 passes 2759.
                ' Offsets 1 and 2 make this exact call too.
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1171478), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                ' Slot 300 with raw key 1171527 is identical on every page from 0 to 6. Offset 9
                ' does not build it.
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                ' Offset 0 gives cells ConstantHashValue(6), ConstantHashValue(107) and
                ' ConstantHashValue(9) unit key 1173158. Offsets 1 and 2 use 1206200 for the first
                ' two and 1206172 for the third. Offsets 3 to 6 return to 1173158 and leave out
                ' slot ConstantHashValue(9).
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                ' Slots 6 and 107 keep last entries 3088 and 1075 on every page from 0 to 6; only
                ' their unit key changes from page to page. Offset 9 builds both slots as typed
                ' buttons rather than range buttons.
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                cells(ConstantTable2.ConstantHashValue(268)) = panel.FormatRaw(StringTable.GetString(1165414))
                ' The range type 1326 cell and its raw heading at ConstantHashValue(268) exist
                ' only on offsets 0 to 2. Offsets 3 to 6 go straight from slot
                ' ConstantHashValue(107) to the MoveTo call.
                cells(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1326), PASS_2025.Enums._RangeType), StringTable.GetString(1173057), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3108))
                ' MoveTo gets the same two entries (245, 206) on every page, just before the cell at
                ' ConstantHashValue(304). Keep it ahead of that cell and of the label pair that
                ' follows.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Slot 304 with plain key 1173245 is built directly after MoveTo(245, 206) on all
                ' eight pages, so it is always the first cell built after that call.
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                ' BuildLabelTextBasic gets the same text key 1173200 and entries 1 and 207 on all
                ' eight pages, and it always fills slot 3.
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex is given ConstantHashValue(28), and two lines down slot
                ' ConstantHashValue(28) is filled from BuildLabelA. The two keys must stay equal, or the
                ' label refers to a slot that holds a different cell or Nothing. Offset 9 uses
                ' ConstantHashValue(16) in both places, which follows the same rule.
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' Indent and Unindent are always called as a pair around the cells between them, in
                ' every page. Keep a cell that must share the bracket inside it, and never keep
                ' one call without the other.
                panel.Indent()
                ' BuildLabelA takes no arguments, so nothing at the call site separates it from
                ' the BuildLabelA call for slot 11 except where it runs. Here it runs inside the
                ' Indent bracket. The slot 11 call runs after LayoutDefault with no Indent around
                ' it.
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault receives cells after every assignment above it, and the
                ' assignments below it run only after it returns. If LayoutDefault and a later
                ' line both write the same slot, the later line's value is the one that remains.
                ' The first argument is ConstantHashValue(1) on offsets 0 to 6 and
                ' ConstantHashValue(0) on offset 9.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                ' This call and the four after it take no arguments, and all five run after
                ' LayoutDefault returns. Their order and slot keys (11, 98, 448, 27, 136) are the
                ' same on all seven pages of offsets 0 to 6. Offset 9 keeps the order but puts
                ' FormatDefault at slot 296.
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(448), the key that set lastCell, so
                ' on offsets 0 to 6 this cell always sits in the slot numbered lastCell. Changing
                ' the lastCell key without changing this one, or the reverse, breaks that link.
                ' Offset 9 puts this cell at ConstantHashValue(296), a different key from its
                ' lastCell.
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC at slot 136 is the last cell built before the title block's
                ' SavePage and SetMargins(146, 206). Moving it below those calls would change
                ' which margin call precedes it.
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' This SavePage pairs with the RestorePage after the first title group, with
                ' SetMargins in between. Every page makes three such pairs, for titles, footers
                ' and buttons, one after another and never nested. A call added before that
                ' RestorePage runs under the margins set here. A call added after it runs under
                ' the LayoutColumns call that follows.
                panel.SavePage()
                ' Offsets 0 to 6 pass (146, 206) for both the title and footer first groups.
                ' Offset 9 uses SetLeftMargin(206) for its titles and SetMargins(206, 206) for its
                ' footers, so these entries cannot be copied between the families.
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' Title columns are tied across three lists by their text key. The title keys
                ' other than 1156805 and 1156907 each also label a footer and a BuildButtonBasic
                ' cell. For example, 1173962 appears at title 65, footer 41 and button 60; 1173054
                ' at 180, 42 and 115; 1148192 at 299, 750 and 57. Adding or removing such a column
                ' means editing all three lists. Offset 3 drops the 1148192 column from all three
                ' at once. MakeTitle and MakeFooter take identical arguments apart from the fourth
                ' entry, which is 211 for titles and 219 for footers.
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1153938 column has title slot 738, footer slot 737 and button slot 116 on
                ' every page from 0 to 6. It is one of the columns that offsets 3 to 6 keep
                ' unchanged.
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1173029 title is built on offsets 0 to 2 only. Offsets 3 to 6 build no
                ' title, footer or button with key 1173029, so slots 749, 746 and 117 are not
                ' filled there. On those pages slot 58 gets a different button in this column's
                ' place at the end of the button block.
                cells(ConstantTable2.ConstantHashValue(749)) = panel.MakeTitle(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This RestorePage closes the pair opened before SetMargins. The second title
                ' group is built outside the pair, after the LayoutColumns call below.
                panel.RestorePage()
                ' Title and footer blocks use identical margin and column entries on every page
                ' from 0 to 6. The button block uses its own: SetMargins(89, 309) and
                ' LayoutColumns(136, 206, 309).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ' Titles 1156805 and 1156907, at slots 472 and 72, are built on offsets 0 to 2
                ' only, together with their footers at slots 474 and 657.
                cells(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The title at slot 748 uses key 1162505 on offsets 0 to 3. Its footer at slot 43
                ' keeps 1162505 on offsets 0 to 2 and already uses 1215196 on offset 3.
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1173833 column (title 264, footer 301, button 59) and the 1173910 column
                ' (title 654, footer 745, button 54) are built unchanged on every page from 0 to
                ' 6. They end the second title and footer groups on each of those pages.
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                ' The plain cell at ConstantHashValue(307) and this button are the same calls on
                ' every page, including offset 9. Both are built after all the titles and before
                ' the grid or panel layout call.
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB sees cells with every title and both fixed cells above already set.
                ' Its first entry depends on the page: 3110 on offsets 0 to 2, 3104 on offset 3,
                ' and 3107 on offsets 4 to 6. Offset 9 calls LayoutPanel with 3137 and no fifth
                ' argument instead.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3110), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second visibility call runs after the grid and passes (218, 85) with the
                ' usual flag. Offset 9 has no call here and calls MoveTo with the same two entries
                ' at this point instead.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' TextHeadingE takes slot ConstantHashValue(278) on offsets 0 to 6 and slot
                ' ConstantHashValue(64) on offset 9.
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                ' The footer block repeats the title block step for step: SavePage, SetMargins,
                ' the first group, RestorePage, LayoutColumns and the second group. Every page
                ' passes the same LayoutColumns entries to its second title group and its second
                ' footer group.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' Footers use the same text keys in the same order as the titles. Each footer slot
                ' key differs from its title's slot key (65 against 41, 180 against 42, and so
                ' on), so the two lists must not be merged by slot.
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' On offsets 0 to 6 the 1173054 footer sits at slot 42, paired with title slot 180
                ' and button slot 115.
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1173029 footer closes the first footer group on offsets 0 to 2. On offsets 3
                ' to 6 that group ends at slot 737 instead.
                cells(ConstantTable2.ConstantHashValue(746)) = panel.MakeFooter(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ' The footers for 1156805 and 1156907, at slots 474 and 657, match the titles at
                ' slots 472 and 72 and are built on offsets 0 to 2 only.
                cells(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1173910 footer at slot 745 is the last footer built on every page from 0 to
                ' 6.
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The plain cell at ConstantHashValue(121) is built between the footer blocks and
                ' the button block on every page. On offsets 3 to 6 it comes after RestoreBackup.
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                ' The button block has its own SavePage/RestorePage pair. Every button in it uses
                ' type entry 7 and last entry 223. Only the two text keys and the fourth entry
                ' vary from one button to the next.
                panel.SavePage()
                ' SetMargins(89, 309) opens the first button group on offsets 0 to 6, and offset 9
                ' passes (206, 309) here. The second entry 309 matches the last entry of the
                ' LayoutColumns call that follows this group's RestorePage on every page.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' On offsets 0 to 6 the buttons at slots ConstantHashValue(85) and
                ' ConstantHashValue(194) are the same calls. The remaining first-group buttons
                ' differ between offsets 0 to 2 and 3 to 6: the first adds slots 563 and 658, and
                ' the second replaces 55 and 51 with new texts and entries.
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                ' The 1163584 button sits at slot 194 with fourth entry 1023 on offsets 0 to 6.
                ' Offset 9 builds it at slot 59 with 733 and does not build slot 194.
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' Slots 55 and 51 are used on every page but hold different buttons. On offsets 0
                ' to 2 they hold 1163708 and 1171369, on offsets 3 to 6 they hold 1214124 and
                ' 1214314, and on offset 9 they hold 1173962 and 1283203.
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163708), StringTable.GetString(1163702), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171369), StringTable.GetString(1171345), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171339), StringTable.GetString(1171441), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173330), StringTable.GetString(1173409), ConstantTable2.ConstantHashValue(3092), ConstantTable2.ConstantHashValue(223))
                ' The 1173054 button at slot 115, with unit key 1173413 and fourth entry 225, is
                ' the same call on all eight pages.
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' On offsets 0 to 6 the 1173962 button sits at slot 60 with unit key 1173400 and
                ' fourth entry 224. Offset 9 builds the same arguments at slot 55 and puts its
                ' 1292403 button at slot 60.
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' This RestorePage closes the third and last pair on the page. On offsets 0 to 2
                ' no SavePage is left open after it.
                panel.RestorePage()
                ' The second button group uses LayoutColumns(136, 206, 309) on every page from 0
                ' to 6. Offset 9 uses (160, 147, 309).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The button labelled with key 1148192 belongs to the same column as title 299 and
                ' footer 750. Offset 3 leaves out all three.
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                ' The 1153938 button at slot 116 is the same call on every page from 0 to 6. On
                ' offset 3 it is the first button of the second group, because the 1148192 button
                ' before it is absent there.
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                ' On offsets 0 to 2 slot 56 holds the 1162505 button, matching title 748 and
                ' footer 43 on those pages.
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1162505), StringTable.GetString(1154039), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                ' The 1173833 and 1173910 buttons at slots 59 and 54 are the same calls on every
                ' page from 0 to 6.
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' The 1173029 button at slot 117 is the last cell built on offsets 0 to 2. Offsets
                ' 3 to 6 build slot 58 in this position instead.
                cells(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173029), StringTable.GetString(1205409), ConstantTable2.ConstantHashValue(3098), ConstantTable2.ConstantHashValue(223))
                ' Return leaves the Sub at once. Select Case never falls through, and End Sub
                ' directly follows End Select, so the effect is the same as running to the end.
                ' The outputs already assigned stay with the caller.
                Return

            ' Offset 1 builds the same cells as offset 0 with three kinds of change. It has no
            ' plain cell at slot 295 and no typed button at slot 18. It changes the calls for
            ' slots 2 and 15. It gives slots 6, 107 and 9 other unit keys. Titles, footers,
            ' buttons and every layout call match offset 0 argument for argument.
            Case 1
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ' This page has no builder for slots 295 and 18, so those slots stay Nothing after
                ' this ReDim unless one of the PanelLayoutHelper calls writes them. Code that
                ' reads cells has to allow for Nothing in any slot a page does not build.
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offsets 0, 1 and 2 all open with SetPageVisibility(507, 160, flag), so the three
                ' pages make the same first call on the panel.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part5 = StringTable.GetString(1130775)
                part6 = StringTable.GetString(1156845)
                caption = part5 & StringTable.GetString(1173270) & part6
                ' Offsets 0 to 2 build this caption from the same keys, 1130775 and 1156845.
                ' Offsets 3 to 6 use 1224589 and 1224666 with the same separator.
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Here the label pair is followed directly by the plain cell at slot 287. No typed
                ' button is built before the caption buttons at slots 518 and 152.
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1173400))
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                ' The fourParts size key and all seven slot keys are the same on every page that
                ' builds this caption. A change in ConstantHashValue that puts a slot key out of
                ' range therefore breaks this caption on all of those pages at once.
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                ' This is identical to offset 0's slot 518 button. Offsets 0 to 2 share this call
                ' and the one at slot 152 exactly.
                cells(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3079), ConstantTable2.ConstantHashValue(3080), caption, ConstantTable2.ConstantHashValue(657))
                ' On offsets 0 to 2 slot 8 holds text 1173364 with last entry 1048. Offsets 3 to 6
                ' keep the type, unit key and fourth entry but change both of those.
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1173364), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1048))
                cells(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                cells(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1049))
                cells(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1173491), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1051))
                cells(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(1052))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                ' The fiveParts caption is used here, as on offset 0. Nothing later on this page
                ' reads caption again.
                cells(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3082), ConstantTable2.ConstantHashValue(3083), caption, ConstantTable2.ConstantHashValue(657))
                cells(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                cells(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3084))
                cells(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3085))
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1193982))
                ' Only this page uses last entry 1083 for range type 1194; offset 5 uses the same
                ' type with 3117.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), PASS_2025.Enums._RangeType), StringTable.GetString(1205100), StringTable.GetString(1205231), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1083))
                ' Offset 1 is the only page that gives this cell unit key 1208936.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1208936), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1116))
                ' Raw heading key 1192619 at slot 294 is shared by offsets 0 to 2.
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1192619))
                ' Slot 12 is unchanged from offset 0, unlike slot 15 just above it.
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1171478), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                ' Offsets 1 and 2 give cells ConstantHashValue(6) and ConstantHashValue(107) unit
                ' key 1206200 instead of 1173158.
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1206200), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1206200), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                cells(ConstantTable2.ConstantHashValue(268)) = panel.FormatRaw(StringTable.GetString(1165414))
                ' On offsets 1 and 2 this cell uses unit key 1206172; offset 0 uses 1173158.
                cells(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1326), PASS_2025.Enums._RangeType), StringTable.GetString(1173057), StringTable.GetString(1206172), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3108))
                ' On every page from 0 to 6 the cells after MoveTo(245, 206) are built in the same
                ' order with the same slot keys, up to the title block's SavePage.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' On this page LayoutDefault is handed cells with slots 295 and 18 still Nothing.
                ' On offset 0 those slots are filled by now, so LayoutDefault receives a different
                ' array on the two pages.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The title block that opens here is the same as offset 0's: ten titles in two
                ' groups of five.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(749)) = panel.MakeTitle(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This is the same grid entry, 3110, as on offsets 0 and 2. LayoutGridB's fourth
                ' and fifth arguments, 85 and 1, are the same on every page that calls it.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3110), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                ' As on offset 0, the footer block here builds five footers, calls RestorePage and
                ' LayoutColumns(708, 309, 206), then builds five more.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(746)) = panel.MakeFooter(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' On offsets 0 to 2 slot 121 is built straight after the last footer, and no
                ' BackupPage or RestoreBackup runs anywhere on the page.
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                ' On this page the button block builds eight buttons in its first group and six in
                ' its second. Offset 3 builds six and five, offsets 4 to 6 build six and six, and
                ' offset 9 builds five and four.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163708), StringTable.GetString(1163702), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171369), StringTable.GetString(1171345), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171339), StringTable.GetString(1171441), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173330), StringTable.GetString(1173409), ConstantTable2.ConstantHashValue(3092), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1162505), StringTable.GetString(1154039), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173029), StringTable.GetString(1205409), ConstantTable2.ConstantHashValue(3098), ConstantTable2.ConstantHashValue(223))
                ' When this block returns, pageTitle and lastCell hold the same values as after
                ' offset 0. Only the contents of some slots differ.
                Return

            ' Offset 2 matches offset 1 except in two places. Cell ConstantHashValue(2) uses range
            ' type 967 with texts 1196857/1204036 and last entry 3087. Cell ConstantHashValue(15)
            ' goes back to unit key 1173158 while keeping last entry 1116.
            Case 2
                ' Offset 2 builds both captions from exactly the same keys as offsets 0 and 1, so
                ' its fourParts and fiveParts captions match theirs.
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part5 = StringTable.GetString(1130775)
                part6 = StringTable.GetString(1156845)
                caption = part5 & StringTable.GetString(1173270) & part6
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1173400))
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                cells(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3079), ConstantTable2.ConstantHashValue(3080), caption, ConstantTable2.ConstantHashValue(657))
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1173364), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1048))
                cells(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                cells(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1049))
                cells(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1173491), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1051))
                cells(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(1052))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                cells(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1139330), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3082), ConstantTable2.ConstantHashValue(3083), caption, ConstantTable2.ConstantHashValue(657))
                cells(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139428), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                cells(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1139568), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                cells(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1139543), StringTable.GetString(1139639), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3084))
                cells(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1144831), StringTable.GetString(1144794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3085))
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1193982))
                ' Range type 967 appears on offsets 2 and 6 only, with last entries 3087 and 3119
                ' respectively.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(967), PASS_2025.Enums._RangeType), StringTable.GetString(1196857), StringTable.GetString(1204036), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3087))
                ' Slot 15 here combines offset 0's unit key 1173158 with offset 1's last entry
                ' 1116. Neither of the other two pages can be copied whole for this cell.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1116))
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1192619))
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1171478), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                ' Slots 6 and 107 use unit key 1206200 here, exactly as on offset 1.
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1206200), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1206200), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                cells(ConstantTable2.ConstantHashValue(268)) = panel.FormatRaw(StringTable.GetString(1165414))
                ' This is the same call as offset 1's slot 9, unit key 1206172 included. Offset 2
                ' is the last page that builds slot 9 and the raw cell at slot 268.
                cells(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1326), PASS_2025.Enums._RangeType), StringTable.GetString(1173057), StringTable.GetString(1206172), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3108))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' As on offset 1, slots 295 and 18 are Nothing when LayoutDefault runs on this
                ' page.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(749)) = panel.MakeTitle(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB gets 3110 here, as on offsets 0 and 1. No later page passes that
                ' entry.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3110), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(746)) = panel.MakeFooter(StringTable.GetString(1173029), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1156805), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1156907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163708), StringTable.GetString(1163702), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171369), StringTable.GetString(1171345), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1171339), StringTable.GetString(1171441), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173330), StringTable.GetString(1173409), ConstantTable2.ConstantHashValue(3092), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1162505), StringTable.GetString(1154039), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173029), StringTable.GetString(1205409), ConstantTable2.ConstantHashValue(3098), ConstantTable2.ConstantHashValue(223))
                ' Offset 2 ends with the same fourteen buttons as offsets 0 and 1, in the same
                ' slots and order.
                Return

            ' Offset 3 begins the second family of pages, offsets 3 to 6. These use visibility
            ' entry 708 here and caption keys 1224589/1224666. A single range button at slot
            ' ConstantHashValue(8) (text 1223677, last 3102) replaces the six-button set and its
            ' typed button. A range type 887 button goes at slot ConstantHashValue(7). The raw
            ' heading keys are 1225259 and 1225415. Title, footer and column entries are narrower,
            ' and the second footer group is wrapped with BackupPage/RestoreBackup.
            Case 3
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ' Offsets 3 to 6 size cells from the same key as offsets 0 to 2. All seven pages
                ' therefore have the same number of slots even though they fill different ones.
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                ' The first visibility entry is 708 on offsets 3 and 4, 265 on offset 5 and 740 on
                ' offset 6. The other two arguments are unchanged from offsets 0 to 2.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Offsets 3 to 6 share these first-caption keys, 1224589 and 1224666, and the same
                ' separator. Only the two halves differ from offsets 0 to 2.
                part5 = StringTable.GetString(1224589)
                part6 = StringTable.GetString(1224666)
                caption = part5 & StringTable.GetString(1173270) & part6
                ' FormatCellWithValue gets the same entries 1, 3078 and 116 on offsets 0 to 6.
                ' Only the caption behind ComposeText changes between the two families.
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1169905))
                ' On offset 3 the typed button at slot ConstantHashValue(18) passes 3111/3112 as
                ' its fourth and fifth entries; offset 4 passes 3115/3116.
                cells(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1206324), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3111), ConstantTable2.ConstantHashValue(3112), "", ConstantTable2.ConstantHashValue(306))
                ' Offsets 3 to 6 never build slot 287, so on this page slot 296's plain cell
                ' follows the typed button directly.
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                ' On offsets 3 to 6 slot ConstantHashValue(8) holds the only range button of this
                ' set. It uses text key 1223677 and last entry 3102, where offsets 0 to 2 use
                ' 1173364 and 1048.
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1223677), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                ' Range type 887 appears only on offsets 3 to 6, always at slot
                ' ConstantHashValue(7). Offsets 0 to 2 leave that slot to other cells or empty.
                cells(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1221824), StringTable.GetString(1228601), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                ' On offsets 3 to 6 slot 297's plain cell with key 1193851 comes right after the
                ' slot 7 range button. Offsets 0 to 2 build it after the second run of range
                ' buttons.
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                ' Offsets 3 to 6 use raw heading key 1225259 in this slot, and 1225415 at slot
                ' ConstantHashValue(294). Offsets 0 to 2 use 1193982 and 1192619.
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1225259))
                ' The last entry of this cell is 3113 on offsets 3 and 4, 3118 on offset 5 and
                ' 3120 on offset 6.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3113))
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1225415))
                ' Offsets 3 to 6 give slot ConstantHashValue(12) text key 1225573 and last entry
                ' 1076. Offsets 0 to 2 use 1171478 and 1079.
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1225573), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1076))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault sees a different array on this page than on offset 0. Slot 7 holds
                ' the type 887 range button. Slots 2, 9, 268, 287, 518, 152, 13, 14, 17, 519, 71,
                ' 398, 520, 521 and 522 are not built.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The title block opens the same way as on offsets 0 to 2. The differences are in
                ' how many titles each group builds and in the LayoutColumns entries.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 3 builds only three titles before RestorePage: 65, 180 and 738. The
                ' 1148192 title at slot ConstantHashValue(299) is absent, along with its footer
                ' and button.
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                ' From offset 3 on, both the title and footer second groups use LayoutColumns(708,
                ' 206, 206).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' Offset 3 keeps key 1162505 for the title at slot 748, as offsets 0 to 2 do. Its
                ' footer at slot 43 and its button at slot 56 use 1215196.
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1162505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 3's second title group has three titles (748, 264, 654) after three in
                ' the first group: six titles against ten on offsets 0 to 2 and seven on offsets 4
                ' to 6.
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Offset 3 passes grid entry 3104 to LayoutGridB; offsets 4 to 6 pass 3107.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3104), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second SetPageVisibility call is unchanged from offsets 0 to 2 even though
                ' the opening one changed. Within offsets 0 to 6 only the opening call's first
                ' entry varies.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 3's first footer group ends with the 1153938 footer at slot 737: three
                ' footers where offsets 0 to 2 have five.
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offsets 3 to 6 call BackupPage after the first footer group and before
                ' RestorePage, and RestoreBackup after the second group. The plain cell at
                ' ConstantHashValue(121) and the button block's SavePage therefore come after
                ' RestoreBackup rather than straight after the second footer group, as they do on
                ' offsets 0 to 2. Both calls take the same flag built from ConstantHashValue(1).
                ' Moving either call changes which of the RestorePage, LayoutColumns and footer
                ' calls fall between them, and so which panel state the later cells are built
                ' under.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                ' On offsets 3 to 6 this RestorePage runs between BackupPage and RestoreBackup. On
                ' the other pages it stands alone.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' On offsets 3 to 6 the footer at slot ConstantHashValue(43) uses text key
                ' 1215196. The button at slot ConstantHashValue(56) uses the same key.
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                ' The button block has the same shape as on offsets 0 to 2: SavePage,
                ' SetMargins(89, 309), first group, RestorePage, LayoutColumns(136, 206, 309),
                ' second group.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' On offsets 3 to 6 the buttons at slots ConstantHashValue(55) and
                ' ConstantHashValue(51) have new texts and fourth entries (3105, 3104). The 563
                ' and 658 buttons used by offsets 0 to 2 are absent.
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214124), StringTable.GetString(1214321), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214314), StringTable.GetString(1212910), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                ' On offsets 3 to 6 the button at slot ConstantHashValue(56) takes key 1215196 and
                ' fourth entry 3114. It matches the footer at slot ConstantHashValue(43).
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1215196), StringTable.GetString(1220089), ConstantTable2.ConstantHashValue(3114), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(58) holds a button only on offsets 3 to 6, built with
                ' keys 1220168/1220387. Offsets 0 to 2 put the 1173029 button at slot
                ' ConstantHashValue(117) instead.
                cells(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1220168), StringTable.GetString(1220387), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' On offset 3 the last cell built is the slot 58 button. Slots 57, 117, 563 and
                ' 658 are not built on this page.
                Return

            ' Offset 4 matches offset 3 except in these ways. The typed button passes 3115/3116.
            ' Slot ConstantHashValue(2) is present with the same arguments as offset 0. The
            ' 1148192 column is back in titles (299), footers (750) and buttons (57). The title at
            ' slot ConstantHashValue(748) uses key 1215196. The grid entry is 3107.
            Case 4
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part5 = StringTable.GetString(1224589)
                part6 = StringTable.GetString(1224666)
                caption = part5 & StringTable.GetString(1173270) & part6
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Offsets 3 and 4 are the only pages of the second family that build slots 295 and
                ' 18. Offsets 5 and 6 drop both, as offsets 1 and 2 do.
                cells(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1169905))
                cells(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1206324), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3115), ConstantTable2.ConstantHashValue(3116), "", ConstantTable2.ConstantHashValue(306))
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1223677), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                cells(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1221824), StringTable.GetString(1228601), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1225259))
                ' Offset 4 repeats offset 0's call for this slot, with range type 203 and last
                ' entry 1077. Offset 3 leaves the slot empty.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192017), StringTable.GetString(1192253), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1077))
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3113))
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1225415))
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1225573), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1076))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 4 brings back the 1148192 title at slot 299, so its first title group has
                ' four titles where offset 3 has three.
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' From offset 4 on, the title at slot ConstantHashValue(748) takes key 1215196,
                ' matching footer 43 and button 56.
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1148192 footer at slot 750 returns here with its title, and the button at
                ' slot 57 returns below. Offset 4's three lists again share this column.
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the same BackupPage/RestoreBackup bracket as on offset 3, around the
                ' RestorePage and the second footer group.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214124), StringTable.GetString(1214321), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214314), StringTable.GetString(1212910), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The 1148192 button at slot 57 opens the second button group on offsets 4 to 6,
                ' as on offsets 0 to 2.
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1215196), StringTable.GetString(1220089), ConstantTable2.ConstantHashValue(3114), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1220168), StringTable.GetString(1220387), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' Offset 4 ends with six buttons in each group, and its last cell is the slot 58
                ' button, as on offsets 3, 5 and 6.
                Return

            ' Offset 5 matches offset 4 except in these ways. Visibility entry is 265. There are
            ' no cells at ConstantHashValue(295) and ConstantHashValue(18). Slot
            ' ConstantHashValue(2) uses range type 1194 with last entry 3117. Slot
            ' ConstantHashValue(15) ends in 3118.
            Case 5
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offset 5 is the only page whose first visibility entry is 265.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part5 = StringTable.GetString(1224589)
                part6 = StringTable.GetString(1224666)
                caption = part5 & StringTable.GetString(1173270) & part6
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' With slots 295 and 18 absent, LayoutDefault and LayoutGridB see those slots as
                ' Nothing on this page, as on offsets 1, 2 and 6.
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1223677), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                ' Slot 7's type 887 button uses the same arguments on offsets 3 to 6. Among this
                ' family's range buttons, only slots 2 and 15 vary from page to page.
                cells(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1221824), StringTable.GetString(1228601), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1225259))
                ' This uses the same range type and texts as offset 1's slot ConstantHashValue(2),
                ' but the last entry is 3117 instead of 1083.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), PASS_2025.Enums._RangeType), StringTable.GetString(1205100), StringTable.GetString(1205231), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3117))
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3118))
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1225415))
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1225573), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1076))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The BackupPage/RestoreBackup bracket is built the same way on offsets 3 to 6.
                ' Offset 5 differs from offset 4 only in calls made before the title block.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214124), StringTable.GetString(1214321), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214314), StringTable.GetString(1212910), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1215196), StringTable.GetString(1220089), ConstantTable2.ConstantHashValue(3114), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1220168), StringTable.GetString(1220387), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                Return

            ' Offset 6 matches offset 5 except in these ways. Visibility entry is 740. Slot
            ' ConstantHashValue(2) uses range type 967 with last entry 3119. Slot
            ' ConstantHashValue(15) ends in 3120.
            Case 6
                Dim part1, part2, part3, part4, part5, part6, caption As String
                pageTitle = StringTable.GetString(1139280)
                lastCell = ConstantTable2.ConstantHashValue(448)
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(740), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part5 = StringTable.GetString(1224589)
                part6 = StringTable.GetString(1224666)
                caption = part5 & StringTable.GetString(1173270) & part6
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1169732), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1169828), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1205369), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                part1 = StringTable.GetString(1193213)
                part2 = StringTable.GetString(1193182)
                part3 = StringTable.GetString(1193268)
                part4 = StringTable.GetString(1173188)
                Dim fourParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                fourParts(ConstantTable2.ConstantHashValue(0)) = part1
                fourParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(2)) = part2
                fourParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(7)) = part3
                fourParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fourParts(ConstantTable2.ConstantHashValue(8)) = part4
                caption = String.Concat(fourParts)
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1223677), StringTable.GetString(1139578), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                part1 = StringTable.GetString(1171503)
                part2 = StringTable.GetString(1192607)
                part3 = StringTable.GetString(1192583)
                part4 = StringTable.GetString(1192762)
                part5 = StringTable.GetString(1208287)
                Dim fiveParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fiveParts(ConstantTable2.ConstantHashValue(0)) = part1
                fiveParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(2)) = part2
                fiveParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(7)) = part3
                fiveParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(8)) = part4
                fiveParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1173270)
                fiveParts(ConstantTable2.ConstantHashValue(24)) = part5
                caption = String.Concat(fiveParts)
                cells(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1221824), StringTable.GetString(1228601), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1193851))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1225259))
                ' This uses the same range type and texts as offset 2's slot ConstantHashValue(2),
                ' but the last entry is 3119 instead of 3087.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(967), PASS_2025.Enums._RangeType), StringTable.GetString(1196857), StringTable.GetString(1204036), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3119))
                ' Apart from the opening visibility call, this cell and slot 2 are the only calls
                ' whose arguments separate offset 6 from offset 5.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1192244), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3120))
                cells(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1225415))
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1225573), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1076))
                cells(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1171527))
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178135), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1178210), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), cells, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1148192), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1153938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1215196), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1173833), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1173910), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1165683), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214124), StringTable.GetString(1214321), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1214314), StringTable.GetString(1212910), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                cells(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1148192), StringTable.GetString(1148196), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1153938), StringTable.GetString(1153942), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1215196), StringTable.GetString(1220089), ConstantTable2.ConstantHashValue(3114), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173833), StringTable.GetString(1173947), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173910), StringTable.GetString(1173999), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1220168), StringTable.GetString(1220387), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' Offsets 4, 5 and 6 end with identical button blocks: the same twelve buttons in
                ' the same slots and order.
                Return

            ' Offset 9 is a separate page and shares only the outline of the others. Its lastCell
            ' comes from key 299, not 448. It has its own captions and range buttons, no fourParts
            ' or fiveParts captions, and single cells wrapped in Indent/Unindent. LayoutPanel is called
            ' where the others call LayoutGridB. Its titles, footers and buttons use different
            ' slot keys. Slot keys and margin entries cannot be carried between this block and
            ' offsets 0 to 6.
            Case 9
                ' Offset 9 declares only caption, because it assembles no multi-part captions.
                Dim caption As String
                pageTitle = StringTable.GetString(1139280)
                ' Offset 9 reads key 299 for lastCell, so its array can have a different length
                ' from offsets 0 to 6. Every slot key below must resolve under lastCell plus
                ' ConstantHashValue(1).
                lastCell = ConstantTable2.ConstantHashValue(299)
                ReDim cells(lastCell + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offset 9 opens with visibility entry 614. Its second and third arguments match
                ' the opening call on every other page.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(614), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Here the caption is a single text key passed through ComposeText. It goes to
                ' FormatCellRange, which takes two entries (3121, 3122) before the caption, where
                ' offsets 0 to 6 use FormatCellWithValue.
                caption = panel.ComposeText(StringTable.GetString(1235356), "")
                ' FormatCellRange ends with 85 where FormatCellWithValue ends with 116 on the
                ' other pages. The cell still goes to slot 1, as on every page.
                cells(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3121), ConstantTable2.ConstantHashValue(3122), caption, ConstantTable2.ConstantHashValue(85))
                ' Offset 9's BuildLabelPositioned cell uses entries 451 and 8. Offsets 0 to 6 use 165 with 161 or
                ' 68. There is no second BuildLabelPositioned cell on this page.
                cells(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1235409), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot 728 with plain key 1235548, and the label at slot 729, are built only on
                ' this page.
                cells(ConstantTable2.ConstantHashValue(728)) = panel.FormatPlain(StringTable.GetString(1235548))
                ' BuildLabelPlain is called only here, with a single text argument and no entries.
                cells(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelPlain(StringTable.GetString(1235586))
                ' Indent and Unindent bracket just one cell here, the label at slot
                ' ConstantHashValue(730). Label 729 just above is outside the bracket.
                panel.Indent()
                ' BuildLabelWithHeight is called only here. It takes one text key and entry 360.
                cells(ConstantTable2.ConstantHashValue(730)) = panel.BuildLabelWithHeight(StringTable.GetString(1235745), ConstantTable2.ConstantHashValue(360))
                panel.Unindent()
                cells(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1234752))
                ' This typed button's sixth argument comes straight from StringTable (key
                ' 1232911), not from ComposeText or a concatenation. Its fourth and fifth entries
                ' are 3123 and 1101. Its last entry, 191, is shared with the typed buttons at
                ' slots 4 and 6.
                cells(ConstantTable2.ConstantHashValue(233)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1206324), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3123), ConstantTable2.ConstantHashValue(1101), StringTable.GetString(1232911), ConstantTable2.ConstantHashValue(191))
                cells(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1207256))
                cells(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetString(1173400))
                cells(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1205299))
                cells(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1173962), StringTable.GetString(1254568), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                cells(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1173054), StringTable.GetString(1193030), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                cells(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1193151))
                ' Slot 2 holds a type 88 range button on this page, with texts 1254737 and 1248199
                ' and fourth entry 274. On offsets 0 to 6 slot 2 holds a type 203, 1194 or 967
                ' button, or nothing.
                cells(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1254737), StringTable.GetString(1248199), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                cells(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1193851))
                ' Slots ConstantHashValue(297) and ConstantHashValue(298) are built from the same
                ' text key 1272449. Only 298 sits inside Indent/Unindent.
                cells(ConstantTable2.ConstantHashValue(297)) = panel.FormatRaw(StringTable.GetString(1272449))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetString(1272449))
                panel.Unindent()
                ' Slots ConstantHashValue(15) and ConstantHashValue(107) share text key 1272565.
                ' The typed button at 107 passes ConstantHashValue(1) as its third argument. Every
                ' other typed button in this method passes ConstantHashValue(0) there.
                cells(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(1272565), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(819))
                ' Its sixth argument is an empty string and its last entry 338. The other typed
                ' buttons on this page pass a caption key and 191.
                cells(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1272565), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3127), ConstantTable2.ConstantHashValue(3128), "", ConstantTable2.ConstantHashValue(338))
                ' Slot 299 is the key that set lastCell on this page, so this raw cell, key
                ' 1272621, sits in the slot numbered lastCell. The write succeeds only when
                ' ConstantHashValue(1) is positive, the same condition the FormatDefault write
                ' depends on for offsets 0 to 6.
                cells(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetString(1272621))
                ' BuildToolButtonBasic appears only here. It takes a single _ToolButton value from
                ' entry 8.
                cells(ConstantTable2.ConstantHashValue(62)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' The typed buttons at slots 233, 4 and 6 share one pattern: a text key, 0, a
                ' fourth entry, a fifth entry (1104 here), a caption key and 191.
                cells(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1270847), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3129), ConstantTable2.ConstantHashValue(1104), StringTable.GetString(1270945), ConstantTable2.ConstantHashValue(191))
                ' The type 19 range buttons at slots 8, 236 and 24 all pass unit key 1208936 and
                ' fourth entry 3126. The type 1 button at slot 15 also passes 3126, with unit key
                ' 1173158. Only the text key and last entry vary among these four.
                cells(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1270931), StringTable.GetString(1208936), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3130))
                ' This button passes its own last entry, 3132, instead of the 223 shared by every
                ' other BuildButtonBasic cell.
                cells(ConstantTable2.ConstantHashValue(18)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1271031), StringTable.GetString(1270996), ConstantTable2.ConstantHashValue(3131), ConstantTable2.ConstantHashValue(3132))
                ' Slot 295 holds a raw cell here, key 1287785. On offsets 0, 3 and 4 it holds a
                ' plain cell.
                cells(ConstantTable2.ConstantHashValue(295)) = panel.FormatRaw(StringTable.GetString(1287785))
                cells(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1287863), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3133), ConstantTable2.ConstantHashValue(3134), StringTable.GetString(1287972), ConstantTable2.ConstantHashValue(191))
                cells(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1288087), StringTable.GetString(1208936), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(1085))
                ' Here one Indent/Unindent pair brackets two range buttons, at slots
                ' ConstantHashValue(24) and ConstantHashValue(25). Keep both inside the bracket.
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1286228), StringTable.GetString(1208936), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3135))
                ' Slot 25 holds a type 118 button with fourth entry 2042 here. On offsets 0 to 6
                ' it holds the type 3 button for 1173962.
                cells(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), PASS_2025.Enums._RangeType), StringTable.GetString(1293559), StringTable.GetString(1173158), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3136))
                panel.Unindent()
                ' From MoveTo to TextHeadingC this page follows the sequence used by offsets 0 to
                ' 6. It differs only in slot 16 in place of 28, LayoutDefault's first argument,
                ' and the slot FormatDefault fills.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1173245))
                cells(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1173200), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label refers to ConstantHashValue(16), and slot ConstantHashValue(16) is
                ' filled from BuildLabelA two lines down. The keys match here as they do on offsets 0 to
                ' 6 with 28.
                cells(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                cells(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' Offset 9 passes ConstantHashValue(0) to LayoutDefault, where offsets 0 to 6 pass
                ' ConstantHashValue(1).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), cells, panel)
                cells(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                cells(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(296), so on this page it is not
                ' tied to lastCell.
                cells(ConstantTable2.ConstantHashValue(296)) = panel.FormatDefault()
                cells(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                ' SetLeftMargin is called only here. Offset 9's first title group is built under
                ' it, while its first footer group gets SetMargins(206, 206).
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                ' Offset 9 builds seven titles, three in the first group and four in the second.
                ' Each has a matching footer and a button with the same text key.
                cells(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 9 puts the 1173054 title at slot ConstantHashValue(120) and its footer at
                ' ConstantHashValue(49). Offsets 0 to 6 use 180 and 42.
                cells(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1292403 column has title slot 261, footer slot 61 and button slot 60 on this
                ' page.
                cells(ConstantTable2.ConstantHashValue(261)) = panel.MakeTitle(StringTable.GetString(1292403), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                ' Both the title and footer second groups use LayoutColumns(191, 147, 206) on this
                ' page. Change them together.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                ' Title slots 262, 526, 527 and 218 pair with footer slots 52, 53, 271 and 636, in
                ' the same text-key order.
                cells(ConstantTable2.ConstantHashValue(262)) = panel.MakeTitle(StringTable.GetString(1284617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(526)) = panel.MakeTitle(StringTable.GetString(1284815), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(527)) = panel.MakeTitle(StringTable.GetString(1283209), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(218)) = panel.MakeTitle(StringTable.GetString(1283203), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1169874))
                cells(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1188076), StringTable.GetString(1188124), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel takes the place of LayoutGridB and gets no fifth argument. MoveTo with
                ' (218, 85) then takes the place of the second SetPageVisibility call.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3137), cells, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                cells(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                ' SetMargins(206, 206) opens the footers here, where offsets 0 to 6 pass (146,
                ' 206).
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1173962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(49)) = panel.MakeFooter(StringTable.GetString(1173054), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(61)) = panel.MakeFooter(StringTable.GetString(1292403), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                cells(ConstantTable2.ConstantHashValue(52)) = panel.MakeFooter(StringTable.GetString(1284617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(53)) = panel.MakeFooter(StringTable.GetString(1284815), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(271)) = panel.MakeFooter(StringTable.GetString(1283209), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1283203 footer at slot 636 is the last footer on this page, matching the
                ' last title at slot 218.
                cells(ConstantTable2.ConstantHashValue(636)) = panel.MakeFooter(StringTable.GetString(1283203), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                cells(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1171397))
                panel.SavePage()
                ' The buttons use SetMargins(206, 309) and then LayoutColumns(160, 147, 309).
                ' Column keys land in different slots than on offsets 0 to 6: 1173962 is at
                ' ConstantHashValue(55) here and at ConstantHashValue(60) there. Slot keys
                ' therefore cannot be copied between the two layouts.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The 1165575 button at slot 85 keeps the text key used on offsets 0 to 6. It
                ' takes unit key 1283631 and fourth entry 735 instead of 1165683 and 3091.
                cells(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1165575), StringTable.GetString(1283631), ConstantTable2.ConstantHashValue(735), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1163584), StringTable.GetString(1163591), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173054), StringTable.GetString(1173413), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1173962), StringTable.GetString(1173400), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' The 1283203 button sits in the first button group, while its title and footer
                ' are in the second title and footer groups.
                cells(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1283203), StringTable.GetString(1283928), ConstantTable2.ConstantHashValue(3138), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                ' The second button group opens with the 1292403 button, whose title and footer
                ' are in the first groups. The other three buttons here match titles in the second
                ' title group.
                cells(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1292403), StringTable.GetString(1282144), ConstantTable2.ConstantHashValue(3139), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1284617), StringTable.GetString(1282243), ConstantTable2.ConstantHashValue(3140), ConstantTable2.ConstantHashValue(223))
                cells(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1284815), StringTable.GetString(1282618), ConstantTable2.ConstantHashValue(3141), ConstantTable2.ConstantHashValue(223))
                ' This block has no Return. Visual Basic Case blocks never fall through, so
                ' execution leaves through End Select and the Sub ends just as the other pages do.
                cells(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1283209), StringTable.GetString(1282581), ConstantTable2.ConstantHashValue(3142), ConstantTable2.ConstantHashValue(223))
        End Select
    End Sub
End Module
