''' <summary>
''' The module holds one entry point and keeps no state of its own. All results leave through the
''' ByRef parameters and the calls made on panel.
''' </summary>
Module FormLayoutBuilder2
    ''' <summary>
    ''' Fills caption, fieldCount and fields for the variant chosen by formType, and lays the fields
    ''' out on panel. formType minus ConstantHashValue(416) picks the branch: offsets 0 to 11 select
    ''' one of four groups of three variants, and every other offset goes to Case Else. There only
    ''' formType equal to ConstantHashValue(128) is handled. For any other formType nothing is
    ''' assigned: caption, fieldCount and the caller's fields array come back as passed in, and
    ''' panel receives no calls.
    ''' </summary>
    Public Sub BuildFormFields(ByRef formType As Integer,
                         ByRef caption As String,
                         ByRef fieldCount As Integer,
                         ByRef fields() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' formType is declared ByRef but is only read in this method and never assigned. combined
        ' holds the latest separator-joined text and is rebuilt three times in each handled
        ' branch: from three parts for fields(1), then from four and from five parts for the two
        ' prefixed buttons. Each value is read only by the builder right after it, so moving a
        ' join below its reader would hand that reader the previous join. When Case Else does not
        ' match, combined stays Nothing and nothing reads it.
        Dim combined As String = Nothing
        ' part1 to part5 only carry lookups into the next join. Every join in the method reassigns
        ' each part it reads immediately before the join, so no part's value crosses from one join
        ' to another, and no branch relies on the Nothing these declarations give.
        Dim part1 As String = Nothing
        Dim part2 As String = Nothing
        Dim part3 As String = Nothing
        Dim part4 As String = Nothing
        ' part5 has no initializer, but as a String local it is still Nothing until assigned. It
        ' is assigned only right before the five-part joins, which are its only readers, so it
        ' never holds a value from an earlier step.
        Dim part5 As String
        ' metrics is never created with New. Each branch sets Width and Height shortly before its
        ' LayoutGridC call and passes it in. Any other member it may have keeps its default value,
        ' because no branch assigns anything else on it.
        Dim metrics As PanelLayoutHelper.StyleMetrics
        ' This is a non-Static local, so it starts at 0 on every call. That 0 reaches LayoutGridC
        ' whenever no variant case assigns it.
        Dim gridId As Integer
        ' Assigned only in the variant cases that need it, and read right after each assignment.
        Dim helpText As String

        ' The sub-selects inside each group use their own base. Group 6 to 8 subtracts
        ' ConstantHashValue(386), group 3 to 5 subtracts ConstantHashValue(316), and group 9 to 11
        ' subtracts ConstantHashValue(2038). Only group 0 to 2 subtracts ConstantHashValue(416)
        ' again. If a sub-select offset falls outside 0 to 2, no case matches. fields(1) then
        ' stays Nothing, the per-variant slots stay Nothing, and gridId reaches LayoutGridC as 0.
        Select Case formType - ConstantTable2.ConstantHashValue(416)
            ' The case values 6 to 8, 0 to 2, 3 to 5 and 9 to 11 do not overlap, so the order of
            ' the outer cases does not affect matching. If formType minus ConstantHashValue(416)
            ' is 7, this branch runs, but the variant chosen inside it is whatever formType minus
            ' ConstantHashValue(386) gives. It is not derived from the 7 itself.
            Case 6, 7, 8
                ' The caption key is the same in every branch. Only the fields differ.
                caption = StringTable.Lookup(3487889)
                ' fieldCount is set to the same expression used as the ReDim bound below, so after
                ' this branch it equals UBound(fields), not the number of slots. A caller loop
                ' written as For i = 0 To fieldCount reaches the last slot, while fields.Length is
                ' fieldCount + 1. Groups 0 to 2 and 3 to 5 use the same key,
                ' ConstantHashValue(454).
                fieldCount = ConstantTable2.ConstantHashValue(454)
                ' ReDim without Preserve drops whatever the caller's array held. Because fields is
                ' ByRef, the caller gets the new array. The upper bound is fieldCount, so there
                ' are fieldCount + 1 slots: a bound of 5 gives slots 0 to 5. Every index written
                ' below must be no greater than fieldCount, or an IndexOutOfRangeException is
                ' thrown. Any slot this branch never writes stays Nothing.
                ReDim fields(fieldCount)

                ' Four more selects below test this same offset. A new variant needs a case in all
                ' five, otherwise its slots stay Nothing and gridId stays 0.
                Select Case formType - ConstantTable2.ConstantHashValue(386)
                    ' In every case of this first sub-select, the page call is made before
                    ' fields(1) is built, so FormatCellRange always runs after it. Three lookups
                    ' are joined, the joined text is passed through ResolveText with an empty
                    ' second argument, and that result becomes the fourth argument of
                    ' FormatCellRange.
                    Case 0
                        ' Variants 0 and 2 of this group pass ConstantHashValue(316) as the first
                        ' key, and variant 1 passes ConstantHashValue(191). The other two
                        ' arguments, ConstantHashValue(160) and True, are the same in all three
                        ' variants.
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), True)
                        ' part1 and part2 use the same two keys, 3476710 and 3476688, in all three
                        ' variants of this group and of group 0 to 2. Only part3 changes per
                        ' variant: 3476738, 3476851 and 3476914.
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476738)
                        ' The separator from StringTable.Lookup(3488308) goes between each pair of
                        ' parts and never before the first or after the last. Three parts give two
                        ' separators, four give three, five give four.
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        ' fields(1) is the only slot built from the joined parts through
                        ' ResolveText. Its range keys and last argument change per variant, so
                        ' each case writes it separately.
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4041), ConstantTable2.ConstantHashValue(4985), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(116))
                    ' Case 1 differs from Case 0 in four places: the first page key, the part3
                    ' key, both range keys, and the last FormatCellRange argument. That last
                    ' argument is ConstantHashValue(85) here and ConstantHashValue(116) in Case 0.
                    Case 1
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476851)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4986), ConstantTable2.ConstantHashValue(4987), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                    ' Case 2 repeats Case 0's page key, ConstantHashValue(316), but takes its last
                    ' FormatCellRange argument, ConstantHashValue(85), from Case 1. Its own range
                    ' keys are ConstantHashValue(4988) and ConstantHashValue(4989).
                    Case 2
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476914)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4988), ConstantTable2.ConstantHashValue(4989), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                End Select

                ' From here on, this block is repeated nearly line for line in the other branches.
                ' Where they differ, it is noted at that line, so an edit here usually has to be
                ' made in all five places.
                fields(ConstantTable2.ConstantHashValue(164)) = panel.FormatCellText(StringTable.Lookup(3488310), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), 0, 1)
                ' Slots ConstantHashValue(164) and ConstantHashValue(166) get FormatCellText with
                ' the same second, fourth and fifth arguments: ConstantHashValue(155), 0 and 1.
                ' They differ only in the text key and the third key, ConstantHashValue(161)
                ' against ConstantHashValue(68).
                fields(ConstantTable2.ConstantHashValue(166)) = panel.FormatCellText(StringTable.Lookup(3476909), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), 0, 1)
                ' FormatPlain takes a single text key. Every branch uses it for the plain text
                ' entries placed between the button runs, here just before the typed button at
                ' slot ConstantHashValue(107). This particular entry has the same key in all
                ' branches.
                fields(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.Lookup(3488448))
                ' CType from Integer to an Enum does not check that the value names a defined
                ' member. Any integer, including one returned by ConstantHashValue, passes through
                ' unchanged.
                fields(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3488562), 1, ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.Lookup(3488540), ConstantTable2.ConstantHashValue(191))
                ' Slot ConstantHashValue(296) gets FormatRaw with key 3486769 in every branch.
                ' Unlike FormatPlain, FormatRaw is also called inside the variant sub-selects, and
                ' there its key changes from variant to variant.
                fields(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.Lookup(3486769))
                ' BuildButtonSimple is called with nine arguments, with an empty string as the
                ' sixth. The same call with the same keys appears in every branch, so slot
                ' ConstantHashValue(218) is filled whichever variant runs.
                fields(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486750), StringTable.Lookup(3486825), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                ' The three buttons at slots ConstantHashValue(218), ConstantHashValue(53) and
                ' ConstantHashValue(271) all end with 0 and ConstantHashValue(1290). Before those
                ' two values, the button at ConstantHashValue(53) passes ConstantHashValue(218),
                ' while the other two pass ConstantHashValue(338).
                fields(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486830), StringTable.Lookup(3486810), ConstantTable2.ConstantHashValue(218), 0, ConstantTable2.ConstantHashValue(1290))
                ' This button's type comes from CType of ConstantHashValue(7), the same cast that
                ' most buttons later in the branch use. The button just above passes
                ' Enums._ButtonType.Command directly.
                fields(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486904), StringTable.Lookup(3486888), ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                ' Slot ConstantHashValue(282) closes the shared opening run. The per-variant
                ' buttons at ConstantHashValue(6) and ConstantHashValue(105) are built right after
                ' it, so in every variant they come after this text in build order.
                fields(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.Lookup(3486869))

                ' In this sub-select only the first text key of each button varies. The second
                ' keys, 3477046 and 3485817, and the last arguments, ConstantHashValue(191) and
                ' ConstantHashValue(265), are the same for all three variants.
                Select Case formType - ConstantTable2.ConstantHashValue(386)
                    Case 0
                        ' Variant 0 passes 3477050 for slot ConstantHashValue(6), where variant 0
                        ' of group 0 to 2 passes 3474004. The slot ConstantHashValue(105) key on
                        ' the next line, 3477011, is shared by variant 0 of all four groups.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3477050), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3477011), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 1
                        ' Variant 1 uses 3476168 and 3476279 here. Variant 1 of group 0 to 2 uses
                        ' 3474108 and 3474132, and 3474132 is also the slot ConstantHashValue(105)
                        ' key of variant 1 in groups 3 to 5 and 9 to 11.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476168), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476279), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 2
                        ' Variant 2's two keys, 3476299 and 3476295, are the same as those of
                        ' variant 2 in group 0 to 2. 3476295 is also variant 2's slot
                        ' ConstantHashValue(105) key in groups 3 to 5 and 9 to 11.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476299), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476295), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                End Select
                ' Slot ConstantHashValue(23) is written in every branch with the same key. Because
                ' it follows the sub-select, the variant buttons above are always built before it.
                fields(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.Lookup(3485801))

                ' Slot ConstantHashValue(272) comes before the two range buttons at
                ' ConstantHashValue(25) and ConstantHashValue(24), and slot ConstantHashValue(273)
                ' comes after them. Both texts are the same in every branch, which frames the pair
                ' in the same way for all variants.
                fields(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.Lookup(3485807))
                ' The range button at ConstantHashValue(25) has the same type, texts and last two
                ' keys, ConstantHashValue(174) and ConstantHashValue(175), in every branch. Only
                ' its neighbour at ConstantHashValue(24) changes between groups.
                fields(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.Lookup(3486778), StringTable.Lookup(3485791), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Groups 0 to 2 and 6 to 8 pass 3474480 as the second text of this button. Groups
                ' 3 to 5 and 9 to 11 and the single variant pass 3485780.
                fields(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.Lookup(3486962), StringTable.Lookup(3474480), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                fields(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.Lookup(3485769))

                ' The four-part join below uses the same four keys in every branch. For example,
                ' parts "a", "b", "c" and "d" with a separator ";" give "a;b;c;d". The button at
                ' ConstantHashValue(518) then receives that text after the 3487545 prefix.
                part1 = StringTable.Lookup(3487386)
                part2 = StringTable.Lookup(3487361)
                part3 = StringTable.Lookup(3487473)
                part4 = StringTable.Lookup(3487460)
                ' This assignment replaces the three-part text built for fields(1). That text was
                ' already consumed by ResolveText in the first sub-select, so nothing reads it
                ' again.
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4
                ' The prefix from StringTable.Lookup(3487545) is joined directly to combined, with
                ' no separator between them.
                fields(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3487437), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))

                ' The six range buttons from here to slot ConstantHashValue(71) are identical in
                ' every branch. Four of them, of type ConstantHashValue(458) or
                ' ConstantHashValue(88), share the second text 3485877 and the key
                ' ConstantHashValue(330). They differ only in first text and last key:
                ' ConstantHashValue(641), ConstantHashValue(670), ConstantHashValue(671) and
                ' ConstantHashValue(672).
                fields(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3486570), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                fields(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Type ConstantHashValue(644) goes with key ConstantHashValue(645) both here and
                ' at slot ConstantHashValue(521), and both calls share the second text 3485856.
                ' Only the last key differs: ConstantHashValue(646) here and
                ' ConstantHashValue(651) there.
                fields(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Slot ConstantHashValue(519) uses type ConstantHashValue(88) instead of
                ' ConstantHashValue(458), yet keeps the same second text and
                ' ConstantHashValue(330) key as the three buttons before it. It is the one button
                ' of this run with no counterpart in the second range run.
                fields(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), Enums._RangeType), StringTable.Lookup(3486545), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Type ConstantHashValue(648) pairs with key ConstantHashValue(649) and second
                ' text 3485832, both here and at slot ConstantHashValue(522). The last key is
                ' ConstantHashValue(650) here and ConstantHashValue(652) there.
                fields(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

                ' combined is overwritten from here on. Its previous value was read only by the
                ' button at slot ConstantHashValue(518).
                part1 = StringTable.Lookup(3486400)
                ' None of the five keys of this join repeats a key of the four-part join. Apart
                ' from the shared prefix 3487545, the two prefixed buttons therefore receive texts
                ' built from different keys.
                part2 = StringTable.Lookup(3486516)
                part3 = StringTable.Lookup(3486499)
                part4 = StringTable.Lookup(3486476)
                ' part5 is assigned only here and at the matching join in the other branches,
                ' never earlier, so it has no prior value that the join could pick up by mistake.
                part5 = StringTable.Lookup(3486587)
                ' With five parts the join inserts four separators. For parts "a" to "e" and a
                ' separator ";", the result is "a;b;c;d;e".
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4 & StringTable.Lookup(3488308) & part5

                ' This button and the one at ConstantHashValue(518) share the prefix key 3487545
                ' and the last argument ConstantHashValue(264). They differ in first text, 3485765
                ' here and 3487437 there, and in the joined text that follows the prefix.
                fields(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485765), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                ' Slots ConstantHashValue(398) and ConstantHashValue(520) get exactly the same
                ' arguments as slots ConstantHashValue(13) and ConstantHashValue(14) above. A
                ' change to one of those ranges has to be repeated here. The next two calls differ
                ' from ConstantHashValue(7) and ConstantHashValue(71) only in their last key.
                fields(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                fields(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Slot ConstantHashValue(304) ends the second range run, with the same text key in
                ' every branch. Only the tool button follows before the third sub-select.
                fields(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.Lookup(3485835))
                ' The tool button's value comes from casting ConstantHashValue(12) to _ToolButton.
                ' The same ConstantHashValue(12) is cast to _ButtonType for the button at slot
                ' ConstantHashValue(48), so one integer is read as a member of two different
                ' enums.
                fields(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), Enums._ToolButton))

                ' This third sub-select writes different slots for each variant. Variant 0 writes
                ' ConstantHashValue(299), (9), (11), (17), (472), (12), (147) and (52). Variant 1
                ' writes (299), (117), (329), (147) and (52). Variant 2 writes (299), (236), (80),
                ' (147), (50) and (52). A slot written by only one variant stays Nothing for the
                ' others.
                Select Case formType - ConstantTable2.ConstantHashValue(386)
                    Case 0
                        ' Variant 0 fills slot ConstantHashValue(299) with FormatRaw and no count,
                        ' while variants 1 and 2 fill it with FormatWithCount and
                        ' ConstantHashValue(1562).
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.Lookup(3474486))
                        ' helpText is read only by the button built on the next line.
                        helpText = panel.ResolveText(StringTable.Lookup(3474545), "")
                        ' This typed button passes 0 as its third argument, where the button at
                        ' slot ConstantHashValue(107) passes 1. It also takes its sixth argument
                        ' from helpText, the ResolveText result, instead of from a direct lookup.
                        fields(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3487532), 0, ConstantTable2.ConstantHashValue(2923), ConstantTable2.ConstantHashValue(4990), helpText, ConstantTable2.ConstantHashValue(728))
                        ' Variant 0's first two range buttons differ in type,
                        ' ConstantHashValue(356) and ConstantHashValue(96), and in middle key,
                        ' ConstantHashValue(1126) and ConstantHashValue(2044). Their last keys are
                        ' ConstantHashValue(4991) and ConstantHashValue(4992).
                        fields(ConstantTable2.ConstantHashValue(11)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), Enums._RangeType), StringTable.Lookup(3474665), StringTable.Lookup(3474635), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(4991))
                        fields(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), Enums._RangeType), StringTable.Lookup(3474625), StringTable.Lookup(3474733), ConstantTable2.ConstantHashValue(2044), ConstantTable2.ConstantHashValue(4992))
                        ' The buttons at ConstantHashValue(472) and ConstantHashValue(12) share
                        ' type ConstantHashValue(92) and key ConstantHashValue(803). Their last
                        ' keys are ConstantHashValue(299) and ConstantHashValue(180).
                        fields(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3474718), StringTable.Lookup(3474801), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(299))
                        ' The second text 3488023 is also the second text of the range button
                        ' written to fields(2) after this sub-select. That button uses the same
                        ' type, ConstantHashValue(92).
                        fields(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3474795), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(180))
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        ' Each variant ends this select with a plain label at
                        ' ConstantHashValue(52). The key differs per variant: 3474773, 3475023 and
                        ' 3475316.
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3474773))
                    Case 1
                        ' Every FormatWithCount call in this method passes ConstantHashValue(1562)
                        ' as its second argument. Only the text key changes.
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3474981), ConstantTable2.ConstantHashValue(1562))
                        ' In variant 1, type ConstantHashValue(252) goes with key
                        ' ConstantHashValue(253), and type ConstantHashValue(203) goes with
                        ' ConstantHashValue(2422). Variant 2 keeps the same pairings at its own
                        ' slots.
                        fields(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3474954), StringTable.Lookup(3475062), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(301))
                        ' The second text 3485856 is the same as that of the type
                        ' ConstantHashValue(644) range buttons at slots ConstantHashValue(7) and
                        ' ConstantHashValue(521).
                        fields(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475045), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(4988))
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3475023))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3475078), ConstantTable2.ConstantHashValue(1562))
                        ' Variant 2 writes slots ConstantHashValue(236) and ConstantHashValue(80)
                        ' instead of variant 1's ConstantHashValue(117) and
                        ' ConstantHashValue(329). In each of the two variants, the other variant's
                        ' pair of slots stays Nothing.
                        fields(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3475186), StringTable.Lookup(3475062), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(750))
                        fields(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475144), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(4979))
                        ' Variant 2 uses spacer key ConstantHashValue(15) and adds a sized label
                        ' at slot ConstantHashValue(50). Variants 0 and 1 use ConstantHashValue(4)
                        ' and leave slot ConstantHashValue(50) empty.
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                        fields(ConstantTable2.ConstantHashValue(50)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3475254))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3475316))
                End Select

                ' No variant case in this group writes slot ConstantHashValue(528), so this
                ' FormatRaw text is the slot's only value here. The same holds in groups 0 to 2
                ' and 3 to 5.
                fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3475389))
                ' Slots 1 and 2 are the only slots indexed by a literal. fields(2) is written
                ' after the variant block in every branch. Its last key is ConstantHashValue(2645)
                ' here and in groups 3 to 5 and 9 to 11, ConstantHashValue(4999) in group 0 to 2,
                ' and ConstantHashValue(2095) in the single variant.
                fields(2) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3488046), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2645))
                ' Everything from here to LayoutDefault is built after this SetPosition call. Its
                ' second key, ConstantHashValue(206), is passed again to the later SetPosition
                ' just before TextHeadingE.
                panel.SetPosition(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.Lookup(3476538))
                ' The three labels at slots ConstantHashValue(3), (18) and (215) share the key
                ' ConstantHashValue(207). Only the first passes 1 as its second argument; the
                ' other two pass 0.
                fields(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476519), 1, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476491), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(215)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476650), 0, ConstantTable2.ConstantHashValue(207))
                ' This label is given ConstantHashValue(16), the same key as the separator slot
                ' written right after it. Changing one key without the other breaks that pairing.
                fields(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BeginGroup and EndGroup enclose exactly one builder here, the separator.
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' LayoutDefault receives the array as it has been filled up to this point. Slots
                ' first written further down are still Nothing when it runs. Moving a builder
                ' across this call changes what it sees.
                PanelLayoutHelper.LayoutDefault(1, fields, panel)
                ' These five calls take no arguments, so every branch calls them the same way and
                ' only the slot indexes can change. Group 9 to 11 and the single variant both move
                ' two of them: BuildLabelA and FormatDefault.
                fields(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' In this group fieldCount is also ConstantHashValue(454), so this writes the last
                ' slot of the array.
                fields(ConstantTable2.ConstantHashValue(454)) = panel.FormatDefault()
                fields(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                ' All seven titles pass ConstantHashValue(15), ConstantHashValue(210),
                ' ConstantHashValue(211) and three zeros, and only the slot and text key change. A
                ' change to the shared arguments therefore has to be made seven times in each
                ' branch.
                fields(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                ' The third title text is 3486953 here and in every branch except group 9 to 11,
                ' which uses 3492089 for the same slot.
                fields(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.Lookup(3486953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.Lookup(3486934), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                ' The title at slot ConstantHashValue(773) uses text key 3487031. The footer at
                ' slot ConstantHashValue(474) uses the same key, so that title and that footer
                ' show one shared text.
                fields(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.Lookup(3487001), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                ' The last title, at ConstantHashValue(448), is written in every branch. In the
                ' single variant that index is also fieldCount.
                fields(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.Lookup(3486986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.Lookup(3488514))
                ' The button at ConstantHashValue(48) is identical in every branch. It is the last
                ' builder before the metrics are set for LayoutGridC.
                fields(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.Lookup(3488637), StringTable.Lookup(3488627), ConstantTable2.ConstantHashValue(187), 0, ConstantTable2.ConstantHashValue(141))
                ' Every variant passes the same width and height. Only gridId changes what
                ' LayoutGridC receives besides the array.
                metrics.Width = ConstantTable2.ConstantHashValue(258)
                metrics.Height = ConstantTable2.ConstantHashValue(170)

                Select Case formType - ConstantTable2.ConstantHashValue(386)
                    Case 0
                        ' Variant 0 of this group uses ConstantHashValue(2924) as its grid key.
                        ' The keys for variants 1 and 2, ConstantHashValue(4993) and
                        ' ConstantHashValue(4994), are also used by the matching variants of
                        ' groups 0 to 2 and 3 to 5.
                        gridId = ConstantTable2.ConstantHashValue(2924)
                    Case 1
                        gridId = ConstantTable2.ConstantHashValue(4993)
                    Case 2
                        gridId = ConstantTable2.ConstantHashValue(4994)
                End Select

                ' LayoutGridC runs after the titles and before the footer section, so it sees the
                ' titles but not the footers or the buttons built after it.
                PanelLayoutHelper.LayoutGridC(gridId, metrics, fields, panel, ConstantTable2.ConstantHashValue(85), 1)
                ' Right after LayoutGridC, this SetPosition passes ConstantHashValue(85) as its
                ' second key. That is the same key LayoutGridC received as its fifth argument.
                panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' Slot ConstantHashValue(106) opens the section after the grid, with the same text
                ' in every branch.
                fields(ConstantTable2.ConstantHashValue(106)) = panel.FormatPlain(StringTable.Lookup(3487963))
                ' This label passes ConstantHashValue(3374) as its third key, unlike the earlier
                ' label run, which passes ConstantHashValue(207).
                fields(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelTextBasic(StringTable.Lookup(3487949), 0, ConstantTable2.ConstantHashValue(3374))
                ' BuildIndexedButtonBasic takes no arguments, and every branch writes its result
                ' to slot ConstantHashValue(97).
                fields(ConstantTable2.ConstantHashValue(97)) = panel.BuildIndexedButtonBasic()
                ' As with the separator, this BeginGroup and EndGroup enclose a single builder,
                ' the offset label at slot ConstantHashValue(95).
                panel.BeginGroup()
                ' The offset here is the fixed key ConstantHashValue(261). The single variant also
                ' builds an offset label at slot ConstantHashValue(15), with an offset computed
                ' from panel.CurrentTop.
                fields(ConstantTable2.ConstantHashValue(95)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488052), 0, ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                panel.EndGroup()
                ' This second SetPosition reuses the second key ConstantHashValue(206) from the
                ' first one, with ConstantHashValue(14) as its first key.
                panel.SetPosition(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                ' TextHeadingE comes before the footers, as TextHeadingC comes before the titles.
                ' Both take no arguments.
                fields(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Footers pass ConstantHashValue(219) where the titles pass
                ' ConstantHashValue(211). The first two footers reuse the text keys 3486778 and
                ' 3486962 of the first two titles and of the range buttons at slots
                ' ConstantHashValue(25) and ConstantHashValue(24). Changing one of those keys
                ' alone makes the title, footer and range button show different text.
                fields(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                ' The third to sixth footers use keys 3487423, 3487404, 3487031 and 3487090. Of
                ' these, only 3487031 is shared with a title.
                fields(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.Lookup(3487423), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.Lookup(3487404), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.Lookup(3487090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                ' Slot ConstantHashValue(121) is built before SavePage, so it lies outside the
                ' span that SavePage and RestorePage enclose.
                fields(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.Lookup(3487075))
                ' SavePage comes before SetMargins, and RestorePage comes after the seventh button
                ' of this run. A button added to the run must go between the two so that it is
                ' built after SetMargins.
                panel.SavePage()
                ' The second margin key, ConstantHashValue(309), is also the last argument of
                ' every LayoutColumns call in this method.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' The second text keys of this run repeat keys used by earlier fields: 3486778 and
                ' 3486962 for the first two range buttons, and 3485873, 3485865 and 3485869 for
                ' the range buttons at ConstantHashValue(13), ConstantHashValue(14) and
                ' ConstantHashValue(7). A change to one of those texts has to be made in both
                ' places.
                fields(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3487152), StringTable.Lookup(3486778))
                fields(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486267), StringTable.Lookup(3486962))
                ' Of the seven buttons in this run, only slots ConstantHashValue(194) and
                ' ConstantHashValue(658) have second texts, 3486238 and 3486364, that are not
                ' taken from an earlier range button.
                fields(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486263), StringTable.Lookup(3486238))
                fields(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486225), StringTable.Lookup(3485873))
                fields(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486278), StringTable.Lookup(3485865))
                fields(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486386), StringTable.Lookup(3485869))
                ' Every button in this run is a BuildFullButtonBasic with CType of
                ' ConstantHashValue(7) and two text keys. The column buttons after RestorePage
                ' follow the same pattern.
                fields(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486382), StringTable.Lookup(3486364))
                ' RestorePage runs before LayoutColumns, so the column buttons that follow are
                ' built outside the SavePage span.
                panel.RestorePage()

                ' Each case of this last sub-select calls LayoutColumns first and then builds that
                ' variant's column buttons, so LayoutColumns always runs before them.
                Select Case formType - ConstantTable2.ConstantHashValue(386)
                    Case 0
                        ' The middle column key differs per variant: ConstantHashValue(32),
                        ' ConstantHashValue(147) and ConstantHashValue(108). Variant 0 writes four
                        ' buttons and variants 1 and 2 write two. For variants 1 and 2, slots
                        ' ConstantHashValue(51) and ConstantHashValue(60) stay Nothing.
                        panel.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                        ' Every variant writes slots ConstantHashValue(85) and
                        ' ConstantHashValue(57), each with its own keys. The second texts of slot
                        ' ConstantHashValue(57) in variants 0, 1 and 2 are 3488748, 3488734 and
                        ' 3488709. The single variant passes those same three texts as second
                        ' texts at slots ConstantHashValue(54), ConstantHashValue(51) and
                        ' ConstantHashValue(60).
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473570), StringTable.Lookup(3473552))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473557), StringTable.Lookup(3488748))
                        ' Slots ConstantHashValue(51) and ConstantHashValue(60) use keys 3473704
                        ' and 3473702, and 3473692 and 3473679. Groups 0 to 2 and 3 to 5 keep both
                        ' pairs. Group 9 to 11 keeps only the slot ConstantHashValue(60) pair.
                        fields(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473704), StringTable.Lookup(3473702))
                        fields(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473692), StringTable.Lookup(3473679))
                    Case 1
                        panel.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473791), StringTable.Lookup(3473772))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473753), StringTable.Lookup(3488734))
                    Case 2
                        panel.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473750), StringTable.Lookup(3473732))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473849), StringTable.Lookup(3488709))
                End Select
                ' Every branch ends with this same button in slot ConstantHashValue(56).
                fields(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3476608), StringTable.Lookup(3476732))

            ' Here every sub-select subtracts ConstantHashValue(416), the same value as the outer
            ' Select, so the variant always equals the outer offset. An outer offset of 1 takes
            ' Case 1 in every sub-select below. This is the only group where no sub-select offset
            ' can fall outside 0 to 2.
            Case 0, 1, 2
                caption = StringTable.Lookup(3487889)
                ' This group uses the same bound key as group 6 to 8. FormatDefault at
                ' ConstantHashValue(454) therefore again writes the last slot of the array.
                fieldCount = ConstantTable2.ConstantHashValue(454)
                ReDim fields(fieldCount)
                ' This is set once for all three variants. Group 6 to 8 sets it per variant with
                ' different first keys.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), True)

                ' This first sub-select only joins parts and writes fields(1). Its three cases use
                ' the same keys as the three cases of group 6 to 8's first sub-select.
                Select Case formType - ConstantTable2.ConstantHashValue(416)
                    Case 0
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476738)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4041), ConstantTable2.ConstantHashValue(4985), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(116))
                    Case 1
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476851)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4986), ConstantTable2.ConstantHashValue(4987), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                    Case 2
                        part1 = StringTable.Lookup(3476710)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476914)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4988), ConstantTable2.ConstantHashValue(4989), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                End Select

                ' From here to slot ConstantHashValue(282), the calls match group 6 to 8 argument
                ' for argument, including ConstantHashValue(191) as the last argument at slot
                ' ConstantHashValue(107).
                fields(ConstantTable2.ConstantHashValue(164)) = panel.FormatCellText(StringTable.Lookup(3488310), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), 0, 1)
                fields(ConstantTable2.ConstantHashValue(166)) = panel.FormatCellText(StringTable.Lookup(3476909), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), 0, 1)
                fields(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.Lookup(3488448))
                fields(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3488562), 1, ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.Lookup(3488540), ConstantTable2.ConstantHashValue(191))
                fields(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.Lookup(3486769))
                fields(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486750), StringTable.Lookup(3486825), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486830), StringTable.Lookup(3486810), ConstantTable2.ConstantHashValue(218), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486904), StringTable.Lookup(3486888), ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.Lookup(3486869))

                ' Compared with group 6 to 8, this sub-select changes only variant 0's slot
                ' ConstantHashValue(6) key and both of variant 1's keys. Variant 2's two keys are
                ' the same.
                Select Case formType - ConstantTable2.ConstantHashValue(416)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3474004), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3477011), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3474108), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3474132), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476299), StringTable.Lookup(3477046), ConstantTable2.ConstantHashValue(191))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476295), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                End Select
                ' The shared block from here to slot ConstantHashValue(233) repeats group 6 to 8
                ' exactly, including 3474480 as the second text at slot ConstantHashValue(24).
                fields(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.Lookup(3485801))
                fields(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.Lookup(3485807))
                fields(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.Lookup(3486778), StringTable.Lookup(3485791), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                fields(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.Lookup(3486962), StringTable.Lookup(3474480), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                fields(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.Lookup(3485769))

                part1 = StringTable.Lookup(3487386)
                part2 = StringTable.Lookup(3487361)
                part3 = StringTable.Lookup(3487473)
                part4 = StringTable.Lookup(3487460)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4
                fields(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3487437), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3486570), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                fields(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                fields(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), Enums._RangeType), StringTable.Lookup(3486545), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                fields(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

                part1 = StringTable.Lookup(3486400)
                part2 = StringTable.Lookup(3486516)
                part3 = StringTable.Lookup(3486499)
                part4 = StringTable.Lookup(3486476)
                part5 = StringTable.Lookup(3486587)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4 & StringTable.Lookup(3488308) & part5
                fields(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485765), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                fields(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                fields(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.Lookup(3485835))
                fields(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), Enums._ToolButton))

                ' For each variant, this third sub-select writes the same slots as group 6 to 8,
                ' but most text and last keys change. In variant 0, helpText and the slot
                ' ConstantHashValue(9) button are the same as in group 6 to 8.
                Select Case formType - ConstantTable2.ConstantHashValue(416)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.Lookup(3474486))
                        helpText = panel.ResolveText(StringTable.Lookup(3474545), "")
                        fields(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3487532), 0, ConstantTable2.ConstantHashValue(2923), ConstantTable2.ConstantHashValue(4990), helpText, ConstantTable2.ConstantHashValue(728))
                        ' The last keys of variant 0's four range buttons here are
                        ' ConstantHashValue(4995) to ConstantHashValue(4998). Group 6 to 8 uses
                        ' ConstantHashValue(4991), ConstantHashValue(4992), ConstantHashValue(299)
                        ' and ConstantHashValue(180) in the same slots.
                        fields(ConstantTable2.ConstantHashValue(11)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), Enums._RangeType), StringTable.Lookup(3480735), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(4995))
                        fields(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), Enums._RangeType), StringTable.Lookup(3474625), StringTable.Lookup(3480812), ConstantTable2.ConstantHashValue(2044), ConstantTable2.ConstantHashValue(4996))
                        fields(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3480800), StringTable.Lookup(3480783), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4997))
                        fields(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3474795), StringTable.Lookup(3480772), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4998))
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3474773))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3474981), ConstantTable2.ConstantHashValue(1562))
                        ' Variant 1 keeps group 6 to 8's types and middle keys at slots
                        ' ConstantHashValue(117) and ConstantHashValue(329), but changes the
                        ' second texts to 3485895 and 3486155 and the last keys to
                        ' ConstantHashValue(4449) and ConstantHashValue(4445).
                        fields(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3480888), StringTable.Lookup(3485895), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(4449))
                        fields(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475045), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(4445))
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3475023))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3475078), ConstantTable2.ConstantHashValue(1562))
                        ' Variant 2 makes the same change at its own slots: second texts 3485895
                        ' and 3486155, with last keys ConstantHashValue(4434) and
                        ' ConstantHashValue(4361).
                        fields(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3480919), StringTable.Lookup(3485895), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(4434))
                        fields(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475144), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(4361))
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                        fields(ConstantTable2.ConstantHashValue(50)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3475254))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3475316))
                End Select

                fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3475389))
                fields(2) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3488046), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(4999))
                panel.SetPosition(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.Lookup(3476538))
                fields(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476519), 1, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476491), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(215)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476650), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' As in group 6 to 8, LayoutDefault sees only the slots filled so far. Which of
                ' those slots are filled differs by variant, because of the third sub-select
                ' above.
                PanelLayoutHelper.LayoutDefault(1, fields, panel)
                fields(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantTable2.ConstantHashValue(454)) = panel.FormatDefault()
                fields(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                fields(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.Lookup(3486953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.Lookup(3486934), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.Lookup(3487001), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.Lookup(3486986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.Lookup(3488514))
                fields(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.Lookup(3488637), StringTable.Lookup(3488627), ConstantTable2.ConstantHashValue(187), 0, ConstantTable2.ConstantHashValue(141))
                metrics.Width = ConstantTable2.ConstantHashValue(258)
                metrics.Height = ConstantTable2.ConstantHashValue(170)

                ' The grid keys here are the same three as in group 6 to 8, so variant n of both
                ' groups passes the same gridId to LayoutGridC.
                Select Case formType - ConstantTable2.ConstantHashValue(416)
                    Case 0
                        gridId = ConstantTable2.ConstantHashValue(2924)
                    Case 1
                        gridId = ConstantTable2.ConstantHashValue(4993)
                    Case 2
                        gridId = ConstantTable2.ConstantHashValue(4994)
                End Select

                PanelLayoutHelper.LayoutGridC(gridId, metrics, fields, panel, ConstantTable2.ConstantHashValue(85), 1)
                panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                fields(ConstantTable2.ConstantHashValue(106)) = panel.FormatPlain(StringTable.Lookup(3487963))
                fields(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelTextBasic(StringTable.Lookup(3487949), 0, ConstantTable2.ConstantHashValue(3374))
                fields(ConstantTable2.ConstantHashValue(97)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(95)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488052), 0, ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPosition(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                fields(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.Lookup(3487423), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.Lookup(3487404), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.Lookup(3487090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.Lookup(3487075))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                fields(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3487152), StringTable.Lookup(3486778))
                fields(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486267), StringTable.Lookup(3486962))
                fields(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486263), StringTable.Lookup(3486238))
                fields(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486225), StringTable.Lookup(3485873))
                fields(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486278), StringTable.Lookup(3485865))
                fields(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486386), StringTable.Lookup(3485869))
                fields(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486382), StringTable.Lookup(3486364))
                panel.RestorePage()
                ' The column layout is the same for all three variants here. Group 6 to 8 passes a
                ' different middle key for each variant.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))

                ' In this select, only variant 0 differs from group 6 to 8. Its first texts at
                ' slots ConstantHashValue(85) and ConstantHashValue(57) are 3481304 and 3481373
                ' instead of 3473570 and 3473557. Variants 1 and 2 repeat group 6 to 8's keys.
                Select Case formType - ConstantTable2.ConstantHashValue(416)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3481304), StringTable.Lookup(3473552))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3481373), StringTable.Lookup(3488748))
                        fields(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473704), StringTable.Lookup(3473702))
                        fields(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473692), StringTable.Lookup(3473679))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473791), StringTable.Lookup(3473772))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473753), StringTable.Lookup(3488734))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473750), StringTable.Lookup(3473732))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473849), StringTable.Lookup(3488709))
                End Select
                fields(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3476608), StringTable.Lookup(3476732))

            ' This group's sub-selects subtract ConstantHashValue(316). Which variant case runs
            ' therefore depends on that key, not directly on the outer offset 3, 4 or 5.
            Case 3, 4, 5
                caption = StringTable.Lookup(3487889)
                ' This group sizes the array with ConstantHashValue(454), as groups 0 to 2 and 6
                ' to 8 do.
                fieldCount = ConstantTable2.ConstantHashValue(454)
                ReDim fields(fieldCount)

                ' Each variant of this group has its own page key: ConstantHashValue(1105),
                ' ConstantHashValue(659) or ConstantHashValue(148). Variants 1 and 2 share the
                ' part1 and part2 keys 3479577 and 3479575, while variant 0 uses 3481499 and
                ' 3481485. The part3 keys are the same as in the other groups.
                Select Case formType - ConstantTable2.ConstantHashValue(316)
                    Case 0
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3481499)
                        part2 = StringTable.Lookup(3481485)
                        part3 = StringTable.Lookup(3476738)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        ' The second range key here is ConstantHashValue(5000), and variants 1 and
                        ' 2 use ConstantHashValue(5001) and ConstantHashValue(5002). The first
                        ' range keys and last arguments match group 6 to 8.
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4041), ConstantTable2.ConstantHashValue(5000), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(116))
                    Case 1
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3479577)
                        part2 = StringTable.Lookup(3479575)
                        part3 = StringTable.Lookup(3476851)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4986), ConstantTable2.ConstantHashValue(5001), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                    Case 2
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(148), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3479577)
                        part2 = StringTable.Lookup(3479575)
                        part3 = StringTable.Lookup(3476914)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4988), ConstantTable2.ConstantHashValue(5002), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                End Select

                fields(ConstantTable2.ConstantHashValue(164)) = panel.FormatCellText(StringTable.Lookup(3488310), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), 0, 1)
                fields(ConstantTable2.ConstantHashValue(166)) = panel.FormatCellText(StringTable.Lookup(3476909), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), 0, 1)
                fields(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.Lookup(3488448))
                ' The last argument is ConstantHashValue(218) in this group. The other branches
                ' pass ConstantHashValue(191).
                fields(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3488562), 1, ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.Lookup(3488540), ConstantTable2.ConstantHashValue(218))
                fields(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.Lookup(3486769))
                fields(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486750), StringTable.Lookup(3486825), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486830), StringTable.Lookup(3486810), ConstantTable2.ConstantHashValue(218), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486904), StringTable.Lookup(3486888), ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.Lookup(3486869))

                Select Case formType - ConstantTable2.ConstantHashValue(316)
                    Case 0
                        ' In this group, slot ConstantHashValue(6) gets a typed button with 2 as
                        ' its third argument and per-variant range keys. Groups 0 to 2 and 6 to 8
                        ' use BuildFullButtonSize there instead.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486858), 2, ConstantTable2.ConstantHashValue(5003), ConstantTable2.ConstantHashValue(5004), StringTable.Lookup(3479788), ConstantTable2.ConstantHashValue(265))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3477011), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 1
                        ' Variants 1 and 2 share the sixth text 3479905. All three variants pass
                        ' 3486858 as first text and ConstantHashValue(265) last, so the two middle
                        ' keys are the only per-variant values. The single variant also passes
                        ' 3486858 as first text at this slot.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486858), 2, ConstantTable2.ConstantHashValue(157), ConstantTable2.ConstantHashValue(2624), StringTable.Lookup(3479905), ConstantTable2.ConstantHashValue(265))
                        ' Slot ConstantHashValue(105) uses the same three keys here as in group 0
                        ' to 2: 3477011, 3474132 and 3476295.
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3474132), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486858), 2, ConstantTable2.ConstantHashValue(4547), ConstantTable2.ConstantHashValue(5005), StringTable.Lookup(3479905), ConstantTable2.ConstantHashValue(265))
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476295), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                End Select
                fields(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.Lookup(3485801))
                fields(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.Lookup(3485807))
                fields(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.Lookup(3486778), StringTable.Lookup(3485791), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The second text key is 3485780 here. Group 6 to 8 uses 3474480.
                fields(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.Lookup(3486962), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                fields(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.Lookup(3485769))

                ' From here to the tool button at ConstantHashValue(233), this group repeats group
                ' 6 to 8 exactly.
                part1 = StringTable.Lookup(3487386)
                part2 = StringTable.Lookup(3487361)
                part3 = StringTable.Lookup(3487473)
                part4 = StringTable.Lookup(3487460)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4
                fields(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3487437), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3486570), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                fields(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                fields(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), Enums._RangeType), StringTable.Lookup(3486545), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                fields(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

                part1 = StringTable.Lookup(3486400)
                part2 = StringTable.Lookup(3486516)
                part3 = StringTable.Lookup(3486499)
                part4 = StringTable.Lookup(3486476)
                part5 = StringTable.Lookup(3486587)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4 & StringTable.Lookup(3488308) & part5
                fields(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485765), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                fields(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                fields(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.Lookup(3485835))
                fields(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), Enums._ToolButton))

                ' In variant 0 of this group, helpText is resolved before the FormatRaw at slot
                ' ConstantHashValue(298). In group 6 to 8, the FormatRaw comes first. In both
                ' groups, the button that reads helpText comes after both steps.
                Select Case formType - ConstantTable2.ConstantHashValue(316)
                    Case 0
                        ' helpText is built from key 3480328 here. Groups 0 to 2 and 6 to 8 use
                        ' 3474545.
                        helpText = panel.ResolveText(StringTable.Lookup(3480328), "")
                        ' Variant 0 writes this text to slot ConstantHashValue(298). Variants 1
                        ' and 2 write their counted text to ConstantHashValue(299).
                        fields(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.Lookup(3474486))
                        ' The slot ConstantHashValue(9) button takes the middle keys
                        ' ConstantHashValue(5006) and ConstantHashValue(5007). Variant 0 of group
                        ' 9 to 11 keeps ConstantHashValue(5006) but uses ConstantHashValue(5014).
                        fields(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3487532), 0, ConstantTable2.ConstantHashValue(5006), ConstantTable2.ConstantHashValue(5007), helpText, ConstantTable2.ConstantHashValue(728))
                        ' Both of variant 0's first range buttons here use type
                        ' ConstantHashValue(96) and key ConstantHashValue(1126). In groups 0 to 2
                        ' and 6 to 8, slot ConstantHashValue(11) uses type ConstantHashValue(356).
                        fields(ConstantTable2.ConstantHashValue(11)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), Enums._RangeType), StringTable.Lookup(3480422), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(5008))
                        fields(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), Enums._RangeType), StringTable.Lookup(3480497), StringTable.Lookup(3480460), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(5009))
                        ' This button's second text is the first text key of the range button just
                        ' above it. The same pairing holds for the buttons at slot
                        ' ConstantHashValue(306) in all three variants.
                        fields(ConstantTable2.ConstantHashValue(1885)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485924), StringTable.Lookup(3480497), ConstantTable2.ConstantHashValue(173))
                        panel.EndGroup()
                        ' The button at ConstantHashValue(472) uses ConstantHashValue(4762) as its
                        ' middle key. The one at ConstantHashValue(12) keeps
                        ' ConstantHashValue(803), the key both slots use in groups 0 to 2 and 6 to
                        ' 8.
                        fields(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3478568), StringTable.Lookup(3480783), ConstantTable2.ConstantHashValue(4762), ConstantTable2.ConstantHashValue(2647))
                        ' The second text 3485733 is also the second text of the single variant's
                        ' range button at slot ConstantHashValue(12).
                        fields(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3478550), StringTable.Lookup(3485733), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(2627))
                        fields(ConstantTable2.ConstantHashValue(306)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485721), StringTable.Lookup(3478550), ConstantTable2.ConstantHashValue(173))
                        panel.EndGroup()
                        ' Variant 0 keeps spacer key ConstantHashValue(4) but still writes slot
                        ' ConstantHashValue(50). It uses BuildLabelPlain there, whereas variant 2
                        ' of groups 0 to 2 and 6 to 8 uses BuildLabelSizedBasic for that slot.
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(50)) = panel.BuildLabelPlain(StringTable.Lookup(3478633))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3478690))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3474981), ConstantTable2.ConstantHashValue(1562))
                        ' In variant 1 the types are swapped relative to groups 0 to 2 and 6 to 8:
                        ' slot ConstantHashValue(117) gets ConstantHashValue(203), and slot
                        ' ConstantHashValue(329) gets ConstantHashValue(252). Both buttons pass
                        ' ConstantHashValue(253) as middle key.
                        fields(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3478758), StringTable.Lookup(3485895), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5010))
                        fields(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3478735), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5011))
                        ' The buttons at slot ConstantHashValue(306) in this group take the first
                        ' texts 3485721, 3486011 and 3486159. The single variant uses the same
                        ' first texts for its grouped buttons at slots ConstantHashValue(654),
                        ' ConstantHashValue(547) and ConstantHashValue(562).
                        fields(ConstantTable2.ConstantHashValue(306)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3486011), StringTable.Lookup(3478735), ConstantTable2.ConstantHashValue(173))
                        panel.EndGroup()
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3478864))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3475078), ConstantTable2.ConstantHashValue(1562))
                        fields(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3478978), StringTable.Lookup(3485895), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(4972))
                        fields(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3479073), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5012))
                        fields(ConstantTable2.ConstantHashValue(306)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3486159), StringTable.Lookup(3479073), ConstantTable2.ConstantHashValue(173))
                        panel.EndGroup()
                        ' Variant 2 here uses spacer key ConstantHashValue(4) and writes no slot
                        ' ConstantHashValue(50). Variant 2 of groups 0 to 2 and 6 to 8 uses
                        ' ConstantHashValue(15) and adds a sized label there.
                        fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                        fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelPlain(StringTable.Lookup(3479040))
                End Select

                ' No variant case above writes slot ConstantHashValue(528), so this is its only
                ' write in this group.
                fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3475389))
                fields(2) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3488046), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2645))
                panel.SetPosition(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.Lookup(3476538))
                fields(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476519), 1, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476491), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(215)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476650), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(1, fields, panel)
                fields(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantTable2.ConstantHashValue(454)) = panel.FormatDefault()
                fields(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                fields(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.Lookup(3486953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.Lookup(3486934), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.Lookup(3487001), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.Lookup(3486986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.Lookup(3488514))
                fields(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.Lookup(3488637), StringTable.Lookup(3488627), ConstantTable2.ConstantHashValue(187), 0, ConstantTable2.ConstantHashValue(141))
                metrics.Width = ConstantTable2.ConstantHashValue(258)
                metrics.Height = ConstantTable2.ConstantHashValue(170)

                Select Case formType - ConstantTable2.ConstantHashValue(316)
                    Case 0
                        ' Variant 0 of this group has its own grid key. Variants 1 and 2 share the
                        ' grid keys of groups 0 to 2 and 6 to 8.
                        gridId = ConstantTable2.ConstantHashValue(4039)
                    Case 1
                        gridId = ConstantTable2.ConstantHashValue(4993)
                    Case 2
                        gridId = ConstantTable2.ConstantHashValue(4994)
                End Select

                PanelLayoutHelper.LayoutGridC(gridId, metrics, fields, panel, ConstantTable2.ConstantHashValue(85), 1)
                panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                fields(ConstantTable2.ConstantHashValue(106)) = panel.FormatPlain(StringTable.Lookup(3487963))
                fields(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelTextBasic(StringTable.Lookup(3487949), 0, ConstantTable2.ConstantHashValue(3374))
                fields(ConstantTable2.ConstantHashValue(97)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(95)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488052), 0, ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPosition(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                fields(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.Lookup(3487423), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.Lookup(3487404), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.Lookup(3487090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.Lookup(3487075))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                fields(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3487152), StringTable.Lookup(3486778))
                fields(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486267), StringTable.Lookup(3486962))
                fields(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486263), StringTable.Lookup(3486238))
                fields(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486225), StringTable.Lookup(3485873))
                fields(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486278), StringTable.Lookup(3485865))
                fields(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486386), StringTable.Lookup(3485869))
                fields(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486382), StringTable.Lookup(3486364))
                panel.RestorePage()
                ' The column keys here are the same for all three variants, as in group 0 to 2.
                ' The buttons that follow use exactly group 6 to 8's keys for each variant.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))

                Select Case formType - ConstantTable2.ConstantHashValue(316)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473570), StringTable.Lookup(3473552))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473557), StringTable.Lookup(3488748))
                        fields(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473704), StringTable.Lookup(3473702))
                        fields(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473692), StringTable.Lookup(3473679))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473791), StringTable.Lookup(3473772))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473753), StringTable.Lookup(3488734))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473750), StringTable.Lookup(3473732))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473849), StringTable.Lookup(3488709))
                End Select
                fields(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3476608), StringTable.Lookup(3476732))

            ' The array is sized by ConstantHashValue(739) here, not ConstantHashValue(454).
            ' Several shared fields move to other slots in this group to avoid slots already taken
            ' by the variant sub-selects.
            Case 9, 10, 11
                ' The caption key is the same in this branch as in every other handled branch.
                caption = StringTable.Lookup(3487889)
                fieldCount = ConstantTable2.ConstantHashValue(739)
                ReDim fields(fieldCount)

                ' In this group, all three variants use part1 key 3478133. part2 is 3476688 for
                ' variants 0 and 1 and 3478395 for variant 2.
                Select Case formType - ConstantTable2.ConstantHashValue(2038)
                    Case 0
                        ' Variant 0 calls SetPageLayout with an extra key. Variants 1 and 2 call
                        ' SetPageVisibility, as the other groups do.
                        panel.SetPageLayout(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), True)
                        part1 = StringTable.Lookup(3478133)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476738)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        ' Variant 0 passes ConstantHashValue(5013) as its first range key and
                        ' ConstantHashValue(191) as its last argument. Variants 1 and 2 reuse
                        ' group 6 to 8's range keys and ConstantHashValue(85).
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(5013), ConstantTable2.ConstantHashValue(4985), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(191))
                    Case 1
                        ' Variant 1 passes page key ConstantHashValue(316), as variant 0 of groups
                        ' 0 to 2 and 6 to 8 does. Variant 2 uses ConstantHashValue(1542).
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3478133)
                        part2 = StringTable.Lookup(3476688)
                        part3 = StringTable.Lookup(3476851)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4986), ConstantTable2.ConstantHashValue(4987), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                    Case 2
                        panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1542), ConstantTable2.ConstantHashValue(160), True)
                        part1 = StringTable.Lookup(3478133)
                        part2 = StringTable.Lookup(3478395)
                        part3 = StringTable.Lookup(3476914)
                        combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                        fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4988), ConstantTable2.ConstantHashValue(4989), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(85))
                End Select

                fields(ConstantTable2.ConstantHashValue(164)) = panel.FormatCellText(StringTable.Lookup(3488310), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), 0, 1)
                fields(ConstantTable2.ConstantHashValue(166)) = panel.FormatCellText(StringTable.Lookup(3476909), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), 0, 1)
                fields(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.Lookup(3488448))
                ' The shared block here matches group 6 to 8, including ConstantHashValue(191) as
                ' the last argument at slot ConstantHashValue(107).
                fields(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3488562), 1, ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.Lookup(3488540), ConstantTable2.ConstantHashValue(191))
                fields(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.Lookup(3486769))
                fields(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486750), StringTable.Lookup(3486825), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486830), StringTable.Lookup(3486810), ConstantTable2.ConstantHashValue(218), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486904), StringTable.Lookup(3486888), ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                fields(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.Lookup(3486869))

                ' Here the variant select writes only slot ConstantHashValue(105). Slot
                ' ConstantHashValue(6) is written only by variant 0's sub-select further down, so
                ' it stays Nothing for variants 1 and 2.
                Select Case formType - ConstantTable2.ConstantHashValue(2038)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3477011), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3474132), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3476295), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(265))
                End Select
                fields(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.Lookup(3485801))
                fields(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.Lookup(3485807))
                fields(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.Lookup(3486778), StringTable.Lookup(3485791), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The last range key is ConstantHashValue(1192) in this group. The other branches
                ' pass ConstantHashValue(176).
                fields(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.Lookup(3486962), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1192))
                fields(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.Lookup(3485769))

                ' From the four-part join to the tool button, this group again repeats group 6 to
                ' 8 exactly.
                part1 = StringTable.Lookup(3487386)
                part2 = StringTable.Lookup(3487361)
                part3 = StringTable.Lookup(3487473)
                part4 = StringTable.Lookup(3487460)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4
                fields(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3487437), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3486570), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                fields(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                fields(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), Enums._RangeType), StringTable.Lookup(3486545), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                fields(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

                part1 = StringTable.Lookup(3486400)
                part2 = StringTable.Lookup(3486516)
                part3 = StringTable.Lookup(3486499)
                part4 = StringTable.Lookup(3486476)
                part5 = StringTable.Lookup(3486587)
                combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4 & StringTable.Lookup(3488308) & part5
                fields(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485765), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                fields(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                fields(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                fields(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                fields(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                fields(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.Lookup(3485835))
                fields(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), Enums._ToolButton))

                ' This third sub-select writes slots that other branches fill with other builders.
                ' Variant 0 fills ConstantHashValue(6), ConstantHashValue(208) and
                ' ConstantHashValue(528). Variant 1 fills ConstantHashValue(191) and
                ' ConstantHashValue(528). Variant 2 fills ConstantHashValue(678) and
                ' ConstantHashValue(528). No variant here writes ConstantHashValue(147) or
                ' ConstantHashValue(52), so those slots stay Nothing in this group.
                Select Case formType - ConstantTable2.ConstantHashValue(2038)
                    Case 0
                        ' Variant 0 first resolves helpText from key 3500199. The slot
                        ' ConstantHashValue(9) button on the next line is its only reader.
                        helpText = panel.ResolveText(StringTable.Lookup(3500199), "")
                        fields(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3487532), 0, ConstantTable2.ConstantHashValue(5006), ConstantTable2.ConstantHashValue(5014), helpText, ConstantTable2.ConstantHashValue(728))
                        fields(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.Lookup(3500459))
                        ' Slots ConstantHashValue(11) and ConstantHashValue(6) share the last key
                        ' ConstantHashValue(5015). Their types and middle keys differ:
                        ' ConstantHashValue(199) with ConstantHashValue(839), and
                        ' ConstantHashValue(93) with ConstantHashValue(841).
                        fields(ConstantTable2.ConstantHashValue(11)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(199), Enums._RangeType), StringTable.Lookup(3500646), StringTable.Lookup(3500703), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(5015))
                        ' The variant select above leaves slot ConstantHashValue(6) free in this
                        ' group, so variant 0 places a range button there. The other groups put a
                        ' variant button in this slot.
                        fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(93), Enums._RangeType), StringTable.Lookup(3500832), StringTable.Lookup(3500805), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(5015))
                        ' Each variant writes slot ConstantHashValue(528) exactly once, with its
                        ' own key: 3500976, 3493464 and 3493725.
                        fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3500976))
                        ' The last key ConstantHashValue(5013) is the same key this variant passed
                        ' to FormatCellRange as its first range key for fields(1).
                        fields(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), Enums._RangeType), StringTable.Lookup(3501031), StringTable.Lookup(3474733), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(5013))
                        ' The grouped button reuses the first text key of the range button just
                        ' above it, 3501031 here and 3474795 in the second pair. The same holds
                        ' for the grouped buttons of variants 1 and 2.
                        panel.BeginGroup()
                        fields(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3499256), StringTable.Lookup(3501031), ConstantTable2.ConstantHashValue(420))
                        panel.EndGroup()
                        ' Besides slot ConstantHashValue(528), variant 0 writes FormatRaw texts at
                        ' slots ConstantHashValue(298), ConstantHashValue(299) and
                        ' ConstantHashValue(471). Variants 1 and 2 fill ConstantHashValue(299)
                        ' with FormatWithCount instead.
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.Lookup(3499203))
                        ' Slots ConstantHashValue(472) and ConstantHashValue(208) share the type,
                        ' the middle key and the last key ConstantHashValue(4980). Only their
                        ' texts differ.
                        fields(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3499288), StringTable.Lookup(3499434), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4980))
                        fields(ConstantTable2.ConstantHashValue(208)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3499418), StringTable.Lookup(3474801), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4980))
                        fields(ConstantTable2.ConstantHashValue(471)) = panel.FormatRaw(StringTable.Lookup(3499484))
                        ' The button at ConstantHashValue(12) uses the second text 3480783, which
                        ' groups 0 to 2 and 3 to 5 use at slot ConstantHashValue(472).
                        fields(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3474795), StringTable.Lookup(3480783), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(5016))
                        panel.BeginGroup()
                        ' Only variant 0 adds a second grouped button, at slot
                        ' ConstantHashValue(749), and it passes ConstantHashValue(338) last.
                        fields(ConstantTable2.ConstantHashValue(749)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3499582), StringTable.Lookup(3474795), ConstantTable2.ConstantHashValue(338))
                        panel.EndGroup()
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3498639), ConstantTable2.ConstantHashValue(1562))
                        ' Variant 1's first two range buttons share the last key
                        ' ConstantHashValue(4981). They use the types ConstantHashValue(1194) and
                        ' ConstantHashValue(821), with middle keys ConstantHashValue(3849) and
                        ' ConstantHashValue(3851).
                        fields(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), Enums._RangeType), StringTable.Lookup(3498846), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(3849), ConstantTable2.ConstantHashValue(4981))
                        fields(ConstantTable2.ConstantHashValue(191)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(821), Enums._RangeType), StringTable.Lookup(3493010), StringTable.Lookup(3493473), ConstantTable2.ConstantHashValue(3851), ConstantTable2.ConstantHashValue(4981))
                        fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3493464))
                        ' The button at ConstantHashValue(329) has the same texts, type and last
                        ' key as in variant 1 of group 6 to 8. It passes ConstantHashValue(253) as
                        ' its middle key, where group 6 to 8 passes ConstantHashValue(2422).
                        fields(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475045), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(4988))
                        panel.BeginGroup()
                        ' All three variants place a grouped button at slot
                        ' ConstantHashValue(654). Its last argument is ConstantHashValue(420) in
                        ' variant 0 and ConstantHashValue(338) in variants 1 and 2.
                        fields(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3493564), StringTable.Lookup(3475045), ConstantTable2.ConstantHashValue(338))
                        panel.EndGroup()
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(299)) = panel.FormatWithCount(StringTable.Lookup(3493586), ConstantTable2.ConstantHashValue(1562))
                        fields(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), Enums._RangeType), StringTable.Lookup(3493684), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(3849), ConstantTable2.ConstantHashValue(5017))
                        ' Variant 2's button at slot ConstantHashValue(678) shares the last key
                        ' ConstantHashValue(5017) with the one at ConstantHashValue(236), just as
                        ' variant 1's first two buttons share ConstantHashValue(4981).
                        fields(ConstantTable2.ConstantHashValue(678)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(166), Enums._RangeType), StringTable.Lookup(3493647), StringTable.Lookup(3493733), ConstantTable2.ConstantHashValue(4551), ConstantTable2.ConstantHashValue(5017))
                        fields(ConstantTable2.ConstantHashValue(528)) = panel.FormatRaw(StringTable.Lookup(3493725))
                        ' Slot ConstantHashValue(80) matches variant 2 of group 6 to 8 except for
                        ' the middle key, which is ConstantHashValue(253) here instead of
                        ' ConstantHashValue(2422).
                        fields(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), Enums._RangeType), StringTable.Lookup(3475144), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(4979))
                        panel.BeginGroup()
                        fields(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3493806), StringTable.Lookup(3475144), ConstantTable2.ConstantHashValue(338))
                        panel.EndGroup()
                End Select

                ' Each variant's sub-select above has already written slot ConstantHashValue(528).
                ' This text therefore goes to ConstantHashValue(773), which is the slot the other
                ' groups use for a title. Writing it to ConstantHashValue(528), as the other
                ' groups do, would replace the variant's text.
                fields(ConstantTable2.ConstantHashValue(773)) = panel.FormatRaw(StringTable.Lookup(3475389))
                fields(2) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3488046), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2645))
                ' The first position key is ConstantHashValue(116) in this group. The other groups
                ' pass ConstantHashValue(191).
                panel.SetPosition(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.Lookup(3476538))
                fields(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476519), 1, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476491), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(215)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476650), 0, ConstantTable2.ConstantHashValue(207))
                fields(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' When LayoutDefault runs in this group, slots ConstantHashValue(147) and
                ' ConstantHashValue(52) are still Nothing, because no variant case here writes
                ' them.
                PanelLayoutHelper.LayoutDefault(1, fields, panel)
                ' In variant 0, slot ConstantHashValue(208) already holds a range button. For that
                ' reason BuildLabelA goes to ConstantHashValue(681) in all three variants of this
                ' group, while the other groups put it at ConstantHashValue(208).
                fields(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelA()
                fields(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(530) here instead of
                ' ConstantHashValue(454), and this group never writes slot ConstantHashValue(454).
                fields(ConstantTable2.ConstantHashValue(530)) = panel.FormatDefault()
                fields(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                fields(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                ' The third title text is 3492089 here. Every other branch uses 3486953.
                fields(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.Lookup(3492089), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.Lookup(3486934), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                ' fieldCount is ConstantHashValue(739) in this group, so this title fills the last
                ' slot of the array. The other groups place this title text at
                ' ConstantHashValue(773), which this group has already filled with text above.
                fields(ConstantTable2.ConstantHashValue(739)) = panel.MakeTitle(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.Lookup(3487001), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.Lookup(3486986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.Lookup(3488514))
                fields(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.Lookup(3488637), StringTable.Lookup(3488627), ConstantTable2.ConstantHashValue(187), 0, ConstantTable2.ConstantHashValue(141))
                metrics.Width = ConstantTable2.ConstantHashValue(258)
                metrics.Height = ConstantTable2.ConstantHashValue(170)

                ' None of this group's three grid keys, ConstantHashValue(5018),
                ' ConstantHashValue(2576) and ConstantHashValue(5019), is used by another branch.
                Select Case formType - ConstantTable2.ConstantHashValue(2038)
                    Case 0
                        gridId = ConstantTable2.ConstantHashValue(5018)
                    Case 1
                        gridId = ConstantTable2.ConstantHashValue(2576)
                    Case 2
                        gridId = ConstantTable2.ConstantHashValue(5019)
                End Select

                PanelLayoutHelper.LayoutGridC(gridId, metrics, fields, panel, ConstantTable2.ConstantHashValue(85), 1)
                panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                fields(ConstantTable2.ConstantHashValue(106)) = panel.FormatPlain(StringTable.Lookup(3487963))
                fields(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelTextBasic(StringTable.Lookup(3487949), 0, ConstantTable2.ConstantHashValue(3374))
                fields(ConstantTable2.ConstantHashValue(97)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                fields(ConstantTable2.ConstantHashValue(95)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488052), 0, ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPosition(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                fields(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                fields(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.Lookup(3487423), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                ' The fourth footer text is 3492036 in this group. The other branches use 3487404.
                fields(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.Lookup(3492036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.Lookup(3487090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                fields(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.Lookup(3487075))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                fields(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3487152), StringTable.Lookup(3486778))
                fields(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486267), StringTable.Lookup(3486962))
                fields(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486263), StringTable.Lookup(3486238))
                fields(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486225), StringTable.Lookup(3485873))
                fields(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486278), StringTable.Lookup(3485865))
                fields(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486386), StringTable.Lookup(3485869))
                fields(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486382), StringTable.Lookup(3486364))
                panel.RestorePage()
                ' Column keys ConstantHashValue(264) and ConstantHashValue(206) are used only by
                ' this group. The others pass ConstantHashValue(42) first.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))

                ' Variant 0 keeps only the slot ConstantHashValue(60) pair from group 6 to 8, and
                ' every other button here has a new first text. The second texts at slot
                ' ConstantHashValue(57) are 3492530, 3488734 and 3488709, so only variants 1 and 2
                ' match group 6 to 8.
                Select Case formType - ConstantTable2.ConstantHashValue(2038)
                    Case 0
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3492432), StringTable.Lookup(3492431))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3492421), StringTable.Lookup(3492530))
                        fields(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3492677), StringTable.Lookup(3492758))
                        fields(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3473692), StringTable.Lookup(3473679))
                    Case 1
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3492856), StringTable.Lookup(3490836))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3490826), StringTable.Lookup(3488734))
                    Case 2
                        fields(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3490940), StringTable.Lookup(3490912))
                        fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3490919), StringTable.Lookup(3488709))
                End Select
                fields(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3476608), StringTable.Lookup(3476732))

            Case Else
                ' This single variant is not part of a group of three. It has no sub-selects, so
                ' every slot it writes is fixed.
                If formType = ConstantTable2.ConstantHashValue(128) Then
                    caption = StringTable.Lookup(3487889)
                    ' fieldCount uses ConstantHashValue(448) in this branch, so no fixed index
                    ' below may exceed it. The grouped branches size with ConstantHashValue(454)
                    ' or ConstantHashValue(739).
                    fieldCount = ConstantTable2.ConstantHashValue(448)
                    ReDim fields(fieldCount)
                    ' The third argument is the literal -1. Variant 0 of group 9 to 11 passes
                    ' ConstantHashValue(629) in that position.
                    panel.SetPageLayout(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(160), -1, True)
                    ' The three part keys 3486357, 3486452 and 3486427 are used only in this
                    ' branch. The separator key is the same as everywhere else.
                    part1 = StringTable.Lookup(3486357)
                    part2 = StringTable.Lookup(3486452)
                    part3 = StringTable.Lookup(3486427)

                    combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3
                    ' The range keys ConstantHashValue(4040) and ConstantHashValue(2507) and the
                    ' last argument ConstantHashValue(659) differ from every grouped branch's
                    ' FormatCellRange arguments.
                    fields(1) = panel.FormatCellRange(1, ConstantTable2.ConstantHashValue(4040), ConstantTable2.ConstantHashValue(2507), panel.ResolveText(combined, ""), ConstantTable2.ConstantHashValue(659))
                    fields(ConstantTable2.ConstantHashValue(164)) = panel.FormatCellText(StringTable.Lookup(3488310), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), 0, 1)
                    ' The second cell text key is 3488292 here. Every grouped branch uses 3476909.
                    fields(ConstantTable2.ConstantHashValue(166)) = panel.FormatCellText(StringTable.Lookup(3488292), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), 0, 1)
                    fields(ConstantTable2.ConstantHashValue(1850)) = panel.FormatPlain(StringTable.Lookup(3488448))
                    fields(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3488562), 1, ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(2509), StringTable.Lookup(3488540), ConstantTable2.ConstantHashValue(191))

                    fields(ConstantTable2.ConstantHashValue(296)) = panel.FormatRaw(StringTable.Lookup(3486769))
                    fields(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486750), StringTable.Lookup(3486825), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(2510), "", ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                    fields(ConstantTable2.ConstantHashValue(53)) = panel.BuildFullButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486830), StringTable.Lookup(3486810), ConstantTable2.ConstantHashValue(218), 0, ConstantTable2.ConstantHashValue(1290))
                    fields(ConstantTable2.ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486904), StringTable.Lookup(3486888), ConstantTable2.ConstantHashValue(338), 0, ConstantTable2.ConstantHashValue(1290))
                    fields(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.Lookup(3486869))
                    ' Slot ConstantHashValue(6) gets a typed button with 3486858 as its first
                    ' text, as in group 3 to 5. Here it passes 1 as the third argument, an empty
                    ' sixth text, and ConstantHashValue(338) last.
                    fields(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3486858), 1, ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(2511), "", ConstantTable2.ConstantHashValue(338))

                    ' Slot ConstantHashValue(105) uses first text 3485710 and last argument
                    ' ConstantHashValue(191). Every grouped branch passes ConstantHashValue(265)
                    ' at this position.
                    fields(ConstantTable2.ConstantHashValue(105)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485710), StringTable.Lookup(3485817), ConstantTable2.ConstantHashValue(191))
                    fields(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.Lookup(3485801))
                    fields(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.Lookup(3485807))
                    fields(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.Lookup(3486778), StringTable.Lookup(3485791), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                    fields(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.Lookup(3486962), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                    fields(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.Lookup(3485769))

                    ' From here to the tool button, this branch repeats the grouped branches'
                    ' joins and range runs exactly.
                    part1 = StringTable.Lookup(3487386)
                    part2 = StringTable.Lookup(3487361)
                    part3 = StringTable.Lookup(3487473)
                    part4 = StringTable.Lookup(3487460)
                    combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4
                    fields(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3487437), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))

                    fields(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3486570), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                    fields(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                    fields(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                    fields(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                    fields(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), Enums._RangeType), StringTable.Lookup(3486545), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                    fields(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

                    part1 = StringTable.Lookup(3486400)
                    part2 = StringTable.Lookup(3486516)
                    part3 = StringTable.Lookup(3486499)
                    part4 = StringTable.Lookup(3486476)
                    part5 = StringTable.Lookup(3486587)
                    combined = part1 & StringTable.Lookup(3488308) & part2 & StringTable.Lookup(3488308) & part3 & StringTable.Lookup(3488308) & part4 & StringTable.Lookup(3488308) & part5

                    fields(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485765), StringTable.Lookup(3487545) & combined, ConstantTable2.ConstantHashValue(264))
                    fields(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485873), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                    fields(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.Lookup(3485865), StringTable.Lookup(3485877), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                    fields(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), Enums._RangeType), StringTable.Lookup(3485869), StringTable.Lookup(3485856), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                    fields(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.Lookup(3485860), StringTable.Lookup(3485832), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                    fields(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.Lookup(3485835))

                    fields(ConstantTable2.ConstantHashValue(233)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), Enums._ToolButton))
                    ' The slot ConstantHashValue(9) button takes its sixth text straight from
                    ' lookup 3487512, with no ResolveText step. It ends with
                    ' ConstantHashValue(338) instead of ConstantHashValue(728).
                    fields(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(Enums._ButtonType.Command, StringTable.Lookup(3487532), 0, ConstantTable2.ConstantHashValue(2512), ConstantTable2.ConstantHashValue(4982), StringTable.Lookup(3487512), ConstantTable2.ConstantHashValue(338))
                    ' This branch writes slot ConstantHashValue(12) before slot
                    ' ConstantHashValue(17). Variant 0 of the grouped branches builds them in the
                    ' reverse order.
                    fields(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3487718), StringTable.Lookup(3485733), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1109))
                    ' Each grouped button below takes, as its second text, the first text key of
                    ' the range button just before it: 3487718, 3485831, 3485904 and 3486190.
                    ' Changing one key of a pair without the other makes the pair disagree.
                    panel.BeginGroup()
                    ' The grouped button at ConstantHashValue(654) passes ConstantHashValue(338)
                    ' as its last argument, as do the three grouped buttons after it.
                    fields(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485721), StringTable.Lookup(3487718), ConstantTable2.ConstantHashValue(338))
                    panel.EndGroup()

                    ' Slot ConstantHashValue(17) uses type ConstantHashValue(356) here. Every
                    ' grouped branch uses ConstantHashValue(96) for this slot.
                    fields(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), Enums._RangeType), StringTable.Lookup(3485831), StringTable.Lookup(3485780), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(4983))
                    panel.BeginGroup()
                    fields(ConstantTable2.ConstantHashValue(749)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3485924), StringTable.Lookup(3485831), ConstantTable2.ConstantHashValue(338))
                    panel.EndGroup()
                    ' Slots ConstantHashValue(329) and ConstantHashValue(80) both use type
                    ' ConstantHashValue(252) with key ConstantHashValue(253). Their second texts,
                    ' 3485895 and 3486155, are the two second texts that group 0 to 2 uses in its
                    ' variant buttons.
                    fields(ConstantTable2.ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3485904), StringTable.Lookup(3485895), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2514))
                    panel.BeginGroup()

                    fields(ConstantTable2.ConstantHashValue(547)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3486011), StringTable.Lookup(3485904), ConstantTable2.ConstantHashValue(338))
                    panel.EndGroup()
                    fields(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), Enums._RangeType), StringTable.Lookup(3486190), StringTable.Lookup(3486155), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2515))
                    panel.BeginGroup()
                    fields(ConstantTable2.ConstantHashValue(562)) = panel.BuildFullButtonSize(Enums._ButtonType.Command, StringTable.Lookup(3486159), StringTable.Lookup(3486190), ConstantTable2.ConstantHashValue(338))
                    panel.EndGroup()

                    ' In this branch fields(2) is written after all four grouped buttons. This
                    ' branch writes neither slot ConstantHashValue(299) nor slot
                    ' ConstantHashValue(528).
                    fields(2) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.Lookup(3488046), StringTable.Lookup(3488023), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2095))
                    fields(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                    ' The four sized labels fill slots ConstantHashValue(191),
                    ' ConstantHashValue(52), ConstantHashValue(678) and ConstantHashValue(633).
                    ' Slot ConstantHashValue(52) gets a sized label here, whereas the grouped
                    ' branches that write it use BuildLabelPlain.
                    fields(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3488011))
                    fields(ConstantTable2.ConstantHashValue(52)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3488095))
                    fields(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3488173))
                    fields(ConstantTable2.ConstantHashValue(633)) = panel.BuildLabelSizedBasic(StringTable.Lookup(3488251))

                    ' The plain label at ConstantHashValue(681) is the last builder of this
                    ' section and runs before the SetPageVisibility call below.
                    fields(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelPlain(StringTable.Lookup(3486693))
                    ' At this point this branch sets page visibility with ConstantHashValue(206).
                    ' The grouped branches call SetPosition with the same second key instead.
                    panel.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206), True)
                    fields(ConstantTable2.ConstantHashValue(294)) = panel.FormatPlain(StringTable.Lookup(3476538))
                    fields(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476519), 1, ConstantTable2.ConstantHashValue(207))
                    fields(ConstantTable2.ConstantHashValue(18)) = panel.BuildLabelTextBasic(StringTable.Lookup(3476491), 0, ConstantTable2.ConstantHashValue(207))
                    ' This branch uses BuildLabelTextSimple with an extra text key, 3476619. The
                    ' grouped branches use BuildLabelTextBasic for this slot.
                    fields(ConstantTable2.ConstantHashValue(215)) = panel.BuildLabelTextSimple(StringTable.Lookup(3476650), 0, ConstantTable2.ConstantHashValue(207), StringTable.Lookup(3476619))

                    ' The offset is read from panel.CurrentTop when this line runs, so it depends
                    ' on the panel's position at this point. If CurrentTop were 300 and
                    ' ConstantHashValue(65) returned 20, the offset passed would be 320.
                    fields(ConstantTable2.ConstantHashValue(15)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488601), 1, ConstantTable2.ConstantHashValue(4984), panel.CurrentTop + ConstantTable2.ConstantHashValue(65))
                    fields(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                    panel.BeginGroup()
                    fields(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                    panel.EndGroup()
                    ' When LayoutDefault runs here, the grouped-button slots, the four sized
                    ' labels and the offset label at ConstantHashValue(15) are already filled.
                    PanelLayoutHelper.LayoutDefault(1, fields, panel)

                    ' Slot ConstantHashValue(681) already holds the plain label built above, so
                    ' BuildLabelA goes to ConstantHashValue(636) in this branch.
                    fields(ConstantTable2.ConstantHashValue(636)) = panel.BuildLabelA()
                    fields(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                    ' FormatDefault goes to slot ConstantHashValue(471) here. The grouped branches
                    ' use ConstantHashValue(454) or ConstantHashValue(530).
                    fields(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                    fields(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                    fields(ConstantTable2.ConstantHashValue(307)) = panel.TextHeadingC()
                    fields(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)

                    fields(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.Lookup(3486953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.Lookup(3486934), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                    ' The title with text 3487031 goes to slot ConstantHashValue(472) here. Groups
                    ' 0 to 2, 3 to 5 and 6 to 8 put it at ConstantHashValue(773), and group 9 to
                    ' 11 puts it at ConstantHashValue(739). This branch writes nothing else to
                    ' slot ConstantHashValue(472).
                    fields(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.Lookup(3487001), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)
                    ' fieldCount is ConstantHashValue(448) in this branch, so this title fills the
                    ' last slot of the array.
                    fields(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.Lookup(3486986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), 0, 0, 0)

                    fields(ConstantTable2.ConstantHashValue(295)) = panel.FormatPlain(StringTable.Lookup(3488514))
                    fields(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.Lookup(3488637), StringTable.Lookup(3488627), ConstantTable2.ConstantHashValue(187), 0, ConstantTable2.ConstantHashValue(141))
                    metrics.Width = ConstantTable2.ConstantHashValue(258)
                    metrics.Height = ConstantTable2.ConstantHashValue(170)
                    ' The grid key ConstantHashValue(4018) is passed directly. This branch never
                    ' assigns gridId, and it does not read gridId either.
                    PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4018), metrics, fields, panel, ConstantTable2.ConstantHashValue(85), 1)
                    panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))

                    fields(ConstantTable2.ConstantHashValue(106)) = panel.FormatPlain(StringTable.Lookup(3487963))
                    fields(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelTextBasic(StringTable.Lookup(3487949), 0, ConstantTable2.ConstantHashValue(3374))
                    fields(ConstantTable2.ConstantHashValue(97)) = panel.BuildIndexedButtonBasic()
                    panel.BeginGroup()
                    fields(ConstantTable2.ConstantHashValue(95)) = panel.BuildLabelTextOffset(StringTable.Lookup(3488052), 0, ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                    panel.EndGroup()

                    panel.SetPosition(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                    fields(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                    fields(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.Lookup(3486778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.Lookup(3486962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.Lookup(3487423), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.Lookup(3487404), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)

                    fields(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.Lookup(3487031), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.Lookup(3487090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), 0, 0, 0)
                    fields(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.Lookup(3487075))
                    panel.SavePage()
                    ' The first margin key is ConstantHashValue(199) here. The grouped branches
                    ' pass ConstantHashValue(89).
                    panel.SetMargins(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(309))
                    fields(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3487152), StringTable.Lookup(3486778))

                    fields(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486267), StringTable.Lookup(3486962))
                    fields(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486263), StringTable.Lookup(3486238))
                    fields(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486225), StringTable.Lookup(3485873))
                    fields(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486278), StringTable.Lookup(3485865))
                    fields(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486386), StringTable.Lookup(3485869))
                    fields(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3486382), StringTable.Lookup(3486364))

                    panel.RestorePage()
                    ' Four buttons are written here, at slots ConstantHashValue(57),
                    ' ConstantHashValue(54), ConstantHashValue(51) and ConstantHashValue(60),
                    ' followed by the common last button at ConstantHashValue(56).
                    panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
                    ' Slot ConstantHashValue(57) here takes the second text 3488762, which no
                    ' other button in the method uses.
                    fields(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3488703), StringTable.Lookup(3488762))
                    fields(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3488766), StringTable.Lookup(3488748))
                    fields(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3488737), StringTable.Lookup(3488734))
                    fields(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3488722), StringTable.Lookup(3488709))

                    ' The closing button at ConstantHashValue(56) has the same keys here as in
                    ' every grouped branch.
                    fields(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.Lookup(3476608), StringTable.Lookup(3476732))
                End If
        End Select
    End Sub

End Module
