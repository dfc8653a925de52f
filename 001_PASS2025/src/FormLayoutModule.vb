''' <summary>
''' Holds the builder that fills one input panel's caption, upper index, item array and layout state
''' from a panel identifier.
''' </summary>
Friend Module FormLayoutModule
    ''' <summary>
    ''' Fills caption, upperIndex, items and panel for the panel picked by shapeId. Only six offsets
    ''' of shapeId from CHV(63) have a branch: 0, 5, 6, 7, 8 and 9. Any other value matches no Case
    ''' and falls through the Select. All four outputs then come back exactly as the caller passed
    ''' them, including the caller's old items array. shapeId is ByRef but is never written here.
    ''' Because panel is ByRef, the caller's own variable is the one updated, whether PanelState is
    ''' a structure or a class.
    ''' </summary>
    Public Sub BuildFormControls(ByRef shapeId As Integer, ByRef caption As String, ByRef upperIndex As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)

        ' Scratch strings for the lists joined below. Each case assigns them before reading them.
        ' head is used twice in a case: first as the leading half of the value cell, later as the
        ' fifth part of the second list.
        Dim head, tail, joined, p1, p2, p3, p4 As String

        ' The Case labels are offsets from CHV(63), not raw identifiers, so a new panel needs a
        ' label equal to its identifier minus that value. The subtraction is done on Integer. An
        ' extreme shapeId can overflow, and with integer overflow checks enabled that throws
        ' OverflowException before any Case runs.
        Select Case shapeId - ConstantTable2.ConstantHashValue(63)

            ' Offsets 0 and 9 build the wider panel: the two list buttons with their range-button
            ' groups, and the LayoutColumns(CHV(708), CHV(309), CHV(206)) split for titles and
            ' footers. Unlike offsets 5 to 8, they put no BackupPage bracket around the second
            ' footer group.
            Case 0
                ' All six cases set the same caption entry and the same upper index. A caller
                ' cannot tell the panels apart by either value.
                caption = StringTable.GetString(1089171)
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ' ReDim without Preserve allocates a fresh array, so none of the caller's elements
                ' survive, and every slot not assigned below stays Nothing. The upper bound is
                ' upperIndex + CHV(1) - 1. For example, if upperIndex were 40 and CHV(1) returned
                ' 1, the bound would be 40 and the array would hold 41 slots, indices 0 to 40.
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' The flag is computed as CHV(1) <> 0, so it follows whatever CHV(1) returns. The
                ' first argument differs by panel: CHV(507) for offsets 0 and 9, CHV(708) for 5
                ' and 6, CHV(265) for 7 and CHV(740) for 8.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' From here on, caption, upperIndex and items have already been written through
                ' their ByRef parameters, and panel has had SetPageVisibility applied. If any
                ' later call throws, the caller keeps those partial results. That means the new
                ' array with only the slots filled so far, and every other slot still Nothing.
                head = StringTable.GetString(1089236)
                ' head and tail are the two halves of the value cell text. Offset 9 reads the same
                ' two entries, so changing 1089236 or 1089218 changes that cell for offsets 0 and
                ' 9 together and for no other offset.
                tail = StringTable.GetString(1089218)
                ' Two parts with StringTable entry 1107365 between them. The result only feeds
                ' ComposeText for the value cell on the next line. Offsets 0 and 9 use entries 1089236
                ' and 1089218 here; offsets 5 to 8 use 1110866 and 1110856.
                joined = head & StringTable.GetString(1107365) & tail
                ' ComposeText is an argument, so it runs on panel before FormatCellWithValue is
                ' entered, and any effect it has on panel is already in place when the cell is
                ' built. The slot index and the first argument are the same CHV(1) value.
                ' CHV(3078) is passed nowhere else in the method. The last argument, CHV(116), is
                ' also the index of a basic button slot filled near the end of the case.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                ' Every case makes the CHV(164) and CHV(166) calls with the same arguments. The
                ' two calls differ only in their text and in the third argument, CHV(161) against
                ' CHV(68).
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Both positioned labels are stored before LayoutDefault and LayoutGridB run, so
                ' each of those calls is handed an array that already holds them.
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Only offsets 0 and 9 assign through CHV(287).
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1086453))
                ' Every slot index here comes from a CHV call, so the method depends on those
                ' values being distinct. If two of them returned the same number, the later
                ' assignment would replace the earlier item without any error. Slots CHV(296) and
                ' CHV(272) hold entries 1089473 and 1089479 in every case, always just before the
                ' CHV(25) range button.
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                ' CType from Integer to an enum does not check that the value is a defined
                ' _RangeType member. An undefined value is passed through unchanged to
                ' BuildRangeButton.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The slots CHV(25) and CHV(24) use the same two text entries as the first title,
                ' first footer and two of the buttons further down. A change to one of those
                ' entries changes all of them.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                ' Slot CHV(273) holds entry 1087508 in every case and always comes right after the
                ' CHV(24) range button. It closes the short block that opens with the CHV(296)
                ' heading.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                ' p1 to p4 are read from the same four entries in every case. Their order fixes
                ' the order inside joined: with parts "a", "b", "c" and "d" and a separator "|",
                ' the join below would give "a|b|c|d". If GetString returned Nothing for a part,
                ' the & operator would treat it as an empty string rather than fail.
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                ' p4 is the last part of this list, so no separator follows it, and the result
                ' always has one separator fewer than it has parts.
                p4 = StringTable.GetString(1110373)
                ' Four parts with separator entry 1107365 between each pair: p1, sep, p2, sep, p3,
                ' sep, p4, so three separators. The result is read only by the list button on the
                ' next line.
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                ' The list button in slot CHV(518), and the one in CHV(152) further down, are
                ' built only for offsets 0 and 9. Both take their list text from joined and end
                ' with CHV(657).
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1107516), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3079), ConstantTable2.ConstantHashValue(3080), joined, ConstantTable2.ConstantHashValue(657))
                ' The range buttons from here to CHV(71) share the range type and fourth argument
                ' in pairs. The label text and the last argument are what set each one apart.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1113923), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1048))
                ' CHV(8), CHV(13) and CHV(14) share range type CHV(458), second text 1089383 and
                ' fourth argument CHV(330). Only their label text and last argument tell them
                ' apart. Of these three, offsets 5 to 8 build only CHV(8), and with a different
                ' label and ending.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1107609), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1089401), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                ' In this method range type CHV(644) always travels with fourth argument CHV(645)
                ' and second text 1089463. Type CHV(648) likewise always goes with CHV(649) and
                ' 1089426. Every pair the code builds, including the CHV(521) and CHV(522) copies
                ' below, changes these three values together.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1089371), StringTable.GetString(1089463), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1049))
                ' CHV(519) is the only range button with type CHV(88), and it is built only for
                ' offsets 0 and 9. Its second text and fourth argument are the 1089383 and
                ' CHV(330) of the CHV(458) group above.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1087488), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1051))
                ' CHV(71) closes the first range block of six buttons. Right after it p1 to p4 and
                ' head are all reassigned, so the four-part joined cannot be read again once
                ' CHV(518) has been built.
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1089451), StringTable.GetString(1089426), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(1052))
                ' Each of the five parts of the second list is overwritten before the join, so
                ' nothing from the four-part list carries over. The second list reads different
                ' entries from the first but the same separator, 1107365.
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                ' head is reassigned here as the fifth list part. Its earlier value has already
                ' been consumed by the value cell.
                head = StringTable.GetString(1107233)
                ' Five parts with four separators: p1, sep, p2, sep, p3, sep, p4, sep, head.
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                ' Apart from joined, this button differs from the CHV(518) one only in its fourth
                ' and fifth arguments: CHV(3082) and CHV(3083) here against CHV(3079) and
                ' CHV(3080). Text entry 1107516, button type CHV(1), third argument CHV(0) and
                ' ending CHV(657) are the same in both. Like the range casts, CType to _ButtonType
                ' passes any Integer through without a range check.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1107516), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3082), ConstantTable2.ConstantHashValue(3083), joined, ConstantTable2.ConstantHashValue(657))
                ' These are the same arguments as slot CHV(13) above, so the two slots get
                ' matching range buttons. CHV(520) on the next line likewise repeats CHV(14).
                ' CHV(521) and CHV(522) differ from CHV(17) and CHV(71) only in their last
                ' argument.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1107609), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1089401), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1089371), StringTable.GetString(1089463), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3084))
                ' The mirrored block ends here. It has four buttons against the first block's six,
                ' with no counterparts of CHV(8) and CHV(519).
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1089451), StringTable.GetString(1089426), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3085))
                ' Offsets 5 to 8 build this slot with label entry 1101009 and last argument
                ' CHV(3103). Offset 9 does not assign CHV(7) at all.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1089429), StringTable.GetString(1089535), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3086))
                ' Slots CHV(297) and CHV(282) are filled in every case and always in this order.
                ' CHV(297) takes entry 1089517 through FormatPlain, and CHV(282) takes entry
                ' 1108388 through FormatRaw.
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                ' FormatRaw is used for CHV(282), CHV(294), CHV(300) and, in offsets 0 and 9,
                ' CHV(268). Every other text-only slot in the method goes through FormatPlain.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Slot CHV(2) varies most between panels. Offsets 0 and 8 use range type CHV(967),
                ' offset 6 uses CHV(203) and offset 7 uses CHV(1194). Offsets 5 and 9 do not
                ' assign it.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(967), PASS_2025.Enums._RangeType), StringTable.GetString(1108468), StringTable.GetString(1108437), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3087))
                ' The last argument of this slot is CHV(1116) for offsets 0, 7 and 8, CHV(1078)
                ' for 5 and 6, and CHV(1082) for 9.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1116))
                ' The FormatRaw headings CHV(294) and CHV(300) appear in every case. Each comes
                ' right before a CHV(203) range button: CHV(294) before CHV(12), and CHV(300)
                ' before CHV(6).
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                ' Slot CHV(12) gets identical arguments in all six cases. Its fourth argument,
                ' CHV(2761), is passed to no other call in the method.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                ' Only offset 0 passes entry 1106056 as the second text for slots CHV(6) and
                ' CHV(107). All other offsets pass 1108627.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1106056), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                ' Slot CHV(107) ends with CHV(1075) in every case, and CHV(6) ends with CHV(3088).
                ' Only their second text varies between offsets.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1106056), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                ' The raw heading in CHV(268) and the range button in CHV(9) are assigned only for
                ' offsets 0 and 9. Offset 9 passes 1108627 and CHV(3108) where offset 0 passes
                ' 1106663 and CHV(3089).
                items(ConstantTable2.ConstantHashValue(268)) = panel.FormatRaw(StringTable.GetString(1106339))
                ' Range type CHV(1326) is used only for this slot, and only offsets 0 and 9 build
                ' it. MoveTo runs next. Offsets 5 to 8 reach MoveTo straight from CHV(107).
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1326), PASS_2025.Enums._RangeType), StringTable.GetString(1106474), StringTable.GetString(1106663), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3089))
                ' Every case makes this call with the same arguments, just before the label block.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' From MoveTo down to TextHeadingC, all six cases make the same calls in the same
                ' order with the same arguments. The sequence is CHV(304), CHV(3), the CHV(30)
                ' label, the indented CHV(28), LayoutDefault, then CHV(11), CHV(98), CHV(448),
                ' CHV(27) and CHV(136). A change in this stretch reaches every panel only if it is
                ' copied into each case.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                ' CHV(207) is passed here and nowhere else in the method.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label is made for key CHV(28) before slot CHV(28) is filled by BuildLabelA two
                ' lines down. Every case keeps this order.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' BuildLabelA is always bracketed by Indent before it and Unindent after it. Keep all three
                ' together and in this order when editing.
                panel.Indent()
                ' This BuildLabelA runs between Indent and Unindent. The call that fills CHV(11)
                ' runs after Unindent and after LayoutDefault, so whatever panel state those calls
                ' change is in effect only for that second result.
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                ' Unindent runs before LayoutDefault, so LayoutDefault is handed the panel after
                ' the whole Indent, BuildLabelA and Unindent group has completed.
                panel.Unindent()
                ' The array is passed as filled so far. None of the assignments after this call
                ' have happened yet when LayoutDefault runs, so moving one of them above this line
                ' changes what it is handed.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                ' Slot CHV(11) is still Nothing when LayoutDefault runs, because the array came
                ' fresh from ReDim and this is its first write. The same holds for CHV(98),
                ' CHV(448), CHV(27) and CHV(136).
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                ' BuildLabelC takes no arguments, and neither do BuildLabelA, FormatDefault,
                ' BuildLabelB and TextHeadingC around it. Nothing in this method sets these calls
                ' apart except the moment each one is made, so their position after LayoutDefault
                ' is part of what they produce.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' CHV(448) is also the value upperIndex was set from, so this writes the slot at
                ' index upperIndex. That index exists only while the ReDim bound, upperIndex +
                ' CHV(1) - 1, is at least upperIndex. Otherwise this line throws
                ' IndexOutOfRangeException. Change the bound and this index together.
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC fills slot CHV(136). CHV(136) is also the first argument of the
                ' LayoutColumns call that starts the second button column.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' In every case each SavePage is followed by exactly one RestorePage before the
                ' next SavePage. Keep them paired when adding or moving a group.
                panel.SavePage()
                ' The title group uses margins CHV(146), CHV(206). The button group further down
                ' uses CHV(89), CHV(309).
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' Every title and footer in this method passes CHV(15), CHV(210) and three CHV(0)
                ' values. A title is told apart from its footer only by CHV(211) here against
                ' CHV(219) in MakeFooter.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title CHV(180), footer CHV(42), range button CHV(24) and basic button CHV(115)
                ' all take text 1089322, and every case builds all four. Title CHV(65), footer
                ' CHV(41), range button CHV(25) and basic button CHV(60) share 1089497 in the same
                ' way.
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The CHV(299) title, the CHV(750) footer and the CHV(57) button all use text
                ' 1089313. Each case builds either all three or none: offsets 0, 6, 7 and 8 build
                ' them, and offsets 5 and 9 do not. Adding or removing one without the other two
                ' breaks that pattern.
                items(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title CHV(738), footer CHV(737) and button CHV(116) share text 1089317 and are
                ' built in every case.
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The CHV(749) title, CHV(746) footer and CHV(117) button share text 1089288 and
                ' exist only for offsets 0 and 9. This title closes offset 0's first group of
                ' five.
                items(ConstantTable2.ConstantHashValue(749)) = panel.MakeTitle(StringTable.GetString(1089288), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This RestorePage pairs with the SavePage before SetMargins, so the title group
                ' sits inside one save pair. The LayoutColumns split that follows runs only after
                ' the pair is closed.
                panel.RestorePage()
                ' Offsets 0 and 9 split the second title and footer groups with CHV(309) as the
                ' middle argument. Offsets 5 to 8 pass CHV(206) there.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ' The second title group here has five entries: CHV(472), CHV(72), CHV(748),
                ' CHV(264) and CHV(654). Offsets 5 to 8 keep only the last three, and only offsets
                ' 0 and 9 build CHV(472) and CHV(72).
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1106641), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' CHV(72) takes text 1106629, the same entry as footer CHV(657). CHV(657) is also
                ' the number both list buttons were given as their last argument, well before that
                ' footer slot is written.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1106629), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles CHV(748), CHV(264) and CHV(654) are built in every case. Their texts
                ' 1109184, 1108088 and 1108260 also lead the CHV(56), CHV(59) and CHV(54) buttons,
                ' which every case builds as well.
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot CHV(307) holds entry 1112337 in every case. It always comes just after the
                ' second title group and just before the full-height button.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                ' Every case builds this full-height button with the same arguments.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB gets the array as filled up to here, plus CHV(85), the same key the
                ' next SetPageVisibility call receives. The first argument is the per-panel value:
                ' CHV(3090) for offset 0, CHV(3104) for 5, CHV(3107) for 6, 7 and 8, and CHV(3109)
                ' for 9.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3090), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' Unlike the first call, this one is identical in every case.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' TextHeadingE fills CHV(278) in every case. It runs after the second
                ' SetPageVisibility and before the footer group's SavePage and SetMargins.
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                ' The footer group repeats the title group's page handling. It runs SavePage, sets
                ' margins CHV(146) and CHV(206), builds the first footer list and calls
                ' RestorePage. It then repeats the same LayoutColumns split and builds the second
                ' list.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' The footer list mirrors the title list above: same text entries in the same
                ' order, each in its own slot.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer CHV(750) goes with title CHV(299) and button CHV(57); the title above
                ' lists the cases that build all three.
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer CHV(746) closes the first footer group for offsets 0 and 9 only. Offsets
                ' 5 to 8 end that group with CHV(737).
                items(ConstantTable2.ConstantHashValue(746)) = panel.MakeFooter(StringTable.GetString(1089288), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offsets 5 to 8 call BackupPage just before this RestorePage and RestoreBackup
                ' after the second footer group. Offsets 0 and 9 build that group without the
                ' bracket.
                panel.RestorePage()
                ' These are the same arguments as the split before the second title group, so
                ' within one case both second groups share one split. Offsets 5 to 8 also keep
                ' their two calls equal to each other.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ' Footers CHV(474) and CHV(657) exist only for offsets 0 and 9, matching titles
                ' CHV(472) and CHV(72).
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1106641), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1106629), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' CHV(43) was already passed as the fourth argument of the CHV(24) range button,
                ' which received only the number. This footer is written into slot CHV(43) much
                ' later, and every case builds both.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This plain item is assigned before the button group's SavePage, so it is built
                ' outside the margins set for the buttons.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                ' This SavePage opens the button group. The RestorePage after slot CHV(60) closes
                ' it, and the second column's LayoutColumns runs only after that close.
                panel.SavePage()
                ' Every case makes three SetMargins calls, each with a fixed pair. Titles and
                ' footers use CHV(146), CHV(206), and the buttons use CHV(89), CHV(309). No case
                ' varies them.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' Every basic button in this method uses button type CHV(7) and ends with
                ' CHV(223). The two text entries and the fourth argument set each one apart.
                ' CHV(85) is the same key handed to LayoutGridB and SetPageVisibility above, and
                ' those calls run before this slot is filled.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                ' Slot CHV(194) is built the same way in every case, with entries 1110444 and
                ' 1110560 and fourth argument CHV(1023).
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' For offsets 0 and 9, CHV(55) uses entries 1110538 and 1110627 with CHV(558).
                ' CHV(51) uses 1110715 and 1110667 with CHV(561).
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110538), StringTable.GetString(1110627), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110715), StringTable.GetString(1110667), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                ' Slots CHV(563) and CHV(658) are assigned only for offsets 0 and 9.
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110670), StringTable.GetString(1110757), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                ' CHV(563) and CHV(658) sit between CHV(51) and CHV(115). Without them the column
                ' has the same order as in offsets 5 to 8.
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110832), StringTable.GetString(1110909), ConstantTable2.ConstantHashValue(3092), ConstantTable2.ConstantHashValue(223))
                ' CHV(115) and CHV(60) close the first button column in every case.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' The second text of CHV(60), entry 1086453, is also the text FormatPlain puts in
                ' slot CHV(287) for offsets 0 and 9.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' After this RestorePage the second column is placed with LayoutColumns alone. It
                ' gets no SavePage of its own.
                panel.RestorePage()
                ' The second button column is laid out with CHV(136), CHV(206), CHV(309). This is
                ' the same in every case.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The second column's first texts follow the titles. 1089313 here matches
                ' CHV(299), and the next ones match CHV(738), CHV(748), CHV(264), CHV(654) and
                ' CHV(749). Only the last button, CHV(58), has a first text not shared with a
                ' title.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089313), StringTable.GetString(1086427), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                ' Fourth arguments in this column run from CHV(3093) through CHV(3099), one per
                ' slot, in the order 57, 116, 56, 59, 54, 117, 58. A slot keeps the same value in
                ' every case that builds it.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' Only offsets 0 and 9 assign slot CHV(117).
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089288), StringTable.GetString(1108385), ConstantTable2.ConstantHashValue(3098), ConstantTable2.ConstantHashValue(223))
                ' CHV(58) is the last button for offsets 0 and 5 to 8. Offset 9 does not build it.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110897), StringTable.GetString(1110888), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Offsets 5 to 8 share one shape. It has at most one typed-height button, in CHV(18),
            ' and no list buttons. The second title group has three entries, and the second footer
            ' group sits inside BackupPage and RestoreBackup. Offset 5 is the narrowest: it has no
            ' CHV(2), no CHV(299) title, no CHV(750) footer and no CHV(57) button.
            Case 5
                ' This branch runs when shapeId - CHV(63) is 5. If CHV(63) returned 100, shapeId
                ' 105 would land here, and shapeId 106 would take the next branch. shapeId 104
                ' would match no Case and leave all four outputs as passed.
                caption = StringTable.GetString(1089171)
                ' CHV(448) feeds upperIndex and, through it, the ReDim bound on the next line. If
                ' that bound worked out to -1 the array would be empty, and every slot write below
                ' would then throw IndexOutOfRangeException.
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ' ReDim replaces the caller's array through the ByRef parameter at once. Only the
                ' passed variable gets the new array. Any other variable the caller kept that
                ' points to the old array still sees the old elements.
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offsets 5 and 6 pass CHV(708) here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' head is read before tail, so the 1110866 text stands before the separator in
                ' joined and 1110856 after it. Halves "x" and "y" with separator "-" would give
                ' "x-y".
                head = StringTable.GetString(1110866)
                tail = StringTable.GetString(1110856)
                ' Offsets 5 to 8 all use this pair of entries for the value cell.
                joined = head & StringTable.GetString(1107365) & tail
                ' Apart from the text inside joined, the value cell takes the same arguments as in
                ' offset 0: first argument and slot CHV(1), then CHV(3078), then CHV(116).
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' CHV(295) is filled only for offsets 5, 6 and 9. It always takes entry 1110942
                ' and always comes right before the CHV(18) button.
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1110942))
                ' Unlike the list buttons of offsets 0 and 9, this button gets no joined text and
                ' ends with CHV(306). Its fourth argument is CHV(3100) here, CHV(3106) for offset
                ' 6 and again CHV(3100) for offset 9.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1110917), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3100), ConstantTable2.ConstantHashValue(3101), "", ConstantTable2.ConstantHashValue(306))
                ' From here to CHV(273) the slots match offset 0, except that CHV(287) is not
                ' written. That slot stays Nothing for offsets 5 to 8.
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                p4 = StringTable.GetString(1110373)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                ' Offsets 5 to 8 build slot CHV(8) with label entry 1100874 and CHV(3102), where
                ' offsets 0 and 9 use 1113923 and CHV(1048).
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1100874), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                head = StringTable.GetString(1107233)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                ' In offsets 5 to 8 the CHV(7) button follows CHV(8) with no list buttons and no
                ' mirrored range block in between. Those belong to offsets 0 and 9.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1101009), StringTable.GetString(1089535), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Offsets 5 and 6 end this button with CHV(1078).
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1078))
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                ' From here on slots CHV(6) and CHV(107) take 1108627 as their second text, as in
                ' every offset except 0.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                ' No CHV(268) heading or CHV(9) button follows, so offsets 5 to 8 go straight from
                ' CHV(107) to MoveTo.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' As in the other cases, everything assigned after this point is not yet in the
                ' array when LayoutDefault runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' This writes index upperIndex and depends on the ReDim bound reaching it.
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' Offset 5 has three first-group titles and no CHV(299) title.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                ' Offsets 5 to 8 pass CHV(206) twice here, where offsets 0 and 9 pass CHV(309),
                ' CHV(206).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The second title group opens with CHV(748) here, because the CHV(472) and
                ' CHV(72) titles belong only to offsets 0 and 9.
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Offset 5 is the only case that passes CHV(3104) here.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3104), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' In all six cases SetPageVisibility runs after LayoutGridB. LayoutGridB is
                ' therefore handed the panel before this second visibility change.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 5's first footer group ends with CHV(737). It has no CHV(750), in step
                ' with the missing CHV(299) title.
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' BackupPage runs before RestorePage, and RestoreBackup runs after the three
                ' footers below. The second footer group is therefore built inside this bracket.
                ' Both calls take the same CHV(1) <> 0 flag, so keep them together.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                ' This RestorePage closes the footer SavePage while the backup taken just above is
                ' still open. RestoreBackup comes only after the next footers. The two brackets
                ' therefore overlap rather than nest: SavePage, BackupPage, RestorePage, footers,
                ' RestoreBackup.
                panel.RestorePage()
                ' This split runs inside the backup bracket, after RestorePage. It uses the same
                ' CHV(708), CHV(206), CHV(206) arguments as offset 5's second title group.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The three footers here, CHV(43), CHV(301) and CHV(745), mirror titles CHV(748),
                ' CHV(264) and CHV(654). They are the second-group footers that every case builds.
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Closes the bracket opened by BackupPage before this footer group. The plain item
                ' and buttons that follow are built after it.
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' Offsets 5 to 8 use entries 1100034 and 1100132 with CHV(3105) for slot CHV(55),
                ' and 1105680 and 1105686 with CHV(3104) for CHV(51). Offsets 0 and 9 use other
                ' entries there and also add CHV(563) and CHV(658).
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1100034), StringTable.GetString(1100132), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                ' The fourth argument here, CHV(3104), is the same constant offset 5 passes to
                ' LayoutGridB. Offsets 6 to 8 pass it in this slot too.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1105680), StringTable.GetString(1105686), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' Offset 5 starts the second column at CHV(116). Offsets 6 to 8 put a CHV(57)
                ' button first.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' Offset 5's second column has five buttons: CHV(116), CHV(56), CHV(59), CHV(54)
                ' and CHV(58).
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110897), StringTable.GetString(1110888), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Offset 6 matches offset 5 except for these changes: slot CHV(18) takes CHV(3106),
            ' slot CHV(2) is built with range type CHV(203), the CHV(299) title, CHV(750) footer
            ' and CHV(57) button are added, and LayoutGridB receives CHV(3107).
            Case 6
                ' Each case writes caption, upperIndex and a new array before building anything
                ' else. No item from an earlier call survives into this one, even when the caller
                ' passes back the same items variable.
                caption = StringTable.GetString(1089171)
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' The flag is True exactly when CHV(1) is non-zero: a return of 1 gives True, 0
                ' gives False, and -1 also gives True. Every Boolean argument in the method, for
                ' SetPageVisibility, BackupPage and RestoreBackup, is computed this way.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                head = StringTable.GetString(1110866)
                tail = StringTable.GetString(1110856)
                ' If GetString returned Nothing for head or tail, & would treat it as an empty
                ' string. joined itself is therefore never Nothing when it reaches ComposeText.
                joined = head & StringTable.GetString(1107365) & tail
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1110942))
                ' CHV(3106) is the only difference from offset 5's version of this button.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1110917), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3106), ConstantTable2.ConstantHashValue(3101), "", ConstantTable2.ConstantHashValue(306))
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                p4 = StringTable.GetString(1110373)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1100874), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                head = StringTable.GetString(1107233)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1101009), StringTable.GetString(1089535), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Offset 6 builds slot CHV(2) with range type CHV(203) and its own two text
                ' entries, unlike offsets 0, 7 and 8.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1104425), StringTable.GetString(1126148), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1077))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1078))
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault gets the same first argument, CHV(1), in every case; only the set
                ' of slots already written differs. Offset 6 hands it offset 5's slots plus
                ' CHV(2).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The CHV(299) title and its CHV(750) footer are present for offsets 0 and 6 to 8.
                items(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Offsets 6, 7 and 8 all pass CHV(3107) here.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same bracket as in offset 5: the second footer group is built between BackupPage
                ' and RestoreBackup.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1100034), StringTable.GetString(1100132), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1105680), StringTable.GetString(1105686), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089313), StringTable.GetString(1086427), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' Offset 6's second column has six buttons: CHV(57), CHV(116), CHV(56), CHV(59),
                ' CHV(54) and CHV(58). Offsets 7 and 8 build the same six.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110897), StringTable.GetString(1110888), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Offset 7 matches offset 6 except for these changes: SetPageVisibility takes
            ' CHV(265), slots CHV(295) and CHV(18) are not assigned, slot CHV(2) uses range type
            ' CHV(1194), and slot CHV(15) ends with CHV(1116).
            Case 7
                caption = StringTable.GetString(1089171)
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offset 7 is the only case that passes CHV(265) here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                head = StringTable.GetString(1110866)
                tail = StringTable.GetString(1110856)
                joined = head & StringTable.GetString(1107365) & tail
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' There is no CHV(295) heading or CHV(18) button in this panel. The item list goes
                ' straight from the BuildLabelPositioned pair to CHV(296).
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                ' Slots CHV(295) and CHV(18) stay Nothing for offsets 7 and 8, since neither case
                ' writes them.
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                p4 = StringTable.GetString(1110373)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1100874), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                head = StringTable.GetString(1107233)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1101009), StringTable.GetString(1089535), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Only offset 7 uses range type CHV(1194) for slot CHV(2).
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), PASS_2025.Enums._RangeType), StringTable.GetString(1129611), StringTable.GetString(1129688), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1083))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1116))
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' The array passed here holds only what this case assigned above.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Offsets 7 and 8 hand LayoutGridB the same set of written slots. Offset 6 hands
                ' it that set plus CHV(295) and CHV(18). All three pass CHV(3107), CHV(85) and
                ' CHV(1).
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The second footer group is again built inside BackupPage and RestoreBackup.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1100034), StringTable.GetString(1100132), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1105680), StringTable.GetString(1105686), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089313), StringTable.GetString(1086427), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110897), StringTable.GetString(1110888), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Offset 8 matches offset 7 except for two things: SetPageVisibility takes CHV(740),
            ' and slot CHV(2) uses range type CHV(967) with the same entries and last argument as
            ' offset 0.
            Case 8
                caption = StringTable.GetString(1089171)
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Offset 8 is the only case that passes CHV(740) here.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(740), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                head = StringTable.GetString(1110866)
                tail = StringTable.GetString(1110856)
                joined = head & StringTable.GetString(1107365) & tail
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                p4 = StringTable.GetString(1110373)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1100874), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3102))
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                head = StringTable.GetString(1107233)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), PASS_2025.Enums._RangeType), StringTable.GetString(1101009), StringTable.GetString(1089535), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3103))
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Identical to offset 0's slot CHV(2).
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(967), PASS_2025.Enums._RangeType), StringTable.GetString(1108468), StringTable.GetString(1108437), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3087))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1116))
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' Offsets 7 and 8 hand LayoutDefault arrays that differ only in how the CHV(2)
                ' button was built. Their CHV(15) buttons both end with CHV(1116).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(299)) = panel.MakeTitle(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Same per-panel value as offsets 6 and 7.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3107), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(750)) = panel.MakeFooter(StringTable.GetString(1089313), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same BackupPage and RestoreBackup bracket as offsets 5 to 7.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1100034), StringTable.GetString(1100132), ConstantTable2.ConstantHashValue(3105), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1105680), StringTable.GetString(1105686), ConstantTable2.ConstantHashValue(3104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089313), StringTable.GetString(1086427), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110897), StringTable.GetString(1110888), ConstantTable2.ConstantHashValue(3099), ConstantTable2.ConstantHashValue(223))

            ' Offset 9 follows offset 0 with these changes: it adds the CHV(295) heading and
            ' CHV(18) button, and it does not assign CHV(2), CHV(7), the CHV(299) title, the
            ' CHV(750) footer or the CHV(57) button. It also passes CHV(3109) to LayoutGridB.
            Case 9
                caption = StringTable.GetString(1089171)
                upperIndex = ConstantTable2.ConstantHashValue(448)
                ReDim items(upperIndex + ConstantTable2.ConstantHashValue(1) - 1)
                ' Same first argument and value-cell entries as offset 0.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                head = StringTable.GetString(1089236)
                tail = StringTable.GetString(1089218)
                joined = head & StringTable.GetString(1107365) & tail
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), panel.ComposeText(joined, ""), ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(1106714), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(1113983), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(1110942))
                ' This is the only CHV(18) button whose fifth argument is CHV(1080). Offsets 5 and
                ' 6 pass CHV(3101) there.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1110917), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3100), ConstantTable2.ConstantHashValue(1080), "", ConstantTable2.ConstantHashValue(306))
                ' Offset 9 fills CHV(287) after the CHV(18) button, so its order runs CHV(295),
                ' CHV(18), CHV(287), CHV(296). Offset 0 goes straight from the positioned labels
                ' to CHV(287).
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(1086453))
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1089473))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1089479))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1089497), StringTable.GetString(1087514), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1089322), StringTable.GetString(1087519), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1087508))
                p1 = StringTable.GetString(1112407)
                p2 = StringTable.GetString(1112638)
                p3 = StringTable.GetString(1110294)
                p4 = StringTable.GetString(1110373)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4
                ' The list button is built as in offset 0, from the four-part joined text above.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1107516), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3079), ConstantTable2.ConstantHashValue(3080), joined, ConstantTable2.ConstantHashValue(657))
                ' The first range block, CHV(8) through CHV(71), matches offset 0's argument for
                ' argument.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1113923), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1048))
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1107609), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1089401), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1089371), StringTable.GetString(1089463), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1049))
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1087488), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1051))
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1089451), StringTable.GetString(1089426), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(1052))
                p1 = StringTable.GetString(1087584)
                p2 = StringTable.GetString(1087560)
                p3 = StringTable.GetString(1086381)
                p4 = StringTable.GetString(1107171)
                head = StringTable.GetString(1107233)
                joined = p1 & StringTable.GetString(1107365) & p2 & StringTable.GetString(1107365) & p3 & StringTable.GetString(1107365) & p4 & StringTable.GetString(1107365) & head
                ' The second list button uses the five-part text, as in offset 0.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1107516), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3082), ConstantTable2.ConstantHashValue(3083), joined, ConstantTable2.ConstantHashValue(657))
                ' The mirrored block from CHV(398) to CHV(522) also matches offset 0's exactly.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1107609), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3081))
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1089401), StringTable.GetString(1089383), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(1050))
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1089371), StringTable.GetString(1089463), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(3084))
                ' Offset 0 builds a CHV(7) range button after this slot. Offset 9 goes straight on
                ' to CHV(297).
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1089451), StringTable.GetString(1089426), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3085))
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatPlain(StringTable.GetString(1089517))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetString(1108388))
                ' Offset 9 is the only case that ends this button with CHV(1082).
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108663), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1082))
                items(ConstantTable2.ConstantHashValue(294)) = panel.FormatRaw(StringTable.GetString(1108631))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1108859), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(1079))
                items(ConstantTable2.ConstantHashValue(300)) = panel.FormatRaw(StringTable.GetString(1107733))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1105981), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3088))
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), PASS_2025.Enums._RangeType), StringTable.GetString(1106213), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1075))
                ' CHV(268) holds the same FormatRaw entry, 1106339, as in offset 0. Only the
                ' CHV(9) button after it changes.
                items(ConstantTable2.ConstantHashValue(268)) = panel.FormatRaw(StringTable.GetString(1106339))
                ' Same slot as offset 0's CHV(9) button, but with entry 1108627 and CHV(3108).
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1326), PASS_2025.Enums._RangeType), StringTable.GetString(1106474), StringTable.GetString(1108627), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3108))
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1112222))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1112290), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildLabelA()
                panel.Unindent()
                ' Offset 9 makes as many slot writes before LayoutDefault as offset 0 does, but
                ' not to the same slots. It has CHV(295) and CHV(18) where offset 0 has CHV(7) and
                ' CHV(2).
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Four first-group titles here: there is no CHV(299) entry, unlike offset 0.
                items(ConstantTable2.ConstantHashValue(738)) = panel.MakeTitle(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(749)) = panel.MakeTitle(StringTable.GetString(1089288), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(1106641), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(1106629), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(748)) = panel.MakeTitle(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(264)) = panel.MakeTitle(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(654)) = panel.MakeTitle(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1112337))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1112444), StringTable.GetString(1112421), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Offset 9 is the only case that passes CHV(3109) here.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3109), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(278)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1089497), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1089322), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Offset 9's first footer group has four entries, CHV(41), CHV(42), CHV(737) and
                ' CHV(746), one for each of its four titles.
                items(ConstantTable2.ConstantHashValue(737)) = panel.MakeFooter(StringTable.GetString(1089317), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Like offset 0, offset 9 builds its second footer group without BackupPage and
                ' RestoreBackup.
                items(ConstantTable2.ConstantHashValue(746)) = panel.MakeFooter(StringTable.GetString(1089288), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(1106641), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(1106629), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(1109184), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(1108088), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(745)) = panel.MakeFooter(StringTable.GetString(1108260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' CHV(121) follows the last footer directly here, since offsets 0 and 9 have no
                ' RestoreBackup between them.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1108960))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1107047), StringTable.GetString(1107109), ConstantTable2.ConstantHashValue(3091), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110444), StringTable.GetString(1110560), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' CHV(55), CHV(51), CHV(563) and CHV(658) use the same entries and fourth
                ' arguments as in offset 0. The first button column of offsets 0 and 9 is
                ' therefore identical.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110538), StringTable.GetString(1110627), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110715), StringTable.GetString(1110667), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110670), StringTable.GetString(1110757), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1110832), StringTable.GetString(1110909), ConstantTable2.ConstantHashValue(3092), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089322), StringTable.GetString(1086336), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089497), StringTable.GetString(1086453), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' The second column starts at CHV(116), with no CHV(57) button, and ends with
                ' CHV(117), which no other offset but 0 builds.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089317), StringTable.GetString(1109135), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1109184), StringTable.GetString(1109904), ConstantTable2.ConstantHashValue(3095), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108088), StringTable.GetString(1108069), ConstantTable2.ConstantHashValue(3096), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1108260), StringTable.GetString(1108296), ConstantTable2.ConstantHashValue(3097), ConstantTable2.ConstantHashValue(223))
                ' Offset 9's second column stops at CHV(117). It builds no CHV(58) button, which
                ' every other case puts last, so slot CHV(58) stays Nothing for this offset.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1089288), StringTable.GetString(1108385), ConstantTable2.ConstantHashValue(3098), ConstantTable2.ConstantHashValue(223))

        End Select
    End Sub

End Module
