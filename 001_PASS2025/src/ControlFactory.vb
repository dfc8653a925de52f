''' <summary>
''' Builds the input form for one screen code. It fills a string slot array from the panel builders
''' and sets the panel's page visibility, margins and column layout along the way.
''' </summary>
Module ControlFactory
    ''' <summary>
    ''' groupName, lastIndex, controls and panel are outputs; controlCode is only read and is never
    ''' written back. If a code matches no Case, all four outputs are left exactly as the caller
    ''' passed them and no error is raised. So a caller cannot assume the array was rebuilt.
    ''' </summary>
    Public Sub BuildControls(ByRef controlCode As Integer, ByRef groupName As String,
                             ByRef lastIndex As Integer, ByRef controls() As String,
                             ByRef panel As PanelLayoutHelper.PanelState)

        ' The case number is the offset of controlCode from ConstantHashValue(1562). For example,
        ' a controlCode equal to that value plus 2 selects Case 2. Only offsets 0 through 4 are
        ' handled, and there is no Case Else.
        Select Case controlCode - ConstantTable2.ConstantHashValue(1562)

            ' Case 0 differs from the others in several places: the first SetPageVisibility value
            ' (ConstantHashValue(2038)), the last argument for slot 24, and slot 9's button. It
            ' also has no FormatRaw slots, fewer titles and footers, and slot 58's button comes
            ' after LayoutColumns.
            Case 0
                ' Every case sets this same group string, so the group name alone does not tell
                ' which case ran.
                groupName = StringTable.GetString(1441629)

                ' Each Case block is its own scope in Visual Basic, which is why every case can
                ' declare these names again. Their values never carry from one case to another.
                Dim prefix, suffix, caption, word1, word2, word3, word4 As String

                ' lastIndex is also used as a slot index for the first title below
                ' (controls(ConstantHashValue(448))). The upper bound set on the next line must
                ' therefore reach at least lastIndex.
                lastIndex = ConstantTable2.ConstantHashValue(448)
                ' The upper bound is lastIndex + ConstantHashValue(1) - 1, so ConstantHashValue(1)
                ' must be 1 or more for the title slot to exist. For example, with lastIndex 40
                ' and an added value of 2, the bound is 41, giving 42 slots, 0 through 41. ReDim
                ' without Preserve discards whatever the caller's array held. Every new slot
                ' starts as Nothing, and any slot this case never writes reaches the caller as
                ' Nothing. Every index used below must be no higher than this bound, or the
                ' assignment throws IndexOutOfRangeException.
                ReDim controls(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' The third argument is a Boolean that is True whenever ConstantHashValue(1) is
                ' nonzero. Only the first argument of this first call differs between cases: 2038
                ' here, then 169, 2290, 1067 and 416 in Cases 1 to 4.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(2038), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' prefix and suffix are read with the keys 1425937 and 1426046 in all five cases,
                ' and the first caption is joined from them before anything else is built. So slot
                ' 1 comes from the same inputs whichever case matched. prefix is reassigned later
                ' for the long caption, so this join has to run before that reassignment or slot 1
                ' would get the wrong first word.
                prefix = StringTable.GetString(1425937)
                ' suffix is read once and used only in the join that follows. Nothing later in
                ' this case reads it, so its value affects slot 1 and no other slot.
                suffix = StringTable.GetString(1426046)
                ' This first caption is prefix, the separator GetString(1426030) and suffix joined
                ' together. It is used only by the ComposeText call on the next line and is overwritten
                ' before the typed button at slot 518.
                caption = prefix & StringTable.GetString(1426030) & suffix
                ' Visual Basic evaluates arguments left to right. ComposeText therefore runs after
                ' the first three table lookups and before the fifth, and all of this happens
                ' before FormatCellRange is entered. ConstantHashValue(1) is both the slot index
                ' here and FormatCellRange's first argument. The same entry also feeds the ReDim
                ' bound, LayoutDefault's first argument and the Boolean passed to both
                ' SetPageVisibility calls, so a change to it reaches all of them at once.
                controls(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                ' Slots 164 and 166 get positioned labels that share their second, fourth and
                ' fifth arguments: ConstantHashValue(165), ConstantHashValue(0) and
                ' ConstantHashValue(1). Only the string and the third number differ, 161 here and
                ' 68 for slot 166. Both calls are repeated unchanged in every case.
                controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1426016), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' This label is built after slot 164's. Whatever panel holds after the first
                ' positioned label is what this call runs against. Swapping the two changes the
                ' order of calls on panel, even though each slot keeps its own arguments.
                controls(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1425991), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slots 287, 296 and 272 each come from FormatPlain applied to a single string.
                ' The keys for 287 and 296, 1426093 and 1457394, come back later as the second
                ' strings of the buttons at slots 60 and 115. Editing either table entry therefore
                ' changes both the plain text here and that button.
                controls(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1426093))
                controls(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1457394))
                ' No statement in this method reads a slot back once it is written. The only code
                ' that receives the filled array is LayoutDefault, LayoutGridB and the caller.
                ' Reordering plain-text assignments like these changes the order of calls on
                ' panel, and which slots those two layout calls find filled.
                controls(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1457460))
                ' Converting an Integer to an enum with CType does not check that the number is a
                ' defined member. So ConstantHashValue(3) must hold a valid _RangeType value, and
                ' the same holds for every _RangeType and _ButtonType conversion in this module.
                controls(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1457444), StringTable.GetString(1457512), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Case 0 passes ConstantHashValue(1043) as the last argument for this slot; Cases
                ' 1 to 4 pass ConstantHashValue(2227).
                controls(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1445593), StringTable.GetString(1445584), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1043))
                ' Slot 273's plain text sits between the two range buttons above and the short
                ' caption below. Its key, 1445690, is the same in all five cases.
                controls(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1445690))
                ' word1 to word4 are loaded here for the short caption and loaded again further
                ' down for the long one. Each caption sees only the strings assigned just before
                ' it is joined.
                word1 = StringTable.GetString(1445759)
                ' word1 to word4 only stage strings for the caption. Each is copied into parts and
                ' not read again after the join. The same four keys are used in every case, so the
                ' short caption is built from the same strings for every matching code.
                word2 = StringTable.GetString(1445718)
                word3 = StringTable.GetString(1445814)
                word4 = StringTable.GetString(1445785)
                ' parts has ConstantHashValue(6) elements, so each index used on the next lines
                ' must be below that value.
                Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                ' Each index is looked up at run time. If two of these lookups returned the same
                ' number, the later assignment would overwrite the earlier one, and the lost
                ' string would simply be missing from the caption. Nothing here compares the
                ' indexes with each other.
                parts(ConstantTable2.ConstantHashValue(0)) = word1
                ' The separator key 1426030 is the same one placed between prefix and suffix for
                ' slot 1. It is written three times into parts, each copy in its own element, so
                ' each copy's position in the caption depends only on the index it is written to.
                parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(2)) = word2
                ' Example: if ConstantHashValue(12) held a smaller number than
                ' ConstantHashValue(2), this separator would come out before word2 in the caption.
                ' That would happen even though this assignment runs after word2 is stored.
                parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                ' word3's place in the caption is set by ConstantHashValue(7). Moving this
                ' assignment up or down among the others changes nothing in the joined result.
                parts(ConstantTable2.ConstantHashValue(7)) = word3
                ' Seven elements are written. Any element of parts that none of these assignments
                ' reaches stays Nothing and adds nothing to the join, so parts may be longer than
                ' seven without changing the caption.
                parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                ' After this assignment parts holds four words and three separators. The array is
                ' a local that is not used again after the join, so it can be resized or reindexed
                ' without affecting anything outside this block.
                parts(ConstantTable2.ConstantHashValue(8)) = word4
                ' String.Concat joins the elements in index order, not in the order the
                ' assignments above run, and treats any element still Nothing as empty. For
                ' example, {"a", Nothing, "b"} gives "ab". The word order in caption is therefore
                ' fixed by the index values, and the separator lands between two words only if its
                ' index sits between theirs.
                caption = String.Concat(parts)
                ' This typed button gets the four-word caption just built; the typed button at
                ' slot 152 gets the longer one built below.
                controls(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 8, 13 and 14 share _RangeType ConstantHashValue(458), the second string
                ' 1443854 and the fourth number ConstantHashValue(330). Only the first string and
                ' the last number change: 641, 670 and 671. These arguments are the same in all
                ' five cases.
                controls(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1443886), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Slot 13's arguments are identical to those of slot 398 further down. The two
                ' slots get separate calls, so a change meant for both has to be made in both
                ' places.
                controls(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Slot 14 matches slot 520 argument for argument, in the same way that slot 13
                ' matches slot 398.
                controls(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Slot 17 has its own _RangeType, ConstantHashValue(644), and its own strings.
                ' Slot 521 later repeats every one of these arguments except the last number: 646
                ' here, 651 there.
                controls(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Slot 519 uses _RangeType ConstantHashValue(88) with the second string and fourth
                ' number of slots 8, 13 and 14. Like slot 8, it has no counterpart in the group
                ' built after the long caption, whereas 13, 14, 17 and 71 each do.
                controls(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1444079), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Slot 71 pairs with slot 522 the way slot 17 pairs with 521. Both have the same
                ' type, strings and fourth number, and the last number moves from 650 to 652.
                controls(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' The long caption's words come from different keys and overwrite word1 to word4.
                ' The short caption must already be joined before these reads, as it is above. If
                ' its join were moved below this point, both captions would get the new words.
                word1 = StringTable.GetString(1444381)
                word2 = StringTable.GetString(1444353)
                word3 = StringTable.GetString(1444463)
                word4 = StringTable.GetString(1444433)
                ' prefix is reused here for a different string; the first caption already consumed
                ' its earlier value.
                prefix = StringTable.GetString(1444416)
                ' fullParts uses every index from parts plus ConstantHashValue(6) and
                ' ConstantHashValue(24). ConstantHashValue(25) must exceed all of them, including
                ' ConstantHashValue(6), which is itself the length of parts.
                Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                ' fullParts gets the same seven assignments at the same indexes as parts. The
                ' first stretch of the long caption is therefore laid out exactly like the short
                ' one, and only the words differ.
                fullParts(ConstantTable2.ConstantHashValue(0)) = word1
                fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(2)) = word2
                fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(7)) = word3
                fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(8)) = word4
                ' The fourth separator goes to ConstantHashValue(6), which is one past the last
                ' valid index of parts, so this element exists only because fullParts is longer.
                ' Example: if ConstantHashValue(6) were 10, parts would run from 0 to 9, and index
                ' 10 would be the first element found only in fullParts.
                fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1426030)
                ' prefix lands at ConstantHashValue(24). Whether it comes before, between or after
                ' the words depends only on how that index compares with the other eight indexes
                ' written into fullParts.
                fullParts(ConstantTable2.ConstantHashValue(24)) = prefix
                ' The same joining rule applies: index order, with Nothing elements counted as
                ' empty. This caption carries the four new words plus prefix.
                caption = String.Concat(fullParts)
                ' Slot 152 differs from slot 518 only in its fourth and fifth numbers (1873 and
                ' 1874, against 1871 and 1872) and in its caption. Both share the button type, the
                ' string 1443900, the third argument ConstantHashValue(0) and the last number
                ' ConstantHashValue(264).
                controls(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 398 and 520 repeat the inputs of slots 13 and 14 exactly, in the same
                ' order. Keeping each pair in step means editing both places.
                controls(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                controls(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Slot 7 is the last range button before slot 282 in every case. Its _RangeType
                ' ConstantHashValue(887), its two strings and its last number 3103 do not vary
                ' between cases.
                controls(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1449093), StringTable.GetString(1473665), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                ' Slot 282's plain text uses the key 1461238 in all five cases. In Cases 0 to 3 it
                ' is written directly before the slot 9 typed button.
                controls(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1461238))
                ' Slot 9's typed button differs by case. Case 0 passes ConstantHashValue(3507),
                ' ConstantHashValue(1053) and caption GetString(1459262); Cases 1 to 3 pass
                ' ConstantHashValue(3516) with their own second value and GetString(1496954); Case 4
                ' builds no slot 9.
                controls(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1461186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3507), ConstantTable2.ConstantHashValue(1053), StringTable.GetString(1459262), ConstantTable2.ConstantHashValue(191))
                ' Every case that builds slot 2 passes _RangeType ConstantHashValue(353) and the
                ' fourth number ConstantHashValue(2759). The strings and the last number change by
                ' case; here they are 1459636, 1483415 and 3508.
                controls(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1459636), StringTable.GetString(1483415), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3508))
                ' Case 0 builds slot 12 with _RangeType ConstantHashValue(2610); Cases 1 and 3 use
                ' 6 and 2422, and Cases 2 and 4 use 353.
                controls(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(2610), PASS_2025.Enums._RangeType), StringTable.GetString(1483467), StringTable.GetString(1483415), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1058))
                ' Slot 15 is the last range button in every case and is built directly before
                ' MoveTo. Its type, first string, fourth number ConstantHashValue(1197) and last
                ' number ConstantHashValue(3509) are the same in all five cases.
                controls(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1489943), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3509))
                ' MoveTo sits in the same spot with the same values in all five cases: after the
                ' last range button and before slot 304. ConstantHashValue(206) is also the second
                ' value in both SetMargins(137, 206) calls and the second value given to
                ' LayoutColumns.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Slot 304 is the first slot written after MoveTo, so its builder is the first to
                ' run against panel as MoveTo leaves it.
                controls(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1490015))
                ' Slot 3's label gets ConstantHashValue(1) and ConstantHashValue(207). Like slot
                ' 304, slot 30 and slot 28 that follow, it is built the same way in every case.
                controls(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1477123), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label is given the slot number ConstantHashValue(28), not that slot's
                ' contents. It is built before that slot is filled two lines down.
                controls(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' Indent and Unindent bracket exactly one builder, slot 28's BuildLabelA, and both
                ' run before LayoutDefault. The later BuildLabelA for slot 11 falls outside any
                ' Indent/Unindent pair, so the two calls to that builder are not made under the
                ' same bracket.
                panel.Indent()
                ' In every case BuildLabelA is called between Indent and Unindent, and its result goes into the
                ' slot the label above refers to.
                controls(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                ' Unindent closes the pair before LayoutDefault runs. LayoutDefault is therefore
                ' called with slot 28 already filled and no bracket left open.
                panel.Unindent()
                ' LayoutDefault receives the array as it stands at this point. The slots assigned
                ' after this call, from ConstantHashValue(11) onward, are still Nothing when it
                ' runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), controls, panel)
                ' Slots 11, 98, 471, 27 and 136 come from builders that take no arguments. These
                ' assignments pass nothing that could set one result apart from another; only
                ' their order against panel differs.
                controls(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                controls(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' Slot 471 is the only FormatDefault call in each case. In all five cases it sits
                ' between BuildLabelC and BuildLabelB.
                controls(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                controls(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' Slot 136's heading is built just before the first SetMargins.
                ' ConstantHashValue(136) is also the first value passed to LayoutColumns, so that
                ' slot index and that layout value come from one table entry.
                controls(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' These two margin values are set once before the titles and again before the
                ' footers.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' This title fills the slot at index lastIndex, which is why the upper bound from
                ' the ReDim has to cover lastIndex.
                controls(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(1477229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 65 and footer 41 share the key 1457444, which is also the first string of
                ' range slot 25 and of button 60. Every case writes all four with that key.
                controls(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 180 and footer 42 share the key 1445593 with range slot 24 and button 115.
                ' This holds in every case.
                controls(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In Case 0, title 299's key 1477200 is shared with footer 750 and button 57. In
                ' Cases 1 to 3 all three move together to the key 1495327.
                controls(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1477200), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In Case 0, title 120's key 1477185 is shared with footer 43 and button 56. Cases
                ' 1 to 3 give that key to title 745 and button 59 instead.
                controls(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 738 and button 116 use the key 1475626 in all five cases. Only the footer
                ' slot that carries this key changes from case to case.
                controls(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 472 and 72, with keys 1475617 and 1475598, and their footers 474 and 657
                ' are built identically in all five cases.
                controls(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 72 closes the title run. Every title passes 15, 210, 211, 0, 0 and 0 as
                ' its numbers, so only the key and the slot tell one title from another.
                controls(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 307's plain text and the slot 48 button follow the last title and come
                ' before LayoutGridB in every case, with unchanged arguments.
                controls(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1475711))
                ' Slot 48 is the only BuildFullButtonHeight call in each case. Its _ButtonType
                ' comes from ConstantHashValue(12), the same entry used as range slot 12's index
                ' and as a caption index.
                controls(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1475690), StringTable.GetString(1475675), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB sees the titles and slot 48 already built, but none of the footers
                ' or bottom buttons. Its first argument differs by case: ConstantHashValue(3510)
                ' here, 3519 in Cases 1 to 3, and 3534 in Case 4.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3510), controls, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' This second visibility call uses the same three values in every case, unlike the
                ' first call near the top.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Slot 278's heading comes between the second SetPageVisibility and the second
                ' SetMargins. That puts it in the same place relative to the footers as slot 136's
                ' heading takes relative to the titles.
                controls(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                ' This repeat of SetMargins(137, 206) runs after LayoutGridB and the second
                ' SetPageVisibility, and the footers are built straight after it. The footers do
                ' not rely on the call made before the titles.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footers take ConstantHashValue(219) where the titles took
                ' ConstantHashValue(211); every other numeric argument matches the titles.
                controls(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 750 carries title 299's key, both here and in Cases 1 to 3.
                controls(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1477200), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 43 carries title 120's key: 1477185 here and 1495318 in Cases 1 to 3.
                controls(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In Case 0 the footer for GetString(1475626) goes into slot 737. Cases 1 to 3 put that
                ' string's footer in slot 547 and use slot 737 for GetString(1477185).
                controls(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footers 474 and 657 close the footer run in every case, in that order and with
                ' unchanged keys.
                controls(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 121's plain text is the last thing built before SavePage. It uses the key
                ' 1475654 in all five cases.
                controls(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1475654))
                ' The buttons built between SavePage and RestorePage come after
                ' SetMargins(ConstantHashValue(89), ConstantHashValue(309)). Those built after
                ' RestorePage come after LayoutColumns instead. Moving a button across RestorePage
                ' changes which of these two settings precedes it.
                panel.SavePage()
                ' SetMargins runs after SavePage, so the page state is saved before these margins
                ' change. ConstantHashValue(89) appears nowhere else in the method.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' Every button from here to the end of the case uses the _ButtonType from
                ' ConstantHashValue(7) and ends with ConstantHashValue(223). Only the two strings
                ' and the fourth number change.
                controls(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1501513), StringTable.GetString(1499820), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                ' Buttons 85, 194, 55, 51, 563 and 658 get the same strings and numbers in every
                ' case and are built in the same order. The only thing that changes by case is
                ' whether slot 58 joins them before RestorePage.
                controls(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499807), StringTable.GetString(1499794), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499784), StringTable.GetString(1499894), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499872), StringTable.GetString(1500023), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507225), StringTable.GetString(1507228), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507230), StringTable.GetString(1507282), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' RestorePage closes the pair opened by SavePage. In every case LayoutColumns
                ' follows it with no builder in between.
                panel.RestorePage()
                ' LayoutColumns reuses ConstantHashValue(309), the second value just given to
                ' SetMargins.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' Each button's first string here matches a title string above. For example,
                ' GetString(1445593) also labels title slot 180 and footer slot 42.
                controls(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1445593), StringTable.GetString(1457394), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Slot 60's second string, key 1426093, is the key FormatPlain used for slot 287.
                ' In the same way, slot 115's second string 1457394 is slot 296's key, so these
                ' buttons reuse strings from the top of the form.
                controls(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1457444), StringTable.GetString(1426093), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Slot 57's second string 1505396 and its last number ConstantHashValue(3511)
                ' appear only in Case 0.
                controls(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477200), StringTable.GetString(1505396), ConstantTable2.ConstantHashValue(3511), ConstantTable2.ConstantHashValue(223))
                ' Slot 56 here passes exactly the arguments that Cases 1 to 4 pass for slot 59.
                ' Case 0 builds no slot 59.
                controls(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477185), StringTable.GetString(1498159), ConstantTable2.ConstantHashValue(3512), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 takes the last number ConstantHashValue(3513) in Case 0 and 3523 in
                ' Cases 1 to 4. Its strings are the same in all five cases.
                controls(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1475626), StringTable.GetString(1498355), ConstantTable2.ConstantHashValue(3513), ConstantTable2.ConstantHashValue(223))
                ' In Case 0 slot 58's button is the last one, after LayoutColumns. Cases 1 to 3
                ' build it before RestorePage, and Case 4 builds it first after LayoutColumns.
                controls(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496585), StringTable.GetString(1496590), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Compared with Case 0, Case 1 adds slots 295 and 18 and the FormatRaw slots 264, 749
            ' and 654, plus range slots 6 and 4. It also adds titles 745 and 746, footers 748 and
            ' 547, and buttons 59 and 54, and it moves slot 58's button before RestorePage.
            Case 1
                ' Each case writes groupName and lastIndex before the ReDim. If a later call
                ' throws, a caller that passed plain variables keeps the new groupName, the new
                ' lastIndex and the new, partly filled array. No further statements in the case
                ' run.
                groupName = StringTable.GetString(1441629)

                Dim prefix, suffix, caption, word1, word2, word3, word4 As String

                ' lastIndex is ConstantHashValue(448) in every case. It tells the caller nothing
                ' about which case ran or how many slots were filled.
                lastIndex = ConstantTable2.ConstantHashValue(448)
                ' Same sizing rule as Case 0: ConstantHashValue(1) must be at least 1 so that
                ' title slot ConstantHashValue(448) exists. ReDim drops the caller's old contents,
                ' and unwritten slots stay Nothing.
                ReDim controls(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Only this first visibility value, ConstantHashValue(169), marks Case 1 here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' prefix, suffix and the first caption are read and joined exactly as in Case 0,
                ' so slot 1 comes from the same inputs.
                prefix = StringTable.GetString(1425937)
                suffix = StringTable.GetString(1426046)
                caption = prefix & StringTable.GetString(1426030) & suffix
                ' Slot 1 and the two positioned labels that follow match Case 0 argument for
                ' argument.
                controls(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1426016), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                controls(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1425991), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot 295's plain text, key 1516790, sits between the positioned labels and slot
                ' 18. The other cases go straight from slot 166 to slot 287.
                controls(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1516790))
                ' This typed button is passed an empty caption, unlike the typed buttons at slots
                ' 518 and 152, which get joined captions. Only Case 1 fills slot 18 and slot 295
                ' above.
                controls(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1496759), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3514), ConstantTable2.ConstantHashValue(3515), "", ConstantTable2.ConstantHashValue(265))
                ' From slot 287 through slot 273 this case repeats Case 0's calls. The one
                ' difference is slot 24's last argument.
                controls(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1426093))
                controls(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1457394))
                controls(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1457460))
                controls(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1457444), StringTable.GetString(1457512), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' From Case 1 onward this slot's last argument is ConstantHashValue(2227), not the
                ' ConstantHashValue(1043) Case 0 uses.
                controls(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1445593), StringTable.GetString(1445584), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                controls(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1445690))
                ' The short caption's four keys and the placement of its separators are the same
                ' as in Case 0.
                word1 = StringTable.GetString(1445759)
                word2 = StringTable.GetString(1445718)
                word3 = StringTable.GetString(1445814)
                word4 = StringTable.GetString(1445785)
                ' A Dim with bounds creates a new array each time it runs, so no element of parts
                ' carries over from an earlier call to BuildControls.
                Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                parts(ConstantTable2.ConstantHashValue(0)) = word1
                parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(2)) = word2
                parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(7)) = word3
                parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(8)) = word4
                ' The words come out in index order, not assignment order, and Nothing elements
                ' add nothing.
                caption = String.Concat(parts)
                ' Slot 518 gets the short caption, and otherwise the same arguments as in Case 0.
                controls(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), caption, ConstantTable2.ConstantHashValue(264))
                ' Range slots 8, 13, 14, 17, 519 and 71 are identical to Case 0, in arguments and
                ' in order.
                controls(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1443886), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                controls(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                controls(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1444079), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                controls(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' The long-caption words are read only after slot 518 is built from the short
                ' caption. This keeps the order that Case 0 depends on.
                word1 = StringTable.GetString(1444381)
                word2 = StringTable.GetString(1444353)
                word3 = StringTable.GetString(1444463)
                word4 = StringTable.GetString(1444433)
                prefix = StringTable.GetString(1444416)
                ' ConstantHashValue(25) sizes fullParts and is also the index of range slot 25, so
                ' the two uses share one table entry.
                Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fullParts(ConstantTable2.ConstantHashValue(0)) = word1
                fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(2)) = word2
                fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(7)) = word3
                fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(8)) = word4
                fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(24)) = prefix
                ' Same joining rule; the order of word1 to word4, prefix and the separators
                ' follows the index values.
                caption = String.Concat(fullParts)
                ' Slot 152 gets the long caption and otherwise matches Case 0.
                controls(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 398, 520, 521, 522 and 7 match Case 0 in arguments and in order.
                controls(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                controls(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                controls(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1449093), StringTable.GetString(1473665), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                ' Slot 282's plain text matches Case 0.
                controls(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1461238))
                ' Case 1 passes ConstantHashValue(3516) and ConstantHashValue(1055); Cases 2 and 3
                ' keep ConstantHashValue(3516) but pass 1064 and 3527 as the second value.
                controls(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1461186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3516), ConstantTable2.ConstantHashValue(1055), StringTable.GetString(1496954), ConstantTable2.ConstantHashValue(191))
                ' Cases 1 to 3 fill slots 264 and 749 here; Case 0 leaves both Nothing, and Case 4
                ' fills only 749.
                controls(ConstantTable2.ConstantHashValue(264)) = panel.FormatRaw(StringTable.GetString(1496935))
                ' Slot 749's raw text uses the key 1495346 in Cases 1 to 4. Here it is written
                ' right after slot 264.
                controls(ConstantTable2.ConstantHashValue(749)) = panel.FormatRaw(StringTable.GetString(1495346))
                ' Case 1's slot 2 keeps Case 0's type, the second string 1483415 and the fourth
                ' number. It takes the key 1518701 and the last number 3517 instead.
                controls(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1518701), StringTable.GetString(1483415), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3517))
                ' Slot 12 uses _RangeType ConstantHashValue(6) in this case.
                controls(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(6), PASS_2025.Enums._RangeType), StringTable.GetString(1518663), StringTable.GetString(1483415), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1059))
                ' Only Cases 1 to 3 build slot 6. Here it shares _RangeType ConstantHashValue(353)
                ' and the fourth number ConstantHashValue(2759) with slot 2, but takes its own
                ' strings and the last number 3518.
                controls(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1518929), StringTable.GetString(1519031), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3518))
                ' Cases 1 to 4 build slot 4, each with _RangeType ConstantHashValue(6) and the
                ' fourth number ConstantHashValue(2761). Slot 12 uses that same pair in this case.
                controls(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(6), PASS_2025.Enums._RangeType), StringTable.GetString(1519019), StringTable.GetString(1516591), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1060))
                ' Slot 654's raw text uses the key 1516556 and comes right after slot 4 in Cases 1
                ' to 4.
                controls(ConstantTable2.ConstantHashValue(654)) = panel.FormatRaw(StringTable.GetString(1516556))
                ' Slot 15 matches Case 0 and is still the last range button before MoveTo.
                controls(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1489943), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3509))
                ' From MoveTo through Unindent the calls match Case 0: slot 304, slot 3, slot 30's
                ' label for index 28, and slot 28 inside the Indent/Unindent pair.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                controls(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1490015))
                controls(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1477123), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                controls(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                controls(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault runs before the slots from ConstantHashValue(11) onward are
                ' assigned, so they are Nothing when it runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), controls, panel)
                ' After LayoutDefault, slots 11, 98, 471, 27 and 136 and the first SetMargins
                ' follow Case 0 unchanged.
                controls(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                controls(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                controls(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                controls(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                controls(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Titles 448, 65 and 180 match Case 0.
                controls(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(1477229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' From here Cases 1 to 3 use GetString(1495327) and GetString(1495318) for title slots 299
                ' and 120, where Case 0 used GetString(1477200) and GetString(1477185).
                controls(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 0 builds no title 745. Here it takes the key 1477185, which Case 0 gave to
                ' title 120.
                controls(ConstantTable2.ConstantHashValue(745)) = panel.MakeTitle(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 1 to 3 build the titles after 180 in the order 299, 120, 745, 746, 738.
                ' Case 4 builds 746, 738, 745 at that point.
                controls(ConstantTable2.ConstantHashValue(746)) = panel.MakeTitle(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 738, 472 and 72 keep Case 0's keys and order.
                controls(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1475711))
                ' Slot 307's plain text and the slot 48 button match Case 0.
                controls(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1475690), StringTable.GetString(1475675), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB sees titles and slot 48 only. Cases 1 to 3 all pass
                ' ConstantHashValue(3519) as the first argument.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3519), controls, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second SetPageVisibility passes ConstantHashValue(85). The same entry is
                ' LayoutGridB's fourth argument and the index of the first button built inside the
                ' saved page.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Slot 278's heading and the second SetMargins match Case 0.
                controls(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footers 41 and 42 match Case 0.
                controls(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footers 750 and 43 carry the keys of titles 299 and 120 in this case: 1495327
                ' and 1495318.
                controls(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 737, title 745 and button 59 all carry the key 1477185 in this case.
                controls(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 748 and title 746 carry the key 1496670, which button 54 also uses as its
                ' first string.
                controls(ConstantTable2.ConstantHashValue(748)) = panel.MakeFooter(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer slot 547 holds GetString(1475626) here, while title slot 738 holds the same
                ' string.
                controls(ConstantTable2.ConstantHashValue(547)) = panel.MakeFooter(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footers 474 and 657 and slot 121 match Case 0.
                controls(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1475654))
                ' Slot 58's button is built inside the SavePage and RestorePage pair in this case,
                ' so it comes after the margin change rather than after LayoutColumns.
                panel.SavePage()
                ' The margins set inside the saved page are the same as in Case 0.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' The first six buttons inside the saved page match Case 0. Slot 58 is added below
                ' them as a seventh.
                controls(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1501513), StringTable.GetString(1499820), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499807), StringTable.GetString(1499794), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499784), StringTable.GetString(1499894), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499872), StringTable.GetString(1500023), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507225), StringTable.GetString(1507228), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507230), StringTable.GetString(1507282), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' Slot 58 gets the same arguments as in Case 0; only its position relative to
                ' RestorePage differs.
                controls(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496585), StringTable.GetString(1496590), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' RestorePage follows slot 58 here. The saved page therefore covers seven buttons
                ' in Cases 1 to 3 and six in Cases 0 and 4.
                panel.RestorePage()
                ' LayoutColumns uses the same three values in every case.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' Buttons 115 and 60 open the run after LayoutColumns in Cases 0 to 3, with Case
                ' 0's arguments.
                controls(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1445593), StringTable.GetString(1457394), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1457444), StringTable.GetString(1426093), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 takes the key 1495327, the key of title 299 and footer 750 here. Its
                ' second string is 1495922 and its last number is 3520.
                controls(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495327), StringTable.GetString(1495922), ConstantTable2.ConstantHashValue(3520), ConstantTable2.ConstantHashValue(223))
                ' Slot 56 takes the key 1495318, matching title 120 and footer 43. Its second
                ' string is 1516835 and its last number is 3521.
                controls(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495318), StringTable.GetString(1516835), ConstantTable2.ConstantHashValue(3521), ConstantTable2.ConstantHashValue(223))
                ' Slot 59 passes exactly the arguments that Case 0 passes for slot 56.
                controls(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477185), StringTable.GetString(1498159), ConstantTable2.ConstantHashValue(3512), ConstantTable2.ConstantHashValue(223))
                ' Slot 54 carries the GetString(1496670) button in Cases 1 to 3; Case 4 puts that
                ' button in slot 57 and leaves slot 54 Nothing.
                controls(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496670), StringTable.GetString(1516912), ConstantTable2.ConstantHashValue(3522), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 is the last button in Cases 1 to 3. It takes the last number
                ' ConstantHashValue(3523).
                controls(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1475626), StringTable.GetString(1498355), ConstantTable2.ConstantHashValue(3523), ConstantTable2.ConstantHashValue(223))

            ' Case 2 matches Case 1 except for the first visibility value
            ' (ConstantHashValue(2290)), slot 9's second number (ConstantHashValue(1064)), and the
            ' strings, types and last numbers of range slots 2, 12, 6 and 4.
            Case 2
                groupName = StringTable.GetString(1441629)

                Dim prefix, suffix, caption, word1, word2, word3, word4 As String

                ' lastIndex is set to the same value as in Cases 0 and 1.
                lastIndex = ConstantTable2.ConstantHashValue(448)
                ' Same sizing rule: the bound must cover ConstantHashValue(448), and slots this
                ' case skips stay Nothing.
                ReDim controls(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Case 2 uses ConstantHashValue(2290) as the first visibility value. The second
                ' and third arguments are the same as in the other cases.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(2290), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The first caption and slot 1 are built exactly as in Cases 0 and 1.
                prefix = StringTable.GetString(1425937)
                suffix = StringTable.GetString(1426046)
                caption = prefix & StringTable.GetString(1426030) & suffix
                controls(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1426016), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                controls(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1425991), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Case 2 builds neither slot 295 nor slot 18. After the positioned labels it goes
                ' straight to slot 287, so both slots reach the caller as Nothing.
                controls(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1426093))
                controls(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1457394))
                controls(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1457460))
                ' Slots 25 and 24 match Case 1, including slot 24's last argument
                ' ConstantHashValue(2227).
                controls(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1457444), StringTable.GetString(1457512), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                controls(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1445593), StringTable.GetString(1445584), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                controls(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1445690))
                ' The short caption uses the same four keys as Cases 0 and 1.
                word1 = StringTable.GetString(1445759)
                word2 = StringTable.GetString(1445718)
                word3 = StringTable.GetString(1445814)
                word4 = StringTable.GetString(1445785)
                ' parts is sized and filled as in Case 0, so the same index rules hold.
                Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                parts(ConstantTable2.ConstantHashValue(0)) = word1
                parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(2)) = word2
                parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(7)) = word3
                parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(8)) = word4
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(parts)
                ' Slot 518 matches Cases 0 and 1.
                controls(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), caption, ConstantTable2.ConstantHashValue(264))
                ' Range slots 8, 13, 14, 17, 519 and 71 are identical to Cases 0 and 1.
                controls(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1443886), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                controls(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                controls(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1444079), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                controls(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' As in the earlier cases, these reads must stay after slot 518 is built, because
                ' they overwrite the short caption's words.
                word1 = StringTable.GetString(1444381)
                word2 = StringTable.GetString(1444353)
                word3 = StringTable.GetString(1444463)
                word4 = StringTable.GetString(1444433)
                prefix = StringTable.GetString(1444416)
                ' fullParts is sized and filled as in Case 0.
                Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fullParts(ConstantTable2.ConstantHashValue(0)) = word1
                fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(2)) = word2
                fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(7)) = word3
                fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(8)) = word4
                fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(24)) = prefix
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(fullParts)
                ' Slot 152 matches Cases 0 and 1.
                controls(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 398, 520, 521, 522, 7 and 282 follow unchanged.
                controls(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                controls(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                controls(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1449093), StringTable.GetString(1473665), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                controls(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1461238))
                ' Slot 9 differs from Case 1's only in its fifth argument,
                ' ConstantHashValue(1064).
                controls(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1461186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3516), ConstantTable2.ConstantHashValue(1064), StringTable.GetString(1496954), ConstantTable2.ConstantHashValue(191))
                ' Slots 264 and 749 use the same keys as in Case 1.
                controls(ConstantTable2.ConstantHashValue(264)) = panel.FormatRaw(StringTable.GetString(1496935))
                controls(ConstantTable2.ConstantHashValue(749)) = panel.FormatRaw(StringTable.GetString(1495346))
                ' Range slots 2, 12, 6 and 4 are the only range buttons whose arguments differ
                ' from Case 1.
                controls(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1517489), StringTable.GetString(1515568), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1063))
                ' Slot 12 takes _RangeType ConstantHashValue(353), the key 1515572 and the last
                ' number 3524. Its second string is 1516591, the second string Case 1 gives slot
                ' 4.
                controls(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1515572), StringTable.GetString(1516591), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3524))
                ' Slot 6 uses the key 1515613 with the second string 1490011, which slot 15 also
                ' uses in this case. Case 3 keeps the key 1515613 for slot 6 but pairs it with a
                ' different second string.
                controls(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1515613), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3525))
                ' Slot 4 uses the keys 1522990 and 1522966 with the last number 3526. Case 4
                ' passes the same two keys with 3533.
                controls(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(6), PASS_2025.Enums._RangeType), StringTable.GetString(1522990), StringTable.GetString(1522966), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3526))
                ' Slot 654 matches Case 1.
                controls(ConstantTable2.ConstantHashValue(654)) = panel.FormatRaw(StringTable.GetString(1516556))
                ' Slot 15 matches Cases 0, 1 and 4.
                controls(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1489943), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3509))
                ' MoveTo and the calls that follow it, up to Unindent, match Case 1.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                controls(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1490015))
                controls(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1477123), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                controls(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                controls(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault sees only the slots filled above this line.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), controls, panel)
                ' The slots filled after LayoutDefault and the first SetMargins match Case 1.
                controls(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                controls(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                controls(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                controls(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                controls(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' All ten titles match Case 1 in keys and order.
                controls(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(1477229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(745)) = panel.MakeTitle(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(746)) = panel.MakeTitle(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1475711))
                ' Slot 307's plain text and the slot 48 button match Case 1.
                controls(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1475690), StringTable.GetString(1475675), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Same first argument as Cases 1 and 3, so the grid layout differs from Case 1
                ' only through slot contents.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3519), controls, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second visibility call, slot 278 and the second SetMargins match Case 1.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                controls(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' All nine footers match Case 1 in keys and order.
                controls(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(748)) = panel.MakeFooter(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(547)) = panel.MakeFooter(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 121 matches Case 1.
                controls(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1475654))
                ' As in Cases 1 and 3, slot 58's button falls inside the saved page.
                panel.SavePage()
                ' The margins and the six buttons that follow inside the saved page match Case 1.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                controls(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1501513), StringTable.GetString(1499820), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499807), StringTable.GetString(1499794), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499784), StringTable.GetString(1499894), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499872), StringTable.GetString(1500023), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507225), StringTable.GetString(1507228), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507230), StringTable.GetString(1507282), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496585), StringTable.GetString(1496590), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The buttons after LayoutColumns match Case 1 in arguments and order.
                controls(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1445593), StringTable.GetString(1457394), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1457444), StringTable.GetString(1426093), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495327), StringTable.GetString(1495922), ConstantTable2.ConstantHashValue(3520), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495318), StringTable.GetString(1516835), ConstantTable2.ConstantHashValue(3521), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477185), StringTable.GetString(1498159), ConstantTable2.ConstantHashValue(3512), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496670), StringTable.GetString(1516912), ConstantTable2.ConstantHashValue(3522), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 is the last button, as in Cases 1 and 3.
                controls(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1475626), StringTable.GetString(1498355), ConstantTable2.ConstantHashValue(3523), ConstantTable2.ConstantHashValue(223))

            ' Case 3 matches Case 1 except for the first visibility value
            ' (ConstantHashValue(1067)), slot 9's second number (ConstantHashValue(3527)), range
            ' slots 2, 12, 6 and 4, and the second string of range slot 15.
            Case 3
                groupName = StringTable.GetString(1441629)

                Dim prefix, suffix, caption, word1, word2, word3, word4 As String

                ' lastIndex is set as in the other cases.
                lastIndex = ConstantTable2.ConstantHashValue(448)
                ' Same sizing rule: ConstantHashValue(1) must be at least 1, and skipped slots
                ' come back as Nothing.
                ReDim controls(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Case 3's first visibility value is ConstantHashValue(1067). The other two
                ' arguments are unchanged.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                prefix = StringTable.GetString(1425937)
                suffix = StringTable.GetString(1426046)
                caption = prefix & StringTable.GetString(1426030) & suffix
                ' The first caption and slot 1 match the other cases.
                controls(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1426016), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                controls(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1425991), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Like Case 2, Case 3 builds neither slot 295 nor slot 18, so both stay Nothing.
                controls(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1426093))
                controls(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1457394))
                controls(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1457460))
                ' Slots 25 and 24 match Cases 1 and 2.
                controls(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1457444), StringTable.GetString(1457512), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                controls(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1445593), StringTable.GetString(1445584), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                controls(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1445690))
                ' The short caption's keys are unchanged from the other cases.
                word1 = StringTable.GetString(1445759)
                word2 = StringTable.GetString(1445718)
                word3 = StringTable.GetString(1445814)
                word4 = StringTable.GetString(1445785)
                ' parts is sized and filled as in the earlier cases.
                Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                parts(ConstantTable2.ConstantHashValue(0)) = word1
                parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(2)) = word2
                parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(7)) = word3
                parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(8)) = word4
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(parts)
                ' Slot 518 is unchanged.
                controls(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), caption, ConstantTable2.ConstantHashValue(264))
                ' Range slots 8, 13, 14, 17, 519 and 71 are unchanged.
                controls(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1443886), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                controls(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                controls(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1444079), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                controls(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' These reads overwrite the short caption's words, so they must stay after slot
                ' 518 is built.
                word1 = StringTable.GetString(1444381)
                word2 = StringTable.GetString(1444353)
                word3 = StringTable.GetString(1444463)
                word4 = StringTable.GetString(1444433)
                prefix = StringTable.GetString(1444416)
                ' fullParts is sized and filled as in the earlier cases.
                Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fullParts(ConstantTable2.ConstantHashValue(0)) = word1
                fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(2)) = word2
                fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(7)) = word3
                fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(8)) = word4
                fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(24)) = prefix
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(fullParts)
                ' Slot 152 is unchanged.
                controls(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 398, 520, 521, 522 and 7 are unchanged.
                controls(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                controls(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                controls(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1449093), StringTable.GetString(1473665), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                ' Slot 282's plain text is unchanged.
                controls(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1461238))
                ' Slot 9 differs from Case 1's only in its fifth argument,
                ' ConstantHashValue(3527).
                controls(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1461186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3516), ConstantTable2.ConstantHashValue(3527), StringTable.GetString(1496954), ConstantTable2.ConstantHashValue(191))
                ' Slots 264 and 749 match Cases 1 and 2.
                controls(ConstantTable2.ConstantHashValue(264)) = panel.FormatRaw(StringTable.GetString(1496935))
                controls(ConstantTable2.ConstantHashValue(749)) = panel.FormatRaw(StringTable.GetString(1495346))
                ' Slot 2 takes the second string 1490011 instead of 1483415, with the key 1519932
                ' and the last number 3528. Slot 15 in this case takes 1515568, the second string
                ' that Case 2 gives slot 2.
                controls(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1519932), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3528))
                ' Only Case 3 builds slot 12 with _RangeType ConstantHashValue(2422).
                controls(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(2422), PASS_2025.Enums._RangeType), StringTable.GetString(1515459), StringTable.GetString(1513490), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3529))
                ' Slot 6 keeps Case 2's key 1515613 but takes the second string 1519031, the one
                ' Case 1 gives slot 6, and the last number 3530.
                controls(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1515613), StringTable.GetString(1519031), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3530))
                ' Slot 4 uses the key 1522990, as Cases 2 and 4 do, but its second string is
                ' 1513591, which no other call in the method uses. Its last number is 3531.
                controls(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(6), PASS_2025.Enums._RangeType), StringTable.GetString(1522990), StringTable.GetString(1513591), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3531))
                ' Slot 654 matches Cases 1 and 2.
                controls(ConstantTable2.ConstantHashValue(654)) = panel.FormatRaw(StringTable.GetString(1516556))
                ' Slot 15's second string is GetString(1515568) here; every other case passes
                ' GetString(1490011).
                controls(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1489943), StringTable.GetString(1515568), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3509))
                ' MoveTo through Unindent match Case 1.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                controls(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1490015))
                controls(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1477123), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                controls(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                controls(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault sees only the slots filled above this line.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), controls, panel)
                ' The slots filled after LayoutDefault match Case 1.
                controls(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                controls(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                controls(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                controls(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                controls(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The ten titles match Case 1.
                controls(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(1477229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(745)) = panel.MakeTitle(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(746)) = panel.MakeTitle(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1475711))
                ' Slot 307's plain text and the slot 48 button are unchanged.
                controls(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1475690), StringTable.GetString(1475675), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The array LayoutGridB receives here differs from Case 1's in range slots 2, 12,
                ' 6, 4 and 15, in slot 9, and in the missing slots 295 and 18. The titles and slot
                ' 48 are the same.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3519), controls, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second visibility call is unchanged.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                controls(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' The nine footers match Case 1.
                controls(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1495327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1495318), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1477185), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(748)) = panel.MakeFooter(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(547)) = panel.MakeFooter(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 121 is unchanged.
                controls(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1475654))
                ' As in Cases 1 and 2, slot 58's button falls inside the saved page.
                panel.SavePage()
                ' The saved-page margins and the six buttons that follow match Case 1.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                controls(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1501513), StringTable.GetString(1499820), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499807), StringTable.GetString(1499794), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499784), StringTable.GetString(1499894), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499872), StringTable.GetString(1500023), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507225), StringTable.GetString(1507228), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507230), StringTable.GetString(1507282), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496585), StringTable.GetString(1496590), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' RestorePage follows slot 58, as in Cases 1 and 2.
                panel.RestorePage()
                ' LayoutColumns is unchanged.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The buttons after LayoutColumns match Case 1.
                controls(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1445593), StringTable.GetString(1457394), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1457444), StringTable.GetString(1426093), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495327), StringTable.GetString(1495922), ConstantTable2.ConstantHashValue(3520), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495318), StringTable.GetString(1516835), ConstantTable2.ConstantHashValue(3521), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477185), StringTable.GetString(1498159), ConstantTable2.ConstantHashValue(3512), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496670), StringTable.GetString(1516912), ConstantTable2.ConstantHashValue(3522), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 is the last button, as in Cases 1 and 2.
                controls(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1475626), StringTable.GetString(1498355), ConstantTable2.ConstantHashValue(3523), ConstantTable2.ConstantHashValue(223))

            ' Case 4 fills fewer slots. It leaves slots 9, 2, 6 and 264 Nothing, drops titles 299
            ' and 120, footers 43 and 748, and buttons 56 and 54. It puts GetString(1535431) in title
            ' slot 745 and footer slot 737, and builds slot 58's button first after LayoutColumns.
            Case 4
                groupName = StringTable.GetString(1441629)

                Dim prefix, suffix, caption, word1, word2, word3, word4 As String

                ' lastIndex is set as in the other cases, even though Case 4 fills fewer slots.
                lastIndex = ConstantTable2.ConstantHashValue(448)
                ' Same sizing rule as the other cases. Because Case 4 writes fewer slots, more of
                ' the array reaches the caller as Nothing.
                ReDim controls(lastIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Only this first visibility value, ConstantHashValue(416), marks Case 4 here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(416), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                prefix = StringTable.GetString(1425937)
                suffix = StringTable.GetString(1426046)
                caption = prefix & StringTable.GetString(1426030) & suffix
                ' The first caption and slot 1 match the other cases.
                controls(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(caption, ""), ConstantTable2.ConstantHashValue(116))
                controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1426016), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                controls(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1425991), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Like Cases 2 and 3, Case 4 builds neither slot 295 nor slot 18.
                controls(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1426093))
                controls(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1457394))
                controls(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1457460))
                ' Slots 25 and 24 match Cases 1 to 3.
                controls(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1457444), StringTable.GetString(1457512), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                controls(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1445593), StringTable.GetString(1445584), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                controls(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1445690))
                ' The short caption's keys are unchanged.
                word1 = StringTable.GetString(1445759)
                word2 = StringTable.GetString(1445718)
                word3 = StringTable.GetString(1445814)
                word4 = StringTable.GetString(1445785)
                ' parts is sized and filled as in the other cases.
                Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                parts(ConstantTable2.ConstantHashValue(0)) = word1
                parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(2)) = word2
                parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(7)) = word3
                parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                parts(ConstantTable2.ConstantHashValue(8)) = word4
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(parts)
                ' Slot 518 is unchanged.
                controls(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), caption, ConstantTable2.ConstantHashValue(264))
                ' Range slots 8, 13, 14, 17, 519 and 71 are unchanged.
                controls(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1443886), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                controls(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                controls(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1444079), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                controls(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' These reads come after slot 518 is built, as in the other cases, because they
                ' overwrite the short caption's words.
                word1 = StringTable.GetString(1444381)
                word2 = StringTable.GetString(1444353)
                word3 = StringTable.GetString(1444463)
                word4 = StringTable.GetString(1444433)
                prefix = StringTable.GetString(1444416)
                ' fullParts is sized and filled as in the other cases.
                Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                fullParts(ConstantTable2.ConstantHashValue(0)) = word1
                fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(2)) = word2
                fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(7)) = word3
                fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(8)) = word4
                fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1426030)
                fullParts(ConstantTable2.ConstantHashValue(24)) = prefix
                ' Index order decides the caption's word order; unassigned elements count as
                ' empty.
                caption = String.Concat(fullParts)
                ' Slot 152 is unchanged.
                controls(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1443900), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), caption, ConstantTable2.ConstantHashValue(264))
                ' Slots 398, 520, 521, 522 and 7 are unchanged.
                controls(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444024), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                controls(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1444003), StringTable.GetString(1443854), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                controls(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1443982), StringTable.GetString(1444075), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                controls(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1444054), StringTable.GetString(1444399), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                controls(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1449093), StringTable.GetString(1473665), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                ' Slot 282 matches the other cases.
                controls(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(1461238))
                ' Case 4 goes from slot 282 straight to slot 749. There is no slot 9 typed button
                ' and no slot 264, so both stay Nothing.
                controls(ConstantTable2.ConstantHashValue(749)) = panel.FormatRaw(StringTable.GetString(1495346))
                ' Case 4 builds slot 12 with GetString(1512253) and ConstantHashValue(3532); slot 2 is
                ' not built.
                controls(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1512253), StringTable.GetString(1483415), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3532))
                ' Slot 4 uses the same keys as Case 2's slot 4, with the last number
                ' ConstantHashValue(3533).
                controls(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(6), PASS_2025.Enums._RangeType), StringTable.GetString(1522990), StringTable.GetString(1522966), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3533))
                ' Slot 654 matches Cases 1 to 3.
                controls(ConstantTable2.ConstantHashValue(654)) = panel.FormatRaw(StringTable.GetString(1516556))
                ' Slot 15 matches Cases 0, 1 and 2.
                controls(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(353), PASS_2025.Enums._RangeType), StringTable.GetString(1489943), StringTable.GetString(1490011), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3509))
                ' MoveTo through Unindent match the other cases.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                controls(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1490015))
                controls(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1477123), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                controls(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                controls(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault sees only the slots filled above this line.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), controls, panel)
                ' The slots filled after LayoutDefault are unchanged.
                controls(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                controls(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                controls(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                controls(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                controls(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Titles 448, 65 and 180 match the other cases.
                controls(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(1477229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title order here differs from Cases 1 to 3: slot 746 comes before 738, and slot
                ' 745 holds GetString(1535431) instead of GetString(1477185).
                controls(ConstantTable2.ConstantHashValue(746)) = panel.MakeTitle(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In Cases 1 to 3, title 745 is built before titles 746 and 738. Here it comes
                ' after both.
                controls(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(745)) = panel.MakeTitle(StringTable.GetString(1535431), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 472 and 72 close the title run, as in the other cases.
                controls(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 307's plain text and the slot 48 button are unchanged.
                controls(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1475711))
                controls(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1475690), StringTable.GetString(1475675), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Case 4 alone passes ConstantHashValue(3534) as the first argument to
                ' LayoutGridB.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3534), controls, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The second visibility call, slot 278 and the second SetMargins are unchanged.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                controls(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footers 41 and 42 match the other cases.
                controls(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1457444), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1445593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer slot 750 holds GetString(1496670) here; Cases 1 to 3 use it for GetString(1495327).
                controls(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1496670), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 547 carries the key 1475626, as in Cases 1 to 3. Here it is built before
                ' footer 737, whereas Cases 1 to 3 build 737 first.
                controls(ConstantTable2.ConstantHashValue(547)) = panel.MakeFooter(StringTable.GetString(1475626), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer slot 737 holds GetString(1535431), matching title slot 745 in this case.
                controls(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1535431), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footers 474 and 657 close the footer run.
                controls(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1475617), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                controls(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1475598), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 121 is unchanged.
                controls(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1475654))
                ' Only six buttons fall inside the saved page here; slot 58's button is built
                ' after LayoutColumns instead.
                panel.SavePage()
                ' The saved-page margins and the six buttons that follow are the same as in the
                ' other cases.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                controls(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1501513), StringTable.GetString(1499820), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499807), StringTable.GetString(1499794), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499784), StringTable.GetString(1499894), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1499872), StringTable.GetString(1500023), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507225), StringTable.GetString(1507228), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1507230), StringTable.GetString(1507282), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' RestorePage comes directly after slot 658, as in Case 0.
                panel.RestorePage()
                ' LayoutColumns is unchanged.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' Slot 58's button comes first after LayoutColumns in Case 4, ahead of slots 115
                ' and 60.
                controls(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496585), StringTable.GetString(1496590), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))
                ' Slots 115 and 60 follow slot 58 with the same arguments as in the other cases.
                controls(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1445593), StringTable.GetString(1457394), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                controls(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1457444), StringTable.GetString(1426093), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 carries the GetString(1496670) button in Case 4; Cases 1 to 3 put that button
                ' in slot 54 and use slot 57 for GetString(1495327).
                controls(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1496670), StringTable.GetString(1516912), ConstantTable2.ConstantHashValue(3522), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 comes before slot 59 here. Cases 1 to 3 build slot 59 first and slot
                ' 116 last.
                controls(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1475626), StringTable.GetString(1498355), ConstantTable2.ConstantHashValue(3523), ConstantTable2.ConstantHashValue(223))
                ' Slot 59 passes the same arguments as in Cases 1 to 3. In this case the key
                ' 1477185 labels no title or footer, unlike Cases 0 to 3.
                controls(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1477185), StringTable.GetString(1498159), ConstantTable2.ConstantHashValue(3512), ConstantTable2.ConstantHashValue(223))

        End Select

    End Sub
End Module
