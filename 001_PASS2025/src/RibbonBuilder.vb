Imports PASS_2025.Enums
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Holds the single builder that fills a panel's text slots and drives a
''' PanelLayoutHelper.PanelState through its position, nest, page and backup steps. All text comes
''' from GetString and all numbers from ConstantHashValue or ConstantKeyValue. The only literals are
''' the empty strings passed as help or caption arguments.
''' </summary>
Module RibbonBuilder

#Region "grp Code"

    ''' <summary>
    ''' Fills one panel variant selected by Flag. On a match it overwrites iost, r and t and never
    ''' writes Flag. With no match, all ByRef arguments come back unchanged, so the caller must know
    ''' Flag was in range before trusting r and t. t is resized before most of the building, so when
    ''' t is a plain variable a failure partway leaves the caller holding the new, partly filled
    ''' array. Some ConstantHashValue keys serve both as slot indices and as arguments, for example
    ''' 137 (slot index, lb and many trailing arguments), 85, 218 and 28. A change to one of those
    ''' table entries moves the slot and changes the argument together.
    ''' </summary>
    Public Sub BuildRibbon(ByRef Flag As Integer, ByRef iost As String, ByRef r As Integer, ByRef t() As String, ByRef rptr As PanelLayoutHelper.PanelState)

        ' msg is a procedure-level local, so it starts as Nothing on every call and is shared by
        ' all ten cases. Each case assigns it three times, each time just before the call that
        ' reads it: once for the slot-1 frame line, once for the slot-518 button and once for the
        ' slot-152 button. Because every read follows its own assignment, text built for one group
        ' never reaches another. A new reader of msg added to a case would see whichever of those
        ' three values was assigned last above it.
        Dim msg As String
        ' These five locals exist only to assemble msg. part3 is assigned three times per case,
        ' for the frame line and for both linked blocks, so each assignment must stay above the
        ' msg expression that uses it. The second linked block assigns caption, part2, part3 and
        ' part4 but not part1, so part1 still holds the first block's text afterwards. The second
        ' msg expression does not read part1, so that leftover value never reaches a builder.
        ' part4 is read only in the second block.
        Dim caption, part1, part2, part3, part4 As String
        ' desx and desy carry the two integer keys of each LinkBuffer call and are reassigned
        ' right before every one, so each buffer gets its own pair. The second value comes from
        ' key 158, 353 or 454 in cases 0 to 6, and cases 7 to 9 add 735 and 667. Key 454 is also
        ' the array-size key of cases 0 and 1, and key 735 that of cases 2 to 6, so changing
        ' either table entry moves a buffer and resizes t for other cases at the same time.
        Dim desx, desy As Integer
        ' desc is the text argument of LinkBuffer and is reassigned before every call, so no
        ' buffer inherits another's text. Within one case all buffer texts differ. Cases 0 and 1
        ' pass the same two texts, cases 3 to 6 the same three and cases 7 to 9 the same five,
        ' while case 2's three texts appear nowhere else. To change one buffer's text for a whole
        ' case group, the matching desc line must be edited in each case of that group.
        Dim desc As String
        ' lb starts at 0 on each call. Cases 2 and 3 never assign or read it. Every other case
        ' sets it once to ConstantHashValue(137) and passes it only as the last argument of
        ' BuildButtonWithHeight for slots 2, 12 or 7. Slot 44 passes ConstantHashValue(137)
        ' directly, so it receives the same number by another route. A button that takes lb, if
        ' moved above the assignment in its case, would silently receive 0 instead.
        Dim lb As Integer

        ' The case number is Flag minus the table base ConstantHashValue(792). If that call
        ' returns B, then Flag = B builds case 0, B + 4 builds case 4 and B + 9 builds case 9. B -
        ' 1 and B + 10 match no case and the call does nothing. There is no Case Else, so an
        ' unmatched Flag leaves iost, r, t and rptr exactly as the caller passed them. Under the
        ' default integer overflow checks, a Flag so far from B that the difference leaves the
        ' Integer range throws OverflowException here, before any ByRef argument is touched.
        Select Case Flag - ConstantHashValue(792)

            ' Cases 0 and 1 share one layout. They differ in the first visibility key, the frame
            ' caption keys and texts, the slot-105 keys, the second text of slot 8, the count
            ' text, the slot-2 and slot-12 buttons, the slot-299 title and the slot-85 text.
            Case 0
                ' Every case sets iost to the same GetString(389808). It is the only ByRef output
                ' that does not vary with Flag.
                iost = GetString(389808)
                ' The buffers are locals of this Case block and are not created with New. Each
                ' call of BuildRibbon starts them from their default value, so nothing linked in
                ' an earlier call carries over.
                Dim buffer1, buffer2 As PriorDistributionBuilder.BAPSubType
                ' r is set before ReDim, so the bound handed back to the caller is the one the
                ' array was built with. Keep the two in step if either changes.
                r = ConstantHashValue(454)
                ' ReDim without Preserve replaces the caller's array. The new array has r + 1
                ' slots, indices 0 to r, all Nothing, and nothing the caller held in t survives.
                ' Every index written below must fall inside 0 to r, or that assignment throws
                ' IndexOutOfRangeException and the rest of the case is skipped. A slot this case
                ' never writes stays Nothing when the caller reads it. Cases 0 and 1 size the
                ' array from ConstantHashValue(454), cases 2 to 6 from ConstantHashValue(735) and
                ' cases 7 to 9 from ConstantHashValue(451). A slot added to one case must fit that
                ' case's bound, not the largest of the three.
                ReDim t(r)
                ' ConstantHashValue(1) <> 0 is evaluated in place. This call, the later visibility
                ' call and the backup and restore calls all receive the same Boolean, and changing
                ' the table entry for key 1 flips every one of them together.
                rptr.SetPageVisibility(ConstantHashValue(1550), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                ' The frame-line help text is two pieces joined by the shared separator
                ' GetString(380569). With first text A, separator S and part3 B, msg is A + S + B.
                ' VB string concatenation treats a Nothing operand as empty, so a missing piece
                ' leaves S next to the remaining text, not an error.
                msg = GetString(380057) + GetString(380569) + part3
                ' Slot 1 is written first in every case, so it is filled even if a later call in
                ' the case throws.
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(579), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slots 204, 821, 164 and 166 form a two by two pattern. The first pair takes
                ' third argument ConstantHashValue(161) and the second pair ConstantHashValue(68),
                ' and within each pair the second argument alternates, here between keys 579 and
                ' 1245. Every case keeps the 161 and 68 split and the trailing
                ' ConstantHashValue(0) and ConstantHashValue(1), and changes only the alternating
                ' pair of keys and some of the texts. Editing one frame text therefore leaves the
                ' other three unchanged.
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(379075), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 204's text GetString(378897) is the only frame text shared by all ten
                ' cases. Slot 821's text GetString(379075) is used only in cases 0 and 1, and slot
                ' 164's GetString(379164) only in case 0, so a wording change to either needs
                ' copying only into the cases that use that key.
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(379164), ConstantHashValue(579), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 166's text changes with the case groups: GetString(379146) here,
                ' GetString(416282) in case 1, GetString(436497) in cases 2 to 6 and
                ' GetString(513587) in cases 7 to 9. None of these texts is used by another slot.
                ' Its second argument equals slot 821's in every case, so a change to that
                ' alternating key must be made in both lines.
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(379146), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(681)) = rptr.FormatPlain(GetString(379142))
                ' CType from the table value to _ButtonType performs no range check, so a table
                ' entry with no matching enum member still converts without error and is passed on
                ' as that raw value. The same holds for every _ButtonType, _RangeType and
                ' _ToolButton conversion below.
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(379316), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Here and in cases 1 to 5 and 7 slot 295 holds GetString(379284). In every case
                ' that writes it, it comes after slot 448's typed button and before the height
                ' button in slot 105 or slot 15, so rptr receives those three calls in that order.
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 105 exists only in cases 0 and 1. Later cases build their typed button in
                ' slot 15, with other keys and texts.
                t(ConstantHashValue(105)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(379385), ConstantHashValue(0), ConstantHashValue(1248), ConstantHashValue(1249), "", ConstantHashValue(278))
                ' Slots 23, 272 and 273 are plain headings whose texts, GetString(379380),
                ' GetString(379370) and GetString(379444), are the same in every case. The two
                ' range buttons are always built between slot 272 and slot 273, so these headings
                ' bracket them in call order.
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                ' Range buttons 25 and 24 use type keys 3 and 4. Slot 25's caption
                ' GetString(379347) and slot 24's caption GetString(379448) come back later as
                ' texts for slots 60, 115, 180 and 42, so a change to either string shows in all
                ' of those places.
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(379332), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 keeps type key 4, caption GetString(379448) and first key 43 in every
                ' case. Only its second text and its last key vary between case groups, so a
                ' change to the caption reaches every case at once.
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(1192))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                ' The first block's caption and parts, slot 518's caption, the prefix and key 264
                ' come from the same keys in all ten cases, so slot 518 receives identical
                ' arguments whatever Flag is. Any change to this button has to be repeated in
                ' every case to keep the cases alike.
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                ' Four pieces and three separators: caption, part1, part2 and part3, each joined
                ' by GetString(380569). With pieces A, B, C, D and separator S, msg is A S B S C D
                ' with an S between each pair, that is ASBSCSD.
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                ' The prefix GetString(378113) is added directly in front of msg with no
                ' separator, so prefix P gives P + A + S + B + S + C + S + D.
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                ' In case 0 slot 8 takes GetString(378272) as its second text. Every other case
                ' passes GetString(378412) there, the text also used by slots 13, 14, 519, 398 and
                ' 520.
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378272), ConstantHashValue(330), ConstantHashValue(641))
                ' Slots 13 and 14 share range type key 458, second text GetString(378412) and key
                ' 330 with slot 8, except that slot 8 has its own second text in this case. Only
                ' the caption and the last key, 641, 670 or 671, set the three apart. Key 330 is
                ' also passed by slots 519, 398 and 520, so a change to that table entry alters
                ' six range buttons together.
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                ' Slot 17 uses type key 644 with keys 645 and 646. Its partner in the second
                ' block, slot 521, differs only in the last key (651).
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                ' Slot 519 is the only range button with type key 88. Otherwise it follows the
                ' type-458 shape: second text GetString(378412), key 330 and its own last key 672.
                ' Like slot 8, it has no partner in the second linked block, while slots 13, 14,
                ' 17 and 71 each do. Its arguments are the same in all ten cases.
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                ' Slot 71 uses type key 648 with keys 649 and 650. Its partner in the second
                ' block, slot 522, differs only in the last key (652), and in cases 7 to 9 also in
                ' its second text.
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                ' Again four pieces and three separators, with part4 in the place part1 had above.
                ' Pieces A, C, D and E with separator S give ASCSDSE.
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                ' This button takes the same prefix GetString(378113) and the same size key 264 as
                ' slot 518 above. Only the caption text and msg differ.
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                ' Slots 398 and 520 are built with exactly the arguments of slots 13 and 14 above.
                ' They are separate slots, so the caller sees both copies.
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                ' Slots 398 and 520 repeat slots 13 and 14 in every case, not only here. Changing
                ' one range button's arguments without its copy makes the two linked blocks
                ' differ.
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                ' The back button here uses key 1185. That key appears with _ToolButton type 1 in
                ' every case's main common-button group.
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                ' In cases 0 and 1 the second tool button goes in slot 191 with type 12. Cases 2
                ' to 6 use type 7 and write it to slot 1565 or 224.
                t(ConstantHashValue(191)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(12), _ToolButton), ConstantHashValue(1251))
                ' lb is set just before the two buttons that take it and is not changed again in
                ' this case. Both calls receive the same value.
                lb = ConstantHashValue(137)
                ' The count argument ConstantHashValue(1252) is the same for every FormatWithCount
                ' call in the module. Only the text varies between cases.
                t(ConstantHashValue(678)) = rptr.FormatWithCount(GetString(395586), ConstantHashValue(1252))
                ' Slots 2 and 12 share the fifth argument ConstantHashValue(1552) and lb. They
                ' differ in their texts and fourth arguments (1551 and 1553).
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(395649), GetString(395727), ConstantHashValue(1551), ConstantHashValue(1552), lb)
                t(ConstantHashValue(12)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(395813), GetString(395895), ConstantHashValue(1553), ConstantHashValue(1552), lb)
                ' Slot 833 takes raw text GetString(395857) in cases 0 and 1 and raw text
                ' GetString(470493) in cases 3 to 6, but a count text in case 2 and in cases 7 to
                ' 9. Code that reads t at this index after the call gets content built by a
                ' different builder depending on Flag.
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(395857))

                'link buffer memory
                desx = ConstantHashValue(1418)
                ' Row key 158 is used by the first buffer here, in case 1 and in cases 3 to 6, by
                ' the second buffer in case 2 and by the fourth in cases 7 to 9. It is also slot
                ' 15's trailing key in cases 2, 5 and 9, so one table entry feeds both kinds of
                ' call.
                desy = ConstantHashValue(158)
                desc = GetString(396027)
                ' LinkBuffer receives t after the ReDim above, so it gets this case's new array,
                ' not the caller's old one. It also gets rptr and the three values just set. Both
                ' buffers in cases 0 and 1 pass ConstantHashValue(1256) and ConstantKeyValue(11)
                ' as the last two arguments.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' Every LinkBuffer call in the module is followed at once by a type-15
                ' BuildButtonSimple with fourth argument ConstantHashValue(1257), an empty help
                ' string, then 137, 0, 0. Only the two texts and the fifth argument (here 1554)
                ' change.
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(396064), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 38's raw text is GetString(396149) in cases 0 and 1, GetString(433282) in
                ' case 2, GetString(466961) in cases 3 to 6 and GetString(550860) in cases 7 to 9.
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(396149))
                ' The second buffer differs from the first only in its position keys (1421 and 353
                ' instead of 1418 and 158), its text and its button's fifth argument (1555).
                desx = ConstantHashValue(1421)
                ' In every case the buffer linked at row key 353 is followed at once by the
                ' slot-332 button: buffer2 here, in case 1 and in cases 3 to 6, buffer3 in case 2
                ' and buffer5 in cases 7 to 9. Keep slot 332 directly after that LinkBuffer call
                ' when reordering buffers, so all ten cases stay in the same pattern.
                desy = ConstantHashValue(353)
                desc = GetString(394296)
                ' buffer2 gets the same t that buffer1 and the earlier builders have been filling,
                ' so by now slots 739 and 38 and every slot above are set, while every slot
                ' written further down is still Nothing. Moving a builder above or below this call
                ' changes what LinkBuffer can see in t.
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' Slot 332's second text GetString(394518) is the same in every case. Its first
                ' text is GetString(394265) in cases 0 and 1, GetString(450702) in case 2,
                ' GetString(474496) in cases 3 to 6 and GetString(555676) in cases 7 to 9, each
                ' with its own fifth argument.
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394265), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 329 holds GetString(394745) in every case and is always written right after
                ' a buffer button and immediately before the slot-773 button.
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' Slot 773 has the same type-15 button shape as slots 739 and 332, but no
                ' LinkBuffer call comes before it.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' SetPosition starts the next group and is called again two statements later. Keep
                ' each builder below the SetPosition it now follows, because moving a line across
                ' one changes which SetPosition ran last before it.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                ' Slots 21, 147 and 44 are the only builders between SetPosition(454, 137) and
                ' SetPosition(125, 137) in every case, and slot 21's heading GetString(413058)
                ' never changes.
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                ' Slot 147's second text GetString(396362) is also the second text of range
                ' buttons 71 and 522. Cases 7 to 9 switch both slot 147 and slot 522 to
                ' GetString(537056).
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                ' Slot 44 is built with the same texts and keys (1264, 1265, 137) in every case.
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The second SetPosition keeps second key 137 and swaps 454 for 125. Key 125 is
                ' also the second argument of frame texts 204 and 164 in cases 2 to 6, so a change
                ' to that table entry moves this group and those frames together.
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                ' Slots 107 and 20 open this group with GetString(413622) and GetString(411759) in
                ' every case, and slot 213's label is the same in every case too. Of the builders
                ' before the typed buttons, only slot 9's raw text varies between cases.
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                ' The second argument of BuildLabelTextBasic is ConstantHashValue(1) for slots 213
                ' and 3 but ConstantHashValue(0) for slot 111.
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(410021))
                ' Each typed button in this group is followed by one nested full button. In cases
                ' 0 to 2 the typed buttons end with 191, 0, 116 and the nested ones pass 137,
                ' 1361, 12. Cases 3 to 6 change these to 708, 0, 191 and 945, and cases 7 to 9 to
                ' 708, 0, 218 and 691.
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(410097), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                ' Every BeginNest in this module is closed by EndNest after exactly one builder
                ' call, and no pair is left open at the end of a case. Keep them balanced when
                ' adding lines: a builder placed between the two runs inside the pair. An
                ' exception thrown by the nested call skips its EndNest.
                rptr.BeginNest()
                ' The nested button passes an empty second text. Its other arguments are the same
                ' for every nested button in this case.
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410294), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                ' EndNest closes the pair around slot 10 before slot 113 is built, so slot 113
                ' runs outside any nest, like slot 112. Each typed button thus sits outside a nest
                ' and its full button inside one.
                rptr.EndNest()
                ' Slot 113 follows the same pattern as slot 112, with its own texts, keys 1558 and
                ' 1428, and help text GetString(410261).
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(410284), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                ' This BeginNest wraps only slot 19, the nested partner of slot 113. Slot 19's
                ' arguments repeat slot 10's apart from the first text.
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410409), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()

                ' This SetPosition opens the label group that ends with SavePage. Every case uses
                ' the same keys 728 and 206 here.
                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                ' Apart from the LayoutDefault call, the calls from SetPosition(728, 206) to the
                ' next SavePage have identical arguments in all ten cases, so a change in this
                ' group normally has to be copied into every case.
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                ' Slot 3's label passes ConstantHashValue(1) and key 207, and key 207 is used
                ' nowhere else in the module.
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                ' BuildLabelForIndex receives only the key for slot 28, not the separator text, so
                ' building this label before slot 28 is filled does not change what it is given.
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                ' Only the separator in slot 28 is nested here. Slot 30's label is built before
                ' BeginNest and so runs outside the nest, even though it is given slot 28's key.
                rptr.BeginNest()
                ' BuildSeparator takes no arguments, so what it returns does not depend on
                ' anything else in this module.
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                ' LayoutDefault gets t partway through the build. Every assignment after this line
                ' has not happened yet, so it sees only the slots written above, and every other
                ' slot is still Nothing from the ReDim. Only cases 0 and 1 make this call. Cases 2
                ' to 9 go straight on to BuildLabelA.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), t, rptr)
                ' These five calls take no arguments and appear in the same order in every case.
                ' They differ from case to case only in whether LayoutDefault ran before them.
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                ' These builders take no arguments, so the only thing this method controls about
                ' them is their order: slot 218, then 98, 471, 27 and 136. Anything that makes
                ' their results differ between calls can come only from rptr or from outside this
                ' method. Slot 218's key is also the first key of SetPosition(218, 584) and of the
                ' second SetPageVisibility call further down.
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                ' Slot 136's key is also the first argument of LayoutColumns in the backup
                ' bracket, so a change to that table entry moves this heading and changes that
                ' layout call together.
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                ' This is the first of four SavePage calls in each case. Each one comes after a
                ' finished group and before the SetMargins or builders that start the next group,
                ' so keep every SetMargins after the SavePage it follows.
                rptr.SavePage()
                ' The three SetMargins calls use the same pairs in every case: 339 and 206 before
                ' the titles, 303 and 206 before the footers, and 32 and 116 before the four full
                ' buttons.
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                ' All seven titles pass 15, 210, 211, 0, 0, 0 after their text, so only the text
                ' varies. The footers below pass 219 where the titles pass 211.
                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 180 reuses range button 24's caption GetString(379448). Footer slot
                ' 42 and button slot 115 reuse it as well.
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 120's text changes more than any other title's: GetString(410451) in
                ' cases 0 and 1, GetString(457643) in case 2, GetString(472079) in cases 3 to 6
                ' and GetString(566409) in cases 7 to 9.
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(410451), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 274 takes GetString(410433) only in cases 0 and 1.
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(410433), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(410526), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                ' Slot 307's text and slot 48's button are the same in every case. Slot 48's
                ' button is the only one built with fifth argument 0 and sixth argument 141.
                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                ' Slot 48 is a type-12 button like the nested buttons of the typed-button groups,
                ' but it passes a non-empty second text, GetString(410582), and key 187. Its
                ' arguments are the same in every case.
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB gets t after the titles and before slot 49 and everything below it.
                ' Its fourth argument is ConstantHashValue(85), the key of slot 85, and slot 85 is
                ' not written until the full-button group further down, so at this point t at that
                ' index still holds Nothing.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                ' The second argument 584 appears only in this SetPosition. It is the same in
                ' every case.
                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                ' SavePage falls between the slot-49 heading and the slot-111 label. Keep slot 49
                ' above it and slot 111 below it.
                rptr.SavePage()
                ' Key 1272 appears only in slot 111's label and key 1273 only in slot 340's nested
                ' label, so those two table entries affect nothing else in the module.
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                ' BuildIndexedButtonBasic takes no arguments. In every case it sits between the
                ' slot-111 label and the nested slot-340 label.
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                ' This nest opens after slot 45, so the indexed button runs outside it and only
                ' slot 340 runs inside.
                rptr.BeginNest()
                ' Slot 340 is the only call to BuildLabelTextOffset. It repeats slot 111's pattern
                ' with second argument 0 and adds a fourth argument, 261.
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                ' The second SetPageVisibility call passes keys 218 and 85 and the same flag
                ' expression as the first. Every case repeats it unchanged.
                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                ' In every case slot 64 is the only builder between the second SetPageVisibility
                ' call and the SavePage after it. TextHeadingE takes no arguments, so its place
                ' between those two calls is the only thing this method decides about it.
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                ' This SavePage closes the group that began with SetPosition(218, 584). The footer
                ' margins are set only after it, so every footer call comes after this save.
                rptr.SavePage()
                ' The footer margins differ from the title margins only in the first key: 303
                ' instead of 339.
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' Footer slots 41, 42 and 474 reuse the texts of title slots 65, 180 and 472.
                ' Changing one of those strings changes both the title and its footer.
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer slot 657's text GetString(417069) is used only by this footer. Unlike the
                ' other three footers, it has no title with the same text.
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 121 is written between the last footer and the SavePage that closes this
                ' group.
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                ' This third SavePage follows slot 121, so in call order slot 121 belongs with the
                ' footers and not with the full buttons set up by the SetMargins below.
                rptr.SavePage()

                ' SetMargins(32, 116) opens the full-button group in every case. Key 116 is also
                ' the last argument of LayoutColumns below and, in cases 0 to 2, the last argument
                ' of the typed buttons, so its table entry feeds all of those calls.
                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' The four full buttons pass only a type and two texts. Slots 55 and 51 reuse
                ' GetString(378240) and GetString(378388), the texts of range buttons 13 and 14,
                ' so they change when those strings do.
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417131), GetString(417193))
                ' Slot 194's texts GetString(417184) and GetString(417180) are the same in every
                ' case, and so are slots 55 and 51. Among the four full buttons only slot 85's
                ' first text varies; its second text GetString(417193) never changes.
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                ' BackupPage and RestoreBackup bracket this group and take the same flag
                ' expression. In every case exactly four BuildButtonBasic calls (slots 563, 658,
                ' 115 and 60) sit between LayoutColumns and RestoreBackup. Keep the pair together
                ' and in this order. A builder moved out of the bracket no longer runs between
                ' these calls. An exception inside the bracket skips RestoreBackup.
                rptr.BackupPage(ConstantHashValue(1) <> 0)
                ' RestorePage comes straight after BackupPage in every case, and LayoutColumns
                ' straight after RestorePage, so no builder runs between these three calls.
                rptr.RestorePage()
                ' LayoutColumns runs after RestorePage and before the four buttons, with keys 136,
                ' 141 and 116 in every case.
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                ' Slots 563 and 658 differ only in their texts and in keys 703 and 704. All four
                ' buttons in this bracket pass fifth argument ConstantHashValue(223), which the
                ' three linked-character buttons below pass as well.
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                ' Slot 115 pairs range button 24's caption with slot 23's text GetString(379380).
                ' Slot 60 pairs range button 25's caption with GetString(417458), which slot 52
                ' below also uses.
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                ' Slot 60's key 1274, fifth argument ConstantHashValue(223) and second text
                ' GetString(417458) recur in slot 52 below, which is built with BuildButtonSimple
                ' outside the bracket and with its own caption.
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Slot 50 is written after RestoreBackup, outside the bracket above.
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slots 52, 53 and 271 take keys 1274, 1275 and 1276 in turn and share
                ' ConstantHashValue(223), an empty help text, 160, 0 and 309. These three calls
                ' are identical in all ten cases.
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' This is the last statement of the case. No SavePage, SetPosition or other state
                ' call on rptr follows it, so the state rptr holds after this builder is what the
                ' caller's variable keeps.
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Same layout as case 0 except for the keys and texts that are listed at case 0's
            ' first line.
            Case 1
                ' Case 1 declares its buffers before setting iost, the reverse of case 0, and
                ' neither statement depends on the other. These buffers are separate from case
                ' 0's. Only the procedure-level locals msg, caption, part1 to part4, desx, desy,
                ' desc and lb are shared by all cases, and each of them starts from its default
                ' value on every call.
                Dim buffer1, buffer2 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                ' Only cases 0 and 1 size t from ConstantHashValue(454). The same key is the first
                ' argument of SetPosition(454, 137) in every case and a buffer row in later cases,
                ' so a change to its table entry resizes this case's array and moves those other
                ' items together.
                r = ConstantHashValue(454)
                ReDim t(r)
                ' Case 1 passes 476 as the first visibility key, where case 0 passes 1550.
                rptr.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                ' The frame-line text is built from the same three keys in all ten cases, and slot
                ' 1 gets the same other arguments too, so this statement and the next are
                ' identical whatever Flag is. The separator GetString(380569) is used only inside
                ' msg expressions, never passed to a builder on its own.
                msg = GetString(380057) + GetString(380569) + part3
                ' JoinHelpText is evaluated as an argument, so it is called on rptr before
                ' FormatCellWithValue runs. In each case the first SetPageVisibility call is the
                ' only call on rptr made before these two.
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(573), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Case 1's frame keys 573 and 667 take the place of case 0's 579 and 1245. Key 667
                ' stays the alternating second key through case 6, and in cases 7 to 9 it becomes
                ' buffer3's row key instead.
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(379075), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slots 164 and 166 take GetString(416296) and GetString(416282), which only case
                ' 1 uses. Slots 204 and 821 keep case 0's texts.
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(416296), ConstantHashValue(573), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(416282), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(681)) = rptr.FormatPlain(GetString(379142))
                ' Slot 448's arguments here equal case 0's, including help text GetString(379316),
                ' and the help text is the only argument of this button that changes in later
                ' cases. Every JoinHelpText call in the module passes an empty string as its
                ' second argument, so only the first text varies.
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(379316), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 105 takes keys 1559 and 1560, where case 0 takes 1248 and 1249.
                t(ConstantHashValue(105)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(379385), ConstantHashValue(0), ConstantHashValue(1559), ConstantHashValue(1560), "", ConstantHashValue(278))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                ' Range buttons 25 and 24 are built exactly as in case 0, with second text
                ' GetString(379332) and last key 1192. Cases 0 and 1 are the only ones to use
                ' those two values.
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(379332), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(1192))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                ' The prefix GetString(378113) sits directly in front of msg for both slot 518 and
                ' slot 152 in every case, so a change to that one string alters both buttons'
                ' second argument in all ten cases.
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                ' Slot 8's second text here is GetString(378412), unlike case 0.
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                ' Slots 17 and 71 each pair their own range type key with their own first key, 644
                ' with 645 and 648 with 649, and these pairs never change between cases.
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                ' Slot 152's arguments, like slot 518's, come from the same keys in every case.
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                ' Back button slot 118 with key 1185 is built in all ten cases. Cases 7 to 9 add a
                ' second type-1 tool button with key 1185 in slot 151, so in those cases t holds
                ' two results built from the same arguments.
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                ' In cases 0 and 1 ConstantHashValue(191) is both this tool button's slot index
                ' and the seventh argument of typed buttons 112 and 113, so a change to that table
                ' entry moves the slot and alters those two buttons together.
                t(ConstantHashValue(191)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(12), _ToolButton), ConstantHashValue(1251))
                lb = ConstantHashValue(137)
                ' The count text is GetString(413763). Slots 2 and 12 below take new first texts
                ' and fifth argument 1561 in place of 1552.
                t(ConstantHashValue(678)) = rptr.FormatWithCount(GetString(413763), ConstantHashValue(1252))
                ' Slots 2 and 12 keep case 0's fourth keys 1551 and 1553 and second texts
                ' GetString(395727) and GetString(395895). Both still take lb, set just above.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(414290), GetString(395727), ConstantHashValue(1551), ConstantHashValue(1561), lb)
                t(ConstantHashValue(12)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(414381), GetString(395895), ConstantHashValue(1553), ConstantHashValue(1561), lb)
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(395857))

                'link buffer memory
                desx = ConstantHashValue(1418)
                desy = ConstantHashValue(158)
                desc = GetString(396027)
                ' Both buffers in case 1 get exactly case 0's arguments, and so do the buttons in
                ' slots 739, 332 and 773 that follow them. ConstantKeyValue is read only as the
                ' last LinkBuffer argument anywhere in the module; every other number comes from
                ' ConstantHashValue.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(396064), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(396149))
                desx = ConstantHashValue(1421)
                desy = ConstantHashValue(353)
                desc = GetString(394296)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394265), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' rptr is a ByRef parameter, so each SetPosition, nest, page and visibility call
                ' acts on the caller's own PanelState variable, not a copy. When the method
                ' returns, or throws partway, the caller holds whatever state those calls have
                ' left so far.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(410021))
                ' The position and typed-button groups of cases 0 and 1 are identical: slots 112,
                ' 113, 10 and 19 take the same texts and keys.
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(410097), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410294), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(410284), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410409), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()

                ' This is the third of four SetPosition calls that every case makes. The fourth,
                ' SetPosition(218, 584), comes after LayoutGridB.
                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                ' ConstantHashValue(1) is used far beyond this call: it is slot 1's index, the
                ' _ButtonType and _ToolButton value of the typed and back buttons, the value
                ' tested for the Boolean of every visibility and backup call, and an argument of
                ' LayoutGridB, the frame texts, two labels and every LinkBuffer. A change to that
                ' table entry reaches all of them together.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), t, rptr)
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(410451), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(410433), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 299 has its own text here, GetString(437498). The other six titles
                ' match case 0.
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(437498), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB is called with the same arguments, 1271, t, rptr, 85 and 1, in every
                ' case. Only the contents of t differ, since each case has filled different slots
                ' by this point.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                ' The second SetPageVisibility call always sits between the nested slot-340 label
                ' and TextHeadingE. Its flag expression is evaluated again here rather than reused
                ' from the first call.
                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text is GetString(437834). The other three full buttons match
                ' case 0.
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(437834), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup evaluates ConstantHashValue(1) <> 0 again; it does not reuse the
                ' value computed for BackupPage.
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Slot 50's raw text GetString(417442) is the same in every case and is written
                ' straight after RestoreBackup.
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Cases 2 to 6 share the larger bound ConstantHashValue(735) and a layout with up to
            ' three linked buffers. They build the project-definition typed button in slot 15 and
            ' the heading in slot 106, add a third typed-plus-nested button pair (slots 108 and
            ' 109), and skip LayoutDefault.
            Case 2
                ' Three buffers are declared here. buffer3 is linked with ConstantKeyValue(89) as
                ' its last argument, and the other two with ConstantKeyValue(5) and
                ' ConstantKeyValue(11).
                Dim buffer1, buffer2, buffer3 As PriorDistributionBuilder.BAPSubType
                ' Cases 2 and 3 never assign lb and build no slot-2 or slot-12 button, so lb stays
                ' at its default 0 in them without being read. A button that passes lb, added to
                ' either case, would receive 0 unless an assignment to lb is added first.
                iost = GetString(389808)
                ' r comes from ConstantHashValue(735). Every index written in cases 2 to 6 must
                ' lie in 0 to that value.
                r = ConstantHashValue(735)
                ' A worked bound: if ConstantHashValue(735) returned 900, t would have 901 slots,
                ' indices 0 to 900, and every key this case writes, including 1565, would have to
                ' map to 900 or less. A key mapping higher would throw at its assignment and leave
                ' every later slot Nothing.
                ReDim t(r)
                ' Cases 2, 3 and 7 to 9 pass 728 as the first visibility key. Cases 4, 5 and 6
                ' pass 659, 364 and 364.
                rptr.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                ' ConstantHashValue(0) is never used as a slot index in this module, only as an
                ' argument, while ConstantHashValue(1) is used both ways. A table change to key 0
                ' therefore alters arguments only and never moves a slot.
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' From case 2 on, slot 821 takes GetString(436288), where cases 0 and 1 take
                ' GetString(379075). Its second key 667 is the same as in case 1.
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slots 164 and 166 take GetString(436532) and GetString(436497) in cases 2 to 6,
                ' paired with second keys 125 and 667. Key 125 is also the first key of the second
                ' SetPosition call in every case.
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(436532), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(436497), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                ' The help text for slot 448 is GetString(436594) in case 2. Cases 3 to 6 use
                ' GetString(449394) and cases 7 to 9 use GetString(512134).
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(436594), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' The project-definition heading moves from slot 681 to slot 106 from case 2 on,
                ' but its text GetString(379142) stays the same. Slot 681 is therefore Nothing in
                ' cases 2 to 9.
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 15 replaces case 0's slot 105. Here it takes text GetString(436646), keys
                ' 1442 and 1443, and trailing key 158.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(436646), ConstantHashValue(0), ConstantHashValue(1442), ConstantHashValue(1443), "", ConstantHashValue(158))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                ' Range button 25's second text is GetString(436799) from case 2 on, where cases 0
                ' and 1 use GetString(379332).
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                ' From case 2 on, range button 24's last key is ConstantHashValue(176), where
                ' cases 0 and 1 use 1192.
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))
                ' Slot 44 is built here at the end of the linked block with text
                ' GetString(435656), and again in the position group below with GetString(413200).
                ' Both calls pass the same keys.
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(523)) = rptr.FormatRaw(GetString(435738))
                ' Case 2 builds two type-1 tool buttons: this one in slot 145 and slot 118 with
                ' key 1185 after buffer1's group. Both are built before buffer2 is linked.
                t(ConstantHashValue(145)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(63)) 'back button
                ' The first common group, slots 523, 145 and 224, is written before buffer1 is
                ' linked, so LinkBuffer already sees all three filled in t.
                t(ConstantHashValue(224)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1562))

                'link buffer memory
                desx = ConstantHashValue(1563)
                ' buffer1 sits at row key 454 in this case. The same row is used by buffer3 in
                ' cases 3 to 6 and by buffer1 in cases 7 to 9.
                desy = ConstantHashValue(454)
                desc = GetString(435861)
                ' buffer1 here passes ConstantHashValue(869) and ConstantKeyValue(5) as its last
                ' two arguments. No other buffer in the module takes 869.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(869), ConstantKeyValue(5))
                ' This buffer button goes in slot 664 with fifth argument 1564 and second text
                ' GetString(394778), which slot 773 uses in cases 0 and 1.
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(435950), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1564), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' In case 2 the slot-282 heading, which opens the common buttons in cases 0 and 1,
                ' comes after buffer1's button and starts a second common group.
                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                ' The second tool button goes in slot 1565 here and in cases 3 to 6. Cases 0 and 1
                ' use slot 191, cases 7 to 9 slots 150 and 153.
                t(ConstantHashValue(1565)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                ' In case 2 the count text goes in slot 833. Cases 3 to 6 write their count to
                ' slot 523 and a raw text to slot 833.
                t(ConstantHashValue(833)) = rptr.FormatWithCount(GetString(426932), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1448)
                ' Column keys 1448 and 1450 for buffer2 and buffer3 appear only in case 2, as does
                ' column key 1563 for buffer1.
                desy = ConstantHashValue(158)
                desc = GetString(433229)
                ' buffer2 here and buffer3 below sit at the same position keys' rows as cases 0
                ' and 1 (158 and 353). Their column keys are 1448 and 1450.
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' Slot 739's second text GetString(396155) is the same in all ten cases. Only its
                ' first text and its fifth argument, 1566 here, change.
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(433309), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1566), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(433282))
                desx = ConstantHashValue(1450)
                desy = ConstantHashValue(353)
                desc = GetString(450740)
                ' buffer3 is the only buffer linked with ConstantKeyValue(89).
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(89))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(450702), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1567), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' Slot 773's second text is GetString(450806) from case 2 on, with fifth argument
                ' 1568.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1568), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' From here to the label group, case 2 matches case 0 except for slot 9's text,
                ' the texts and keys of the typed and nested buttons, and the added pair in slots
                ' 108 and 109.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                ' Slot 9's raw text is GetString(450950) in case 2. Cases 3 to 6 use
                ' GetString(473370) and cases 7 to 9 GetString(542857).
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(450950))
                ' Slot 112 keeps help text GetString(410064) and trailing arguments 191, 0 and 116
                ' from cases 0 and 1 but takes new text GetString(451567) and keys 1456 and 1457.
                ' Help text GetString(410064) stays with slot 112 in every case, and
                ' GetString(410261) with slot 113.
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(451567), ConstantHashValue(0), ConstantHashValue(1456), ConstantHashValue(1457), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                ' Cases 0 and 1 make four BeginNest and EndNest pairs, cases 2 to 6 five and cases
                ' 7 to 9 seven, one per nested full button plus the separator and the slot-340
                ' label.
                rptr.BeginNest()
                ' In case 2 every nested button passes an empty second text and keys 137, 1361 and
                ' 12, so only the first text differs between slots 10, 19 and 109.
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(457880), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(457945), ConstantHashValue(0), ConstantHashValue(1458), ConstantHashValue(1459), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(458091), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()
                ' The third typed button, slot 108, takes help text GetString(458144). Cases 3 to
                ' 9 keep that help text with their own keys.
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(458081), ConstantHashValue(0), ConstantHashValue(1569), ConstantHashValue(1570), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(458128), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                ' In case 2 the titles are written in the order 120, 299, 274, where cases 0 and 1
                ' write 274 before 299. Each title still goes to its own slot.
                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(457643), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(455829), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(450224), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                ' Slots 307 and 48 are written just before LayoutGridB in every case, so
                ' LayoutGridB sees both filled whatever Flag is.
                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text GetString(448838) is used in case 2 only.
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(448838), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 3 has a first common group of only a raw text in slot 833 and a back button in
            ' slot 145 with key 1366. It also has no slot-299 title, so six titles are written.
            Case 3
                ' Case 3 links three buffers like case 2, but at rows 158, 353 and 454 in that
                ' order, where case 2 uses 454, 158 and 353.
                Dim buffer1, buffer2, buffer3 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                ' Cases 2 to 6 size t from ConstantHashValue(735). In cases 7 to 9 that key is
                ' buffer2's row instead, so a change to its table entry resizes these cases'
                ' arrays and moves that buffer together.
                r = ConstantHashValue(735)
                ReDim t(r)
                rptr.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Cases 3 to 6 build the four frame texts exactly as case 2 does.
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(436532), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(436497), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(449394), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 15 here takes keys 1571 and 1572 and trailing key 191.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(436646), ConstantHashValue(0), ConstantHashValue(1571), ConstantHashValue(1572), "", ConstantHashValue(191))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))
                ' As in case 2, slot 44 is assigned here and again in the position group below
                ' with the same keys. The array keeps the later result, built with
                ' GetString(413200), while this call with GetString(435656) still runs on rptr
                ' first.
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(470493))
                ' Key 1366 is used for the back button in slot 145 in cases 3 to 6. Case 2 uses 63
                ' there.
                t(ConstantHashValue(145)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1366)) 'back button

                'link buffer memory
                desx = ConstantHashValue(1573)
                ' buffer1 is linked at row 158 in cases 3 to 6, as in cases 0 and 1, with column
                ' key 1573 in place of 1418.
                desy = ConstantHashValue(158)
                desc = GetString(470816)
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' Slot 739 always follows the buffer linked at row 158: buffer1 here, in cases 0
                ' and 1 and in cases 4 to 6, buffer2 in case 2 and buffer4 in cases 7 to 9. Keep
                ' it next to that LinkBuffer call when reordering buffers.
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(469140), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1574), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' In every case slot 38 is written after the row-158 buffer's button and before
                ' the row-353 buffer is linked, so that second buffer already sees slot 38 filled.
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(466961))
                desx = ConstantHashValue(1575)
                desy = ConstantHashValue(353)
                desc = GetString(474473)
                ' buffer2 is linked at row 353 with column key 1575 in cases 3 to 6.
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474496), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1576), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' In cases 3 to 6 the slot-282 heading opens the second common group, between
                ' buffer2's button and buffer3's link.
                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(1565)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                ' The count text goes in slot 523 in cases 3 to 6, with the same count key 1252.
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(474643), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1577)
                ' The buffer at row 454 is followed by a button in slot 664 in every case that
                ' links one: buffer1 in case 2, buffer3 here and in cases 4 to 6, buffer1 in cases
                ' 7 to 9. Cases 0 and 1 link no buffer at row 454 and write no slot 664.
                desy = ConstantHashValue(454)
                desc = GetString(474813)
                ' buffer3 passes ConstantHashValue(1343) in place of 1256, with the same
                ' ConstantKeyValue(11). Its row key 454 is also the key that cases 0 and 1 size
                ' their array from.
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(11))
                ' Slot 664's second text GetString(394778) is the same wherever it is written. Its
                ' fifth argument is 1564 in case 2, 1578 in cases 3 to 6 and 1331 in cases 7 to 9.
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474942), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1578), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' Slot 773's arguments here equal case 2's, including second text
                ' GetString(450806) and fifth argument 1568.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1568), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' Cases 3 to 6 build this position and typed-button group with identical
                ' arguments, so a change to any of its slots has to be repeated in all four.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(473370))
                ' From case 3 on, the typed buttons end with 708, 0, 191, and their nested buttons
                ' pass 945 in place of 1361.
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473653), ConstantHashValue(0), ConstantHashValue(1579), ConstantHashValue(1580), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473711), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473852), ConstantHashValue(0), ConstantHashValue(1581), ConstantHashValue(1582), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473932), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                ' Slot 108's typed button takes keys 1583 and 1584 in cases 3 to 6, with the same
                ' trailing 708, 0 and 191 as slots 112 and 113.
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(474002), ConstantHashValue(0), ConstantHashValue(1583), ConstantHashValue(1584), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(474081), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                ' Only six titles: slot 299 is not written in cases 3 to 6, so it stays Nothing
                ' from the ReDim.
                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 120 takes GetString(472079) in cases 3 to 6.
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(472079), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(450224), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text GetString(473018) is shared by cases 3 to 6.
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(473018), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 4 matches case 3 except for its first visibility key, its slot-15 text and
            ' keys, slot 24's second text, the slot-274 title, and the extra slot 224 and slot 2
            ' after buffer3's group.
            Case 4 'program definition
                ' Case 4 links the same three buffers as case 3 with identical arguments, and
                ' their buttons in slots 739, 332 and 664 match case 3's as well.
                Dim buffer1, buffer2, buffer3 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                r = ConstantHashValue(735)
                ReDim t(r)
                ' Case 4 passes 659 as the first visibility key.
                rptr.SetPageVisibility(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(436532), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(436497), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(449394), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 15 takes text GetString(461565), keys 1585 and 1586, and trailing key 191.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(461565), ConstantHashValue(0), ConstantHashValue(1585), ConstantHashValue(1586), "", ConstantHashValue(191))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                ' Range button 24's second text here is GetString(459847), as in cases 5, 8 and 9.
                ' The other cases use GetString(379455).
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(459847), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(470493))
                t(ConstantHashValue(145)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1366)) 'back button

                'link buffer memory
                desx = ConstantHashValue(1573)
                desy = ConstantHashValue(158)
                desc = GetString(470816)
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(469140), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1574), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(466961))
                desx = ConstantHashValue(1575)
                desy = ConstantHashValue(353)
                desc = GetString(474473)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474496), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1576), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(1565)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                ' lb is set here so that slot 2 at the end of buffer3's group can take it. No
                ' other call in this case uses lb.
                lb = ConstantHashValue(137)
                ' Slot 523's count text GetString(474643) is shared by cases 3 to 6. In this case
                ' it is written after lb is set and before buffer3 is linked.
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(474643), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1577)
                desy = ConstantHashValue(454)
                desc = GetString(474813)
                ' buffer3 passes ConstantHashValue(1343) in cases 3 to 6. In cases 7 to 9 the same
                ' value goes to buffer4 and buffer5 instead.
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(11))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474942), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1578), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' In cases 4 to 6 slot 773 is followed by slots 224 and 2, so both are built after
                ' all three buffers have been linked and no buffer sees them filled.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1568), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 224 takes a raw text in cases 4 to 6, after buffer3's group. In case 2 the
                ' same key held a tool button.
                t(ConstantHashValue(224)) = rptr.FormatRaw(GetString(459395))
                ' Slot 2 passes keys 1587 and 1588 and lb, and uses the same second text as slot 2
                ' in cases 0 and 1.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(459473), GetString(395727), ConstantHashValue(1587), ConstantHashValue(1588), lb)

                ' This SetPosition starts the same position group as case 3's. From here to the
                ' end, case 4 differs from case 3 only in the slot-274 title text.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(473370))
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473653), ConstantHashValue(0), ConstantHashValue(1579), ConstantHashValue(1580), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473711), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473852), ConstantHashValue(0), ConstantHashValue(1581), ConstantHashValue(1582), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473932), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(474002), ConstantHashValue(0), ConstantHashValue(1583), ConstantHashValue(1584), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(474081), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(472079), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 274's text is the one that changes from case to case: 450224 in cases
                ' 2 and 3, 466005 here, then 500306 and 521909 in cases 5 and 6.
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(466005), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(473018), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 5 matches case 4 except for its visibility key 364, slot 15's keys, slot 224's
            ' text, slot 2's texts and keys, and the slot-274 title.
            Case 5
                Dim buffer1, buffer2, buffer3 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                r = ConstantHashValue(735)
                ReDim t(r)
                ' Cases 5 and 6 pass 364 as the first visibility key.
                rptr.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(436532), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(436497), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(449394), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 15 here takes keys 1589 and 1590 and trailing key 158.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(461565), ConstantHashValue(0), ConstantHashValue(1589), ConstantHashValue(1590), "", ConstantHashValue(158))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24's second text here is GetString(459847), as in case 4.
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(459847), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(470493))
                t(ConstantHashValue(145)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1366)) 'back button

                'link buffer memory
                desx = ConstantHashValue(1573)
                desy = ConstantHashValue(158)
                desc = GetString(470816)
                ' Case 5's three buffers and their buttons take exactly case 4's arguments.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(469140), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1574), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(466961))
                desx = ConstantHashValue(1575)
                desy = ConstantHashValue(353)
                desc = GetString(474473)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474496), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1576), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(1565)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                lb = ConstantHashValue(137)
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(474643), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1577)
                desy = ConstantHashValue(454)
                desc = GetString(474813)
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(11))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474942), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1578), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1568), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 224's raw text is GetString(459395) in case 4, GetString(484847) here and
                ' GetString(516551) in case 6. In each of those cases it is written after slot 773
                ' and before slot 2.
                t(ConstantHashValue(224)) = rptr.FormatRaw(GetString(484847))
                ' Slot 2 here passes second text GetString(395895), the text slot 12 uses in cases
                ' 0 and 1, with keys 1587 and 1591.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(479528), GetString(395895), ConstantHashValue(1587), ConstantHashValue(1591), lb)

                ' From this SetPosition on, case 5 differs from case 4 only in the slot-274 title.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(473370))
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473653), ConstantHashValue(0), ConstantHashValue(1579), ConstantHashValue(1580), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473711), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473852), ConstantHashValue(0), ConstantHashValue(1581), ConstantHashValue(1582), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473932), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(474002), ConstantHashValue(0), ConstantHashValue(1583), ConstantHashValue(1584), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(474081), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(472079), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(500306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(473018), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 6 matches case 5's visibility key. It writes no slot 295 and no slot 15, and
            ' takes range button 24's second text back to GetString(379455).
            Case 6
                Dim buffer1, buffer2, buffer3 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                r = ConstantHashValue(735)
                ReDim t(r)
                rptr.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(436532), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(436497), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                ' Slots 295 and 15 are not written in this case, so they stay Nothing from the
                ' ReDim.
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(449394), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' With slots 295 and 15 left out, slot 23 is built straight after slot 448 in this
                ' case.
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                t(ConstantHashValue(833)) = rptr.FormatRaw(GetString(470493))
                t(ConstantHashValue(145)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1366)) 'back button

                'link buffer memory
                desx = ConstantHashValue(1573)
                desy = ConstantHashValue(158)
                desc = GetString(470816)
                ' Case 6's buffers and their buttons, like case 5's, take exactly case 3's
                ' arguments.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(469140), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1574), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(466961))
                desx = ConstantHashValue(1575)
                desy = ConstantHashValue(353)
                desc = GetString(474473)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474496), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1576), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(1565)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                lb = ConstantHashValue(137)
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(474643), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1577)
                desy = ConstantHashValue(454)
                desc = GetString(474813)
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(11))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(474942), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1578), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1568), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(224)) = rptr.FormatRaw(GetString(516551))
                ' Slot 2 here passes fourth key 1551, the key cases 0 and 1 use for slot 2, with
                ' fifth key 1592.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(516722), GetString(395727), ConstantHashValue(1551), ConstantHashValue(1592), lb)

                ' From this SetPosition on, case 6 differs from case 5 only in the slot-274 title.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(396362), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(473370))
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473653), ConstantHashValue(0), ConstantHashValue(1579), ConstantHashValue(1580), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473711), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(473852), ConstantHashValue(0), ConstantHashValue(1581), ConstantHashValue(1582), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(473932), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(474002), ConstantHashValue(0), ConstantHashValue(1583), ConstantHashValue(1584), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(191))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(474081), "", ConstantHashValue(137), ConstantHashValue(945), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(472079), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 274 takes GetString(521909) in this case.
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(521909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(410622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(473018), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Cases 7 to 9 use the bound from ConstantHashValue(451) and five buffers. They have
            ' two common groups with their own slots (138, 150, 151, 153, 1146, 1338), five
            ' typed-plus-nested button pairs, and seven titles.
            Case 7
                ' Five buffers are linked in each of cases 7 to 9. The first two pass
                ' ConstantHashValue(1330) and ConstantKeyValue(5), the third
                ' ConstantHashValue(1340) and ConstantKeyValue(6), and the last two
                ' ConstantHashValue(1343).
                Dim buffer1, buffer2, buffer3, buffer4, buffer5 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                ' Every index written in cases 7 to 9 must lie in 0 to ConstantHashValue(451),
                ' including the high keys 1009, 1146, 1326, 1338 and 1358.
                r = ConstantHashValue(451)
                ' If ConstantHashValue(451) returned -1, ReDim would create an empty array and the
                ' write to slot 1 a few statements down would throw, leaving t empty for the
                ' caller after iost and r have already been set.
                ReDim t(r)
                rptr.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(454), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Cases 7 to 9 use second frame keys 454 and 1328, and slots 164 and 166 take
                ' GetString(513382) and GetString(513587) in these cases only.
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(1328), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(513382), ConstantHashValue(454), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(513587), ConstantHashValue(1328), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(512134), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(379284))
                ' Slot 15 here takes keys 1593 and 1594 and trailing key 339.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(436646), ConstantHashValue(0), ConstantHashValue(1593), ConstantHashValue(1594), "", ConstantHashValue(339))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(379455), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                ' In cases 7 to 9 slot 522's second text is GetString(537056), the same text slot
                ' 147 uses in these cases.
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(537056), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                lb = ConstantHashValue(137)
                ' The first common group in cases 7 to 9 opens with heading slot 138 and puts its
                ' tool buttons in slots 118 and 150. lb is set just before it, so every later
                ' button in these cases that takes lb receives ConstantHashValue(137).
                t(ConstantHashValue(138)) = rptr.FormatPlain(GetString(527406))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(150)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(527713), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1329)
                ' buffer1's row key 454 is the key that sizes t in cases 0 and 1.
                desy = ConstantHashValue(454)
                desc = GetString(528048)
                ' buffer1 and buffer2 share the last two arguments. Their rows are 454 and 735 and
                ' their columns 1329 and 1332.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(526380), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1331), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 1009 holds the raw text between the first two buffers in cases 7 to 9.
                t(ConstantHashValue(1009)) = rptr.FormatRaw(GetString(526549))
                desx = ConstantHashValue(1332)
                ' buffer2's row key 735 is the key that sizes t in cases 2 to 6; here it only
                ' positions the buffer.
                desy = ConstantHashValue(735)
                desc = GetString(527026)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                ' Slot 747 holds a buffer button only in cases 7 to 9. Its second text
                ' GetString(450806) is the second text of slot 773 in cases 2 to 6.
                t(ConstantHashValue(747)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(527094), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1333), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' ConstantHashValue(137) is used here as a slot index and is also the value of lb
                ' and the trailing argument of many builders. A change to that table entry affects
                ' all of these together.
                t(ConstantHashValue(137)) = rptr.FormatPlain(GetString(530955))
                ' Slot 137's heading and slot 328's raw text sit between buffer2's button and the
                ' slot-2 and slot-12 buttons that take lb.
                t(ConstantHashValue(328)) = rptr.FormatRaw(GetString(531276))
                ' Slots 2 and 12 both take lb. Their keys are 1334 and 1335 for slot 2 and 1336
                ' and 1337 for slot 12.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529414), GetString(378474), ConstantHashValue(1334), ConstantHashValue(1335), lb)
                t(ConstantHashValue(12)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529703), GetString(530048), ConstantHashValue(1336), ConstantHashValue(1337), lb)

                ' Slot 1146's raw text opens a group that runs through the slot-1338 back button
                ' and buffer3's link to buffer3's button in slot 805.
                t(ConstantHashValue(1146)) = rptr.FormatRaw(GetString(528557))
                ' This back button goes in slot 1338 with key 1156. That key is used only in cases
                ' 7 to 9.
                t(ConstantHashValue(1338)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1156)) 'back button
                desx = ConstantHashValue(1339)
                ' buffer3's row key 667 is the alternating frame key of cases 1 to 6.
                desy = ConstantHashValue(667)
                desc = GetString(528875)
                ' buffer3 is the only buffer that passes ConstantHashValue(1340) and
                ' ConstantKeyValue(6). Its button in slot 805 uses fifth argument 1341.
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1340), ConstantKeyValue(6))
                ' Slot 805's two texts appear nowhere else in the module.
                t(ConstantHashValue(805)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(552236), GetString(551205), ConstantHashValue(1257), ConstantHashValue(1341), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' The slot-282 heading comes after buffer3's button in cases 7 to 9 and opens the
                ' main common group.
                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                ' The main common group uses slots 151 and 153 in cases 7 to 9, not 118 and 1565.
                t(ConstantHashValue(151)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(153)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                ' Slot 833 takes count text GetString(550015) here, so cases 7 to 9 write two
                ' count texts, in slots 523 and 833, both with count key 1252.
                t(ConstantHashValue(833)) = rptr.FormatWithCount(GetString(550015), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1342)
                desy = ConstantHashValue(158)
                desc = GetString(550023)
                ' buffer4 passes ConstantKeyValue(8) in all of cases 7 to 9. buffer5 passes
                ' ConstantKeyValue(0) in cases 7 and 9 and ConstantKeyValue(8) in case 8.
                buffer4.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(8))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(550330), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1344), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(550860))
                desx = ConstantHashValue(1345)
                desy = ConstantHashValue(353)
                desc = GetString(555455)
                buffer5.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(0))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(555676), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1346), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' Slot 773's second text is GetString(544366) in cases 7 to 9, with fifth argument
                ' 1347.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(544366), ConstantHashValue(1257), ConstantHashValue(1347), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                ' The position group in cases 7 to 9 differs from case 0's in slot 147's second
                ' text, slot 9's raw text and the five typed-button pairs.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(537056), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(542857))
                ' In cases 7 to 9 each typed button ends with 708, 0, 218 and each nested button
                ' passes 691. There are five pairs: 112 with 10, 113 with 19, 221 with 249, 1326
                ' with 1358, and 108 with 109.
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543020), ConstantHashValue(0), ConstantHashValue(1350), ConstantHashValue(1351), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543047), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543309), ConstantHashValue(0), ConstantHashValue(1352), ConstantHashValue(1353), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543579), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                ' The pairs in slots 221 and 249 and in slots 1326 and 1358 occur only in cases 7
                ' to 9. Their help texts are GetString(541810) and GetString(542194).
                t(ConstantHashValue(221)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543623), ConstantHashValue(0), ConstantHashValue(1354), ConstantHashValue(1355), rptr.JoinHelpText(GetString(541810), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(249)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(541932), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(1326)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(542032), ConstantHashValue(0), ConstantHashValue(1356), ConstantHashValue(1357), rptr.JoinHelpText(GetString(542194), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(1358)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(540698), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(546486), ConstantHashValue(0), ConstantHashValue(1359), ConstantHashValue(1360), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(546764), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(566409), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 299 passes 0 where every other title passes 15. The remaining
                ' arguments match the other titles.
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(566513), ConstantHashValue(0), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 274 takes GetString(566703) in cases 7 to 9.
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(566703), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title slot 72 has its own text, GetString(566842), in cases 7 to 9. All earlier
                ' cases use GetString(410622).
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(566842), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's text is GetString(572863) in cases 7 to 9.
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(572863), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 8 matches case 7 except for slot 295's text, slot 15's text and keys, range
            ' button 24's second text, buffer5's last argument, and the extra slots 82 and 7.
            Case 8
                ' Case 8 declares five buffers like case 7, and buffers 1 to 4 are linked with
                ' exactly case 7's arguments.
                Dim buffer1, buffer2, buffer3, buffer4, buffer5 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                r = ConstantHashValue(451)
                ReDim t(r)
                rptr.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(454), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(1328), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(513382), ConstantHashValue(454), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(513587), ConstantHashValue(1328), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(512134), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Slot 295 takes GetString(582167) in cases 8 and 9, where the other cases that
                ' write it use GetString(379284).
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(582167))
                ' Slot 15 here takes text GetString(582315), keys 1595 and 1596, and trailing key
                ' 191.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(582315), ConstantHashValue(0), ConstantHashValue(1595), ConstantHashValue(1596), "", ConstantHashValue(191))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(459847), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(537056), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                lb = ConstantHashValue(137)
                t(ConstantHashValue(138)) = rptr.FormatPlain(GetString(527406))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(150)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(527713), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1329)
                desy = ConstantHashValue(454)
                desc = GetString(528048)
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(526380), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1331), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(1009)) = rptr.FormatRaw(GetString(526549))
                desx = ConstantHashValue(1332)
                desy = ConstantHashValue(735)
                desc = GetString(527026)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                t(ConstantHashValue(747)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(527094), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1333), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(137)) = rptr.FormatPlain(GetString(530955))
                t(ConstantHashValue(328)) = rptr.FormatRaw(GetString(531276))
                ' Slot 2 takes lb, set at the start of this common group, and lb is not changed
                ' again before slot 7 reads it.
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529414), GetString(378474), ConstantHashValue(1334), ConstantHashValue(1335), lb)
                t(ConstantHashValue(12)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529703), GetString(530048), ConstantHashValue(1336), ConstantHashValue(1337), lb)

                t(ConstantHashValue(1146)) = rptr.FormatRaw(GetString(528557))
                t(ConstantHashValue(1338)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1156)) 'back button
                desx = ConstantHashValue(1339)
                desy = ConstantHashValue(667)
                desc = GetString(528875)
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1340), ConstantKeyValue(6))
                t(ConstantHashValue(805)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(552236), GetString(551205), ConstantHashValue(1257), ConstantHashValue(1341), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(151)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(153)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                t(ConstantHashValue(833)) = rptr.FormatWithCount(GetString(550015), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1342)
                desy = ConstantHashValue(158)
                desc = GetString(550023)
                buffer4.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(8))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(550330), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1344), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(550860))
                desx = ConstantHashValue(1345)
                desy = ConstantHashValue(353)
                desc = GetString(555455)
                ' buffer5 passes ConstantKeyValue(8) here, the same value as buffer4, while cases
                ' 7 and 9 pass ConstantKeyValue(0).
                buffer5.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(8))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(555676), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1346), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                ' In cases 8 and 9 slot 773 is followed by slots 82 and 7, which are built after
                ' all five buffers have been linked.
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(544366), ConstantHashValue(1257), ConstantHashValue(1347), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slots 82 and 7 appear only in cases 8 and 9. Slot 7 takes lb, as set at the
                ' start of the common group, with keys 1348 and 1597.
                t(ConstantHashValue(82)) = rptr.FormatRaw(GetString(563097))
                t(ConstantHashValue(7)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(561817), GetString(562009), ConstantHashValue(1348), ConstantHashValue(1597), lb)

                ' From this SetPosition to the end, case 8 makes the same calls with the same
                ' arguments as case 7.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(537056), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(542857))
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543020), ConstantHashValue(0), ConstantHashValue(1350), ConstantHashValue(1351), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543047), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543309), ConstantHashValue(0), ConstantHashValue(1352), ConstantHashValue(1353), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543579), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(221)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543623), ConstantHashValue(0), ConstantHashValue(1354), ConstantHashValue(1355), rptr.JoinHelpText(GetString(541810), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(249)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(541932), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(1326)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(542032), ConstantHashValue(0), ConstantHashValue(1356), ConstantHashValue(1357), rptr.JoinHelpText(GetString(542194), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(1358)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(540698), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(546486), ConstantHashValue(0), ConstantHashValue(1359), ConstantHashValue(1360), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(546764), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(566409), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(566513), ConstantHashValue(0), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(566703), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(566842), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(572863), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Case 9 matches case 8 except for slot 15's keys, buffer5's last argument and the
            ' texts and last key of slots 82 and 7.
            Case 9
                Dim buffer1, buffer2, buffer3, buffer4, buffer5 As PriorDistributionBuilder.BAPSubType
                iost = GetString(389808)
                r = ConstantHashValue(451)
                ReDim t(r)
                rptr.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)

                '1.2.1 Frame lines on a Form.
                part3 = GetString(389991)
                msg = GetString(380057) + GetString(380569) + part3
                t(ConstantHashValue(1)) = rptr.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), rptr.JoinHelpText(msg, ""), ConstantHashValue(137))

                '1.2.2 Frame Texts on a Form.
                t(ConstantHashValue(204)) = rptr.BuildFrameText(GetString(378897), ConstantHashValue(454), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(821)) = rptr.BuildFrameText(GetString(436288), ConstantHashValue(1328), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(164)) = rptr.BuildFrameText(GetString(513382), ConstantHashValue(454), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                t(ConstantHashValue(166)) = rptr.BuildFrameText(GetString(513587), ConstantHashValue(1328), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                '1.2.3 [ Project Definitions ]
                t(ConstantHashValue(106)) = rptr.FormatPlain(GetString(379142))
                t(ConstantHashValue(448)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(379231), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), rptr.JoinHelpText(GetString(512134), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Cases 8 and 9 share slot 295's text GetString(582167) and slot 15's text
                ' GetString(582315). From the start of the case through the range buttons, case 9
                ' differs from case 8 only in slot 15's keys and trailing key.
                t(ConstantHashValue(295)) = rptr.FormatPlain(GetString(582167))
                ' Slot 15 here takes keys 1598 and 1599 and trailing key 158.
                t(ConstantHashValue(15)) = rptr.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(582315), ConstantHashValue(0), ConstantHashValue(1598), ConstantHashValue(1599), "", ConstantHashValue(158))
                t(ConstantHashValue(23)) = rptr.FormatPlain(GetString(379380))
                t(ConstantHashValue(272)) = rptr.FormatPlain(GetString(379370))
                t(ConstantHashValue(25)) = rptr.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(379347), GetString(436799), ConstantHashValue(174), ConstantHashValue(1250))
                t(ConstantHashValue(24)) = rptr.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(379448), GetString(459847), ConstantHashValue(43), ConstantHashValue(176))
                t(ConstantHashValue(273)) = rptr.FormatPlain(GetString(379444))

                'Linked Logical Block
                caption = GetString(379424)
                part1 = GetString(379405)
                part2 = GetString(379637)
                part3 = GetString(377869)
                msg = caption + GetString(380569) + part1 + GetString(380569) + part2 + GetString(380569) + part3
                t(ConstantHashValue(518)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(378078), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(8)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378218), GetString(378412), ConstantHashValue(330), ConstantHashValue(641))
                t(ConstantHashValue(13)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(14)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(17)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(646))
                t(ConstantHashValue(519)) = rptr.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(396288), GetString(378412), ConstantHashValue(330), ConstantHashValue(672))
                t(ConstantHashValue(71)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(396362), ConstantHashValue(649), ConstantHashValue(650))

                'Linked Logical Block
                caption = GetString(395284)
                part2 = GetString(395384)
                part3 = GetString(395383)
                part4 = GetString(395366)
                msg = caption + GetString(380569) + part2 + GetString(380569) + part3 + GetString(380569) + part4
                t(ConstantHashValue(152)) = rptr.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(395333), GetString(378113) + msg, ConstantHashValue(264))
                t(ConstantHashValue(398)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378240), GetString(378412), ConstantHashValue(330), ConstantHashValue(670))
                t(ConstantHashValue(520)) = rptr.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(378388), GetString(378412), ConstantHashValue(330), ConstantHashValue(671))
                t(ConstantHashValue(521)) = rptr.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(378376), GetString(378474), ConstantHashValue(645), ConstantHashValue(651))
                t(ConstantHashValue(522)) = rptr.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(396390), GetString(537056), ConstantHashValue(649), ConstantHashValue(652))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(435656), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))

                '1.2.3 [ Common Buttons ]
                lb = ConstantHashValue(137)
                t(ConstantHashValue(138)) = rptr.FormatPlain(GetString(527406))
                t(ConstantHashValue(118)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(150)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                t(ConstantHashValue(523)) = rptr.FormatWithCount(GetString(527713), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1329)
                desy = ConstantHashValue(454)
                desc = GetString(528048)
                ' Case 9 links buffers 1 to 4 with case 8's arguments; only buffer5's last
                ' argument differs.
                buffer1.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                t(ConstantHashValue(664)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(526380), GetString(394778), ConstantHashValue(1257), ConstantHashValue(1331), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(1009)) = rptr.FormatRaw(GetString(526549))
                desx = ConstantHashValue(1332)
                desy = ConstantHashValue(735)
                desc = GetString(527026)
                buffer2.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1330), ConstantKeyValue(5))
                t(ConstantHashValue(747)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(527094), GetString(450806), ConstantHashValue(1257), ConstantHashValue(1333), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(137)) = rptr.FormatPlain(GetString(530955))
                t(ConstantHashValue(328)) = rptr.FormatRaw(GetString(531276))
                t(ConstantHashValue(2)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529414), GetString(378474), ConstantHashValue(1334), ConstantHashValue(1335), lb)
                t(ConstantHashValue(12)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(529703), GetString(530048), ConstantHashValue(1336), ConstantHashValue(1337), lb)

                t(ConstantHashValue(1146)) = rptr.FormatRaw(GetString(528557))
                t(ConstantHashValue(1338)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1156)) 'back button
                desx = ConstantHashValue(1339)
                desy = ConstantHashValue(667)
                desc = GetString(528875)
                buffer3.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1340), ConstantKeyValue(6))
                t(ConstantHashValue(805)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(552236), GetString(551205), ConstantHashValue(1257), ConstantHashValue(1341), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(282)) = rptr.FormatPlain(GetString(395486))
                t(ConstantHashValue(151)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185)) 'back button
                t(ConstantHashValue(153)) = rptr.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                t(ConstantHashValue(833)) = rptr.FormatWithCount(GetString(550015), ConstantHashValue(1252))

                'link buffer memory
                desx = ConstantHashValue(1342)
                desy = ConstantHashValue(158)
                desc = GetString(550023)
                buffer4.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(8))
                t(ConstantHashValue(739)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(550330), GetString(396155), ConstantHashValue(1257), ConstantHashValue(1344), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(38)) = rptr.FormatRaw(GetString(550860))
                desx = ConstantHashValue(1345)
                desy = ConstantHashValue(353)
                desc = GetString(555455)
                ' buffer5 passes ConstantKeyValue(0) here, as in case 7.
                buffer5.LinkBuffer(desx, desy, desc, t, rptr, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1343), ConstantKeyValue(0))
                t(ConstantHashValue(332)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(555676), GetString(394518), ConstantHashValue(1257), ConstantHashValue(1346), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(329)) = rptr.FormatRaw(GetString(394745))
                t(ConstantHashValue(773)) = rptr.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetString(394810), GetString(544366), ConstantHashValue(1257), ConstantHashValue(1347), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 82's raw text is GetString(594203) here and GetString(563097) in case 8.
                t(ConstantHashValue(82)) = rptr.FormatRaw(GetString(594203))
                ' Slot 7 keeps key 1348 and lb from case 8 and changes its last key to 1600 and
                ' both of its texts.
                t(ConstantHashValue(7)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(594326), GetString(594713), ConstantHashValue(1348), ConstantHashValue(1600), lb)

                ' From this SetPosition on, case 9 repeats case 8's calls with the same arguments.
                rptr.SetPosition(ConstantHashValue(454), ConstantHashValue(137))
                t(ConstantHashValue(21)) = rptr.FormatPlain(GetString(413058))
                t(ConstantHashValue(147)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(413166), GetString(537056), ConstantHashValue(1262), ConstantHashValue(1263))
                t(ConstantHashValue(44)) = rptr.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(413200), GetString(413298), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                rptr.SetPosition(ConstantHashValue(125), ConstantHashValue(137))
                t(ConstantHashValue(107)) = rptr.FormatPlain(GetString(413622))
                t(ConstantHashValue(20)) = rptr.FormatRaw(GetString(411759))
                t(ConstantHashValue(213)) = rptr.BuildLabelTextBasic(GetString(409876), ConstantHashValue(1), ConstantHashValue(1266))
                t(ConstantHashValue(9)) = rptr.FormatRaw(GetString(542857))
                t(ConstantHashValue(112)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543020), ConstantHashValue(0), ConstantHashValue(1350), ConstantHashValue(1351), rptr.JoinHelpText(GetString(410064), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(10)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543047), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(113)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543309), ConstantHashValue(0), ConstantHashValue(1352), ConstantHashValue(1353), rptr.JoinHelpText(GetString(410261), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(19)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(543579), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(221)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(543623), ConstantHashValue(0), ConstantHashValue(1354), ConstantHashValue(1355), rptr.JoinHelpText(GetString(541810), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(249)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(541932), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(1326)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(542032), ConstantHashValue(0), ConstantHashValue(1356), ConstantHashValue(1357), rptr.JoinHelpText(GetString(542194), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(1358)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(540698), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()
                t(ConstantHashValue(108)) = rptr.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(546486), ConstantHashValue(0), ConstantHashValue(1359), ConstantHashValue(1360), rptr.JoinHelpText(GetString(458144), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                rptr.BeginNest()
                t(ConstantHashValue(109)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(546764), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                rptr.EndNest()

                rptr.SetPosition(ConstantHashValue(728), ConstantHashValue(206))
                t(ConstantHashValue(304)) = rptr.FormatPlain(GetString(410415))
                t(ConstantHashValue(3)) = rptr.BuildLabelTextBasic(GetString(410370), ConstantHashValue(1), ConstantHashValue(207))
                t(ConstantHashValue(30)) = rptr.BuildLabelForIndex(ConstantHashValue(28))
                rptr.BeginNest()
                t(ConstantHashValue(28)) = rptr.BuildSeparator()
                rptr.EndNest()
                t(ConstantHashValue(218)) = rptr.BuildLabelA()
                t(ConstantHashValue(98)) = rptr.BuildLabelC()
                t(ConstantHashValue(471)) = rptr.FormatDefault()
                t(ConstantHashValue(27)) = rptr.BuildLabelB()
                t(ConstantHashValue(136)) = rptr.TextHeadingC()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(339), ConstantHashValue(206))

                t(ConstantHashValue(65)) = rptr.MakeTitle(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(180)) = rptr.MakeTitle(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(120)) = rptr.MakeTitle(GetString(566409), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(299)) = rptr.MakeTitle(GetString(566513), ConstantHashValue(0), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(274)) = rptr.MakeTitle(GetString(566703), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(472)) = rptr.MakeTitle(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(72)) = rptr.MakeTitle(GetString(566842), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                t(ConstantHashValue(307)) = rptr.FormatPlain(GetString(410597))
                t(ConstantHashValue(48)) = rptr.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(410576), GetString(410582), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), t, rptr, ConstantHashValue(85), ConstantHashValue(1))

                rptr.SetPosition(ConstantHashValue(218), ConstantHashValue(584))
                t(ConstantHashValue(49)) = rptr.FormatPlain(GetString(416912))
                rptr.SavePage()
                t(ConstantHashValue(111)) = rptr.BuildLabelTextBasic(GetString(416999), ConstantHashValue(0), ConstantHashValue(1272))
                t(ConstantHashValue(45)) = rptr.BuildIndexedButtonBasic()
                rptr.BeginNest()
                t(ConstantHashValue(340)) = rptr.BuildLabelTextOffset(GetString(417072), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                rptr.EndNest()

                rptr.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                t(ConstantHashValue(64)) = rptr.TextHeadingE()
                rptr.SavePage()
                rptr.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                t(ConstantHashValue(41)) = rptr.MakeFooter(GetString(410486), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(42)) = rptr.MakeFooter(GetString(379448), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(474)) = rptr.MakeFooter(GetString(410508), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(657)) = rptr.MakeFooter(GetString(417069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                t(ConstantHashValue(121)) = rptr.FormatPlain(GetString(417054))
                rptr.SavePage()

                rptr.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                t(ConstantHashValue(85)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(572863), GetString(417193))
                t(ConstantHashValue(194)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417184), GetString(417180))
                t(ConstantHashValue(55)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417183), GetString(378240))
                t(ConstantHashValue(51)) = rptr.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417153), GetString(378388))

                rptr.BackupPage(ConstantHashValue(1) <> 0)
                rptr.RestorePage()
                rptr.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                t(ConstantHashValue(563)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417277), GetString(417264), ConstantHashValue(703), ConstantHashValue(223))
                t(ConstantHashValue(658)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(417256), GetString(417249), ConstantHashValue(704), ConstantHashValue(223))
                t(ConstantHashValue(115)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379448), GetString(379380), ConstantHashValue(225), ConstantHashValue(223))
                t(ConstantHashValue(60)) = rptr.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(379347), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223))
                rptr.RestoreBackup(ConstantHashValue(1) <> 0)
                t(ConstantHashValue(50)) = rptr.FormatRaw(GetString(417442))

                'linked Character variable
                t(ConstantHashValue(52)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(417705), GetString(417458), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                t(ConstantHashValue(53)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(415914), GetString(416026), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' As in every case, the linked-character button in slot 271 is the final
                ' statement, and nothing in this case calls rptr after it.
                t(ConstantHashValue(271)) = rptr.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(416094), GetString(416142), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

        End Select
    End Sub
#End Region

End Module
