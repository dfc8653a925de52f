''' <summary>
''' Builds the input dialog and the report layout for each procedure in this group. BuildFormLayout
''' is the only entry point, and every result goes back through its ByRef parameters.
''' </summary>
Module FormDefinitions

    ''' <summary>
    ''' xo selects the procedure and is only read here. vld receives the dialog title text. pb
    ''' receives the size value the slot table is allocated from. command receives the table of
    ''' built entries, and md carries the panel state that the builder calls update. command has to
    ''' be ByRef because ReDim replaces the array object; with ByVal the caller would keep its old
    ''' array. md is ByRef so changes made through it reach the caller even if PanelState is a
    ''' structure.
    ''' </summary>
    Public Sub BuildFormLayout(ByRef xo As Integer, ByRef vld As String, ByRef pb As Integer,
                               ByRef command() As String, ByRef md As PanelLayoutHelper.PanelState)
        ' These are scratch strings for the option lists in cases 8 and 9. itemList is reassigned
        ' before each use, so each consumer takes the list assembled just before it, and moving a
        ' consumer above the rebuild would hand it the previous list.
        Dim itemList, itemA, itemB, itemC, itemD, itemE, itemF As String
        ' The case number is xo minus the offset constant, so case 0 is the first procedure of
        ' this group. Any code outside the handled range falls through to Case Else and changes
        ' nothing.
        Select Case xo - ConstantTable2.ConstantHashValue(165)
            ' Case 0 fills input fields and report titles only. Unlike cases 1 to 6 it has no
            ' footer section, no result buttons and no LayoutPanel call.
            Case 0
                ' Cases 0 and 7 set this title key; every other case sets the other one.
                vld = StringTable.GetString(1461335)
                ' pb is set before the ReDim on the next line reads it. Moving this assignment
                ' below the ReDim would size the table from whatever pb the caller passed in. pb
                ' is ByRef, so the caller also gets this value back. Only case 0 takes pb from
                ' ConstantHashValue(218); cases 1 to 7 use ConstantHashValue(191) and cases 8 and
                ' 9 use ConstantHashValue(448).
                pb = ConstantTable2.ConstantHashValue(218)
                ' ReDim without Preserve discards any table the caller passed in, so every slot
                ' starts as Nothing, and slots this case never assigns stay Nothing. The upper
                ' bound is derived from pb. Slot pb itself is written below by FormatDefault, so
                ' whatever is added to pb must keep that slot inside the bound. The same holds in
                ' every case except case 7.
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' Every handled case opens with this call once the table is sized. The third
                ' argument is a Boolean that is True whenever ConstantHashValue(1) is nonzero.
                ' That same entry also feeds every ReDim bound, so editing it changes both the
                ' flag and every table size. The first argument, ConstantHashValue(953), is used
                ' only here. The other cases pass ConstantHashValue(364), (316), (845), (169) or
                ' (158) at this step.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' cellText is scoped to this Case block; the other cases pass their cell text
                ' inline.
                Dim cellText As String = StringTable.GetString(1459831)
                ' The cell is stored at slot ConstantHashValue(4) in this case only; every other
                ' case puts its cell in slot ConstantHashValue(1). Case 0 fills slot
                ' ConstantHashValue(1) further down with a range button instead. cellText is
                ' evaluated before the call, so its StringTable lookup happens once, and nothing
                ' else reads the variable.
                command(ConstantTable2.ConstantHashValue(4)) = md.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3550), cellText, ConstantTable2.ConstantHashValue(316))
                ' The two text entries share every argument except the label key and the third
                ' value, so when changing one, check whether the other should match.
                command(ConstantTable2.ConstantHashValue(164)) = md.BuildTextEntry(StringTable.GetString(1459805), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slots ConstantHashValue(164) and ConstantHashValue(166) are written by these two
                ' text entries and by no statement in any other case. After the ReDim in cases 1
                ' to 9 those two indices therefore come back as Nothing. Code that reads the table
                ' by index has to allow for that.
                command(ConstantTable2.ConstantHashValue(166)) = md.BuildTextEntry(StringTable.GetString(1484509), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The string FormatPlain returns is stored at slot ConstantHashValue(22). The slot
                ' index, not the statement order, decides where each string sits in command. Cases
                ' 4 and 5 use slot ConstantHashValue(22) for a footer, so the meaning of a slot
                ' depends on which case filled it.
                command(ConstantTable2.ConstantHashValue(22)) = md.FormatPlain(StringTable.GetString(1484554))
                ' The list argument is left blank here, as in cases 1 and 9. Cases 8 and 9 hand
                ' their joined itemList to this same builder.
                command(ConstantTable2.ConstantHashValue(18)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1484644), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
                ' Key 1484610 appears again in case 6, at slot ConstantHashValue(810), just before
                ' that case's range buttons. Here it goes into slot ConstantHashValue(23), which
                ' cases 4 and 5 give to their last footer.
                command(ConstantTable2.ConstantHashValue(23)) = md.FormatPlain(StringTable.GetString(1484610))
                ' FormatRaw is called at six places in this module: here and at slot
                ' ConstantHashValue(21) in case 0, and at slots ConstantHashValue(294) and
                ' ConstantHashValue(268) in each of cases 8 and 9. Every other caption in the
                ' module goes through FormatPlain.
                command(ConstantTable2.ConstantHashValue(147)) = md.FormatRaw(StringTable.GetString(1484720))
                ' The range kind is cast to _RangeType from a table lookup rather than named by an
                ' enum member, so changing the constant index changes the kind of range.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(1484713), StringTable.GetString(1484703), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3552))
                ' This button shares unit key 1484773 with the buttons at slots
                ' ConstantHashValue(15) and ConstantHashValue(1). Its fourth argument is
                ' ConstantHashValue(631), while the slot-12 button above and the slot-15 button
                ' below both pass ConstantHashValue(2042).
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1484691), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3553))
                ' Range kind ConstantHashValue(18) occurs only in this case, here and at slot
                ' ConstantHashValue(2). The fourth argument, ConstantHashValue(2042), matches the
                ' slot-12 button rather than either neighbour.
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(18), PASS_2025.Enums._RangeType), StringTable.GetString(1484745), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3554))
                ' This raw entry sits between two range buttons in statement order. Slot
                ' ConstantHashValue(21) is reused in case 4 for the title built from key 1536962.
                command(ConstantTable2.ConstantHashValue(21)) = md.FormatRaw(StringTable.GetString(1482786))
                ' Here slot ConstantHashValue(1) holds a range button, while every other case
                ' keeps that slot for its cell. Kind ConstantHashValue(4), unit key 1484773 and
                ' fourth argument ConstantHashValue(43) occur together again at slot
                ' ConstantHashValue(24) in cases 4, 5, 8 and 9.
                command(ConstantTable2.ConstantHashValue(1)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1483084), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3555))
                ' Only this button uses unit key 1483244. Its fourth argument,
                ' ConstantHashValue(174), is the same one the kind-ConstantHashValue(3) buttons at
                ' slot ConstantHashValue(25) pass in cases 4, 5, 8 and 9.
                command(ConstantTable2.ConstantHashValue(2)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(18), PASS_2025.Enums._RangeType), StringTable.GetString(1483144), StringTable.GetString(1483244), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(1189))
                ' SetSpacing returns nothing and only changes md, which the build calls after it
                ' may read. In every case it sits between the input controls and the shared output
                ' block, so keep it there when reordering.
                md.SetSpacing(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' From here through EndColumn the same block recurs in every case; case 7 stops
                ' before the column part. Only the slot of this first entry varies:
                ' ConstantHashValue(111) here, ConstantHashValue(135) in cases 1 to 7, and
                ' ConstantHashValue(304) in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(111)) = md.FormatPlain(StringTable.GetString(1483233))
                ' BuildLabelTextBasic takes the same key and arguments and fills the same slot,
                ' ConstantHashValue(3), in all ten cases, case 7 included. An edit here almost
                ' certainly belongs in every case.
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index passed to BuildLabelForIndex is the slot that BuildMultiLine fills two
                ' lines down, so change both together.
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BuildMultiLine is the only entry built between BeginColumn and EndColumn. Keep
                ' the two calls paired around it in every case.
                md.BeginColumn()
                ' BuildMultiLine takes no arguments, so its result can depend only on md and on
                ' state outside this method. That makes its position after BeginColumn the only
                ' thing here that shapes it.
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                ' In cases 1, 2, 4, 5, 6, 8 and 9, LayoutDefault directly follows this call. Case
                ' 0 and case 3 go straight on to the report labels with no layout pass.
                md.EndColumn()
                ' Case 0 puts BuildLabelA in slot ConstantHashValue(11), as cases 8 and 9 do.
                ' Cases 1 to 7 use ConstantHashValue(117).
                command(ConstantTable2.ConstantHashValue(11)) = md.BuildLabelA()
                ' Only case 0 stores BuildLabelC at slot ConstantHashValue(209). Every other case
                ' uses ConstantHashValue(98), which case 0 gives to its second report title.
                ' Moving this label back to ConstantHashValue(98) would collide with that title
                ' unless the title moves as well.
                command(ConstantTable2.ConstantHashValue(209)) = md.BuildLabelC()
                ' This is slot pb, and this entry is why the table bound must reach pb.
                command(ConstantTable2.ConstantHashValue(218)) = md.FormatDefault()
                ' BuildLabelB goes to slot ConstantHashValue(27) in every case except case 7,
                ' which does not build it.
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                ' TextHeadingC takes slot ConstantHashValue(118) only here. Cases 1 to 6 use
                ' ConstantHashValue(137), cases 8 and 9 use ConstantHashValue(136), and case 7
                ' does not build it. Case 0 makes no SetMargins call at all, so its titles follow
                ' this heading with no margin change, unlike every case that has a footer section.
                command(ConstantTable2.ConstantHashValue(118)) = md.TextHeadingC()
                ' All report titles take the same trailing arguments and differ only in text key
                ' and slot. Footers elsewhere reuse title keys with ConstantHashValue(219) in
                ' place of ConstantHashValue(211).
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1483301), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title is stored at slot ConstantHashValue(98), the slot every other case
                ' gives to BuildLabelC. Across the module, every title and every footer passes
                ' ConstantHashValue(0) as its last three arguments and ConstantHashValue(210) as
                ' its third.
                command(ConstantTable2.ConstantHashValue(98)) = md.MakeTitle(StringTable.GetString(1483289), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Every case with report titles puts one at slot ConstantHashValue(120), always
                ' with a different key.
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1483275), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(107) holds a title in case 0. In cases 1 to 6 the same
                ' slot holds a footer, and in case 6 it is the first footer.
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeTitle(StringTable.GetString(1483429), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 1502514 is used only here. Case 0 builds five titles and no footer section,
                ' so none of them comes back as a footer or as a result-button caption.
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1502514), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 1500872 comes just before the output button in every case. Its slot is
                ' ConstantHashValue(108) here, ConstantHashValue(138) in cases 1 to 7, and
                ' ConstantHashValue(307) in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(108)) = md.FormatPlain(StringTable.GetString(1500872))
                ' Case 0 ends on BuildFullButtonHeight, as cases 8 and 9 do. Cases 1 to 7 build
                ' BuildSpacedButtonSimple into the same slot, ConstantHashValue(48).
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500867), StringTable.GetString(1500961), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

            ' Case 2 repeats this case step for step, with three differences: it has no slot-14
            ' caption or slot-17 typed button, its four range buttons take other last arguments,
            ' and LayoutPanel gets another last argument. An edit to one of these two cases
            ' usually belongs in both.
            Case 1
                ' Cases 1 to 6, 8 and 9 share title key 1500928. Only cases 0 and 7 set 1461335.
                vld = StringTable.GetString(1500928)
                ' In cases 1 to 6, FormatDefault is written to the same index pb takes here,
                ' ConstantHashValue(191). That shared index is why the bound is derived from pb
                ' and not given separately.
                pb = ConstantTable2.ConstantHashValue(191)
                ' The same bound rule as case 0 applies: FormatDefault goes into slot
                ' ConstantHashValue(191), which equals pb here, so the bound has to reach it.
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)

                ' First argument ConstantHashValue(364) is shared by cases 1, 2 and 3. The Boolean
                ' third argument is ConstantHashValue(1) <> 0 again, evaluated anew at this call.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)

                ' The cell text is resolved through LookupValue by key. Cases 4, 5 and 7 pass the
                ' StringTable string directly instead.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCell(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3556), md.LookupValue(StringTable.GetString(1499158), ""))
                ' Slot ConstantHashValue(14) holds a caption here and in cases 4, 5 and 6. Cases 8
                ' and 9 store a range button there.
                command(ConstantTable2.ConstantHashValue(14)) = md.FormatPlain(StringTable.GetString(1499344))
                ' The typed button takes a blank list here. It fills slot ConstantHashValue(17),
                ' which case 2 leaves unassigned.
                command(ConstantTable2.ConstantHashValue(17)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1499444), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3557), ConstantTable2.ConstantHashValue(3558), "", ConstantTable2.ConstantHashValue(191))
                ' This caption comes before the range button at slot ConstantHashValue(24).
                ' ConstantHashValue(810) is the largest table index used as a slot in cases 1 to
                ' 7, and like every slot it must lie within the ReDim bound. An index past that
                ' bound makes the assignment throw IndexOutOfRangeException, and the rest of the
                ' case never runs.
                command(ConstantTable2.ConstantHashValue(810)) = md.FormatPlain(StringTable.GetString(1499394))
                ' Each range button below follows its own plain caption. Case 2 keeps the same
                ' slots and captions, so its captions and buttons line up with these.
                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(85), PASS_2025.Enums._RangeType), StringTable.GetString(1499469), StringTable.GetString(1499553), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(3560))
                ' Slot ConstantHashValue(104) holds a caption in cases 1, 2 and 3. Each time it is
                ' followed by the kind-ConstantHashValue(56) range button at slot
                ' ConstantHashValue(12).
                command(ConstantTable2.ConstantHashValue(104)) = md.FormatPlain(StringTable.GetString(1499638))
                ' Kind ConstantHashValue(56) at slot ConstantHashValue(12) with fourth argument
                ' ConstantHashValue(3559) recurs in cases 2, 3 and 4. Only the last argument
                ' changes: ConstantHashValue(3561) here, then (1207), (1210) and (1215).
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(56), PASS_2025.Enums._RangeType), StringTable.GetString(1499685), StringTable.GetString(1499655), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(3561))
                ' Slot ConstantHashValue(634) is a caption slot in cases 1 to 3 only. Each time it
                ' sits just before the range button at slot ConstantHashValue(4).
                command(ConstantTable2.ConstantHashValue(634)) = md.FormatPlain(StringTable.GetString(1499765))
                ' Kind ConstantHashValue(57) with fourth argument ConstantHashValue(3562) appears
                ' only in cases 1 and 2. Case 3 keeps the slot and the fourth argument but
                ' switches the kind to ConstantHashValue(19).
                command(ConstantTable2.ConstantHashValue(4)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(57), PASS_2025.Enums._RangeType), StringTable.GetString(1505749), StringTable.GetString(1505832), ConstantTable2.ConstantHashValue(3562), ConstantTable2.ConstantHashValue(1190))
                ' Caption key 1493511 is used here and in case 2 at slot ConstantHashValue(173).
                ' It is also used at slot ConstantHashValue(14) in case 6, at ConstantHashValue(2)
                ' in case 7, and at ConstantHashValue(273) in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(173)) = md.FormatPlain(StringTable.GetString(1493511))
                ' Kind ConstantHashValue(116) with fourth argument ConstantHashValue(274) is built
                ' at slot ConstantHashValue(15) in cases 1 and 2 only. Cases 3, 4 and 5 use kind
                ' ConstantHashValue(177) at that slot with the same fourth argument.
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(116), PASS_2025.Enums._RangeType), StringTable.GetString(1493755), StringTable.GetString(1493715), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3563))

                ' Cases 1 to 9 pass ConstantHashValue(245) first at this step, and case 0 passes
                ' ConstantHashValue(141). The second value, ConstantHashValue(206), is the same in
                ' all ten cases.
                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))

                ' From this caption to the end of the case, cases 1 and 2 match statement for
                ' statement except for LayoutPanel's last argument. Edits from here down can
                ' usually be made to both together.
                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex receives an index into command, not a string. When it runs,
                ' the slot it names is still Nothing, because the ReDim cleared it and the
                ' multi-line entry is written only after BeginColumn.
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BeginColumn and EndColumn return nothing and are not stored, so the column
                ' bracket adds no entry to command. The multi-line string is the only slot the
                ' bracket produces.
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()
                ' LayoutDefault receives the whole command table after the column block is filled
                ' and before the report labels. Its first argument varies: ConstantHashValue(15)
                ' here and in case 2, ConstantHashValue(0) in cases 4 to 6, ConstantHashValue(1)
                ' in cases 8 and 9. Cases 0, 3 and 7 do not call it.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(15), command, md)

                ' LayoutDefault has already received command by this point. At the time of that
                ' call, slots ConstantHashValue(117), (98), (191), (27) and (137), and everything
                ' after them, were still Nothing. A slot that the layout pass must see has to be
                ' written above that call.
                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                ' In cases 1 to 6, TextHeadingC is the last entry before the margin call and the
                ' report titles.
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                ' The same margin pair is set again before the footers, and the second value
                ' changes before the result buttons.
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                ' Each title key here comes back in the same order as a footer and as a
                ' result-button caption further down. The exception is the last key, 1491637,
                ' which appears as a title only.
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1493817), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 1491083 is a title, a footer and a result-button caption in each of cases 1
                ' to 4, and in none of the other cases.
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 1491513 is stored at slot ConstantHashValue(66). It comes back as the
                ' footer at slot ConstantHashValue(107) and as the caption of the result button at
                ' slot ConstantHashValue(57).
                command(ConstantTable2.ConstantHashValue(66)) = md.MakeTitle(StringTable.GetString(1491513), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 0 to 5 all put a title at slot ConstantHashValue(9). Case 6 uses the same
                ' slot for its second footer.
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1491637), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                ' In cases 1 to 7 this caption slot, ConstantHashValue(138), is paired with the
                ' output button at ConstantHashValue(48).
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                ' Two forms of output button are used. The spaced form takes key 1500961, then a
                ' blank text argument, then ConstantHashValue(216). The full form in cases 0, 8
                ' and 9 takes keys 1500867 and 1500961 and has no ConstantHashValue(216). Both
                ' forms end with ConstantHashValue(187), (0) and (141), and both use slot
                ' ConstantHashValue(48).
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' LayoutPanel runs once all titles and the output button exist and before the
                ' footer section. Its last argument is per case: ConstantHashValue(85) here,
                ' ConstantHashValue(158) in case 2.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3564), command, md, ConstantTable2.ConstantHashValue(85))

                ' This second spacing pair, set before the footer heading, differs from the one
                ' set before the output block. Both positions recur in cases 1 to 6 and 8 to 9.
                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                ' TextHeadingE opens the footer section. Its slot is ConstantHashValue(64) in
                ' cases 1 to 6 and ConstantHashValue(278) in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                ' The margin pair is reset right after the footer heading, to the same pair set
                ' before the titles. Any margin change a builder makes in between therefore does
                ' not carry into the footers.
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                ' Footers repeat the title keys in title order and pass ConstantHashValue(219) as
                ' the fourth argument where titles pass ConstantHashValue(211).
                command(ConstantTable2.ConstantHashValue(102)) = md.MakeFooter(StringTable.GetString(1493817), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' A key's footer slot differs from its title slot. For example, 1491083 is a title
                ' at slot ConstantHashValue(65) and a footer at ConstantHashValue(41). In cases 1
                ' to 4 the 1491083 footer always takes slot ConstantHashValue(41), whatever its
                ' position among the footers.
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1491513), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In every case with footers, this FormatPlain entry closes the footer list before
                ' the result buttons.
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                ' The second margin value switches to ConstantHashValue(309) for the result
                ' buttons. Case 6 uses ConstantHashValue(306) at this point.
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))

                ' Every result button passes type ConstantHashValue(7) and, with three exceptions
                ' in case 9, last argument ConstantHashValue(223). The first button uses caption
                ' 1491665; the others reuse a title key as caption and add their own second key
                ' and fourth argument.
                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1498273), ConstantTable2.ConstantHashValue(3565), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(59) holds a different caption in almost every case:
                ' 1493817 here and in case 2, 1517695 in case 3, and 1566985 in cases 4, 5 and 6.
                ' Button slots follow the case, not the key.
                command(ConstantTable2.ConstantHashValue(59)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1493817), StringTable.GetString(1498347), ConstantTable2.ConstantHashValue(3566), ConstantTable2.ConstantHashValue(223))
                ' This exact call, with caption 1491083, second key 1498330, fourth argument
                ' ConstantHashValue(3567) and slot ConstantHashValue(56), is repeated in case 3.
                ' Case 4 keeps both keys but moves the button to slot ConstantHashValue(58) and
                ' fourth argument ConstantHashValue(3576).
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491083), StringTable.GetString(1498330), ConstantTable2.ConstantHashValue(3567), ConstantTable2.ConstantHashValue(223))
                ' In this case the fourth arguments of the result buttons run through table
                ' indices 3565 to 3568 in button order. The last button breaks that run with
                ' ConstantHashValue(2527).
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491513), StringTable.GetString(1498003), ConstantTable2.ConstantHashValue(3568), ConstantTable2.ConstantHashValue(223))
                ' Caption 1495908 is not one of this case's title keys. The same caption with
                ' second key 1495985 reappears in cases 8 and 9 at slot ConstantHashValue(194),
                ' with fourth argument ConstantHashValue(1023) in place of
                ' ConstantHashValue(2527).
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495908), StringTable.GetString(1495985), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))

            ' This case repeats case 1 without the slot-14 caption and slot-17 typed button. Its
            ' range buttons end in ConstantHashValue(1191), (1207), (1208) and (1209) instead.
            Case 2
                ' Case 2 sets the same title key, pb and table bound as case 1. The two dialogs
                ' differ only in the controls listed in the note above this case.
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(191)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' The page-visibility arguments are identical to case 1's.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Because case 2 builds no slot-14 caption and no slot-17 typed button, slots
                ' ConstantHashValue(14) and ConstantHashValue(17) come back as Nothing from this
                ' case.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCell(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3556), md.LookupValue(StringTable.GetString(1499158), ""))
                ' This caption is the first entry after the cell here. In case 1 the slot-14
                ' caption and the slot-17 typed button come between the two.
                command(ConstantTable2.ConstantHashValue(810)) = md.FormatPlain(StringTable.GetString(1499394))
                ' Range kind ConstantHashValue(85) occurs only in cases 1 and 2, at this same
                ' slot. The four range buttons keep case 1's kinds, captions, unit keys and fourth
                ' arguments. Case 1's last arguments were ConstantHashValue(3560), (3561), (1190)
                ' and (3563).
                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(85), PASS_2025.Enums._RangeType), StringTable.GetString(1499469), StringTable.GetString(1499553), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(1191))
                command(ConstantTable2.ConstantHashValue(104)) = md.FormatPlain(StringTable.GetString(1499638))
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(56), PASS_2025.Enums._RangeType), StringTable.GetString(1499685), StringTable.GetString(1499655), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(1207))
                command(ConstantTable2.ConstantHashValue(634)) = md.FormatPlain(StringTable.GetString(1499765))
                command(ConstantTable2.ConstantHashValue(4)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(57), PASS_2025.Enums._RangeType), StringTable.GetString(1505749), StringTable.GetString(1505832), ConstantTable2.ConstantHashValue(3562), ConstantTable2.ConstantHashValue(1208))
                command(ConstantTable2.ConstantHashValue(173)) = md.FormatPlain(StringTable.GetString(1493511))
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(116), PASS_2025.Enums._RangeType), StringTable.GetString(1493755), StringTable.GetString(1493715), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1209))
                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()
                ' LayoutDefault gets the same first argument as in case 1. It also sees the same
                ' filled slots, except ConstantHashValue(14) and ConstantHashValue(17), which case
                ' 2 never writes.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(15), command, md)

                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1493817), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(66)) = md.MakeTitle(StringTable.GetString(1491513), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1491637), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' The last argument is ConstantHashValue(158); case 1 passes ConstantHashValue(85)
                ' at this step.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3564), command, md, ConstantTable2.ConstantHashValue(158))

                ' As in case 1, this spacing change comes after LayoutPanel. LayoutPanel therefore
                ' runs under the spacing set before the output block, not under this one.
                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(102)) = md.MakeFooter(StringTable.GetString(1493817), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1491513), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))

                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1498273), ConstantTable2.ConstantHashValue(3565), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(59)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1493817), StringTable.GetString(1498347), ConstantTable2.ConstantHashValue(3566), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491083), StringTable.GetString(1498330), ConstantTable2.ConstantHashValue(3567), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491513), StringTable.GetString(1498003), ConstantTable2.ConstantHashValue(3568), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495908), StringTable.GetString(1495985), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))

            ' This case makes no LayoutDefault call. Its page-visibility call passes
            ' ConstantHashValue(136) where cases 1 and 2 pass ConstantHashValue(160).
            Case 3
                ' Case 3 uses the same title key and pb as cases 1 and 2.
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(191)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' The cases other than this one all pass ConstantHashValue(160) as the second
                ' argument of their first SetPageVisibility call, not only cases 1 and 2.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The cell keeps the LookupValue-then-FormatCell form of cases 1 and 2, but uses
                ' key 1518604 and second argument ConstantHashValue(3569). These two values appear
                ' only in this case.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCell(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3569), md.LookupValue(StringTable.GetString(1518604), ""))
                ' This case has no caption at slot ConstantHashValue(810) and no slot-24 range
                ' button. Its first input caption is at ConstantHashValue(104).
                command(ConstantTable2.ConstantHashValue(104)) = md.FormatPlain(StringTable.GetString(1518749))
                ' This button pairs caption 1499685, which cases 1 and 2 use at this slot, with
                ' unit key 1499553, which those cases give to their slot-24 button. Case 4 also
                ' uses 1499553 at this slot.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(56), PASS_2025.Enums._RangeType), StringTable.GetString(1499685), StringTable.GetString(1499553), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(1210))
                ' Caption key 1519232 appears only here. It occupies caption slot
                ' ConstantHashValue(173), which cases 1 and 2 fill with 1493511.
                command(ConstantTable2.ConstantHashValue(173)) = md.FormatPlain(StringTable.GetString(1519232))
                ' The range kind ConstantHashValue(177) with fourth argument
                ' ConstantHashValue(274) recurs in cases 4 to 6, in slot ConstantHashValue(15) or
                ' ConstantHashValue(2).
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1519394), StringTable.GetString(1519598), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1211))
                command(ConstantTable2.ConstantHashValue(634)) = md.FormatPlain(StringTable.GetString(1519573))
                ' Kind ConstantHashValue(19) at slot ConstantHashValue(4) occurs only in this
                ' case. Everywhere else, kind ConstantHashValue(19) sits at slot
                ' ConstantHashValue(7) or ConstantHashValue(8).
                command(ConstantTable2.ConstantHashValue(4)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1517619), StringTable.GetString(1517580), ConstantTable2.ConstantHashValue(3562), ConstantTable2.ConstantHashValue(1212))
                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()

                ' Case 3 goes from EndColumn straight to the report labels. Unlike cases 1, 2 and
                ' 4 to 6, no layout pass sees the table before these slots are filled.
                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                ' Titles here start with 1491083. The fourth title, 1520083, gets no footer or
                ' button in this case.
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 1517695 and 1517647 are used only in this case. Each appears as a title,
                ' a footer and a result-button caption.
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1517695), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(66)) = md.MakeTitle(StringTable.GetString(1517647), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1520083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' The first argument, ConstantHashValue(3570), is used only here. The last,
                ' ConstantHashValue(245), is the same value this case passes first to SetSpacing.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3570), command, md, ConstantTable2.ConstantHashValue(245))

                ' This spacing change comes right after LayoutPanel, as in every other case from 1
                ' to 6.
                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                ' Footer keys follow the title order: 1491083, 1517695, 1517647.
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In this case footer slot ConstantHashValue(102) holds 1517695. Slot
                ' ConstantHashValue(41) keeps the 1491083 footer, as in cases 1, 2 and 4.
                command(ConstantTable2.ConstantHashValue(102)) = md.MakeFooter(StringTable.GetString(1517695), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1517647), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))

                ' Unlike cases 1 and 2, the first button here takes ConstantHashValue(2387) as its
                ' fourth argument.
                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1520250), ConstantTable2.ConstantHashValue(2387), ConstantTable2.ConstantHashValue(223))
                ' This call is identical to case 1's slot-ConstantHashValue(56) button.
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491083), StringTable.GetString(1498330), ConstantTable2.ConstantHashValue(3567), ConstantTable2.ConstantHashValue(223))
                ' Here slot ConstantHashValue(59) is written after slot ConstantHashValue(56), the
                ' reverse of case 1's statement order. Each button's string still lands at its own
                ' index.
                command(ConstantTable2.ConstantHashValue(59)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1517695), StringTable.GetString(1520236), ConstantTable2.ConstantHashValue(3571), ConstantTable2.ConstantHashValue(223))
                ' Fourth arguments ConstantHashValue(3571) and (3572) are used only in this case.
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1517647), StringTable.GetString(1520311), ConstantTable2.ConstantHashValue(3572), ConstantTable2.ConstantHashValue(223))

            ' Case 5 repeats this case with these differences: no slot-12 range button; no 1491083
            ' title, footer or button; no 1536962 title; margins (206, 206) before the titles; and
            ' a different second key and fourth argument on the first result button.
            Case 4
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(191)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' First argument ConstantHashValue(316) is used only by cases 4 and 5.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' This case passes the StringTable string directly to FormatCell, with no
                ' LookupValue step. Case 5 does the same with the same key, 1513729, and the same
                ' second argument, ConstantHashValue(3573).
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCell(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3573), StringTable.GetString(1513729))
                ' Caption 1514361 comes just before the tool button. BuildToolButtonBasic takes
                ' only a _ToolButton value cast from ConstantHashValue(8), with no text keys.
                command(ConstantTable2.ConstantHashValue(14)) = md.FormatPlain(StringTable.GetString(1514361))
                ' The tool button sits in slot ConstantHashValue(329) here and in cases 5, 8 and
                ' 9.
                command(ConstantTable2.ConstantHashValue(329)) = md.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' Case 6 builds this same kind-ConstantHashValue(177) button, with caption 1514382
                ' and unit 1514466. There it sits at slot ConstantHashValue(2) with last argument
                ' ConstantHashValue(1219) in place of (1213).
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1514382), StringTable.GetString(1514466), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1213))
                ' Kind ConstantHashValue(19) with unit key 1512538 appears twice in this case, at
                ' slots ConstantHashValue(7) and ConstantHashValue(8). The two differ in caption,
                ' in fourth argument (ConstantHashValue(465) or (467)) and in last argument.
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1512453), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(1214))
                ' Case 5 omits this button, so slot ConstantHashValue(12) comes back as Nothing
                ' there.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(56), PASS_2025.Enums._RangeType), StringTable.GetString(1512540), StringTable.GetString(1499553), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(1215))
                ' Caption 1512620 at slot ConstantHashValue(810) is used in cases 4 and 5 only. It
                ' comes before the slot-25 and slot-24 buttons.
                command(ConstantTable2.ConstantHashValue(810)) = md.FormatPlain(StringTable.GetString(1512620))
                ' Kind ConstantHashValue(3) with unit key 1512686 and fourth argument
                ' ConstantHashValue(174) returns at this same slot in cases 8 and 9, under caption
                ' 1534257.
                command(ConstantTable2.ConstantHashValue(25)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1512586), StringTable.GetString(1512686), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(1216))
                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1512675), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1217))
                ' Kind ConstantHashValue(644) with unit key 1512943 and fourth argument
                ' ConstantHashValue(645) also appears in cases 8 and 9. There it is built twice,
                ' at slots ConstantHashValue(17) and ConstantHashValue(521).
                command(ConstantTable2.ConstantHashValue(6)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1512860), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1222))
                ' This is the last input control of the case. As in every case, SetSpacing follows
                ' it.
                command(ConstantTable2.ConstantHashValue(8)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1513027), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(1221))

                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()
                ' In this case LayoutDefault gets ConstantHashValue(0) as its first argument.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), command, md)

                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                ' Case 5 sets (206, 206) at this step. Both cases set (89, 206) again before the
                ' footers.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))

                ' Title 1513211 takes slot ConstantHashValue(112) here and in case 5. Case 6 uses
                ' slot ConstantHashValue(112) for a footer, and cases 8 and 9 put 1513211 at slot
                ' ConstantHashValue(180).
                command(ConstantTable2.ConstantHashValue(112)) = md.MakeTitle(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Key 1534257 is a title in cases 4, 5, 8 and 9. Each time it is matched by a
                ' footer and by a result button with second key 1541509 and fourth argument
                ' ConstantHashValue(224).
                command(ConstantTable2.ConstantHashValue(10)) = md.MakeTitle(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the 1491083 title that case 5 leaves out. Its footer below takes slot
                ' ConstantHashValue(41), as in cases 1 to 3.
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Only this title passes ConstantHashValue(1) as the second argument; the others
                ' pass ConstantHashValue(15). Its footer below also keeps ConstantHashValue(15).
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1534248), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 1537008, 1537011 and 1536972 follow at slots ConstantHashValue(66), (9)
                ' and (113). Each comes back as both a footer and a result-button caption.
                command(ConstantTable2.ConstantHashValue(66)) = md.MakeTitle(StringTable.GetString(1537008), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(113)) = md.MakeTitle(StringTable.GetString(1536972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 1536962 has no matching footer or result button in this case.
                command(ConstantTable2.ConstantHashValue(21)) = md.MakeTitle(StringTable.GetString(1536962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' Cases 4 and 5 pass the same first argument, ConstantHashValue(3574), and the
                ' same last argument, ConstantHashValue(85). Their LayoutPanel calls match even
                ' though their titles differ.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3574), command, md, ConstantTable2.ConstantHashValue(85))

                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                ' The pair (89, 206) is set before the footers in cases 4, 5 and 6.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))

                ' The seven footers repeat the titles in order, skipping 1536962.
                command(ConstantTable2.ConstantHashValue(19)) = md.MakeFooter(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(20)) = md.MakeFooter(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 1491083 footer is the third footer here, matching its title's position. Case
                ' 5 drops it, so slot ConstantHashValue(41) stays Nothing in that case.
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1491083), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(102)) = md.MakeFooter(StringTable.GetString(1534248), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1537008), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slots ConstantHashValue(22) and (23) are caption slots in case 0. Here they hold
                ' the last two footers.
                command(ConstantTable2.ConstantHashValue(22)) = md.MakeFooter(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(23)) = md.MakeFooter(StringTable.GetString(1536972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))

                ' This first button uses second key 1551474 and ConstantHashValue(3575); case 5
                ' uses 1582173 and ConstantHashValue(3582).
                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1551474), ConstantTable2.ConstantHashValue(3575), ConstantTable2.ConstantHashValue(223))
                ' After the first button, the captions run 1513211, 1534257 and 1491083. Then come
                ' 1566985 and 1566413, which are not titles in this case, and finally 1537008,
                ' 1537011 and 1536972.
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1513211), StringTable.GetString(1541497), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1534257), StringTable.GetString(1541509), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491083), StringTable.GetString(1498330), ConstantTable2.ConstantHashValue(3576), ConstantTable2.ConstantHashValue(223))
                ' Caption 1566985 has only this button here, at slot ConstantHashValue(59). In
                ' case 6 it becomes a title with ConstantHashValue(1) as its second argument.
                command(ConstantTable2.ConstantHashValue(59)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1566985), StringTable.GetString(1567171), ConstantTable2.ConstantHashValue(3577), ConstantTable2.ConstantHashValue(223))
                ' Caption 1566413 with second key 1564738 and fourth argument
                ' ConstantHashValue(3578) occurs only in cases 4 and 5.
                command(ConstantTable2.ConstantHashValue(51)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1566413), StringTable.GetString(1564738), ConstantTable2.ConstantHashValue(3578), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(115)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537008), StringTable.GetString(1572069), ConstantTable2.ConstantHashValue(3579), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(54)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537011), StringTable.GetString(1572141), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(223))
                ' Fourth argument ConstantHashValue(3581) on this closing button appears again in
                ' cases 8 and 9, on their last button, captioned 1593951.
                command(ConstantTable2.ConstantHashValue(55)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1536972), StringTable.GetString(1572132), ConstantTable2.ConstantHashValue(3581), ConstantTable2.ConstantHashValue(223))

            ' This case mirrors case 4; see the differences listed there.
            Case 5
                ' Everything from here to the slot-7 range button matches case 4 exactly.
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(191)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCell(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3573), StringTable.GetString(1513729))
                command(ConstantTable2.ConstantHashValue(14)) = md.FormatPlain(StringTable.GetString(1514361))
                command(ConstantTable2.ConstantHashValue(329)) = md.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1514382), StringTable.GetString(1514466), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1213))
                ' Case 5 goes from this slot-7 button straight to the slot-810 caption. The
                ' slot-12 button of case 4 is the only input control case 5 leaves out.
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1512453), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(1214))
                command(ConstantTable2.ConstantHashValue(810)) = md.FormatPlain(StringTable.GetString(1512620))
                command(ConstantTable2.ConstantHashValue(25)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1512586), StringTable.GetString(1512686), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(1216))
                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1512675), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1217))
                command(ConstantTable2.ConstantHashValue(6)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1512860), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(1222))
                command(ConstantTable2.ConstantHashValue(8)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1513027), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(1221))

                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()
                ' LayoutDefault receives the table with slot ConstantHashValue(12) still Nothing.
                ' That is the only input difference from case 4 this pass can see.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), command, md)

                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                ' The margin pair before the titles is (206, 206) here, against (89, 206) in case
                ' 4.
                md.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(112)) = md.MakeTitle(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(10)) = md.MakeTitle(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' As in case 4, only this title takes ConstantHashValue(1) as the second argument.
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1534248), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(66)) = md.MakeTitle(StringTable.GetString(1537008), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeTitle(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 5's six titles end at slot ConstantHashValue(113). There is no title at
                ' slot ConstantHashValue(21) as in case 4.
                command(ConstantTable2.ConstantHashValue(113)) = md.MakeTitle(StringTable.GetString(1536972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' This call is identical to case 4's LayoutPanel call.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3574), command, md, ConstantTable2.ConstantHashValue(85))

                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))

                ' Six footers follow, repeating the six titles in order.
                command(ConstantTable2.ConstantHashValue(19)) = md.MakeFooter(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(20)) = md.MakeFooter(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(102)) = md.MakeFooter(StringTable.GetString(1534248), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1537008), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(22)) = md.MakeFooter(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(23)) = md.MakeFooter(StringTable.GetString(1536972), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                ' The 1491083 result button from case 4 has no counterpart here, matching the
                ' missing 1491083 title and footer.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))

                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1582173), ConstantTable2.ConstantHashValue(3582), ConstantTable2.ConstantHashValue(223))
                ' The remaining seven buttons repeat case 4's buttons in the same slots and order,
                ' minus the 1491083 button. Slot ConstantHashValue(58) therefore stays Nothing
                ' here.
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1513211), StringTable.GetString(1541497), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1534257), StringTable.GetString(1541509), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(59)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1566985), StringTable.GetString(1567171), ConstantTable2.ConstantHashValue(3577), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(51)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1566413), StringTable.GetString(1564738), ConstantTable2.ConstantHashValue(3578), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(115)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537008), StringTable.GetString(1572069), ConstantTable2.ConstantHashValue(3579), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(54)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537011), StringTable.GetString(1572141), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(55)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1536972), StringTable.GetString(1572132), ConstantTable2.ConstantHashValue(3581), ConstantTable2.ConstantHashValue(223))

            ' The cell pairs LookupValue with fourth argument ConstantHashValue(743). Case 7
            ' passes the same fourth argument with a direct StringTable string.
            Case 6
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(191)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' Cases 6 and 7 share first argument ConstantHashValue(845).
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The cell's second argument, ConstantHashValue(3583), and key 1582533 are used
                ' only in this case.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3583), md.LookupValue(StringTable.GetString(1582533), ""), ConstantTable2.ConstantHashValue(743))
                ' Slot ConstantHashValue(14) holds caption 1493511 here, the key that cases 1, 2,
                ' 7, 8 and 9 put in other slots.
                command(ConstantTable2.ConstantHashValue(14)) = md.FormatPlain(StringTable.GetString(1493511))
                ' Apart from cases 0, 8 and 9, this is the only range button at slot
                ' ConstantHashValue(2).
                command(ConstantTable2.ConstantHashValue(2)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1514382), StringTable.GetString(1514466), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1219))
                ' Caption 1484610 sits at slot ConstantHashValue(810). Case 0 uses the same key at
                ' slot ConstantHashValue(23).
                command(ConstantTable2.ConstantHashValue(810)) = md.FormatPlain(StringTable.GetString(1484610))
                ' The two range buttons fill slots ConstantHashValue(12) and ConstantHashValue(7).
                ' Case 7 fills those same slots with fixed labels.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1576162), StringTable.GetString(1598668), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(1012))
                ' Unit key 1604993 is used only by this button. The button pairs kind
                ' ConstantHashValue(3) with fourth argument ConstantHashValue(43), which cases 4
                ' and 5 give to kind ConstantHashValue(4).
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1598656), StringTable.GetString(1604993), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1014))

                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(16)) = md.BuildMultiLine()
                md.EndColumn()
                ' LayoutDefault gets ConstantHashValue(0), as in cases 4 and 5.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), command, md)

                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(191)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(137)) = md.TextHeadingC()

                ' Case 6 sets (89, 206) before its titles, as case 4 does.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))

                ' This title alone passes ConstantHashValue(1) as the second argument; its footer
                ' below passes ConstantHashValue(15).
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1566985), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(41) holds a title here, while cases 1 to 5, 8 and 9 use
                ' it for a footer.
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeTitle(StringTable.GetString(1589603), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' With this third title, case 6 has the fewest titles of any case that builds a
                ' footer section.
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1589640), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' ConstantHashValue(3584) is LayoutPanel's first argument in this case only.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3584), command, md, ConstantTable2.ConstantHashValue(85))

                md.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                command(ConstantTable2.ConstantHashValue(64)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))

                ' Footers repeat the three title keys in order in different slots:
                ' ConstantHashValue(107), (9) and (112).
                command(ConstantTable2.ConstantHashValue(107)) = md.MakeFooter(StringTable.GetString(1566985), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(9), a title slot in cases 0 to 5, holds the second footer
                ' here.
                command(ConstantTable2.ConstantHashValue(9)) = md.MakeFooter(StringTable.GetString(1589603), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(112)) = md.MakeFooter(StringTable.GetString(1589640), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))

                ' The second value is ConstantHashValue(306) here, where every other case uses
                ' ConstantHashValue(309) before its buttons.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(306))

                ' The next three buttons use the three title keys in title order. Their fourth
                ' arguments run through table indices 3586 to 3588.
                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1589838), ConstantTable2.ConstantHashValue(3585), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1566985), StringTable.GetString(1589970), ConstantTable2.ConstantHashValue(3586), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1589603), StringTable.GetString(1596156), ConstantTable2.ConstantHashValue(3587), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(58) is the last entry of the case. Slot
                ' ConstantHashValue(59), used by cases 1 to 5, comes back as Nothing.
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1589640), StringTable.GetString(1596132), ConstantTable2.ConstantHashValue(3588), ConstantTable2.ConstantHashValue(223))

            ' This case builds only the title, the cell, one caption, two fixed labels and the
            ' output button. It has no column block, layout pass, footers or result buttons, and
            ' it is the only case that never writes slot pb.
            Case 7
                ' Case 7 shares title key 1461335 with case 0 but takes pb from
                ' ConstantHashValue(191), like cases 1 to 6.
                vld = StringTable.GetString(1461335)
                pb = ConstantTable2.ConstantHashValue(191)
                ' The table is sized to reach slot pb even though this case never writes it. That
                ' slot comes back as Nothing, along with every slot not assigned below.
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' These are the same page-visibility arguments as in case 6.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The cell uses FormatCellWithValue with fourth argument ConstantHashValue(743),
                ' as case 6 does, but with no LookupValue step.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3589), StringTable.GetString(1596247), ConstantTable2.ConstantHashValue(743))
                ' Caption 1493511 sits at slot ConstantHashValue(2) here. Every other case that
                ' fills slot ConstantHashValue(2) stores a range button there.
                command(ConstantTable2.ConstantHashValue(2)) = md.FormatPlain(StringTable.GetString(1493511))
                ' BuildLabelPlain fills slots ConstantHashValue(12) and ConstantHashValue(7),
                ' which the other cases use for range buttons.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildLabelPlain(StringTable.GetString(1596237))
                ' BuildLabelPlain is called in this case only, for these two slots.
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildLabelPlain(StringTable.GetString(1596395))

                ' Case 7 still sets the shared spacing before its output entries, even though no
                ' column block follows.
                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))

                command(ConstantTable2.ConstantHashValue(135)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelA and BuildLabelC follow BuildLabelTextBasic directly, with no
                ' BuildLabelForIndex, column block or layout pass between them. Slots
                ' ConstantHashValue(30) and ConstantHashValue(16) therefore stay Nothing.
                command(ConstantTable2.ConstantHashValue(117)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()
                command(ConstantTable2.ConstantHashValue(138)) = md.FormatPlain(StringTable.GetString(1500872))
                ' The output button is the last entry of case 7. Apart from the builder calls, md
                ' sees only one SetPageVisibility call and one SetSpacing call in this case.
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500961), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

            ' Case 9 follows this sequence step for step, but its cell, range buttons, titles,
            ' footers and result buttons differ in places. Compare both before editing either.
            Case 8
                vld = StringTable.GetString(1500928)
                ' pb comes from ConstantHashValue(448) here. Slot pb holds the first report title,
                ' and FormatDefault goes to ConstantHashValue(471), so the bound must still reach
                ' pb.
                pb = ConstantTable2.ConstantHashValue(448)
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' Only case 8 passes ConstantHashValue(169) as the first argument here.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' itemA through itemF are reassigned before each list is assembled. Each
                ' String.Concat uses whatever the variables hold at that moment, so any reordering
                ' must keep each list's assignments above its own Concat.
                itemA = StringTable.GetString(1630913)

                itemD = StringTable.GetString(1594464)
                itemE = StringTable.GetString(1594553)
                itemF = StringTable.GetString(1594617)
                ' listParts1 has ConstantHashValue(15) elements, because VB takes the upper bound.
                ' Items alternate with the shared separator 1594748. String.Concat joins by index
                ' rather than statement order and treats any element left as Nothing as an empty
                ' piece. Every index used must be below the length, or the assignment throws
                ' IndexOutOfRangeException.
                Dim listParts1(ConstantTable2.ConstantHashValue(15) - 1) As String
                ' The five elements hold item, separator, item, separator, item, at indices
                ' ConstantHashValue(0), (1), (2), (12) and (7). Were those indices 0 to 4, the
                ' result would be itemE, the separator, itemF, the separator and itemA, joined
                ' with nothing added between them.
                listParts1(ConstantTable2.ConstantHashValue(0)) = itemE
                listParts1(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts1(ConstantTable2.ConstantHashValue(2)) = itemF
                listParts1(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts1(ConstantTable2.ConstantHashValue(7)) = itemA
                ' This first list is used only by the LookupValue call for the cell; itemList is
                ' rebuilt twice more below.
                itemList = String.Concat(listParts1)

                ' The first argument is ConstantHashValue(1) here and in case 9, and
                ' ConstantHashValue(0) in the other cases.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3590), md.LookupValue(itemList, ""), ConstantTable2.ConstantHashValue(116))
                ' These three captions sit at slots ConstantHashValue(287), (296) and (272), which
                ' only cases 8 and 9 use. Keys 1541509 and 1541497 are the second keys of the
                ' result buttons captioned 1534257 and 1513211, the same keys that caption the
                ' next two range buttons.
                command(ConstantTable2.ConstantHashValue(287)) = md.FormatPlain(StringTable.GetString(1541509))
                command(ConstantTable2.ConstantHashValue(296)) = md.FormatPlain(StringTable.GetString(1541497))
                command(ConstantTable2.ConstantHashValue(272)) = md.FormatPlain(StringTable.GetString(1617459))

                ' The slot-25 button keeps case 4's kind, unit key and fourth argument, but its
                ' caption is 1534257, a report-title key in this case.
                command(ConstantTable2.ConstantHashValue(25)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1534257), StringTable.GetString(1512686), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The slot-24 button likewise uses title key 1513211 as its caption. Case 9
                ' changes only its last argument, to ConstantHashValue(3156) in place of
                ' ConstantHashValue(3591).
                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1513211), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3591))
                command(ConstantTable2.ConstantHashValue(273)) = md.FormatPlain(StringTable.GetString(1493511))
                ' Reassigning itemA does not affect the first itemList. That list was already
                ' joined into a separate string before this line.
                itemA = StringTable.GetString(1594375)

                itemB = StringTable.GetString(1595176)
                itemC = StringTable.GetString(1595166)
                itemD = StringTable.GetString(1595230)
                ' The second list holds four items and three separators in ConstantHashValue(6)
                ' elements. The same index rules as the first list apply.
                Dim listParts2(ConstantTable2.ConstantHashValue(6) - 1) As String
                listParts2(ConstantTable2.ConstantHashValue(0)) = itemA
                listParts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(2)) = itemB
                listParts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(7)) = itemC
                listParts2(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(8)) = itemD
                ' This replaces the first itemList. The cell's LookupValue call above has already
                ' used that first list.
                itemList = String.Concat(listParts2)

                ' This typed button takes the second list. The typed button at slot
                ' ConstantHashValue(152) takes the third. Both share caption 1617477 and last
                ' argument ConstantHashValue(264).
                command(ConstantTable2.ConstantHashValue(518)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1617477), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), itemList, ConstantTable2.ConstantHashValue(264))
                ' The three type-458 range buttons share unit key 1617546 and fourth argument
                ' ConstantHashValue(330). Only their captions and last arguments differ.
                command(ConstantTable2.ConstantHashValue(8)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1615541), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                command(ConstantTable2.ConstantHashValue(13)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617580), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Slot ConstantHashValue(14) holds a range button only in cases 8 and 9. Cases 1,
                ' 4, 5 and 6 keep it for a caption.
                command(ConstantTable2.ConstantHashValue(14)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617649), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))

                ' The type-644 and type-648 buttons appear again in the second group with new last
                ' arguments: ConstantHashValue(651) and ConstantHashValue(652) in place of
                ' ConstantHashValue(646) and ConstantHashValue(650).
                command(ConstantTable2.ConstantHashValue(17)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1593410), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' In the second group, the slot-8 button captioned 1615541 and this
                ' kind-ConstantHashValue(88) button are the only first-group buttons without a
                ' twin.
                command(ConstantTable2.ConstantHashValue(519)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1618416), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Kind ConstantHashValue(648), unit key 1593831 and fourth argument
                ' ConstantHashValue(649) appear only in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(71)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1593631), StringTable.GetString(1593831), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                itemA = StringTable.GetString(1618470)

                itemB = StringTable.GetString(1612106)
                itemC = StringTable.GetString(1609777)
                itemD = StringTable.GetString(1609755)
                itemE = StringTable.GetString(1630848)

                ' The third list holds five items and four separators in ConstantHashValue(25)
                ' elements. The same index rules apply.
                Dim listParts3(ConstantTable2.ConstantHashValue(25) - 1) As String
                listParts3(ConstantTable2.ConstantHashValue(0)) = itemA
                listParts3(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(2)) = itemB
                listParts3(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(7)) = itemC
                listParts3(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(8)) = itemD
                listParts3(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(24)) = itemE
                ' This third itemList is the last one built. Only the typed button on the next
                ' line consumes it.
                itemList = String.Concat(listParts3)
                ' This typed button differs from the slot-518 one in its fourth and fifth
                ' arguments, ConstantHashValue(1873) and (1874) in place of (1871) and (1872), and
                ' in the list it receives.
                command(ConstantTable2.ConstantHashValue(152)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1617477), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), itemList, ConstantTable2.ConstantHashValue(264))
                ' These two second-group buttons keep the same last arguments as their first-group
                ' twins in slots ConstantHashValue(13) and ConstantHashValue(14). Only the slot
                ' changes.
                command(ConstantTable2.ConstantHashValue(398)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617580), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                command(ConstantTable2.ConstantHashValue(520)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617649), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))

                command(ConstantTable2.ConstantHashValue(521)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1593410), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                command(ConstantTable2.ConstantHashValue(522)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1593631), StringTable.GetString(1593831), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Caption 1593818 and raw text 1593979, at slots ConstantHashValue(282) and (294),
                ' are found only in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(282)) = md.FormatPlain(StringTable.GetString(1593818))
                command(ConstantTable2.ConstantHashValue(294)) = md.FormatRaw(StringTable.GetString(1593979))

                ' Both range buttons use kind ConstantHashValue(92). They differ in caption,
                ' fourth argument and last argument.
                command(ConstantTable2.ConstantHashValue(2)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(1594082), StringTable.GetString(1598668), ConstantTable2.ConstantHashValue(463), ConstantTable2.ConstantHashValue(1024))
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(1617101), StringTable.GetString(1598668), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(1026))
                ' The second raw entry, key 1617268 at slot ConstantHashValue(268), comes just
                ' before the tool button.
                command(ConstantTable2.ConstantHashValue(268)) = md.FormatRaw(StringTable.GetString(1617268))
                command(ConstantTable2.ConstantHashValue(329)) = md.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))

                ' Range kind ConstantHashValue(1) appears only in cases 8 and 9. Case 8 has one
                ' such button and case 9 has three.
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(1617675), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(1025))
                ' This button keeps the kind ConstantHashValue(19), unit key 1512538 and fourth
                ' argument ConstantHashValue(465) of case 4's slot-7 button, with a new caption
                ' and last argument.
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1615100), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(1021))
                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                command(ConstantTable2.ConstantHashValue(304)) = md.FormatPlain(StringTable.GetString(1483233))

                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label index and the multi-line slot are both ConstantHashValue(28) here,
                ' where cases 0 to 6 use ConstantHashValue(16). Keep the two matched.
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                md.BeginColumn()
                command(ConstantTable2.ConstantHashValue(28)) = md.BuildMultiLine()

                md.EndColumn()
                ' LayoutDefault gets ConstantHashValue(1) as its first argument in cases 8 and 9.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), command, md)
                command(ConstantTable2.ConstantHashValue(11)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()

                ' In cases 8 and 9 FormatDefault goes to slot ConstantHashValue(471), not slot pb.
                command(ConstantTable2.ConstantHashValue(471)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(136)) = md.TextHeadingC()
                ' Cases 8 and 9 open their titles with margins (137, 206) and set that pair again
                ' before the footers.
                md.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))

                ' This first title fills slot pb, the ConstantHashValue(448) that sized the table.
                command(ConstantTable2.ConstantHashValue(448)) = md.MakeTitle(StringTable.GetString(1594772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The titles reuse keys from cases 4 and 5 (1534257, 1513211 and 1537011) in new
                ' slots. They are mixed with keys that appear only in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(180)) = md.MakeTitle(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(299)) = md.MakeTitle(StringTable.GetString(1594890), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(274)) = md.MakeTitle(StringTable.GetString(1593951), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(472)) = md.MakeTitle(StringTable.GetString(1594036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The eighth title, 1594022, goes to slot ConstantHashValue(72). Its footer goes
                ' to ConstantHashValue(657).
                command(ConstantTable2.ConstantHashValue(72)) = md.MakeTitle(StringTable.GetString(1594022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(307)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500867), StringTable.GetString(1500961), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB takes the place of LayoutPanel in cases 8 and 9, with an extra last
                ' argument.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3592), command, md, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' A second page-visibility call, found only in cases 8 and 9, sits between the
                ' grid layout and the footer heading. Keep it after LayoutGridB.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)

                command(ConstantTable2.ConstantHashValue(278)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footer slots ConstantHashValue(41), (42) and (43) take keys 1534257, 1513211 and
                ' 1537011. In case 4, 1534257 and 1513211 went to slots (20) and (19).
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(42)) = md.MakeFooter(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                ' The footers skip the first title key, 1594772, and keep the remaining titles in
                ' order.
                command(ConstantTable2.ConstantHashValue(750)) = md.MakeFooter(StringTable.GetString(1594890), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(43)) = md.MakeFooter(StringTable.GetString(1537011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(301)) = md.MakeFooter(StringTable.GetString(1593951), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(474)) = md.MakeFooter(StringTable.GetString(1594036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(657)) = md.MakeFooter(StringTable.GetString(1594022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))
                ' SavePage and RestorePage bracket the first group of result buttons and the
                ' margin change made right after SavePage. The buttons after RestorePage are
                ' placed under LayoutColumns. Keep each SavePage matched by one RestorePage.
                md.SavePage()
                ' Inside the saved page the margins become (89, 309), the pair cases 4 and 5 use
                ' before their result buttons.
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))

                ' The saved-page group starts with the 1495908 button that case 1 builds last.
                command(ConstantTable2.ConstantHashValue(194)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495908), StringTable.GetString(1495985), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                ' Captions 1618787 and 1618755 and their second keys are used only in cases 8 and
                ' 9.
                command(ConstantTable2.ConstantHashValue(55)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618787), StringTable.GetString(1618766), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(51)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618755), StringTable.GetString(1618869), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                ' Caption 1537008 with second key 1572069 is case 4's slot-ConstantHashValue(115)
                ' button. Here it sits at slot ConstantHashValue(563), with fourth argument
                ' ConstantHashValue(703) in place of (3579).
                command(ConstantTable2.ConstantHashValue(563)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537008), StringTable.GetString(1572069), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))

                ' Fourth arguments ConstantHashValue(703) and (704) mark the last two saved-page
                ' buttons in both cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(658)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618604), StringTable.GetString(1618658), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                md.RestorePage()
                ' LayoutColumns runs after RestorePage and before the second group of buttons, so
                ' it must stay between the two.
                md.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' This first button after LayoutColumns repeats case 4's 1513211 button exactly.
                ' It sits at slot ConstantHashValue(115), which case 4 gives to the 1537008
                ' button.
                command(ConstantTable2.ConstantHashValue(115)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1513211), StringTable.GetString(1541497), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))

                ' This also matches case 4's 1534257 button, but at slot ConstantHashValue(60),
                ' which only cases 8 and 9 write.
                command(ConstantTable2.ConstantHashValue(60)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1534257), StringTable.GetString(1541509), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Captions 1618881 and 1612123, with fourth arguments ConstantHashValue(3593) and
                ' (3594), appear only in cases 8 and 9.
                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618881), StringTable.GetString(1611791), ConstantTable2.ConstantHashValue(3593), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1612123), StringTable.GetString(1612127), ConstantTable2.ConstantHashValue(3594), ConstantTable2.ConstantHashValue(223))
                ' Caption 1537011 with second key 1572141 and fourth argument
                ' ConstantHashValue(3580) is case 4's slot-ConstantHashValue(54) button, moved to
                ' slot ConstantHashValue(116).
                command(ConstantTable2.ConstantHashValue(116)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537011), StringTable.GetString(1572141), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(223))

                ' The last button pairs title 1593951 with fourth argument
                ' ConstantHashValue(3581), the value case 4 gives its 1536972 button.
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1593951), StringTable.GetString(1631147), ConstantTable2.ConstantHashValue(3581), ConstantTable2.ConstantHashValue(223))

            ' This case mirrors case 8; see the note there.
            Case 9
                vld = StringTable.GetString(1500928)
                pb = ConstantTable2.ConstantHashValue(448)
                ' pb and the bound match case 8, so the same set of slot indices fits.
                ReDim command(pb + ConstantTable2.ConstantHashValue(1) - 1)
                ' The first argument is ConstantHashValue(158) here and ConstantHashValue(169) in
                ' case 8.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The first list is built exactly as in case 8, from the same keys and separator
                ' in the same indices.
                itemA = StringTable.GetString(1630913)
                itemD = StringTable.GetString(1594464)

                itemE = StringTable.GetString(1594553)
                itemF = StringTable.GetString(1594617)
                Dim listParts1(ConstantTable2.ConstantHashValue(15) - 1) As String
                listParts1(ConstantTable2.ConstantHashValue(0)) = itemE
                listParts1(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts1(ConstantTable2.ConstantHashValue(2)) = itemF
                listParts1(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts1(ConstantTable2.ConstantHashValue(7)) = itemA
                itemList = String.Concat(listParts1)
                ' The second argument is ConstantHashValue(3078) here and ConstantHashValue(3590)
                ' in case 8.
                command(ConstantTable2.ConstantHashValue(1)) = md.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), md.LookupValue(itemList, ""), ConstantTable2.ConstantHashValue(116))
                ' This caption and typed button match case 0's pair, but in different slots and
                ' with fifth argument ConstantHashValue(3595) in place of ConstantHashValue(3551).
                command(ConstantTable2.ConstantHashValue(295)) = md.FormatPlain(StringTable.GetString(1484554))

                ' This typed button keeps slot ConstantHashValue(18), as in case 0. Only its
                ' caption's slot moves, to ConstantHashValue(295).
                command(ConstantTable2.ConstantHashValue(18)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1484644), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3595), "", ConstantTable2.ConstantHashValue(338))
                command(ConstantTable2.ConstantHashValue(287)) = md.FormatPlain(StringTable.GetString(1541509))
                command(ConstantTable2.ConstantHashValue(296)) = md.FormatPlain(StringTable.GetString(1541497))
                command(ConstantTable2.ConstantHashValue(272)) = md.FormatPlain(StringTable.GetString(1617459))
                command(ConstantTable2.ConstantHashValue(25)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1534257), StringTable.GetString(1512686), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))

                command(ConstantTable2.ConstantHashValue(24)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1513211), StringTable.GetString(1484773), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3156))
                command(ConstantTable2.ConstantHashValue(273)) = md.FormatPlain(StringTable.GetString(1493511))
                itemA = StringTable.GetString(1594375)
                itemB = StringTable.GetString(1595176)
                itemC = StringTable.GetString(1595166)

                itemD = StringTable.GetString(1595230)
                Dim listParts2(ConstantTable2.ConstantHashValue(6) - 1) As String
                listParts2(ConstantTable2.ConstantHashValue(0)) = itemA
                listParts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(2)) = itemB
                listParts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(7)) = itemC
                listParts2(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1594748)
                listParts2(ConstantTable2.ConstantHashValue(8)) = itemD
                itemList = String.Concat(listParts2)
                command(ConstantTable2.ConstantHashValue(518)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1617477), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), itemList, ConstantTable2.ConstantHashValue(264))
                command(ConstantTable2.ConstantHashValue(8)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1615541), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                command(ConstantTable2.ConstantHashValue(13)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617580), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))

                command(ConstantTable2.ConstantHashValue(14)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617649), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                command(ConstantTable2.ConstantHashValue(17)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1593410), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                command(ConstantTable2.ConstantHashValue(519)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(1618416), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                command(ConstantTable2.ConstantHashValue(71)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1593631), StringTable.GetString(1593831), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                itemA = StringTable.GetString(1618470)

                itemB = StringTable.GetString(1612106)
                itemC = StringTable.GetString(1609777)
                itemD = StringTable.GetString(1609755)
                itemE = StringTable.GetString(1630848)
                Dim listParts3(ConstantTable2.ConstantHashValue(25) - 1) As String
                listParts3(ConstantTable2.ConstantHashValue(0)) = itemA
                listParts3(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(2)) = itemB
                listParts3(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(7)) = itemC
                listParts3(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(8)) = itemD
                listParts3(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1594748)
                listParts3(ConstantTable2.ConstantHashValue(24)) = itemE
                itemList = String.Concat(listParts3)

                command(ConstantTable2.ConstantHashValue(152)) = md.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1617477), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), itemList, ConstantTable2.ConstantHashValue(264))
                command(ConstantTable2.ConstantHashValue(398)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617580), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                command(ConstantTable2.ConstantHashValue(520)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(1617649), StringTable.GetString(1617546), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                command(ConstantTable2.ConstantHashValue(521)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(1593410), StringTable.GetString(1512943), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                command(ConstantTable2.ConstantHashValue(522)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(1593631), StringTable.GetString(1593831), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))

                command(ConstantTable2.ConstantHashValue(282)) = md.FormatPlain(StringTable.GetString(1593818))
                command(ConstantTable2.ConstantHashValue(294)) = md.FormatRaw(StringTable.GetString(1593979))
                ' The slot-2 button ends in ConstantHashValue(3596) here and in
                ' ConstantHashValue(1024) in case 8.
                command(ConstantTable2.ConstantHashValue(2)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(1594082), StringTable.GetString(1598668), ConstantTable2.ConstantHashValue(463), ConstantTable2.ConstantHashValue(3596))
                ' The slot-12 button ends in ConstantHashValue(1046) here and in
                ' ConstantHashValue(1026) in case 8.
                command(ConstantTable2.ConstantHashValue(12)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(1617101), StringTable.GetString(1598668), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(1046))
                command(ConstantTable2.ConstantHashValue(268)) = md.FormatRaw(StringTable.GetString(1617268))

                command(ConstantTable2.ConstantHashValue(329)) = md.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' This case has four closing range buttons in slots ConstantHashValue(15), (6),
                ' (7) and (4). Case 8 has two.
                command(ConstantTable2.ConstantHashValue(15)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(1629918), StringTable.GetString(1628440), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(3597))
                ' The kind-ConstantHashValue(1) buttons at slots ConstantHashValue(15), (6) and
                ' (4) share fourth argument ConstantHashValue(467). Together with the kind-19
                ' button, the four last arguments run through table indices 3597 to 3600.
                command(ConstantTable2.ConstantHashValue(6)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(1650014), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(3598))
                command(ConstantTable2.ConstantHashValue(7)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(1650565), StringTable.GetString(1512538), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3599))
                ' Slot ConstantHashValue(4) is written only by this button in case 9. In case 8 it
                ' stays Nothing. Units 1628440 and 1646594 are used only in this case.
                command(ConstantTable2.ConstantHashValue(4)) = md.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(1648521), StringTable.GetString(1646594), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(3600))

                md.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                command(ConstantTable2.ConstantHashValue(304)) = md.FormatPlain(StringTable.GetString(1483233))
                command(ConstantTable2.ConstantHashValue(3)) = md.BuildLabelTextBasic(StringTable.GetString(1483313), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                command(ConstantTable2.ConstantHashValue(30)) = md.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                md.BeginColumn()

                command(ConstantTable2.ConstantHashValue(28)) = md.BuildMultiLine()
                md.EndColumn()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), command, md)
                command(ConstantTable2.ConstantHashValue(11)) = md.BuildLabelA()
                command(ConstantTable2.ConstantHashValue(98)) = md.BuildLabelC()

                command(ConstantTable2.ConstantHashValue(471)) = md.FormatDefault()
                command(ConstantTable2.ConstantHashValue(27)) = md.BuildLabelB()
                command(ConstantTable2.ConstantHashValue(136)) = md.TextHeadingC()
                md.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' As in case 8, the first title fills slot pb.
                command(ConstantTable2.ConstantHashValue(448)) = md.MakeTitle(StringTable.GetString(1594772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(65)) = md.MakeTitle(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(180)) = md.MakeTitle(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(299)) = md.MakeTitle(StringTable.GetString(1594890), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 1631213 takes the place of case 8's 1537011, and 1631177 is added. Its
                ' title goes in slot ConstantHashValue(738) and its footer in slot
                ' ConstantHashValue(737).
                command(ConstantTable2.ConstantHashValue(120)) = md.MakeTitle(StringTable.GetString(1631213), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(738)) = md.MakeTitle(StringTable.GetString(1631177), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(274)) = md.MakeTitle(StringTable.GetString(1593951), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(472)) = md.MakeTitle(StringTable.GetString(1594036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(72)) = md.MakeTitle(StringTable.GetString(1594022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(307)) = md.FormatPlain(StringTable.GetString(1500872))
                command(ConstantTable2.ConstantHashValue(48)) = md.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1500867), StringTable.GetString(1500961), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' ConstantHashValue(3601) as the first argument is the only difference from case
                ' 8's LayoutGridB call.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3601), command, md, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' This call passes ConstantHashValue(218) first, the same table entry that cases 1
                ' to 6 pass first to SetSpacing at this point in their sequence.
                md.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                command(ConstantTable2.ConstantHashValue(278)) = md.TextHeadingE()
                md.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                command(ConstantTable2.ConstantHashValue(41)) = md.MakeFooter(StringTable.GetString(1534257), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(42)) = md.MakeFooter(StringTable.GetString(1513211), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(750)) = md.MakeFooter(StringTable.GetString(1594890), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer 1631213 keeps slot ConstantHashValue(43), where case 8 put its 1537011
                ' footer.
                command(ConstantTable2.ConstantHashValue(43)) = md.MakeFooter(StringTable.GetString(1631213), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(737)) = md.MakeFooter(StringTable.GetString(1631177), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(301)) = md.MakeFooter(StringTable.GetString(1593951), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                command(ConstantTable2.ConstantHashValue(474)) = md.MakeFooter(StringTable.GetString(1594036), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(657)) = md.MakeFooter(StringTable.GetString(1594022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                command(ConstantTable2.ConstantHashValue(121)) = md.FormatPlain(StringTable.GetString(1491588))
                md.SavePage()
                md.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))

                ' Unlike case 8, the saved-page group begins with a 1491665 button in slot
                ' ConstantHashValue(85), and the 1513211 button moves here from after RestorePage.
                command(ConstantTable2.ConstantHashValue(85)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1491665), StringTable.GetString(1623813), ConstantTable2.ConstantHashValue(3602), ConstantTable2.ConstantHashValue(223))
                ' Inside the saved page, this button now comes before LayoutColumns. Its arguments
                ' and slot are unchanged from case 8.
                command(ConstantTable2.ConstantHashValue(115)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1513211), StringTable.GetString(1541497), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(194)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1495908), StringTable.GetString(1495985), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(55)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618787), StringTable.GetString(1618766), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(51)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618755), StringTable.GetString(1618869), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))

                command(ConstantTable2.ConstantHashValue(563)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1537008), StringTable.GetString(1572069), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(658)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618604), StringTable.GetString(1618658), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' RestorePage again pairs with the one SavePage above.
                md.RestorePage()
                ' LayoutColumns takes the same three arguments as in case 8.
                md.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                command(ConstantTable2.ConstantHashValue(60)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1534257), StringTable.GetString(1541509), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))

                command(ConstantTable2.ConstantHashValue(57)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1618881), StringTable.GetString(1611791), ConstantTable2.ConstantHashValue(3593), ConstantTable2.ConstantHashValue(223))
                command(ConstantTable2.ConstantHashValue(56)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1612123), StringTable.GetString(1612127), ConstantTable2.ConstantHashValue(3594), ConstantTable2.ConstantHashValue(223))
                ' These three buttons share fourth argument ConstantHashValue(3580) but end in
                ' ConstantHashValue(3603), (3604) and (3605) instead of the usual
                ' ConstantHashValue(223).
                command(ConstantTable2.ConstantHashValue(116)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1634910), StringTable.GetString(1623670), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(3603))
                ' Slot ConstantHashValue(117) holds this button here. In cases 1 to 7 the same
                ' slot holds BuildLabelA, which cases 8 and 9 place at ConstantHashValue(11).
                command(ConstantTable2.ConstantHashValue(117)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1623741), StringTable.GetString(1623723), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(3604))
                ' The 1631177 button at slot ConstantHashValue(236) is the result button for the
                ' title added in this case.
                command(ConstantTable2.ConstantHashValue(236)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1631177), StringTable.GetString(1623798), ConstantTable2.ConstantHashValue(3580), ConstantTable2.ConstantHashValue(3605))

                ' The closing button is identical to case 8's last button, so the final statements
                ' of the two cases can be edited together.
                command(ConstantTable2.ConstantHashValue(58)) = md.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1593951), StringTable.GetString(1631147), ConstantTable2.ConstantHashValue(3581), ConstantTable2.ConstantHashValue(223))

            ' Nothing is assigned here, so vld, pb, command and md keep whatever the caller passed
            ' in. An unhandled code looks the same to the caller as a call that changed nothing.
            Case Else
        End Select
    End Sub

End Module
